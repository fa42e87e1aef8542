' Code-behind for the channel list's context menu and status-bar search and filter. The encrypted
' and HD handlers edit each selected channel's flag bits in tabella3, tabella2 and, when
' s_Setting_Corrente is 3, tb_channel_st, then redraw both lists. Delete and satellite-removal
' change the data and rebind or reload the grids. AggiornaTotali recounts the totals and enables
' menu items to match. Search and filter switch which StatusStrip1 items are visible; both search
' directions share SerachRow as the row where the next search starts.
Imports BrightIdeasSoftware
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Partial Public Class DogSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles both the ON and OFF items; only a sender named "ONCriptatoCanale" sets bit 4, and
    ''' any other sender clears it. For example, az_Flag 65 becomes 69 when set, and 69 goes back to
    ''' 65 when cleared.
    ''' </summary>
    Private Sub OnOffCriptatoCanale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ONCriptatoCanale.Click, OFFCriptatoCanale.Click

        b_riga = olvCanali.SelectedObjects

        Dim m As Object
        For Each m In b_riga
            ' w_id holds this row's id while the FindAll and FindIndex predicates below run.
            w_id = m.id
            ' A channel can have several favourite entries, so every matching tabella3 item is
            ' changed, not just the first one.
            Dim tabella3_parte As List(Of Preferiti) = tabella3.FindAll(AddressOf Select_tabella3_id)
            If sender.name = "ONCriptatoCanale" Then
                Dim y As Preferiti
                For Each y In tabella3_parte
                    y.az_Flag = y.az_Flag Or 4
                Next
                Dim ip5 As Integer = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(ip5).az_Flag = tabella2(ip5).az_Flag Or 4
                ' Only setting 3 keeps a third table, tb_channel_st, which is looked up through
                ' w_idk3.
                If s_Setting_Corrente = 3 Then
                    w_idk3 = m.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag Or 4
                End If

            Else
                Dim y As Preferiti
                For Each y In tabella3_parte
                    y.az_Flag = y.az_Flag And Not 4
                Next
                Dim ip5 As Integer = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(ip5).az_Flag = tabella2(ip5).az_Flag And Not 4
                If s_Setting_Corrente = 3 Then
                    w_idk3 = m.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag And Not 4
                End If
            End If
        Next

        olvCanaliPreferiti.Refresh()
        olvCanali.Refresh()
    End Sub

    ''' <summary>
    ''' Works like the encrypted toggle but uses bit 64, and also swaps service type 1 with 25. For
    ''' example, flag 4 with type 1 becomes flag 68 with type 25 when ON, and returns to 4 and 1
    ''' when OFF. Types other than 1 and 25 keep their value.
    ''' </summary>
    Private Sub ONHDCanale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ONHDCanale.Click, OFFHDCanale.Click

        b_riga = olvCanali.SelectedObjects

        Dim m As Object
        For Each m In b_riga
            w_id = m.id
            Dim tabella3_parte As List(Of Preferiti) = tabella3.FindAll(AddressOf Select_tabella3_id)

            If sender.name = "ONHDCanale" Then
                Dim y As Preferiti
                For Each y In tabella3_parte
                    y.az_Flag = y.az_Flag Or 64
                    ' Only type 1 is promoted; a channel that already has some other type keeps
                    ' it, while bit 64 is still set.
                    If y.ServiceType = 1 Then
                        y.ServiceType = 25
                    End If
                Next
                Dim ip5 As Integer = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(ip5).az_Flag = tabella2(ip5).az_Flag Or 64
                If tabella2(ip5).type = 1 Then
                    tabella2(ip5).type = 25
                End If
                If s_Setting_Corrente = 3 Then
                    w_idk3 = m.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag Or 64
                End If

            Else
                Dim y As Preferiti
                For Each y In tabella3_parte
                    y.az_Flag = y.az_Flag And Not 64
                    If y.ServiceType = 25 Then
                        y.ServiceType = 1
                    End If
                Next
                Dim ip5 As Integer = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(ip5).az_Flag = tabella2(ip5).az_Flag And Not 64
                If tabella2(ip5).type = 25 Then
                    tabella2(ip5).type = 1
                End If
                If s_Setting_Corrente = 3 Then
                    w_idk3 = m.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag And Not 64
                End If
            End If
        Next

        olvCanaliPreferiti.Refresh()
        olvCanali.Refresh()
    End Sub

    ''' <summary>
    ''' Works on the single selected row. It opens the edit dialog that matches the current setting
    ''' and passes the channel id in Tag.
    ''' </summary>
    Private Sub ModificaCanaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificaCanale.Click
        b_riga = olvCanali.SelectedObject
        If b_riga Is Nothing Then Exit Sub

        If s_Setting_Corrente = 3 Then
            Dim f2 As New frmModificaCanaleAZ
            f2.Tag = b_riga.id
            f2.ShowDialog()
        End If
        ' Settings 0, 1 and 2 share one form; 4 and 5 share another. For any setting not listed,
        ' no dialog opens, but the lists are still refreshed.
        If s_Setting_Corrente = 0 Or s_Setting_Corrente = 2 Or s_Setting_Corrente = 1 Then
            Dim f2 As New frmModificaCanale
            f2.Tag = b_riga.id
            f2.ShowDialog()
        End If
        If s_Setting_Corrente = 4 Then
            Dim f2 As New frmModificaCanaleSP
            f2.Tag = b_riga.id
            f2.ShowDialog()
        End If


        If s_Setting_Corrente = 5 Then
            Dim f2 As New frmModificaCanaleSP
            f2.Tag = b_riga.id
            f2.ShowDialog()
        End If
        If s_Setting_Corrente = 6 Then
            Dim f2 As New frmModificaCanaleGI
            f2.Tag = b_riga.id
            f2.ShowDialog()
        End If


        olvCanaliPreferiti.Refresh()
        olvCanali.Refresh()
    End Sub

    ''' <summary>
    ''' Asks for confirmation through frmMessaggio first; a false Risposta leaves the data
    ''' untouched.
    ''' </summary>
    Private Sub CancellaCanaleToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaCanale.Click
        frmMessaggio.Testo = "Cancellare canali?"
        frmMessaggio.Tipo = "Input"
        frmMessaggio.Icona = 2
        frmMessaggio.ShowDialog()
        Dim f As Boolean = frmMessaggio.Risposta
        If Not f Then Exit Sub


        b_riga = olvCanali.SelectedObjects
        Dim m As Object
        For Each m In b_riga
            w_id = m.id

            ' Removes every tabella3 and tabella2 entry that the predicates match while w_id holds
            ' this id, so favourite entries go together with the channel.
            tabella3.RemoveAll(AddressOf Select_tabella3_id)
            tabella2.RemoveAll(AddressOf Select_Tabella2_id)
        Next
        ' The lists are rebound with SetObjects instead of Refresh because rows were removed from
        ' the underlying data.
        olvCanaliPreferiti.SetObjects(q_CanaliPreferiti)
        olvCanali.SetObjects(q_Canali)
        olvCanali.DeselectAll()
        AggiornaTotali()
        ' Resets the search start to the top, since the old row index may now point past the
        ' shortened list.
        SerachRow = 0
    End Sub

    Private Sub CancellaSatelliteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaSatellite.Click

        Dim f2 As New frmCancellaSatellite
        f2.ShowDialog()
        ' The dialog reports a cancel by setting Tag to "OFF". Otherwise the data is reloaded from
        ' scratch and the grids and main buttons are set up again.
        If f2.Tag = "OFF" Then Exit Sub
        btselectTV.Enabled = True
        btSelectRadio.Enabled = True

        InizializzaDati()
        btselectTV.CheckState = CheckState.Checked
        PrimoCaricamentoGriglie()
        btSalva.Enabled = True
        btCompare.Enabled = True
        btADecoder.Enabled = True
        btConfigSat.Enabled = True
    End Sub

    ''' <summary>
    ''' The TV, audio and data counts come from tabella2 types 1, 2 and 4 only, so a channel moved
    ''' to type 25 by the HD toggle drops out of the TV total.
    ''' </summary>
    Sub AggiornaTotali()
        lblTotCanaliSat.Text = olvCanali.Items.Count
        lbltotCanaliPreferiti.Text = olvCanaliPreferiti.Items.Count
        lblTotBouquet.Text = olvBouquet.Items.Count

        Dim iq, ir, ip As Integer
        ir = (From k In tabella2 Where k.type = 1).Count

        iq = (From k In tabella2 Where k.type = 2).Count
        ip = (From k In tabella2 Where k.type = 4).Count

        lblTotCanaliTV.Text = ir.ToString
        lblTotCanaliAudio.Text = iq.ToString
        lblTotCanaliDati.Text = ip.ToString


        ' With no channels, all three context menus are disabled, so handlers that index into the
        ' selection aren't reached from them.
        If olvCanali.Items.Count = 0 Then
            ContextMenuStrip1.Enabled = False
            ContextMenuStrip2.Enabled = False
            ContextMenuStrip3.Enabled = False
        Else
            ContextMenuStrip1.Enabled = True
            ContextMenuStrip2.Enabled = True
            ContextMenuStrip3.Enabled = True
        End If
        If olvBouquet.Items.Count = 0 Then
            CancellaBouquet.Enabled = False
            ModificaBouquet.Enabled = False
            EsportaBouquet.Enabled = False
        Else
            CancellaBouquet.Enabled = True
            ModificaBouquet.Enabled = True
            EsportaBouquet.Enabled = True
        End If
        ' With no favourites, paste is still enabled, so items can be pasted into an empty list.
        ' Otherwise paste depends on whether a copy or cut is pending.
        If olvCanaliPreferiti.Items.Count = 0 Then
            CancellaCanalePreferiti.Enabled = False
            ModificaCanale_da_preferiti.Enabled = False
            ModificaCanalePreferiti.Enabled = False
            TagliaCanalePreferiti.Enabled = False
            CopiaCanalePreferiti.Enabled = False
            IncollaCanalePreferiti.Enabled = True
            BloccaParentalPreferiti.Enabled = False
            NoDVBPreferiti.Enabled = False
            NascondiPreferiti.Enabled = False
            NoPMTPreferiti.Enabled = False

        Else
            CancellaCanalePreferiti.Enabled = True
            ModificaCanale_da_preferiti.Enabled = True
            ModificaCanalePreferiti.Enabled = True
            TagliaCanalePreferiti.Enabled = True
            CopiaCanalePreferiti.Enabled = True
            IncollaCanalePreferiti.Enabled = IIf(flag_canali_pref_copia Or flag_canali_pref_Taglia, True, False)
            BloccaParentalPreferiti.Enabled = True
            NoDVBPreferiti.Enabled = True
            NascondiPreferiti.Enabled = True
            NoPMTPreferiti.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Shared close handler for search and filter: it hides status items 6 (search) and 7 (filter),
    ''' restores items 0–5, and drops any filter so every channel shows again.
    ''' </summary>
    Private Sub ChiudiCercaFiltro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudiCerca.Click, btChiudiFiltro.Click
        StatusStrip1.Items(6).Visible = False
        StatusStrip1.Items(7).Visible = False
        StatusStrip1.Items(0).Visible = True
        StatusStrip1.Items(1).Visible = True
        StatusStrip1.Items(2).Visible = True
        StatusStrip1.Items(3).Visible = True
        StatusStrip1.Items(4).Visible = True
        StatusStrip1.Items(5).Visible = True
        olvCanali.ModelFilter = Nothing
    End Sub

    ''' <summary>
    ''' Shows only status item 6, the search bar, and starts searching from row 0 on an unfiltered
    ''' list.
    ''' </summary>
    Private Sub CercaCanale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CercaCanale.Click
        StatusStrip1.Items(0).Visible = False
        StatusStrip1.Items(1).Visible = False
        StatusStrip1.Items(2).Visible = False
        StatusStrip1.Items(3).Visible = False
        StatusStrip1.Items(4).Visible = False
        StatusStrip1.Items(5).Visible = False
        StatusStrip1.Items(6).Visible = True
        StatusStrip1.Items(7).Visible = False

        SerachRow = 0
        olvCanali.DefaultRenderer = Nothing
        olvCanali.ModelFilter = Nothing
        olvCanali.Refresh()
    End Sub

    ''' <summary>
    ''' griglia is late-bound, so any list with these members can be passed. Setting idCol as the
    ''' primary sort column tells the ObjectListView row search which column to match.
    ''' </summary>
    Sub RicercaGIU(ByVal griglia As Object, ByVal TextFind As ToolStripTextBox, ByVal idCol As Integer)
        griglia.Focus()

        ' Moves one row past the current match only when that match is still selected, so pressing
        ' again finds the next row instead of the same one. For example, with 10 rows and row 3
        ' selected, the search starts at 4. If the user has picked a different row, the search
        ' starts at SerachRow itself.
        If SerachRow < (griglia.Items.Count - 1) AndAlso griglia.SelectedIndex = SerachRow Then
            SerachRow = SerachRow + 1
        End If
        If SerachRow > griglia.Items.Count Then Return

        Dim col As OLVColumn = griglia.GetColumn(idCol)
        griglia.PrimarySortColumn = col

        Dim res As Integer = griglia.FindMatchingRow(TextFind.Text, SerachRow, SearchDirectionHint.Down)
        ' When nothing matches, SerachRow and the selection stay as they were.
        If res = -1 Then Exit Sub
        griglia.SelectedIndex = res
        griglia.Items(res).EnsureVisible()

        SerachRow = res
    End Sub

    ''' <summary>
    ''' Always steps back one row before searching, unless it is already at 0. For example,
    ''' SerachRow 5 searches upward from 4.
    ''' </summary>
    Public Sub RicercaSU(ByVal griglia As Object, ByVal TextFind As ToolStripTextBox, ByVal idcol As Integer)
        griglia.Focus()
        If SerachRow > griglia.Items.Count Then Exit Sub

        If SerachRow > 0 Then
            SerachRow = SerachRow - 1
        End If

        Dim col As OLVColumn = griglia.GetColumn(idcol)
        griglia.PrimarySortColumn = col

        Dim res As Integer = griglia.FindMatchingRow(TextFind.Text, SerachRow, SearchDirectionHint.Up)
        If res = -1 Then Exit Sub
        griglia.SelectedIndex = res
        griglia.Items(res).EnsureVisible()
        SerachRow = res
    End Sub

    ''' <summary>
    ''' Both buttons search column 0 of the channel list using the text in txtCerca.
    ''' </summary>
    Private Sub btCercaAvanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCercaAvanti.Click
        RicercaGIU(olvCanali, txtCerca, 0)
    End Sub

    Private Sub btCercaDietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCercaDietro.Click
        RicercaSU(olvCanali, txtCerca, 0)
    End Sub

    ''' <summary>
    ''' Shows only status item 7, the filter bar; the filter itself is applied by btFiltra.
    ''' </summary>
    Private Sub FiltroCanale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroCanale.Click
        StatusStrip1.Items(0).Visible = False
        StatusStrip1.Items(1).Visible = False
        StatusStrip1.Items(2).Visible = False
        StatusStrip1.Items(3).Visible = False
        StatusStrip1.Items(4).Visible = False
        StatusStrip1.Items(5).Visible = False
        StatusStrip1.Items(6).Visible = False
        StatusStrip1.Items(7).Visible = True
    End Sub

    Private Sub btFiltra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFiltra.Click


        ' An empty filter text leaves f1 as Nothing, which removes the filter and shows every row.
        Dim f1 As TextMatchFilter = Nothing

        If Not String.IsNullOrEmpty(txtFiltro.Text) Then
            f1 = New TextMatchFilter(olvCanali, txtFiltro.Text)
        End If

        olvCanali.ModelFilter = f1
    End Sub


End Class
