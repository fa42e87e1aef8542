''' <summary>
''' A dialog that edits one comma-separated stream entry of an audio, subtitle or teletext kind.
''' Before the form loads, the caller sets the entry in Testo and the kind in tipoInput. Load splits
''' the entry by commas, shows the panel for that kind and fills its fields. Save rebuilds the entry
''' into TestoMod, and close clears Tag.
''' </summary>
Public Class frmInputCanaleGI
    ''' <summary>
    ''' An empty value makes Load return before any panel or field is set.
    ''' </summary>
    Public Testo As String
    Public tipoInput As String
    Public TestoMod As String
    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        If tipoInput = "Audio" Then
            ' The PID is padded and cut to its last four characters. For example, "1a" becomes
            ' "0x001A" and "12345" becomes "0x2345". The audio type is written as the combo index.
            TestoMod = "0x" & Strings.Right("0000" & txtPidAudio.Text.ToUpper, 4) & "," & cbLangAudio.Text & "," & cbTypeAudio.SelectedIndex.ToString
        End If
        If tipoInput = "Sub" Then
            ' The leading "0" lets an empty box convert to 0 and turns "07" into 7.
            TestoMod = "0x" & Strings.Right("0000" & txtSubPid.Text.ToUpper, 4) & "," & cbLangSub.Text & "," & CInt("0" & txtCompSub.Text).ToString & "," & CInt("0" & txtAncID.Text).ToString
        End If
        If tipoInput = "Txt" Then
            TestoMod = "0x" & Strings.Right("0000" & txtTxtPid.Text.ToUpper, 4) & "," & cbLangTxt.Text & "," & CInt("0" & txtMagazineTxt.Text).ToString & "," & CInt("0" & txtPageTxt.Text).ToString
        End If
        ' TestoMod is left unchanged when tipoInput is none of the three kinds.
        ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose alone
        ' leaves them disabled.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        ' TestoMod is not touched here, so only Tag tells a cancel from a save.
        Me.Tag = Nothing
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Testo = "" Then
            Exit Sub
        End If
        ' Parts are read by position: PID, language, then kind-specific values. An entry with too
        ' few parts makes the indexing below fail.
        Dim str() As String = Split(Testo, ",")
        If tipoInput = "Audio" Then
            Panel2.Visible = True
            Panel3.Visible = False
            Panel4.Visible = False
            txtPidAudio.Text = Replace(str(0), "0x", "")
            ' str(2) is compared as a number. For example, "20" selects index 0, while "5" selects
            ' index 5.
            cbTypeAudio.SelectedIndex = IIf(str(2) > 17, 0, str(2))
            cbLangAudio.Text = str(1).ToUpper
            BorderContainer1.BorderDetails.HeaderDetails.Text = "Audio"
        End If
        If tipoInput = "Sub" Then
            Panel2.Visible = False
            Panel3.Visible = True
            Panel4.Visible = False
            txtSubPid.Text = Replace(str(0), "0x", "")
            txtCompSub.Text = str(2)
            txtAncID.Text = str(3)
            cbLangSub.Text = str(1).ToUpper
            BorderContainer1.BorderDetails.HeaderDetails.Text = "Subtitle"
        End If
        If tipoInput = "Txt" Then
            Panel2.Visible = False
            Panel3.Visible = False
            Panel4.Visible = True
            txtTxtPid.Text = Replace(str(0), "0x", "")
            txtMagazineTxt.Text = str(2)
            txtPageTxt.Text = str(3)
            cbLangTxt.Text = str(1).ToUpper
            BorderContainer1.BorderDetails.HeaderDetails.Text = "Teletext"
        End If

    End Sub

    Public Sub New()
        InitializeComponent()
        ControlBox = False
        ImpostaLingua()
        ' CaricaCombo gives each combo its own BindingSource, because combos sharing one would share
        ' the current position and change selection together.
        CaricaCombo(cbLangAudio, v_Language_GI)
        CaricaCombo(cbLangSub, v_Language_GI)
        CaricaCombo(cbTypeAudio, v_TYPEAudio_GI)
        CaricaCombo(cbLangTxt, v_Language_GI)
    End Sub

    Public Sub ImpostaLingua()
        ' With no language set, the buttons keep their designer captions.
        If s_Lingua = "" Then Exit Sub
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)

        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)

    End Sub

    Private Sub textbox_only_char(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubPid.KeyPress, txtPidAudio.KeyPress, txtTxtPid.KeyPress
        Dim strnum As String = "0123456789abcdefABCDEF"
        ' Hex digits of either case and backspace pass, and save uppercases them. Pasted text
        ' skips this check.
        If (Not strnum.Contains(e.KeyChar)) AndAlso e.KeyChar <> ChrW(Keys.Back) Then 'Only digit
            e.Handled = True
        End If
    End Sub

    Private Sub textbox_only_Numeric(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAncID.KeyPress, txtCompSub.KeyPress, txtMagazineTxt.KeyPress, txtPageTxt.KeyPress
        Dim strnum As String = "0123456789"
        ' Only decimal digits and backspace pass, so CInt on save sees digits alone unless text
        ' was pasted.
        If (Not strnum.Contains(e.KeyChar)) AndAlso e.KeyChar <> ChrW(Keys.Back) Then 'Only digit
            e.Handled = True
        End If
    End Sub

End Class
