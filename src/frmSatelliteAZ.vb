Public Class frmSatelliteAZ

    Private Sub frmSatelliteAZ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CaricaCombo(cbTipoLNB, v_Tab_TIPOLNB_AZ)
        CaricaCombo(cb12V, v_Tab_LNB12V_AZ)
        CaricaCombo(cbDiseqc, v_Tab_LNB_DISEQC10_AZ)
        CaricaCombo(cbMotor, v_Tab_LNB_MOTOR_AZ)
        CaricaCombo(cbUB, v_Tab_TIPOUB_AZ)

        ' Hashtable keys are Integer, so the stored Byte and Short values are converted before
        ' each lookup.
        OlvColumn2.AspectGetter = Function(riga) riga.Gradi.ToString & " " & v_Tab_POS_AZ(CInt(riga.pos))
        OlvColumn3.AspectGetter = Function(riga) If(Antenna(riga) Is Nothing, "", v_Tab_TIPOLNB_AZ(CInt(Antenna(riga).lnb_type)))
        OlvColumn4.AspectGetter = Function(riga) If(Antenna(riga) Is Nothing, "", v_Tab_LNB_DISEQC10_AZ(CInt(Antenna(riga).lnb_diseqc_app)))
        OlvColumn5.AspectGetter = Function(riga) If(Antenna(riga) Is Nothing, "", v_Tab_LNB_MOTOR_AZ(CInt(Antenna(riga).lnb_motor)))
        OlvColumn8.AspectGetter = Function(riga) v_tab_POL_AZ(CInt(riga.dvb_s_polarisation))
        OlvColumn9.AspectGetter = Function(riga) v_tab_FEC_AZ(CInt(riga.dvb_s_fec_inner))
        OlvColumn10.AspectGetter = Function(riga) v_tab_MODSYS_AZ(CInt(riga.dvb_s_modulation_system))
        OlvColumn11.AspectGetter = Function(riga) v_Tab_MODTYPE_AZ(CInt(riga.dvb_s_modulation_type))

        ' net_index 242 holds the terrestrial networks of DVBTa.dat, which have no LNB.
        Dim Items = From net In tb_network_st Where net.net_index <> 242
        lblInfoSatellite.Text = msg002 & " : " & Items.Count.ToString
        FastObjectListView1.SetObjects(Items)
        FastObjectListView1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The antenna record of a network is the one with the same net_index, as
    ''' Carica_tab_satellite builds them.
    ''' </summary>
    Private Function Antenna(ByVal net As network_st) As antenna_st
        Return tb_antenna_st.Find(Function(a) a.net_index = net.net_index)
    End Function

    Private Sub FastObjectListView1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastObjectListView1.SelectionChanged
        Dim net As network_st = FastObjectListView1.SelectedObject
        If net Is Nothing Then Exit Sub

        Dim ant = Antenna(net)
        GroupBox1.Enabled = ant IsNot Nothing
        If ant IsNot Nothing Then
            cbTipoLNB.SelectedValue = CInt(ant.lnb_type)
            txtFreqLNB.Text = ant.lnb_frequency.ToString
            chkPower.Checked = ant.lnb_power <> 0
            chk22Khz.Checked = ant.lnb_22khz <> 0
            cb12V.SelectedValue = CInt(ant.lnb_12V)
            cbDiseqc.SelectedValue = CInt(ant.lnb_diseqc_app)
            cbMotor.SelectedValue = CInt(ant.lnb_motor)
            cbUB.SelectedValue = CInt(ant.lnb_ub_id)
            txtFreqUB.Text = ant.lnb_ub_freq.ToString
        End If

        w_id_network_st = net.net_index
        Dim Items = tb_multiplex_st.FindAll(AddressOf select_tb_multiplex_st_idnetwork)
        lblInfoTrasponder.Text = msg003 & " : " & Items.Count.ToString
        FastObjectListView2.SetObjects(Items)
    End Sub

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        Dim net As network_st = FastObjectListView1.SelectedObject
        If net Is Nothing Then Exit Sub
        Dim ant = Antenna(net)
        If ant Is Nothing Then Exit Sub

        ant.lnb_type = ValoreCombo(cbTipoLNB, ant.lnb_type)
        ' An empty box fails the parse and gives 0.
        UInteger.TryParse(txtFreqLNB.Text, ant.lnb_frequency)
        ant.lnb_power = IIf(chkPower.Checked, 1, 0)
        ant.lnb_22khz = IIf(chk22Khz.Checked, 1, 0)
        ant.lnb_12V = ValoreCombo(cb12V, ant.lnb_12V)
        ant.lnb_diseqc_app = ValoreCombo(cbDiseqc, ant.lnb_diseqc_app)
        ' WriteANTENNA_LIST writes the combination switches instead of lnb_diseqc_app whenever one
        ' of them is set, so they are cleared for any choice other than 32 (Combination).
        If ant.lnb_diseqc_app <> 32 Then
            ant.lnb_comm_app = 0
            ant.lnb_switch1_app = 0
            ant.lnb_switch2_app = 0
        End If
        ant.lnb_motor = ValoreCombo(cbMotor, ant.lnb_motor)
        ant.lnb_ub_id = ValoreCombo(cbUB, ant.lnb_ub_id)
        UInteger.TryParse(txtFreqUB.Text, ant.lnb_ub_freq)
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
        ImpostaLingua()
    End Sub

    Public Sub ImpostaLingua()
        If s_Lingua = "" Then Exit Sub
        lblHeader.Text = CercaTraduzione("GestioneSatelliti", s_Lingua)
        OlvColumn1.Text = CercaTraduzione("NomeSatellite", s_Lingua)
        OlvColumn6.Text = CercaTraduzione("Frequenza", s_Lingua)
        OlvColumn8.Text = CercaTraduzione("Polarita", s_Lingua)
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
    End Sub

    Private Sub textbox_only_Numeric(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFreqLNB.KeyPress, txtFreqUB.KeyPress
        Dim strnum As String = "0123456789"
        If (Not strnum.Contains(e.KeyChar)) AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

End Class
