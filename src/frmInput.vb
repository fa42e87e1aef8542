''' <summary>
''' A modal prompt: the caller sets Testo as the header caption and optionally Lunghezza as a
''' maximum length, shows it, then reads Tag, which holds the entered text after saving or Nothing
''' after closing.
''' </summary>
Public Class frmInput
    Public Testo As String
    Public Lunghezza As Integer

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        ' Empty input does nothing, so the dialog stays open.
        If txtInput.Text = "" Then
            Exit Sub
        End If

        ' A Lunghezza of zero or less means no limit; with 10, an 11-character entry shows the
        ' message and keeps the dialog open.
        If Lunghezza > 0 And txtInput.TextLength > Lunghezza Then
            frmMessaggio.Testo = Replace(msg050, "XXX", Lunghezza.ToString) & vbLf
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Exit Sub
        End If
        Tag = txtInput.Text
        ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose
        ' alone leaves them disabled.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Tag = Nothing
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BorderContainer1.BorderDetails.HeaderDetails.Text = Testo
    End Sub

    Public Sub New()
        InitializeComponent()
        ControlBox = False

        ImpostaLingua()
    End Sub

    Sub ImpostaLingua()
        ' With no language set, the designer captions stay.
        If s_Lingua = "" Then Exit Sub

        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
    End Sub
End Class
