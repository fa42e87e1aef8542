''' <summary>
''' This fills PID, language and flag fields of the w_tabella2 records from per-satellite backup XML
''' lists. Records are walked in satPos order, so each satellite's list is deserialized into tbD_PID
''' once and reused until satPos changes.
''' </summary>
Public Class Form2
    Public tbD_PID As New List(Of importDati)
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim query2 = From tbapp In w_tabella2 Order By tbapp.satPos

        Dim olds = 0
        Dim ar() As String
        Dim trovato As Integer
        For Each item In query2

            If item.satPos <> olds Then
                Dim sourcefile As String = "C:\Users\user1\Desktop\extr\"
                olds = item.satPos

                tbD_PID = deserializeXML(sourcefile & "backupdatiSat_NEW" & item.satPos & ".xml")
            End If
            If item.satPos <> 8888 Then
                trovato = -1

                Dim pt As New Trasponder_Service
                pt = item

                ' This rounds down to a multiple of 1000. For example, 11766500 gives 11766000, so
                ' entries at 11765000, 11766000 or 11767000 can match.
                w_frq = Math.Truncate(pt.frequency / 1000) * 1000
                trovato = tbD_PID.FindIndex(Function(x) (x.freq = w_frq Or x.freq = w_frq - 1000 Or x.freq = w_frq + 1000) And x.possat = pt.satPos _
                                               And x.sr = pt.SymRate And x.SID = pt.SID And x.fec = pt.FEC And x.pol = pt.Polarization)
                If trovato <> -1 Then
                    item.VPID = tbD_PID(trovato).V_PID

                    item.SubtitlePD = tbD_PID(trovato).PMT
                    ar = Split(tbD_PID(trovato).A_PID, ";")
                    item.APID = ar(0)
                    item.PCRPID = tbD_PID(trovato).PCR
                    ar = Split(tbD_PID(trovato).A_Lang, ";")
                    item.sp_Audio_Lang = ar(0)
                    ' The flag bit with value 4 is cleared for FTA entries and set for any other
                    ' Codifica.
                    item.az_Flag = IIf(tbD_PID(trovato).Codifica = "FTA", item.az_Flag And Not (4), item.az_Flag Or 4)

                End If

            End If
        Next

    End Sub
End Class
