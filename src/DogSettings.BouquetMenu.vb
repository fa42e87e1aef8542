' Handlers for two editors: one reorders channels in the channel list, the other edits bouquets,
' their favourite entries and markers, and parental locks. They work on the in-memory tables
' tabella2 (channel records) and tabella3 (bouquet and favourite rows, one row per entry, each
' carrying its bouquet's id and name). Lookups go through shared module fields such as w_id,
' w_idBouquet and w_idPreferiti, which are set just before each parameterless predicate call.
' After changing a table, each handler refreshes the list views or calls the satellite or TV/Radio
' handlers so the lists are rebuilt from the tables.
Imports DogSettings.Utility
Imports System.Threading
Imports System.Timers
Imports System.Runtime.InteropServices
Imports BrightIdeasSoftware

Partial Public Class DogSettings
    Inherits System.Windows.Forms.Form

    Private Sub olvCanali_ItemsRemoving(ByVal sender As Object, ByVal e As BrightIdeasSoftware.ItemsRemovingEventArgs) Handles olvCanali.ItemsRemoving
        ' The list view never removes dragged items itself; olvCanali_ModelDropped rebuilds
        ' tabella2 and reloads the list instead.
        e.Canceled = True
    End Sub

    Private Sub olvCanali_ModelDropped(ByVal sender As Object, ByVal e As BrightIdeasSoftware.ModelDropEventArgs) Handles olvCanali.ModelDropped
        Dim id_c As Integer
        Dim tabella2Backup As New List(Of Trasponder_Service)
        ' Only drops within olvCanali reorder anything; a drop from another list changes no table.
        If e.SourceListView.Name = olvCanali.Name Then
            ' Check to see if the dropped items are already in the target.
            b_riga = olvCanali.SelectedObjects
            id_c = b_riga.count
            For n As Integer = 0 To id_c - 1
                ' Dropping the selection onto one of its own items would remove the target before
                ' its index is looked up, so the drop is abandoned.
                If b_riga(n).id = e.TargetModel.id Then
                    e.Handled = True
                    Return
                End If
                w_id = b_riga(n).id
                ' Each selected record is copied out before any removal, so the second loop can
                ' reinsert it in the original selection order.
                tabella2Backup.Add(tabella2.Find(AddressOf Select_Tabella2_id))
            Next
            ' The drop index is kept in the shared oldpos so the selection can be put back after
            ' the list is rebuilt.
            oldpos = e.DropTargetIndex
            For n As Integer = 0 To id_c - 1
                ' Put the dropped items to the ObjectListView.
                w_id = tabella2Backup(n).id
                tabella2.RemoveAll(AddressOf Select_Tabella2_id)
                ' When dropping above, each record goes just before the target, so A then B end up
                ' as A, B, target. When dropping below, the offset n keeps the order too. For
                ' example, with the target at index 5, A goes to 6 and B to 7.
                If e.DropTargetLocation <> DropTargetLocation.BelowItem Then
                    w_id = e.TargetModel.id

                    ' The target's index is looked up again on every pass, because each removal
                    ' can shift it.
                    Dim IndexofRecordOldRecord As Integer = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                    tabella2.Insert(IndexofRecordOldRecord, tabella2Backup(n))
                Else
                    w_id = e.TargetModel.id

                    Dim IndexofRecordOldRecord As Integer = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                    tabella2.Insert(IndexofRecordOldRecord + 1 + n, tabella2Backup(n))
                End If
            Next
        End If


        olvCanali.SelectedIndex = oldpos
        e.Handled = True
        ' The channel list is reloaded from the reordered tabella2.
        cbSatellite_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub CancellaBouquet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaBouquet.Click
        frmMessaggio.Testo = msg012
        frmMessaggio.Tipo = "Input"
        frmMessaggio.Icona = 2
        frmMessaggio.ShowDialog()
        If frmMessaggio.Risposta = False Then Exit Sub
        b_riga = olvBouquet.SelectedObjects

        For Each row As Object In b_riga
            w_idBouquet = row.idBouquet
            ' Every tabella3 row with the bouquet's id is removed, so the bouquet is deleted
            ' together with all its favourite entries.
            tabella3.RemoveAll(AddressOf Select_tabella3_idBouquet)
        Next
        olvBouquet.Refresh()

        ' The bouquet and favourite lists are rebuilt for the current TV/Radio mode.
        btSelectTV_CheckedChanged(sender, e)

    End Sub

    Private Sub InserisciBouquet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciBouquet.Click

        ' Each setting type has its own bouquet limit: 50 for type 3, 32 for types 4 and 5, and 63
        ' for type 6. The count adds the selected objects to the listed items. For example, 50
        ' listed bouquets with 1 selected gives 51, which exceeds 50 and is refused.
        If s_Setting_Corrente = 3 AndAlso (olvBouquet.Items.Count + olvBouquet.SelectedObjects.Count) > 50 Then
            frmMessaggio.Testo = Replace(msg038, "XXX", 50.ToString) & vbLf
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Exit Sub
        End If
        If s_Setting_Corrente = 4 AndAlso (olvBouquet.Items.Count + olvBouquet.SelectedObjects.Count) > 32 Then
            frmMessaggio.Testo = Replace(msg038, "XXX", 32.ToString) & vbLf
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Exit Sub
        End If
        If s_Setting_Corrente = 5 AndAlso (olvBouquet.Items.Count + olvBouquet.SelectedObjects.Count) > 32 Then
            frmMessaggio.Testo = Replace(msg038, "XXX", 32.ToString) & vbLf
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Exit Sub
        End If
        If s_Setting_Corrente = 6 AndAlso (olvBouquet.Items.Count + olvBouquet.SelectedObjects.Count) > 63 Then
            frmMessaggio.Testo = Replace(msg038, "XXX", 63.ToString) & vbLf
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Exit Sub
        End If

        Dim frmInput As New frmInput

        Dim md As Preferiti
        Dim mdd As Preferiti

        Dim idaggiuntoBouquet As Integer

        frmInput.Testo = "Edit Bouquet"
        frmInput.Lunghezza = 96
        frmInput.ShowDialog()

        ' An empty Tag means the input dialog was cancelled.
        If frmInput.Tag = vbNullString Then
            Exit Sub
        End If

        b_riga = olvBouquet.SelectedObjects

        ' The first bouquet in an empty table gets ids 0. Its type is 0 when TV is checked and 1
        ' otherwise.
        If olvBouquet.Items.Count = 0 Then
            md = New Preferiti
            md.TypeBouquet = IIf(btselectTV.Checked, 0, 1)
            md.BouquetName = frmInput.Tag
            md.IDBouquet = 0
            md.IDPreferiti = 0
            md.id = -1
            tabella3.Add(md)
        Else
            ' With nothing selected, the last bouquet is selected, so the new one is appended
            ' after it.
            If b_riga.count = 0 Then
                olvBouquet.SelectedIndex = olvBouquet.Items.Count - 1
                b_riga = olvBouquet.SelectedObjects
            End If

            mdd = New Preferiti
            mdd.TypeBouquet = b_riga(0).typeBouquet
            mdd.BouquetName = frmInput.Tag
            ' New ids are the current maximum plus one, so they never collide with ids already in
            ' tabella3. This branch runs only when tabella3 is not empty, so Max has values.
            mdd.IDBouquet = tabella3.Select(Function(x) x.IDBouquet).Max + 1
            mdd.IDPreferiti = tabella3.Select(Function(x) x.IDPreferiti).Max + 1
            mdd.id = -1

            w_idBouquet = b_riga(0).idBouquet
            ' The new row is placed after the last row of the selected bouquet. For example, if
            ' that bouquet's rows end at index 7, the new row is inserted at 8.
            idaggiuntoBouquet = tabella3.FindLastIndex(AddressOf Select_tabella3_idBouquet) + 1
            tabella3.Insert(idaggiuntoBouquet, mdd)
        End If

        olvBouquet.Refresh()
        ' Moving the selection one row down lands on the bouquet just inserted after the one that
        ' was selected.
        olvBouquet.SelectedIndex += 1
        btSelectTV_CheckedChanged(sender, e)
    End Sub

    Private Sub ModificaBouquet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificaBouquet.Click
        Dim frmInput As New frmInput
        Dim tabellamd As List(Of Preferiti)


        frmInput.Testo = "Modifica Bouquet"
        b_riga = olvBouquet.SelectedObjects
        ' Only the first selected bouquet is renamed; its current name fills the input box.
        frmInput.txtInput.Text = b_riga(0).BouquetName
        frmInput.ShowDialog()

        If frmInput.Tag = vbNullString Then
            Exit Sub
        End If

        NewBouquetName = frmInput.Tag
        w_idBouquet = b_riga(0).idBouquet

        ' Every tabella3 row stores its bouquet's name, so all rows sharing the idBouquet are
        ' renamed through RinominaBouquet and the shared NewBouquetName.
        tabellamd = tabella3.FindAll(AddressOf Select_tabella3_idBouquet)
        tabellamd.ForEach(AddressOf RinominaBouquet)

        olvBouquet.Refresh()
        btSelectTV_CheckedChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Used as a ForEach callback, which cannot take extra arguments, so the new name comes from
    ''' the shared NewBouquetName.
    ''' </summary>
    Sub RinominaBouquet(ByVal s As Preferiti)
        s.BouquetName = NewBouquetName
    End Sub

    Private Sub InserisciMarkerPreferiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InserisciMarkerPreferiti.Click
        Dim frmInput As New frmInput
        Dim md As Preferiti
        Dim idaggiunto As Integer
        Dim i As Integer
        Dim idpreferiti_ As Integer = 0

        frmInput.Testo = "Marker"
        frmInput.ShowDialog()

        If frmInput.Tag = vbNullString Then
            Exit Sub
        End If

        a_riga = olvCanaliPreferiti.SelectedObjects
        ' With no entry selected, the marker goes after the last row whose IDPreferiti is 0. If no
        ' row has that id, FindLastIndex gives -1 and the marker is inserted at index 0.
        If a_riga.count = 0 Then
            idpreferiti_ = 0
        Else
            idpreferiti_ = a_riga(0).idpreferiti
        End If

        b_riga = olvBouquet.SelectedObjects
        md = New Preferiti
        md.id = -1
        md.TypeBouquet = b_riga(0).typeBouquet
        md.BouquetName = b_riga(0).BouquetName
        md.NomeCanale = frmInput.Tag
        md.IDBouquet = b_riga(0).idBouquet
        ' A marker is a tabella3 row with only a channel-name text. It belongs to the selected
        ' bouquet and gets a fresh IDPreferiti of the current maximum plus one.
        md.IDPreferiti = tabella3.Select(Function(x) x.IDPreferiti).Max + 1
        w_idPreferiti = idpreferiti_
        idaggiunto = tabella3.FindLastIndex(AddressOf Select_Tabella3_idPreferiti) + 1
        tabella3.Insert(idaggiunto, md)
        ' The bouquet selection index is saved here and restored after the TV/Radio choice is set
        ' again, so the same bouquet stays selected.
        i = olvBouquet.SelectedIndex
        If btselectTV.CheckState = Windows.Forms.CheckState.Unchecked Then
            btSelectRadio.CheckState = Windows.Forms.CheckState.Checked
            btSelectRadio.Checked = True
        Else
            btselectTV.CheckState = Windows.Forms.CheckState.Checked
            btselectTV.Checked = True
        End If
        olvBouquet.SelectedIndex = i

    End Sub

    Private Sub CancellaCanalePreferiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaCanalePreferiti.Click
        Dim index, i As Integer

        frmMessaggio.Testo = msg013
        frmMessaggio.Tipo = "Input"
        frmMessaggio.Icona = 2
        frmMessaggio.ShowDialog()
        If frmMessaggio.Risposta = False Then Exit Sub

        'Cancella Canale dal Preferiti Corrente
        b_riga = olvCanaliPreferiti.SelectedObjects
        'Rimuovo il canale corrente dal preferiti corrente
        For Each row As Object In b_riga
            w_idPreferiti = row.idpreferiti
            ' IDPreferiti values are handed out as maximum plus one, so each selected entry
            ' matches a single row, the first one FindIndex returns.
            index = tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti)
            tabella3.RemoveAt(index)
        Next

        i = olvBouquet.SelectedIndex
        If btselectTV.CheckState = Windows.Forms.CheckState.Unchecked Then
            btSelectRadio.CheckState = Windows.Forms.CheckState.Checked
            btSelectRadio.Checked = True
        Else
            btselectTV.CheckState = Windows.Forms.CheckState.Checked
            btselectTV.Checked = True
        End If
        olvBouquet.SelectedIndex = i
    End Sub

    Private Sub ModificaCanalePreferiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificaCanalePreferiti.Click
        Dim frmInput As New frmInput
        Dim index, i As Integer

        b_riga = olvCanaliPreferiti.SelectedObjects

        frmInput.Testo = msg014
        frmInput.txtInput.Text = b_riga(0).NomeCanale
        frmInput.ShowDialog()

        If frmInput.Tag = vbNullString Then
            Exit Sub
        End If

        'Modifica Canale dal Preferiti Corrente
        w_idPreferiti = b_riga(0).idpreferiti

        ' Only the NomeCanale of the matching tabella3 row changes; the channel record in tabella2
        ' is left as it is.
        index = tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti)
        tabella3(index).NomeCanale = frmInput.Tag

        i = olvBouquet.SelectedIndex
        If btselectTV.CheckState = Windows.Forms.CheckState.Unchecked Then
            btSelectRadio.CheckState = Windows.Forms.CheckState.Checked
            btSelectRadio.Checked = True
        Else
            btselectTV.CheckState = Windows.Forms.CheckState.Checked
            btselectTV.Checked = True
        End If
        olvBouquet.SelectedIndex = i
    End Sub

    Private Sub ModificaCanale_da_preferiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificaCanale_da_preferiti.Click
        b_riga = olvCanaliPreferiti.SelectedObject

        If b_riga Is Nothing Then
            Exit Sub
        Else
            ' Setting type 3 uses its own channel editor. Both editors receive the channel id in
            ' Tag.
            If s_Setting_Corrente = 3 Then
                Dim frmNew As New frmModificaCanaleAZ With {.Tag = b_riga.id}
                frmNew.ShowDialog()

            Else
                Dim frmDettCanale As New frmModificaCanale With {.Tag = b_riga.id}
                frmDettCanale.ShowDialog()
            End If
            ' The edited channel may appear in both lists, so both are refreshed.
            olvCanaliPreferiti.Refresh()
            olvCanali.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both menu items; the sender's name chooses between locking and unlocking.
    ''' </summary>
    Private Sub ON_OFF_BloccaParentalPreferiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ONBloccaParentalPreferiti.Click, OFFBloccaParentalPreferiti.Click
        Dim index As Integer

        b_riga = olvCanaliPreferiti.SelectedObjects

        For Each row As Object In b_riga
            w_id = row.id
            ' A channel can appear in several bouquets, so every tabella3 row with the same
            ' channel id is updated.
            Dim tabella3temp As List(Of Preferiti) = tabella3.FindAll(AddressOf Select_tabella3_id)

            If sender.name = "ONBloccaParentalPreferiti" Then

                For Each record As Preferiti In tabella3temp
                    record.lock = True
                    ' Bit 2 of each flag field marks the parental lock. Or sets only that bit; for
                    ' example, a Flag of 5 becomes 7.
                    record.Flag = record.Flag Or 2
                    record.az_Flag = record.az_Flag Or 2
                Next

                ' The channel's own record in tabella2 gets the same lock state, so both lists
                ' agree.
                index = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(index).lock = True
                tabella2(index).SFlags = tabella2(index).SFlags Or 2
                tabella2(index).az_Flag = tabella2(index).az_Flag Or 2

                ' For setting type 3, the bit is also kept in tb_channel_st, found through w_idk3.
                If s_Setting_Corrente = 3 Then
                    w_idk3 = row.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag Or 2
                End If

            Else

                For Each record As Preferiti In tabella3temp
                    record.lock = False
                    ' And Not 2 clears only the lock bit and keeps the others; for example, 7
                    ' becomes 5.
                    record.Flag = record.Flag And Not 2
                    record.az_Flag = record.az_Flag And Not 2
                Next
                index = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(index).lock = False
                tabella2(index).SFlags = tabella2(index).SFlags And Not 2
                tabella2(index).az_Flag = tabella2(index).az_Flag And Not 2

                If s_Setting_Corrente = 3 Then
                    w_idk3 = row.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag And Not 2
                End If

            End If
        Next
        olvCanaliPreferiti.Refresh()
        olvCanali.Refresh()
    End Sub

End Class
