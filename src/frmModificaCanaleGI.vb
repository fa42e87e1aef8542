Public Class frmModificaCanaleGI

    Private Sub frmModificaCanaleGI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaCombo(cbTypeCanale, v_TipoCanali_GI)
        CaricaCombo(cbTypeVideo, v_TYPEVideo_GI)

        ' The lookup predicates read the global w_id. A GI Fly channel's id is the Program_index of
        ' its program record, so the same w_id finds both.
        w_id = CInt(Me.Tag)
        Dim riga As Trasponder_Service = tabella2(tabella2.FindIndex(AddressOf Select_Tabella2_id))
        Dim nodo As DCIDBProgramNode_V_S = tb_DCIDBProgramNode_V_S(tb_DCIDBProgramNode_V_S.FindIndex(AddressOf Select_DCIDBProgramNode_index))

        ' Read_PROGRAM gives radio type 2 and TV type 1, or 25 for a mosaic.
        cbTypeCanale.SelectedValue = IIf(riga.type = 2, 1, 0)
        txtNomeCanale.Text = riga.NomeCanale
        txtProvider.Text = riga.Provider
        txtSID.Text = String.Format("{0:x}", riga.SID).ToUpper
        chkLock.Checked = riga.lock
        chkNascondi.Checked = riga.bskip

        txtVPID.Text = String.Format("{0:x}", riga.VPID).ToUpper
        txtPCRPID.Text = String.Format("{0:x}", riga.PCRPID).ToUpper
        ' Read_PROGRAM keeps the PMT pid in SubtitlePD.
        txtPMTPID.Text = String.Format("{0:x}", riga.SubtitlePD).ToUpper
        cbTypeVideo.SelectedValue = CInt(nodo.stream_type_videos)

        ' One line per entry in the text frmInputCanaleGI reads: the pid in hex, the language, then
        ' the audio type, the subtitle composition and ancillary ids or the teletext magazine and
        ' page. The record keeps 16 ";"-separated slots per field; the count says how many are used.
        For i = 0 To nodo.audio_num - 1
            lstAudio.Items.Add(Voce(nodo.audio_pid, nodo.iso_639_audio_language_code, nodo.stream_type_audios, Nothing, i))
        Next
        For i = 0 To nodo.subtitle_num - 1
            lstSub.Items.Add(Voce(nodo.subtitle_pid, nodo.iso_639_2_sub_language_code, nodo.composition_page_id, nodo.ancillary_page_id, i))
        Next
        For i = 0 To nodo.teletext_num - 1
            lstTxt.Items.Add(Voce(nodo.teletext_pid, nodo.iso_639_2_txt_language_code, nodo.teletext_magazine_number, nodo.teletext_page_number, i))
        Next

        lblSatPos.Text = IIf(riga.satPos < 0, (riga.satPos / -10).ToString & " W", (riga.satPos / 10).ToString & " E")
        lblFrequency.Text = riga.frequency
        lbSymRate.Text = riga.SymRate
        lblPolarization.Text = v_POLARTYPE_GI(riga.Polarization)
        lblFEC.Text = v_FEC_GI(riga.FEC)
        lblModulation.Text = v_MODTYPE_GI(riga.Modulation)
        lblONID.Text = String.Format("{0:x}", riga.NID).ToUpper
        lblTSID.Text = String.Format("{0:x}", riga.TID).ToUpper
    End Sub

    Private Function Voce(ByVal pid As String, ByVal lingua As String, ByVal campo3 As String, ByVal campo4 As String, ByVal i As Integer) As String
        Voce = "0x" & String.Format("{0:X4}", CInt(Split(pid, ";")(i))) & "," & Split(lingua, ";")(i) & "," & Split(campo3, ";")(i)
        If campo4 IsNot Nothing Then Voce &= "," & Split(campo4, ";")(i)
    End Function

    ''' <summary>
    ''' Puts one value in slot i of a ";"-separated record field, keeping the other slots.
    ''' </summary>
    Private Function Sostituisci(ByVal campo As String, ByVal i As Integer, ByVal valore As String) As String
        Dim v() As String = Split(campo, ";")
        v(i) = valore
        Return Join(v, ";")
    End Function

    ''' <summary>
    ''' Opens frmInputCanaleGI on the chosen entry; the list's Tag is the kind it edits ("Audio",
    ''' "Sub" or "Txt"). Chiudi there leaves TestoMod empty and the entry as it was.
    ''' </summary>
    Private Sub lista_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAudio.DoubleClick, lstSub.DoubleClick, lstTxt.DoubleClick
        Dim lista As ListBox = sender
        If lista.SelectedIndex = -1 Then Exit Sub
        Dim f As New frmInputCanaleGI
        f.Testo = lista.SelectedItem
        f.tipoInput = lista.Tag
        f.ShowDialog()
        If f.TestoMod <> "" Then lista.Items(lista.SelectedIndex) = f.TestoMod
    End Sub

    Public Function ControllaCampi() As Boolean
        ControllaCampi = False
        If txtVPID.Text <> "" And (Not IsHex(txtVPID.Text)) Then
            My.Forms.frmMessaggio.Testo = msg009
            My.Forms.frmMessaggio.Tipo = "Display"
            My.Forms.frmMessaggio.Icona = 0
            My.Forms.frmMessaggio.ShowDialog()
            txtVPID.Focus()
        ElseIf txtPCRPID.Text <> "" And (Not IsHex(txtPCRPID.Text)) Then
            My.Forms.frmMessaggio.Testo = msg007
            My.Forms.frmMessaggio.Tipo = "Display"
            My.Forms.frmMessaggio.Icona = 0
            My.Forms.frmMessaggio.ShowDialog()
            txtPCRPID.Focus()
        ElseIf txtPMTPID.Text <> "" And (Not IsHex(txtPMTPID.Text)) Then
            My.Forms.frmMessaggio.Testo = msg006
            My.Forms.frmMessaggio.Tipo = "Display"
            My.Forms.frmMessaggio.Icona = 0
            My.Forms.frmMessaggio.ShowDialog()
            txtPMTPID.Focus()
        Else
            ControllaCampi = True
        End If
    End Function

    Public Function IsHex(ByVal value As String) As Boolean
        For i = 1 To Len(value)
            If InStr("0123456789ABCDEF", UCase(Mid(value, i, 1))) = 0 Then Return False
        Next i
        Return True
    End Function

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        If Not ControllaCampi() Then
            Exit Sub
        End If
        w_id = CInt(Me.Tag)
        Dim riga As Trasponder_Service = tabella2(tabella2.FindIndex(AddressOf Select_Tabella2_id))
        Dim nodo As DCIDBProgramNode_V_S = tb_DCIDBProgramNode_V_S(tb_DCIDBProgramNode_V_S.FindIndex(AddressOf Select_DCIDBProgramNode_index))

        ' Name, provider, type, lock and hide go to the record through AdeguaTabelle_GI when the
        ' list is saved; the pids and the entries are written into the record here.
        riga.NomeCanale = txtNomeCanale.Text
        riga.Provider = txtProvider.Text
        ' A mosaic (25) stays a mosaic when TV is kept.
        riga.type = IIf(cbTypeCanale.SelectedValue = 1, 2, IIf(riga.type = 25, 25, 1))
        riga.lock = chkLock.Checked
        riga.bskip = chkNascondi.Checked

        ' An empty box gives pid 0.
        riga.VPID = Convert.ToInt32("0" & txtVPID.Text, 16)
        riga.PCRPID = Convert.ToInt32("0" & txtPCRPID.Text, 16)
        riga.SubtitlePD = Convert.ToInt32("0" & txtPMTPID.Text, 16)
        nodo.video_pid = riga.VPID
        nodo.pcr_pid = riga.PCRPID
        nodo.pmt_pid = riga.SubtitlePD
        If cbTypeVideo.SelectedValue IsNot Nothing Then nodo.stream_type_videos = cbTypeVideo.SelectedValue

        Dim v() As String
        For i = 0 To lstAudio.Items.Count - 1
            v = Split(lstAudio.Items(i), ",")
            nodo.audio_pid = Sostituisci(nodo.audio_pid, i, Convert.ToInt32(v(0), 16).ToString)
            nodo.iso_639_audio_language_code = Sostituisci(nodo.iso_639_audio_language_code, i, v(1))
            nodo.stream_type_audios = Sostituisci(nodo.stream_type_audios, i, v(2))
        Next
        For i = 0 To lstSub.Items.Count - 1
            v = Split(lstSub.Items(i), ",")
            nodo.subtitle_pid = Sostituisci(nodo.subtitle_pid, i, Convert.ToInt32(v(0), 16).ToString)
            nodo.iso_639_2_sub_language_code = Sostituisci(nodo.iso_639_2_sub_language_code, i, v(1))
            nodo.composition_page_id = Sostituisci(nodo.composition_page_id, i, v(2))
            nodo.ancillary_page_id = Sostituisci(nodo.ancillary_page_id, i, v(3))
        Next
        For i = 0 To lstTxt.Items.Count - 1
            v = Split(lstTxt.Items(i), ",")
            nodo.teletext_pid = Sostituisci(nodo.teletext_pid, i, Convert.ToInt32(v(0), 16).ToString)
            nodo.iso_639_2_txt_language_code = Sostituisci(nodo.iso_639_2_txt_language_code, i, v(1))
            nodo.teletext_magazine_number = Sostituisci(nodo.teletext_magazine_number, i, v(2))
            nodo.teletext_page_number = Sostituisci(nodo.teletext_page_number, i, v(3))
        Next

        ' The list row keeps the first audio pid and the first two audio entries, as Read_PROGRAM
        ' sets them.
        v = Split(nodo.audio_pid, ";")
        riga.APID = v(0)
        riga.gi_Audio_pid = v(0) & ";" & v(1)
        v = Split(nodo.stream_type_audios, ";")
        riga.gi_Audio_type = v(0) & ";" & v(1)
        v = Split(nodo.iso_639_audio_language_code, ";")
        riga.gi_Audio_Lang = v(0) & ";" & v(1)

        ' Favourites are matched by channel id through w_id, which Select_tabella3_id reads.
        For Each riga3 As Preferiti In tabella3.FindAll(AddressOf Select_tabella3_id)
            riga3.NomeCanale = riga.NomeCanale
            riga3.lock = riga.lock
            riga3.bskip = riga.bskip
            riga3.ServiceType = riga.type
        Next

        ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose alone
        ' leaves them disabled.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' With no control box, the form closes only through the toolbar buttons.
        Me.ControlBox = False
        ImpostaLingua()
    End Sub

    Public Sub ImpostaLingua()
        If s_Lingua = "" Then Exit Sub
        Label1.Text = CercaTraduzione("TipoCanale", s_Lingua)
        Label2.Text = CercaTraduzione("Nome", s_Lingua)
        Label3.Text = CercaTraduzione("Provider", s_Lingua)
        Label15.Text = CercaTraduzione("Satellite", s_Lingua)
        Label18.Text = CercaTraduzione("Frequenza", s_Lingua)
        chkLock.Text = CercaTraduzione("BloccoParentale", s_Lingua)
        chkNascondi.Text = CercaTraduzione("NascondiCanale", s_Lingua)
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        lblHeader.Text = CercaTraduzione("ModificaCanale", s_Lingua)
        Module1.msg006 = CercaTraduzione("msg006", s_Lingua)
        Module1.msg007 = CercaTraduzione("msg007", s_Lingua)
        Module1.msg009 = CercaTraduzione("msg009", s_Lingua)
    End Sub

    Private Sub textbox_only_char(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVPID.KeyPress, txtPMTPID.KeyPress, txtPCRPID.KeyPress
        Dim strAllowedChar As String = "0123456789abcdefABCDEF"
        ' Pasted text does not pass through KeyPress, so ControllaCampi checks the hex again on
        ' save.
        If Not strAllowedChar.Contains(e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

End Class
