<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabSatelliti = New System.Windows.Forms.TabPage()
        Me.TabCanali = New System.Windows.Forms.TabPage()
        Me.TabPreferiti = New System.Windows.Forms.TabPage()
        Me.dgvSatelliti = New System.Windows.Forms.DataGridView()
        Me.dgvCanali = New System.Windows.Forms.DataGridView()
        Me.dgvPreferiti = New System.Windows.Forms.DataGridView()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabSatelliti)
        Me.TabControl1.Controls.Add(Me.TabCanali)
        Me.TabControl1.Controls.Add(Me.TabPreferiti)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        '
        'TabSatelliti
        '
        Me.TabSatelliti.Controls.Add(Me.dgvSatelliti)
        Me.TabSatelliti.Name = "TabSatelliti"
        Me.TabSatelliti.Text = "tabella1"
        '
        'TabCanali
        '
        Me.TabCanali.Controls.Add(Me.dgvCanali)
        Me.TabCanali.Name = "TabCanali"
        Me.TabCanali.Text = "tabella2"
        '
        'TabPreferiti
        '
        Me.TabPreferiti.Controls.Add(Me.dgvPreferiti)
        Me.TabPreferiti.Name = "TabPreferiti"
        Me.TabPreferiti.Text = "tabella3"
        '
        'dgvSatelliti
        '
        Me.dgvSatelliti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSatelliti.Name = "dgvSatelliti"
        Me.dgvSatelliti.ReadOnly = True
        '
        'dgvCanali
        '
        Me.dgvCanali.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCanali.Name = "dgvCanali"
        Me.dgvCanali.ReadOnly = True
        '
        'dgvPreferiti
        '
        Me.dgvPreferiti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPreferiti.Name = "dgvPreferiti"
        Me.dgvPreferiti.ReadOnly = True
        '
        'Form3
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form3"
        Me.Text = "Control"
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabSatelliti As System.Windows.Forms.TabPage
    Friend WithEvents TabCanali As System.Windows.Forms.TabPage
    Friend WithEvents TabPreferiti As System.Windows.Forms.TabPage
    Friend WithEvents dgvSatelliti As System.Windows.Forms.DataGridView
    Friend WithEvents dgvCanali As System.Windows.Forms.DataGridView
    Friend WithEvents dgvPreferiti As System.Windows.Forms.DataGridView
End Class
