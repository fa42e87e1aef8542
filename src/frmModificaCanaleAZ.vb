''' <summary>
''' A Windows Forms dialog for editing one channel record. The record's id comes from the form's Tag
''' and is used to find matching entries in three shared lists: tabella2, tb_channel_st and
''' tb_private_data_st. Load fills combo boxes, text boxes and flag check boxes from those entries.
''' Save validates the numeric boxes, rebuilds the flag byte and assigns the edited values to the
''' entries' fields, then copies name, flags, type and IDs to each favourite chosen from tabella3.
''' Every FindIndex predicate compares against W_idk3, w_id or w_idProvider, so each of these must
''' be set before its search runs.
''' </summary>
Public Class frmModificaCanaleAZ
    ''' <summary>
    ''' Record id read from Me.Tag, both on load and again on save.
    ''' </summary>
    Private posID As Integer
    ''' <summary>
    ''' bd1, bd2 and bd3 hold the sorted audio-tag, video-tag and channel-type lists bound to their
    ''' combo boxes.
    ''' </summary>
    Dim bd1 As New BindingSource()
    Dim bd2 As New BindingSource()
    Dim bd3 As New BindingSource()

    ''' <summary>
    ''' Ids that the provider, genre and country predicates compare against; they stay -1 until
    ''' assigned.
    ''' </summary>
    Private w_idProvider As Integer = -1
    Private w_idGenere As Integer = -1
    Private w_idCountry As Integer = -1

    ''' <summary>
    ''' Index of the chosen provider in tb_provider_info, or -1 when FindIndex finds no entry with
    ''' that id.
    ''' </summary>
    Private id_app As Integer = -1
    ''' <summary>
    ''' Indices of the current record in the three lists, as returned by FindIndex.
    ''' </summary>
    Private id_channel_st As Integer = -1
    Private id_private_data_st As Integer = -1
    Private id_tabella2 As Integer = -1

    Private Sub frmModificaCanale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' k, n and m are blank entries with id -1. They are appended so each combo box offers an
        ' empty choice.
        Dim k As New provider_info
        Dim n As New genre_info
        Dim m As New country_info
        Dim p_satellite As Trasponder_Service
        Dim channel_stk3 As channel_st
        Dim private_data_stk3 As private_data_st

        ' The copy keeps the appended blank entry out of the shared tb_provider_info list.
        Dim w_provider As New List(Of provider_info)
        w_provider = New List(Of provider_info)(tb_provider_info)
        k.id = -1
        k.name = ""
        w_provider.Add(k)

        ' DisplayMember and ValueMember are set before DataSource, so binding uses them straight
        ' away.
        cbProvider.DisplayMember = "Name"
        cbProvider.ValueMember = "id"

        cbProvider.DataSource = w_provider


        Dim w_genere As New List(Of genre_info)
        w_genere = New List(Of genre_info)(tb_genre_info)
        n.id = -1
        n.name = ""
        w_genere.Add(n)

        cbGenere.DisplayMember = "Name"
        cbGenere.ValueMember = "id"

        cbGenere.DataSource = w_genere

        Dim w_country As New List(Of country_info)
        w_country = New List(Of country_info)(tb_country_info)
        m.id = -1
        m.name = ""
        w_country.Add(m)

        cbPaese.DisplayMember = "Name"
        cbPaese.ValueMember = "id"

        cbPaese.DataSource = w_country

        ' The dictionary is cast to DictionaryEntry items, sorted by key in descending order and
        ' materialised with ToList so the combo box can bind to a list. Items show Value and
        ' select by Key.
        bd3.DataSource = v_TipoCanali_E2.Cast(Of DictionaryEntry).OrderByDescending(Function(x) x.Key).ToList()
        cbTypeCanale.DataSource = bd3
        cbTypeCanale.DisplayMember = "value"
        cbTypeCanale.ValueMember = "key"
        cbTypeCanale.SelectedItem = 0

        bd1.DataSource = v_Audio_TAG_AZ.Cast(Of DictionaryEntry).OrderByDescending(Function(x) x.Key).ToList()
        cbAudioTAG.DataSource = bd1
        cbAudioTAG.DisplayMember = "value"
        cbAudioTAG.ValueMember = "key"
        cbAudioTAG.SelectedItem = 0

        bd2.DataSource = v_Video_TAG_AZ.Cast(Of DictionaryEntry).OrderByDescending(Function(x) x.Key).ToList()
        cbVideoTAG.DataSource = bd2
        cbVideoTAG.DisplayMember = "value"
        cbVideoTAG.ValueMember = "key"
        cbVideoTAG.SelectedItem = 0


        ' The caller must put the record id in Tag first. W_idk3 and w_id are what the predicates
        ' below compare against, so they must be set before the FindIndex calls.
        posID = Me.Tag
        W_idk3 = posID
        w_id = posID

        ' When no entry matches, FindIndex returns -1 and the Item(-1) calls below throw
        ' ArgumentOutOfRangeException.
        id_channel_st = tb_channel_st.FindIndex(New Predicate(Of channel_st)(AddressOf TrovaIndice_channel_st))
        id_private_data_st = tb_private_data_st.FindIndex(New Predicate(Of private_data_st)(AddressOf TrovaIndice_private_data_st))
        id_tabella2 = tabella2.FindIndex(New Predicate(Of Trasponder_Service)(AddressOf TrovaIndice_tabella2))

        p_satellite = tabella2.Item(id_tabella2)
        channel_stk3 = tb_channel_st.Item(id_channel_st)
        private_data_stk3 = tb_private_data_st.Item(id_private_data_st)


        ' The stored service type is mapped to a combo key through trovaTypeCanale. For example,
        ' type 25 gives key 0. Tag keeps the raw type value.
        cbTypeCanale.SelectedValue = trovaTypeCanale(p_satellite.type)
        cbTypeCanale.Tag = p_satellite.type
        txtNomeCanale.Text = p_satellite.NomeCanale

        cbProvider.SelectedValue = channel_stk3.provider_id
        cbGenere.SelectedValue = channel_stk3.genre_id
        cbPaese.SelectedValue = channel_stk3.country_id

        cbAudioTAG.SelectedValue = CInt(channel_stk3.audio_tag)
        cbVideoTAG.SelectedValue = CInt(channel_stk3.video_tag)

        ' A stored value of -1 means "not set" and is shown as an empty box. Save turns an empty
        ' box back into -1 for tabella2.
        txtAudioPID.Text = IIf(p_satellite.APID = -1, "", p_satellite.APID.ToString())
        txtPCR.Text = IIf(p_satellite.PCRPID = -1, "", p_satellite.PCRPID.ToString())
        txtSID.Text = IIf(p_satellite.SID = -1, "", p_satellite.SID.ToString())
        txtNID.Text = IIf(p_satellite.NID = -1, "", p_satellite.NID.ToString())
        txtTID.Text = IIf(p_satellite.TID = -1, "", p_satellite.TID.ToString())
        txtVideoPID.Text = IIf(p_satellite.VPID = -1, "", p_satellite.VPID.ToString())
        ' txtPMT shows SubtitlePD here, but on save the same box also fills pmt_pid in channel_st.
        txtPMT.Text = IIf(p_satellite.SubtitlePD = -1, "", p_satellite.SubtitlePD.ToString())

        txtFreq.Text = p_satellite.frequency
        ' The polarization value is used as the key into v_Polarization_E2 to get its display
        ' text.
        txtPolarita.Text = v_Polarization_E2(p_satellite.Polarization)
        txtSymbolRate.Text = p_satellite.SymRate.ToString()
        txtNomeSatellite.Text = p_satellite.NomeSatellite


        ' An empty box here is saved back as 0, not -1.
        txtTXTPID.Text = IIf(private_data_stk3.pid = -1, "", private_data_stk3.pid.ToString())

        ' Setting chkHD can raise chkHD_CheckedChanged, which moves the type combo to key 0.
        impostaFlag(channel_stk3.flag)
    End Sub

    ''' <summary>
    ''' Clears all seven check boxes and then sets each one from its bit: 1 valid, 2 parental lock,
    ''' 4 encrypted, 8 skip, 16 auto PID, 32 DSMCC, 64 HD. Bit 128 is ignored. For example, 70 =
    ''' 64+4+2 checks HD, encrypted and parental lock. impostaCheck does the reverse.
    ''' </summary>
    Public Sub impostaFlag(ByVal valore As Byte)

        chkHD.Checked = False
        chkCriptato.Checked = False
        chkBloccoParentale.Checked = False
        chkSkip.Checked = False
        chkAutoPID.Checked = False
        chkDSMCC.Checked = False
        chkValid.Checked = False


        If ((valore And 64) = 64) Then chkHD.Checked = True
        If ((valore And 4) = 4) Then chkCriptato.Checked = True
        If ((valore And 2) = 2) Then chkBloccoParentale.Checked = True
        If ((valore And 8) = 8) Then chkSkip.Checked = True
        If ((valore And 16) = 16) Then chkAutoPID.Checked = True
        If ((valore And 32) = 32) Then chkDSMCC.Checked = True
        If ((valore And 1) = 1) Then chkValid.Checked = True
        If ((valore And 64) = 0) Then chkHD.Checked = False

    End Sub


    ''' <summary>
    ''' Checks seven boxes in a fixed order. The first box that is non-empty and not numeric shows
    ''' msg004 through frmMessaggio, gets focus, and makes the method return False. Empty boxes
    ''' pass. txtFreq and txtTID are not checked.
    ''' </summary>
    Function ControllaCampi() As Boolean

        If Not txtPMT.Text = "" And Not IsNumeric(txtPMT.Text) Then
            frmMessaggio.Testo = msg004
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 0
            frmMessaggio.ShowDialog()
            txtPMT.Focus()
            Return False
        End If

        If Not txtTXTPID.Text = "" And Not IsNumeric(txtTXTPID.Text) Then
            frmMessaggio.Testo = msg004
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 0
            frmMessaggio.ShowDialog()
            txtTXTPID.Focus()
            Return False
        End If

        If Not txtVideoPID.Text = "" And Not IsNumeric(txtVideoPID.Text) Then
            frmMessaggio.Testo = msg004
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 0
            frmMessaggio.ShowDialog()
            txtVideoPID.Focus()
            Return False
        End If

        If Not txtAudioPID.Text = "" And Not IsNumeric(txtAudioPID.Text) Then
            frmMessaggio.Testo = msg004
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 0
            frmMessaggio.ShowDialog()
            txtAudioPID.Focus()
            Return False
        End If

        If Not txtSID.Text = "" And Not IsNumeric(txtSID.Text) Then
            frmMessaggio.Testo = msg004
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 0
            frmMessaggio.ShowDialog()
            txtSID.Focus()
            Return False
        End If

        If Not txtNID.Text = "" And Not IsNumeric(txtNID.Text) Then
            frmMessaggio.Testo = msg004
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 0
            frmMessaggio.ShowDialog()
            txtNID.Focus()
            Return False
        End If

        If Not txtPCR.Text = "" And Not IsNumeric(txtPCR.Text) Then
            frmMessaggio.Testo = msg004
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 0
            frmMessaggio.ShowDialog()
            txtPCR.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True only when the string is non-empty and every character is 0-9 or A-F, in either
    ''' case. For example, "1aF" gives True, while "1G" and "" give False. The GoTo leaves the loop
    ''' with r still False.
    ''' </summary>
    Function IsHex(ByVal value As String) As Boolean
        Dim i As Integer
        Dim r As Boolean = False
        If Len(value) <> 0 Then
            For i = 1 To Len(value)
                If InStr("0123456789ABCDEF", UCase(Mid(value, i, 1))) = 0 Then GoTo a
            Next i
            r = True
a:
        End If
        Return r
    End Function

    ''' <summary>
    ''' Turns a position in tenths of a degree into text. For example, 192 gives "19.2 E" and -50
    ''' gives "5 W". 8888 and 7777 are reserved for terrestrial and cable. The decimal separator
    ''' follows the current culture.
    ''' </summary>
    Function displayPosSat(ByVal pos As Integer) As String
        If pos = 8888 Then
            Return "Terrestre"
        ElseIf pos = 7777 Then
            Return "Cable"
        Else
            If pos < 0 Then
                Return (pos / -10).ToString() + " W"
            Else
                Return (pos / 10).ToString() + " E"
            End If
        End If
    End Function

    ''' <summary>
    ''' Maps a service type to a channel-type combo key: 1, 4 and 25 give 0, 2 gives 1, and any
    ''' other value gives 2.
    ''' </summary>
    Function trovaTypeCanale(ByVal pos As Integer) As Integer
        If pos = 1 Or pos = 4 Or pos = 25 Then
            Return 0
        ElseIf pos = 2 Then
            Return 1
        Else
            Return 2
        End If
    End Function

    ''' <summary>
    ''' Nothing is changed unless ControllaCampi passes. The id and the three indices are looked up
    ''' again so they match the current Tag.
    ''' </summary>
    Private Sub btSalva_Click(sender As Object, e As EventArgs) Handles btSalva.Click
        If Not ControllaCampi() Then Exit Sub
        posID = Me.Tag
        W_idk3 = posID
        w_id = posID

        id_channel_st = tb_channel_st.FindIndex(New Predicate(Of channel_st)(AddressOf TrovaIndice_channel_st))
        id_private_data_st = tb_private_data_st.FindIndex(New Predicate(Of private_data_st)(AddressOf TrovaIndice_private_data_st))
        id_tabella2 = tabella2.FindIndex(New Predicate(Of Trasponder_Service)(AddressOf TrovaIndice_tabella2))
        Dim channel_stk3 As channel_st
        Dim p_satellite As Trasponder_Service
        Dim private_data_stk3 As private_data_st

        p_satellite = tabella2.Item(id_tabella2)
        channel_stk3 = tb_channel_st.Item(id_channel_st)
        private_data_stk3 = tb_private_data_st.Item(id_private_data_st)

        p_satellite.NomeCanale = txtNomeCanale.Text
        ' tb_name_st is indexed with the tb_channel_st index, so the two lists must stay in the
        ' same order. len is the name's character count.
        tb_name_st.Item(id_channel_st).data = txtNomeCanale.Text
        tb_name_st.Item(id_channel_st).len = txtNomeCanale.Text.Length


        ' The flag byte built from the check boxes goes into channel_st and into both flag fields
        ' of the tabella2 entry.
        channel_stk3.flag = impostaCheck()

        p_satellite.az_Flag = channel_stk3.flag
        p_satellite.SFlags = channel_stk3.flag

        ' Choosing the blank entry stores -1. An id with no matching provider leaves the Provider
        ' name empty.
        channel_stk3.provider_id = cbProvider.SelectedValue
        w_idProvider = channel_stk3.provider_id
        id_app = tb_provider_info.FindIndex(New Predicate(Of provider_info)(AddressOf TrovaIndice_Provider))
        If id_app = -1 Then
            p_satellite.Provider = ""
        Else
            p_satellite.Provider = tb_provider_info.Item(id_app).name
        End If

        channel_stk3.genre_id = cbGenere.SelectedValue
        channel_stk3.country_id = cbPaese.SelectedValue


        channel_stk3.audio_tag = cbAudioTAG.SelectedValue
        channel_stk3.video_tag = cbVideoTAG.SelectedValue


        ' net_index 242 selects the 513/514 pair and any other value the 257/258 pair. Combo key 0
        ' picks the first of the pair and any other key the second. For example, net_index 242
        ' with key 2 gives 514.
        If channel_stk3.net_index = 242 Then
            If cbTypeCanale.SelectedValue = 0 Then
                channel_stk3.type = 513
            Else
                channel_stk3.type = 514
            End If
        Else
            If cbTypeCanale.SelectedValue = 0 Then
                channel_stk3.type = 257
            Else
                channel_stk3.type = 258
            End If
        End If

        p_satellite.az_Type = channel_stk3.type
        ' Key 0 gives 25 with HD checked and 1 without. Key 1 gives 2, and any other key gives 0.
        If cbTypeCanale.SelectedValue = 0 Then
            If chkHD.Checked Then
                p_satellite.type = 25
            Else
                p_satellite.type = 1
            End If
        ElseIf cbTypeCanale.SelectedValue = 1 Then
            p_satellite.type = 2
        Else
            p_satellite.type = 0
        End If
        ' bskip and lock come from bits 8 and 2 of the flag byte just built.
        p_satellite.bskip = IIf((p_satellite.SFlags And 8) = 8, True, False)
        p_satellite.lock = IIf((p_satellite.SFlags And 2) = 2, True, False)
        ' An empty box goes back to the -1 sentinel. The "0" prefix keeps text such as ".5"
        ' convertible. TID is not written back.
        p_satellite.APID = IIf(txtAudioPID.Text = "", -1, CInt("0" + txtAudioPID.Text))
        p_satellite.PCRPID = IIf(txtPCR.Text = "", -1, CInt("0" + txtPCR.Text))
        p_satellite.SID = IIf(txtSID.Text = "", -1, CInt("0" + txtSID.Text))
        p_satellite.NID = IIf(txtNID.Text = "", -1, CInt("0" + txtNID.Text))
        p_satellite.VPID = IIf(txtVideoPID.Text = "", -1, CInt("0" + txtVideoPID.Text))
        p_satellite.SubtitlePD = IIf(txtPMT.Text = "", -1, CInt("0" + txtPMT.Text))

        ' For the private data and channel_st fields, an empty box becomes 0 instead of -1.
        private_data_stk3.pid = IIf(txtTXTPID.Text = "", 0, CInt("0" + txtTXTPID.Text))

        ' CUInt needs numeric text here, and ControllaCampi does not check txtFreq. An empty box
        ' gives 0 because of the "0" prefix.
        p_satellite.frequency = CUInt("0" + txtFreq.Text)

        channel_stk3.freq = CUInt("0" + txtFreq.Text)
        channel_stk3.audio_pid = IIf(txtAudioPID.Text = "", 0, CInt("0" + txtAudioPID.Text))
        channel_stk3.pcr_pid = IIf(txtPCR.Text = "", 0, CInt("0" + txtPCR.Text))
        channel_stk3.service_id = IIf(txtSID.Text = "", 0, CInt("0" + txtSID.Text))
        channel_stk3.original_network_id = IIf(txtNID.Text = "", 0, CInt("0" + txtNID.Text))
        channel_stk3.video_pid = IIf(txtVideoPID.Text = "", 0, CInt("0" + txtVideoPID.Text))
        ' pmt_pid is filled from txtPMT, the same box that sets SubtitlePD above.
        channel_stk3.pmt_pid = IIf(txtPMT.Text = "", 0, CInt("0" + txtPMT.Text))

        w_id = posID
        ' Each favourite returned by Select_tabella3_id receives the edited name, the lock and
        ' skip states, the flag, the type and the IDs.
        Dim elencoPref As List(Of Preferiti) = tabella3.FindAll(New Predicate(Of Preferiti)(AddressOf Select_tabella3_id))
        For Each p_pref As Preferiti In elencoPref
            p_pref.NomeCanale = txtNomeCanale.Text
            p_pref.lock = p_satellite.lock
            p_pref.bskip = p_satellite.bskip
            p_pref.az_Flag = channel_stk3.flag
            p_pref.az_Type = p_satellite.az_Type

            ' Uses the same rule as p_satellite.type, except that a key other than 0 or 1 gives 1
            ' instead of 0. For example, key 2 gives 1.
            p_pref.ServiceType = IIf(cbTypeCanale.SelectedValue = 0 And chkHD.Checked, 25, IIf(cbTypeCanale.SelectedValue = 1, 2, 1))
            p_pref.SID = p_satellite.SID
            p_pref.NID = p_satellite.NID
            p_pref.NID = p_satellite.NID

        Next
    End Sub


    ''' <summary>
    ''' Checking HD forces the type combo to key 0, the key trovaTypeCanale gives for type 25.
    ''' Unchecking leaves the combo as it is.
    ''' </summary>
    Private Sub chkHD_CheckedChanged(sender As Object, e As EventArgs) Handles chkHD.CheckedChanged
        If chkHD.Checked Then
            cbTypeCanale.SelectedValue = trovaTypeCanale(25)
        End If
    End Sub


    ''' <summary>
    ''' Closes the form without running any of the save steps.
    ''' </summary>
    Private Sub btChiudi_Click(sender As Object, e As EventArgs) Handles btChiudi.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' With ControlBox off the title bar has no close button, so btChiudi closes the form.
    ''' ImpostaLingua runs after InitializeComponent because it needs the controls to exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.ControlBox = False
        ImpostaLingua()

    End Sub

    Public Sub ImpostaLingua()
        ' With no language selected, the designer texts and the current message strings are kept.
        If s_Lingua = "" Then Exit Sub
        Label1.Text = CercaTraduzione("TipoCanale", s_Lingua)
        Label3.Text = CercaTraduzione("Nome", s_Lingua)
        Label2.Text = CercaTraduzione("Paese", s_Lingua)
        lblPolarita.Text = CercaTraduzione("Polarita", s_Lingua)
        lblSatellite.Text = CercaTraduzione("Satellite", s_Lingua)
        chkCriptato.Text = CercaTraduzione("Criptato", s_Lingua)
        chkBloccoParentale.Text = CercaTraduzione("BloccoParentale", s_Lingua)
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        lblHeader.Text = CercaTraduzione("ModificaCanale", s_Lingua)
        ' These message strings are shared, and msg004 is the text ControllaCampi shows.
        msg004 = CercaTraduzione("msg004", s_Lingua)
        msg005 = CercaTraduzione("msg005", s_Lingua)
        msg006 = CercaTraduzione("msg006", s_Lingua)
        msg007 = CercaTraduzione("msg007", s_Lingua)
        msg008 = CercaTraduzione("msg008", s_Lingua)
        msg009 = CercaTraduzione("msg009", s_Lingua)

    End Sub

    ''' <summary>
    ''' Matches channel entries whose idK3 equals W_idk3.
    ''' </summary>
    Private Function TrovaIndice_channel_st(ByVal bk As channel_st) As Boolean
        If bk.idK3 = W_idk3 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Function TrovaIndice_private_data_st(ByVal bk As private_data_st) As Boolean
        If bk.idK3 = W_idk3 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Matches tabella2 entries by id against w_id, unlike the idK3 match used for the other two
    ''' lists.
    ''' </summary>
    Private Function TrovaIndice_tabella2(ByVal bk As Trasponder_Service) As Boolean
        If bk.id = w_id Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Function TrovaIndice_Provider(ByVal bk As provider_info) As Boolean
        If bk.id = w_idProvider Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Function TrovaIndice_genre(ByVal bk As genre_info) As Boolean
        If bk.id = w_idGenere Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Function TrovaIndice_country(ByVal bk As country_info) As Boolean
        If bk.id = w_idCountry Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Lets through only digits, '.' and Backspace. Every other key is swallowed by setting
    ''' Handled. Pasted text skips this filter, which is why ControllaCampi still checks the boxes.
    ''' </summary>
    Private Sub textbox_only_char(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVideoPID.KeyPress, txtTID.KeyPress, txtTXTPID.KeyPress, txtPMT.KeyPress, txtSID.KeyPress, txtNID.KeyPress, txtAudioPID.KeyPress, txtPCR.KeyPress
        Dim ValidChars As String = "0123456789."

        If (Not ValidChars.Contains(e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the flag byte from the check boxes using the same bits impostaFlag reads. For
    ''' example, HD, skip and valid give 64+8+1 = 73.
    ''' </summary>
    Public Function impostaCheck() As Byte
        Dim flag As Byte = 0
        If chkHD.Checked Then
            flag = flag Or 64
        End If
        If chkCriptato.Checked Then
            flag = flag Or 4
        End If
        If chkBloccoParentale.Checked Then
            flag = flag Or 2
        End If

        If chkSkip.Checked Then
            flag = flag Or 8
        End If

        If chkAutoPID.Checked Then
            flag = flag Or 16
        End If

        If chkDSMCC.Checked Then
            flag = flag Or 32
        End If

        If chkValid.Checked Then
            flag = flag Or 1
        End If

        If Not chkHD.Checked Then flag = flag Or 0

        Return flag
    End Function

End Class
