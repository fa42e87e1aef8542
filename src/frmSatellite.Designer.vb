<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSatellite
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
        Me.components = New System.ComponentModel.Container()
        Dim HeaderStateStyle1 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Dim HeaderStateStyle2 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Dim HeaderStateStyle3 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSatellite))
        Me.FastObjectListView1 = New BrightIdeasSoftware.FastObjectListView()
        Me.OlvColumn1 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn2 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn3 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn4 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn5 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn6 = New BrightIdeasSoftware.OLVColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ModificaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InserisciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancellaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeaderFormatStyle1 = New BrightIdeasSoftware.HeaderFormatStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FastObjectListView2 = New BrightIdeasSoftware.FastObjectListView()
        Me.OlvColumn7 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn8 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn9 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn10 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn11 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn12 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn13 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn14 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn15 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn16 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn17 = New BrightIdeasSoftware.OLVColumn()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblInfoTrasponder = New System.Windows.Forms.Label()
        Me.lblInfoSatellite = New System.Windows.Forms.Label()
        Me.BorderContainer1 = New BorderContainer.BorderContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbMhz = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCanaleMhz = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFreqMhz = New System.Windows.Forms.TextBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlScelta = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btChiudi = New System.Windows.Forms.ToolStripButton()
        CType(Me.FastObjectListView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.FastObjectListView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.BorderContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlScelta.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FastObjectListView1
        '
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn1)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn2)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn3)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn4)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn5)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn6)
        Me.FastObjectListView1.AlternateRowBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.FastObjectListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FastObjectListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.FastObjectListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OlvColumn1, Me.OlvColumn2, Me.OlvColumn3, Me.OlvColumn4, Me.OlvColumn5, Me.OlvColumn6})
        Me.FastObjectListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.FastObjectListView1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FastObjectListView1.FullRowSelect = True
        Me.FastObjectListView1.GridLines = True
        Me.FastObjectListView1.HasCollapsibleGroups = False
        Me.FastObjectListView1.HeaderFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FastObjectListView1.HeaderFormatStyle = Me.HeaderFormatStyle1
        Me.FastObjectListView1.HeaderMaximumHeight = 120
        Me.FastObjectListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.FastObjectListView1.HeaderUsesThemes = False
        Me.FastObjectListView1.HeaderWordWrap = True
        Me.FastObjectListView1.HideSelection = False
        Me.FastObjectListView1.Location = New System.Drawing.Point(8, 75)
        Me.FastObjectListView1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.FastObjectListView1.Name = "FastObjectListView1"
        Me.FastObjectListView1.ShowGroups = False
        Me.FastObjectListView1.ShowImagesOnSubItems = True
        Me.FastObjectListView1.Size = New System.Drawing.Size(304, 309)
        Me.FastObjectListView1.SmallImageList = Me.ImageList1
        Me.FastObjectListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.FastObjectListView1.TabIndex = 0
        Me.FastObjectListView1.UseAlternatingBackColors = True
        Me.FastObjectListView1.UseCompatibleStateImageBehavior = False
        Me.FastObjectListView1.UseTranslucentSelection = True
        Me.FastObjectListView1.View = System.Windows.Forms.View.Details
        Me.FastObjectListView1.VirtualMode = True
        '
        'OlvColumn1
        '
        Me.OlvColumn1.AspectName = "SatName"
        Me.OlvColumn1.FillsFreeSpace = True
        Me.OlvColumn1.IsEditable = False
        Me.OlvColumn1.Text = "Nome satellite"
        Me.OlvColumn1.Width = 160
        '
        'OlvColumn2
        '
        Me.OlvColumn2.AspectName = "position"
        Me.OlvColumn2.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn2.Text = "Pos"
        Me.OlvColumn2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OlvColumn3
        '
        Me.OlvColumn3.AspectName = ""
        Me.OlvColumn3.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn3.ImageAspectName = "netScan"
        Me.OlvColumn3.IsHeaderVertical = True
        Me.OlvColumn3.Text = "Net scan"
        Me.OlvColumn3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn3.Width = 20
        '
        'OlvColumn4
        '
        Me.OlvColumn4.AspectName = ""
        Me.OlvColumn4.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn4.ImageAspectName = "useONID"
        Me.OlvColumn4.IsHeaderVertical = True
        Me.OlvColumn4.Text = "use ONID"
        Me.OlvColumn4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn4.UseInitialLetterForGroup = True
        Me.OlvColumn4.Width = 20
        '
        'OlvColumn5
        '
        Me.OlvColumn5.AspectName = ""
        Me.OlvColumn5.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn5.ImageAspectName = "useBAT"
        Me.OlvColumn5.IsHeaderVertical = True
        Me.OlvColumn5.Text = "use BAT"
        Me.OlvColumn5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn5.Width = 20
        '
        'OlvColumn6
        '
        Me.OlvColumn6.AspectName = ""
        Me.OlvColumn6.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn6.ImageAspectName = "skipNIT"
        Me.OlvColumn6.IsEditable = False
        Me.OlvColumn6.IsHeaderVertical = True
        Me.OlvColumn6.Text = "skip NIT"
        Me.OlvColumn6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn6.Width = 20
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModificaToolStripMenuItem, Me.InserisciToolStripMenuItem, Me.ToolStripSeparator2, Me.CancellaToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(129, 88)
        '
        'ModificaToolStripMenuItem
        '
        Me.ModificaToolStripMenuItem.Image = CType(resources.GetObject("ModificaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ModificaToolStripMenuItem.Name = "ModificaToolStripMenuItem"
        Me.ModificaToolStripMenuItem.Size = New System.Drawing.Size(128, 26)
        Me.ModificaToolStripMenuItem.Text = "Modifica"
        '
        'InserisciToolStripMenuItem
        '
        Me.InserisciToolStripMenuItem.Image = CType(resources.GetObject("InserisciToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InserisciToolStripMenuItem.Name = "InserisciToolStripMenuItem"
        Me.InserisciToolStripMenuItem.Size = New System.Drawing.Size(128, 26)
        Me.InserisciToolStripMenuItem.Text = "Inserisci"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(125, 6)
        '
        'CancellaToolStripMenuItem
        '
        Me.CancellaToolStripMenuItem.Image = CType(resources.GetObject("CancellaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CancellaToolStripMenuItem.Name = "CancellaToolStripMenuItem"
        Me.CancellaToolStripMenuItem.Size = New System.Drawing.Size(128, 26)
        Me.CancellaToolStripMenuItem.Text = "Cancella"
        '
        'HeaderFormatStyle1
        '
        HeaderStateStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        HeaderStateStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        HeaderStateStyle1.ForeColor = System.Drawing.Color.Blue
        HeaderStateStyle1.FrameColor = System.Drawing.Color.Silver
        HeaderStateStyle1.FrameWidth = 1.0!
        Me.HeaderFormatStyle1.Hot = HeaderStateStyle1
        HeaderStateStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        HeaderStateStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        HeaderStateStyle2.ForeColor = System.Drawing.Color.Blue
        HeaderStateStyle2.FrameColor = System.Drawing.Color.Silver
        HeaderStateStyle2.FrameWidth = 1.0!
        Me.HeaderFormatStyle1.Normal = HeaderStateStyle2
        HeaderStateStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        HeaderStateStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        HeaderStateStyle3.FrameWidth = 150.0!
        Me.HeaderFormatStyle1.Pressed = HeaderStateStyle3
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ON")
        '
        'FastObjectListView2
        '
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn7)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn8)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn9)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn10)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn11)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn12)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn13)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn14)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn15)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn16)
        Me.FastObjectListView2.AllColumns.Add(Me.OlvColumn17)
        Me.FastObjectListView2.AlternateRowBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.FastObjectListView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FastObjectListView2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.FastObjectListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OlvColumn7, Me.OlvColumn8, Me.OlvColumn9, Me.OlvColumn10, Me.OlvColumn11, Me.OlvColumn12, Me.OlvColumn13, Me.OlvColumn14, Me.OlvColumn15, Me.OlvColumn16, Me.OlvColumn17})
        Me.FastObjectListView2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.FastObjectListView2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FastObjectListView2.FullRowSelect = True
        Me.FastObjectListView2.GridLines = True
        Me.FastObjectListView2.HasCollapsibleGroups = False
        Me.FastObjectListView2.HeaderFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FastObjectListView2.HeaderFormatStyle = Me.HeaderFormatStyle1
        Me.FastObjectListView2.HeaderMaximumHeight = 150
        Me.FastObjectListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.FastObjectListView2.HeaderUsesThemes = False
        Me.FastObjectListView2.HeaderWordWrap = True
        Me.FastObjectListView2.HideSelection = False
        Me.FastObjectListView2.Location = New System.Drawing.Point(332, 75)
        Me.FastObjectListView2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.FastObjectListView2.Name = "FastObjectListView2"
        Me.FastObjectListView2.ShowGroups = False
        Me.FastObjectListView2.Size = New System.Drawing.Size(559, 309)
        Me.FastObjectListView2.TabIndex = 1
        Me.FastObjectListView2.UseAlternatingBackColors = True
        Me.FastObjectListView2.UseCompatibleStateImageBehavior = False
        Me.FastObjectListView2.UseTranslucentSelection = True
        Me.FastObjectListView2.View = System.Windows.Forms.View.Details
        Me.FastObjectListView2.VirtualMode = True
        '
        'OlvColumn7
        '
        Me.OlvColumn7.AspectName = "frequency"
        Me.OlvColumn7.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn7.IsHeaderVertical = True
        Me.OlvColumn7.MaximumWidth = 70
        Me.OlvColumn7.MinimumWidth = 70
        Me.OlvColumn7.Text = "freq"
        Me.OlvColumn7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn7.Width = 70
        '
        'OlvColumn8
        '
        Me.OlvColumn8.AspectName = "v_polarization"
        Me.OlvColumn8.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn8.IsHeaderVertical = True
        Me.OlvColumn8.MaximumWidth = 30
        Me.OlvColumn8.MinimumWidth = 30
        Me.OlvColumn8.Text = "polar"
        Me.OlvColumn8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn8.Width = 30
        '
        'OlvColumn9
        '
        Me.OlvColumn9.AspectName = "symbol_rate"
        Me.OlvColumn9.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn9.IsHeaderVertical = True
        Me.OlvColumn9.MaximumWidth = 70
        Me.OlvColumn9.MinimumWidth = 70
        Me.OlvColumn9.Text = "sym rate"
        Me.OlvColumn9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn9.Width = 70
        '
        'OlvColumn10
        '
        Me.OlvColumn10.AspectName = "v_fec_inner"
        Me.OlvColumn10.AspectToStringFormat = ""
        Me.OlvColumn10.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn10.IsHeaderVertical = True
        Me.OlvColumn10.MaximumWidth = 40
        Me.OlvColumn10.MinimumWidth = 40
        Me.OlvColumn10.Text = "fec"
        Me.OlvColumn10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn10.Width = 40
        '
        'OlvColumn11
        '
        Me.OlvColumn11.AspectName = "v_Inversion"
        Me.OlvColumn11.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn11.IsHeaderVertical = True
        Me.OlvColumn11.MaximumWidth = 70
        Me.OlvColumn11.MinimumWidth = 70
        Me.OlvColumn11.Text = "inversion"
        Me.OlvColumn11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn11.Width = 70
        '
        'OlvColumn12
        '
        Me.OlvColumn12.AspectName = "v_Modulation"
        Me.OlvColumn12.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn12.IsHeaderVertical = True
        Me.OlvColumn12.MaximumWidth = 60
        Me.OlvColumn12.MinimumWidth = 60
        Me.OlvColumn12.Text = "modulation"
        Me.OlvColumn12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OlvColumn13
        '
        Me.OlvColumn13.AspectName = "v_system"
        Me.OlvColumn13.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn13.IsHeaderVertical = True
        Me.OlvColumn13.MaximumWidth = 60
        Me.OlvColumn13.MinimumWidth = 60
        Me.OlvColumn13.Text = "system"
        Me.OlvColumn13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OlvColumn14
        '
        Me.OlvColumn14.AspectName = "v_pilot"
        Me.OlvColumn14.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn14.IsHeaderVertical = True
        Me.OlvColumn14.MaximumWidth = 70
        Me.OlvColumn14.MinimumWidth = 70
        Me.OlvColumn14.Text = "pilot"
        Me.OlvColumn14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn14.Width = 70
        '
        'OlvColumn15
        '
        Me.OlvColumn15.AspectName = "v_rolloff"
        Me.OlvColumn15.FillsFreeSpace = True
        Me.OlvColumn15.HeaderTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn15.IsHeaderVertical = True
        Me.OlvColumn15.MaximumWidth = 120
        Me.OlvColumn15.MinimumWidth = 80
        Me.OlvColumn15.Text = "rolloff"
        Me.OlvColumn15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OlvColumn15.Width = 80
        '
        'OlvColumn16
        '
        Me.OlvColumn16.AspectName = "id"
        Me.OlvColumn16.MaximumWidth = 0
        Me.OlvColumn16.MinimumWidth = 0
        Me.OlvColumn16.Text = ""
        Me.OlvColumn16.Width = 0
        '
        'OlvColumn17
        '
        Me.OlvColumn17.AspectName = "position"
        Me.OlvColumn17.MaximumWidth = 0
        Me.OlvColumn17.MinimumWidth = 0
        Me.OlvColumn17.Text = ""
        Me.OlvColumn17.Width = 0
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem3, Me.ToolStripSeparator1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(129, 88)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(128, 26)
        Me.ToolStripMenuItem1.Text = "Modifica"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(128, 26)
        Me.ToolStripMenuItem3.Text = "Inserisci"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(125, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(128, 26)
        Me.ToolStripMenuItem2.Text = "Cancella"
        '
        'lblInfoTrasponder
        '
        Me.lblInfoTrasponder.AutoSize = True
        Me.lblInfoTrasponder.BackColor = System.Drawing.Color.Transparent
        Me.lblInfoTrasponder.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoTrasponder.Location = New System.Drawing.Point(342, 406)
        Me.lblInfoTrasponder.Name = "lblInfoTrasponder"
        Me.lblInfoTrasponder.Size = New System.Drawing.Size(32, 16)
        Me.lblInfoTrasponder.TabIndex = 34
        Me.lblInfoTrasponder.Text = "info"
        '
        'lblInfoSatellite
        '
        Me.lblInfoSatellite.AutoSize = True
        Me.lblInfoSatellite.BackColor = System.Drawing.Color.Transparent
        Me.lblInfoSatellite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoSatellite.Location = New System.Drawing.Point(12, 406)
        Me.lblInfoSatellite.Name = "lblInfoSatellite"
        Me.lblInfoSatellite.Size = New System.Drawing.Size(32, 16)
        Me.lblInfoSatellite.TabIndex = 34
        Me.lblInfoSatellite.Text = "info"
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
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgGradientPercentage = 0!
        Me.BorderContainer1.BorderDetails.HeaderDetails.HeaderHeight = 70
        Me.BorderContainer1.BorderDetails.HeaderDetails.Text = ""
        Me.BorderContainer1.CollapsePanel.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.CollapsePanel.Name = ""
        Me.BorderContainer1.CollapsePanel.TabIndex = 1
        Me.BorderContainer1.CollapsePanel.Visible = False
        Me.BorderContainer1.Controls.Add(Me.Panel1)
        Me.BorderContainer1.Controls.Add(Me.lblHeader)
        Me.BorderContainer1.Controls.Add(Me.PictureBox1)
        Me.BorderContainer1.Controls.Add(Me.lblInfoTrasponder)
        Me.BorderContainer1.Controls.Add(Me.lblInfoSatellite)
        Me.BorderContainer1.Controls.Add(Me.FastObjectListView1)
        Me.BorderContainer1.Controls.Add(Me.FastObjectListView2)
        Me.BorderContainer1.Controls.Add(Me.pnlScelta)
        Me.BorderContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderContainer1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BorderContainer1.HeaderImage = Nothing
        Me.BorderContainer1.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.Name = "BorderContainer1"
        Me.BorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 906, 428)
        Me.BorderContainer1.Size = New System.Drawing.Size(906, 428)
        Me.BorderContainer1.TabIndex = 38
        Me.BorderContainer1.UseWaitCursor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel1.Location = New System.Drawing.Point(366, 91)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(422, 277)
        Me.Panel1.TabIndex = 43
        Me.Panel1.Visible = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 304.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label11, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.cbMhz, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.txtCanaleMhz, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.txtFreqMhz, 1, 2)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(124, 17)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 10
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(159, 257)
        Me.TableLayoutPanel3.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(3, 156)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3, 6, 6, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Band"
        '
        'cbMhz
        '
        Me.cbMhz.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbMhz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMhz.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMhz.FormattingEnabled = True
        Me.cbMhz.Location = New System.Drawing.Point(83, 151)
        Me.cbMhz.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.cbMhz.Name = "cbMhz"
        Me.cbMhz.Size = New System.Drawing.Size(58, 24)
        Me.cbMhz.TabIndex = 37
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(3, 106)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 6, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Canale"
        '
        'txtCanaleMhz
        '
        Me.txtCanaleMhz.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtCanaleMhz.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCanaleMhz.Location = New System.Drawing.Point(83, 101)
        Me.txtCanaleMhz.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.txtCanaleMhz.Name = "txtCanaleMhz"
        Me.txtCanaleMhz.Size = New System.Drawing.Size(69, 23)
        Me.txtCanaleMhz.TabIndex = 35
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 56)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 6, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Freq."
        '
        'txtFreqMhz
        '
        Me.txtFreqMhz.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtFreqMhz.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreqMhz.Location = New System.Drawing.Point(83, 51)
        Me.txtFreqMhz.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.txtFreqMhz.Name = "txtFreqMhz"
        Me.txtFreqMhz.Size = New System.Drawing.Size(69, 23)
        Me.txtFreqMhz.TabIndex = 33
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.lblHeader.Location = New System.Drawing.Point(4, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(753, 52)
        Me.lblHeader.TabIndex = 42
        Me.lblHeader.Text = "Gestione satelliti"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(763, -9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(132, 115)
        Me.PictureBox1.TabIndex = 36
        Me.PictureBox1.TabStop = False
        '
        'pnlScelta
        '
        Me.pnlScelta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScelta.AutoSize = True
        Me.pnlScelta.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.pnlScelta.Controls.Add(Me.ToolStrip1)
        Me.pnlScelta.Location = New System.Drawing.Point(698, 389)
        Me.pnlScelta.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlScelta.Name = "pnlScelta"
        Me.pnlScelta.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.pnlScelta.Size = New System.Drawing.Size(199, 30)
        Me.pnlScelta.TabIndex = 37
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btChiudi})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(113, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(76, 30)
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
        'frmSatellite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(906, 428)
        Me.Controls.Add(Me.BorderContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSatellite"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DogSettings"
        CType(Me.FastObjectListView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.FastObjectListView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.BorderContainer1.ResumeLayout(False)
        Me.BorderContainer1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlScelta.ResumeLayout(False)
        Me.pnlScelta.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FastObjectListView1 As BrightIdeasSoftware.FastObjectListView
    Friend WithEvents OlvColumn1 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn2 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn3 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn4 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn5 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn6 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents FastObjectListView2 As BrightIdeasSoftware.FastObjectListView
    Friend WithEvents OlvColumn7 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn8 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn9 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn10 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn11 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn12 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn13 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn14 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn15 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ModificaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InserisciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OlvColumn16 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn17 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents lblInfoTrasponder As System.Windows.Forms.Label
    Friend WithEvents lblInfoSatellite As System.Windows.Forms.Label
    Friend WithEvents BorderContainer1 As BorderContainer.BorderContainer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlScelta As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btChiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents HeaderFormatStyle1 As BrightIdeasSoftware.HeaderFormatStyle
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cbMhz As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCanaleMhz As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFreqMhz As System.Windows.Forms.TextBox
End Class
