<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSatelliteGI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSatelliteGI))
        Me.BorderContainer1 = New BorderContainer.BorderContainer()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.pnlScelta = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btChiudi = New System.Windows.Forms.ToolStripButton()
        Me.btSalva = New System.Windows.Forms.ToolStripButton()
        Me.lblInfoSatellite = New System.Windows.Forms.Label()
        Me.FastObjectListView1 = New BrightIdeasSoftware.FastObjectListView()
        Me.OlvColumn1 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn2 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn3 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn4 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn5 = New BrightIdeasSoftware.OLVColumn()
        Me.lblInfoTrasponder = New System.Windows.Forms.Label()
        Me.FastObjectListView2 = New BrightIdeasSoftware.FastObjectListView()
        Me.OlvColumn6 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn7 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn8 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn9 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn10 = New BrightIdeasSoftware.OLVColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbTipoLNB = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLowFreq = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHighFreq = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbK22 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbPower = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbToneburst = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbDiseqc10 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbDiseqc11 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbMotor = New System.Windows.Forms.ComboBox()
        CType(Me.FastObjectListView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FastObjectListView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BorderContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlScelta.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BorderContainer1
        '
        Me.BorderContainer1.BackColor = System.Drawing.Color.White
        Me.BorderContainer1.BorderDetails.bgColorBegin = "225, 229, 237"
        Me.BorderContainer1.BorderDetails.bgColorEnd = "225, 229, 237"
        Me.BorderContainer1.BorderDetails.bgGradientMode = BorderContainer.BorderDetailClass.GradientModeType.Vertical
        Me.BorderContainer1.BorderDetails.bgGradientPercentage = 75.0!
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgColorBegin = "227,239,255"
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgColorCenter = "201,224,255"
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgColorEnd = "175,210,255"
        Me.BorderContainer1.BorderDetails.HeaderDetails.HeaderHeight = 70
        Me.BorderContainer1.BorderDetails.HeaderDetails.Text = ""
        Me.BorderContainer1.CollapsePanel.Visible = False
        Me.BorderContainer1.Controls.Add(Me.lblHeader)
        Me.BorderContainer1.Controls.Add(Me.lblInfoSatellite)
        Me.BorderContainer1.Controls.Add(Me.FastObjectListView1)
        Me.BorderContainer1.Controls.Add(Me.lblInfoTrasponder)
        Me.BorderContainer1.Controls.Add(Me.FastObjectListView2)
        Me.BorderContainer1.Controls.Add(Me.GroupBox1)
        Me.BorderContainer1.Controls.Add(Me.pnlScelta)
        Me.BorderContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderContainer1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BorderContainer1.HeaderImage = Nothing
        Me.BorderContainer1.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.Name = "BorderContainer1"
        Me.BorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 906, 470)
        Me.BorderContainer1.Size = New System.Drawing.Size(906, 470)
        Me.BorderContainer1.TabIndex = 0
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.lblHeader.Location = New System.Drawing.Point(4, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(756, 52)
        Me.lblHeader.Text = "Gestione satelliti"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInfoSatellite
        '
        Me.lblInfoSatellite.AutoSize = True
        Me.lblInfoSatellite.BackColor = System.Drawing.Color.Transparent
        Me.lblInfoSatellite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoSatellite.Location = New System.Drawing.Point(8, 66)
        Me.lblInfoSatellite.Name = "lblInfoSatellite"
        Me.lblInfoSatellite.TabIndex = 0
        Me.lblInfoSatellite.Text = "info"
        '
        'FastObjectListView1
        '
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn1)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn2)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn3)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn4)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn5)
        Me.FastObjectListView1.AlternateRowBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.FastObjectListView1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FastObjectListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.FastObjectListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OlvColumn1, Me.OlvColumn2, Me.OlvColumn3, Me.OlvColumn4, Me.OlvColumn5})
        Me.FastObjectListView1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FastObjectListView1.FullRowSelect = True
        Me.FastObjectListView1.GridLines = True
        Me.FastObjectListView1.HideSelection = False
        Me.FastObjectListView1.Location = New System.Drawing.Point(8, 86)
        Me.FastObjectListView1.Name = "FastObjectListView1"
        Me.FastObjectListView1.MultiSelect = False
        Me.FastObjectListView1.ShowGroups = False
        Me.FastObjectListView1.Size = New System.Drawing.Size(560, 170)
        Me.FastObjectListView1.TabIndex = 1
        Me.FastObjectListView1.UseAlternatingBackColors = True
        Me.FastObjectListView1.UseCompatibleStateImageBehavior = False
        Me.FastObjectListView1.View = System.Windows.Forms.View.Details
        '
        'OlvColumn1
        '
        Me.OlvColumn1.AspectName = "Name"
        Me.OlvColumn1.IsEditable = False
        Me.OlvColumn1.Text = "Nome satellite"
        Me.OlvColumn1.Width = 160
        '
        'OlvColumn2
        '
        Me.OlvColumn2.IsEditable = False
        Me.OlvColumn2.Text = "Pos"
        Me.OlvColumn2.Width = 70
        '
        'OlvColumn3
        '
        Me.OlvColumn3.IsEditable = False
        Me.OlvColumn3.Text = "Band"
        Me.OlvColumn3.Width = 50
        '
        'OlvColumn4
        '
        Me.OlvColumn4.IsEditable = False
        Me.OlvColumn4.Text = "LNB"
        Me.OlvColumn4.Width = 80
        '
        'OlvColumn5
        '
        Me.OlvColumn5.IsEditable = False
        Me.OlvColumn5.Text = "LOF"
        Me.OlvColumn5.Width = 110
        '
        'lblInfoTrasponder
        '
        Me.lblInfoTrasponder.AutoSize = True
        Me.lblInfoTrasponder.BackColor = System.Drawing.Color.Transparent
        Me.lblInfoTrasponder.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoTrasponder.Location = New System.Drawing.Point(8, 262)
        Me.lblInfoTrasponder.Name = "lblInfoTrasponder"
        Me.lblInfoTrasponder.TabIndex = 2
        Me.lblInfoTrasponder.Text = "info"
        '
        'FastObjectListView2
        '
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn6)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn7)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn8)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn9)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn10)
        Me.FastObjectListView2.AlternateRowBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.FastObjectListView2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FastObjectListView2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.FastObjectListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OlvColumn6, Me.OlvColumn7, Me.OlvColumn8, Me.OlvColumn9, Me.OlvColumn10})
        Me.FastObjectListView2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FastObjectListView2.FullRowSelect = True
        Me.FastObjectListView2.GridLines = True
        Me.FastObjectListView2.HideSelection = False
        Me.FastObjectListView2.Location = New System.Drawing.Point(8, 282)
        Me.FastObjectListView2.Name = "FastObjectListView2"
        Me.FastObjectListView2.MultiSelect = False
        Me.FastObjectListView2.ShowGroups = False
        Me.FastObjectListView2.Size = New System.Drawing.Size(560, 140)
        Me.FastObjectListView2.TabIndex = 3
        Me.FastObjectListView2.UseAlternatingBackColors = True
        Me.FastObjectListView2.UseCompatibleStateImageBehavior = False
        Me.FastObjectListView2.View = System.Windows.Forms.View.Details
        '
        'OlvColumn6
        '
        Me.OlvColumn6.AspectName = "frequency"
        Me.OlvColumn6.IsEditable = False
        Me.OlvColumn6.Text = "Frequenza"
        Me.OlvColumn6.Width = 100
        '
        'OlvColumn7
        '
        Me.OlvColumn7.IsEditable = False
        Me.OlvColumn7.Text = "Pol"
        Me.OlvColumn7.Width = 60
        '
        'OlvColumn8
        '
        Me.OlvColumn8.AspectName = "symbol_rate"
        Me.OlvColumn8.IsEditable = False
        Me.OlvColumn8.Text = "Symbol rate"
        Me.OlvColumn8.Width = 100
        '
        'OlvColumn9
        '
        Me.OlvColumn9.IsEditable = False
        Me.OlvColumn9.Text = "FEC"
        Me.OlvColumn9.Width = 70
        '
        'OlvColumn10
        '
        Me.OlvColumn10.IsEditable = False
        Me.OlvColumn10.Text = "System"
        Me.OlvColumn10.Width = 80
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(580, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(316, 356)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.Text = "LNB"
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "LNB"
        '
        'cbTipoLNB
        '
        Me.cbTipoLNB.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbTipoLNB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoLNB.Location = New System.Drawing.Point(130, 26)
        Me.cbTipoLNB.Name = "cbTipoLNB"
        Me.cbTipoLNB.Size = New System.Drawing.Size(170, 24)
        Me.cbTipoLNB.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Low freq."
        '
        'txtLowFreq
        '
        Me.txtLowFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtLowFreq.MaxLength = 5
        Me.txtLowFreq.Location = New System.Drawing.Point(130, 62)
        Me.txtLowFreq.Name = "txtLowFreq"
        Me.txtLowFreq.Size = New System.Drawing.Size(90, 23)
        Me.txtLowFreq.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(12, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "High freq."
        '
        'txtHighFreq
        '
        Me.txtHighFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtHighFreq.MaxLength = 5
        Me.txtHighFreq.Location = New System.Drawing.Point(130, 98)
        Me.txtHighFreq.Name = "txtHighFreq"
        Me.txtHighFreq.Size = New System.Drawing.Size(90, 23)
        Me.txtHighFreq.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "22KHz"
        '
        'cbK22
        '
        Me.cbK22.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbK22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbK22.Location = New System.Drawing.Point(130, 134)
        Me.cbK22.Name = "cbK22"
        Me.cbK22.Size = New System.Drawing.Size(170, 24)
        Me.cbK22.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(12, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "LNB Power"
        '
        'cbPower
        '
        Me.cbPower.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPower.Location = New System.Drawing.Point(130, 170)
        Me.cbPower.Name = "cbPower"
        Me.cbPower.Size = New System.Drawing.Size(170, 24)
        Me.cbPower.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(12, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Toneburst"
        '
        'cbToneburst
        '
        Me.cbToneburst.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbToneburst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbToneburst.Location = New System.Drawing.Point(130, 206)
        Me.cbToneburst.Name = "cbToneburst"
        Me.cbToneburst.Size = New System.Drawing.Size(170, 24)
        Me.cbToneburst.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(12, 245)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "DiSEqC 1.0"
        '
        'cbDiseqc10
        '
        Me.cbDiseqc10.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbDiseqc10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDiseqc10.Location = New System.Drawing.Point(130, 242)
        Me.cbDiseqc10.Name = "cbDiseqc10"
        Me.cbDiseqc10.Size = New System.Drawing.Size(170, 24)
        Me.cbDiseqc10.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(12, 281)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "DiSEqC 1.1"
        '
        'cbDiseqc11
        '
        Me.cbDiseqc11.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbDiseqc11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDiseqc11.Location = New System.Drawing.Point(130, 278)
        Me.cbDiseqc11.Name = "cbDiseqc11"
        Me.cbDiseqc11.Size = New System.Drawing.Size(170, 24)
        Me.cbDiseqc11.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(12, 317)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Motor"
        '
        'cbMotor
        '
        Me.cbMotor.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbMotor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMotor.Location = New System.Drawing.Point(130, 314)
        Me.cbMotor.Name = "cbMotor"
        Me.cbMotor.Size = New System.Drawing.Size(170, 24)
        Me.cbMotor.TabIndex = 22
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cbTipoLNB)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtLowFreq)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtHighFreq)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbK22)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cbPower)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cbToneburst)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cbDiseqc10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cbDiseqc11)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cbMotor)
        '
        'pnlScelta
        '
        Me.pnlScelta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScelta.AutoSize = True
        Me.pnlScelta.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.pnlScelta.Controls.Add(Me.ToolStrip1)
        Me.pnlScelta.Location = New System.Drawing.Point(698, 431)
        Me.pnlScelta.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlScelta.Name = "pnlScelta"
        Me.pnlScelta.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.pnlScelta.Size = New System.Drawing.Size(199, 30)
        Me.pnlScelta.TabIndex = 23
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btChiudi, Me.btSalva})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(40, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(149, 30)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 0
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
        'frmSatelliteGI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(906, 470)
        Me.Controls.Add(Me.BorderContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSatelliteGI"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DogSettings"
        CType(Me.FastObjectListView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FastObjectListView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BorderContainer1.ResumeLayout(False)
        Me.BorderContainer1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlScelta.ResumeLayout(False)
        Me.pnlScelta.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BorderContainer1 As BorderContainer.BorderContainer
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents pnlScelta As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btChiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblInfoSatellite As System.Windows.Forms.Label
    Friend WithEvents FastObjectListView1 As BrightIdeasSoftware.FastObjectListView
    Friend WithEvents OlvColumn1 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn2 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn3 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn4 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn5 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents lblInfoTrasponder As System.Windows.Forms.Label
    Friend WithEvents FastObjectListView2 As BrightIdeasSoftware.FastObjectListView
    Friend WithEvents OlvColumn6 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn7 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn8 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn9 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn10 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbTipoLNB As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLowFreq As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtHighFreq As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbK22 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbPower As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbToneburst As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbDiseqc10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbDiseqc11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbMotor As System.Windows.Forms.ComboBox
End Class
