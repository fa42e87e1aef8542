<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCaricaFTP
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCaricaFTP))
        Me.BorderContainer1 = New BorderContainer.BorderContainer
        Me.lblHeader = New System.Windows.Forms.Label
        Me.lblinfo = New System.Windows.Forms.Label
        Me.pnlScelta = New System.Windows.Forms.Panel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btChiudi = New System.Windows.Forms.ToolStripButton
        Me.btSalva = New System.Windows.Forms.ToolStripButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txtMessaggio = New System.Windows.Forms.RichTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbProfilo = New System.Windows.Forms.ComboBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BorderContainer1.SuspendLayout()
        Me.pnlScelta.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.BorderContainer1.BorderDetails.bgGradientMode = BorderContainer.BorderDetailClass.GradientModeType.Down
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
        Me.BorderContainer1.Controls.Add(Me.lblinfo)
        Me.BorderContainer1.Controls.Add(Me.pnlScelta)
        Me.BorderContainer1.Controls.Add(Me.PictureBox1)
        Me.BorderContainer1.Controls.Add(Me.txtMessaggio)
        Me.BorderContainer1.Controls.Add(Me.Label1)
        Me.BorderContainer1.Controls.Add(Me.cbProfilo)
        Me.BorderContainer1.Controls.Add(Me.ProgressBar1)
        Me.BorderContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderContainer1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BorderContainer1.HeaderImage = Nothing
        Me.BorderContainer1.Location = New System.Drawing.Point(0, 0)
        Me.BorderContainer1.Name = "BorderContainer1"
        Me.BorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 394, 312)
        Me.BorderContainer1.Size = New System.Drawing.Size(394, 312)
        Me.BorderContainer1.TabIndex = 10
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
        Me.lblHeader.Size = New System.Drawing.Size(274, 52)
        Me.lblHeader.TabIndex = 50
        Me.lblHeader.Text = "Carica settings da decoder"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblinfo
        '
        Me.lblinfo.BackColor = System.Drawing.Color.Transparent
        Me.lblinfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinfo.ForeColor = System.Drawing.Color.Black
        Me.lblinfo.Location = New System.Drawing.Point(12, 278)
        Me.lblinfo.Name = "lblinfo"
        Me.lblinfo.Size = New System.Drawing.Size(146, 19)
        Me.lblinfo.TabIndex = 49
        '
        'pnlScelta
        '
        Me.pnlScelta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScelta.AutoSize = True
        Me.pnlScelta.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.pnlScelta.Controls.Add(Me.ToolStrip1)
        Me.pnlScelta.Location = New System.Drawing.Point(161, 273)
        Me.pnlScelta.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlScelta.Name = "pnlScelta"
        Me.pnlScelta.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.pnlScelta.Size = New System.Drawing.Size(218, 30)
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
        Me.ToolStrip1.Location = New System.Drawing.Point(56, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(152, 30)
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
        Me.btSalva.Size = New System.Drawing.Size(76, 27)
        Me.btSalva.Text = "Carica"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(288, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(98, 93)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'txtMessaggio
        '
        Me.txtMessaggio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessaggio.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtMessaggio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMessaggio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessaggio.ForeColor = System.Drawing.Color.Blue
        Me.txtMessaggio.Location = New System.Drawing.Point(12, 110)
        Me.txtMessaggio.Name = "txtMessaggio"
        Me.txtMessaggio.ReadOnly = True
        Me.txtMessaggio.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txtMessaggio.Size = New System.Drawing.Size(371, 132)
        Me.txtMessaggio.TabIndex = 13
        Me.txtMessaggio.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Profilo"
        '
        'cbProfilo
        '
        Me.cbProfilo.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.cbProfilo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProfilo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbProfilo.FormattingEnabled = True
        Me.cbProfilo.Location = New System.Drawing.Point(69, 81)
        Me.cbProfilo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbProfilo.Name = "cbProfilo"
        Me.cbProfilo.Size = New System.Drawing.Size(169, 24)
        Me.cbProfilo.TabIndex = 5
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ProgressBar1.Location = New System.Drawing.Point(59, 250)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(273, 20)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 10
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder24.png")
        Me.ImageList1.Images.SetKeyName(1, "database24.png")
        '
        'frmCaricaFTP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 312)
        Me.Controls.Add(Me.BorderContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCaricaFTP"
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
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BorderContainer1 As BorderContainer.BorderContainer
    Friend WithEvents pnlScelta As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btChiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cbProfilo As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMessaggio As System.Windows.Forms.RichTextBox
    Friend WithEvents lblinfo As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label

End Class
