' Exports the bouquets selected in olvBouquet to a semicolon-separated .dsc text file chosen by
' the user. For each selected bouquet, every matching row of tabella3 becomes one line.
' Placeholder rows (id -1) carry only bouquet fields. Channel rows are joined to their tabella2
' entry through the shared field w_id, so that row's transponder, PID and flag values are added. A
' confirmation dialog follows once the file is closed.
Imports System.Threading
Imports System.IO.Ports
Imports System
Imports Microsoft.Win32
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D


Partial Public Class DogSettings
    Inherits System.Windows.Forms.Form

    Private Sub EsportaBouquet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EsportaBouquet.Click

        Dim myFile As New SaveFileDialog
        myFile.Filter = "DogSettings-import/export (*.dsc) |*.dsc;"
        ' Cancelling returns before any file is opened, so an existing file is left untouched.
        If myFile.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Dim conta As Integer = 0
        Dim Riga As String
        Dim i As Long = 0
        Dim nomefile As String = myFile.FileName
        ' Passing False overwrites the chosen file rather than appending to it.
        Dim myWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(nomefile, False)
        Dim indexDB As Double = 0
        Me.Cursor = Cursors.WaitCursor
        Dim myexport As New ImportExportBouquet
        ' The first line holds the item count of olvCanaliPreferiti, not the number of rows that
        ' follow, plus a fixed label.
        myWriter.WriteLine(olvCanaliPreferiti.Items.Count.ToString & ";" & "dogsettings - bouquet export")
        ' Rows come out grouped by selected bouquet and, within each bouquet, in tabella3 order.
        For Each item In olvBouquet.SelectedObjects
            For Each wtable In tabella3
                If wtable.IDBouquet = item.idbouquet Then
                    ' A row with id -1 has no tabella2 entry, so only its eight bouquet fields are
                    ' written.
                    If wtable.id = -1 Then
                        Riga = wtable.IDBouquet.ToString & ";"
                        Riga &= wtable.IDPreferiti.ToString & ";"
                        Riga &= wtable.BouquetName & ";"
                        Riga &= wtable.TypeBouquet.ToString & ";"
                        Riga &= wtable.NameSpaces & ";"
                        Riga &= wtable.ServiceType.ToString & ";"
                        Riga &= wtable.FavoriteType.ToString & ";"
                        Riga &= wtable.NomeCanale & ";"
                        ' Empty columns stand in for the channel fields that the other branch
                        ' writes after NomeCanale.
                        Riga &= ";;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;"
                    Else
                        ' w_id is assigned just before FindIndex runs with Select_Tabella2_id, so
                        ' the id must be set first on every pass.
                        w_id = wtable.id
                        indexDB = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                        ' The first eight columns follow the same order as the placeholder branch,
                        ' so both row kinds share a leading layout.
                        Riga = wtable.IDBouquet.ToString & ";"
                        Riga &= wtable.IDPreferiti.ToString & ";"
                        Riga &= wtable.BouquetName & ";"
                        Riga &= wtable.TypeBouquet.ToString & ";"
                        Riga &= wtable.NameSpaces & ";"
                        Riga &= wtable.ServiceType.ToString & ";"
                        Riga &= wtable.FavoriteType.ToString & ";"
                        Riga &= wtable.NomeCanale & ";"
                        Riga &= tabella2(indexDB).id.ToString & ";"
                        Riga &= tabella2(indexDB).key & ";"
                        Riga &= tabella2(indexDB).Provider & ";"
                        Riga &= tabella2(indexDB).NomeSatellite & ";"
                        Riga &= tabella2(indexDB).TID.ToString & ";"
                        Riga &= tabella2(indexDB).NID.ToString & ";"
                        Riga &= tabella2(indexDB).SID.ToString & ";"
                        Riga &= tabella2(indexDB).frequency.ToString & ";"
                        Riga &= tabella2(indexDB).SymRate.ToString & ";"
                        Riga &= tabella2(indexDB).Polarization.ToString & ";"
                        Riga &= tabella2(indexDB).FEC.ToString & ";"
                        Riga &= tabella2(indexDB).satPos.ToString & ";"
                        Riga &= tabella2(indexDB).Inversion.ToString & ";"
                        Riga &= tabella2(indexDB).Flag.ToString & ";"
                        Riga &= tabella2(indexDB).System.ToString & ";"
                        Riga &= tabella2(indexDB).Modulation.ToString & ";"
                        Riga &= tabella2(indexDB).pilot.ToString & ";"
                        Riga &= tabella2(indexDB).RollOff.ToString & ";"
                        Riga &= tabella2(indexDB).VPID.ToString & ";"
                        Riga &= tabella2(indexDB).APID.ToString & ";"
                        Riga &= tabella2(indexDB).TPID.ToString & ";"
                        Riga &= tabella2(indexDB).PCRPID.ToString & ";"
                        Riga &= tabella2(indexDB).AC3PID.ToString & ";"
                        Riga &= tabella2(indexDB).VType.ToString & ";"
                        Riga &= tabella2(indexDB).AudioChannel.ToString & ";"
                        Riga &= tabella2(indexDB).AC3Delay.ToString & ";"
                        Riga &= tabella2(indexDB).PCMDelay.ToString & ";"
                        Riga &= tabella2(indexDB).SubtitlePD.ToString & ";"
                        Riga &= tabella2(indexDB).SFlags.ToString & ";"
                        Riga &= tabella2(indexDB).bNoSDT.ToString & ";"
                        Riga &= tabella2(indexDB).bskip.ToString & ";"
                        Riga &= tabella2(indexDB).bNoPMT.ToString & ";"
                        Riga &= tabella2(indexDB).lock.ToString & ";"
                        Riga &= tabella2(indexDB).ServiceIndex.ToString & ";"
                        Riga &= tabella2(indexDB).type.ToString & ";"
                        Riga &= tabella2(indexDB).az_Type.ToString & ";"
                        ' The last field has no trailing separator, unlike the padded placeholder
                        ' row.
                        Riga &= tabella2(indexDB).az_Flag.ToString
                        i += tabella2(indexDB).id
                    End If
                    myWriter.WriteLine(Riga)
                End If
            Next
        Next

        Me.Cursor = Cursors.Default
        ' Closing the writer flushes the buffered lines to disk before the confirmation is shown.
        myWriter.Close()
        myWriter.Dispose()
        ' frmMessaggio's Testo, Tipo and Icona are set before ShowDialog so the dialog displays
        ' msg055.
        frmMessaggio.Testo = msg055 & ControlChars.Lf
        frmMessaggio.Tipo = "Display"
        frmMessaggio.Icona = 5
        frmMessaggio.ShowDialog()

    End Sub

End Class
