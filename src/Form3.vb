''' <summary>
''' Form3: finestra di controllo aperta con Tag "display"; mostra le tre liste di lavoro
''' w_tabella1 (satelliti), w_tabella2 (canali) e w_tabella3 (preferiti).
''' </summary>
Public Class Form3

    Private Sub Form3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Tag <> "display" Then Exit Sub
        dgvSatelliti.DataSource = w_tabella1
        dgvCanali.DataSource = w_tabella2
        dgvPreferiti.DataSource = w_tabella3
    End Sub

End Class
