<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCercaCoordinate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCercaCoordinate))
        Me.BorderContainer1 = New BorderContainer.BorderContainer
        Me.lblHeader = New System.Windows.Forms.Label
        Me.lblPos = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblCitta = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.txtCitta = New System.Windows.Forms.ToolStripTextBox
        Me.lblDescrCitta = New System.Windows.Forms.ToolStripLabel
        Me.pnlScelta = New System.Windows.Forms.Panel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btChiudi = New System.Windows.Forms.ToolStripButton
        Me.btSalva = New System.Windows.Forms.ToolStripButton
        Me.BorderContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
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
        Me.BorderContainer1.AutoScroll = CType(False, Object)
        Me.BorderContainer1.AutoScrollMargin = CType((New System.Drawing.Size(0, 0)), Object)
        Me.BorderContainer1.AutoScrollMinSize = CType((New System.Drawing.Size(0, 0)), Object)
        Me.BorderContainer1.AutoSize = CType(False, Object)
        Me.BorderContainer1.AutoSizeMode = CType(System.Windows.Forms.AutoSizeMode.GrowOnly, Object)
        Me.BorderContainer1.BackColor = System.Drawing.Color.White
        Me.BorderContainer1.BorderDetails.bgColorBegin = "225, 229, 237"
        Me.BorderContainer1.BorderDetails.bgColorEnd = "225, 229, 237"
        Me.BorderContainer1.BorderDetails.bgGradientMode = CType(2, BorderContainer.BorderDetailClass.GradientModeType)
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
        Me.BorderContainer1.Controls.Add(Me.lblPos)
        Me.BorderContainer1.Controls.Add(Me.Label3)
        Me.BorderContainer1.Controls.Add(Me.PictureBox1)
        Me.BorderContainer1.Controls.Add(Me.Panel1)
        Me.BorderContainer1.Controls.Add(Me.pnlScelta)
        Me.BorderContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderContainer1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BorderContainer1.HeaderImage = Nothing
        Me.BorderContainer1.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.Name = "BorderContainer1"
        Me.BorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 394, 212)
        Me.BorderContainer1.Size = New System.Drawing.Size(394, 212)
        Me.BorderContainer1.TabIndex = 15
        Me.BorderContainer1.UseWaitCursor = False
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.lblHeader.Location = New System.Drawing.Point(4, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(278, 52)
        Me.lblHeader.TabIndex = 46
        Me.lblHeader.Text = "Cerca coordinate"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPos
        '
        Me.lblPos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPos.BackColor = System.Drawing.Color.Transparent
        Me.lblPos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos.ForeColor = System.Drawing.Color.Blue
        Me.lblPos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPos.Location = New System.Drawing.Point(67, 156)
        Me.lblPos.Margin = New System.Windows.Forms.Padding(3, 6, 6, 0)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.Size = New System.Drawing.Size(238, 17)
        Me.lblPos.TabIndex = 44
        Me.lblPos.Text = "000.0 E - 000.0 W"
        Me.lblPos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(11, 156)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 6, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 16)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Coord:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(291, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(98, 93)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.lblCitta)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(8, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(378, 73)
        Me.Panel1.TabIndex = 0
        '
        'lblCitta
        '
        Me.lblCitta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCitta.BackColor = System.Drawing.Color.Transparent
        Me.lblCitta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCitta.ForeColor = System.Drawing.Color.Blue
        Me.lblCitta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCitta.Location = New System.Drawing.Point(5, 36)
        Me.lblCitta.Margin = New System.Windows.Forms.Padding(3, 6, 6, 0)
        Me.lblCitta.Name = "lblCitta"
        Me.lblCitta.Size = New System.Drawing.Size(358, 28)
        Me.lblCitta.TabIndex = 31
        Me.lblCitta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ToolStrip2)
        Me.Panel2.Location = New System.Drawing.Point(1, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(273, 30)
        Me.Panel2.TabIndex = 30
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStrip2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.txtCitta, Me.lblDescrCitta})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip2.Location = New System.Drawing.Point(7, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip2.Size = New System.Drawing.Size(266, 30)
        Me.ToolStrip2.Stretch = True
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(28, 27)
        Me.ToolStripButton2.Text = "Cerca coordinate"
        '
        'txtCitta
        '
        Me.txtCitta.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtCitta.Name = "txtCitta"
        Me.txtCitta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCitta.Size = New System.Drawing.Size(200, 30)
        '
        'lblDescrCitta
        '
        Me.lblDescrCitta.Name = "lblDescrCitta"
        Me.lblDescrCitta.Size = New System.Drawing.Size(34, 27)
        Me.lblDescrCitta.Text = "Città"
        '
        'pnlScelta
        '
        Me.pnlScelta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScelta.AutoSize = True
        Me.pnlScelta.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.pnlScelta.Controls.Add(Me.ToolStrip1)
        Me.pnlScelta.Location = New System.Drawing.Point(56, 173)
        Me.pnlScelta.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlScelta.Name = "pnlScelta"
        Me.pnlScelta.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.pnlScelta.Size = New System.Drawing.Size(320, 30)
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btChiudi, Me.btSalva})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(136, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(174, 30)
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
        Me.btSalva.Size = New System.Drawing.Size(98, 27)
        Me.btSalva.Text = "Conferma"
        '
        'frmCercaCoordinate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 212)
        Me.Controls.Add(Me.BorderContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCercaCoordinate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DogSettings"
        Me.BorderContainer1.ResumeLayout(False)
        Me.BorderContainer1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.pnlScelta.ResumeLayout(False)
        Me.pnlScelta.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BorderContainer1 As BorderContainer.BorderContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlScelta As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btChiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCitta As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCitta As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblDescrCitta As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblHeader As System.Windows.Forms.Label
End Class
