Partial Class DogSettings
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DogSettings))
        Dim HeaderStateStyle4 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Dim HeaderStateStyle5 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Dim HeaderStateStyle1 As BrightIdeasSoftware.HeaderStateStyle = New BrightIdeasSoftware.HeaderStateStyle()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Control = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btApri = New System.Windows.Forms.ToolStripButton()
        Me.btSalva = New System.Windows.Forms.ToolStripButton()
        Me.btDaDecoder = New System.Windows.Forms.ToolStripButton()
        Me.btADecoder = New System.Windows.Forms.ToolStripButton()
        Me.btConfigSat = New System.Windows.Forms.ToolStripButton()
        Me.btConfigura = New System.Windows.Forms.ToolStripButton()
        Me.btInfo = New System.Windows.Forms.ToolStripButton()
        Me.btCompare = New System.Windows.Forms.ToolStripButton()
        Me.btImport = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.btFiltra = New System.Windows.Forms.ToolStripButton()
        Me.txtFiltro = New System.Windows.Forms.ToolStripTextBox()
        Me.btChiudiFiltro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.btCercaDietro = New System.Windows.Forms.ToolStripButton()
        Me.btCercaAvanti = New System.Windows.Forms.ToolStripButton()
        Me.txtCerca = New System.Windows.Forms.ToolStripTextBox()
        Me.btChiudiCerca = New System.Windows.Forms.ToolStripButton()
        Me.olvCanali = New BrightIdeasSoftware.FastObjectListView()
        Me.OlvColumn4 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn9 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn7 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn8 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn10 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn1 = New BrightIdeasSoftware.OLVColumn()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InserisciCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellaCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellaSatellite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BloccaparentalCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONBloccaParentalCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFTBloccaParentalCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoDVBCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONNoDVBCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFNoDVBCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.NascondiCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONNascondiCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFNascondiCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoPMTCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONNoPMTCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFNoPMTCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.CriptatoCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONCriptatoCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFCriptatoCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.HDCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONHDCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFHDCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.EsportaDati = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CercaCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroCanale = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeaderFormatStyle1 = New BrightIdeasSoftware.HeaderFormatStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.lblType = New System.Windows.Forms.ToolStripLabel()
        Me.cbTipo = New System.Windows.Forms.ToolStripComboBox()
        Me.lblSatellite = New System.Windows.Forms.ToolStripLabel()
        Me.cbSatellite = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblInfoSettings = New System.Windows.Forms.ToolStripLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblTotali = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTotCanaliTV = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTotCanaliAudio = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTotCanaliDati = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTotaliLista = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTotCanaliSat = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.olvBouquet = New BrightIdeasSoftware.FastObjectListView()
        Me.OlvColumn2 = New BrightIdeasSoftware.OLVColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InserisciBouquet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaBouquet = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellaBouquet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.EsportaBouquet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaBouquet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.lblListaPreferiti = New System.Windows.Forms.ToolStripLabel()
        Me.btSelectRadio = New System.Windows.Forms.ToolStripButton()
        Me.btselectTV = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.lblTotBouquet = New System.Windows.Forms.ToolStripStatusLabel()
        Me.olvCanaliPreferiti = New BrightIdeasSoftware.FastObjectListView()
        Me.OlvColumn3 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn6 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn5 = New BrightIdeasSoftware.OLVColumn()
        Me.OlvColumn11 = New BrightIdeasSoftware.OLVColumn()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InserisciMarkerPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellaCanalePreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaCanale_da_preferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaCanalePreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopiaCanalePreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.TagliaCanalePreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncollaCanalePreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BloccaParentalPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONBloccaParentalPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFBloccaParentalPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoDVBPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONNoDVBPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFNoDVBPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.NascondiPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONNascondiPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFNascondiPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoPMTPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONNoPMTPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFNoPMTPreferiti = New System.Windows.Forms.ToolStripMenuItem()
        Me.HDCanalePreferito = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONHDCanalePreferito = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFHDCanalePreferito = New System.Windows.Forms.ToolStripMenuItem()
        Me.CriptatoCanalePreferito = New System.Windows.Forms.ToolStripMenuItem()
        Me.ONCriptatoCanalePreferito = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFFCriptatoCanalePreferito = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.lbltotCanaliPreferiti = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.lblCanaliListaPreferiti = New System.Windows.Forms.ToolStripLabel()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        CType(Me.olvCanali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.olvBouquet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        CType(Me.olvCanaliPreferiti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Control)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(954, 472)
        Me.SplitContainer1.SplitterDistance = 72
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 0
        '
        'Control
        '
        Me.Control.Location = New System.Drawing.Point(628, 29)
        Me.Control.Name = "Control"
        Me.Control.Size = New System.Drawing.Size(75, 23)
        Me.Control.TabIndex = 23
        Me.Control.Text = "Control"
        Me.Control.UseVisualStyleBackColor = True
        Me.Control.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(722, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(229, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(48, 48)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btApri, Me.btSalva, Me.btDaDecoder, Me.btADecoder, Me.btConfigSat, Me.btConfigura, Me.btInfo, Me.btCompare, Me.btImport})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(954, 72)
        Me.ToolStrip1.TabIndex = 21
        Me.ToolStrip1.Text = "Info"
        '
        'btApri
        '
        Me.btApri.Image = CType(resources.GetObject("btApri.Image"), System.Drawing.Image)
        Me.btApri.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btApri.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btApri.Name = "btApri"
        Me.btApri.Size = New System.Drawing.Size(52, 69)
        Me.btApri.Text = "Apri"
        Me.btApri.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btApri.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSalva
        '
        Me.btSalva.Image = CType(resources.GetObject("btSalva.Image"), System.Drawing.Image)
        Me.btSalva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalva.Name = "btSalva"
        Me.btSalva.Size = New System.Drawing.Size(52, 69)
        Me.btSalva.Text = "Salva"
        Me.btSalva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btDaDecoder
        '
        Me.btDaDecoder.Image = CType(resources.GetObject("btDaDecoder.Image"), System.Drawing.Image)
        Me.btDaDecoder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDaDecoder.Name = "btDaDecoder"
        Me.btDaDecoder.Size = New System.Drawing.Size(85, 69)
        Me.btDaDecoder.Text = "da decoder"
        Me.btDaDecoder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btADecoder
        '
        Me.btADecoder.Image = CType(resources.GetObject("btADecoder.Image"), System.Drawing.Image)
        Me.btADecoder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btADecoder.Name = "btADecoder"
        Me.btADecoder.Size = New System.Drawing.Size(77, 69)
        Me.btADecoder.Text = "a decoder"
        Me.btADecoder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btConfigSat
        '
        Me.btConfigSat.Image = CType(resources.GetObject("btConfigSat.Image"), System.Drawing.Image)
        Me.btConfigSat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btConfigSat.Name = "btConfigSat"
        Me.btConfigSat.Size = New System.Drawing.Size(78, 69)
        Me.btConfigSat.Text = "Config.Sat"
        Me.btConfigSat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btConfigura
        '
        Me.btConfigura.Image = CType(resources.GetObject("btConfigura.Image"), System.Drawing.Image)
        Me.btConfigura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btConfigura.Name = "btConfigura"
        Me.btConfigura.Size = New System.Drawing.Size(74, 69)
        Me.btConfigura.Text = "Configura"
        Me.btConfigura.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btInfo
        '
        Me.btInfo.Image = CType(resources.GetObject("btInfo.Image"), System.Drawing.Image)
        Me.btInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btInfo.Name = "btInfo"
        Me.btInfo.Size = New System.Drawing.Size(52, 69)
        Me.btInfo.Text = "Info"
        Me.btInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btCompare
        '
        Me.btCompare.Image = CType(resources.GetObject("btCompare.Image"), System.Drawing.Image)
        Me.btCompare.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCompare.Name = "btCompare"
        Me.btCompare.Size = New System.Drawing.Size(77, 69)
        Me.btCompare.Text = "Confronto"
        Me.btCompare.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImport
        '
        Me.btImport.Image = CType(resources.GetObject("btImport.Image"), System.Drawing.Image)
        Me.btImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImport.Name = "btImport"
        Me.btImport.Size = New System.Drawing.Size(64, 69)
        Me.btImport.Text = "Importa"
        Me.btImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.SplitContainer2.Panel1.Controls.Add(Me.ToolStrip6)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ToolStrip5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.olvCanali)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ToolStrip2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.StatusStrip1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer2.Size = New System.Drawing.Size(954, 399)
        Me.SplitContainer2.SplitterDistance = 622
        Me.SplitContainer2.TabIndex = 14
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip6.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip6.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btFiltra, Me.txtFiltro, Me.btChiudiFiltro})
        Me.ToolStrip6.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip6.Location = New System.Drawing.Point(7, 316)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip6.Size = New System.Drawing.Size(208, 28)
        Me.ToolStrip6.Stretch = True
        Me.ToolStrip6.TabIndex = 10
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'btFiltra
        '
        Me.btFiltra.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFiltra.Image = CType(resources.GetObject("btFiltra.Image"), System.Drawing.Image)
        Me.btFiltra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFiltra.Margin = New System.Windows.Forms.Padding(0)
        Me.btFiltra.Name = "btFiltra"
        Me.btFiltra.Size = New System.Drawing.Size(28, 28)
        '
        'txtFiltro
        '
        Me.txtFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtFiltro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltro.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Margin = New System.Windows.Forms.Padding(0)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFiltro.Size = New System.Drawing.Size(150, 28)
        '
        'btChiudiFiltro
        '
        Me.btChiudiFiltro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btChiudiFiltro.Image = CType(resources.GetObject("btChiudiFiltro.Image"), System.Drawing.Image)
        Me.btChiudiFiltro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btChiudiFiltro.Margin = New System.Windows.Forms.Padding(0)
        Me.btChiudiFiltro.Name = "btChiudiFiltro"
        Me.btChiudiFiltro.Size = New System.Drawing.Size(28, 28)
        Me.btChiudiFiltro.Text = "ToolStripButton1"
        '
        'ToolStrip5
        '
        Me.ToolStrip5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip5.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip5.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btCercaDietro, Me.btCercaAvanti, Me.txtCerca, Me.btChiudiCerca})
        Me.ToolStrip5.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip5.Location = New System.Drawing.Point(293, 316)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip5.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip5.Size = New System.Drawing.Size(236, 28)
        Me.ToolStrip5.Stretch = True
        Me.ToolStrip5.TabIndex = 1
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'btCercaDietro
        '
        Me.btCercaDietro.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCercaDietro.Image = CType(resources.GetObject("btCercaDietro.Image"), System.Drawing.Image)
        Me.btCercaDietro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCercaDietro.Margin = New System.Windows.Forms.Padding(0)
        Me.btCercaDietro.Name = "btCercaDietro"
        Me.btCercaDietro.Size = New System.Drawing.Size(28, 28)
        '
        'btCercaAvanti
        '
        Me.btCercaAvanti.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCercaAvanti.Image = CType(resources.GetObject("btCercaAvanti.Image"), System.Drawing.Image)
        Me.btCercaAvanti.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCercaAvanti.Margin = New System.Windows.Forms.Padding(0)
        Me.btCercaAvanti.Name = "btCercaAvanti"
        Me.btCercaAvanti.Size = New System.Drawing.Size(28, 28)
        '
        'txtCerca
        '
        Me.txtCerca.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtCerca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCerca.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCerca.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCerca.Size = New System.Drawing.Size(150, 28)
        '
        'btChiudiCerca
        '
        Me.btChiudiCerca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btChiudiCerca.Image = CType(resources.GetObject("btChiudiCerca.Image"), System.Drawing.Image)
        Me.btChiudiCerca.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btChiudiCerca.Margin = New System.Windows.Forms.Padding(0)
        Me.btChiudiCerca.Name = "btChiudiCerca"
        Me.btChiudiCerca.Size = New System.Drawing.Size(28, 28)
        Me.btChiudiCerca.Text = "ToolStripButton1"
        '
        'olvCanali
        '
        Me.olvCanali.AllColumns.Add(Me.OlvColumn4)
        Me.olvCanali.AllColumns.Add(Me.OlvColumn9)
        Me.olvCanali.AllColumns.Add(Me.OlvColumn7)
        Me.olvCanali.AllColumns.Add(Me.OlvColumn8)
        Me.olvCanali.AllColumns.Add(Me.OlvColumn10)
        Me.olvCanali.AllColumns.Add(Me.OlvColumn1)
        Me.olvCanali.AlternateRowBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.olvCanali.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.olvCanali.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OlvColumn4, Me.OlvColumn9, Me.OlvColumn7, Me.OlvColumn8, Me.OlvColumn10})
        Me.olvCanali.ContextMenuStrip = Me.ContextMenuStrip3
        Me.olvCanali.Dock = System.Windows.Forms.DockStyle.Fill
        Me.olvCanali.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.olvCanali.FullRowSelect = True
        Me.olvCanali.HasCollapsibleGroups = False
        Me.olvCanali.HeaderFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.olvCanali.HeaderFormatStyle = Me.HeaderFormatStyle1
        Me.olvCanali.HeaderMaximumHeight = 120
        Me.olvCanali.HeaderUsesThemes = False
        Me.olvCanali.HeaderWordWrap = True
        Me.olvCanali.HideSelection = False
        Me.olvCanali.Location = New System.Drawing.Point(0, 25)
        Me.olvCanali.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.olvCanali.Name = "olvCanali"
        Me.olvCanali.OverlayText.Font = New System.Drawing.Font("Tahoma", 36.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.olvCanali.OverlayText.Text = ""
        Me.olvCanali.OverlayText.TextColor = System.Drawing.Color.LightGray
        Me.olvCanali.ShowGroups = False
        Me.olvCanali.ShowImagesOnSubItems = True
        Me.olvCanali.Size = New System.Drawing.Size(618, 345)
        Me.olvCanali.SmallImageList = Me.ImageList1
        Me.olvCanali.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.olvCanali.TabIndex = 9
        Me.olvCanali.UseAlternatingBackColors = True
        Me.olvCanali.UseCompatibleStateImageBehavior = False
        Me.olvCanali.UseTranslucentSelection = True
        Me.olvCanali.View = System.Windows.Forms.View.Details
        Me.olvCanali.VirtualMode = True
        '
        'OlvColumn4
        '
        Me.OlvColumn4.AspectName = "NomeCanale"
        Me.OlvColumn4.FillsFreeSpace = True
        Me.OlvColumn4.MinimumWidth = 130
        Me.OlvColumn4.Text = "Nome"
        Me.OlvColumn4.Width = 150
        '
        'OlvColumn9
        '
        Me.OlvColumn9.MaximumWidth = 90
        Me.OlvColumn9.MinimumWidth = 90
        Me.OlvColumn9.Text = ""
        Me.OlvColumn9.Width = 90
        '
        'OlvColumn7
        '
        Me.OlvColumn7.AspectName = ""
        Me.OlvColumn7.MaximumWidth = 100
        Me.OlvColumn7.MinimumWidth = 100
        Me.OlvColumn7.Text = "Frequency"
        Me.OlvColumn7.Width = 100
        '
        'OlvColumn8
        '
        Me.OlvColumn8.AspectName = "Provider"
        Me.OlvColumn8.Text = "Provider"
        Me.OlvColumn8.Width = 150
        '
        'OlvColumn10
        '
        Me.OlvColumn10.AspectName = "NomeSatellite"
        Me.OlvColumn10.Text = "Satellite"
        Me.OlvColumn10.Width = 150
        '
        'OlvColumn1
        '
        Me.OlvColumn1.AspectName = "id"
        Me.OlvColumn1.IsVisible = False
        Me.OlvColumn1.Text = ""
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InserisciCanale, Me.ModificaCanale, Me.CancellaCanale, Me.CancellaSatellite, Me.ToolStripSeparator5, Me.BloccaparentalCanale, Me.NoDVBCanale, Me.NascondiCanale, Me.NoPMTCanale, Me.CriptatoCanale, Me.HDCanale, Me.ToolStripSeparator3, Me.EsportaDati, Me.ToolStripSeparator7, Me.CercaCanale, Me.FiltroCanale})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(214, 412)
        '
        'InserisciCanale
        '
        Me.InserisciCanale.Image = CType(resources.GetObject("InserisciCanale.Image"), System.Drawing.Image)
        Me.InserisciCanale.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InserisciCanale.Name = "InserisciCanale"
        Me.InserisciCanale.Size = New System.Drawing.Size(213, 30)
        Me.InserisciCanale.Text = "Inserisci canale"
        Me.InserisciCanale.Visible = False
        '
        'ModificaCanale
        '
        Me.ModificaCanale.Image = CType(resources.GetObject("ModificaCanale.Image"), System.Drawing.Image)
        Me.ModificaCanale.Name = "ModificaCanale"
        Me.ModificaCanale.Size = New System.Drawing.Size(213, 30)
        Me.ModificaCanale.Text = "Modifica canale"
        '
        'CancellaCanale
        '
        Me.CancellaCanale.Image = CType(resources.GetObject("CancellaCanale.Image"), System.Drawing.Image)
        Me.CancellaCanale.Name = "CancellaCanale"
        Me.CancellaCanale.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.CancellaCanale.Size = New System.Drawing.Size(213, 30)
        Me.CancellaCanale.Text = "Cancella canale"
        '
        'CancellaSatellite
        '
        Me.CancellaSatellite.Image = CType(resources.GetObject("CancellaSatellite.Image"), System.Drawing.Image)
        Me.CancellaSatellite.Name = "CancellaSatellite"
        Me.CancellaSatellite.Size = New System.Drawing.Size(213, 30)
        Me.CancellaSatellite.Text = "Cancella Satellite"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(210, 6)
        '
        'BloccaparentalCanale
        '
        Me.BloccaparentalCanale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONBloccaParentalCanale, Me.OFFTBloccaParentalCanale})
        Me.BloccaparentalCanale.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BloccaparentalCanale.Image = CType(resources.GetObject("BloccaparentalCanale.Image"), System.Drawing.Image)
        Me.BloccaparentalCanale.Name = "BloccaparentalCanale"
        Me.BloccaparentalCanale.Size = New System.Drawing.Size(213, 30)
        Me.BloccaparentalCanale.Text = "Blocca (parental)"
        '
        'ONBloccaParentalCanale
        '
        Me.ONBloccaParentalCanale.Image = CType(resources.GetObject("ONBloccaParentalCanale.Image"), System.Drawing.Image)
        Me.ONBloccaParentalCanale.Name = "ONBloccaParentalCanale"
        Me.ONBloccaParentalCanale.Size = New System.Drawing.Size(99, 22)
        Me.ONBloccaParentalCanale.Text = "ON"
        '
        'OFFTBloccaParentalCanale
        '
        Me.OFFTBloccaParentalCanale.Image = CType(resources.GetObject("OFFTBloccaParentalCanale.Image"), System.Drawing.Image)
        Me.OFFTBloccaParentalCanale.Name = "OFFTBloccaParentalCanale"
        Me.OFFTBloccaParentalCanale.Size = New System.Drawing.Size(99, 22)
        Me.OFFTBloccaParentalCanale.Text = "OFF"
        '
        'NoDVBCanale
        '
        Me.NoDVBCanale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONNoDVBCanale, Me.OFFNoDVBCanale})
        Me.NoDVBCanale.Name = "NoDVBCanale"
        Me.NoDVBCanale.Size = New System.Drawing.Size(213, 30)
        Me.NoDVBCanale.Text = "No DVB"
        '
        'ONNoDVBCanale
        '
        Me.ONNoDVBCanale.Image = CType(resources.GetObject("ONNoDVBCanale.Image"), System.Drawing.Image)
        Me.ONNoDVBCanale.Name = "ONNoDVBCanale"
        Me.ONNoDVBCanale.Size = New System.Drawing.Size(103, 26)
        Me.ONNoDVBCanale.Text = "ON"
        '
        'OFFNoDVBCanale
        '
        Me.OFFNoDVBCanale.Image = CType(resources.GetObject("OFFNoDVBCanale.Image"), System.Drawing.Image)
        Me.OFFNoDVBCanale.Name = "OFFNoDVBCanale"
        Me.OFFNoDVBCanale.Size = New System.Drawing.Size(103, 26)
        Me.OFFNoDVBCanale.Text = "OFF"
        '
        'NascondiCanale
        '
        Me.NascondiCanale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONNascondiCanale, Me.OFFNascondiCanale})
        Me.NascondiCanale.Image = CType(resources.GetObject("NascondiCanale.Image"), System.Drawing.Image)
        Me.NascondiCanale.Name = "NascondiCanale"
        Me.NascondiCanale.Size = New System.Drawing.Size(213, 30)
        Me.NascondiCanale.Text = "Nascondi"
        '
        'ONNascondiCanale
        '
        Me.ONNascondiCanale.Image = CType(resources.GetObject("ONNascondiCanale.Image"), System.Drawing.Image)
        Me.ONNascondiCanale.Name = "ONNascondiCanale"
        Me.ONNascondiCanale.Size = New System.Drawing.Size(103, 26)
        Me.ONNascondiCanale.Text = "ON"
        '
        'OFFNascondiCanale
        '
        Me.OFFNascondiCanale.Image = CType(resources.GetObject("OFFNascondiCanale.Image"), System.Drawing.Image)
        Me.OFFNascondiCanale.Name = "OFFNascondiCanale"
        Me.OFFNascondiCanale.Size = New System.Drawing.Size(103, 26)
        Me.OFFNascondiCanale.Text = "OFF"
        '
        'NoPMTCanale
        '
        Me.NoPMTCanale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONNoPMTCanale, Me.OFFNoPMTCanale})
        Me.NoPMTCanale.Name = "NoPMTCanale"
        Me.NoPMTCanale.Size = New System.Drawing.Size(213, 30)
        Me.NoPMTCanale.Text = "No PMT"
        '
        'ONNoPMTCanale
        '
        Me.ONNoPMTCanale.Image = CType(resources.GetObject("ONNoPMTCanale.Image"), System.Drawing.Image)
        Me.ONNoPMTCanale.Name = "ONNoPMTCanale"
        Me.ONNoPMTCanale.Size = New System.Drawing.Size(103, 26)
        Me.ONNoPMTCanale.Text = "ON"
        '
        'OFFNoPMTCanale
        '
        Me.OFFNoPMTCanale.Image = CType(resources.GetObject("OFFNoPMTCanale.Image"), System.Drawing.Image)
        Me.OFFNoPMTCanale.Name = "OFFNoPMTCanale"
        Me.OFFNoPMTCanale.Size = New System.Drawing.Size(103, 26)
        Me.OFFNoPMTCanale.Text = "OFF"
        '
        'CriptatoCanale
        '
        Me.CriptatoCanale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONCriptatoCanale, Me.OFFCriptatoCanale})
        Me.CriptatoCanale.Image = CType(resources.GetObject("CriptatoCanale.Image"), System.Drawing.Image)
        Me.CriptatoCanale.Name = "CriptatoCanale"
        Me.CriptatoCanale.Size = New System.Drawing.Size(213, 30)
        Me.CriptatoCanale.Text = "Criptato"
        '
        'ONCriptatoCanale
        '
        Me.ONCriptatoCanale.Image = CType(resources.GetObject("ONCriptatoCanale.Image"), System.Drawing.Image)
        Me.ONCriptatoCanale.Name = "ONCriptatoCanale"
        Me.ONCriptatoCanale.Size = New System.Drawing.Size(103, 26)
        Me.ONCriptatoCanale.Text = "ON"
        '
        'OFFCriptatoCanale
        '
        Me.OFFCriptatoCanale.Image = CType(resources.GetObject("OFFCriptatoCanale.Image"), System.Drawing.Image)
        Me.OFFCriptatoCanale.Name = "OFFCriptatoCanale"
        Me.OFFCriptatoCanale.Size = New System.Drawing.Size(103, 26)
        Me.OFFCriptatoCanale.Text = "OFF"
        '
        'HDCanale
        '
        Me.HDCanale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONHDCanale, Me.OFFHDCanale})
        Me.HDCanale.Image = CType(resources.GetObject("HDCanale.Image"), System.Drawing.Image)
        Me.HDCanale.Name = "HDCanale"
        Me.HDCanale.Size = New System.Drawing.Size(213, 30)
        Me.HDCanale.Text = "HD"
        '
        'ONHDCanale
        '
        Me.ONHDCanale.Image = CType(resources.GetObject("ONHDCanale.Image"), System.Drawing.Image)
        Me.ONHDCanale.Name = "ONHDCanale"
        Me.ONHDCanale.Size = New System.Drawing.Size(103, 26)
        Me.ONHDCanale.Text = "ON"
        '
        'OFFHDCanale
        '
        Me.OFFHDCanale.Image = CType(resources.GetObject("OFFHDCanale.Image"), System.Drawing.Image)
        Me.OFFHDCanale.Name = "OFFHDCanale"
        Me.OFFHDCanale.Size = New System.Drawing.Size(103, 26)
        Me.OFFHDCanale.Text = "OFF"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(210, 6)
        '
        'EsportaDati
        '
        Me.EsportaDati.Image = My.Resources.Resources.export_48
        Me.EsportaDati.Name = "EsportaDati"
        Me.EsportaDati.Size = New System.Drawing.Size(213, 30)
        Me.EsportaDati.Text = "Esporta dati"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(210, 6)
        '
        'CercaCanale
        '
        Me.CercaCanale.Image = CType(resources.GetObject("CercaCanale.Image"), System.Drawing.Image)
        Me.CercaCanale.Name = "CercaCanale"
        Me.CercaCanale.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.CercaCanale.Size = New System.Drawing.Size(213, 30)
        Me.CercaCanale.Text = "Cerca"
        '
        'FiltroCanale
        '
        Me.FiltroCanale.Image = CType(resources.GetObject("FiltroCanale.Image"), System.Drawing.Image)
        Me.FiltroCanale.Name = "FiltroCanale"
        Me.FiltroCanale.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.FiltroCanale.Size = New System.Drawing.Size(213, 30)
        Me.FiltroCanale.Text = "Filtro"
        '
        'HeaderFormatStyle1
        '
        HeaderStateStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        HeaderStateStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        HeaderStateStyle4.ForeColor = System.Drawing.Color.Blue
        HeaderStateStyle4.FrameColor = System.Drawing.Color.Silver
        HeaderStateStyle4.FrameWidth = 1.0!
        Me.HeaderFormatStyle1.Hot = HeaderStateStyle4
        HeaderStateStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        HeaderStateStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        HeaderStateStyle5.ForeColor = System.Drawing.Color.Blue
        HeaderStateStyle5.FrameColor = System.Drawing.Color.Silver
        HeaderStateStyle5.FrameWidth = 1.0!
        Me.HeaderFormatStyle1.Normal = HeaderStateStyle5
        HeaderStateStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        HeaderStateStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        HeaderStateStyle1.ForeColor = System.Drawing.Color.Blue
        HeaderStateStyle1.FrameWidth = 150.0!
        Me.HeaderFormatStyle1.Pressed = HeaderStateStyle1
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
        Me.ImageList1.Images.SetKeyName(7, "criptato")
        Me.ImageList1.Images.SetKeyName(8, "tunerA")
        Me.ImageList1.Images.SetKeyName(9, "tunerB")
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.BackgroundImage = CType(resources.GetObject("ToolStrip2.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblType, Me.cbTipo, Me.lblSatellite, Me.cbSatellite, Me.ToolStripSeparator4, Me.lblInfoSettings})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(618, 25)
        Me.ToolStrip2.TabIndex = 2
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'lblType
        '
        Me.lblType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(52, 22)
        Me.lblType.Text = "Type : "
        '
        'cbTipo
        '
        Me.cbTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbTipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipo.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbTipo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTipo.Name = "cbTipo"
        Me.cbTipo.Size = New System.Drawing.Size(121, 25)
        '
        'lblSatellite
        '
        Me.lblSatellite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSatellite.Name = "lblSatellite"
        Me.lblSatellite.Size = New System.Drawing.Size(65, 22)
        Me.lblSatellite.Text = "Satellite"
        '
        'cbSatellite
        '
        Me.cbSatellite.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbSatellite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSatellite.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbSatellite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSatellite.Name = "cbSatellite"
        Me.cbSatellite.Size = New System.Drawing.Size(200, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'lblInfoSettings
        '
        Me.lblInfoSettings.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblInfoSettings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoSettings.ForeColor = System.Drawing.Color.Green
        Me.lblInfoSettings.Name = "lblInfoSettings"
        Me.lblInfoSettings.Size = New System.Drawing.Size(0, 22)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.Black
        Me.StatusStrip1.BackgroundImage = CType(resources.GetObject("StatusStrip1.BackgroundImage"), System.Drawing.Image)
        Me.StatusStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTotali, Me.lblTotCanaliTV, Me.lblTotCanaliAudio, Me.lblTotCanaliDati, Me.lblTotaliLista, Me.lblTotCanaliSat})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 370)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(618, 25)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblTotali
        '
        Me.lblTotali.BackColor = System.Drawing.Color.Transparent
        Me.lblTotali.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotali.Name = "lblTotali"
        Me.lblTotali.Size = New System.Drawing.Size(56, 16)
        Me.lblTotali.Text = "Totali : "
        '
        'lblTotCanaliTV
        '
        Me.lblTotCanaliTV.BackColor = System.Drawing.Color.Transparent
        Me.lblTotCanaliTV.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotCanaliTV.Image = CType(resources.GetObject("lblTotCanaliTV.Image"), System.Drawing.Image)
        Me.lblTotCanaliTV.Name = "lblTotCanaliTV"
        Me.lblTotCanaliTV.Size = New System.Drawing.Size(32, 16)
        Me.lblTotCanaliTV.Text = "0"
        '
        'lblTotCanaliAudio
        '
        Me.lblTotCanaliAudio.BackColor = System.Drawing.Color.Transparent
        Me.lblTotCanaliAudio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotCanaliAudio.Image = CType(resources.GetObject("lblTotCanaliAudio.Image"), System.Drawing.Image)
        Me.lblTotCanaliAudio.Name = "lblTotCanaliAudio"
        Me.lblTotCanaliAudio.Size = New System.Drawing.Size(32, 16)
        Me.lblTotCanaliAudio.Text = "0"
        '
        'lblTotCanaliDati
        '
        Me.lblTotCanaliDati.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotCanaliDati.Image = CType(resources.GetObject("lblTotCanaliDati.Image"), System.Drawing.Image)
        Me.lblTotCanaliDati.Name = "lblTotCanaliDati"
        Me.lblTotCanaliDati.Size = New System.Drawing.Size(32, 16)
        Me.lblTotCanaliDati.Text = "0"
        '
        'lblTotaliLista
        '
        Me.lblTotaliLista.BackColor = System.Drawing.Color.Transparent
        Me.lblTotaliLista.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotaliLista.Margin = New System.Windows.Forms.Padding(30, 3, 0, 2)
        Me.lblTotaliLista.Name = "lblTotaliLista"
        Me.lblTotaliLista.Size = New System.Drawing.Size(82, 16)
        Me.lblTotaliLista.Text = "Nella lista : "
        '
        'lblTotCanaliSat
        '
        Me.lblTotCanaliSat.BackColor = System.Drawing.Color.Transparent
        Me.lblTotCanaliSat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotCanaliSat.Name = "lblTotCanaliSat"
        Me.lblTotCanaliSat.Size = New System.Drawing.Size(16, 16)
        Me.lblTotCanaliSat.Text = "0"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.SplitContainer3.Panel1.Controls.Add(Me.olvBouquet)
        Me.SplitContainer3.Panel1.Controls.Add(Me.ToolStrip4)
        Me.SplitContainer3.Panel1.Controls.Add(Me.StatusStrip3)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.SplitContainer3.Panel2.Controls.Add(Me.olvCanaliPreferiti)
        Me.SplitContainer3.Panel2.Controls.Add(Me.StatusStrip2)
        Me.SplitContainer3.Panel2.Controls.Add(Me.ToolStrip3)
        Me.SplitContainer3.Size = New System.Drawing.Size(328, 399)
        Me.SplitContainer3.SplitterDistance = 187
        Me.SplitContainer3.TabIndex = 0
        '
        'olvBouquet
        '
        Me.olvBouquet.AllColumns.Add(Me.OlvColumn2)
        Me.olvBouquet.AlternateRowBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.olvBouquet.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.olvBouquet.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OlvColumn2})
        Me.olvBouquet.ContextMenuStrip = Me.ContextMenuStrip1
        Me.olvBouquet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.olvBouquet.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.olvBouquet.FullRowSelect = True
        Me.olvBouquet.HasCollapsibleGroups = False
        Me.olvBouquet.HeaderMaximumHeight = 120
        Me.olvBouquet.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.olvBouquet.HeaderUsesThemes = False
        Me.olvBouquet.HeaderWordWrap = True
        Me.olvBouquet.HideSelection = False
        Me.olvBouquet.Location = New System.Drawing.Point(0, 25)
        Me.olvBouquet.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.olvBouquet.Name = "olvBouquet"
        Me.olvBouquet.ShowGroups = False
        Me.olvBouquet.ShowImagesOnSubItems = True
        Me.olvBouquet.Size = New System.Drawing.Size(324, 133)
        Me.olvBouquet.SmallImageList = Me.ImageList1
        Me.olvBouquet.TabIndex = 10
        Me.olvBouquet.UseAlternatingBackColors = True
        Me.olvBouquet.UseCompatibleStateImageBehavior = False
        Me.olvBouquet.UseTranslucentSelection = True
        Me.olvBouquet.View = System.Windows.Forms.View.Details
        Me.olvBouquet.VirtualMode = True
        '
        'OlvColumn2
        '
        Me.OlvColumn2.AspectName = "BouquetName"
        Me.OlvColumn2.FillsFreeSpace = True
        Me.OlvColumn2.HeaderFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OlvColumn2.HeaderForeColor = System.Drawing.Color.Blue
        Me.OlvColumn2.HeaderFormatStyle = Me.HeaderFormatStyle1
        Me.OlvColumn2.Text = "Nome"
        Me.OlvColumn2.Width = 160
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InserisciBouquet, Me.ModificaBouquet, Me.CancellaBouquet, Me.ToolStripSeparator6, Me.EsportaBouquet, Me.ImportaBouquet})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(223, 160)
        '
        'InserisciBouquet
        '
        Me.InserisciBouquet.Image = CType(resources.GetObject("InserisciBouquet.Image"), System.Drawing.Image)
        Me.InserisciBouquet.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InserisciBouquet.Name = "InserisciBouquet"
        Me.InserisciBouquet.Size = New System.Drawing.Size(222, 30)
        Me.InserisciBouquet.Text = "Inserisci bouquet"
        '
        'ModificaBouquet
        '
        Me.ModificaBouquet.Image = CType(resources.GetObject("ModificaBouquet.Image"), System.Drawing.Image)
        Me.ModificaBouquet.Name = "ModificaBouquet"
        Me.ModificaBouquet.Size = New System.Drawing.Size(222, 30)
        Me.ModificaBouquet.Text = "Modifica bouquet"
        '
        'CancellaBouquet
        '
        Me.CancellaBouquet.Image = CType(resources.GetObject("CancellaBouquet.Image"), System.Drawing.Image)
        Me.CancellaBouquet.Name = "CancellaBouquet"
        Me.CancellaBouquet.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.CancellaBouquet.Size = New System.Drawing.Size(222, 30)
        Me.CancellaBouquet.Text = "Cancella bouquet"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(219, 6)
        '
        'EsportaBouquet
        '
        Me.EsportaBouquet.Image = My.Resources.Resources.export
        Me.EsportaBouquet.Name = "EsportaBouquet"
        Me.EsportaBouquet.Size = New System.Drawing.Size(222, 30)
        Me.EsportaBouquet.Text = "Esporta  Bouquet"
        '
        'ImportaBouquet
        '
        Me.ImportaBouquet.Image = My.Resources.Resources.import
        Me.ImportaBouquet.Name = "ImportaBouquet"
        Me.ImportaBouquet.Size = New System.Drawing.Size(222, 30)
        Me.ImportaBouquet.Text = "Importa Bouquet"
        '
        'ToolStrip4
        '
        Me.ToolStrip4.AutoSize = False
        Me.ToolStrip4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip4.BackgroundImage = CType(resources.GetObject("ToolStrip4.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblListaPreferiti, Me.btSelectRadio, Me.btselectTV})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(324, 25)
        Me.ToolStrip4.TabIndex = 2
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'lblListaPreferiti
        '
        Me.lblListaPreferiti.BackColor = System.Drawing.Color.Transparent
        Me.lblListaPreferiti.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListaPreferiti.Margin = New System.Windows.Forms.Padding(0, 1, 20, 2)
        Me.lblListaPreferiti.Name = "lblListaPreferiti"
        Me.lblListaPreferiti.Size = New System.Drawing.Size(62, 22)
        Me.lblListaPreferiti.Text = "Bouquet"
        '
        'btSelectRadio
        '
        Me.btSelectRadio.AutoSize = False
        Me.btSelectRadio.CheckOnClick = True
        Me.btSelectRadio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSelectRadio.Image = CType(resources.GetObject("btSelectRadio.Image"), System.Drawing.Image)
        Me.btSelectRadio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSelectRadio.Name = "btSelectRadio"
        Me.btSelectRadio.Size = New System.Drawing.Size(62, 25)
        Me.btSelectRadio.Text = "Radio"
        '
        'btselectTV
        '
        Me.btselectTV.AutoSize = False
        Me.btselectTV.CheckOnClick = True
        Me.btselectTV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btselectTV.Image = CType(resources.GetObject("btselectTV.Image"), System.Drawing.Image)
        Me.btselectTV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btselectTV.Name = "btselectTV"
        Me.btselectTV.Size = New System.Drawing.Size(47, 28)
        Me.btselectTV.Text = "TV"
        '
        'StatusStrip3
        '
        Me.StatusStrip3.AutoSize = False
        Me.StatusStrip3.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip3.BackgroundImage = CType(resources.GetObject("StatusStrip3.BackgroundImage"), System.Drawing.Image)
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTotBouquet})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 158)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip3.Size = New System.Drawing.Size(324, 25)
        Me.StatusStrip3.TabIndex = 1
        Me.StatusStrip3.Text = "StatusStrip3"
        '
        'lblTotBouquet
        '
        Me.lblTotBouquet.BackColor = System.Drawing.Color.Transparent
        Me.lblTotBouquet.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotBouquet.Image = CType(resources.GetObject("lblTotBouquet.Image"), System.Drawing.Image)
        Me.lblTotBouquet.Name = "lblTotBouquet"
        Me.lblTotBouquet.Size = New System.Drawing.Size(32, 20)
        Me.lblTotBouquet.Text = "0"
        '
        'olvCanaliPreferiti
        '
        Me.olvCanaliPreferiti.AllColumns.Add(Me.OlvColumn3)
        Me.olvCanaliPreferiti.AllColumns.Add(Me.OlvColumn6)
        Me.olvCanaliPreferiti.AllColumns.Add(Me.OlvColumn5)
        Me.olvCanaliPreferiti.AllColumns.Add(Me.OlvColumn11)
        Me.olvCanaliPreferiti.AlternateRowBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.olvCanaliPreferiti.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.olvCanaliPreferiti.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OlvColumn3, Me.OlvColumn6, Me.OlvColumn5})
        Me.olvCanaliPreferiti.ContextMenuStrip = Me.ContextMenuStrip2
        Me.olvCanaliPreferiti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.olvCanaliPreferiti.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.olvCanaliPreferiti.FullRowSelect = True
        Me.olvCanaliPreferiti.HasCollapsibleGroups = False
        Me.olvCanaliPreferiti.HeaderFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.olvCanaliPreferiti.HeaderFormatStyle = Me.HeaderFormatStyle1
        Me.olvCanaliPreferiti.HeaderMaximumHeight = 120
        Me.olvCanaliPreferiti.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.olvCanaliPreferiti.HeaderUsesThemes = False
        Me.olvCanaliPreferiti.HeaderWordWrap = True
        Me.olvCanaliPreferiti.HideSelection = False
        Me.olvCanaliPreferiti.Location = New System.Drawing.Point(0, 25)
        Me.olvCanaliPreferiti.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.olvCanaliPreferiti.Name = "olvCanaliPreferiti"
        Me.olvCanaliPreferiti.ShowGroups = False
        Me.olvCanaliPreferiti.ShowImagesOnSubItems = True
        Me.olvCanaliPreferiti.Size = New System.Drawing.Size(324, 154)
        Me.olvCanaliPreferiti.SmallImageList = Me.ImageList1
        Me.olvCanaliPreferiti.TabIndex = 10
        Me.olvCanaliPreferiti.UseAlternatingBackColors = True
        Me.olvCanaliPreferiti.UseCompatibleStateImageBehavior = False
        Me.olvCanaliPreferiti.UseTranslucentSelection = True
        Me.olvCanaliPreferiti.View = System.Windows.Forms.View.Details
        Me.olvCanaliPreferiti.VirtualMode = True
        '
        'OlvColumn3
        '
        Me.OlvColumn3.AspectName = "NomeCanale"
        Me.OlvColumn3.FillsFreeSpace = True
        Me.OlvColumn3.MinimumWidth = 130
        Me.OlvColumn3.Text = "Nome"
        Me.OlvColumn3.Width = 150
        '
        'OlvColumn6
        '
        Me.OlvColumn6.MaximumWidth = 90
        Me.OlvColumn6.MinimumWidth = 90
        Me.OlvColumn6.Text = ""
        Me.OlvColumn6.Width = 90
        '
        'OlvColumn5
        '
        Me.OlvColumn5.AspectName = "NomeSatellite"
        Me.OlvColumn5.Text = "Sat"
        Me.OlvColumn5.Width = 100
        '
        'OlvColumn11
        '
        Me.OlvColumn11.AspectName = "id"
        Me.OlvColumn11.IsVisible = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InserisciMarkerPreferiti, Me.CancellaCanalePreferiti, Me.ModificaCanale_da_preferiti, Me.ModificaCanalePreferiti, Me.ToolStripSeparator1, Me.CopiaCanalePreferiti, Me.TagliaCanalePreferiti, Me.IncollaCanalePreferiti, Me.ToolStripSeparator2, Me.BloccaParentalPreferiti, Me.NoDVBPreferiti, Me.NascondiPreferiti, Me.NoPMTPreferiti, Me.HDCanalePreferito, Me.CriptatoCanalePreferito})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(248, 406)
        '
        'InserisciMarkerPreferiti
        '
        Me.InserisciMarkerPreferiti.Image = CType(resources.GetObject("InserisciMarkerPreferiti.Image"), System.Drawing.Image)
        Me.InserisciMarkerPreferiti.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InserisciMarkerPreferiti.Name = "InserisciMarkerPreferiti"
        Me.InserisciMarkerPreferiti.Size = New System.Drawing.Size(247, 30)
        Me.InserisciMarkerPreferiti.Text = "Inserisci marker"
        '
        'CancellaCanalePreferiti
        '
        Me.CancellaCanalePreferiti.Image = CType(resources.GetObject("CancellaCanalePreferiti.Image"), System.Drawing.Image)
        Me.CancellaCanalePreferiti.Name = "CancellaCanalePreferiti"
        Me.CancellaCanalePreferiti.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.CancellaCanalePreferiti.Size = New System.Drawing.Size(247, 30)
        Me.CancellaCanalePreferiti.Text = "Cancella da preferiti"
        '
        'ModificaCanale_da_preferiti
        '
        Me.ModificaCanale_da_preferiti.Image = CType(resources.GetObject("ModificaCanale_da_preferiti.Image"), System.Drawing.Image)
        Me.ModificaCanale_da_preferiti.Name = "ModificaCanale_da_preferiti"
        Me.ModificaCanale_da_preferiti.Size = New System.Drawing.Size(247, 30)
        Me.ModificaCanale_da_preferiti.Text = "Modifica canale"
        '
        'ModificaCanalePreferiti
        '
        Me.ModificaCanalePreferiti.Image = CType(resources.GetObject("ModificaCanalePreferiti.Image"), System.Drawing.Image)
        Me.ModificaCanalePreferiti.Name = "ModificaCanalePreferiti"
        Me.ModificaCanalePreferiti.Size = New System.Drawing.Size(247, 30)
        Me.ModificaCanalePreferiti.Text = "Rinomina servizio in preferiti"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(244, 6)
        '
        'CopiaCanalePreferiti
        '
        Me.CopiaCanalePreferiti.Image = CType(resources.GetObject("CopiaCanalePreferiti.Image"), System.Drawing.Image)
        Me.CopiaCanalePreferiti.Name = "CopiaCanalePreferiti"
        Me.CopiaCanalePreferiti.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopiaCanalePreferiti.Size = New System.Drawing.Size(247, 30)
        Me.CopiaCanalePreferiti.Text = "Copia"
        '
        'TagliaCanalePreferiti
        '
        Me.TagliaCanalePreferiti.Image = CType(resources.GetObject("TagliaCanalePreferiti.Image"), System.Drawing.Image)
        Me.TagliaCanalePreferiti.Name = "TagliaCanalePreferiti"
        Me.TagliaCanalePreferiti.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.TagliaCanalePreferiti.Size = New System.Drawing.Size(247, 30)
        Me.TagliaCanalePreferiti.Text = "Taglia"
        '
        'IncollaCanalePreferiti
        '
        Me.IncollaCanalePreferiti.Image = CType(resources.GetObject("IncollaCanalePreferiti.Image"), System.Drawing.Image)
        Me.IncollaCanalePreferiti.Name = "IncollaCanalePreferiti"
        Me.IncollaCanalePreferiti.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.IncollaCanalePreferiti.Size = New System.Drawing.Size(247, 30)
        Me.IncollaCanalePreferiti.Text = "Incolla"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(244, 6)
        '
        'BloccaParentalPreferiti
        '
        Me.BloccaParentalPreferiti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONBloccaParentalPreferiti, Me.OFFBloccaParentalPreferiti})
        Me.BloccaParentalPreferiti.Image = CType(resources.GetObject("BloccaParentalPreferiti.Image"), System.Drawing.Image)
        Me.BloccaParentalPreferiti.Name = "BloccaParentalPreferiti"
        Me.BloccaParentalPreferiti.Size = New System.Drawing.Size(247, 30)
        Me.BloccaParentalPreferiti.Text = "Blocca (parental)"
        '
        'ONBloccaParentalPreferiti
        '
        Me.ONBloccaParentalPreferiti.Image = CType(resources.GetObject("ONBloccaParentalPreferiti.Image"), System.Drawing.Image)
        Me.ONBloccaParentalPreferiti.Name = "ONBloccaParentalPreferiti"
        Me.ONBloccaParentalPreferiti.Size = New System.Drawing.Size(103, 26)
        Me.ONBloccaParentalPreferiti.Text = "ON"
        '
        'OFFBloccaParentalPreferiti
        '
        Me.OFFBloccaParentalPreferiti.Image = CType(resources.GetObject("OFFBloccaParentalPreferiti.Image"), System.Drawing.Image)
        Me.OFFBloccaParentalPreferiti.Name = "OFFBloccaParentalPreferiti"
        Me.OFFBloccaParentalPreferiti.Size = New System.Drawing.Size(103, 26)
        Me.OFFBloccaParentalPreferiti.Text = "OFF"
        '
        'NoDVBPreferiti
        '
        Me.NoDVBPreferiti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONNoDVBPreferiti, Me.OFFNoDVBPreferiti})
        Me.NoDVBPreferiti.Name = "NoDVBPreferiti"
        Me.NoDVBPreferiti.Size = New System.Drawing.Size(247, 30)
        Me.NoDVBPreferiti.Text = "No DVB"
        '
        'ONNoDVBPreferiti
        '
        Me.ONNoDVBPreferiti.Image = CType(resources.GetObject("ONNoDVBPreferiti.Image"), System.Drawing.Image)
        Me.ONNoDVBPreferiti.Name = "ONNoDVBPreferiti"
        Me.ONNoDVBPreferiti.Size = New System.Drawing.Size(103, 26)
        Me.ONNoDVBPreferiti.Text = "ON"
        '
        'OFFNoDVBPreferiti
        '
        Me.OFFNoDVBPreferiti.Image = CType(resources.GetObject("OFFNoDVBPreferiti.Image"), System.Drawing.Image)
        Me.OFFNoDVBPreferiti.Name = "OFFNoDVBPreferiti"
        Me.OFFNoDVBPreferiti.Size = New System.Drawing.Size(103, 26)
        Me.OFFNoDVBPreferiti.Text = "OFF"
        '
        'NascondiPreferiti
        '
        Me.NascondiPreferiti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONNascondiPreferiti, Me.OFFNascondiPreferiti})
        Me.NascondiPreferiti.Image = CType(resources.GetObject("NascondiPreferiti.Image"), System.Drawing.Image)
        Me.NascondiPreferiti.Name = "NascondiPreferiti"
        Me.NascondiPreferiti.Size = New System.Drawing.Size(247, 30)
        Me.NascondiPreferiti.Text = "Nascondi"
        '
        'ONNascondiPreferiti
        '
        Me.ONNascondiPreferiti.Image = CType(resources.GetObject("ONNascondiPreferiti.Image"), System.Drawing.Image)
        Me.ONNascondiPreferiti.Name = "ONNascondiPreferiti"
        Me.ONNascondiPreferiti.Size = New System.Drawing.Size(103, 26)
        Me.ONNascondiPreferiti.Text = "ON"
        '
        'OFFNascondiPreferiti
        '
        Me.OFFNascondiPreferiti.Image = CType(resources.GetObject("OFFNascondiPreferiti.Image"), System.Drawing.Image)
        Me.OFFNascondiPreferiti.Name = "OFFNascondiPreferiti"
        Me.OFFNascondiPreferiti.Size = New System.Drawing.Size(103, 26)
        Me.OFFNascondiPreferiti.Text = "OFF"
        '
        'NoPMTPreferiti
        '
        Me.NoPMTPreferiti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONNoPMTPreferiti, Me.OFFNoPMTPreferiti})
        Me.NoPMTPreferiti.Name = "NoPMTPreferiti"
        Me.NoPMTPreferiti.Size = New System.Drawing.Size(247, 30)
        Me.NoPMTPreferiti.Text = "No PMT"
        '
        'ONNoPMTPreferiti
        '
        Me.ONNoPMTPreferiti.Image = CType(resources.GetObject("ONNoPMTPreferiti.Image"), System.Drawing.Image)
        Me.ONNoPMTPreferiti.Name = "ONNoPMTPreferiti"
        Me.ONNoPMTPreferiti.Size = New System.Drawing.Size(103, 26)
        Me.ONNoPMTPreferiti.Text = "ON"
        '
        'OFFNoPMTPreferiti
        '
        Me.OFFNoPMTPreferiti.Image = CType(resources.GetObject("OFFNoPMTPreferiti.Image"), System.Drawing.Image)
        Me.OFFNoPMTPreferiti.Name = "OFFNoPMTPreferiti"
        Me.OFFNoPMTPreferiti.Size = New System.Drawing.Size(103, 26)
        Me.OFFNoPMTPreferiti.Text = "OFF"
        '
        'HDCanalePreferito
        '
        Me.HDCanalePreferito.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONHDCanalePreferito, Me.OFFHDCanalePreferito})
        Me.HDCanalePreferito.Image = CType(resources.GetObject("HDCanalePreferito.Image"), System.Drawing.Image)
        Me.HDCanalePreferito.Name = "HDCanalePreferito"
        Me.HDCanalePreferito.Size = New System.Drawing.Size(247, 30)
        Me.HDCanalePreferito.Text = "HD"
        '
        'ONHDCanalePreferito
        '
        Me.ONHDCanalePreferito.Image = CType(resources.GetObject("ONHDCanalePreferito.Image"), System.Drawing.Image)
        Me.ONHDCanalePreferito.Name = "ONHDCanalePreferito"
        Me.ONHDCanalePreferito.Size = New System.Drawing.Size(103, 26)
        Me.ONHDCanalePreferito.Text = "ON"
        '
        'OFFHDCanalePreferito
        '
        Me.OFFHDCanalePreferito.Image = CType(resources.GetObject("OFFHDCanalePreferito.Image"), System.Drawing.Image)
        Me.OFFHDCanalePreferito.Name = "OFFHDCanalePreferito"
        Me.OFFHDCanalePreferito.Size = New System.Drawing.Size(103, 26)
        Me.OFFHDCanalePreferito.Text = "OFF"
        '
        'CriptatoCanalePreferito
        '
        Me.CriptatoCanalePreferito.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ONCriptatoCanalePreferito, Me.OFFCriptatoCanalePreferito})
        Me.CriptatoCanalePreferito.Image = CType(resources.GetObject("CriptatoCanalePreferito.Image"), System.Drawing.Image)
        Me.CriptatoCanalePreferito.Name = "CriptatoCanalePreferito"
        Me.CriptatoCanalePreferito.Size = New System.Drawing.Size(247, 30)
        Me.CriptatoCanalePreferito.Text = "Criptato"
        '
        'ONCriptatoCanalePreferito
        '
        Me.ONCriptatoCanalePreferito.Image = CType(resources.GetObject("ONCriptatoCanalePreferito.Image"), System.Drawing.Image)
        Me.ONCriptatoCanalePreferito.Name = "ONCriptatoCanalePreferito"
        Me.ONCriptatoCanalePreferito.Size = New System.Drawing.Size(103, 26)
        Me.ONCriptatoCanalePreferito.Text = "ON"
        '
        'OFFCriptatoCanalePreferito
        '
        Me.OFFCriptatoCanalePreferito.Image = CType(resources.GetObject("OFFCriptatoCanalePreferito.Image"), System.Drawing.Image)
        Me.OFFCriptatoCanalePreferito.Name = "OFFCriptatoCanalePreferito"
        Me.OFFCriptatoCanalePreferito.Size = New System.Drawing.Size(103, 26)
        Me.OFFCriptatoCanalePreferito.Text = "OFF"
        '
        'StatusStrip2
        '
        Me.StatusStrip2.AutoSize = False
        Me.StatusStrip2.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip2.BackgroundImage = CType(resources.GetObject("StatusStrip2.BackgroundImage"), System.Drawing.Image)
        Me.StatusStrip2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbltotCanaliPreferiti})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 179)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip2.Size = New System.Drawing.Size(324, 25)
        Me.StatusStrip2.TabIndex = 3
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'lbltotCanaliPreferiti
        '
        Me.lbltotCanaliPreferiti.BackColor = System.Drawing.Color.Transparent
        Me.lbltotCanaliPreferiti.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotCanaliPreferiti.Image = CType(resources.GetObject("lbltotCanaliPreferiti.Image"), System.Drawing.Image)
        Me.lbltotCanaliPreferiti.Name = "lbltotCanaliPreferiti"
        Me.lbltotCanaliPreferiti.Size = New System.Drawing.Size(32, 20)
        Me.lbltotCanaliPreferiti.Text = "0"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip3.BackgroundImage = CType(resources.GetObject("ToolStrip3.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCanaliListaPreferiti})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(324, 25)
        Me.ToolStrip3.TabIndex = 2
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'lblCanaliListaPreferiti
        '
        Me.lblCanaliListaPreferiti.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCanaliListaPreferiti.Name = "lblCanaliListaPreferiti"
        Me.lblCanaliListaPreferiti.Size = New System.Drawing.Size(104, 22)
        Me.lblCanaliListaPreferiti.Text = "Canali bouquet"
        '
        'DogSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(954, 472)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "DogSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DogSettings"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        CType(Me.olvCanali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.olvBouquet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        CType(Me.olvCanaliPreferiti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
