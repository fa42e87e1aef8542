' On form load, this deletes a fixed extraction folder, then opens a fixed settings archive with
' DotNetZip and extracts only two named XML entries into that folder, overwriting any existing
' copies. Any failure while reading or extracting is shown in a warning message box rather than
' thrown.
Imports Ionic.Zip
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sourcefile1 As String = ""
        Dim extractFolder As String = ""

        sourcefile1 = "C:\Users\user1\Desktop\Vhannibal E2 Motor 24 lug\Nuova cartella\dogsettings_20140912094534.sd"
        extractFolder = "c:\ftpTemp\gifly\"

        ' The recursive delete leaves the folder holding only this run's files. It sits outside
        ' the Try, so its exceptions are not caught here.
        If IO.Directory.Exists(extractFolder) Then
            IO.Directory.Delete(extractFolder, True)
        End If
        Try

            Using zip1 As ZipFile = ZipFile.Read(sourcefile1)

                Dim entry As ZipEntry
                For Each entry In zip1
                    If entry.FileName = "dtv_settings.xml" Or entry.FileName = "S2_settings.xml" Then
                        entry.Extract(extractFolder, ExtractExistingFileAction.OverwriteSilently)
                    End If
                Next
            End Using
        Catch exc1 As Exception
            MessageBox.Show(String.Format("There's been a problem extracting that zip file.  {0}", exc1.Message), "Error Extracting", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged

    End Sub
End Class
