<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCancellaSatellite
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCancellaSatellite))
        Me.lvSatelliti = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelezionaMenuStrip3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeselezionaMenuStrip3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvertiSelezioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorderContainer1 = New BorderContainer.BorderContainer()
        Me.pnlScelta = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btChiudi = New System.Windows.Forms.ToolStripButton()
        Me.btSalva = New System.Windows.Forms.ToolStripButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.ContextMenuStrip3.SuspendLayout
        Me.BorderContainer1.SuspendLayout
        Me.pnlScelta.SuspendLayout
        Me.ToolStrip1.SuspendLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'lvSatelliti
        '
        Me.lvSatelliti.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.lvSatelliti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvSatelliti.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(243,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.lvSatelliti.CheckBoxes = true
        Me.lvSatelliti.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvSatelliti.ContextMenuStrip = Me.ContextMenuStrip3
        Me.lvSatelliti.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lvSatelliti.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvSatelliti.Location = New System.Drawing.Point(12, 88)
        Me.lvSatelliti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lvSatelliti.MultiSelect = false
        Me.lvSatelliti.Name = "lvSatelliti"
        Me.lvSatelliti.ShowGroups = false
        Me.lvSatelliti.Size = New System.Drawing.Size(280, 199)
        Me.lvSatelliti.TabIndex = 2
        Me.lvSatelliti.UseCompatibleStateImageBehavior = false
        Me.lvSatelliti.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 250
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelezionaMenuStrip3, Me.DeselezionaMenuStrip3, Me.InvertiSelezioneToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(214, 70)
        '
        'SelezionaMenuStrip3
        '
        Me.SelezionaMenuStrip3.Name = "SelezionaMenuStrip3"
        Me.SelezionaMenuStrip3.ShowShortcutKeys = false
        Me.SelezionaMenuStrip3.Size = New System.Drawing.Size(213, 22)
        Me.SelezionaMenuStrip3.Tag = "ON"
        Me.SelezionaMenuStrip3.Text = "Seleziona tutti i satelliti"
        '
        'DeselezionaMenuStrip3
        '
        Me.DeselezionaMenuStrip3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DeselezionaMenuStrip3.Image = CType(resources.GetObject("DeselezionaMenuStrip3.Image"),System.Drawing.Image)
        Me.DeselezionaMenuStrip3.Name = "DeselezionaMenuStrip3"
        Me.DeselezionaMenuStrip3.ShowShortcutKeys = false
        Me.DeselezionaMenuStrip3.Size = New System.Drawing.Size(213, 22)
        Me.DeselezionaMenuStrip3.Tag = "OFF"
        Me.DeselezionaMenuStrip3.Text = "Deseleziona tutti i satelliti"
        '
        'InvertiSelezioneToolStripMenuItem
        '
        Me.InvertiSelezioneToolStripMenuItem.Name = "InvertiSelezioneToolStripMenuItem"
        Me.InvertiSelezioneToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.InvertiSelezioneToolStripMenuItem.Tag = "INV"
        Me.InvertiSelezioneToolStripMenuItem.Text = "Inverti selezione"
        '
        'BorderContainer1
        '
        Me.BorderContainer1.AccessibleDescription = Nothing
        Me.BorderContainer1.AccessibleName = Nothing
        Me.BorderContainer1.AccessibleRole = System.Windows.Forms.AccessibleRole.Default
        Me.BorderContainer1.AllowResize = true
        Me.BorderContainer1.AutoScroll = false
        Me.BorderContainer1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.BorderContainer1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.BorderContainer1.AutoSize = false
        Me.BorderContainer1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.BorderContainer1.BackColor = System.Drawing.Color.White
        Me.BorderContainer1.BorderDetails.bgColorBegin = "225, 229, 237"
        Me.BorderContainer1.BorderDetails.bgColorEnd = "225, 229, 237"
        Me.BorderContainer1.BorderDetails.bgGradientMode = BorderContainer.BorderDetailClass.GradientModeType.Vertical
        Me.BorderContainer1.BorderDetails.bgGradientPercentage = 75!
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
        Me.BorderContainer1.CollapsePanel.Visible = false
        Me.BorderContainer1.Controls.Add(Me.lblHeader)
        Me.BorderContainer1.Controls.Add(Me.lvSatelliti)
        Me.BorderContainer1.Controls.Add(Me.pnlScelta)
        Me.BorderContainer1.Controls.Add(Me.PictureBox1)
        Me.BorderContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderContainer1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BorderContainer1.HeaderImage = Nothing
        Me.BorderContainer1.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.Name = "BorderContainer1"
        Me.BorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 304, 332)
        Me.BorderContainer1.Size = New System.Drawing.Size(304, 332)
        Me.BorderContainer1.TabIndex = 49
        Me.BorderContainer1.UseWaitCursor = false
        '
        'pnlScelta
        '
        Me.pnlScelta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnlScelta.AutoSize = true
        Me.pnlScelta.BackColor = System.Drawing.Color.FromArgb(CType(CType(225,Byte),Integer), CType(CType(229,Byte),Integer), CType(CType(237,Byte),Integer))
        Me.pnlScelta.Controls.Add(Me.ToolStrip1)
        Me.pnlScelta.Location = New System.Drawing.Point(20, 291)
        Me.pnlScelta.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlScelta.Name = "pnlScelta"
        Me.pnlScelta.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.pnlScelta.Size = New System.Drawing.Size(275, 30)
        Me.pnlScelta.TabIndex = 37
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btChiudi, Me.btSalva})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(100, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(165, 30)
        Me.ToolStrip1.Stretch = true
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btChiudi
        '
        Me.btChiudi.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btChiudi.Image = CType(resources.GetObject("btChiudi.Image"),System.Drawing.Image)
        Me.btChiudi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btChiudi.Name = "btChiudi"
        Me.btChiudi.Size = New System.Drawing.Size(74, 27)
        Me.btChiudi.Text = "Chiudi"
        '
        'btSalva
        '
        Me.btSalva.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btSalva.Image = CType(resources.GetObject("btSalva.Image"),System.Drawing.Image)
        Me.btSalva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalva.Name = "btSalva"
        Me.btSalva.Size = New System.Drawing.Size(89, 27)
        Me.btSalva.Text = "Cancella"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"),System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(192, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(104, 94)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = false
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21,Byte),Integer), CType(CType(66,Byte),Integer), CType(CType(139,Byte),Integer))
        Me.lblHeader.Location = New System.Drawing.Point(8, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(178, 52)
        Me.lblHeader.TabIndex = 42
        Me.lblHeader.Text = "Cancella Satellite"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmCancellaSatellite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(304, 332)
        Me.Controls.Add(Me.BorderContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmCancellaSatellite"
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DogSettings"
        Me.ContextMenuStrip3.ResumeLayout(false)
        Me.BorderContainer1.ResumeLayout(false)
        Me.BorderContainer1.PerformLayout
        Me.pnlScelta.ResumeLayout(false)
        Me.pnlScelta.PerformLayout
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents lvSatelliti As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SelezionaMenuStrip3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeselezionaMenuStrip3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvertiSelezioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorderContainer1 As BorderContainer.BorderContainer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlScelta As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btChiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblHeader As System.Windows.Forms.Label

End Class
