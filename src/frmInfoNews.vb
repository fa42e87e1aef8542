Imports Microsoft.Win32

''' <summary>
''' frmInfoNews: finestra che mostra le info acquisite dal file readme.rtf
''' </summary>
Public Class frmInfoNews

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ControlBox = False

        'attiva la lingua
        ImpostaLingua()

        Dim percorsoinfo As String = Application.StartupPath & "\readme.rtf"
        ' LoadFile throws if readme.rtf is missing from the program folder, so construction fails.
        RichTextBox1.LoadFile(percorsoinfo)

    End Sub

    Public Sub ImpostaLingua()
        ' With no language chosen, the designer's Italian texts stay.
        If s_Lingua = "" Then Exit Sub
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        lblHeader.Text = CercaTraduzione("InfoNews", s_Lingua)
    End Sub

    ''' <summary>
    ''' mette nel registro la chiave disabilita info e chiude la finestra
    ''' </summary>
    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Dim subKey As Microsoft.Win32.RegistryKey
        ' Opens the key if it exists, so repeated clicks overwrite one value.
        subKey = Registry.CurrentUser.CreateSubKey("DogSettings")
        subKey.SetValue("Info", "OFF")
        Me.Hide()
        ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose alone
        ' leaves them disabled.
        Me.Close()
        Me.Dispose()
    End Sub
End Class
