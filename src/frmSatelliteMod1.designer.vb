<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSatelliteMod1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSatelliteMod1))
        Me.lblNomeSatellite = New System.Windows.Forms.Label()
        Me.chkuseONID = New System.Windows.Forms.CheckBox()
        Me.chkskipNIT = New System.Windows.Forms.CheckBox()
        Me.chkuseBAT = New System.Windows.Forms.CheckBox()
        Me.chkNetScan = New System.Windows.Forms.CheckBox()
        Me.cblLoc = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNomeSatellite = New System.Windows.Forms.TextBox()
        Me.txtPos = New System.Windows.Forms.TextBox()
        Me.BorderContainer1 = New BorderContainer.BorderContainer()
        Me.pnlScelta = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btChiudi = New System.Windows.Forms.ToolStripButton()
        Me.btSalva = New System.Windows.Forms.ToolStripButton()
        Me.BorderContainer1.SuspendLayout
        Me.pnlScelta.SuspendLayout
        Me.ToolStrip1.SuspendLayout
        Me.SuspendLayout
        '
        'lblNomeSatellite
        '
        Me.lblNomeSatellite.BackColor = System.Drawing.Color.Transparent
        Me.lblNomeSatellite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblNomeSatellite.Location = New System.Drawing.Point(20, 47)
        Me.lblNomeSatellite.Name = "lblNomeSatellite"
        Me.lblNomeSatellite.Size = New System.Drawing.Size(67, 21)
        Me.lblNomeSatellite.TabIndex = 0
        Me.lblNomeSatellite.Text = "Nome Satellite"
        '
        'chkuseONID
        '
        Me.chkuseONID.AutoSize = true
        Me.chkuseONID.BackColor = System.Drawing.Color.Transparent
        Me.chkuseONID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkuseONID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkuseONID.Location = New System.Drawing.Point(37, 123)
        Me.chkuseONID.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkuseONID.Name = "chkuseONID"
        Me.chkuseONID.Size = New System.Drawing.Size(81, 20)
        Me.chkuseONID.TabIndex = 6
        Me.chkuseONID.Text = "Use ONID"
        Me.chkuseONID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkuseONID.UseVisualStyleBackColor = false
        '
        'chkskipNIT
        '
        Me.chkskipNIT.AutoSize = true
        Me.chkskipNIT.BackColor = System.Drawing.Color.Transparent
        Me.chkskipNIT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkskipNIT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkskipNIT.Location = New System.Drawing.Point(43, 163)
        Me.chkskipNIT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkskipNIT.Name = "chkskipNIT"
        Me.chkskipNIT.Size = New System.Drawing.Size(75, 20)
        Me.chkskipNIT.TabIndex = 9
        Me.chkskipNIT.Text = "Skip NIT"
        Me.chkskipNIT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkskipNIT.UseVisualStyleBackColor = false
        '
        'chkuseBAT
        '
        Me.chkuseBAT.AutoSize = true
        Me.chkuseBAT.BackColor = System.Drawing.Color.Transparent
        Me.chkuseBAT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkuseBAT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkuseBAT.Location = New System.Drawing.Point(43, 143)
        Me.chkuseBAT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkuseBAT.Name = "chkuseBAT"
        Me.chkuseBAT.Size = New System.Drawing.Size(75, 20)
        Me.chkuseBAT.TabIndex = 8
        Me.chkuseBAT.Text = "Use BAT"
        Me.chkuseBAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkuseBAT.UseVisualStyleBackColor = false
        '
        'chkNetScan
        '
        Me.chkNetScan.AutoSize = true
        Me.chkNetScan.BackColor = System.Drawing.Color.Transparent
        Me.chkNetScan.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNetScan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkNetScan.Location = New System.Drawing.Point(40, 103)
        Me.chkNetScan.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkNetScan.Name = "chkNetScan"
        Me.chkNetScan.Size = New System.Drawing.Size(78, 20)
        Me.chkNetScan.TabIndex = 7
        Me.chkNetScan.Text = "Net Scan"
        Me.chkNetScan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNetScan.UseVisualStyleBackColor = false
        '
        'cblLoc
        '
        Me.cblLoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(243,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.cblLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cblLoc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cblLoc.FormattingEnabled = true
        Me.cblLoc.Items.AddRange(New Object() {"W", "E"})
        Me.cblLoc.Location = New System.Drawing.Point(172, 72)
        Me.cblLoc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cblLoc.Name = "cblLoc"
        Me.cblLoc.Size = New System.Drawing.Size(46, 24)
        Me.cblLoc.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Position"
        '
        'txtNomeSatellite
        '
        Me.txtNomeSatellite.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtNomeSatellite.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(243,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.txtNomeSatellite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNomeSatellite.Location = New System.Drawing.Point(103, 41)
        Me.txtNomeSatellite.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNomeSatellite.Name = "txtNomeSatellite"
        Me.txtNomeSatellite.Size = New System.Drawing.Size(152, 23)
        Me.txtNomeSatellite.TabIndex = 1
        '
        'txtPos
        '
        Me.txtPos.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(243,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.txtPos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtPos.Location = New System.Drawing.Point(103, 72)
        Me.txtPos.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPos.Name = "txtPos"
        Me.txtPos.Size = New System.Drawing.Size(61, 23)
        Me.txtPos.TabIndex = 3
        '
        'BorderContainer1
        '
        Me.BorderContainer1.AccessibleDescription = Nothing
        Me.BorderContainer1.AccessibleName = Nothing
        Me.BorderContainer1.AccessibleRole = System.Windows.Forms.AccessibleRole.Default
        Me.BorderContainer1.AllowResize = true
        Me.BorderContainer1.AutoScroll = CType(false,Object)
        Me.BorderContainer1.AutoScrollMargin = CType(New System.Drawing.Size(0, 0),Object)
        Me.BorderContainer1.AutoScrollMinSize = CType(New System.Drawing.Size(0, 0),Object)
        Me.BorderContainer1.AutoSize = CType(false,Object)
        Me.BorderContainer1.AutoSizeMode = CType(System.Windows.Forms.AutoSizeMode.GrowOnly,Object)
        Me.BorderContainer1.BackColor = System.Drawing.Color.White
        Me.BorderContainer1.BorderDetails.bgColorBegin = "225, 229, 237"
        Me.BorderContainer1.BorderDetails.bgColorEnd = "225, 229, 237"
        Me.BorderContainer1.BorderDetails.bgGradientMode = BorderContainer.BorderDetailClass.GradientModeType.FORWARD_DIAGONAL
        Me.BorderContainer1.BorderDetails.bgGradientPercentage = 75!
        Me.BorderContainer1.BorderDetails.HeaderDetails.ActivationMenu.Name = ""
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgColorBegin = "227,239,255"
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgColorCenter = "201,224,255"
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgColorEnd = "175,210,255"
        Me.BorderContainer1.BorderDetails.HeaderDetails.bgGradientPercentage = 0!
        Me.BorderContainer1.BorderDetails.HeaderDetails.HeaderHeight = 35
        Me.BorderContainer1.BorderDetails.HeaderDetails.Text = "Satellite"
        Me.BorderContainer1.CollapsePanel.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.CollapsePanel.Name = ""
        Me.BorderContainer1.CollapsePanel.TabIndex = 1
        Me.BorderContainer1.CollapsePanel.Visible = false
        Me.BorderContainer1.Controls.Add(Me.lblNomeSatellite)
        Me.BorderContainer1.Controls.Add(Me.txtPos)
        Me.BorderContainer1.Controls.Add(Me.chkNetScan)
        Me.BorderContainer1.Controls.Add(Me.chkuseBAT)
        Me.BorderContainer1.Controls.Add(Me.txtNomeSatellite)
        Me.BorderContainer1.Controls.Add(Me.Label1)
        Me.BorderContainer1.Controls.Add(Me.pnlScelta)
        Me.BorderContainer1.Controls.Add(Me.chkskipNIT)
        Me.BorderContainer1.Controls.Add(Me.chkuseONID)
        Me.BorderContainer1.Controls.Add(Me.cblLoc)
        Me.BorderContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderContainer1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BorderContainer1.HeaderImage = Nothing
        Me.BorderContainer1.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.Name = "BorderContainer1"
        Me.BorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 267, 230)
        Me.BorderContainer1.Size = New System.Drawing.Size(267, 230)
        Me.BorderContainer1.TabIndex = 56
        Me.BorderContainer1.UseWaitCursor = CType(false,Object)
        '
        'pnlScelta
        '
        Me.pnlScelta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnlScelta.AutoSize = true
        Me.pnlScelta.BackColor = System.Drawing.Color.FromArgb(CType(CType(225,Byte),Integer), CType(CType(229,Byte),Integer), CType(CType(237,Byte),Integer))
        Me.pnlScelta.Controls.Add(Me.ToolStrip1)
        Me.pnlScelta.Location = New System.Drawing.Point(61, 191)
        Me.pnlScelta.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlScelta.Name = "pnlScelta"
        Me.pnlScelta.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.pnlScelta.Size = New System.Drawing.Size(197, 30)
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
        Me.ToolStrip1.Location = New System.Drawing.Point(40, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(147, 30)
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
        Me.btSalva.Size = New System.Drawing.Size(71, 27)
        Me.btSalva.Text = "Salva"
        '
        'frmSatelliteMod1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = true
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(267, 230)
        Me.Controls.Add(Me.BorderContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmSatelliteMod1"
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DogSettings"
        Me.BorderContainer1.ResumeLayout(false)
        Me.BorderContainer1.PerformLayout
        Me.pnlScelta.ResumeLayout(false)
        Me.pnlScelta.PerformLayout
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents lblNomeSatellite As System.Windows.Forms.Label
    Friend WithEvents chkuseONID As System.Windows.Forms.CheckBox
    Friend WithEvents chkskipNIT As System.Windows.Forms.CheckBox
    Friend WithEvents chkuseBAT As System.Windows.Forms.CheckBox
    Friend WithEvents chkNetScan As System.Windows.Forms.CheckBox
    Friend WithEvents cblLoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNomeSatellite As System.Windows.Forms.TextBox
    Friend WithEvents txtPos As System.Windows.Forms.TextBox
    Friend WithEvents BorderContainer1 As BorderContainer.BorderContainer
    Friend WithEvents pnlScelta As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btChiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalva As System.Windows.Forms.ToolStripButton
End Class
