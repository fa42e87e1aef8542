<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
        Dim HeaderStateStyle2 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Dim HeaderStateStyle1 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Dim HeaderStateStyle3 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Me.BorderContainer1 = New BorderContainer.BorderContainer()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbSatBeams = New System.Windows.Forms.RadioButton()
        Me.chkMaiuscolo = New System.Windows.Forms.CheckBox()
        Me.rbKingOfSat = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbltotCanaliDATI = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbltotCanaliRADIO = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbltotCanaliTV = New System.Windows.Forms.Label()
        Me.pnlImporta = New System.Windows.Forms.Panel()
        Me.lblinfo = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.btImportaDati = New System.Windows.Forms.ToolStripButton()
        Me.pbar = New System.Windows.Forms.ToolStripProgressBar()
        Me.btExportExcel = New System.Windows.Forms.ToolStripButton()
        Me.FastObjectListView2 = New BrightIdeasSoftware.FastObjectListView()
        Me.OlvColumn2 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn8 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn9 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn10 = New BrightIdeasSoftware.OLVColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btSelezionaTutto = New System.Windows.Forms.ToolStripMenuItem()
        Me.btDeselezionaTutto = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeaderFormatStyle1 = New BrightIdeasSoftware.HeaderFormatStyle()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.btDaFile = New System.Windows.Forms.ToolStripButton()
        Me.btDaDecoder = New System.Windows.Forms.ToolStripButton()
        Me.olvBouquet = New BrightIdeasSoftware.FastObjectListView()
        Me.OlvColumn3 = New BrightIdeasSoftware.OLVColumn()
        Me.pnlScelta = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btChiudi = New System.Windows.Forms.ToolStripButton()
        Me.btSalva = New System.Windows.Forms.ToolStripButton()
        Me.OlvColumn1 = New BrightIdeasSoftware.OLVColumn()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.miniToolStrip = New System.Windows.Forms.ToolStrip()
        Me.BorderContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlImporta.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        CType(Me.FastObjectListView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.olvBouquet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlScelta.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.BorderContainer1.CollapsePanel.Name = ""
        Me.BorderContainer1.CollapsePanel.Size = New System.Drawing.Size(0, 0)
        Me.BorderContainer1.CollapsePanel.TabIndex = 1
        Me.BorderContainer1.CollapsePanel.Visible = False
        Me.BorderContainer1.Controls.Add(Me.lblHeader)
        Me.BorderContainer1.Controls.Add(Me.PictureBox1)
        Me.BorderContainer1.Controls.Add(Me.TabControl1)
        Me.BorderContainer1.Controls.Add(Me.pnlScelta)
        Me.BorderContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderContainer1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BorderContainer1.HeaderImage = Nothing
        Me.BorderContainer1.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.Name = "BorderContainer1"
        Me.BorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 771, 512)
        Me.BorderContainer1.Size = New System.Drawing.Size(771, 512)
        Me.BorderContainer1.TabIndex = 15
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
        Me.lblHeader.Size = New System.Drawing.Size(631, 52)
        Me.lblHeader.TabIndex = 45
        Me.lblHeader.Text = "Importa"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.ErrorImage = CType(resources.GetObject("PictureBox1.ErrorImage"), System.Drawing.Image)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(667, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(94, 93)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 74)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(747, 396)
        Me.TabControl1.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.pnlImporta)
        Me.TabPage1.ForeColor = System.Drawing.Color.Black
        Me.TabPage1.Location = New System.Drawing.Point(4, 32)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(739, 360)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Canali da web"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.rbSatBeams)
        Me.Panel1.Controls.Add(Me.chkMaiuscolo)
        Me.Panel1.Controls.Add(Me.rbKingOfSat)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lbltotCanaliDATI)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lbltotCanaliRADIO)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lbltotCanaliTV)
        Me.Panel1.Location = New System.Drawing.Point(535, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(198, 253)
        Me.Panel1.TabIndex = 13
        '
        'rbSatBeams
        '
        Me.rbSatBeams.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbSatBeams.AutoSize = True
        Me.rbSatBeams.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSatBeams.Location = New System.Drawing.Point(113, 15)
        Me.rbSatBeams.Name = "rbSatBeams"
        Me.rbSatBeams.Size = New System.Drawing.Size(82, 17)
        Me.rbSatBeams.TabIndex = 31
        Me.rbSatBeams.Text = "SatBeams"
        Me.rbSatBeams.UseVisualStyleBackColor = False
        Me.rbSatBeams.Visible = False
        '
        'chkMaiuscolo
        '
        Me.chkMaiuscolo.AutoSize = True
        Me.chkMaiuscolo.Checked = True
        Me.chkMaiuscolo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMaiuscolo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMaiuscolo.ForeColor = System.Drawing.Color.Red
        Me.chkMaiuscolo.Location = New System.Drawing.Point(8, 174)
        Me.chkMaiuscolo.Name = "chkMaiuscolo"
        Me.chkMaiuscolo.Size = New System.Drawing.Size(154, 17)
        Me.chkMaiuscolo.TabIndex = 29
        Me.chkMaiuscolo.Text = "Nome canali maiuscolo"
        Me.chkMaiuscolo.UseVisualStyleBackColor = True
        '
        'rbKingOfSat
        '
        Me.rbKingOfSat.AutoSize = True
        Me.rbKingOfSat.Checked = True
        Me.rbKingOfSat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbKingOfSat.Location = New System.Drawing.Point(8, 15)
        Me.rbKingOfSat.Name = "rbKingOfSat"
        Me.rbKingOfSat.Size = New System.Drawing.Size(80, 17)
        Me.rbKingOfSat.TabIndex = 30
        Me.rbKingOfSat.TabStop = True
        Me.rbKingOfSat.Text = "KingOfSat"
        Me.rbKingOfSat.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(8, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 22)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Tot canali TV : "
        '
        'lbltotCanaliDATI
        '
        Me.lbltotCanaliDATI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbltotCanaliDATI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotCanaliDATI.ForeColor = System.Drawing.Color.Blue
        Me.lbltotCanaliDATI.Location = New System.Drawing.Point(133, 73)
        Me.lbltotCanaliDATI.Name = "lbltotCanaliDATI"
        Me.lbltotCanaliDATI.Size = New System.Drawing.Size(57, 22)
        Me.lbltotCanaliDATI.TabIndex = 26
        Me.lbltotCanaliDATI.Text = "0"
        Me.lbltotCanaliDATI.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(8, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 15)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Tot canali RADIO :"
        '
        'lbltotCanaliRADIO
        '
        Me.lbltotCanaliRADIO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbltotCanaliRADIO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotCanaliRADIO.ForeColor = System.Drawing.Color.Blue
        Me.lbltotCanaliRADIO.Location = New System.Drawing.Point(133, 49)
        Me.lbltotCanaliRADIO.Name = "lbltotCanaliRADIO"
        Me.lbltotCanaliRADIO.Size = New System.Drawing.Size(57, 22)
        Me.lbltotCanaliRADIO.TabIndex = 25
        Me.lbltotCanaliRADIO.Text = "0"
        Me.lbltotCanaliRADIO.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(8, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 15)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Tot canali DATI :"
        '
        'lbltotCanaliTV
        '
        Me.lbltotCanaliTV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbltotCanaliTV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotCanaliTV.ForeColor = System.Drawing.Color.Blue
        Me.lbltotCanaliTV.Location = New System.Drawing.Point(133, 97)
        Me.lbltotCanaliTV.Name = "lbltotCanaliTV"
        Me.lbltotCanaliTV.Size = New System.Drawing.Size(57, 22)
        Me.lbltotCanaliTV.TabIndex = 24
        Me.lbltotCanaliTV.Text = "0"
        Me.lbltotCanaliTV.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlImporta
        '
        Me.pnlImporta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlImporta.BackColor = System.Drawing.Color.Transparent
        Me.pnlImporta.Controls.Add(Me.lblinfo)
        Me.pnlImporta.Controls.Add(Me.Panel3)
        Me.pnlImporta.Controls.Add(Me.FastObjectListView2)
        Me.pnlImporta.Location = New System.Drawing.Point(6, 6)
        Me.pnlImporta.Name = "pnlImporta"
        Me.pnlImporta.Size = New System.Drawing.Size(523, 348)
        Me.pnlImporta.TabIndex = 12
        '
        'lblinfo
        '
        Me.lblinfo.AutoSize = True
        Me.lblinfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinfo.Location = New System.Drawing.Point(160, 325)
        Me.lblinfo.Name = "lblinfo"
        Me.lblinfo.Size = New System.Drawing.Size(0, 13)
        Me.lblinfo.TabIndex = 11
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.AutoSize = True
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Panel3.Controls.Add(Me.ToolStrip4)
        Me.Panel3.Location = New System.Drawing.Point(15, 295)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.Panel3.Size = New System.Drawing.Size(508, 30)
        Me.Panel3.TabIndex = 17
        '
        'ToolStrip4
        '
        Me.ToolStrip4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip4.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip4.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btImportaDati, Me.pbar, Me.btExportExcel})
        Me.ToolStrip4.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip4.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip4.Size = New System.Drawing.Size(498, 30)
        Me.ToolStrip4.Stretch = True
        Me.ToolStrip4.TabIndex = 0
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'btImportaDati
        '
        Me.btImportaDati.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImportaDati.Image = CType(resources.GetObject("btImportaDati.Image"), System.Drawing.Image)
        Me.btImportaDati.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImportaDati.Name = "btImportaDati"
        Me.btImportaDati.Size = New System.Drawing.Size(124, 27)
        Me.btImportaDati.Text = "Scarica canali"
        '
        'pbar
        '
        Me.pbar.AutoSize = False
        Me.pbar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pbar.Margin = New System.Windows.Forms.Padding(1)
        Me.pbar.Name = "pbar"
        Me.pbar.Size = New System.Drawing.Size(200, 20)
        Me.pbar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'btExportExcel
        '
        Me.btExportExcel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btExportExcel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExportExcel.Image = CType(resources.GetObject("btExportExcel.Image"), System.Drawing.Image)
        Me.btExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExportExcel.Name = "btExportExcel"
        Me.btExportExcel.Size = New System.Drawing.Size(139, 27)
        Me.btExportExcel.Text = "export to EXCEL"
        '
        'FastObjectListView2
        '
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn2)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn8)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn9)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn10)
        Me.FastObjectListView2.AlternateRowBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.FastObjectListView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FastObjectListView2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.FastObjectListView2.CheckBoxes = True
        Me.FastObjectListView2.CheckedAspectName = ""
        Me.FastObjectListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OlvColumn2, Me.OlvColumn8, Me.OlvColumn9, Me.OlvColumn10})
        Me.FastObjectListView2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.FastObjectListView2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FastObjectListView2.FullRowSelect = True
        Me.FastObjectListView2.HeaderFormatStyle = Me.HeaderFormatStyle1
        Me.FastObjectListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.FastObjectListView2.HeaderUsesThemes = False
        Me.FastObjectListView2.Location = New System.Drawing.Point(5, 8)
        Me.FastObjectListView2.MultiSelect = False
        Me.FastObjectListView2.Name = "FastObjectListView2"
        Me.FastObjectListView2.SelectColumnsOnRightClick = False
        Me.FastObjectListView2.ShowGroups = False
        Me.FastObjectListView2.ShowImagesOnSubItems = True
        Me.FastObjectListView2.Size = New System.Drawing.Size(515, 284)
        Me.FastObjectListView2.TabIndex = 8
        Me.FastObjectListView2.UseAlternatingBackColors = True
        Me.FastObjectListView2.UseCompatibleStateImageBehavior = False
        Me.FastObjectListView2.UseTranslucentSelection = True
        Me.FastObjectListView2.View = System.Windows.Forms.View.Details
        Me.FastObjectListView2.VirtualMode = True
        '
        'OlvColumn2
        '
        Me.OlvColumn2.AspectName = "NomeSat"
        Me.OlvColumn2.FillsFreeSpace = True
        Me.OlvColumn2.Text = "Satellite"
        '
        'OlvColumn8
        '
        Me.OlvColumn8.AspectName = "totTV"
        Me.OlvColumn8.Text = "TV"
        '
        'OlvColumn9
        '
        Me.OlvColumn9.AspectName = "totRADIO"
        Me.OlvColumn9.Text = "Radio"
        '
        'OlvColumn10
        '
        Me.OlvColumn10.AspectName = "totDATI"
        Me.OlvColumn10.Text = "Dati"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSelezionaTutto, Me.btDeselezionaTutto})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(183, 86)
        '
        'btSelezionaTutto
        '
        Me.btSelezionaTutto.Image = CType(resources.GetObject("btSelezionaTutto.Image"), System.Drawing.Image)
        Me.btSelezionaTutto.Name = "btSelezionaTutto"
        Me.btSelezionaTutto.Size = New System.Drawing.Size(182, 30)
        Me.btSelezionaTutto.Text = "Seleziona tutto"
        '
        'btDeselezionaTutto
        '
        Me.btDeselezionaTutto.Image = CType(resources.GetObject("btDeselezionaTutto.Image"), System.Drawing.Image)
        Me.btDeselezionaTutto.Name = "btDeselezionaTutto"
        Me.btDeselezionaTutto.Size = New System.Drawing.Size(182, 30)
        Me.btDeselezionaTutto.Text = "Deseleziona tutto"
        '
        'HeaderFormatStyle1
        '
        HeaderStateStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        HeaderStateStyle2.ForeColor = System.Drawing.Color.Blue
        HeaderStateStyle2.FrameColor = System.Drawing.Color.Silver
        HeaderStateStyle2.FrameWidth = 1.0!
        Me.HeaderFormatStyle1.Hot = HeaderStateStyle2
        HeaderStateStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        HeaderStateStyle1.ForeColor = System.Drawing.Color.Blue
        HeaderStateStyle1.FrameColor = System.Drawing.Color.Silver
        HeaderStateStyle1.FrameWidth = 1.0!
        Me.HeaderFormatStyle1.Normal = HeaderStateStyle1
        HeaderStateStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        HeaderStateStyle3.FrameWidth = 150.0!
        Me.HeaderFormatStyle1.Pressed = HeaderStateStyle3
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.ToolStrip2)
        Me.TabPage2.Controls.Add(Me.olvBouquet)
        Me.TabPage2.ForeColor = System.Drawing.Color.Black
        Me.TabPage2.Location = New System.Drawing.Point(4, 32)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(739, 360)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Preferiti"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(406, 154)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(327, 118)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Importa Bouquet preferiti." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Per " & _
            "ogni bouquet vengono importati i soli canali preferiti presenti nella lis" & _
            "ta canali." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eventuali bouquet gia inser" & _
            "iri verranno  cancellati"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoSize = True
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Panel2.Controls.Add(Me.ToolStrip3)
        Me.Panel2.Location = New System.Drawing.Point(409, 272)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.Panel2.Size = New System.Drawing.Size(239, 68)
        Me.Panel2.TabIndex = 18
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip3.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripProgressBar1})
        Me.ToolStrip3.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip3.Size = New System.Drawing.Size(205, 68)
        Me.ToolStrip3.Stretch = True
        Me.ToolStrip3.TabIndex = 0
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(204, 28)
        Me.ToolStripButton1.Text = "Scarica canali"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripProgressBar1.Margin = New System.Windows.Forms.Padding(1)
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(202, 20)
        Me.ToolStripProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.btDaFile, Me.btDaDecoder})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.ToolStrip2.Location = New System.Drawing.Point(421, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(108, 129)
        Me.ToolStrip2.TabIndex = 12
        Me.ToolStrip2.Text = "Confronta"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(60, 16)
        Me.ToolStripLabel1.Text = "Importa"
        '
        'btDaFile
        '
        Me.btDaFile.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDaFile.Image = CType(resources.GetObject("btDaFile.Image"), System.Drawing.Image)
        Me.btDaFile.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btDaFile.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btDaFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDaFile.Name = "btDaFile"
        Me.btDaFile.Size = New System.Drawing.Size(80, 52)
        Me.btDaFile.Text = "File"
        '
        'btDaDecoder
        '
        Me.btDaDecoder.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDaDecoder.Image = CType(resources.GetObject("btDaDecoder.Image"), System.Drawing.Image)
        Me.btDaDecoder.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btDaDecoder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDaDecoder.Name = "btDaDecoder"
        Me.btDaDecoder.Size = New System.Drawing.Size(107, 52)
        Me.btDaDecoder.Text = "Decoder"
        '
        'olvBouquet
        '
        Me.olvBouquet.AllColumns.Add(Me.OlvColumn3)
        Me.olvBouquet.AlternateRowBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.olvBouquet.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.olvBouquet.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OlvColumn3})
        Me.olvBouquet.ContextMenuStrip = Me.ContextMenuStrip1
        Me.olvBouquet.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.olvBouquet.FullRowSelect = True
        Me.olvBouquet.HasCollapsibleGroups = False
        Me.olvBouquet.HeaderMaximumHeight = 120
        Me.olvBouquet.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.olvBouquet.HeaderUsesThemes = False
        Me.olvBouquet.HeaderWordWrap = True
        Me.olvBouquet.HideSelection = False
        Me.olvBouquet.Location = New System.Drawing.Point(6, 8)
        Me.olvBouquet.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.olvBouquet.Name = "olvBouquet"
        Me.olvBouquet.ShowGroups = False
        Me.olvBouquet.ShowImagesOnSubItems = True
        Me.olvBouquet.Size = New System.Drawing.Size(394, 332)
        Me.olvBouquet.TabIndex = 11
        Me.olvBouquet.UseAlternatingBackColors = True
        Me.olvBouquet.UseCompatibleStateImageBehavior = False
        Me.olvBouquet.UseTranslucentSelection = True
        Me.olvBouquet.View = System.Windows.Forms.View.Details
        Me.olvBouquet.VirtualMode = True
        '
        'OlvColumn3
        '
        Me.OlvColumn3.AspectName = "BouquetName"
        Me.OlvColumn3.FillsFreeSpace = True
        Me.OlvColumn3.HeaderForeColor = System.Drawing.Color.Blue
        Me.OlvColumn3.HeaderFormatStyle = Me.HeaderFormatStyle1
        Me.OlvColumn3.Text = "Nome"
        Me.OlvColumn3.Width = 160
        '
        'pnlScelta
        '
        Me.pnlScelta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScelta.AutoSize = True
        Me.pnlScelta.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.pnlScelta.Controls.Add(Me.ToolStrip1)
        Me.pnlScelta.Location = New System.Drawing.Point(277, 473)
        Me.pnlScelta.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlScelta.Name = "pnlScelta"
        Me.pnlScelta.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.pnlScelta.Size = New System.Drawing.Size(483, 30)
        Me.pnlScelta.TabIndex = 10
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
        Me.ToolStrip1.Location = New System.Drawing.Point(311, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(162, 30)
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
        Me.btChiudi.Size = New System.Drawing.Size(84, 27)
        Me.btChiudi.Text = "Annulla"
        '
        'btSalva
        '
        Me.btSalva.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSalva.Image = CType(resources.GetObject("btSalva.Image"), System.Drawing.Image)
        Me.btSalva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalva.Name = "btSalva"
        Me.btSalva.Size = New System.Drawing.Size(76, 27)
        Me.btSalva.Text = "Carica"
        '
        'OlvColumn1
        '
        Me.OlvColumn1.AspectName = "id"
        Me.OlvColumn1.IsVisible = False
        '
        'miniToolStrip
        '
        Me.miniToolStrip.AutoSize = False
        Me.miniToolStrip.BackColor = System.Drawing.Color.Transparent
        Me.miniToolStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.miniToolStrip.CanOverflow = False
        Me.miniToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.miniToolStrip.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.miniToolStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.miniToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.miniToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.miniToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.miniToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.miniToolStrip.Name = "miniToolStrip"
        Me.miniToolStrip.Padding = New System.Windows.Forms.Padding(0)
        Me.miniToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.miniToolStrip.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.miniToolStrip.Size = New System.Drawing.Size(477, 30)
        Me.miniToolStrip.Stretch = True
        Me.miniToolStrip.TabIndex = 0
        '
        'frmImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 512)
        Me.Controls.Add(Me.BorderContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImport"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DogSettings"
        Me.BorderContainer1.ResumeLayout(False)
        Me.BorderContainer1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlImporta.ResumeLayout(False)
        Me.pnlImporta.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        CType(Me.FastObjectListView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.olvBouquet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlScelta.ResumeLayout(False)
        Me.pnlScelta.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BorderContainer1 As BorderContainer.BorderContainer
    Friend WithEvents OlvColumn1 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btSelezionaTutto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btDeselezionaTutto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlScelta As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btChiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents HeaderFormatStyle1 As BrightIdeasSoftware.HeaderFormatStyle
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbSatBeams As System.Windows.Forms.RadioButton
    Friend WithEvents chkMaiuscolo As System.Windows.Forms.CheckBox
    Friend WithEvents rbKingOfSat As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbltotCanaliDATI As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbltotCanaliRADIO As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbltotCanaliTV As System.Windows.Forms.Label
    Friend WithEvents pnlImporta As System.Windows.Forms.Panel
    Friend WithEvents lblinfo As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents btImportaDati As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents btExportExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents FastObjectListView2 As BrightIdeasSoftware.FastObjectListView
    Friend WithEvents OlvColumn2 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn8 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn9 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn10 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents miniToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents olvBouquet As BrightIdeasSoftware.FastObjectListView
    Friend WithEvents OlvColumn3 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btDaFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents btDaDecoder As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblHeader As System.Windows.Forms.Label
End Class
