' A partial form that fills the main window's captions and message texts for the chosen language,
' sets the form's starting state and settings key, and checks for updates while the splash screen
' reports progress. It also handles menu commands that set or clear flag bits on the favourites
' channels selected in olvCanaliPreferiti, writing the change into tabella3, tabella2 and, when
' s_Setting_Corrente is 3, tb_channel_st. These handlers talk to lookup predicates through form
' fields rather than parameters: w_id and w_idk3 are assigned just before each FindAll or
' FindIndex, so that order of steps must be kept.
Imports BrightIdeasSoftware
Imports Microsoft.Win32

Partial Public Class DogSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces designer captions, column headers, menu texts, wTutti and the msg001 to msg058
    ''' fields with the CercaTraduzione result for each key in language s_Lingua. When s_Lingua is
    ''' empty nothing is touched, so the designer texts and the "Tutti" set in the constructor stay
    ''' in place.
    ''' </summary>
    Sub ImpostaLingua()
        If Not s_Lingua = "" Then
            btApri.Text = CercaTraduzione("Apri", s_Lingua)
            btSalva.Text = CercaTraduzione("Salva", s_Lingua)
            btDaDecoder.Text = CercaTraduzione("daDecoder", s_Lingua)
            btADecoder.Text = CercaTraduzione("aDecoder", s_Lingua)
            btConfigSat.Text = CercaTraduzione("ConfigSat", s_Lingua)
            btConfigura.Text = CercaTraduzione("Configura", s_Lingua)
            btInfo.Text = CercaTraduzione("Info", s_Lingua)
            btCompare.Text = CercaTraduzione("Confronto", s_Lingua)
            btImport.Text = CercaTraduzione("Importa", s_Lingua)

            lblType.Text = CercaTraduzione("Tipo", s_Lingua)
            lblSatellite.Text = CercaTraduzione("Satellite", s_Lingua)
            lblTotali.Text = CercaTraduzione("Totali", s_Lingua)
            lblTotaliLista.Text = CercaTraduzione("NellaLista", s_Lingua)
            lblListaPreferiti.Text = CercaTraduzione("Bouquet", s_Lingua)
            lblCanaliListaPreferiti.Text = CercaTraduzione("CanaliBouquet", s_Lingua)

            ' The three name columns all share the "Nome" key, so they always show the same
            ' heading.
            OlvColumn2.Text = CercaTraduzione("Nome", s_Lingua)
            OlvColumn3.Text = CercaTraduzione("Nome", s_Lingua)
            OlvColumn4.Text = CercaTraduzione("Nome", s_Lingua)
            OlvColumn7.Text = CercaTraduzione("Frequenza", s_Lingua)
            OlvColumn8.Text = CercaTraduzione("Provider", s_Lingua)
            OlvColumn10.Text = CercaTraduzione("Satellite", s_Lingua)

            ModificaCanale.Text = CercaTraduzione("ModificaCanale", s_Lingua)
            CancellaCanale.Text = CercaTraduzione("CancellaCanale", s_Lingua)
            CancellaSatellite.Text = CercaTraduzione("CancellaSatellite", s_Lingua)
            BloccaparentalCanale.Text = CercaTraduzione("BloccaParentalCanale", s_Lingua)
            NoDVBCanale.Text = CercaTraduzione("NoDVBCanale", s_Lingua)
            NascondiCanale.Text = CercaTraduzione("NascondiCanale", s_Lingua)
            NoPMTCanale.Text = CercaTraduzione("NoPMTCanale", s_Lingua)
            EsportaDati.Text = CercaTraduzione("EsportaDati", s_Lingua)
            CercaCanale.Text = CercaTraduzione("CercaCanale", s_Lingua)
            FiltroCanale.Text = CercaTraduzione("FiltroCanale", s_Lingua)


            InserisciBouquet.Text = CercaTraduzione("InserisciBouquet", s_Lingua)
            CancellaBouquet.Text = CercaTraduzione("CancellaBouquet", s_Lingua)
            ModificaBouquet.Text = CercaTraduzione("ModificaBouquet", s_Lingua)

            InserisciMarkerPreferiti.Text = CercaTraduzione("InserisciMarkerPreferiti", s_Lingua)
            CancellaCanalePreferiti.Text = CercaTraduzione("CancellaCanalePreferiti", s_Lingua)
            ' This item reuses the "ModificaCanale" key of the channel-list menu, so both edit
            ' items carry the same caption.
            ModificaCanale_da_preferiti.Text = CercaTraduzione("ModificaCanale", s_Lingua)
            ModificaCanalePreferiti.Text = CercaTraduzione("ModificaCanalePreferiti", s_Lingua)
            CopiaCanalePreferiti.Text = CercaTraduzione("CopiaCanalePreferiti", s_Lingua)
            TagliaCanalePreferiti.Text = CercaTraduzione("TagliaCanalePreferiti", s_Lingua)
            IncollaCanalePreferiti.Text = CercaTraduzione("IncollaCanalePreferiti", s_Lingua)
            BloccaParentalPreferiti.Text = CercaTraduzione("BloccaParentalPreferiti", s_Lingua)
            NoDVBPreferiti.Text = CercaTraduzione("NoDVBPreferiti", s_Lingua)
            NascondiPreferiti.Text = CercaTraduzione("NascondiPreferiti", s_Lingua)
            NoPMTPreferiti.Text = CercaTraduzione("NoPMTPreferiti", s_Lingua)

            EsportaBouquet.Text = CercaTraduzione("EsportaBouquet", s_Lingua)
            ImportaBouquet.Text = CercaTraduzione("ImportaBouquet", s_Lingua)

            ' Overwrites the default "Tutti" assigned in the constructor, but only when a language
            ' is set.
            wTutti = CercaTraduzione("Tutti", s_Lingua)

            ' The message fields are reassigned every time this method runs, so calling it again
            ' after s_Lingua changes refreshes every text.
            msg001 = CercaTraduzione("msg001", s_Lingua)
            msg002 = CercaTraduzione("msg002", s_Lingua)
            msg003 = CercaTraduzione("msg003", s_Lingua)
            msg004 = CercaTraduzione("msg004", s_Lingua)
            msg005 = CercaTraduzione("msg005", s_Lingua)
            msg006 = CercaTraduzione("msg006", s_Lingua)
            msg007 = CercaTraduzione("msg007", s_Lingua)
            msg008 = CercaTraduzione("msg008", s_Lingua)
            msg009 = CercaTraduzione("msg009", s_Lingua)
            msg010 = CercaTraduzione("msg010", s_Lingua)
            msg011 = CercaTraduzione("msg011", s_Lingua)
            msg012 = CercaTraduzione("msg012", s_Lingua)
            msg013 = CercaTraduzione("msg013", s_Lingua)
            msg014 = CercaTraduzione("msg014", s_Lingua)
            msg015 = CercaTraduzione("msg015", s_Lingua)
            msg016 = CercaTraduzione("msg016", s_Lingua)
            msg017 = CercaTraduzione("msg017", s_Lingua)
            msg018 = CercaTraduzione("msg018", s_Lingua)
            msg019 = CercaTraduzione("msg019", s_Lingua)
            msg020 = CercaTraduzione("msg020", s_Lingua)
            msg021 = CercaTraduzione("msg021", s_Lingua)

            msg022 = CercaTraduzione("msg022", s_Lingua)
            msg023 = CercaTraduzione("msg023", s_Lingua)
            msg024 = CercaTraduzione("msg024", s_Lingua)
            msg025 = CercaTraduzione("msg025", s_Lingua)
            msg026 = CercaTraduzione("msg026", s_Lingua)
            msg027 = CercaTraduzione("msg027", s_Lingua)
            msg028 = CercaTraduzione("msg028", s_Lingua)
            msg029 = CercaTraduzione("msg029", s_Lingua)
            msg030 = CercaTraduzione("msg030", s_Lingua)
            msg031 = CercaTraduzione("msg031", s_Lingua)
            msg032 = CercaTraduzione("msg032", s_Lingua)
            msg033 = CercaTraduzione("msg033", s_Lingua)
            msg034 = CercaTraduzione("msg034", s_Lingua)
            msg035 = CercaTraduzione("msg035", s_Lingua)
            msg036 = CercaTraduzione("msg036", s_Lingua)
            msg037 = CercaTraduzione("msg037", s_Lingua)
            msg038 = CercaTraduzione("msg038", s_Lingua)
            msg039 = CercaTraduzione("msg039", s_Lingua)
            msg040 = CercaTraduzione("msg040", s_Lingua)
            msg041 = CercaTraduzione("msg041", s_Lingua)
            msg042 = CercaTraduzione("msg042", s_Lingua)
            msg043 = CercaTraduzione("msg043", s_Lingua)
            msg044 = CercaTraduzione("msg044", s_Lingua)
            msg045 = CercaTraduzione("msg045", s_Lingua)
            msg046 = CercaTraduzione("msg046", s_Lingua)
            msg047 = CercaTraduzione("msg047", s_Lingua)
            msg048 = CercaTraduzione("msg048", s_Lingua)
            msg049 = CercaTraduzione("msg049", s_Lingua)
            msg050 = CercaTraduzione("msg050", s_Lingua)
            msg051 = CercaTraduzione("msg051", s_Lingua)
            msg052 = CercaTraduzione("msg052", s_Lingua)
            msg053 = CercaTraduzione("msg053", s_Lingua)
            msg054 = CercaTraduzione("msg054", s_Lingua)
            msg055 = CercaTraduzione("msg055", s_Lingua)
            msg056 = CercaTraduzione("msg056", s_Lingua)
            msg057 = CercaTraduzione("msg057", s_Lingua)
            msg058 = CercaTraduzione("msg058", s_Lingua)

        End If

    End Sub

    ''' <summary>
    ''' Working state is set before InitializeComponent: id_channel_st of -1 means no channel_st
    ''' index has been found yet, and both cut/copy flags start cleared.
    ''' </summary>
    Public Sub New()
        flag_canali_pref_Taglia = False
        flag_canali_pref_copia = False
        oldpos = 0
        id_channel_st = -1
        SerachRow = 0
        wTutti = "Tutti"
        ' OpenSubKey opens HKCU\DogSettings writable and returns Nothing when that key does not
        ' exist, in which case regKey is Nothing.
        regKey = Registry.CurrentUser.OpenSubKey("DogSettings", True)
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Reports startup progress to the splash screen, which must be a SplashScreen1 or DirectCast
    ''' throws. The bar goes 22, then 66, then 100; without an internet connection it jumps straight
    ''' to 100 under "Aggiornamento" and the method returns.
    ''' </summary>
    Public Sub InizializzaConnessioni()
        Dim quale As String = ""
        Dim web As String = "http://updates.example/DogSettings_update/"
        With DirectCast(My.Application.SplashScreen, SplashScreen1)
            .UpdateProgress("Inizializza", 22)
            Dim Update As New ftp
            If Update.ConnessioneInternet = False Then
                .UpdateProgress("Aggiornamento", 100)
                Exit Sub
            End If
            .UpdateProgress("Inizializza", 66)
            Try
                ' The form's writable regKey is used: under Mono, closing a second key on the same
                ' path would close the form's key too.
                Dim nuova As New frmAggiorna
                ' Only when the update form's Tag is "ON" is Info=ON written and the form shown
                ' modally; ShowDialog blocks until it closes.
                If nuova.Tag = "ON" Then
                    regKey.SetValue("Info", "ON")
                    nuova.ShowDialog()
                End If
                ' Any exception from building or showing the update form is swallowed by the empty
                ' Catch so startup goes on, but then the final 100 is never reported.
                .UpdateProgress("Inizializza", 100)
            Catch
            End Try

        End With
    End Sub


    ''' <summary>
    ''' Predicate for tb_channel_st.FindIndex that matches on idK3 against the form field w_idk3, so
    ''' w_idk3 must hold the wanted id before the search; FindIndex gives -1 when nothing matches.
    ''' </summary>
    Private Function TrovaIndice_channel_st(ByVal bk As channel_st) As Boolean
        If bk.idK3 = w_idk3 Then
            Return True
        End If
        Return False
    End Function


    ''' <summary>
    ''' Builds new lists from tabella1, tabella2 and tabella3 before opening Form3 with Tag
    ''' "display", so items later added to or removed from the main tables do not change w_tabella1
    ''' to w_tabella3.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Control.Click
        w_tabella1 = New List(Of Satelliti)(tabella1)
        w_tabella2 = New List(Of Trasponder_Service)(tabella2)
        w_tabella3 = New List(Of Preferiti)(tabella3)

        Dim f As New Form3
        f.Tag = "display"
        f.Show()
    End Sub

    ''' <summary>
    ''' One handler serves both the ON and OFF items, told apart by the sender's name. ON sets bit
    ''' 64 and turns service type 1 into 25; OFF clears bit 64 and turns 25 back into 1, while other
    ''' types are left as they are. Example: az_Flag 5 with type 1 becomes 69 with type 25 after ON,
    ''' and returns to 5 with type 1 after OFF.
    ''' </summary>
    Private Sub ONHDCanalePreferito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ONHDCanalePreferito.Click, OFFHDCanalePreferito.Click

        b_riga = olvCanaliPreferiti.SelectedObjects
        For Each bk In b_riga
            ' w_id is set from the selected row before the FindAll and FindIndex calls that
            ' follow.
            w_id = bk.id
            ' One selected channel can match several favourites entries, so every entry in w_lista
            ' is updated, not just the selected row.
            Dim w_lista As List(Of Preferiti) = tabella3.FindAll(AddressOf Select_tabella3_id)
            If sender.name = "ONHDCanalePreferito" Then
                For Each by In w_lista
                    by.az_Flag = by.az_Flag Or 64
                    If by.ServiceType = 1 Then
                        by.ServiceType = 25
                    End If
                Next
                ' tabella2 keeps its own copy of the flag and type, so the transponder/service
                ' entry is updated alongside the favourites entries.
                Dim index As Integer = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(index).az_Flag = tabella2(index).az_Flag Or 64
                If tabella2(index).type = 1 Then
                    tabella2(index).type = 25
                End If

                ' Only in setting 3 is the channel_st table kept in step, through
                ' TrovaIndice_channel_st after w_idk3 is set to the row id; its flag gets the same
                ' bit 64 change, but no type change.
                If s_Setting_Corrente = 3 Then
                    w_idk3 = bk.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag Or 64
                End If
            Else
                ' Clearing uses And Not 64, so the other bits survive: 69 becomes 5, and 5 stays
                ' 5.
                For Each by In w_lista
                    by.az_Flag = by.az_Flag And Not 64
                    If by.ServiceType = 25 Then
                        by.ServiceType = 1
                    End If
                Next
                Dim index As Integer = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(index).az_Flag = tabella2(index).az_Flag And Not 64
                If tabella2(index).type = 25 Then
                    tabella2(index).type = 1
                End If
                If s_Setting_Corrente = 3 Then
                    w_idk3 = bk.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag And Not 64
                End If
            End If
        Next
        ' Both lists are redrawn, because the same channel can show in the favourites list and in
        ' the main channel list.
        olvCanaliPreferiti.Refresh()
        olvCanali.Refresh()
    End Sub

    ''' <summary>
    ''' Works like the bit 64 handler but on bit 4 and without any service-type change. Example:
    ''' az_Flag 64 becomes 68 after ON, and 68 returns to 64 after OFF.
    ''' </summary>
    Private Sub ONCriptatoCanalePreferito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ONCriptatoCanalePreferito.Click, OFFCriptatoCanalePreferito.Click
        b_riga = olvCanaliPreferiti.SelectedObjects
        For Each bk In b_riga
            w_id = bk.id
            Dim w_lista As List(Of Preferiti) = tabella3.FindAll(AddressOf Select_tabella3_id)
            If sender.name = "ONCriptatoCanalePreferito" Then
                For Each by In w_lista
                    by.az_Flag = by.az_Flag Or 4
                Next
                Dim index As Integer = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(index).az_Flag = tabella2(index).az_Flag Or 4
                If s_Setting_Corrente = 3 Then
                    w_idk3 = bk.id
                    ' The row id goes into w_idk3 before FindIndex because TrovaIndice_channel_st
                    ' reads that field.
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag Or 4
                End If
            Else
                For Each by In w_lista
                    by.az_Flag = by.az_Flag And Not 4
                Next
                Dim index As Integer = tabella2.FindIndex(AddressOf Select_Tabella2_id)
                tabella2(index).az_Flag = tabella2(index).az_Flag And Not 4
                If s_Setting_Corrente = 3 Then
                    w_idk3 = bk.id
                    id_channel_st = tb_channel_st.FindIndex(AddressOf TrovaIndice_channel_st)
                    tb_channel_st(id_channel_st).flag = tb_channel_st(id_channel_st).flag And Not 4
                End If
            End If
        Next
        ' Redraws both lists so the changed flag shows in either view.
        olvCanaliPreferiti.Refresh()
        olvCanali.Refresh()
    End Sub

End Class
