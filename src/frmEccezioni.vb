Imports BorderContainer.BorderDetailClass

Public Class frmEccezioni

    Private Sub frmEccezioni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtMessaggio.ScrollToCaret()
    End Sub

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        ' The choice is passed back in Tag ("OK" or "NO") rather than DialogResult; Dispose then
        ' closes the form.
        Me.Tag = "OK"
        ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose
        ' alone leaves them disabled.
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Me.Tag = "NO"
        Me.Close()
        Me.Dispose()
    End Sub

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.ControlBox = False
        ImpostaLingua()
    End Sub
    Public Sub ImpostaLingua()
        ' With no language chosen, the designer's Italian texts stay as they are.
        If s_Lingua = "" Then Exit Sub

        Me.btSalva.Text = CercaTraduzione("SI", s_Lingua)
        Me.btChiudi.Text = CercaTraduzione("NO", s_Lingua)

        Me.lblInfo.Text = msg045
        Me.chkSpaccoBouquet.Text = CercaTraduzione("DividereBouquet", s_Lingua)

    End Sub

End Class
