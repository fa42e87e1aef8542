' Switches channel flag bits on and off from the DogSettings menus, and copies, cuts and pastes
' favourite rows. Each flag handler walks the rows selected in olvCanali or olvCanaliPreferiti and
' finds the matching entries in tabella3 (favourites) and tabella2 (channels) through predicates
' keyed by shared fields such as w_id and w_idPreferiti. It then sets or clears one bit: &H8 for
' hide, &H2 for parental lock, &H4 for No PMT, &H1 for No DVB. Copy and Cut only store the
' selection in buffer_riga and enable Paste, so Paste must follow one of them. Paste rebuilds each
' buffered favourite inside the selected bouquet. The flag handlers end by refreshing the list
' views so the new bits show.
Option Explicit On
Option Infer On
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports System.Threading
Imports System.Security.Permissions
Imports System.reflection
Imports Ionic.Zip
Imports Ionic.Zlib

Partial Public Class DogSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hide (bit &amp;H8) from the favourites list. Each selected favourite's channel id reaches
    ''' every favourite of that channel and its tabella2 entry, so hiding one favourite hides the
    ''' channel wherever it appears. bskip, Flag and az_Flag move together on favourites, and bskip,
    ''' SFlags and az_Flag on the channel.
    ''' </summary>
    Private Sub ON_OFF_NascondiPreferiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ONNascondiPreferiti.Click, OFFNascondiPreferiti.Click
        Dim riga As Object
        b_riga = olvCanaliPreferiti.SelectedObjects
        For Each riga In b_riga
            ' The search predicates receive only the element, so the id to match is placed in the
            ' shared w_id before FindAll and FindIndex run.
            w_id = riga.id
            Dim ListaW2 As List(Of Preferiti)
            Dim indice4 As Integer, indice As Integer
            ListaW2 = tabella3.FindAll(AddressOf Select_tabella3_id)
            ' The button name picks the direction, since the ON and OFF menu items share this
            ' handler through the Handles clause.
            If sender.name = "ONNascondiPreferiti" Then
                For Each npref In ListaW2
                    npref.bskip = True
                    npref.Flag = npref.Flag Or &H8
                    npref.az_Flag = npref.az_Flag Or &H8
                Next
                ' FindIndex returns -1 when the channel has no tabella2 entry, and indexing with
                ' -1 throws, so the id must exist in tabella2.
                indice4 = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(indice4).bskip = True
                tabella2(indice4).SFlags = tabella2(indice4).SFlags Or &H8
                tabella2(indice4).az_Flag = tabella2(indice4).az_Flag Or &H8
                ' Only with setting 3 is the bit also mirrored in tb_channel_st, found through
                ' w_idk3; the same -1 rule applies there.
                If s_Setting_Corrente = 3 Then
                    w_idk3 = riga.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag Or &H8
                End If
            Else
                For Each npref In ListaW2
                    npref.bskip = False
                    ' And Not &H8 clears just that bit and keeps the rest, e.g. Flag 10 (&HA)
                    ' becomes 2 with bit &H2 intact.
                    npref.Flag = npref.Flag And Not &H8
                    npref.az_Flag = npref.az_Flag And Not &H8
                Next
                indice = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(indice).bskip = False
                tabella2(indice).SFlags = tabella2(indice).SFlags And Not &H8
                tabella2(indice).az_Flag = tabella2(indice).az_Flag And Not &H8
                If s_Setting_Corrente = 3 Then
                    w_idk3 = riga.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag And Not &H8
                End If
            End If
        Next
        ' Both views are refreshed because the channel's bits are shown in each.
        olvCanaliPreferiti.Refresh()
        olvCanali.Refresh()
    End Sub

    ''' <summary>
    ''' No PMT from the favourites list changes only the selected favourite, found by idpreferiti,
    ''' and only its Flag. tabella2 and the channel's other favourites are left as they are, unlike
    ''' the channel-level handler.
    ''' </summary>
    Private Sub ON_OFF_NoPMTPreferiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ONNoPMTPreferiti.Click, OFFNoPMTPreferiti.Click
        Dim nr As Integer, riga As Object
        b_riga = olvCanaliPreferiti.SelectedObjects
        For Each riga In b_riga
            w_idPreferiti = riga.idpreferiti
            nr = tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti)
            If sender.name = "ONNoPMTPreferiti" Then
                tabella3(nr).Flag = tabella3(nr).Flag Or &H4
            Else
                ' The clear mask &HFB keeps only the low eight bits other than &H4, e.g. Flag 13
                ' (&HD) becomes 9.
                tabella3(nr).Flag = tabella3(nr).Flag And &HFB
            End If
        Next
        olvCanaliPreferiti.Refresh()
    End Sub

    ''' <summary>
    ''' Same path as No PMT for a single favourite, with bit &amp;H1. The clear mask &amp;HFE keeps
    ''' the low eight bits other than &amp;H1, so Flag 5 becomes 4.
    ''' </summary>
    Private Sub ON_OFF_NoDVBPreferiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ONNoDVBPreferiti.Click, OFFNoDVBPreferiti.Click
        Dim nr As Integer, riga As Object
        b_riga = olvCanaliPreferiti.SelectedObjects
        For Each riga In b_riga
            w_idPreferiti = riga.idpreferiti
            nr = tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti)
            If sender.name = "ONNoDVBPreferiti" Then
                tabella3(nr).Flag = tabella3(nr).Flag Or &H1
            Else
                tabella3(nr).Flag = tabella3(nr).Flag And &HFE
            End If
        Next
        olvCanaliPreferiti.Refresh()
    End Sub

    ''' <summary>
    ''' Copy stores the selected favourite rows and marks the buffer as a copy. The copy and cut
    ''' flags are kept opposite, and Paste becomes available.
    ''' </summary>
    Private Sub CopiaCanalePreferiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopiaCanalePreferiti.Click
        buffer_riga = olvCanaliPreferiti.SelectedObjects
        flag_canali_pref_Taglia = False
        flag_canali_pref_copia = True
        Me.IncollaCanalePreferiti.Enabled = True
    End Sub

    ''' <summary>
    ''' Cut differs from Copy only in the flag. The originals stay in tabella3 until Paste, which
    ''' removes each one as it reinserts it.
    ''' </summary>
    Private Sub TagliaCanalePreferiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TagliaCanalePreferiti.Click

        buffer_riga = olvCanaliPreferiti.SelectedObjects
        flag_canali_pref_Taglia = True
        flag_canali_pref_copia = False
        Me.IncollaCanalePreferiti.Enabled = True
    End Sub

    Private Sub IncollaCanalePreferiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IncollaCanalePreferiti.Click
        Dim riga As Object, pref_riga As Preferiti, indice As Integer, indicex2 As Integer, npos As Integer, t As Integer
        If s_Setting_Corrente = 3 Then
            ' With setting 3 the paste is refused when the list's rows plus the buffered rows
            ' exceed 200. The message is msg037 with XXX replaced by 200.
            If (olvCanaliPreferiti.Items.Count + buffer_riga.Count) > 200 Then
                frmMessaggio.Testo = Replace(msg037, "XXX", (200).ToString) & Chr(10)
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                Exit Sub
            End If
        End If
        ' b_riga is the paste anchor: the single selected favourite, or Nothing when none is
        ' selected. x_riga, the selected bouquet, supplies the new rows' bouquet name, id and
        ' type.
        b_riga = olvCanaliPreferiti.SelectedObject
        x_riga = olvBouquet.SelectedObject
        t = 0
        For Each riga In buffer_riga
            w_idPreferiti = riga.idpreferiti
            ' Each buffered row is looked up in tabella3 by idpreferiti, and the new favourite
            ' copies its fields from that entry.
            indicex2 = tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti)
            pref_riga = New Preferiti
            pref_riga.BouquetName = CType(x_riga.BouquetName, String)
            pref_riga.bskip = tabella3(indicex2).bskip
            pref_riga.FavoriteType = tabella3(indicex2).FavoriteType
            pref_riga.Flag = tabella3(indicex2).Flag
            pref_riga.id = tabella3(indicex2).id
            pref_riga.IDBouquet = x_riga.IDBouquet
            ' The new IDPreferiti is one above the current maximum and is recomputed on each pass
            ' after the previous insert, e.g. max 57 gives 58, 59 and 60 for three rows.
            pref_riga.IDPreferiti = (From x In tabella3 Select x.IDPreferiti).Max + 1
            pref_riga.lock = tabella3(indicex2).lock
            pref_riga.NameSpaces = tabella3(indicex2).NameSpaces
            pref_riga.NID = tabella3(indicex2).NID
            pref_riga.NomeCanale = tabella3(indicex2).NomeCanale
            pref_riga.NomeSatellite = tabella3(indicex2).NomeSatellite
            pref_riga.ServiceType = tabella3(indicex2).ServiceType
            pref_riga.SID = tabella3(indicex2).SID
            pref_riga.TID = tabella3(indicex2).TID
            pref_riga.TypeBouquet = CType(x_riga.TypeBouquet, Integer)
            pref_riga.ServiceType = tabella3(indicex2).ServiceType
            pref_riga.az_Flag = tabella3(indicex2).az_Flag
            pref_riga.az_Type = tabella3(indicex2).az_Type
            ' With Cut the original is removed before the anchor is searched, so npos below is
            ' taken on the shortened list.
            If flag_canali_pref_Taglia = True Then
                tabella3.RemoveAt(indicex2)
            End If

            ' Without a selected favourite, the rows go after the first tabella3 entry matched for
            ' w_idBouquet; otherwise they go after the selected favourite. The anchor is found
            ' again on each pass and t moves each row one place further, keeping buffer order: an
            ' anchor at 4 with three rows gives 5, 6 and 7. A -1 result places the rows from
            ' position t.
            If b_riga Is Nothing Then
                w_idBouquet = CType(x_riga.idBouquet, Int32)
                npos = tabella3.FindIndex(AddressOf Select_tabella3_idBouquet)
                indice = (npos + 1) + t
            Else
                w_idPreferiti = CType(b_riga.idpreferiti, Int32)
                npos = tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti)
                indice = (npos + 1) + t
            End If
            t = t + 1

            tabella3.Insert(indice, pref_riga)
        Next
        ' Paste clears both flags and disables itself, so a buffer is pasted once and a new Copy
        ' or Cut is needed to paste again.
        flag_canali_pref_Taglia = False
        flag_canali_pref_copia = False
        Me.IncollaCanalePreferiti.Enabled = False

        Dim nr As Object
        ' The bouquet index is saved, the current TV or radio choice is set again, and the index
        ' is restored; oldpos then takes the favourites view's selected index.
        nr = olvBouquet.SelectedIndex
        If Me.btselectTV.CheckState = CheckState.Unchecked Then
            btSelectRadio.CheckState = CheckState.Checked
            btSelectRadio.Checked = True
        Else
            btselectTV.CheckState = CheckState.Checked
            btselectTV.Checked = True
        End If
        olvBouquet.SelectedIndex = CInt(nr)
        oldpos = olvCanaliPreferiti.SelectedIndex
    End Sub

    ''' <summary>
    ''' Parental lock (bit &amp;H2) from the channels list takes the same path as hiding, with the
    ''' lock field in place of bskip. The rows come from olvCanali and are matched by their id.
    ''' </summary>
    Private Sub OnOffBloccaParentalCanale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ONBloccaParentalCanale.Click, OFFTBloccaParentalCanale.Click
        Dim riga As Object
        b_riga = olvCanali.SelectedObjects

        For Each riga In b_riga
            w_id = riga.id
            Dim ListaW2 As List(Of Preferiti)
            Dim indice4 As Integer, indice As Integer
            ListaW2 = tabella3.FindAll(AddressOf Select_tabella3_id)
            If sender.name = "ONBloccaParentalCanale" Then
                For Each npref In ListaW2
                    npref.lock = True
                    npref.Flag = npref.Flag Or &H2
                    npref.az_Flag = npref.az_Flag Or &H2
                Next

                ' The channel must be present in tabella2, or FindIndex gives -1 and the indexer
                ' throws.
                indice4 = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(indice4).lock = True
                tabella2(indice4).SFlags = tabella2(indice4).SFlags Or &H2
                tabella2(indice4).az_Flag = tabella2(indice4).az_Flag Or &H2
                ' With setting 3 the lock bit is also kept in tb_channel_st, so the three tables
                ' stay in step.
                If s_Setting_Corrente = 3 Then
                    w_idk3 = riga.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag Or &H2
                End If
            Else
                For Each npref In ListaW2
                    npref.lock = False
                    ' e.g. Flag 11 (&HB) And Not &H2 gives 9, leaving the hide and No DVB bits in
                    ' place.
                    npref.Flag = npref.Flag And Not &H2
                    npref.az_Flag = npref.az_Flag And Not &H2
                Next

                indice = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(indice).lock = False
                tabella2(indice).SFlags = tabella2(indice).SFlags And Not &H2
                tabella2(indice).az_Flag = tabella2(indice).az_Flag And Not &H2
                If s_Setting_Corrente = 3 Then
                    w_idk3 = riga.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag And Not &H2
                End If
            End If
        Next

        olvCanaliPreferiti.Refresh()
        olvCanali.Refresh()
    End Sub

    ''' <summary>
    ''' Hide from the channels list works like the favourites-list hide, except that the selection
    ''' comes from olvCanali.
    ''' </summary>
    Private Sub OnOffNascondiCanale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ONNascondiCanale.Click, OFFNascondiCanale.Click
        Dim riga As Object
        b_riga = olvCanali.SelectedObjects

        For Each riga In b_riga
            w_id = riga.id
            Dim ListaW2 As List(Of Preferiti)
            Dim indice4 As Integer, indice As Integer
            ListaW2 = tabella3.FindAll(AddressOf Select_tabella3_id)
            If sender.name = "ONNascondiCanale" Then
                For Each npref In ListaW2
                    npref.bskip = True
                    npref.Flag = npref.Flag Or &H8
                    npref.az_Flag = npref.az_Flag Or &H8
                Next
                indice4 = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(indice4).bskip = True
                tabella2(indice4).SFlags = tabella2(indice4).SFlags Or &H8
                tabella2(indice4).az_Flag = tabella2(indice4).az_Flag Or &H8
                ' The tb_channel_st copy of the bit is kept only with setting 3.
                If s_Setting_Corrente = 3 Then
                    w_idk3 = riga.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag Or &H8
                End If
            Else
                For Each npref In ListaW2
                    npref.bskip = False
                    npref.Flag = npref.Flag And Not &H8
                    npref.az_Flag = npref.az_Flag And Not &H8
                Next
                indice = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(indice).bskip = False
                tabella2(indice).SFlags = tabella2(indice).SFlags And Not &H8
                tabella2(indice).az_Flag = tabella2(indice).az_Flag And Not &H8
                If s_Setting_Corrente = 3 Then
                    w_idk3 = riga.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag And Not &H8
                End If
            End If
        Next
        olvCanaliPreferiti.Refresh()
        olvCanali.Refresh()
    End Sub


    ''' <summary>
    ''' No PMT (bit &amp;H4) changes Flag on all favourites of the channel, and SFlags and bNoPMT
    ''' in tabella2. az_Flag and tb_channel_st are left unchanged.
    ''' </summary>
    Private Sub OnOffNoPMTCanale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ONNoPMTCanale.Click, OFFNoPMTCanale.Click
        Dim riga As Object
        b_riga = olvCanali.SelectedObjects

        For Each riga In b_riga
            w_id = riga.id
            Dim ListaW2 As List(Of Preferiti)
            Dim indice As Integer
            ListaW2 = tabella3.FindAll(AddressOf Select_tabella3_id)
            If sender.name = "ONNoPMTCanale" Then
                For Each npref In ListaW2
                    npref.Flag = npref.Flag Or &H4
                Next
                ' A channel missing from tabella2 gives -1 here and the indexer throws.
                indice = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(indice).SFlags = tabella2(indice).SFlags Or &H4
                tabella2(indice).bNoPMT = True
            Else
                For Each npref In ListaW2
                    npref.Flag = npref.Flag And Not &H4
                Next
                indice = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(indice).SFlags = tabella2(indice).SFlags And Not &H4
                tabella2(indice).bNoPMT = False
            End If
        Next
        olvCanaliPreferiti.Refresh()
        olvCanali.Refresh()
    End Sub

    ''' <summary>
    ''' No DVB (bit &amp;H1) follows the same rule as No PMT: Flag on the favourites, and SFlags and
    ''' bNoSDT in tabella2.
    ''' </summary>
    Private Sub OnOffNoDVBCanale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ONNoDVBCanale.Click, OFFNoDVBCanale.Click
        Dim riga As Object
        b_riga = olvCanali.SelectedObjects

        For Each riga In b_riga
            ' w_id must hold this row's id before both searches for the row run.
            w_id = riga.id
            Dim ListaW2 As List(Of Preferiti)
            Dim indice As Integer
            ListaW2 = tabella3.FindAll(AddressOf Select_tabella3_id)
            If sender.name = "ONNoDVBCanale" Then
                For Each npref In ListaW2
                    npref.Flag = npref.Flag Or &H1
                Next
                ' SFlags and bNoSDT change together, so they do not disagree about bit &H1.
                indice = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(indice).SFlags = tabella2(indice).SFlags Or &H1
                tabella2(indice).bNoSDT = True
            Else
                For Each npref In ListaW2
                    npref.Flag = npref.Flag And Not &H1
                Next
                indice = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(indice).SFlags = tabella2(indice).SFlags And Not &H1
                tabella2(indice).bNoSDT = False
            End If
        Next
        olvCanaliPreferiti.Refresh()
        olvCanali.Refresh()
    End Sub

End Class
