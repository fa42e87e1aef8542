Public Class frmModificaCanaleSP


    Private bd1 As New BindingSource()

    Private Sub frmModificaCanale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        bd1.DataSource = v_TipoCanali_SP
        cbTypeCanale.DisplayMember = "value"
        cbTypeCanale.ValueMember = "key"
        cbTypeCanale.SelectedItem = 0
        cbTypeCanale.DataSource = bd1

        ' The lookup predicates read the global w_service_key and w_id, so these must be set
        ' before each FindIndex. If nothing matches, the index is -1 and indexing the list throws.
        w_service_key = CInt(Me.Tag)
        Dim index = tb_spService.FindIndex(AddressOf Select_spService_service_key)
        Dim service = tb_spService(index)

        w_id = CInt(Me.Tag)
        index = tabella2.FindIndex(AddressOf Select_Tabella2_id)
        Dim riga As Trasponder_Service = tabella2(index)


        ' This must follow the DataSource assignment, or the value has no item to select.
        cbTypeCanale.SelectedValue = trovaTypeCanale(riga.type)
        cbTypeCanale.Tag = riga.type

        txtNomeCanale.Text = riga.NomeCanale
        txtProvider.Text = riga.Provider
        ' -1 means the identifier is absent and shows as an empty box. On save, an empty box is
        ' written back as -1.
        txtAPID.Text = IIf(riga.APID = -1, "", String.Format("{0:x}", riga.APID).ToUpper)
        txtPCRPID.Text = IIf(riga.PCRPID = -1, "", String.Format("{0:x}", riga.PCRPID).ToUpper)
        ' txtSID is read-only and is not written back on save.
        txtSID.Text = IIf(riga.SID = -1, "", String.Format("{0:x}", riga.SID).ToUpper)
        txtPMTPID.Text = IIf(riga.TPID = -1, "", String.Format("{0:x}", riga.TPID).ToUpper)
        txtVPID.Text = IIf(riga.VPID = -1, "", String.Format("{0:x}", riga.VPID).ToUpper)

        lblFEC.Text = v_FEC_SP(riga.FEC)
        lblFrequency.Text = riga.frequency
        lbSymRate.Text = riga.SymRate
        lblModulation.Text = v_MODULATION_SP(riga.Modulation) 'DVB-S or DVB-S2
        lblONID.Text = IIf(riga.NID = -1, "", String.Format("{0:x}", riga.NID).ToUpper)
        lblTSID.Text = IIf(riga.TID = -1, "", String.Format("{0:x}", riga.TID).ToUpper)
        lblPolarization.Text = riga.Polarization
        lblSatPos.Text = displayPosSat(riga.satPos)


        chkLock.Checked = riga.lock

        ' Type 25 is the HD form of TV. trovaTypeCanale treats 1, 4 and 25 as TV.
        chkHD.Checked = IIf(riga.type = 25, True, False)
        If (riga.SFlags <> 0) Then
            ' Bit value 2 of SFlags is the hide flag. It mirrors bskip on save.
            If (riga.SFlags And 2) = 2 Then
                chkNascondi.Checked = True
            End If
        End If

    End Sub


    Public Function ControllaCampi() As Boolean
        ControllaCampi = False
        If txtVPID.Text <> "" And (Not IsHex(txtVPID.Text)) Then
            My.Forms.frmMessaggio.Testo = msg009
            My.Forms.frmMessaggio.Tipo = "Display"
            My.Forms.frmMessaggio.Icona = 0
            My.Forms.frmMessaggio.ShowDialog()
            txtVPID.Focus()
        ElseIf txtAPID.Text <> "" And (Not IsHex(txtAPID.Text)) Then
            My.Forms.frmMessaggio.Testo = msg008
            My.Forms.frmMessaggio.Tipo = "Display"
            My.Forms.frmMessaggio.Icona = 0
            My.Forms.frmMessaggio.ShowDialog()
            txtAPID.Focus()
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
        ElseIf txtSID.Text <> "" And (Not IsHex(txtSID.Text)) Then
            My.Forms.frmMessaggio.Testo = msg004
            My.Forms.frmMessaggio.Tipo = "Display"
            My.Forms.frmMessaggio.Icona = 0
            My.Forms.frmMessaggio.ShowDialog()
            txtSID.Focus()
        Else
            ControllaCampi = True
        End If

    End Function

    Public Function IsHex(ByVal value As String) As Boolean
        Dim i As Int32
        Dim b As Boolean = False
        ' An empty string fails the test and returns False. Exit Function also returns False,
        ' because b is still unset.
        If Len(value) Then
            For i = 1 To Len(value)
                If InStr("0123456789ABCDEF", UCase(Mid(value, i, 1))) = 0 Then
                    Exit Function
                End If
            Next i
            b = True
        End If
        Return b
    End Function

    Public Function displayPosSat(ByVal pos As Integer) As String

        If pos = 8888 Then
            Return "Terrestre"
        ElseIf pos = 7777 Then
            Return "Cable"
        ElseIf pos < 0 Then
            ' Positions are in tenths of a degree. For example, -50 gives "5 W" and 192 gives
            ' "19.2 E". 8888 and 7777 are handled above.
            Return (pos / -10).ToString + " W"
        Else
            Return (pos / 10).ToString + " E"
        End If
    End Function


    ''' <summary>
    ''' The returned 0, 1 or 2 must match the keys in v_TipoCanali_SP, because it is used as the
    ''' combobox SelectedValue.
    ''' </summary>
    Public Function trovaTypeCanale(ByVal pos As Integer) As Integer
        If pos = 1 Or pos = 4 Or pos = 25 Then
            Return 0 'TV
        ElseIf pos = 2 Then
            Return 1 'Radio
        Else
            Return 2 'cBlackList
        End If
    End Function

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        Dim index As Integer
        If Not ControllaCampi() Then
            Exit Sub
        End If
        w_service_key = CInt(Me.Tag)
        index = tb_spService.FindIndex(AddressOf Select_spService_service_key)
        Dim service = tb_spService(index)

        w_id = CInt(Me.Tag)
        index = tabella2.FindIndex(AddressOf Select_Tabella2_id)
        Dim riga = tabella2.Item(index)

        riga.NomeCanale = txtNomeCanale.Text

        ' Saving turns TV into 1 or 25, so a channel loaded with type 4 is saved as 1 unless HD is
        ' checked.
        If cbTypeCanale.SelectedValue = 0 Then
            If chkHD.Checked Then
                riga.type = 25
            Else
                riga.type = 1
            End If
        ElseIf cbTypeCanale.SelectedValue = 1 Then
            riga.type = 2
        Else
            riga.type = 0
        End If

        riga.Provider = txtProvider.Text

        If txtVPID.Text = "" Then
            riga.VPID = -1
        Else
            ' TryParse sets the field to 0 when it fails. ControllaCampi already allows only hex
            ' digits, so a failure here comes from overflow, such as a value longer than eight
            ' digits.
            Int32.TryParse(txtVPID.Text, System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, riga.VPID)
        End If

        If txtAPID.Text = "" Then
            riga.APID = -1
        Else
            Int32.TryParse(txtAPID.Text, System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, riga.APID)
        End If

        If txtPCRPID.Text = "" Then
            riga.PCRPID = -1
        Else
            Int32.TryParse(txtPCRPID.Text, System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, riga.PCRPID)
        End If

        If txtPMTPID.Text = "" Then
            riga.TPID = -1
        Else
            Int32.TryParse(txtPMTPID.Text, System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, riga.TPID)
        End If

        riga.lock = chkLock.Checked
        If chkNascondi.Checked Then
            riga.bskip = True
            riga.SFlags = riga.SFlags Or 2
        Else
            riga.bskip = False
            ' Clears the hide bit (value 2) and keeps the other low-byte bits. For example, 7
            ' becomes 5.
            riga.SFlags = riga.SFlags And &HFD

        End If
        ' Favourites are matched by channel id through w_id, which Select_tabella3_id reads.
        w_id = CInt(tabella2(index).id)
        Dim risultato As List(Of Preferiti) = tabella3.FindAll(AddressOf Select_tabella3_id)
        For Each riga3 As Preferiti In risultato
            riga3.NomeCanale = txtNomeCanale.Text

            riga3.lock = chkLock.Checked
            If chkNascondi.Checked Then
                riga3.bskip = True
                riga3.Flag = riga3.Flag Or 2
            Else
                riga3.bskip = False
                riga3.Flag = riga3.Flag And &HFD

            End If
            ' The favourites entry gets 25 for TV with HD, 2 for radio and 1 otherwise. This
            ' follows the same combobox and HD state as the channel type set above.
            riga3.ServiceType = IIf((cbTypeCanale.SelectedValue = 0 And chkHD.Checked), 25, IIf(cbTypeCanale.SelectedValue = 1, 2, 1))
        Next

        Me.Dispose()
    End Sub

    Private Sub chkHD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHD.CheckedChanged
        If chkHD.Checked Then
            ' Checking HD forces the TV type. Unchecking it leaves the type as it is.
            cbTypeCanale.SelectedValue = trovaTypeCanale(25)
        End If
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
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
        Label3.Text = CercaTraduzione("Nome", s_Lingua)
        Label6.Text = CercaTraduzione("Frequenza", s_Lingua)
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        lblHeader.Text = CercaTraduzione("ModificaCanale", s_Lingua)
        Module1.msg004 = CercaTraduzione("msg004", s_Lingua)
        Module1.msg005 = CercaTraduzione("msg005", s_Lingua)
        Module1.msg006 = CercaTraduzione("msg006", s_Lingua)
        Module1.msg007 = CercaTraduzione("msg007", s_Lingua)
        Module1.msg008 = CercaTraduzione("msg008", s_Lingua)
        Module1.msg009 = CercaTraduzione("msg009", s_Lingua)
    End Sub

    Private Sub textbox_only_char(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVPID.KeyPress, txtPMTPID.KeyPress, txtPCRPID.KeyPress, txtAPID.KeyPress

        Dim strAllowedChar As String = "0123456789abcdefABCDEF"

        ' Pasted text does not pass through KeyPress, so ControllaCampi checks the hex again on
        ' save.
        If Not strAllowedChar.Contains(e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

End Class
