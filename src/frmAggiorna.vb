Imports System.IO

''' <summary>
''' Checks a remote manifest when the form is built and, on request, downloads the listed files and
''' hands them to an external updater. The constructor reads update.dat and splits it on "|" into x.
''' It sets Tag to "ON" when the first field's version is newer than the running product, otherwise
''' "OFF". The download button relies on that same x: its second field, split on "?", names the
''' files. Each is saved beside the executable with a ".new" suffix, then AutoUpdate.exe is fetched
''' and started with that field as its argument.
''' </summary>
Public Class frmAggiorna
    Private x() As String
    Private Key As String = "&**#@!"
    Dim RemotePath As String = "https://updates.example/DogSettings_update/"
    Private RemoteUri As String
    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ControlBox = False
        ImpostaLingua()

        'check for an update!
        Dim NewVersionFile As String = "update.dat"
        Dim appName As String = System.Reflection.Assembly.GetEntryAssembly().GetName().Name
        Me.RemoteUri = RemotePath & appName & "/"
        Dim NoUpdate As Boolean = False
        Try
            Dim Data As String
            Dim Reader As StreamReader
            Dim WC As New System.Net.WebClient()
            Dim Stream As Stream = WC.OpenRead(RemotePath & NewVersionFile)

            Reader = New StreamReader(Stream)
            Data = Reader.ReadToEnd()
            Reader.Close()
            ' An empty manifest leaves both x and Tag unset.
            If Data = "" Then
            Else
                x = Split(Data, "|")
                If New Version(x(0).Trim()).CompareTo(New Version(Application.ProductVersion)) > 0 Then
                    Me.Tag = "ON"
                Else
                    Me.Tag = "OFF"
                End If
            End If
        Catch ex As Exception
            NoUpdate = True

        End Try
    End Sub
    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        Dim files() As String = Split(x(1), "?")
        ' With four files step_ is 25, so the bar shows 0, 25, 50 and 75 and never reaches 100
        ' inside the loop.
        Dim step_ As Double = 100 / CDbl(files.Length)
        Try


            For i As Integer = 0 To files.Length - 1
                Dim WC As New Net.WebClient
                WC.DownloadFile(RemotePath & files(i), PercorsoLocale(files(i) & ".new"))
                Application.DoEvents()
                ProgressBar1.Value = CInt(i * step_)
            Next
            Dim Wc1 As New Net.WebClient
            ' Removes any earlier copy before the current updater is downloaded to the same path.
            If System.IO.File.Exists(Application.StartupPath & "\AutoUpdate.exe") Then
                System.IO.File.Delete(Application.StartupPath & "\AutoUpdate.exe")
            End If
            Wc1.DownloadFile(RemotePath & "AutoUpdate.exe", Application.StartupPath & "\AutoUpdate.exe")
            System.Diagnostics.Process.Start(Application.StartupPath & "\AutoUpdate.exe", x(1))
        Catch ex As Exception
            MsgBox("There was a problem runing the Auto Update." & vbCr & _
            "Please Contact [contact info]" & vbCr & ex.Message, MsgBoxStyle.Critical)
        End Try

        Application.Exit()
        ' The process ends here so that AutoUpdate can replace the files: Application.Exit alone,
        ' called while the main window is still loading, let Load go on and the process run.
        End
    End Sub

    Private Function PercorsoLocale(ByVal nomeFile As String) As String
        ' The trailing separator stops a sibling folder such as "C:\App2" from passing the prefix
        ' test for "C:\App". A name containing ".." that resolves outside the startup folder
        ' throws.
        Dim baseDir As String = Path.GetFullPath(Application.StartupPath).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim target As String = Path.GetFullPath(Application.StartupPath & "\" & nomeFile)
        If Not target.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException("Invalid file name in update list: " & nomeFile)
        End If
        Return target
    End Function

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose alone
        ' leaves them disabled.
        Me.Close()
        Me.Dispose()
    End Sub

    Public Sub ImpostaLingua()
        ' With no language chosen, the designer texts stay in place.
        If s_Lingua = "" Then Exit Sub
        Me.Label1.Text = CercaTraduzione("ProcAgg", s_Lingua)
        Me.btSalva.Text = CercaTraduzione("Aggiorna", s_Lingua)
        Me.btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        Me.lblHeader.Text = CercaTraduzione("Aggiornamento", s_Lingua)
    End Sub
End Class
