''' <summary>
''' Lists the satellites from tb_gi_SateInfo, shows the transponders and antenna entry of the
''' selected one, and writes edited LNB and switch settings back into that entry of
''' tb_gi_AntennaConfig. The constructor applies the language texts. Load then fills the combo boxes
''' and sets the column getters, which turn stored codes into text through the v_..._GI lookups. It
''' binds the list last and selects its first row, so the selection handler can load that row's
''' antenna settings into the already filled combos. Save changes only the shared antenna object and
''' redraws the list.
''' </summary>
Public Class frmSatelliteGI

    Private Sub frmSatelliteGI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The combos are filled before the first row is selected at the end of Load, because the
        ' selection handler sets their SelectedValue.
        CaricaCombo(cbTipoLNB, v_TYPELNB_GI)
        CaricaCombo(cbK22, v_SWITCH22KTYPE_GI)
        CaricaCombo(cbPower, v_LNBPOWERTYPE_GI)
        CaricaCombo(cbToneburst, v_TONEBURSTTYPE_GI)
        CaricaCombo(cbDiseqc10, v_DISEQC10TYPE_GI)
        CaricaCombo(cbDiseqc11, v_DISEQC11TYPE_GI)
        CaricaCombo(cbMotor, v_MOTOR_GI)

        ' SATEINFO longitudes run from 0 to 3599 tenths; above 1800 they are west, so 3550 is 5 W.
        OlvColumn2.AspectGetter = Function(riga) IIf(riga.Longitude > 1800, ((3600 - riga.Longitude) / 10).ToString & " W", (riga.Longitude / 10).ToString & " E")
        OlvColumn3.AspectGetter = Function(riga) v_TipoBand_GI(riga.Band)
        ' A satellite with no antenna entry gets an empty cell rather than a lookup on Nothing.
        OlvColumn4.AspectGetter = Function(riga) If(Antenna(riga) Is Nothing, "", v_TYPELNB_GI(Antenna(riga).LNBType))
        ' Shows the two LNB oscillator values side by side, for example low 9750 and high 10600 as
        ' "9750/10600".
        OlvColumn5.AspectGetter = Function(riga) If(Antenna(riga) Is Nothing, "", Antenna(riga).LowFrequency.ToString & "/" & Antenna(riga).HighFrequency.ToString)
        OlvColumn7.AspectGetter = Function(riga) v_POLARTYPE_GI(riga.polarization)
        OlvColumn9.AspectGetter = Function(riga) v_FEC_GI(riga.fec)
        OlvColumn10.AspectGetter = Function(riga) v_DCITUNER_GI(riga.system_mode)

        ' The count covers every satellite, since the upper list is not filtered.
        lblInfoSatellite.Text = msg002 & " : " & tb_gi_SateInfo.Count.ToString
        FastObjectListView1.SetObjects(tb_gi_SateInfo)
        FastObjectListView1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The antenna entry of a satellite is the one whose SatelliteOrder is the satellite's Order,
    ''' as Conversione_GI builds them.
    ''' </summary>
    Private Function Antenna(ByVal sat As gi_SateInfo) As gi_AntennaConfig
        ' Gives Nothing when no entry matches, and the first match when several entries share the
        ' same SatelliteOrder.
        Return tb_gi_AntennaConfig.Find(Function(a) a.SatelliteOrder = sat.Order)
    End Function

    Private Sub FastObjectListView1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastObjectListView1.SelectionChanged
        Dim sat As gi_SateInfo = FastObjectListView1.SelectedObject
        ' The event can arrive while no row is selected, for example between deselecting one row
        ' and selecting another.
        If sat Is Nothing Then Exit Sub

        Dim ant = Antenna(sat)
        ' Without an antenna entry the editor is disabled but keeps the previous satellite's
        ' values; btSalva also does nothing in that case.
        GroupBox1.Enabled = ant IsNot Nothing
        If ant IsNot Nothing Then
            cbTipoLNB.SelectedValue = ant.LNBType
            txtLowFreq.Text = ant.LowFrequency.ToString
            txtHighFreq.Text = ant.HighFrequency.ToString
            cbK22.SelectedValue = ant.K22Status
            cbPower.SelectedValue = ant.LNBPowerStatus
            cbToneburst.SelectedValue = ant.ToneburstStatus
            cbDiseqc10.SelectedValue = ant.DiSEqC10Status
            cbDiseqc11.SelectedValue = ant.DiSEqC11Status
            cbMotor.SelectedValue = ant.MotorStatus
        End If

        ' Write_Trasponder picks a satellite's transponders by SateInfo_index in the same way.
        Dim Items = From tp In tb_gi_Trasponder Where tp.SateInfo_index = sat.SateInfo_index
        ' Items is a deferred query: Count runs it here, and SetObjects runs it again to build the
        ' rows.
        lblInfoTrasponder.Text = msg003 & " : " & Items.Count.ToString
        FastObjectListView2.SetObjects(Items)
    End Sub

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        Dim sat As gi_SateInfo = FastObjectListView1.SelectedObject
        If sat Is Nothing Then Exit Sub
        Dim ant = Antenna(sat)
        ' Only satellites that have an antenna entry can be saved, because the settings are stored
        ' in that entry and not in gi_SateInfo.
        If ant Is Nothing Then Exit Sub

        ant.LNBType = ValoreCombo(cbTipoLNB, ant.LNBType)
        ' An empty box fails the parse and gives 0.
        UInteger.TryParse(txtLowFreq.Text, ant.LowFrequency)
        UInteger.TryParse(txtHighFreq.Text, ant.HighFrequency)
        ant.K22Status = ValoreCombo(cbK22, ant.K22Status)
        ant.LNBPowerStatus = ValoreCombo(cbPower, ant.LNBPowerStatus)
        ant.ToneburstStatus = ValoreCombo(cbToneburst, ant.ToneburstStatus)
        ant.DiSEqC10Status = ValoreCombo(cbDiseqc10, ant.DiSEqC10Status)
        ant.DiSEqC11Status = ValoreCombo(cbDiseqc11, ant.DiSEqC11Status)
        ant.MotorStatus = ValoreCombo(cbMotor, ant.MotorStatus)
        ' Redraws the rows so the LNB and frequency columns show the values just stored.
        FastObjectListView1.Refresh()
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose alone
        ' leaves them disabled.
        Me.Close()
        Me.Dispose()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' With no control box, the form closes only through Chiudi.
        ControlBox = False
        ' Runs after InitializeComponent, because it writes into controls that the designer code
        ' creates.
        ImpostaLingua()
    End Sub

    Public Sub ImpostaLingua()
        ' With no language chosen, the designer's own texts stay in place.
        If s_Lingua = "" Then Exit Sub
        lblHeader.Text = CercaTraduzione("GestioneSatelliti", s_Lingua)
        OlvColumn1.Text = CercaTraduzione("NomeSatellite", s_Lingua)
        OlvColumn6.Text = CercaTraduzione("Frequenza", s_Lingua)
        OlvColumn7.Text = CercaTraduzione("Polarita", s_Lingua)
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
    End Sub

    Private Sub textbox_only_Numeric(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLowFreq.KeyPress, txtHighFreq.KeyPress
        Dim strnum As String = "0123456789"
        ' Only digits and Backspace get through; any other typed key is marked handled and never
        ' reaches the box.
        If (Not strnum.Contains(e.KeyChar)) AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

End Class
