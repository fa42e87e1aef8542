''' <summary>
''' Compares the current channel list (services in tabella2, favourites in tabella3, satellites in
''' tabella1) with a list loaded from a file or from the decoder, and lets the user apply the chosen
''' differences. Each load button shows a loader dialog, copies its w_tabella2 and w_tabella1
''' results into tbB and tbC, and calls Confronta. Confronta snapshots the current tables into tbA,
''' tbAA and tbD and fills the list view with ADD, DEL and MOD rows. Applying walks the selected
''' rows and edits those snapshots through FindIndex, FindAll and RemoveAll predicates. The
''' predicates read shared search variables that must be set just before each call. The snapshots
''' are then written back to the global tables and the form closes with Tag "ON"; closing without
''' applying sets Tag "OFF".
''' </summary>
Public Class frmCompare
    Private tabImport As New List(Of FileImport)

    ''' <summary>
    ''' Working copy of the current services, refreshed from tabella2 by Confronta; rows are added,
    ''' removed or overwritten here and copied back to tabella2 only when changes are applied.
    ''' </summary>
    Dim tbA As New List(Of Trasponder_Service)
    ''' <summary>
    ''' Services of the list being compared against, taken from w_tabella2 after a load dialog; it
    ''' is only read, as the source for ADD and MOD.
    ''' </summary>
    Dim tbB As New List(Of Trasponder_Service)
    ''' <summary>
    ''' Working copy of the current favourites; DEL removes entries whose id equals the deleted
    ''' row's id.
    ''' </summary>
    Dim tbAA As New List(Of Preferiti)
    ''' <summary>
    ''' Satellites of the loaded list, searched when an added service needs its satellite.
    ''' </summary>
    Dim tbC As New List(Of Satelliti)
    ''' <summary>
    ''' Working copy of the current satellites, extended when an added service refers to a satellite
    ''' missing from it.
    ''' </summary>
    Dim tbD As New List(Of Satelliti)

    ''' <summary>
    ''' Id that cercaElementi_tbAA and cercaElementi_tbBB compare favourites against; it must be set
    ''' from the list row before RemoveAll or FindAll runs.
    ''' </summary>
    Private tba_id As Integer

    Private tot_sel As Integer

    Private Sub btDaFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btDaFile.Click
        Dim fImport As New frmCaricaFile
        ' The loader receives NORESET through Tag and hands its outcome back in the same property;
        ' OFF means there is nothing to compare.
        fImport.Tag = "NORESET"
        fImport.ShowDialog()


        If fImport.Tag = "OFF" Then
            Exit Sub
        End If

        ' The loaded tables are copied into this form's own lists before comparing.
        tbB = New List(Of Trasponder_Service)(w_tabella2)
        tbC = New List(Of Satelliti)(w_tabella1)

        Confronta()
    End Sub


    Private Sub btDaDecoder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btDaDecoder.Click
        Dim fImportFTP As New frmCaricaFTP
        fImportFTP.Tag = "NORESET"
        fImportFTP.ShowDialog()

        If fImportFTP.Tag = "OFF" Then
            Exit Sub
        End If

        ' Same hand-over as the file loader: the decoder's tables become the compare source.
        tbB = New List(Of Trasponder_Service)(w_tabella2)
        tbC = New List(Of Satelliti)(w_tabella1)

        Confronta()

    End Sub

    ''' <summary>
    ''' Builds the difference rows. Each service is reduced to the key (type, name, frequency,
    ''' polarization, symbol rate, position). Keys only in tbB become ADD, keys only in tbA become
    ''' DEL, and keys in both whose technical fields differ become MOD. Each set is then left-joined
    ''' back to its source list to pick up id, Provider and NomeSatellite, so all three end in one
    ''' row shape.
    ''' </summary>
    Sub Confronta()

        ' Fresh copies of the global tables; these are the lists the apply button edits and writes
        ' back.
        tbA = New List(Of Trasponder_Service)(tabella2)
        tbAA = New List(Of Preferiti)(tabella3)
        tbD = New List(Of Satelliti)(tabella1)

        ' oper is part of each projected tuple but is the same on both sides, so Except
        ' effectively compares only the six service fields. Example: a channel with the same
        ' frequency but a new symbol rate in tbB yields an ADD here, and its old tbA form yields a
        ' DEL below.
        Dim result = (From tbapp In tbB
                      Select tbapp.type, tbapp.NomeCanale, tbapp.frequency, tbapp.Polarization, tbapp.SymRate, tbapp.satPos, oper = "ADD").Except(
                      From tbapp In tbA
                      Select tbapp.type, tbapp.NomeCanale, tbapp.frequency, tbapp.Polarization, tbapp.SymRate, tbapp.satPos, oper = "ADD")


        ' The join ignores type and satPos, so a key matching several tbB services on the other
        ' four fields yields one row per match; with no match, id, Provider and NomeSatellite fall
        ' back to empty strings.
        Dim result1_new = From tbapp In result _
                Group Join child In tbB _
                  On tbapp.NomeCanale Equals child.NomeCanale And tbapp.frequency Equals child.frequency And tbapp.Polarization Equals child.Polarization And tbapp.SymRate Equals child.SymRate _
                  Into children = Group _
                From child In children.DefaultIfEmpty() _
                Select tbapp.frequency, tbapp.NomeCanale, tbapp.oper, tbapp.Polarization, tbapp.satPos, tbapp.SymRate, tbapp.type, id = If(child Is Nothing, String.Empty, child.id), Provider = If(child Is Nothing, String.Empty, child.Provider), NomeSatellite = If(child Is Nothing, String.Empty, child.NomeSatellite)


        ' Mirror of the ADD query: keys present in the current list but absent from the loaded
        ' one.
        Dim result1 = (From tbapp In tbA
                       Select tbapp.type, tbapp.NomeCanale, tbapp.frequency, tbapp.Polarization, tbapp.SymRate, tbapp.satPos, oper = "DEL").Except(
                       From tbapp In tbB
                       Select tbapp.type, tbapp.NomeCanale, tbapp.frequency, tbapp.Polarization, tbapp.SymRate, tbapp.satPos, oper = "DEL")

        ' Joined against tbA this time, so DEL rows carry the current list's id, which the apply
        ' step uses to remove favourites.
        Dim result2_new = From tbapp In result1 _
                  Group Join child In tbA _
                  On tbapp.NomeCanale Equals child.NomeCanale And tbapp.frequency Equals child.frequency And tbapp.Polarization Equals child.Polarization And tbapp.SymRate Equals child.SymRate _
                  Into children = Group _
                From child In children.DefaultIfEmpty() _
                Select tbapp.frequency, tbapp.NomeCanale, tbapp.oper, tbapp.Polarization, tbapp.satPos, tbapp.SymRate, tbapp.type, id = If(child Is Nothing, String.Empty, child.id), Provider = If(child Is Nothing, String.Empty, child.Provider), NomeSatellite = If(child Is Nothing, String.Empty, child.NomeSatellite)

        ' Keys present in both lists are only candidates; whether anything actually changed is
        ' decided by result4.
        Dim result3 = (From tbapp In tbB
                       Select tbapp.type, tbapp.NomeCanale, tbapp.frequency, tbapp.Polarization, tbapp.SymRate, tbapp.satPos, oper = "MOD").Intersect(
                       From tbapp In tbA
                       Select tbapp.type, tbapp.NomeCanale, tbapp.frequency, tbapp.Polarization, tbapp.SymRate, tbapp.satPos, oper = "MOD")


        ' Recovers the full current records for each shared key by matching all six key fields.
        Dim tbapp3 = From tbapp1 In result3 _
            Join tbapp2 In tbA _
            On tbapp1.frequency Equals tbapp2.frequency And tbapp1.NomeCanale Equals tbapp2.NomeCanale And tbapp1.Polarization Equals tbapp2.Polarization And tbapp1.satPos Equals tbapp2.satPos And tbapp1.SymRate Equals tbapp2.SymRate And tbapp1.type Equals tbapp2.type _
            Select tbapp2

        ' Recovers the full loaded records for the same keys.
        Dim tbapp31 = From tbapp1 In result3 _
            Join tbapp2 In tbB _
            On tbapp1.frequency Equals tbapp2.frequency And tbapp1.NomeCanale Equals tbapp2.NomeCanale And tbapp1.Polarization Equals tbapp2.Polarization And tbapp1.satPos Equals tbapp2.satPos And tbapp1.SymRate Equals tbapp2.SymRate And tbapp1.type Equals tbapp2.type _
            Select tbapp2

        ' A current record survives Except only if no loaded record with the same key has
        ' identical values in every field listed here; fields left out of the list, such as id or
        ' ServiceIndex, never produce a MOD row.
        Dim result4 = (From tbappA In tbapp3
            Select tbappA.satPos, tbappA.NomeCanale, tbappA.frequency, tbappA.Polarization, tbappA.SymRate, tbappA.type, tbappA.AC3Delay, tbappA.AC3PID, tbappA.APID, tbappA.AudioChannel, tbappA.bNoPMT, tbappA.bNoSDT, tbappA.bskip, tbappA.FEC, tbappA.Flag, tbappA.Inversion, tbappA.lock, tbappA.Modulation, tbappA.NameSpaces, tbappA.NID, tbappA.PCMDelay, tbappA.PCRPID, tbappA.pilot, tbappA.RollOff, tbappA.SFlags, tbappA.SID, tbappA.SubtitlePD, tbappA.System, tbappA.TID, tbappA.TPID, tbappA.VPID, tbappA.VType, oper = "MOD").Except(
        From tbappA In tbapp31
            Select tbappA.satPos, tbappA.NomeCanale, tbappA.frequency, tbappA.Polarization, tbappA.SymRate, tbappA.type, tbappA.AC3Delay, tbappA.AC3PID, tbappA.APID, tbappA.AudioChannel, tbappA.bNoPMT, tbappA.bNoSDT, tbappA.bskip, tbappA.FEC, tbappA.Flag, tbappA.Inversion, tbappA.lock, tbappA.Modulation, tbappA.NameSpaces, tbappA.NID, tbappA.PCMDelay, tbappA.PCRPID, tbappA.pilot, tbappA.RollOff, tbappA.SFlags, tbappA.SID, tbappA.SubtitlePD, tbappA.System, tbappA.TID, tbappA.TPID, tbappA.VPID, tbappA.VType, oper = "MOD")

        ' Brings the MOD rows back to the common shape, with id and names taken from tbA.
        Dim result5 = From tbapp In result4 _
                 Group Join child In tbA _
                 On tbapp.NomeCanale Equals child.NomeCanale And tbapp.frequency Equals child.frequency And tbapp.Polarization Equals child.Polarization And tbapp.SymRate Equals child.SymRate _
                 Into children = Group _
               From child In children.DefaultIfEmpty() _
               Select tbapp.frequency, tbapp.NomeCanale, tbapp.oper, tbapp.Polarization, tbapp.satPos, tbapp.SymRate, tbapp.type, id = If(child Is Nothing, String.Empty, child.id), Provider = If(child Is Nothing, String.Empty, child.Provider), NomeSatellite = If(child Is Nothing, String.Empty, child.NomeSatellite)


        ' Union works because all three queries select the same names in the same order, giving
        ' one anonymous type; identical rows appear only once.
        Dim result6 = (From tbappA In result1_new Select tbappA).Union(From tbappb In result2_new Select tbappb).Union(From tbappc In result5 Select tbappc)


        OlvColumn3.ImageGetter = New BrightIdeasSoftware.ImageGetterDelegate(AddressOf DelegateColonna1_FOV2)
        OlvColumn5.AspectGetter = New BrightIdeasSoftware.AspectGetterDelegate(AddressOf DelegateColonna5_FOV2)
        OlvColumn6.AspectGetter = New BrightIdeasSoftware.AspectGetterDelegate(AddressOf DelegateColonna6_FOV2)

        ' The row formatter colours each row by its operation.
        FastObjectListView1.RowFormatter = AddressOf riga_FOV2
        ' Assign Colors
        ' Show what is selected at all times
        FastObjectListView1.UseCustomSelectionColors = True
        FastObjectListView1.HighlightBackgroundColor = Color.LightSteelBlue
        FastObjectListView1.HeaderWordWrap = True
        ' SetObjects replaces whatever a previous compare showed.
        FastObjectListView1.SetObjects(result6)
    End Sub


    ''' <summary>
    ''' Reads the operation from the fifth subitem (index 4), so that column has to display oper.
    ''' ADD rows turn red, DEL blue and MOD green; any other text keeps the default colour.
    ''' </summary>
    Private Function riga_FOV2(ByVal rowObject As Object) As Object

        Dim lst As BrightIdeasSoftware.OLVListItem = rowObject

        If lst.SubItems(4).Text = "ADD" Then lst.ForeColor = Color.Red
        If lst.SubItems(4).Text = "DEL" Then lst.ForeColor = Color.Blue
        If lst.SubItems(4).Text = "MOD" Then lst.ForeColor = Color.Green

    End Function
    ''' <summary>
    ''' Picks the image index for the type column, reading the row through late binding: type 1 or
    ''' 25 gives image 0, type 2 gives image 1, and any other value or a DBNull type gives image 6.
    ''' </summary>
    Private Function DelegateColonna1_FOV2(ByVal rowObject As Object) As Object
        Dim lst = rowObject
        If Not IsDBNull(lst.type) Then
            If lst.type = 1 Then
                Return 0
            ElseIf lst.type = 2 Then
                Return 1
            ElseIf lst.type = 25 Then
                Return 0
            End If
        End If

        Return 6

    End Function
    ''' <summary>
    ''' Joins the frequency, the polarization text from v_Polarization_E2 and the symbol rate, with
    ''' a space before the rate; member access is late bound, so a missing member fails only at run
    ''' time.
    ''' </summary>
    Private Function DelegateColonna5_FOV2(ByVal rowObject As Object) As Object
        Dim lst = rowObject
        Return lst.frequency.ToString + v_Polarization_E2(lst.Polarization) + " " + lst.symrate.ToString
    End Function

    ''' <summary>
    ''' Turns the position, kept in tenths of a degree, into text: 8888 and 7777 map to TERR and
    ''' CABLE, negatives are west and the rest east. Example: -50 gives "5 W" and 192 gives "19.2
    ''' E"; the division yields a Double, so whole values print without decimals.
    ''' </summary>
    Private Function DelegateColonna6_FOV2(ByVal rowObject As Object) As Object
        Dim lst = rowObject
        If lst.satpos = 8888 Then
            Return "TERR"
        ElseIf lst.satpos = 7777 Then
            Return "CABLE"
        ElseIf lst.satpos < 0 Then
            Return (lst.satpos / -10).ToString & " W"
        Else
            Return (lst.satpos / 10).ToString & " E"
        End If

    End Function


    ''' <summary>
    ''' Applies every selected row to the working copies, shows the counts, then publishes the
    ''' copies back to the global tables and closes.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click

        If FastObjectListView1.SelectedObjects.Count = 0 Then Exit Sub

        ' New services take ids above the current maximum; Max needs tbA to hold at least one
        ' service, because it throws on an empty list.
        Dim v_id_max1 As Integer = tbA.Select(Function(tb) tb.id).Max
        ' Every service added in this pass receives this same ServiceIndex value.
        Dim x_max1 = tbA.Select(Function(tb) tb.ServiceIndex).Max
        Dim n_appo_add As Integer = 0
        Dim n_appo_del As Integer = 0
        Dim n_appo_mod As Integer = 0
        Dim n_appo_cancella As Integer = 0

        Me.Cursor = Cursors.WaitCursor

        flag_compare = True
        ' Rows are the late-bound anonymous objects built by Confronta; oper, id and the key
        ' fields are read by name.
        For Each item In FastObjectListView1.SelectedObjects

            If item.oper = "ADD" Then
                ' These three globals are the search inputs of Select_tabella1_freq_possat_sr, so
                ' they must be set before either FindIndex below.
                w_frq = item.frequency
                w_pos = item.satPos
                w_symbrate = item.SymRate

                Dim x_appo As Integer
                x_appo = tbC.FindIndex(AddressOf Select_tabella1_freq_possat_sr)

                Dim x_appo1 As Integer
                x_appo1 = tbD.FindIndex(AddressOf Select_tabella1_freq_possat_sr)

                ' A satellite found in the loaded list but not in the current one is appended with
                ' the next free satellite id; when it exists in both lists, nothing is appended.
                If Not x_appo = -1 AndAlso x_appo1 = -1 Then
                    'add service satellite
                    Dim id1 As Long
                    id1 = (tbD.Select(Function(tb) tb.id).Max) + 1

                    tbD.Add(tbC(x_appo))
                    tbD(tbD.Count - 1).id = id1
                End If

                ' The id is advanced before use, so the first added service gets maximum plus one.
                v_id_max1 = v_id_max1 + 1


                n_appo_add = n_appo_add + 1

                ' cercaElementi_tbB reads w_SatPos, w_frq and w_nomeCanale, so they are set here
                ' just before the search.
                w_frq = item.frequency
                w_nomeCanale = item.nomecanale
                w_SatPos = item.satPos

                Dim index_result_tbB As Integer = tbB.FindIndex(AddressOf cercaElementi_tbB)

                ' FindIndex returns -1 when nothing matches, so this lookup relies on the ADD row
                ' still matching a tbB service on position, frequency and name.
                tbA.Add(tbB(index_result_tbB))
                tbA(tbA.Count - 1).id = v_id_max1
                tbA(tbA.Count - 1).ServiceIndex = x_max1
                ' The satellite name is copied only when the satellite already existed in tbD;
                ' after an append above, the service keeps the name it carried in the loaded list.
                If Not x_appo1 = -1 Then
                    tbA(tbA.Count - 1).NomeSatellite = tbD(x_appo1).SatName
                End If
            End If
            If item.oper = "DEL" Then

                ' Favourites are matched by the row's id, and services by position, frequency and
                ' name; RemoveAll drops every match, so all duplicates with that key go.
                tba_id = item.id
                w_frq = item.frequency
                w_nomeCanale = item.nomecanale
                w_SatPos = item.satPos

                ' Preferiti
                tbAA.RemoveAll(AddressOf cercaElementi_tbAA)
                'Tab Lista canali
                tbA.RemoveAll(AddressOf cercaElementi_tbA)

                n_appo_del = n_appo_del + 1

            End If
            If item.oper = "MOD" Then
                w_frq = item.frequency
                w_nomeCanale = item.nomecanale
                w_SatPos = item.satPos

                ' Both lists are searched with the same three key fields; -1 in either index means
                ' there is no counterpart, and the field copy is skipped.
                Dim index_result_tbA As Integer = tbA.FindIndex(AddressOf cercaElementi_tbA)
                Dim index_result_tbB As Integer = tbB.FindIndex(AddressOf cercaElementi_tbB)

                ' se ha ID-1 non ha trovato corrispondenza nella tabella 

                If index_result_tbA >= 0 And index_result_tbB >= 0 Then

                    ' Every technical field, including the key fields and ServiceIndex, is
                    ' overwritten from the loaded record, while id, Provider and NomeSatellite
                    ' keep their current values.
                    tbA(index_result_tbA).AC3Delay = tbB(index_result_tbB).AC3Delay
                    tbA(index_result_tbA).AC3PID = tbB(index_result_tbB).AC3PID
                    tbA(index_result_tbA).APID = tbB(index_result_tbB).APID
                    tbA(index_result_tbA).AudioChannel = tbB(index_result_tbB).AudioChannel
                    tbA(index_result_tbA).bNoPMT = tbB(index_result_tbB).bNoPMT
                    tbA(index_result_tbA).bNoSDT = tbB(index_result_tbB).bNoSDT
                    tbA(index_result_tbA).bskip = tbB(index_result_tbB).bskip
                    tbA(index_result_tbA).FEC = tbB(index_result_tbB).FEC
                    tbA(index_result_tbA).Flag = tbB(index_result_tbB).Flag
                    tbA(index_result_tbA).frequency = tbB(index_result_tbB).frequency
                    tbA(index_result_tbA).Inversion = tbB(index_result_tbB).Inversion
                    tbA(index_result_tbA).lock = tbB(index_result_tbB).lock
                    tbA(index_result_tbA).Modulation = tbB(index_result_tbB).Modulation
                    tbA(index_result_tbA).NameSpaces = tbB(index_result_tbB).NameSpaces
                    tbA(index_result_tbA).NID = tbB(index_result_tbB).NID
                    tbA(index_result_tbA).NomeCanale = tbB(index_result_tbB).NomeCanale
                    tbA(index_result_tbA).PCMDelay = tbB(index_result_tbB).PCMDelay
                    tbA(index_result_tbA).PCRPID = tbB(index_result_tbB).PCRPID
                    tbA(index_result_tbA).pilot = tbB(index_result_tbB).pilot
                    tbA(index_result_tbA).Polarization = tbB(index_result_tbB).Polarization
                    tbA(index_result_tbA).RollOff = tbB(index_result_tbB).RollOff
                    tbA(index_result_tbA).ServiceIndex = tbB(index_result_tbB).ServiceIndex
                    tbA(index_result_tbA).SFlags = tbB(index_result_tbB).SFlags
                    tbA(index_result_tbA).SID = tbB(index_result_tbB).SID
                    tbA(index_result_tbA).SubtitlePD = tbB(index_result_tbB).SubtitlePD
                    tbA(index_result_tbA).SymRate = tbB(index_result_tbB).SymRate
                    tbA(index_result_tbA).System = tbB(index_result_tbB).System
                    tbA(index_result_tbA).TID = tbB(index_result_tbB).TID
                    tbA(index_result_tbA).TPID = tbB(index_result_tbB).TPID
                    tbA(index_result_tbA).type = tbB(index_result_tbB).type
                    tbA(index_result_tbA).VPID = tbB(index_result_tbB).VPID
                    tbA(index_result_tbA).VType = tbB(index_result_tbB).VType

                End If

                ' TAB PRF

                tba_id = item.id
                ' Favourites that share the row's id are taken from tabella3 and refreshed from
                ' the updated service, so they show its new name, ids and flags.
                Dim prefiti_temp As List(Of Preferiti) = tabella3.FindAll(AddressOf cercaElementi_tbBB)
                If index_result_tbA >= 0 Then
                For Each item1 In prefiti_temp
                    item1.Flag = tbA(index_result_tbA).Flag
                    item1.bskip = tbA(index_result_tbA).bskip
                    item1.lock = tbA(index_result_tbA).lock
                    item1.NameSpaces = tbA(index_result_tbA).NameSpaces
                    item1.NID = tbA(index_result_tbA).NID
                    item1.NomeCanale = tbA(index_result_tbA).NomeCanale
                    item1.NomeSatellite = tbA(index_result_tbA).NomeSatellite
                    item1.SID = tbA(index_result_tbA).SID
                    item1.TID = tbA(index_result_tbA).TID
                Next
                End If


                n_appo_mod = n_appo_mod + 1

            End If

        Next

        Me.Cursor = Cursors.Default
        ' The summary lists the added, deleted and modified counts on separate lines, using the
        ' labels msg018, msg020 and msg019.
        Dim tmp1 As String = ""

        tmp1 = tmp1 & msg018 & " " & n_appo_add.ToString & " record" & vbCrLf

        tmp1 = tmp1 & msg020 & " " & n_appo_del.ToString & " record" & vbCrLf

        tmp1 = tmp1 & msg019 & " " & n_appo_mod.ToString & " record" & vbCrLf

        frmMessaggio.Testo = tmp1
        frmMessaggio.Tipo = "Display"
        frmMessaggio.Icona = 2
        frmMessaggio.ShowDialog()

        ' Aggiorna le liste
        tabella2 = New List(Of Trasponder_Service)(tbA)
        ' The global tables are replaced only here, after the summary; leaving through btChiudi
        ' keeps their previous contents.
        tabella3 = New List(Of Preferiti)(tbAA)
        tabella1 = New List(Of Satelliti)(tbD)

        ' ON marks that changes were applied, as opposed to the OFF set by btChiudi.
        Me.Tag = "ON"

        Me.Close() ' under Mono only closing re-enables the windows ShowDialog disabled
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Matches a service on position, frequency and channel name taken from the shared w_
    ''' variables; And evaluates all three comparisons.
    ''' </summary>
    Function cercaElementi_tbA(ByVal s As Trasponder_Service) As Boolean
        If s.satPos = w_SatPos And s.frequency = w_frq _
                       And s.NomeCanale = w_nomeCanale Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same test as cercaElementi_tbA, used for searches in tbB.
    ''' </summary>
    Function cercaElementi_tbB(ByVal s As Trasponder_Service) As Boolean
        If s.satPos = w_SatPos And s.frequency = w_frq _
                       And s.NomeCanale = w_nomeCanale Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Matches a favourite whose id equals tba_id; used with RemoveAll on tbAA.
    ''' </summary>
    Function cercaElementi_tbAA(ByVal s As Preferiti) As Boolean
        If s.id = tba_id Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same id test, used with FindAll on tabella3 for MOD rows.
    ''' </summary>
    Function cercaElementi_tbBB(ByVal s As Preferiti) As Boolean
        If s.id = tba_id Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Leaves without applying anything; Tag OFF reports that no tables were changed.
    ''' </summary>
    Private Sub btChiudi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btChiudi.Click
        Me.Tag = "OFF"
        Me.Close() ' under Mono only closing re-enables the windows ShowDialog disabled
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Selecting everything lets one press of the apply button process every difference.
    ''' </summary>
    Private Sub btSelezionaTutto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelezionaTutto.Click
        FastObjectListView1.SelectAll()
    End Sub

    Private Sub btDeselezionaTutto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDeselezionaTutto.Click
        FastObjectListView1.SelectedObjects = Nothing
    End Sub

    ''' <summary>
    ''' Removing the control box hides the title-bar buttons, so the form is left through btChiudi
    ''' or the apply button, and both set Tag.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ControlBox = False

        ImpostaLingua()


    End Sub


    Public Sub ImpostaLingua()
        ' With an empty s_Lingua the designer captions stay; otherwise each caption is looked up
        ' by its key in that language through CercaTraduzione.
        If s_Lingua = "" Then Exit Sub

        Label1.Text = CercaTraduzione("ServNoLista", s_Lingua)
        Label2.Text = CercaTraduzione("ServLista", s_Lingua)
        Label3.Text = CercaTraduzione("ServVar", s_Lingua)
        ToolStripButton2.Text = CercaTraduzione("ApplicaServizi", s_Lingua)
        ToolStripLabel1.Text = CercaTraduzione("ConfrontaDa", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        btSelezionaTutto.Text = CercaTraduzione("SelezionaTutto", s_Lingua)
        btDeselezionaTutto.Text = CercaTraduzione("DeselezionaTutto", s_Lingua)
        lblHeader.Text = CercaTraduzione("ConfrontaFile", s_Lingua)
    End Sub

End Class
