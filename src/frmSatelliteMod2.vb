''' <summary>
''' Edits one satellite transponder row. On load it binds seven combo boxes to key/value lists,
''' locates the row in tabella1 whose id matches b_riga, and copies b_riga's fields into the
''' controls. The pilot and roll-off controls are shown only while the system key is 1. Both the
''' load code and the system combo's change handler apply that rule. Saving writes the control
''' values back into tabella1 at the remembered position. When the system key is not 1, it stores -1
''' for pilot and roll-off.
''' </summary>
Public Class frmSatelliteMod2

    Dim pos As Integer = 0
    Private Sub frmSatelliteMod2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each combo gets its own BindingSource, so the combos keep independent current positions
        ' even if two were bound to the same list.
        Dim bs_Fec As New BindingSource
        Dim bs_Inversion As New BindingSource
        Dim bs_Modulation As New BindingSource
        Dim bs_Pilot As New BindingSource
        Dim bs_Polarization As New BindingSource
        Dim bs_RollOff As New BindingSource
        Dim bs_System As New BindingSource

        bs_Fec.DataSource = v_FEC_E2
        cbFec.DisplayMember = "value"
        cbFec.ValueMember = "key"
        cbFec.SelectedItem = 0
        ' The combo shows each item's "value" text, while SelectedValue reads and writes its
        ' "key". The save handler stores those keys.
        cbFec.DataSource = bs_Fec

        bs_Inversion.DataSource = v_Inversion_E2
        cbInversion.DisplayMember = "value"
        cbInversion.ValueMember = "key"
        cbInversion.SelectedItem = 0
        cbInversion.DataSource = bs_Inversion

        bs_Modulation.DataSource = v_Modulation_E2
        cbModulation.DisplayMember = "value"
        cbModulation.ValueMember = "key"
        cbModulation.SelectedItem = 0
        cbModulation.DataSource = bs_Modulation

        bs_Pilot.DataSource = v_Pilot_E2
        cbPilot.DisplayMember = "value"
        cbPilot.ValueMember = "key"
        cbPilot.SelectedItem = 0
        cbPilot.DataSource = bs_Pilot

        bs_Polarization.DataSource = v_Polarization_E2
        cbPolar.DisplayMember = "value"
        cbPolar.ValueMember = "key"
        cbPolar.SelectedItem = 0
        cbPolar.DataSource = bs_Polarization

        bs_RollOff.DataSource = v_RollOff_E2
        cbRollOff.DisplayMember = "value"
        cbRollOff.ValueMember = "key"
        cbRollOff.SelectedItem = 0
        cbRollOff.DataSource = bs_RollOff

        bs_System.DataSource = v_System_E2
        cbSystem.DisplayMember = "value"
        cbSystem.ValueMember = "key"
        cbSystem.SelectedItem = 0
        cbSystem.DataSource = bs_System

        With b_riga
            ' pos is kept so the save writes back to the tabella1 row with this id.
            pos = tabella1.FindIndex(Function(x) x.id = .id)

            ' Each FindIndex result is used as the key to select, so the lookup must give back a
            ' key that exists in the matching list.
            txtfrequenza.Text = .frequency

            cbPolar.SelectedValue = CInt(FindIndex(v_Polarization_E2, .v_polarization))
            txtSystemRate.Text = .symbol_rate
            cbFec.SelectedValue = CInt(FindIndex(v_FEC_E2, .v_fec_inner))
            cbInversion.SelectedValue = CInt(FindIndex(v_Inversion_E2, .v_inversion))
            cbModulation.SelectedValue = CInt(FindIndex(v_Modulation_E2, .v_modulation))
            ' System is selected before pilot and roll-off. Setting it raises
            ' cbSystem_SelectedIndexChanged, which clears their text, so the values set further
            ' down are not wiped afterwards.
            cbSystem.SelectedValue = CInt(FindIndex(v_System_E2, .v_system))
            ' Key 1 is the only system value that has pilot and roll-off fields. The same test
            ' appears in the change handler and in the save.
            If FindIndex(v_System_E2, .v_system) = 1 Then
                cbPilot.Visible = True
                cbRollOff.Visible = True
                Label8.Visible = True
                Label9.Visible = True
                cbPilot.SelectedValue = CInt(FindIndex(v_Pilot_E2, .v_pilot))
                cbRollOff.SelectedValue = CInt(FindIndex(v_RollOff_E2, .v_rolloff))
            Else
                cbPilot.Visible = False
                cbRollOff.Visible = False
                Label8.Visible = False
                Label9.Visible = False
            End If
        End With
    End Sub

    Private Sub cbSystem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystem.SelectedIndexChanged
        ' The user changing the system switches the extra fields on or off straight away. Turning
        ' them on also clears their displayed text.
        If cbSystem.SelectedValue = 1 Then
            cbPilot.Visible = True
            cbRollOff.Visible = True
            Label8.Visible = True
            Label9.Visible = True
            cbPilot.SelectedText = ""
            cbRollOff.SelectedText = ""
        Else
            cbPilot.Visible = False
            cbRollOff.Visible = False
            Label8.Visible = False
            Label9.Visible = False
        End If
    End Sub

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        ' Writes straight into the shared list entry at pos. If no row matched b_riga's id,
        ' List.FindIndex left pos at -1, and this indexing throws.
        tabella1(pos).frequency = txtfrequenza.Text
        tabella1(pos).polarization = cbPolar.SelectedValue
        tabella1(pos).symbol_rate = txtSystemRate.Text
        tabella1(pos).fec_inner = cbFec.SelectedValue
        tabella1(pos).inversion = cbInversion.SelectedValue
        tabella1(pos).modulation = cbModulation.SelectedValue
        tabella1(pos).system = cbSystem.SelectedValue
        If cbSystem.SelectedValue = 1 Then
            tabella1(pos).pilot = cbPilot.SelectedValue
            tabella1(pos).rolloff = cbRollOff.SelectedValue

        Else
            ' -1 is stored for systems other than key 1, so no stale pilot or roll-off key stays
            ' on the row.
            tabella1(pos).pilot = -1
            tabella1(pos).rolloff = -1
        End If
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Public Sub New()
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' With no title-bar buttons, btChiudi is the form's own way to close.
        Me.ControlBox = False
        ImpostaLingua()
    End Sub

    Public Sub ImpostaLingua()
        ' An empty language setting keeps the designer captions untranslated.
        If s_Lingua = "" Then
            Exit Sub
        End If
        Label1.Text = CercaTraduzione("Frequenza", s_Lingua)
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        BorderContainer1.BorderDetails.HeaderDetails.Text = CercaTraduzione("Trasponder", s_Lingua)
    End Sub


End Class
