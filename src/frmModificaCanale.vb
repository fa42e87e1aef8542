''' <summary>
''' A modal editor for one channel record in tabella2, chosen by the ID stored in the form's Tag.
''' Load finds the record, shows PIDs as uppercase hex and transponder data as read-only labels, and
''' sets checkboxes from SFlags bits. On save, ControllaCampi checks the hex fields first. The
''' record then gets the new name, service type, PIDs and flag bits, and every matching tabella3
''' entry gets the same name, lock, flags and type. ImpostaLingua runs in the constructor, so the
''' translated captions and the msg004–msg009 texts are ready before Load or any validation.
''' </summary>
Public Class frmModificaCanale
    ''' <summary>
    ''' Holds the last index found in tabella2; both Load and the save handler look it up again
    ''' rather than reusing it.
    ''' </summary>
    Dim posID As Integer
    ''' <summary>
    ''' Feeds the channel-type combo from v_TipoCanali_E2, showing each item's "value" and using its
    ''' "key" as SelectedValue.
    ''' </summary>
    Private bd1 As New BindingSource
    Private Sub frmModificaCanale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Cbox del tipo di servizio
        bd1.DataSource = v_TipoCanali_E2
        ' DisplayMember and ValueMember are set before DataSource, so the binding uses them as
        ' soon as it is attached.
        cbTypeCanale.DisplayMember = "value"
        cbTypeCanale.ValueMember = "key"
        cbTypeCanale.SelectedItem = 0
        cbTypeCanale.DataSource = bd1
        '*****

        w_id = Me.Tag ' ID del canale
        ' The ID from Tag is stored in w_id before FindIndex runs, so it is set when
        ' Select_Tabella2_id is evaluated. Tag must hold an ID present in tabella2, because
        ' FindIndex returns -1 on no match and tabella2(-1) throws.
        posID = tabella2.FindIndex(AddressOf Select_Tabella2_id)
        Dim Canale As Trasponder_Service = tabella2(posID) 'Canale

        ' Service types 1, 4 and 25 select combo key 0 and type 2 selects key 1. The original type
        ' is also kept in the combo's Tag.
        cbTypeCanale.SelectedValue = trovaTypeCanale(Canale.type)
        cbTypeCanale.Tag = Canale.type
        txtNomeCanale.Text = Canale.NomeCanale
        txtProvider.Text = Canale.Provider
        ' A PID of -1 means absent and shows as an empty box; any other value shows as uppercase
        ' hex, e.g. 256 becomes "100".
        txtAC3PID.Text = IIf(Canale.AC3PID = -1, "", String.Format("{0:x}", Canale.AC3PID).ToUpper)
        txtAPID.Text = IIf(Canale.APID = -1, "", String.Format("{0:x}", Canale.APID).ToUpper)
        txtPCRPID.Text = IIf(Canale.PCRPID = -1, "", String.Format("{0:x}", Canale.PCRPID).ToUpper)
        txtSID.Text = IIf(Canale.SID = -1, "", String.Format("{0:x}", Canale.SID).ToUpper)
        txtTPID.text = IIf(Canale.TPID = -1, "", String.Format("{0:x}", Canale.TPID).ToUpper)
        txtVPID.Text = IIf(Canale.VPID = -1, "", String.Format("{0:x}", Canale.VPID).ToUpper)
        lblFEC.Text = v_FEC_E2(Canale.FEC)
        lblFlag.Text = Canale.Flag
        lblFrequency.Text = Canale.frequency
        lbSymRate.Text = Canale.SymRate
        lblInversion.Text = v_Inversion_E2(Canale.Inversion)
        lblModulation.Text = v_Modulation_E2(Canale.Modulation)
        lblNameSpaces.Text = Canale.NameSpaces
        lblONID.Text = IIf(Canale.NID = -1, "", String.Format("{0:x}", Canale.NID).ToUpper)
        lblTSID.Text = IIf(Canale.TID = -1, "", String.Format("{0:x}", Canale.TID).ToUpper)
        lblPilot.Text = v_Pilot_E2(Canale.pilot)
        lblPolarization.Text = v_Polarization_E2(Canale.Polarization)
        lblRollOff.Text = v_RollOff_E2(Canale.RollOff)
        lblSatPos.Text = displayPosSat(Canale.satPos)
        lblSystem.Text = v_System_E2(Canale.System)
        chkLock.Checked = Canale.lock
        chkHD.Checked = IIf(Canale.type = 25, True, False)
        ' The extra system panel is shown only when System equals 1.
        If Canale.System = 1 Then
            pnlSystem.Visible = True
        Else
            pnlSystem.Visible = False
        End If


        ' The boxes start unchecked, so only set bits need handling. Bit 1 maps to chkNoDVB, bit 2
        ' to chkNascondi and bit 4 to chkNoPMT; for example, SFlags 5 checks chkNoDVB and
        ' chkNoPMT.
        If Canale.SFlags <> 0 Then
            If (Canale.SFlags And 1) = 1 Then chkNoDVB.Checked = True
            If (Canale.SFlags And 2) = 2 Then chkNascondi.Checked = True
            If (Canale.SFlags And 4) = 4 Then chkNoPMT.Checked = True
        End If

    End Sub
    ''' <summary>
    ''' Checks the PID boxes in a fixed order (VPID, APID, PCRPID, TPID, AC3PID, SID) and stops at
    ''' the first bad one. It shows that field's translated message in a modal frmMessaggio and
    ''' moves focus. Empty boxes are valid because empty means -1.
    ''' </summary>
    Public Function ControllaCampi() As Boolean
        ' Ess controlla se i campi sono riempiti in modo corretto
        ControllaCampi = False

        If Not txtVPID.Text = "" And IsHex(txtVPID.Text) = False Then
            With frmMessaggio
                .Testo = msg009
                .Tipo = "Display"
                .Icona = 0
                .ShowDialog()
            End With
            txtVPID.Focus()
        ElseIf Not txtAPID.Text = "" And IsHex(txtAPID.Text) = False Then
            With frmMessaggio
                .Testo = msg008
                .Tipo = "Display"
                .Icona = 0
                .ShowDialog()
            End With
            txtAPID.Focus()
        ElseIf Not txtPCRPID.Text = "" And IsHex(txtPCRPID.Text) = False Then
            With frmMessaggio
                .Testo = msg007
                .Tipo = "Display"
                .Icona = 0
                .ShowDialog()
            End With
            txtPCRPID.Focus()
        ElseIf Not txtTPID.Text = "" And IsHex(txtTPID.Text) = False Then
            With frmMessaggio
                .Testo = msg006
                .Tipo = "Display"
                .Icona = 0
                .ShowDialog()
            End With
            txtTPID.Focus()
        ElseIf Not txtAC3PID.Text = "" And IsHex(txtAC3PID.Text) = False Then
            With frmMessaggio
                .Testo = msg005
                .Tipo = "Display"
                .Icona = 0
                .ShowDialog()
            End With
            txtAC3PID.Focus()
        ElseIf Not txtSID.Text = "" And IsHex(txtSID.Text) = False Then
            With frmMessaggio
                .Testo = msg004
                .Tipo = "Display"
                .Icona = 0
                .ShowDialog()
            End With
            txtAC3PID.Focus()
        Else
            ControllaCampi = True
        End If
    End Function

    ''' <summary>
    ''' Accepts only strings made wholly of 0-9 and A-F in either case; "1fF" passes and an empty
    ''' string fails. Callers rule out empty text before calling.
    ''' </summary>
    Public Function IsHex(ByVal value As String) As Boolean
        ' Controlla se il valore passato è un numero esadecimale
        Dim i As Integer
        IsHex = False
        If Len(value) = 0 Then Exit Function
        For i = 1 To Len(value)
            If InStr("0123456789ABCDEF", UCase(Mid(value, i, 1))) = 0 Then Exit Function
        Next i
        IsHex = True
    End Function
    ''' <summary>
    ''' 8888 and 7777 are special positions; any other value is in tenths of a degree. Negative
    ''' values are West and the rest East: -50 gives "5 W" and 192 gives "19.2 E", with the decimal
    ''' separator taken from the current culture.
    ''' </summary>
    Function displayPosSat(ByVal pos As Integer) As String
        If pos = 8888 Then Return "Terrestre"
        If pos = 7777 Then Return "Cable"
        If pos < 0 Then Return (pos / -10).ToString & " W"
        Return (pos / 10).ToString & " E"
    End Function

    ''' <summary>
    ''' Every type other than 1, 2, 4 or 25 maps to key 2.
    ''' </summary>
    Public Function trovaTypeCanale(ByVal pos As Integer) As Integer
        If pos = 1 Or pos = 4 Or pos = 25 Then Return 0
        If pos = 2 Then Return 1
        Return 2
    End Function

    ''' <summary>
    ''' Validation runs first, so the hex parses below only see empty or valid hex text.
    ''' </summary>
    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        ' Salva le modifiche apportate al canale
        If ControllaCampi() = False Then Exit Sub

        'ID del canale selezionato
        w_id = Me.Tag
        posID = tabella2.FindIndex(AddressOf Select_Tabella2_id)

        Dim Canale As Trasponder_Service = tabella2(posID) 'Canale Tabella 2

        Canale.NomeCanale = txtNomeCanale.Text
        ' Key 0 becomes 25 when HD is checked, otherwise 1. Key 1 becomes 2, and any other key
        ' becomes 0.
        If cbTypeCanale.SelectedValue = 0 Then
            If chkHD.Checked = True Then
                Canale.type = 25
            Else
                Canale.type = 1
            End If
        ElseIf cbTypeCanale.SelectedValue = 1 Then
            Canale.type = 2
        Else
            Canale.type = 0
        End If
        Canale.Provider = txtProvider.Text
        ' Empty text stores -1. Otherwise the text is parsed as invariant-culture hex, so "1FF"
        ' stores 511.
        If txtVPID.Text = "" Then : Canale.VPID = -1 : Else : Integer.TryParse(txtVPID.Text, Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, Canale.VPID) : End If
        If txtAPID.Text = "" Then : Canale.APID = -1 : Else : Integer.TryParse(txtAPID.Text, Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, Canale.APID) : End If
        If txtPCRPID.Text = "" Then : Canale.PCRPID = -1 : Else : Integer.TryParse(txtPCRPID.Text, Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, Canale.PCRPID) : End If
        If txtTPID.Text = "" Then : Canale.TPID = -1 : Else : Integer.TryParse(txtTPID.Text, Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, Canale.TPID) : End If
        If txtAC3PID.Text = "" Then : Canale.AC3PID = -1 : Else : Integer.TryParse(txtAC3PID.Text, Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, Canale.AC3PID) : End If

        Canale.lock = chkLock.Checked
        ' Each checkbox sets or clears only its own bit with Or or And Not, so other SFlags bits
        ' are kept. For example, 7 with "hide" unchecked becomes 5. The matching boolean field is
        ' updated alongside each bit.
        If chkNascondi.Checked = True Then
            Canale.bskip = True
            Canale.SFlags = Canale.SFlags Or 2
        Else
            Canale.bskip = False
            Canale.SFlags = Canale.SFlags And Not 2
        End If

        Canale.bNoPMT = chkNoPMT.Checked
        If chkNoPMT.Checked = True Then
            Canale.SFlags = Canale.SFlags Or 4
        Else
            Canale.SFlags = Canale.SFlags And Not 4
        End If

        Canale.bNoSDT = chkNoDVB.Checked
        If chkNoDVB.Checked = True Then
            Canale.SFlags = Canale.SFlags Or 1
        Else
            Canale.SFlags = Canale.SFlags And Not 1
        End If

        ' Aggiorna il canale sulla Tabella3
        Dim canale3 As Preferiti
        ' Select_tabella3_id picks the tabella3 entries of this channel. Each one gets the same
        ' name, lock, and bit changes on its Flag field.
        Dim lista3 As List(Of Preferiti) = tabella3.FindAll(AddressOf Select_tabella3_id)
        For Each canale3 In lista3
            canale3.NomeCanale = txtNomeCanale.Text
            canale3.lock = chkLock.Checked
            If chkNascondi.Checked = True Then
                canale3.bskip = True
                canale3.Flag = canale3.Flag Or 2
            Else
                canale3.bskip = False
                canale3.Flag = canale3.Flag And Not 2
            End If
            If chkNoPMT.Checked = True Then
                canale3.Flag = canale3.Flag Or 4
            Else
                canale3.Flag = canale3.Flag And Not 4
            End If
            If chkNoDVB.Checked = True Then
                canale3.Flag = canale3.Flag Or 1
            Else
                canale3.Flag = canale3.Flag And Not 1
            End If
            ' Uses the same type mapping as tabella2, except that a key other than 0 or 1 gives 1
            ' here instead of 0.
            canale3.ServiceType = IIf(cbTypeCanale.SelectedValue = 0 And chkHD.Checked = True, 25, IIf(cbTypeCanale.SelectedValue = 1, 2, 1))
        Next
        ' Closing then disposing means this form instance can't be shown again; callers must
        ' create a new one.
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Checking HD forces the combo to key 0, the only key where HD affects the saved type.
    ''' Unchecking leaves the combo as it is.
    ''' </summary>
    Private Sub chkHD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHD.CheckedChanged
        If chkHD.Checked = True Then
            cbTypeCanale.SelectedValue = trovaTypeCanale(25)
        End If

    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Removes the title-bar control box, so closing normally goes through the Salva or Chiudi
        ' buttons.
        Me.ControlBox = False
        ImpostaLingua() 'Imposta la lingua
    End Sub
    Public Sub ImpostaLingua()
        ' With no language set, the designer captions and the existing message texts stay in use.
        If s_Lingua = "" Then Exit Sub
        Label1.Text = CercaTraduzione("TipoCanale", s_Lingua)
        Label3.Text = CercaTraduzione("Nome", s_Lingua)
        Label6.Text = CercaTraduzione("Frequenza", s_Lingua)
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        lblHeader.Text = CercaTraduzione("ModificaCanale", s_Lingua)
        msg004 = CercaTraduzione("msg004", s_Lingua)
        msg005 = CercaTraduzione("msg005", s_Lingua)
        msg006 = CercaTraduzione("msg006", s_Lingua)
        msg007 = CercaTraduzione("msg007", s_Lingua)
        msg008 = CercaTraduzione("msg008", s_Lingua)
        msg009 = CercaTraduzione("msg009", s_Lingua)
    End Sub

    ''' <summary>
    ''' Discards any keystroke that is not a hex digit or Backspace. Pasted text skips KeyPress, so
    ''' ControllaCampi still has to validate.
    ''' </summary>
    Private Sub textbox_only_char(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVPID.KeyPress, txtTPID.KeyPress, txtPCRPID.KeyPress, txtAPID.KeyPress, txtAC3PID.KeyPress
        Dim valori_giusti As String = "0123456789abcdefABCDEF"
        If valori_giusti.Contains(e.KeyChar) = False AndAlso e.KeyChar <> Microsoft.VisualBasic.vbBack Then e.Handled = True
    End Sub

End Class
