''' <summary>
''' SplashScreen1: finestra mostrata all'avvio mentre la finestra principale si carica; mostra il
''' passo in corso e la sua percentuale.
''' </summary>
Public Class SplashScreen1

    Public Sub UpdateProgress(ByVal testo As String, ByVal percentuale As Integer)
        lblPasso.Text = testo
        ProgressBar1.Value = Math.Max(0, Math.Min(100, percentuale))
        Me.Refresh()
    End Sub

End Class
