<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessaggio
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessaggio))
		Me.lblInfo = New System.Windows.Forms.Label()
		Me.BorderContainer1 = New BorderContainer.BorderContainer()
		Me.pnlScelta = New System.Windows.Forms.Panel()
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
		Me.btChiudi = New System.Windows.Forms.ToolStripButton()
		Me.btSalva = New System.Windows.Forms.ToolStripButton()
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.lblHeader = New System.Windows.Forms.Label()
		Me.BorderContainer1.SuspendLayout()
		Me.pnlScelta.SuspendLayout()
		Me.ToolStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblInfo
		'
		Me.lblInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
					Or System.Windows.Forms.AnchorStyles.Left)  _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblInfo.BackColor = System.Drawing.Color.Transparent
		Me.lblInfo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblInfo.Location = New System.Drawing.Point(12, 79)
		Me.lblInfo.Name = "lblInfo"
		Me.lblInfo.Size = New System.Drawing.Size(248, 94)
		Me.lblInfo.TabIndex = 34
		Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'BorderContainer1
		'
		Me.BorderContainer1.AccessibleDescription = Nothing
		Me.BorderContainer1.AccessibleName = Nothing
		Me.BorderContainer1.AccessibleRole = System.Windows.Forms.AccessibleRole.[Default]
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
		Me.BorderContainer1.CollapsePanel.TabIndex = 1
		Me.BorderContainer1.CollapsePanel.Visible = False
		Me.BorderContainer1.Controls.Add(Me.lblHeader)
		Me.BorderContainer1.Controls.Add(Me.pnlScelta)
		Me.BorderContainer1.Controls.Add(Me.lblInfo)
		Me.BorderContainer1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.BorderContainer1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BorderContainer1.HeaderImage = CType(resources.GetObject("BorderContainer1.HeaderImage"), System.Drawing.Image)
		Me.BorderContainer1.Location = New System.Drawing.Point(0, 0)
		Me.BorderContainer1.Name = "BorderContainer1"
		Me.BorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 272, 218)
		Me.BorderContainer1.Size = New System.Drawing.Size(272, 218)
		Me.BorderContainer1.TabIndex = 38
		Me.BorderContainer1.UseWaitCursor = False
		'
		'pnlScelta
		'
		Me.pnlScelta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlScelta.AutoSize = True
		Me.pnlScelta.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
		Me.pnlScelta.Controls.Add(Me.ToolStrip1)
		Me.pnlScelta.Location = New System.Drawing.Point(28, 178)
		Me.pnlScelta.Margin = New System.Windows.Forms.Padding(0)
		Me.pnlScelta.Name = "pnlScelta"
		Me.pnlScelta.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
		Me.pnlScelta.Size = New System.Drawing.Size(232, 30)
		Me.pnlScelta.TabIndex = 36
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
		Me.ToolStrip1.Location = New System.Drawing.Point(75, 0)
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
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		Me.ImageList1.Images.SetKeyName(0, "Warning")
		Me.ImageList1.Images.SetKeyName(1, "Tips")
		Me.ImageList1.Images.SetKeyName(2, "Info")
		Me.ImageList1.Images.SetKeyName(3, "Help")
		Me.ImageList1.Images.SetKeyName(4, "Errore")
		Me.ImageList1.Images.SetKeyName(5, "Critical")
		'
		'lblHeader
		'
		Me.lblHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblHeader.BackColor = System.Drawing.Color.Transparent
		Me.lblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
		Me.lblHeader.Location = New System.Drawing.Point(75, 9)
		Me.lblHeader.Name = "lblHeader"
		Me.lblHeader.Size = New System.Drawing.Size(189, 52)
		Me.lblHeader.TabIndex = 42
		Me.lblHeader.Text = "Info"
		Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'frmMessaggio
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(272, 218)
		Me.Controls.Add(Me.BorderContainer1)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMessaggio"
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
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
	Friend WithEvents BorderContainer1 As BorderContainer.BorderContainer
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents pnlScelta As System.Windows.Forms.Panel
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents btChiudi As System.Windows.Forms.ToolStripButton
	Friend WithEvents btSalva As System.Windows.Forms.ToolStripButton
	Friend WithEvents lblHeader As System.Windows.Forms.Label
End Class
