''' <summary>
''' Edits one satellite record. On load it copies the shared b_riga into the controls. On save it
''' writes the name, signed position and a combined flag value into every tabella1 and tabella2
''' entry whose position equals the one recorded at load.
''' </summary>
Public Class frmSatelliteMod1
    ''' <summary>
    ''' Position as loaded. It is the match key on save, because the position field itself may be
    ''' edited.
    ''' </summary>
    Dim pos_old As Long

    Private Sub frmSatelliteMod1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim poss As Integer

        With b_riga
            Me.txtNomeSatellite.Text = .SatName
            pos_old = .position
            poss = .position
            ' Stored positions are tenths with a sign. For example, -192 shows as 19.2 with list
            ' index 0, and 192 shows as 19.2 with index 1.
            If poss < 0 Then
                txtPos.Text = (poss / -10).ToString
                cblLoc.SelectedIndex = 0
            Else
                txtPos.Text = (poss / 10).ToString
                cblLoc.SelectedIndex = 1
            End If
            chkNetScan.Checked = .netscan
            chkuseBAT.Checked = .usebat
            chkuseONID.Checked = .useonid
            chkskipNIT.Checked = .skipnit
        End With

    End Sub

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        Dim pos As Long
        Dim sat As Satelliti
        Dim tpr As Trasponder_Service

        For Each sat In tabella1

            ' This reverses the load conversion: text 19.2 with index 0 gives -192.
            pos = txtPos.Text * 10 * IIf(cblLoc.SelectedIndex = 0, -1, 1)

            If sat.position = pos_old Then
                sat.SatName = txtNomeSatellite.Text
                sat.position = pos
                ' Bit values are netscan 1, useONID 2, useBAT 4 and skipNIT 8, so all four checked
                ' gives 15.
                sat.flags = IIf(chkNetScan.Checked = True, 1, 0) * 1 + _
                IIf(chkuseONID.Checked = True, 1, 0) * 2 + _
                IIf(chkuseBAT.Checked = True, 1, 0) * 4 + _
                IIf(chkskipNIT.Checked = True, 1, 0) * 8
            End If
        Next

        For Each tpr In tabella2

            pos = txtPos.Text * 10 * IIf(cblLoc.SelectedIndex = 0, -1, 1)

            If tpr.satPos = pos_old Then
                tpr.NomeSatellite = txtNomeSatellite.Text
                tpr.satPos = pos
                tpr.Flag = IIf(chkNetScan.Checked = True, 1, 0) * 1 + _
                IIf(chkuseONID.Checked = True, 1, 0) * 2 + _
                IIf(chkuseBAT.Checked = True, 1, 0) * 4 + _
                IIf(chkskipNIT.Checked = True, 1, 0) * 8
            End If
        Next

        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ControlBox = False

        ImpostaLingua()

    End Sub

    Public Sub ImpostaLingua()
        ' With no language set, the texts from InitializeComponent stay as they are.
        If s_Lingua = "" Then Exit Sub

        ' Il testo della form è fisso
        Me.lblNomeSatellite.Text = CercaTraduzione("Nome", s_Lingua)
        Me.btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        Me.btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        Me.BorderContainer1.BorderDetails.HeaderDetails.Text = CercaTraduzione("Satellite", s_Lingua)

    End Sub

End Class
