Public Class frmInfo

    Sub New()

        ' Chiamata richiesta da designer.
        InitializeComponent()
        Me.ControlBox = False
        Me.ImpostaLingua()
    End Sub

    Public Sub ImpostaLingua()
        ' An empty s_Lingua keeps the designer caption "Chiudi".
        If s_Lingua = "" Then Exit Sub

        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
    End Sub

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblversione.Text = "ver. " & Application.ProductVersion.ToString
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Me.Hide()
        ' Disposed on close, so this instance cannot be shown again; create a new frmInfo each
        ' time.
        ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose alone
        ' leaves them disabled.
        Me.Close()
        Me.Dispose()
    End Sub

End Class
