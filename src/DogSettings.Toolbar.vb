Option Strict Off
Option Explicit On
Imports System.Security
Imports System.Runtime.InteropServices.Marshal
Imports BrightIdeasSoftware
Imports Ionic.Zip


Partial Public Class DogSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads from the frmCaricaFile dialog. Both flags are reset before the dialog opens, so the
    ''' dialog and later code start with compare and import modes off.
    ''' </summary>
    Private Sub btApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApri.Click
        flag_compare = False
        flag_import = False
        Dim f As New frmCaricaFile()
        Dim result As DialogResult = f.ShowDialog()
        ' Lets pending paint and input messages run after the modal dialog closes, before the
        ' rebuild below.
        Application.DoEvents()
        ' "OFF" is the cancel signal, and leaving here keeps the current working lists and grids
        ' untouched. Any other Tag value, including Nothing, carries on with the load.
        If f.Tag = "OFF" Then Exit Sub
        ' Empties the existing list objects before the fields are pointed at new lists. Any other
        ' code still holding a reference to an old list therefore sees it empty rather than
        ' holding stale rows.
        tabella1.Clear()
        tabella2.Clear()
        tabella3.Clear()
        tb_spSatellite.Clear()
        tb_spService.Clear()
        tb_all_networks_st.Clear()
        tb_network_st.Clear()
        tb_multiplex_st.Clear()
        tb_antenna_list_st.Clear()
        tb_antenna_st.Clear()
        tb_provider_info.Clear()
        tb_genre_info.Clear()
        tb_country_info.Clear()
        tb_favorite_group_info.Clear()
        tb_original_vch.Clear()
        tb_tv_vch.Clear()
        tb_radio_vch.Clear()
        tb_favorite_vch.Clear()
        tb_user_vch.Clear()
        tb_promo_vch.Clear()
        tb_channel_st.Clear()
        tb_name_st.Clear()
        tb_private_data_st.Clear()
        tb_network_ch_st.Clear()
        tb_tp_ch_st.Clear()
        tb_channel_list_st.Clear()
        tb_gi_SateInfo.Clear()
        tb_gi_AntennaConfig.Clear()
        tb_gi_Trasponder.Clear()
        tb_ProgramDataBaseHeader.Clear()
        tb_DCIDBProgramNode_V_S.Clear()

        ' Each working list becomes a new List built from its w_* counterpart. Adding or removing
        ' rows in the grid data afterwards does not change the membership of the w_* list, though
        ' both lists hold the same elements. There are 31 pairs in all, and each pair must use the
        ' same element type.
        tabella1 = New List(Of Satelliti)(w_tabella1)
        tabella2 = New List(Of Trasponder_Service)(w_tabella2)
        tabella3 = New List(Of Preferiti)(w_tabella3)
        tb_all_networks_st = New List(Of all_networks_st)(w_tb_all_networks_st)
        tb_network_st = New List(Of network_st)(w_tb_network_st)
        tb_multiplex_st = New List(Of multiplex_st)(w_tb_multiplex_st)
        tb_antenna_list_st = New List(Of antenna_list_st)(w_tb_antenna_list_st)
        tb_antenna_st = New List(Of antenna_st)(w_tb_antenna_st)
        tb_provider_info = New List(Of provider_info)(w_tb_provider_info)
        tb_genre_info = New List(Of genre_info)(w_tb_genre_info)
        tb_country_info = New List(Of country_info)(w_tb_country_info)
        tb_favorite_group_info = New List(Of favorite_group_info)(w_tb_favorite_group_info)
        tb_original_vch = New List(Of original_vch)(w_tb_original_vch)
        tb_tv_vch = New List(Of tv_vch)(w_tb_tv_vch)
        tb_radio_vch = New List(Of radio_vch)(w_tb_radio_vch)
        tb_favorite_vch = New List(Of favorite_vch)(w_tb_favorite_vch)
        tb_user_vch = New List(Of user_vch)(w_tb_user_vch)
        tb_promo_vch = New List(Of promo_vch)(w_tb_promo_vch)
        tb_channel_st = New List(Of channel_st)(w_tb_channel_st)
        tb_name_st = New List(Of name_st)(w_tb_name_st)
        tb_private_data_st = New List(Of private_data_st)(w_tb_private_data_st)
        tb_network_ch_st = New List(Of network_ch_st)(w_tb_network_ch_st)
        tb_tp_ch_st = New List(Of tp_ch_st)(w_tb_tp_ch_st)
        tb_channel_list_st = New List(Of channel_list_st)(w_tb_channel_list_st)
        tb_spSatellite = New List(Of sp_Satellite)(w_tb_spSatellite)
        tb_spService = New List(Of sp_service)(w_tb_spService)
        tb_gi_SateInfo = New List(Of gi_SateInfo)(w_tb_gi_SateInfo)
        tb_gi_AntennaConfig = New List(Of gi_AntennaConfig)(w_tb_gi_AntennaConfig)
        tb_gi_Trasponder = New List(Of gi_Trasponder)(w_tb_gi_Trasponder)
        tb_ProgramDataBaseHeader = New List(Of ProgramDataBaseHeader)(w_tb_ProgramDataBaseHeader)
        tb_DCIDBProgramNode_V_S = New List(Of DCIDBProgramNode_V_S)(w_tb_DCIDBProgramNode_V_S)
        ' Data is now present, so the TV/radio toggles and the save, compare, send and satellite
        ' buttons are enabled. InizializzaDati runs before the grids are first filled, and TV is
        ' left checked, matching what btselectTV_Click sets.
        btselectTV.Enabled = True
        btSelectRadio.Enabled = True
        InizializzaDati()
        btselectTV.CheckState = CheckState.Checked
        PrimoCaricamentoGriglie()
        btSalva.Enabled = True
        btCompare.Enabled = True
        btADecoder.Enabled = True
        btConfigSat.Enabled = True
        ' Among the handlers in this file, only this load path calls AggiornaTotali after filling
        ' the grids.
        AggiornaTotali()

    End Sub

    ''' <summary>
    ''' Saves through frmSalvaFile. The w_* lists are rebuilt from the working lists first, in the
    ''' reverse direction of the load, so that everything shown in the grids is placed in the w_*
    ''' lists before the dialog appears. Edits made after this point change only the working lists.
    ''' </summary>
    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click

        w_tabella1 = New List(Of Satelliti)(tabella1)
        w_tabella2 = New List(Of Trasponder_Service)(tabella2)
        w_tabella3 = New List(Of Preferiti)(tabella3)

        w_tb_all_networks_st = New List(Of all_networks_st)(tb_all_networks_st)
        w_tb_network_st = New List(Of network_st)(tb_network_st)
        w_tb_multiplex_st = New List(Of multiplex_st)(tb_multiplex_st)
        w_tb_antenna_list_st = New List(Of antenna_list_st)(tb_antenna_list_st)
        w_tb_antenna_st = New List(Of antenna_st)(tb_antenna_st)
        w_tb_provider_info = New List(Of provider_info)(tb_provider_info)
        w_tb_genre_info = New List(Of genre_info)(tb_genre_info)
        w_tb_country_info = New List(Of country_info)(tb_country_info)
        w_tb_favorite_group_info = New List(Of favorite_group_info)(tb_favorite_group_info)
        w_tb_original_vch = New List(Of original_vch)(tb_original_vch)
        w_tb_tv_vch = New List(Of tv_vch)(tb_tv_vch)
        w_tb_radio_vch = New List(Of radio_vch)(tb_radio_vch)
        w_tb_favorite_vch = New List(Of favorite_vch)(tb_favorite_vch)
        w_tb_user_vch = New List(Of user_vch)(tb_user_vch)
        w_tb_promo_vch = New List(Of promo_vch)(tb_promo_vch)
        w_tb_channel_st = New List(Of channel_st)(tb_channel_st)
        w_tb_name_st = New List(Of name_st)(tb_name_st)
        w_tb_private_data_st = New List(Of private_data_st)(tb_private_data_st)
        w_tb_network_ch_st = New List(Of network_ch_st)(tb_network_ch_st)
        w_tb_tp_ch_st = New List(Of tp_ch_st)(tb_tp_ch_st)
        w_tb_channel_list_st = New List(Of channel_list_st)(tb_channel_list_st)
        w_tb_spSatellite = New List(Of sp_Satellite)(tb_spSatellite)
        w_tb_spService = New List(Of sp_service)(tb_spService)
        w_tb_gi_SateInfo = New List(Of gi_SateInfo)(tb_gi_SateInfo)
        w_tb_gi_AntennaConfig = New List(Of gi_AntennaConfig)(tb_gi_AntennaConfig)
        w_tb_gi_Trasponder = New List(Of gi_Trasponder)(tb_gi_Trasponder)
        w_tb_ProgramDataBaseHeader = New List(Of ProgramDataBaseHeader)(tb_ProgramDataBaseHeader)
        w_tb_DCIDBProgramNode_V_S = New List(Of DCIDBProgramNode_V_S)(tb_DCIDBProgramNode_V_S)

        ' The dialog result is not checked, and nothing in the form is updated afterwards.
        Dim f As New frmSalvaFile()
        Dim result As DialogResult = f.ShowDialog()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Loads through frmCaricaFTP using the same clear, copy and refresh sequence as btApri_Click.
    ''' Unlike that handler, it neither resets flag_compare and flag_import nor calls
    ''' AggiornaTotali.
    ''' </summary>
    Private Sub btDaDecoder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDaDecoder.Click
        Dim f As New frmCaricaFTP()
        Dim result As DialogResult = f.ShowDialog()
        Application.DoEvents()
        ' The same "OFF" cancel rule as the file load: a cancelled dialog leaves the working lists
        ' as they were.
        If f.Tag = "OFF" Then Exit Sub

        tabella1.Clear()
        tabella2.Clear()
        tabella3.Clear()
        tb_spSatellite.Clear()
        tb_spService.Clear()
        tb_all_networks_st.Clear()
        tb_network_st.Clear()
        tb_multiplex_st.Clear()
        tb_antenna_list_st.Clear()
        tb_antenna_st.Clear()
        tb_provider_info.Clear()
        tb_genre_info.Clear()
        tb_country_info.Clear()
        tb_favorite_group_info.Clear()
        tb_original_vch.Clear()
        tb_tv_vch.Clear()
        tb_radio_vch.Clear()
        tb_favorite_vch.Clear()
        tb_user_vch.Clear()
        tb_promo_vch.Clear()
        tb_channel_st.Clear()
        tb_name_st.Clear()
        tb_private_data_st.Clear()
        tb_network_ch_st.Clear()
        tb_tp_ch_st.Clear()
        tb_channel_list_st.Clear()
        tb_gi_SateInfo.Clear()
        tb_gi_AntennaConfig.Clear()
        tb_gi_Trasponder.Clear()
        tb_ProgramDataBaseHeader.Clear()
        tb_DCIDBProgramNode_V_S.Clear()


        ' Rebuilds all 31 working lists from the w_* lists, one new list per table, as in
        ' btApri_Click.
        tabella1 = New List(Of Satelliti)(w_tabella1)
        tabella2 = New List(Of Trasponder_Service)(w_tabella2)
        tabella3 = New List(Of Preferiti)(w_tabella3)
        tb_all_networks_st = New List(Of all_networks_st)(w_tb_all_networks_st)
        tb_network_st = New List(Of network_st)(w_tb_network_st)
        tb_multiplex_st = New List(Of multiplex_st)(w_tb_multiplex_st)
        tb_antenna_list_st = New List(Of antenna_list_st)(w_tb_antenna_list_st)
        tb_antenna_st = New List(Of antenna_st)(w_tb_antenna_st)
        tb_provider_info = New List(Of provider_info)(w_tb_provider_info)
        tb_genre_info = New List(Of genre_info)(w_tb_genre_info)
        tb_country_info = New List(Of country_info)(w_tb_country_info)
        tb_favorite_group_info = New List(Of favorite_group_info)(w_tb_favorite_group_info)
        tb_original_vch = New List(Of original_vch)(w_tb_original_vch)
        tb_tv_vch = New List(Of tv_vch)(w_tb_tv_vch)
        tb_radio_vch = New List(Of radio_vch)(w_tb_radio_vch)
        tb_favorite_vch = New List(Of favorite_vch)(w_tb_favorite_vch)
        tb_user_vch = New List(Of user_vch)(w_tb_user_vch)
        tb_promo_vch = New List(Of promo_vch)(w_tb_promo_vch)
        tb_channel_st = New List(Of channel_st)(w_tb_channel_st)
        tb_name_st = New List(Of name_st)(w_tb_name_st)
        tb_private_data_st = New List(Of private_data_st)(w_tb_private_data_st)
        tb_network_ch_st = New List(Of network_ch_st)(w_tb_network_ch_st)
        tb_tp_ch_st = New List(Of tp_ch_st)(w_tb_tp_ch_st)
        tb_channel_list_st = New List(Of channel_list_st)(w_tb_channel_list_st)
        tb_spSatellite = New List(Of sp_Satellite)(w_tb_spSatellite)
        tb_spService = New List(Of sp_service)(w_tb_spService)
        tb_gi_SateInfo = New List(Of gi_SateInfo)(w_tb_gi_SateInfo)
        tb_gi_AntennaConfig = New List(Of gi_AntennaConfig)(w_tb_gi_AntennaConfig)
        tb_gi_Trasponder = New List(Of gi_Trasponder)(w_tb_gi_Trasponder)
        tb_ProgramDataBaseHeader = New List(Of ProgramDataBaseHeader)(w_tb_ProgramDataBaseHeader)
        tb_DCIDBProgramNode_V_S = New List(Of DCIDBProgramNode_V_S)(w_tb_DCIDBProgramNode_V_S)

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
    ''' Sends through frmSalvaFTP. As in btSalva_Click, every w_* list is replaced by a new list
    ''' copied from the working data before the dialog opens. No DoEvents call follows this dialog.
    ''' </summary>
    Private Sub btADecoder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btADecoder.Click

        w_tabella1 = New List(Of Satelliti)(tabella1)
        w_tabella2 = New List(Of Trasponder_Service)(tabella2)
        w_tabella3 = New List(Of Preferiti)(tabella3)

        w_tb_all_networks_st = New List(Of all_networks_st)(tb_all_networks_st)
        w_tb_network_st = New List(Of network_st)(tb_network_st)
        w_tb_multiplex_st = New List(Of multiplex_st)(tb_multiplex_st)
        w_tb_antenna_list_st = New List(Of antenna_list_st)(tb_antenna_list_st)
        w_tb_antenna_st = New List(Of antenna_st)(tb_antenna_st)
        w_tb_provider_info = New List(Of provider_info)(tb_provider_info)
        w_tb_genre_info = New List(Of genre_info)(tb_genre_info)
        w_tb_country_info = New List(Of country_info)(tb_country_info)
        w_tb_favorite_group_info = New List(Of favorite_group_info)(tb_favorite_group_info)
        w_tb_original_vch = New List(Of original_vch)(tb_original_vch)
        w_tb_tv_vch = New List(Of tv_vch)(tb_tv_vch)
        w_tb_radio_vch = New List(Of radio_vch)(tb_radio_vch)
        w_tb_favorite_vch = New List(Of favorite_vch)(tb_favorite_vch)
        w_tb_user_vch = New List(Of user_vch)(tb_user_vch)
        w_tb_promo_vch = New List(Of promo_vch)(tb_promo_vch)
        w_tb_channel_st = New List(Of channel_st)(tb_channel_st)
        w_tb_name_st = New List(Of name_st)(tb_name_st)
        w_tb_private_data_st = New List(Of private_data_st)(tb_private_data_st)
        w_tb_network_ch_st = New List(Of network_ch_st)(tb_network_ch_st)
        w_tb_tp_ch_st = New List(Of tp_ch_st)(tb_tp_ch_st)
        w_tb_channel_list_st = New List(Of channel_list_st)(tb_channel_list_st)
        w_tb_spSatellite = New List(Of sp_Satellite)(tb_spSatellite)
        w_tb_spService = New List(Of sp_service)(tb_spService)
        w_tb_gi_SateInfo = New List(Of gi_SateInfo)(tb_gi_SateInfo)
        w_tb_gi_AntennaConfig = New List(Of gi_AntennaConfig)(tb_gi_AntennaConfig)
        w_tb_gi_Trasponder = New List(Of gi_Trasponder)(tb_gi_Trasponder)
        w_tb_ProgramDataBaseHeader = New List(Of ProgramDataBaseHeader)(tb_ProgramDataBaseHeader)
        w_tb_DCIDBProgramNode_V_S = New List(Of DCIDBProgramNode_V_S)(tb_DCIDBProgramNode_V_S)

        ' The dialog result is ignored, and the form's state is left as it is afterwards.
        Dim f As New frmSalvaFTP()
        Dim result As DialogResult = f.ShowDialog()

    End Sub

    ''' <summary>
    ''' Chooses the satellite dialog from s_Setting_Corrente. Values 0 to 2 open frmSatellite, 3
    ''' opens frmSatelliteAZ, both 4 and 5 open frmSatelliteSP, and 6 opens frmSatelliteGI. Any
    ''' other value opens nothing.
    ''' </summary>
    Private Sub btConfigSat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConfigSat.Click
        ' The tests are separate Ifs, not an ElseIf chain, so s_Setting_Corrente is read again
        ' after each dialog closes. For example, if it changed from 3 to 4 while frmSatelliteAZ
        ' was open, frmSatelliteSP would then open as well.
        If s_Setting_Corrente = 3 Then
            Dim f As New frmSatelliteAZ()
            Dim result As DialogResult = f.ShowDialog()
        End If

        ' Or evaluates all three comparisons; with a value of 1, only the middle test is True, and
        ' frmSatellite is shown.
        If s_Setting_Corrente = 0 Or s_Setting_Corrente = 1 Or s_Setting_Corrente = 2 Then
            Dim f As New frmSatellite()
            Dim result As DialogResult = f.ShowDialog()
        End If

        If s_Setting_Corrente = 4 Then
            Dim f As New frmSatelliteSP()
            Dim result As DialogResult = f.ShowDialog()
        End If

        ' Value 5 opens the same frmSatelliteSP dialog as value 4.
        If s_Setting_Corrente = 5 Then
            Dim f As New frmSatelliteSP()
            Dim result As DialogResult = f.ShowDialog()
        End If

        If s_Setting_Corrente = 6 Then
            Dim f As New frmSatelliteGI()
            Dim result As DialogResult = f.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' After frmSettaggi closes, the language is applied first and the data is then re-initialised.
    ''' Both calls run whatever the dialog result, so settings changed in the dialog take effect at
    ''' once.
    ''' </summary>
    Private Sub btConfigura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConfigura.Click
        Dim f As New frmSettaggi()
        Dim result As DialogResult = f.ShowDialog()
        ImpostaLingua()
        InizializzaDati()
    End Sub

    ''' <summary>
    ''' Shows frmInfo modally, with no follow-up work.
    ''' </summary>
    Private Sub btInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btInfo.Click
        Dim f As New frmInfo()
        Dim result As DialogResult = f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Bound to btCompare.Click despite its name. Tag is set to "display" before the dialog opens,
    ''' so "OFF" can only come from the dialog itself. If Tag is not "OFF" when the dialog closes,
    ''' the view is refreshed, but unlike the load handlers the working lists are not rebuilt from
    ''' the w_* lists.
    ''' </summary>
    Private Sub btExtra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCompare.Click
        Dim f As New frmCompare()
        f.Tag = "display"
        Dim result As DialogResult = f.ShowDialog()
        If f.Tag = "OFF" Then
            Exit Sub
        End If
        ' Uses the same refresh sequence as the load handlers: enable the toggles, initialise,
        ' check TV, fill the grids, then enable the action buttons.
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
    ''' Import follows the same Tag protocol as the compare dialog. The refresh runs only when the
    ''' dialog has not set Tag to "OFF".
    ''' </summary>
    Private Sub btImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImport.Click
        Dim f As New frmImport()
        f.Tag = "display"
        Dim result As DialogResult = f.ShowDialog()
        If f.Tag = "OFF" Then
            Exit Sub
        Else
            ' Refreshes the view from the working lists as they stand after the dialog closes; no
            ' w_* copy is made here.
            btselectTV.Enabled = True
            btSelectRadio.Enabled = True
            InizializzaDati()
            btselectTV.CheckState = CheckState.Checked
            PrimoCaricamentoGriglie()
            btSalva.Enabled = True
            btCompare.Enabled = True
            btADecoder.Enabled = True
            btConfigSat.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Makes radio the only checked toggle by setting both Checked and CheckState on each button.
    ''' It then moves olvBouquet back to index 0, so every switch starts from the first bouquet
    ''' entry.
    ''' </summary>
    Private Sub btSelectRadio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelectRadio.Click
        btselectTV.Checked = False
        btselectTV.CheckState = CheckState.Unchecked
        btSelectRadio.CheckState = CheckState.Checked
        btSelectRadio.Checked = True
        olvBouquet.SelectedIndex = 0
        Exit Sub
    End Sub

    ''' <summary>
    ''' The mirror of btSelectRadio_Click: TV becomes the only checked toggle, and olvBouquet
    ''' returns to index 0 in the same way.
    ''' </summary>
    Private Sub btselectTV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btselectTV.Click
        btSelectRadio.Checked = False
        btSelectRadio.CheckState = CheckState.Unchecked
        btselectTV.CheckState = CheckState.Checked
        btselectTV.Checked = True
        olvBouquet.SelectedIndex = 0
        Exit Sub
    End Sub

End Class
