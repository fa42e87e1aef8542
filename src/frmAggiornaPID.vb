' Refreshes channel PID data for the records in w_Tabella2, in one of two ways chosen by the
' form's Tag. In GIFly mode it walks the records in satellite-position order, downloads one XML
' file per position into tbD_PID, and copies matching video, audio, PCR and PMT values into each
' record. Otherwise it reads the local kingofsat.xml, runs frmImport's extraction for each listed
' satellite whose position occurs in w_Tabella2, and copies frmImport's result lists into tbB_PID
' and tbC_PID. Tag ends as "OK" after an update and "NO" after cancel.
Imports System.Xml
Public Class frmAggiornaPID
    Public tbC_PID As New List(Of Satelliti)
    Public tbB_PID As New List(Of Trasponder_Service)
    ''' <summary>
    ''' Holds only the rows downloaded for the position currently being processed, replaced at each
    ''' position change.
    ''' </summary>
    Public tbD_PID As New List(Of importDati)

    Private Sub frmAggiornaPID_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim msg As String = String.Empty
        msg = msg & msg026 & vbLf & vbLf & vbLf
        msg = msg & msg027 & vbLf & vbLf
        msg = msg & msg028 & vbLf

        Me.lblMessaggio1.Text = msg
    End Sub

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btSalva.Click
        Dim ftp As New ftp
        ' With no connection the method returns before any work, leaving Tag as it was.
        If ftp.ConnessioneInternet = False Then
            frmMessaggio.Testo = msg040
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Exit Sub
        End If

        If Me.Tag = SettingType.GIFly Then
            DogSettings.olvCanali.SuspendLayout()

            ' Counting distinct positions makes the progress bar advance once per downloaded file.
            Dim tot_sat As Integer = w_Tabella2.Select(Function(tbapp) tbapp.satPos).Distinct.Count
            Dim w_ordered_tb = w_Tabella2.OrderBy(Function(tbapp) tbapp.satPos)
            ProgressBar1.Maximum = tot_sat
            ProgressBar1.Value = 0
            Dim w_pos As Integer = 0
            Dim num_audio As Integer = 0
            For Each w_rec1 In w_ordered_tb
                ' Because the records are sorted by position, a change of satPos marks a new
                ' satellite; w_pos starts at 0, so a first record at position 0 triggers no
                ' download and matches nothing in the empty list.
                If w_rec1.satPos <> w_pos Then
                    Dim source As String = "http://channels.example/Channel/"
                    tbD_PID = deserializeXML(source & "backupdatiSat_NEW" & w_rec1.satPos.ToString & ".xml")
                    w_pos = w_rec1.satPos
                    ProgressBar1.Increment(1)
                    lblMessaggio2.Text = w_rec1.NomeSatellite
                    Application.DoEvents()
                End If
                ' Records with position 8888 are never matched.
                If w_rec1.satPos <> 8888 Then
                    Dim w_indice As Integer = -1
                    Dim tbapp As New Trasponder_Service
                    tbapp = w_rec1
                    ' Example: a frequency of 11766 truncates to 11000, so rows with freq 10000,
                    ' 11000 or 12000 can match, provided all the other fields agree.
                    w_frq = CInt(Math.Truncate(tbapp.frequency / 1000) * 1000)
                    w_indice = tbD_PID.FindIndex(Function(x) (x.freq = w_frq Or x.freq = w_frq - 1000 Or x.freq = w_frq + 1000 _
                      ) And x.possat = tbapp.satPos And x.sr = tbapp.SymRate And x.SID = tbapp.SID _
                      And x.fec = tbapp.FEC And x.pol = tbapp.Polarization)
                    If w_indice <> -1 Then
                        ' A zero in the downloaded row means no value, so the record keeps its
                        ' own.
                        w_rec1.VPID = IIf(tbD_PID(w_indice).V_PID = 0, w_rec1.VPID, tbD_PID(w_indice).V_PID)
                        w_rec1.SubtitlePD = IIf(tbD_PID(w_indice).PMT = 0, w_rec1.SubtitlePD, tbD_PID(w_indice).PMT)
                        ' A_PID holds ";"-separated PIDs; the first two are counted as audio
                        ' tracks when greater than zero, so the string needs at least two entries.
                        Dim w_sp As Object = Split(tbD_PID(w_indice).A_PID, ";")
                        num_audio = 0
                        If w_sp(0) > 0 Then
                            num_audio += 1
                        End If
                        If w_sp(1) > 0 Then
                            num_audio += 1
                        End If
                        w_rec1.APID = w_sp(0)
                        w_rec1.PCRPID = IIf(tbD_PID(w_indice).PCR = 0, w_rec1.PCRPID, tbD_PID(w_indice).PCR)
                        w_sp = Split(tbD_PID(w_indice).A_Lang, ";")
                        w_rec1.sp_Audio_Lang = w_sp(0)
                        w_rec1.gi_Audio_pid = tbD_PID(w_indice).A_PID
                        w_rec1.gi_Audio_Lang = tbD_PID(w_indice).A_Lang
                        w_rec1.gi_Audio_type = tbD_PID(w_indice).A_type
                        w_rec1.gi_Audio_num = num_audio
                        ' Bit 4 of az_Flag is set for any Codifica other than "FTA" and cleared
                        ' for "FTA".
                        w_rec1.az_Flag = IIf(tbD_PID(w_indice).Codifica <> "FTA", w_rec1.az_Flag Or 4, w_rec1.az_Flag And Not 4)
                    End If
                End If
            Next
            DogSettings.olvCanali.ResumeLayout()
            Me.Cursor = Cursors.Default
            Me.Tag = "OK"
        Else
            Dim tot_sat As Integer = w_Tabella2.Select(Function(tbapp) tbapp.satPos).Distinct.Count

            Dim frmImportobj As New frmImport
            frmImportobj.tbB.Clear()
            frmImportobj.tbC.Clear()
            ProgressBar1.Maximum = tot_sat
            Dim NumSatTrovati As Integer
            Dim NumCanTrovati As Integer
            Dim NumCanOggi As Integer
            Me.Cursor = Cursors.WaitCursor
            Using xr As XmlReader = XmlReader.Create(Application.StartupPath & "\kingofsat.xml")
            Do While Not xr.EOF
                Dim tbapp As New FileImport
                ' When no further sat element exists the name attribute reads empty, which ends
                ' the loop.
                xr.ReadToFollowing("sat")
                xr.MoveToAttribute("name")
                tbapp.NomeSat = xr.Value
                If tbapp.NomeSat = "" Then
                    Exit Do
                End If
                xr.MoveToAttribute("position")
                tbapp.position = xr.Value
                ' Only satellites present in the table are extracted, so increments here match
                ' tot_sat.
                If w_Tabella2.Where(Function(x) x.satPos = tbapp.position).Count <> 0 Then
                    xr.MoveToAttribute("url")
                    tbapp.url = xr.Value
                    ProgressBar1.Increment(1)
                    lblMessaggio2.Text = tbapp.NomeSat
                    frmImportobj.EstrazioneDatiKing(tbapp.url, NumSatTrovati, NumCanTrovati, NumCanOggi, tbapp.position, tbapp.NomeSat)
                End If
            Loop
            End Using
            ' New lists keep the results independent of the frmImport instance.
            tbB_PID = New List(Of Trasponder_Service)(frmImportobj.tbB)
            tbC_PID = New List(Of Satelliti)(frmImportobj.tbC)
        End If
        Me.Cursor = Cursors.Default
        Me.Tag = "OK"
        ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose
        ' alone leaves them disabled.
        Me.Close()
        ' Dispose follows Close so the form's resources are released once the dialog ends.
        Me.Dispose()
    End Sub

    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btChiudi.Click
        Me.Cursor = Cursors.Default
        ' "NO" tells the caller that nothing was updated.
        Me.Tag = "NO"
        Me.Close()
        Me.Dispose()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ControlBox = False
        ' With ControlBox off, the two buttons are the form's visible way to close.
        ImpostaLingua()
    End Sub

    Public Sub ImpostaLingua()
        ' An empty s_Lingua leaves the header with its designer text.
        If s_Lingua = "" Then Exit Sub
        Me.lblHeader.Text = "Info"

    End Sub

End Class
