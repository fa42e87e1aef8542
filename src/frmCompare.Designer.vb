<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompare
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
    'Non modificarla mai nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompare))
        Dim HeaderStateStyle1 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Dim HeaderStateStyle2 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Dim HeaderStateStyle3 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Me.BorderContainer1 = New BorderContainer.BorderContainer()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.pnlScelta = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btChiudi = New System.Windows.Forms.ToolStripButton()
        Me.pnlConfronta = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FastObjectListView1 = New BrightIdeasSoftware.FastObjectListView()
        Me.OlvColumn3 = CType(New BrightIdeasSoftware.OLVColumn(), BrightIdeasSoftware.OLVColumn)
        Me.OlvColumn5 = CType(New BrightIdeasSoftware.OLVColumn(), BrightIdeasSoftware.OLVColumn)
        Me.OlvColumn4 = CType(New BrightIdeasSoftware.OLVColumn(), BrightIdeasSoftware.OLVColumn)
        Me.OlvColumn6 = CType(New BrightIdeasSoftware.OLVColumn(), BrightIdeasSoftware.OLVColumn)
        Me.OlvColumn7 = CType(New BrightIdeasSoftware.OLVColumn(), BrightIdeasSoftware.OLVColumn)
        Me.OlvColumn1 = CType(New BrightIdeasSoftware.OLVColumn(), BrightIdeasSoftware.OLVColumn)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btSelezionaTutto = New System.Windows.Forms.ToolStripMenuItem()
        Me.btDeselezionaTutto = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeaderFormatStyle1 = New BrightIdeasSoftware.HeaderFormatStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.btDaFile = New System.Windows.Forms.ToolStripButton()
        Me.btDaDecoder = New System.Windows.Forms.ToolStripButton()
        Me.BorderContainer1.SuspendLayout()
        Me.pnlScelta.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlConfronta.SuspendLayout()
        CType(Me.FastObjectListView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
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
        Me.BorderContainer1.BorderDetails.bgGradientMode = BorderContainer.BorderDetailClass.GradientModeType.ForwardDiagonal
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
        Me.BorderContainer1.Controls.Add(Me.pnlScelta)
        Me.BorderContainer1.Controls.Add(Me.pnlConfronta)
        Me.BorderContainer1.Controls.Add(Me.PictureBox1)
        Me.BorderContainer1.Controls.Add(Me.Panel1)
        Me.BorderContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderContainer1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BorderContainer1.HeaderImage = Nothing
        Me.BorderContainer1.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.Name = "BorderContainer1"
        Me.BorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 786, 460)
        Me.BorderContainer1.Size = New System.Drawing.Size(786, 460)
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
        Me.lblHeader.Size = New System.Drawing.Size(635, 52)
        Me.lblHeader.TabIndex = 42
        Me.lblHeader.Text = "Confronta file"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlScelta
        '
        Me.pnlScelta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScelta.AutoSize = True
        Me.pnlScelta.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.pnlScelta.Controls.Add(Me.ToolStrip1)
        Me.pnlScelta.Location = New System.Drawing.Point(215, 421)
        Me.pnlScelta.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlScelta.Name = "pnlScelta"
        Me.pnlScelta.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.pnlScelta.Size = New System.Drawing.Size(558, 30)
        Me.pnlScelta.TabIndex = 8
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
        Me.ToolStrip1.Location = New System.Drawing.Point(472, 0)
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
        'pnlConfronta
        '
        Me.pnlConfronta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlConfronta.BackColor = System.Drawing.Color.Transparent
        Me.pnlConfronta.Controls.Add(Me.Panel5)
        Me.pnlConfronta.Controls.Add(Me.Panel4)
        Me.pnlConfronta.Controls.Add(Me.Panel3)
        Me.pnlConfronta.Controls.Add(Me.Label3)
        Me.pnlConfronta.Controls.Add(Me.Label2)
        Me.pnlConfronta.Controls.Add(Me.Label1)
        Me.pnlConfronta.Controls.Add(Me.FastObjectListView1)
        Me.pnlConfronta.Controls.Add(Me.Panel2)
        Me.pnlConfronta.Location = New System.Drawing.Point(12, 78)
        Me.pnlConfronta.Name = "pnlConfronta"
        Me.pnlConfronta.Size = New System.Drawing.Size(634, 331)
        Me.pnlConfronta.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.Green
        Me.Panel5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.ForeColor = System.Drawing.Color.Red
        Me.Panel5.Location = New System.Drawing.Point(16, 283)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(61, 5)
        Me.Panel5.TabIndex = 24
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.Blue
        Me.Panel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.ForeColor = System.Drawing.Color.Red
        Me.Panel4.Location = New System.Drawing.Point(16, 268)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(61, 5)
        Me.Panel4.TabIndex = 23
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.Red
        Me.Panel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.ForeColor = System.Drawing.Color.Red
        Me.Panel3.Location = New System.Drawing.Point(16, 253)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(61, 5)
        Me.Panel3.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(83, 279)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(349, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Servizi presenti nella lista base variati.  (vengono modificati)"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(83, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(328, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Servizi presenti solo nella lista base.  (vengono eliminati)"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(83, 249)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(323, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Servizi non presenti nella lista base.  (vengono aggiunti)"
        '
        'FastObjectListView1
        '
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn3)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn5)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn4)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn6)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn7)
        Me.FastObjectListView1.AllColumns.Add(Me.OlvColumn1)
        Me.FastObjectListView1.AlternateRowBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.FastObjectListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FastObjectListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.FastObjectListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OlvColumn3, Me.OlvColumn5, Me.OlvColumn4, Me.OlvColumn6, Me.OlvColumn7, Me.OlvColumn1})
        Me.FastObjectListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.FastObjectListView1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FastObjectListView1.FullRowSelect = True
        Me.FastObjectListView1.GridLines = True
        Me.FastObjectListView1.HeaderFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FastObjectListView1.HeaderFormatStyle = Me.HeaderFormatStyle1
        Me.FastObjectListView1.HeaderUsesThemes = False
        Me.FastObjectListView1.HeaderWordWrap = True
        Me.FastObjectListView1.HideSelection = False
        Me.FastObjectListView1.Location = New System.Drawing.Point(3, 3)
        Me.FastObjectListView1.Name = "FastObjectListView1"
        Me.FastObjectListView1.ShowGroups = False
        Me.FastObjectListView1.ShowImagesOnSubItems = True
        Me.FastObjectListView1.Size = New System.Drawing.Size(628, 240)
        Me.FastObjectListView1.SmallImageList = Me.ImageList1
        Me.FastObjectListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.FastObjectListView1.TabIndex = 18
        Me.FastObjectListView1.UseAlternatingBackColors = True
        Me.FastObjectListView1.UseCompatibleStateImageBehavior = False
        Me.FastObjectListView1.UseTranslucentSelection = True
        Me.FastObjectListView1.View = System.Windows.Forms.View.Details
        Me.FastObjectListView1.VirtualMode = True
        '
        'OlvColumn3
        '
        Me.OlvColumn3.AspectName = "NomeCanale"
        Me.OlvColumn3.IsEditable = False
        Me.OlvColumn3.Text = "Service"
        Me.OlvColumn3.Width = 150
        '
        'OlvColumn5
        '
        Me.OlvColumn5.Text = "synt.freq"
        Me.OlvColumn5.Width = 120
        '
        'OlvColumn4
        '
        Me.OlvColumn4.AspectName = "Provider"
        Me.OlvColumn4.Text = "Provider"
        Me.OlvColumn4.Width = 150
        '
        'OlvColumn6
        '
        Me.OlvColumn6.AspectName = "NomeSatellite"
        Me.OlvColumn6.Text = "Satellite"
        Me.OlvColumn6.Width = 150
        '
        'OlvColumn7
        '
        Me.OlvColumn7.AspectName = "oper"
        Me.OlvColumn7.Text = "Operazione"
        '
        'OlvColumn1
        '
        Me.OlvColumn1.AspectName = "id"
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
        Me.ImageList1.Images.SetKeyName(0, "TV")
        Me.ImageList1.Images.SetKeyName(1, "radio")
        Me.ImageList1.Images.SetKeyName(2, "vuoto")
        Me.ImageList1.Images.SetKeyName(3, "HD")
        Me.ImageList1.Images.SetKeyName(4, "lock")
        Me.ImageList1.Images.SetKeyName(5, "skip")
        Me.ImageList1.Images.SetKeyName(6, "dati")
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoSize = True
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Panel2.Controls.Add(Me.ToolStrip3)
        Me.Panel2.Location = New System.Drawing.Point(2, 297)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.Panel2.Size = New System.Drawing.Size(617, 30)
        Me.Panel2.TabIndex = 16
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStrip3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip3.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2})
        Me.ToolStrip3.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip3.Location = New System.Drawing.Point(332, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip3.Size = New System.Drawing.Size(275, 30)
        Me.ToolStrip3.Stretch = True
        Me.ToolStrip3.TabIndex = 0
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(273, 27)
        Me.ToolStripButton2.Text = "Applica operazioni servizi selezionati"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(680, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(94, 93)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.ToolStrip2)
        Me.Panel1.Location = New System.Drawing.Point(660, 103)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(113, 185)
        Me.Panel1.TabIndex = 10
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.btDaFile, Me.btDaDecoder})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(113, 185)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "Confronta"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(73, 16)
        Me.ToolStripLabel1.Text = "Confronta"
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
        'frmCompare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 460)
        Me.Controls.Add(Me.BorderContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompare"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DogSettings"
        Me.BorderContainer1.ResumeLayout(False)
        Me.BorderContainer1.PerformLayout()
        Me.pnlScelta.ResumeLayout(False)
        Me.pnlScelta.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlConfronta.ResumeLayout(False)
        Me.pnlConfronta.PerformLayout()
        CType(Me.FastObjectListView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BorderContainer1 As BorderContainer.BorderContainer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlScelta As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btChiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btDaFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents btDaDecoder As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlConfronta As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FastObjectListView1 As BrightIdeasSoftware.FastObjectListView
    Friend WithEvents OlvColumn3 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn5 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn4 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn6 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn7 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents OlvColumn1 As BrightIdeasSoftware.OLVColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btSelezionaTutto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btDeselezionaTutto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents HeaderFormatStyle1 As BrightIdeasSoftware.HeaderFormatStyle
    Friend WithEvents lblHeader As System.Windows.Forms.Label

End Class
