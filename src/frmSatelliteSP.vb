Public Class frmSatelliteSP

    Private Sub frmSatelliteSP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CaricaCombo(cbLNB, v_LNB_SP)
        CaricaCombo(cbK22, v_K22_SP)
        CaricaCombo(cbV12, v_V12_SP)
        CaricaCombo(cbDiseqc10, v_DISEQC1_0_SP)
        CaricaCombo(cbDiseqc11, v_DISEQC1_1_SP)
        CaricaCombo(cbPower, v_POWER_SP)
        CaricaCombo(cbMotor, v_MOTOR_SP)

        OlvColumn2.AspectGetter = Function(riga) displayPosSat(riga.longitude)
        OlvColumn3.AspectGetter = Function(riga) v_LNB_SP(riga.lnb)
        OlvColumn4.AspectGetter = Function(riga) v_DISEQC1_0_SP(riga.diseqc1_0)
        OlvColumn5.AspectGetter = Function(riga) v_MOTOR_SP(riga.motor)
        OlvColumn8.AspectGetter = Function(riga) v_POLAR_SP(riga.polarization)
        OlvColumn9.AspectGetter = Function(riga) v_FEC_SP(riga.fec)
        OlvColumn10.AspectGetter = Function(riga) v_MODULATION_SP(riga.modulation_mode)

        ' Each satellite is its header row (tp_key -1): WriteSatXML writes the LNB settings of that
        ' row. Rows at 8888 are terrestrial and go to sat_t.xml, which has no LNB.
        Dim Items = From sat In tb_spSatellite Where sat.tp_key = -1 And sat.longitude <> 8888
        lblInfoSatellite.Text = msg002 & " : " & Items.Count.ToString
        FastObjectListView1.SetObjects(Items)
        FastObjectListView1.SelectedIndex = 0
    End Sub

    Public Function displayPosSat(ByVal pos As Integer) As String
        If pos < 0 Then
            Return (pos / -10).ToString + " W"
        Else
            Return (pos / 10).ToString + " E"
        End If
    End Function

    Private Sub FastObjectListView1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastObjectListView1.SelectionChanged
        Dim riga As sp_Satellite = FastObjectListView1.SelectedObject
        If riga Is Nothing Then Exit Sub

        ' The keys are Integer, so SelectedValue finds the entry stored by the reader.
        cbLNB.SelectedValue = riga.lnb
        cbK22.SelectedValue = riga.k22
        cbV12.SelectedValue = riga.v12
        cbDiseqc10.SelectedValue = riga.diseqc1_0
        cbDiseqc11.SelectedValue = riga.diseqc1_1
        cbPower.SelectedValue = riga.power
        cbMotor.SelectedValue = riga.motor
        txtUserFreq.Text = riga.UserFreq.ToString

        Dim Items = From tp In tb_spSatellite Where tp.sat_key = riga.sat_key And tp.longitude = riga.longitude And tp.tp_key <> -1
        lblInfoTrasponder.Text = msg003 & " : " & Items.Count.ToString
        FastObjectListView2.SetObjects(Items)
    End Sub

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        Dim riga As sp_Satellite = FastObjectListView1.SelectedObject
        If riga Is Nothing Then Exit Sub

        ' ReadSatXML copies the satellite's settings onto each of its transponder rows, so every
        ' row of the satellite takes the new values.
        For Each sat In tb_spSatellite
            If sat.sat_key = riga.sat_key And sat.longitude = riga.longitude Then
                sat.lnb = cbLNB.SelectedValue
                sat.k22 = cbK22.SelectedValue
                sat.v12 = cbV12.SelectedValue
                sat.diseqc1_0 = cbDiseqc10.SelectedValue
                sat.diseqc1_1 = cbDiseqc11.SelectedValue
                sat.power = cbPower.SelectedValue
                sat.motor = cbMotor.SelectedValue
                ' An empty box fails the parse and gives 0.
                UInteger.TryParse(txtUserFreq.Text, sat.UserFreq)
            End If
        Next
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

    Private Sub textbox_only_Numeric(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserFreq.KeyPress
        Dim strnum As String = "0123456789"
        If (Not strnum.Contains(e.KeyChar)) AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

End Class
