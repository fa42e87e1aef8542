<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModificaCanaleAZ
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModificaCanaleAZ))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSymbolRate = New System.Windows.Forms.TextBox()
        Me.lblSatellite = New System.Windows.Forms.Label()
        Me.txtNomeSatellite = New System.Windows.Forms.TextBox()
        Me.txtPolarita = New System.Windows.Forms.TextBox()
        Me.lblPolarita = New System.Windows.Forms.Label()
        Me.txtPMT = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbAudioTAG = New System.Windows.Forms.ComboBox()
        Me.txtFreq = New System.Windows.Forms.TextBox()
        Me.cbVideoTAG = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtPCR = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTID = New System.Windows.Forms.TextBox()
        Me.txtTXTPID = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtVideoPID = New System.Windows.Forms.TextBox()
        Me.txtSID = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtNID = New System.Windows.Forms.TextBox()
        Me.txtAudioPID = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbProvider = New System.Windows.Forms.ComboBox()
        Me.cbGenere = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbPaese = New System.Windows.Forms.ComboBox()
        Me.txtNomeCanale = New System.Windows.Forms.TextBox()
        Me.cbTypeCanale = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkCriptato = New System.Windows.Forms.CheckBox()
        Me.chkBloccoParentale = New System.Windows.Forms.CheckBox()
        Me.chkSkip = New System.Windows.Forms.CheckBox()
        Me.chkDSMCC = New System.Windows.Forms.CheckBox()
        Me.chkAutoPID = New System.Windows.Forms.CheckBox()
        Me.chkValid = New System.Windows.Forms.CheckBox()
        Me.chkHD = New System.Windows.Forms.CheckBox()
        Me.BorderContainer1 = New BorderContainer.BorderContainer()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlScelta = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btChiudi = New System.Windows.Forms.ToolStripButton()
        Me.btSalva = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.BorderContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlScelta.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtSymbolRate)
        Me.GroupBox3.Controls.Add(Me.lblSatellite)
        Me.GroupBox3.Controls.Add(Me.txtNomeSatellite)
        Me.GroupBox3.Controls.Add(Me.txtPolarita)
        Me.GroupBox3.Controls.Add(Me.lblPolarita)
        Me.GroupBox3.Controls.Add(Me.txtPMT)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.cbAudioTAG)
        Me.GroupBox3.Controls.Add(Me.txtFreq)
        Me.GroupBox3.Controls.Add(Me.cbVideoTAG)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtPCR)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtTID)
        Me.GroupBox3.Controls.Add(Me.txtTXTPID)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtVideoPID)
        Me.GroupBox3.Controls.Add(Me.txtSID)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtNID)
        Me.GroupBox3.Controls.Add(Me.txtAudioPID)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(13, 267)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox3.Size = New System.Drawing.Size(544, 161)
        Me.GroupBox3.TabIndex = 39
        Me.GroupBox3.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.Label25.Location = New System.Drawing.Point(77, 132)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(15, 12)
        Me.Label25.TabIndex = 85
        Me.Label25.Text = "0x"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.Label24.Location = New System.Drawing.Point(77, 107)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(15, 12)
        Me.Label24.TabIndex = 84
        Me.Label24.Text = "0x"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.Label23.Location = New System.Drawing.Point(415, 77)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(15, 12)
        Me.Label23.TabIndex = 83
        Me.Label23.Text = "0x"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.Label22.Location = New System.Drawing.Point(415, 49)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(15, 12)
        Me.Label22.TabIndex = 82
        Me.Label22.Text = "0x"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.Label12.Location = New System.Drawing.Point(415, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 12)
        Me.Label12.TabIndex = 81
        Me.Label12.Text = "0x"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.Label11.Location = New System.Drawing.Point(244, 132)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 12)
        Me.Label11.TabIndex = 80
        Me.Label11.Text = "0x"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.Label9.Location = New System.Drawing.Point(244, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 12)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "0x"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.Label8.Location = New System.Drawing.Point(244, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 12)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "0x"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(179, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 20)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "SR"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSymbolRate
        '
        Me.txtSymbolRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtSymbolRate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSymbolRate.Location = New System.Drawing.Point(258, 42)
        Me.txtSymbolRate.Name = "txtSymbolRate"
        Me.txtSymbolRate.ReadOnly = True
        Me.txtSymbolRate.Size = New System.Drawing.Size(77, 23)
        Me.txtSymbolRate.TabIndex = 76
        '
        'lblSatellite
        '
        Me.lblSatellite.BackColor = System.Drawing.Color.Transparent
        Me.lblSatellite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSatellite.Location = New System.Drawing.Point(11, 16)
        Me.lblSatellite.Name = "lblSatellite"
        Me.lblSatellite.Size = New System.Drawing.Size(64, 20)
        Me.lblSatellite.TabIndex = 51
        Me.lblSatellite.Text = "Satellite"
        Me.lblSatellite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNomeSatellite
        '
        Me.txtNomeSatellite.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtNomeSatellite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeSatellite.Location = New System.Drawing.Point(93, 14)
        Me.txtNomeSatellite.Name = "txtNomeSatellite"
        Me.txtNomeSatellite.ReadOnly = True
        Me.txtNomeSatellite.Size = New System.Drawing.Size(259, 23)
        Me.txtNomeSatellite.TabIndex = 50
        '
        'txtPolarita
        '
        Me.txtPolarita.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtPolarita.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPolarita.Location = New System.Drawing.Point(93, 42)
        Me.txtPolarita.Name = "txtPolarita"
        Me.txtPolarita.ReadOnly = True
        Me.txtPolarita.Size = New System.Drawing.Size(77, 23)
        Me.txtPolarita.TabIndex = 52
        '
        'lblPolarita
        '
        Me.lblPolarita.BackColor = System.Drawing.Color.Transparent
        Me.lblPolarita.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPolarita.Location = New System.Drawing.Point(11, 44)
        Me.lblPolarita.Name = "lblPolarita"
        Me.lblPolarita.Size = New System.Drawing.Size(64, 20)
        Me.lblPolarita.TabIndex = 53
        Me.lblPolarita.Text = "Polarità"
        Me.lblPolarita.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPMT
        '
        Me.txtPMT.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtPMT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMT.Location = New System.Drawing.Point(430, 14)
        Me.txtPMT.Name = "txtPMT"
        Me.txtPMT.Size = New System.Drawing.Size(77, 23)
        Me.txtPMT.TabIndex = 54
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(349, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 20)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "PMT"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbAudioTAG
        '
        Me.cbAudioTAG.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbAudioTAG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAudioTAG.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAudioTAG.FormattingEnabled = True
        Me.cbAudioTAG.Location = New System.Drawing.Point(431, 125)
        Me.cbAudioTAG.Name = "cbAudioTAG"
        Me.cbAudioTAG.Size = New System.Drawing.Size(77, 24)
        Me.cbAudioTAG.TabIndex = 75
        '
        'txtFreq
        '
        Me.txtFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtFreq.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreq.Location = New System.Drawing.Point(93, 70)
        Me.txtFreq.Name = "txtFreq"
        Me.txtFreq.ReadOnly = True
        Me.txtFreq.Size = New System.Drawing.Size(77, 23)
        Me.txtFreq.TabIndex = 56
        '
        'cbVideoTAG
        '
        Me.cbVideoTAG.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbVideoTAG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVideoTAG.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbVideoTAG.FormattingEnabled = True
        Me.cbVideoTAG.Location = New System.Drawing.Point(431, 97)
        Me.cbVideoTAG.Name = "cbVideoTAG"
        Me.cbVideoTAG.Size = New System.Drawing.Size(77, 24)
        Me.cbVideoTAG.TabIndex = 74
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(11, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 20)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "Freq"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(330, 130)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 20)
        Me.Label17.TabIndex = 73
        Me.Label17.Text = "Audio TAG"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPCR
        '
        Me.txtPCR.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtPCR.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPCR.Location = New System.Drawing.Point(258, 70)
        Me.txtPCR.Name = "txtPCR"
        Me.txtPCR.Size = New System.Drawing.Size(77, 23)
        Me.txtPCR.TabIndex = 58
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(333, 102)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 20)
        Me.Label18.TabIndex = 72
        Me.Label18.Text = "Video TAG"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(182, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 20)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "PCR"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(349, 75)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 20)
        Me.Label15.TabIndex = 71
        Me.Label15.Text = "TXT.PID"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTID
        '
        Me.txtTID.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtTID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTID.Location = New System.Drawing.Point(93, 98)
        Me.txtTID.Name = "txtTID"
        Me.txtTID.ReadOnly = True
        Me.txtTID.Size = New System.Drawing.Size(77, 23)
        Me.txtTID.TabIndex = 60
        '
        'txtTXTPID
        '
        Me.txtTXTPID.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtTXTPID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTXTPID.Location = New System.Drawing.Point(431, 70)
        Me.txtTXTPID.Name = "txtTXTPID"
        Me.txtTXTPID.Size = New System.Drawing.Size(77, 23)
        Me.txtTXTPID.TabIndex = 70
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(11, 100)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 20)
        Me.Label14.TabIndex = 61
        Me.Label14.Text = "TID"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(347, 46)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 20)
        Me.Label16.TabIndex = 69
        Me.Label16.Text = "SID"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVideoPID
        '
        Me.txtVideoPID.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtVideoPID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVideoPID.Location = New System.Drawing.Point(258, 98)
        Me.txtVideoPID.Name = "txtVideoPID"
        Me.txtVideoPID.Size = New System.Drawing.Size(77, 23)
        Me.txtVideoPID.TabIndex = 62
        '
        'txtSID
        '
        Me.txtSID.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtSID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSID.Location = New System.Drawing.Point(431, 42)
        Me.txtSID.Name = "txtSID"
        Me.txtSID.Size = New System.Drawing.Size(77, 23)
        Me.txtSID.TabIndex = 68
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(173, 102)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 20)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "Video PID"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(179, 128)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 20)
        Me.Label20.TabIndex = 67
        Me.Label20.Text = "Audio PID"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNID
        '
        Me.txtNID.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtNID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNID.Location = New System.Drawing.Point(93, 126)
        Me.txtNID.Name = "txtNID"
        Me.txtNID.Size = New System.Drawing.Size(77, 23)
        Me.txtNID.TabIndex = 64
        '
        'txtAudioPID
        '
        Me.txtAudioPID.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtAudioPID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAudioPID.Location = New System.Drawing.Point(258, 126)
        Me.txtAudioPID.Name = "txtAudioPID"
        Me.txtAudioPID.Size = New System.Drawing.Size(77, 23)
        Me.txtAudioPID.TabIndex = 66
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(11, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 20)
        Me.Label21.TabIndex = 65
        Me.Label21.Text = "NID"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cbProvider)
        Me.GroupBox1.Controls.Add(Me.cbGenere)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cbPaese)
        Me.GroupBox1.Controls.Add(Me.txtNomeCanale)
        Me.GroupBox1.Controls.Add(Me.cbTypeCanale)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 79)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(364, 184)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        '
        'cbProvider
        '
        Me.cbProvider.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbProvider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProvider.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbProvider.FormattingEnabled = True
        Me.cbProvider.Location = New System.Drawing.Point(93, 105)
        Me.cbProvider.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbProvider.Name = "cbProvider"
        Me.cbProvider.Size = New System.Drawing.Size(255, 24)
        Me.cbProvider.TabIndex = 51
        '
        'cbGenere
        '
        Me.cbGenere.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbGenere.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenere.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGenere.FormattingEnabled = True
        Me.cbGenere.Location = New System.Drawing.Point(93, 76)
        Me.cbGenere.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbGenere.Name = "cbGenere"
        Me.cbGenere.Size = New System.Drawing.Size(255, 24)
        Me.cbGenere.TabIndex = 50
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 16)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Paese"
        '
        'cbPaese
        '
        Me.cbPaese.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbPaese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPaese.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPaese.FormattingEnabled = True
        Me.cbPaese.Location = New System.Drawing.Point(93, 47)
        Me.cbPaese.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbPaese.Name = "cbPaese"
        Me.cbPaese.Size = New System.Drawing.Size(255, 24)
        Me.cbPaese.TabIndex = 48
        '
        'txtNomeCanale
        '
        Me.txtNomeCanale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNomeCanale.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtNomeCanale.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeCanale.Location = New System.Drawing.Point(93, 19)
        Me.txtNomeCanale.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtNomeCanale.Name = "txtNomeCanale"
        Me.txtNomeCanale.Size = New System.Drawing.Size(256, 23)
        Me.txtNomeCanale.TabIndex = 40
        '
        'cbTypeCanale
        '
        Me.cbTypeCanale.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbTypeCanale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTypeCanale.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTypeCanale.FormattingEnabled = True
        Me.cbTypeCanale.Location = New System.Drawing.Point(93, 134)
        Me.cbTypeCanale.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbTypeCanale.Name = "cbTypeCanale"
        Me.cbTypeCanale.Size = New System.Drawing.Size(121, 24)
        Me.cbTypeCanale.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 140)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Tipo canale"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 16)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Nome"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 16)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Provider"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 16)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Genere"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "TV")
        Me.ImageList1.Images.SetKeyName(1, "radio")
        Me.ImageList1.Images.SetKeyName(2, "vuoto")
        Me.ImageList1.Images.SetKeyName(3, "HD")
        Me.ImageList1.Images.SetKeyName(4, "lock")
        Me.ImageList1.Images.SetKeyName(5, "skip")
        Me.ImageList1.Images.SetKeyName(6, "dati")
        Me.ImageList1.Images.SetKeyName(7, "euro_24.png")
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.chkCriptato)
        Me.GroupBox2.Controls.Add(Me.chkBloccoParentale)
        Me.GroupBox2.Controls.Add(Me.chkSkip)
        Me.GroupBox2.Controls.Add(Me.chkDSMCC)
        Me.GroupBox2.Controls.Add(Me.chkAutoPID)
        Me.GroupBox2.Controls.Add(Me.chkValid)
        Me.GroupBox2.Controls.Add(Me.chkHD)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(383, 79)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Size = New System.Drawing.Size(173, 184)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        '
        'chkCriptato
        '
        Me.chkCriptato.BackColor = System.Drawing.Color.Transparent
        Me.chkCriptato.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCriptato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkCriptato.ImageIndex = 7
        Me.chkCriptato.ImageList = Me.ImageList1
        Me.chkCriptato.Location = New System.Drawing.Point(18, 17)
        Me.chkCriptato.Name = "chkCriptato"
        Me.chkCriptato.Size = New System.Drawing.Size(143, 28)
        Me.chkCriptato.TabIndex = 49
        Me.chkCriptato.Text = "Criptato"
        Me.chkCriptato.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkCriptato.UseVisualStyleBackColor = False
        '
        'chkBloccoParentale
        '
        Me.chkBloccoParentale.BackColor = System.Drawing.Color.Transparent
        Me.chkBloccoParentale.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBloccoParentale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkBloccoParentale.ImageIndex = 4
        Me.chkBloccoParentale.ImageList = Me.ImageList1
        Me.chkBloccoParentale.Location = New System.Drawing.Point(18, 41)
        Me.chkBloccoParentale.Name = "chkBloccoParentale"
        Me.chkBloccoParentale.Size = New System.Drawing.Size(143, 28)
        Me.chkBloccoParentale.TabIndex = 50
        Me.chkBloccoParentale.Text = "Blocco parentale"
        Me.chkBloccoParentale.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkBloccoParentale.UseVisualStyleBackColor = False
        '
        'chkSkip
        '
        Me.chkSkip.BackColor = System.Drawing.Color.Transparent
        Me.chkSkip.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSkip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkSkip.ImageIndex = 5
        Me.chkSkip.ImageList = Me.ImageList1
        Me.chkSkip.Location = New System.Drawing.Point(18, 63)
        Me.chkSkip.Name = "chkSkip"
        Me.chkSkip.Size = New System.Drawing.Size(143, 28)
        Me.chkSkip.TabIndex = 51
        Me.chkSkip.Text = "Skip"
        Me.chkSkip.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkSkip.UseVisualStyleBackColor = False
        '
        'chkDSMCC
        '
        Me.chkDSMCC.BackColor = System.Drawing.Color.Transparent
        Me.chkDSMCC.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDSMCC.Location = New System.Drawing.Point(18, 107)
        Me.chkDSMCC.Name = "chkDSMCC"
        Me.chkDSMCC.Size = New System.Drawing.Size(143, 28)
        Me.chkDSMCC.TabIndex = 52
        Me.chkDSMCC.Text = "DSMCC"
        Me.chkDSMCC.UseVisualStyleBackColor = False
        '
        'chkAutoPID
        '
        Me.chkAutoPID.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoPID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoPID.Location = New System.Drawing.Point(18, 85)
        Me.chkAutoPID.Name = "chkAutoPID"
        Me.chkAutoPID.Size = New System.Drawing.Size(143, 28)
        Me.chkAutoPID.TabIndex = 53
        Me.chkAutoPID.Text = "Auto PID"
        Me.chkAutoPID.UseVisualStyleBackColor = False
        '
        'chkValid
        '
        Me.chkValid.BackColor = System.Drawing.Color.Transparent
        Me.chkValid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkValid.Location = New System.Drawing.Point(18, 129)
        Me.chkValid.Name = "chkValid"
        Me.chkValid.Size = New System.Drawing.Size(143, 28)
        Me.chkValid.TabIndex = 54
        Me.chkValid.Text = "Valid"
        Me.chkValid.UseVisualStyleBackColor = False
        '
        'chkHD
        '
        Me.chkHD.BackColor = System.Drawing.Color.Transparent
        Me.chkHD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkHD.ImageIndex = 3
        Me.chkHD.ImageList = Me.ImageList1
        Me.chkHD.Location = New System.Drawing.Point(18, 151)
        Me.chkHD.Name = "chkHD"
        Me.chkHD.Size = New System.Drawing.Size(143, 28)
        Me.chkHD.TabIndex = 55
        Me.chkHD.Text = "HD"
        Me.chkHD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkHD.UseVisualStyleBackColor = False
        '
        'BorderContainer1
        '
        Me.BorderContainer1.AccessibleDescription = Nothing
        Me.BorderContainer1.AccessibleName = Nothing
        Me.BorderContainer1.AccessibleRole = System.Windows.Forms.AccessibleRole.Default
        Me.BorderContainer1.AllowResize = True
        Me.BorderContainer1.AutoScroll = False
        Me.BorderContainer1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.BorderContainer1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.BorderContainer1.AutoSize = False
        Me.BorderContainer1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.BorderContainer1.BackColor = System.Drawing.Color.White
        Me.BorderContainer1.BorderDetails.bgColorBegin = "225, 229, 237"
        Me.BorderContainer1.BorderDetails.bgColorEnd = "225, 229, 237"
        Me.BorderContainer1.BorderDetails.bgGradientMode = BorderContainer.BorderDetailClass.GradientModeType.Vertical
        Me.BorderContainer1.BorderDetails.bgGradientPercentage = 75.0!
        Me.BorderContainer1.BorderDetails.HeaderDetails.ActivationMenu.Name = ""
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgColorBegin = "227,239,255"
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgColorCenter = "201,224,255"
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgColorEnd = "175,210,255"
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgGradientPercentage = 0.0!
        Me.BorderContainer1.BorderDetails.HeaderDetails.HeaderHeight = 70
        Me.BorderContainer1.BorderDetails.HeaderDetails.Text = ""
        Me.BorderContainer1.CollapsePanel.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.CollapsePanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BorderContainer1.CollapsePanel.Name = ""
        Me.BorderContainer1.CollapsePanel.Size = New System.Drawing.Size(233, 123)
        Me.BorderContainer1.CollapsePanel.TabIndex = 1
        Me.BorderContainer1.CollapsePanel.Visible = False
        Me.BorderContainer1.Controls.Add(Me.lblHeader)
        Me.BorderContainer1.Controls.Add(Me.PictureBox1)
        Me.BorderContainer1.Controls.Add(Me.GroupBox2)
        Me.BorderContainer1.Controls.Add(Me.GroupBox1)
        Me.BorderContainer1.Controls.Add(Me.pnlScelta)
        Me.BorderContainer1.Controls.Add(Me.GroupBox3)
        Me.BorderContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderContainer1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BorderContainer1.HeaderImage = Nothing
        Me.BorderContainer1.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BorderContainer1.Name = "BorderContainer1"
        Me.BorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 569, 481)
        Me.BorderContainer1.Size = New System.Drawing.Size(569, 481)
        Me.BorderContainer1.TabIndex = 57
        Me.BorderContainer1.UseWaitCursor = False
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.lblHeader.Location = New System.Drawing.Point(8, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(454, 52)
        Me.lblHeader.TabIndex = 42
        Me.lblHeader.Text = "Modifica canale"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(468, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(93, 93)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        '
        'pnlScelta
        '
        Me.pnlScelta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScelta.AutoSize = True
        Me.pnlScelta.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.pnlScelta.Controls.Add(Me.ToolStrip1)
        Me.pnlScelta.Location = New System.Drawing.Point(271, 442)
        Me.pnlScelta.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlScelta.Name = "pnlScelta"
        Me.pnlScelta.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.pnlScelta.Size = New System.Drawing.Size(283, 30)
        Me.pnlScelta.TabIndex = 41
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btChiudi, Me.btSalva})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(126, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(147, 30)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btChiudi
        '
        Me.btChiudi.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btChiudi.Image = CType(resources.GetObject("btChiudi.Image"), System.Drawing.Image)
        Me.btChiudi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btChiudi.Name = "btChiudi"
        Me.btChiudi.Size = New System.Drawing.Size(74, 27)
        Me.btChiudi.Text = "Chiudi"
        '
        'btSalva
        '
        Me.btSalva.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSalva.Image = CType(resources.GetObject("btSalva.Image"), System.Drawing.Image)
        Me.btSalva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalva.Name = "btSalva"
        Me.btSalva.Size = New System.Drawing.Size(71, 27)
        Me.btSalva.Text = "Salva"
        '
        'frmModificaCanaleAZ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(569, 481)
        Me.Controls.Add(Me.BorderContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModificaCanaleAZ"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DogSettings"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.BorderContainer1.ResumeLayout(False)
        Me.BorderContainer1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlScelta.ResumeLayout(False)
        Me.pnlScelta.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cbTypeCanale As ComboBox
    Friend WithEvents txtNomeCanale As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents BorderContainer1 As BorderContainer.BorderContainer
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents pnlScelta As Panel
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btChiudi As ToolStripButton
    Friend WithEvents btSalva As ToolStripButton
    Friend WithEvents lblSatellite As Label
    Friend WithEvents txtNomeSatellite As TextBox
    Friend WithEvents txtPolarita As TextBox
    Friend WithEvents lblPolarita As Label
    Friend WithEvents txtPMT As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cbAudioTAG As ComboBox
    Friend WithEvents txtFreq As TextBox
    Friend WithEvents cbVideoTAG As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents txtPCR As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents txtTID As TextBox
    Friend WithEvents txtTXTPID As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents txtVideoPID As TextBox
    Friend WithEvents txtSID As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents txtNID As TextBox
    Friend WithEvents txtAudioPID As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents cbProvider As ComboBox
    Friend WithEvents cbGenere As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cbPaese As ComboBox
    Friend WithEvents chkCriptato As CheckBox
    Friend WithEvents chkBloccoParentale As CheckBox
    Friend WithEvents chkSkip As CheckBox
    Friend WithEvents chkDSMCC As CheckBox
    Friend WithEvents chkAutoPID As CheckBox
    Friend WithEvents chkValid As CheckBox
    Friend WithEvents chkHD As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtSymbolRate As TextBox
    Friend WithEvents lblHeader As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
End Class
