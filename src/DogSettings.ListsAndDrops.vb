' Filters the channel list and handles drag-and-drop between three ObjectListViews: channels
' (olvCanali), bouquets (olvBouquet) and the favorites of the selected bouquet
' (olvCanaliPreferiti). Each edit goes straight into the shared list tabella3, where every
' favorite row carries its bouquet id, so the order of rows in tabella3 is the order shown.
' tabella2 supplies the channel data. After a drop, btSelectTV_CheckedChanged rebuilds the bouquet
' list, and its selection change reloads the favorites. idrowToPos and oldpos carry the drop
' position across that rebuild, and w_idBouquet, w_idPreferiti and w_id are set just before each
' call that passes a Select_ predicate.
Imports System.Resources
Imports System.Threading

Partial Public Class DogSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serves both combo boxes. A satellite value of -999 means no satellite filter. For the type
    ''' box, -1 keeps every type, 0 keeps type 1, 2 keeps type greater than 1, and any other value
    ''' keeps only type 2. For example, with a satellite chosen and type value 2, the list shows
    ''' that satellite's rows of type 2, 3 and above.
    ''' </summary>
    Private Sub cbSatellite_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTipo.SelectedIndexChanged, cbSatellite.SelectedIndexChanged
        ' The satellite is matched by the text shown in the combo box, not by its selected value.
        Dim NomeSatellite As String = cbSatellite.ComboBox.Text
        If cbSatellite.ComboBox.SelectedValue = -999 Then
            If cbTipo.ComboBox.SelectedValue = -1 Then
                q_Canali = From Canali In tabella2 Select Canali
            Else
                If cbTipo.ComboBox.SelectedValue = 0 Then
                    q_Canali = From Canali In tabella2 Where Canali.type = 1 Select Canali
                Else
                    If cbTipo.ComboBox.SelectedValue = 2 Then
                        q_Canali = From Canali In tabella2 Where Canali.type > 1 Select Canali
                    Else
                        q_Canali = From Canali In tabella2 Where Canali.type = 2 Select Canali
                    End If
                End If
            End If
        Else
            If cbTipo.ComboBox.SelectedValue = -1 Then
                q_Canali = From Canali In tabella2 Where Canali.NomeSatellite = NomeSatellite Select Canali
            Else
                If cbTipo.ComboBox.SelectedValue = 0 Then
                    q_Canali = From Canali In tabella2 Where Canali.NomeSatellite = NomeSatellite And Canali.type = 1 Select Canali
                Else
                    If cbTipo.ComboBox.SelectedValue = 2 Then
                        q_Canali = From Canali In tabella2 Where Canali.NomeSatellite = NomeSatellite And Canali.type > 1 Select Canali
                    Else
                        q_Canali = From Canali In tabella2 Where Canali.NomeSatellite = NomeSatellite And Canali.type = 2 Select Canali
                    End If
                End If
            End If
        End If
        ' q_Canali is a deferred LINQ query, so tabella2 is read here, when SetObjects enumerates
        ' it.
        olvCanali.SetObjects(q_Canali)
        olvCanali.Refresh()
        AggiornaTotali()
    End Sub

    ''' <summary>
    ''' Also called directly by the drop handlers with a list view as sender; sender.name is
    ''' late-bound, so every sender needs a Name property. The two lists are cleared only for
    ''' senders other than the favorites list and the two bouquet controls.
    ''' </summary>
    Private Sub btSelectTV_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles btSelectRadio.CheckedChanged, btselectTV.CheckedChanged
        Dim lastitem As Object = Nothing
        If sender.name <> olvCanaliPreferiti.Name And sender.name <> InserisciBouquet.Name And sender.name <> ModificaBouquet.Name Then
            olvBouquet.ClearObjects()
            olvCanaliPreferiti.ClearObjects()

        End If
        If sender.name = "olvBouquet" Then lastitem = sender.focusedItem

        If btSelectRadio.CheckState = CheckState.Checked Then
            ' Bouquets come from the favorites rows of tabella3 themselves. A bouquet appears here
            ' only while tabella3 holds at least one row with its id and type.
            Dim q_bouquet = (From Bouquet In tabella3 Where Bouquet.TypeBouquet = 1 Select Bouquet.BouquetName, Bouquet.IDBouquet, Bouquet.TypeBouquet).Distinct
            wTypeBouquet = 1
            olvBouquet.SetObjects(q_bouquet)
        End If
        If btselectTV.CheckState = CheckState.Checked Then
            Dim q_bouquet = (From Bouquet In tabella3 Where Bouquet.TypeBouquet = 0 Select Bouquet.BouquetName, Bouquet.IDBouquet, Bouquet.TypeBouquet).Distinct
            wTypeBouquet = 0
            olvBouquet.SetObjects(q_bouquet)
        End If
        ' After a bouquet drop, idrowToPos holds the drop target index, so the row near the drop
        ' is reselected. Otherwise the next line falls back to the first row.
        If sender.name = "olvBouquet" Then olvBouquet.SelectedIndex = idrowToPos
        If olvBouquet.SelectedIndex = -1 Then olvBouquet.SelectedIndex = 0
        AggiornaTotali()
    End Sub

    ''' <summary>
    ''' Each time the selected bouquet changes, its favorites are reloaded from tabella3 in stored
    ''' order.
    ''' </summary>
    Private Sub olvBouquet_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles olvBouquet.SelectionChanged
        Dim obj = sender.SelectedObject
        If obj Is Nothing Then Exit Sub

        w_idBouquet = obj.idBouquet
        q_CanaliPreferiti = From CanaliPreferiti In tabella3 Where CanaliPreferiti.IDBouquet = w_idBouquet Select CanaliPreferiti
        olvCanaliPreferiti.ClearObjects()
        olvCanaliPreferiti.SetObjects(q_CanaliPreferiti)
        ' oldpos is the drop index left by olvCanaliPreferiti_ModelDropped. It is reset to 0 so
        ' that later ordinary selection changes start at the top.
        olvCanaliPreferiti.SelectedIndex = oldpos
        oldpos = 0
        If olvCanaliPreferiti.SelectedItem IsNot Nothing Then olvCanaliPreferiti.SelectedItem.EnsureVisible()
        AggiornaTotali()
    End Sub

    ''' <summary>
    ''' Whole bouquets can only be reordered inside this list; drops from the channel or favorites
    ''' lists are refused.
    ''' </summary>
    Private Sub olvbouquet_ModelCanDrop(ByVal sender As Object, ByVal e As BrightIdeasSoftware.ModelDropEventArgs) Handles olvBouquet.ModelCanDrop
        If e.SourceListView.Name = olvCanali.Name Or e.SourceListView.Name = olvCanaliPreferiti.Name Then
            e.Effect = DragDropEffects.None
            e.InfoMessage = " " & vbLf & msg011 & vbLf & " "
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Moves whole bouquets. Each dragged bouquet's rows are cut out of tabella3 as one block and
    ''' put back either before the target bouquet's first row, or after its last row when dropping
    ''' below the item.
    ''' </summary>
    Private Sub olvBouquet_ModelDropped(ByVal sender As Object, ByVal e As BrightIdeasSoftware.ModelDropEventArgs) Handles olvBouquet.ModelDropped
        b_riga = olvBouquet.SelectedObjects
        Dim count As Integer = b_riga.count
        Dim offset As Integer
        Dim n As Integer
        ' If the first selected bouquet is the drop target itself, nothing moves, but the lists
        ' are still rebuilt.
        If b_riga(0).idbouquet <> e.TargetModel.idbouquet Then
            Dim ArrayPos(count) As Integer
            offset = 0
            idrowToPos = e.DropTargetIndex
            For Each Bouquet In b_riga
                If Bouquet.idBouquet = e.TargetModel.idbouquet Then Continue For
                w_idBouquet = Bouquet.idBouquet
                Dim q_Preferiti = tabella3.FindAll(AddressOf Select_tabella3_idBouquet)
                tabella3.RemoveAll(AddressOf Select_tabella3_idBouquet)
                If e.DropTargetLocation <> BrightIdeasSoftware.DropTargetLocation.BelowItem Then
                    w_idBouquet = e.TargetModel.idbouquet
                    n = tabella3.FindIndex(AddressOf Select_tabella3_idBouquet)
                    tabella3.InsertRange(n, q_Preferiti)
                Else
                    w_idBouquet = e.TargetModel.idbouquet
                    ' offset keeps the dragged order when dropping below. Example: the target's
                    ' last row is at 9 after the removal, and the first block has 3 rows, so it
                    ' goes to 10 to 12; the next block goes to 9+1+3 = 13.
                    n = tabella3.FindLastIndex(AddressOf Select_tabella3_idBouquet) + 1 + offset
                    offset = offset + q_Preferiti.Count
                    tabella3.InsertRange(n, q_Preferiti)
                End If
            Next
        End If
        olvBouquet.Refresh()
        e.Handled = True
        ' Passing olvBouquet as sender makes the rebuild reselect the row at idrowToPos.
        btSelectTV_CheckedChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Refuses drops from the bouquet list, and channel drops while no bouquet is selected, since a
    ''' new favorite needs that bouquet's id, name and type.
    ''' </summary>
    Private Sub olvCanaliPreferiti_ModelCanDrop(ByVal sender As Object, ByVal e As BrightIdeasSoftware.ModelDropEventArgs) Handles olvCanaliPreferiti.ModelCanDrop
        If e.SourceListView.Name = olvBouquet.Name Or (e.SourceListView.Name = olvCanali.Name And olvBouquet.SelectedItem Is Nothing) Then
            e.Effect = DragDropEffects.None
            e.InfoMessage = " " & vbLf & msg011 & vbLf & " "
            e.Handled = True
            Exit Sub
        End If

        If s_Setting_Corrente = 3 And e.SourceListView.Name <> olvCanaliPreferiti.Name Then
            Dim Selezionati As Integer = olvCanali.SelectedObjects.Count
            Dim EsistentiGuide As Integer = olvCanaliPreferiti.Items.Count

            ' Caps the favorites count for setting 3. Example: 190 existing favorites plus 15
            ' selected channels makes 205, which is more than 200, so the drop is refused.
            If EsistentiGuide + Selezionati > 200 Then
                e.Effect = DragDropEffects.None
                e.InfoMessage = " " & vbLf & Replace(msg037, "XXX", 200.ToString) & vbLf & " "
                e.Handled = True
                Exit Sub
            End If
        End If

        ' Settings 4 and 5 use the same check with a cap of 300. Reordering inside the favorites
        ' list is never capped.
        If s_Setting_Corrente = 4 And e.SourceListView.Name <> olvCanaliPreferiti.Name Then
            Dim Selezionati As Integer = olvCanali.SelectedObjects.Count
            Dim EsistentiGuide As Integer = olvCanaliPreferiti.Items.Count

            If EsistentiGuide + Selezionati > 300 Then
                e.Effect = DragDropEffects.None
                e.InfoMessage = " " & vbLf & Replace(msg037, "XXX", 300.ToString) & vbLf & " "
                e.Handled = True
                Exit Sub
            End If
        End If

        If s_Setting_Corrente = 5 And e.SourceListView.Name <> olvCanaliPreferiti.Name Then
            Dim Selezionati As Integer = olvCanali.SelectedObjects.Count
            Dim EsistentiGuide As Integer = olvCanaliPreferiti.Items.Count

            If EsistentiGuide + Selezionati > 300 Then
                e.Effect = DragDropEffects.None
                e.InfoMessage = " " & vbLf & Replace(msg037, "XXX", 300.ToString) & vbLf & " "
                e.Handled = True
                Exit Sub
            End If
        End If

        ' For setting 6, each selected channel's id is looked up in tabella3, across all bouquets.
        ' The names of the ones found are collected, and any hit refuses the whole drop.
        If e.SourceListView.Name <> olvCanaliPreferiti.Name Then
            If s_Setting_Corrente = 6 Then
                Dim canali As Integer = olvCanali.SelectedObjects.Count
                Dim Preferiti As Integer = olvCanaliPreferiti.Items.Count
                Dim n As Integer = -1
                Dim NomeCanale As String = ""

                For Each Riga In olvCanali.SelectedObjects
                    w_id = Riga.id
                    n = tabella3.FindIndex(AddressOf Select_tabella3_id)
                    If n <> -1 Then
                        NomeCanale = NomeCanale & tabella3(n).NomeCanale & vbLf
                    End If
                Next

                If NomeCanale <> "" Then
                    e.Effect = DragDropEffects.None
                    e.InfoMessage = " " & vbLf & Replace(msg052, "XXX", NomeCanale) & vbLf & " "
                    e.Handled = True

                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles two cases: reordering rows inside the favorites list, and creating new favorite rows
    ''' from channels dragged in from olvCanali.
    ''' </summary>
    Private Sub olvCanaliPreferiti_ModelDropped(ByVal sender As Object, ByVal e As BrightIdeasSoftware.ModelDropEventArgs) Handles olvCanaliPreferiti.ModelDropped

        If e.SourceListView.Name = olvCanaliPreferiti.Name Then
            Dim q_Preferiti As New List(Of Preferiti)
            Dim pos As Integer
            Dim count As Integer
            b_riga = olvCanaliPreferiti.SelectedObjects
            count = b_riga.count
            ' The first pass collects every moved row before anything is removed. It stops the
            ' whole drop if there is no target row or the target is one of the moved rows.
            For i As Integer = 0 To count - 1
                ' If there is no target row, or the target is one of the moved rows, the drop is ignored.
                If e.TargetModel Is Nothing OrElse b_riga(i).idpreferiti = e.TargetModel.idpreferiti Then
                    olvBouquet.Refresh()
                    e.Handled = True
                    Exit Sub
                Else
                    w_idPreferiti = b_riga(i).idPreferiti
                    q_Preferiti.Add(tabella3.Find(AddressOf Select_Tabella3_idPreferiti))
                End If
            Next
            oldpos = e.DropTargetIndex
            For i As Integer = 0 To count - 1
                w_idPreferiti = q_Preferiti(i).IDPreferiti
                tabella3.RemoveAll(AddressOf Select_Tabella3_idPreferiti)
                If e.DropTargetLocation <> BrightIdeasSoftware.DropTargetLocation.BelowItem Then
                    w_idPreferiti = e.TargetModel.idpreferiti
                    pos = tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti)
                    tabella3.Insert(pos, q_Preferiti(i))
                Else
                    w_idPreferiti = e.TargetModel.idpreferiti
                    ' Below the target, row i goes i places after it, so dragged order is kept.
                    ' Example: A and B dropped below a target at index 5 land at 6 and 7. Above
                    ' the target, each insert at the target's index pushes it down behind the
                    ' earlier ones.
                    pos = tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti) + 1 + i
                    tabella3.Insert(pos, q_Preferiti(i))
                End If
            Next
        Else

            ' New rows go after the bouquet's first row when no favorite is selected. On the
            ' background they go at that first row's index plus the list count, which is just past
            ' the bouquet's last row if its rows are contiguous. On an item they go at the
            ' target's index, or one past it when dropping below.
            Dim Canali As Trasponder_Service
            i_riga = olvCanaliPreferiti.SelectedObject
            b_riga = olvCanali.SelectedObjects
            x_riga = olvBouquet.SelectedObject

            Dim npos As Integer

            If i_riga Is Nothing Then
                w_idBouquet = x_riga.idBouquet
                npos = tabella3.FindIndex(AddressOf Select_tabella3_idBouquet) + 1
            End If

            If i_riga IsNot Nothing Then
                If e.DropTargetLocation <> BrightIdeasSoftware.DropTargetLocation.BelowItem Then
                    If e.DropTargetLocation = BrightIdeasSoftware.DropTargetLocation.Background Then
                        w_idBouquet = x_riga.idBouquet
                        npos = tabella3.FindIndex(AddressOf Select_tabella3_idBouquet) + sender.items.count
                    Else
                        w_idPreferiti = e.TargetModel.idpreferiti
                        npos = tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti)
                    End If
                Else
                    w_idPreferiti = e.TargetModel.idpreferiti
                    npos = tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti) + 1
                End If
            End If

            Dim offset As Integer = 0
            ' Read by olvBouquet_SelectionChanged during the rebuild below, to reselect the
            ' dropped position.
            oldpos = e.DropTargetIndex

            ' Builds one Preferiti row per selected channel, copying the channel fields from
            ' tabella2 and the bouquet name, id and type from the selected bouquet.
            For Each Canali In b_riga
                w_id = Canali.id
                Dim i As Integer = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                Dim Fav As New Preferiti()
                Fav.BouquetName = x_riga.BouquetName
                Fav.bskip = tabella2(i).bskip
                Fav.FavoriteType = 1
                Fav.Flag = tabella2(i).SFlags
                Fav.id = tabella2(i).id
                Fav.IDBouquet = x_riga.IDBouquet
                ' The new id is the current maximum plus one, recomputed for each row, so rows
                ' added in one drop get distinct increasing ids. Max needs at least one row in
                ' tabella3.
                Fav.IDPreferiti = (From CanaliPreferiti In tabella3 Select CanaliPreferiti.IDPreferiti).Max + 1
                Fav.lock = tabella2(i).lock
                Fav.NameSpaces = tabella2(i).NameSpaces
                Fav.NID = tabella2(i).NID
                Fav.NomeCanale = tabella2(i).NomeCanale
                Fav.NomeSatellite = tabella2(i).NomeSatellite
                Fav.ServiceType = tabella2(i).type
                Fav.SID = tabella2(i).SID
                Fav.TID = tabella2(i).TID
                Fav.TypeBouquet = x_riga.TypeBouquet
                Fav.az_Flag = tabella2(i).az_Flag
                Fav.az_Type = tabella2(i).az_Type
                ' offset puts the channels one after another in selection order, starting at npos.
                tabella3.Insert(npos + offset, Fav)
                offset = offset + 1
            Next
        End If
        olvBouquet.Refresh()
        e.Handled = True
        btSelectTV_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The channel list accepts no drops from the favorites or bouquet lists.
    ''' </summary>
    Private Sub olvCanali_ModelCanDrop(ByVal sender As Object, ByVal e As BrightIdeasSoftware.ModelDropEventArgs) Handles olvCanali.ModelCanDrop
        If e.SourceListView.Name = olvCanaliPreferiti.Name Or e.SourceListView.Name = olvBouquet.Name Then
            e.Effect = DragDropEffects.None
            e.InfoMessage = " " & vbLf & msg011 & vbLf & " "
            e.Handled = True
            Exit Sub
        End If
    End Sub

End Class
