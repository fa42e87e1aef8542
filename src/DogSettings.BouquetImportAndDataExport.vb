' Imports a bouquet list from a semicolon-separated .dsc file into the in-memory tables, and
' exports the service table to a semicolon-separated .csv file. The import handler first checks
' the bouquet count and the file header. It then numbers new rows past the current maxima of
' tabella1 (Satelliti), tabella2 (Trasponder_Service) and tabella3 (Preferiti). Each channel row
' is merged into the first two tables before a favourite entry that refers to it is appended.
' Lookups use predicate methods passed by AddressOf, so their comparison values must sit in
' form-level w_ fields set just before each FindIndex; export only reads tabella2.
Imports System.Windows
Imports System.Runtime.InteropServices


Partial Public Class DogSettings
    Inherits System.Windows.Forms.Form


#Region "Import Export"

    ''' <summary>
    ''' Handles the import button: checks limits, validates the header, then reads every later line
    ''' as either a bouquet marker or a channel, adding missing satellites and services before the
    ''' favourite entry that uses them.
    ''' </summary>
    Private Sub ImportaBouquet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaBouquet.Click

        ' Per-setting cap on listed bouquets, counting the one being added: 50 for setting 3, 32
        ' for settings 4 and 5, 63 for setting 6. With 50 bouquets under setting 3, 51 > 50 stops
        ' here; with 49, 50 passes. Any other setting value has no cap.
        If s_Setting_Corrente = 3 And (olvBouquet.Items.Count + 1) > 50 Then
            frmMessaggio.Testo = Replace(msg038, "XXX", 50.ToString) & vbLf
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Exit Sub
        End If
        If s_Setting_Corrente = 4 And (olvBouquet.Items.Count + 1) > 32 Then
            frmMessaggio.Testo = Replace(msg038, "XXX", 32.ToString) & vbLf
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Exit Sub
        End If

        If s_Setting_Corrente = 5 And (olvBouquet.Items.Count + 1) > 32 Then
            frmMessaggio.Testo = Replace(msg038, "XXX", 32.ToString) & vbLf
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Exit Sub
        End If

        If s_Setting_Corrente = 6 And (olvBouquet.Items.Count + 1) > 63 Then
            frmMessaggio.Testo = Replace(msg038, "XXX", 63.ToString) & vbLf
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            Exit Sub
        End If


        Dim DlgOpenFile As New OpenFileDialog
        Dim str_intestazione() As String
        Dim NomeFile As String

        Dim t As Integer
        Dim x As Integer
        Dim fw As IO.StreamReader
        Dim ryx, id_Preferiti, id_tabella2, id_tabella1 As Integer
        Dim str_satellite As String
        Dim tvabella1 As Satelliti
        Dim tvabella2 As Trasponder_Service
        Dim tb3 As Preferiti
        Dim find_sat, find_Preferiti As Integer
        Dim nSat, nTV, nPref As Integer


        ' Only .dsc files are offered; cancelling returns before any table is touched.
        DlgOpenFile.Filter = "DogSettings-import/export (*.dsc) |*.dsc;"
        If DlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim Prog As Integer = 0

        NomeFile = DlgOpenFile.FileName

        fw = My.Computer.FileSystem.OpenTextFileReader(NomeFile)

        'verifico se è un file originale esportato da questo programma
        Try
            ' The second header field must equal the lower-case marker text exactly. A line with
            ' no ';' splits into one element, so index 1 throws and the Catch shows the same
            ' msg056 as a wrong marker.
            str_intestazione = Split(fw.ReadLine(), ";")
            If str_intestazione(1) <> "dogsettings - bouquet export" Then
                frmMessaggio.Testo = msg056 & vbLf
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                fw.Close()
                Exit Sub
            End If

            ' Field 0 is converted implicitly to a number and capped at 200 for setting 3 and 300
            ' for settings 4 and 5. A header starting "250;" is refused under 3 but accepted under
            ' 4. Non-numeric text throws into the Catch, and setting 6 has no cap here.
            If s_Setting_Corrente = 3 And str_intestazione(0) > 200 Then
                frmMessaggio.Testo = Replace(msg037, "XXX", 200.ToString) & vbLf
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                fw.Close()
                Exit Sub
            End If
            If s_Setting_Corrente = 4 And str_intestazione(0) > 300 Then
                frmMessaggio.Testo = Replace(msg037, "XXX", 300.ToString) & vbLf
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                fw.Close()
                Exit Sub
            End If

            If s_Setting_Corrente = 5 And str_intestazione(0) > 300 Then
                frmMessaggio.Testo = Replace(msg037, "XXX", 300.ToString) & vbLf
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                fw.Close()
                Exit Sub
            End If


        Catch ex As Exception
            frmMessaggio.Testo = msg056 & vbLf
            frmMessaggio.Tipo = "Display"
            frmMessaggio.Icona = 5
            frmMessaggio.ShowDialog()
            fw.Close()
            Exit Sub
        End Try

        x = 0
        t = 0

        id_Preferiti = 0
        ryx = 0
        id_tabella2 = 0
        str_satellite = ""
        id_tabella1 = 0

        nSat = 0
        nTV = 0
        nPref = 0

        Me.Cursor = Cursors.WaitCursor

        ' Each next identifier starts one past the table's current maximum, or at 0 for an empty
        ' table, so imported rows never reuse an existing value; IDPreferiti values 0 to 9 give
        ' 10.
        If tabella3.Count = 0 Then
            id_Preferiti = 0
        Else
            id_Preferiti = (From value In tabella3 Select value.IDPreferiti).Max + 1
        End If

        If tabella3.Count = 0 Then
            ryx = 0
        Else
            ' ryx is the bouquet number given to the favourite entries that follow, until the next
            ' bouquet marker changes it.
            ryx = (From value In tabella3 Select value.IDBouquet).Max + 1
        End If

        If tabella2.Count = 0 Then
            id_tabella2 = 0
        Else
            id_tabella2 = CInt((From value In tabella2 Select value.id).Max + 1)
        End If

        If tabella1.Count = 0 Then
            id_tabella1 = 0
        Else
            id_tabella1 = CInt((From value In tabella1 Select value.id).Max + 1)
        End If

        ' Channel rows need fields 0 through 44 with text that CInt and CBool can convert. This
        ' loop is outside the Try above, so a bad row is not turned into the msg056 message.
        While fw.EndOfStream = False
            Dim str_riga() As String = Split(fw.ReadLine(), ";")
            ' A row with FavoriteType 0 and an empty channel name starts a new bouquet.
            ' Recomputing the maximum here counts the rows appended since: with IDBouquet 0 to 2,
            ' the first marker keeps 3, and after its rows are added the next marker gets 4.
            If str_riga.Length > 7 AndAlso (str_riga(6) = 0 And str_riga(7) = "") Then
                'un bouquet
                If tabella3.Count = 0 Then
                    ryx = 0
                Else
                    ryx = (From value In tabella3 Select value.IDBouquet).Max + 1
                End If
            End If
            If str_riga.Length > 1 Then

                ' FavoriteType 1 marks a channel row; only such rows add to tabella1 and tabella2.
                If str_riga(6) = 1 Then
                    ' dovrei importare son un canale televisivo

                    'devo importare il satellite?
                    find_sat = tabella1.FindIndex(Function(sat As Satelliti) sat.position = CInt(str_riga(19)))
                    ' The satellite name comes from an existing tabella1 entry at the same
                    ' position (field 19) when there is one, otherwise from field 11, so names
                    ' already present take precedence over imported ones.
                    If find_sat = -1 Then
                        str_satellite = str_riga(11)
                    Else
                        str_satellite = tabella1(find_sat).SatName
                    End If

                    ' The predicate given to the next FindIndex receives only the list item, so
                    ' the tuning values it compares against must be placed in these w_ fields
                    ' first.
                    w_pos = str_riga(19)
                    w_frq = str_riga(15)
                    w_symbrate = str_riga(16)
                    w_polar = str_riga(17)
                    w_fec = str_riga(18)

                    'cerco il satellite  in tabella
                    t = tabella1.FindIndex(AddressOf Select_tabella1_freq_possat_sr_pol_fec)
                    ' A new Satelliti gets the next id and the file's tuning fields. t is then set
                    ' to that id, and nSat counts it for the summary.
                    If t = -1 Then 'non trovato, aggiungo il satellite in tabella
                        tvabella1 = New Satelliti
                        tvabella1.SatName = str_satellite
                        tvabella1.fec_inner = CInt(str_riga(18))
                        tvabella1.flags = str_riga(21)
                        tvabella1.frequency = CInt(str_riga(15))
                        tvabella1.id = id_tabella1
                        tvabella1.inversion = str_riga(20)
                        tvabella1.modulation = str_riga(23)
                        tvabella1.pilot = str_riga(24)
                        tvabella1.polarization = CInt(str_riga(17))
                        tvabella1.position = CInt(str_riga(19))
                        tvabella1.rolloff = str_riga(25)
                        tvabella1.sp_NID = CInt(str_riga(13))
                        tvabella1.sp_TID = CInt(str_riga(12))
                        tvabella1.symbol_rate = CLng(str_riga(16))
                        tvabella1.system = str_riga(22)
                        tabella1.Add(tvabella1)
                        nSat = nSat + 1
                        t = id_tabella1
                        id_tabella1 = id_tabella1 + 1
                    End If


                    'cerco se il canale TV è già presente su db
                    w_frq = str_riga(15)
                    ' Second set of w_ fields, for the service lookup: frequency, polarization,
                    ' TID, SID, NID and the service type from field 5.
                    w_polar = str_riga(17)
                    w_tid = str_riga(12)
                    w_sid = str_riga(14)
                    w_nid = str_riga(13)
                    w_typechannel = CInt(str_riga(5))

                    x = tabella2.FindIndex(AddressOf Select_tb_traspPID_frq_pol_Tid_Sid_Nid_Type)
                    ' When no service matches, one is built from fields 4 and 7 to 44 and takes
                    ' the next id, and x becomes that id. When one matches, x holds the position
                    ' FindIndex returned. In both cases x is what the favourite entry stores as
                    ' id.
                    If x = -1 Then
                        'il canale televisivo non è in database, lo devo aggiungere
                        tvabella2 = New Trasponder_Service
                        tvabella2.id = id_tabella2
                        tvabella2.key = str_riga(9)
                        tvabella2.Provider = str_riga(10)
                        tvabella2.NomeCanale = str_riga(7)
                        tvabella2.NomeSatellite = str_satellite
                        tvabella2.NameSpaces = str_riga(4)
                        tvabella2.TID = CInt(str_riga(12))
                        tvabella2.NID = CInt(str_riga(13))
                        tvabella2.SID = CInt(str_riga(14))
                        tvabella2.frequency = CInt(str_riga(15))
                        tvabella2.SymRate = CInt(str_riga(16))
                        tvabella2.Polarization = CInt(str_riga(17))
                        tvabella2.FEC = CInt(str_riga(18))
                        tvabella2.satPos = CInt(str_riga(19))
                        tvabella2.Inversion = CInt(str_riga(20))
                        tvabella2.Flag = CInt(str_riga(21))
                        tvabella2.System = CInt(str_riga(22))
                        tvabella2.Modulation = CInt(str_riga(23))
                        tvabella2.pilot = CInt(str_riga(24))
                        tvabella2.RollOff = CInt(str_riga(25))
                        tvabella2.VPID = CInt(str_riga(26))
                        tvabella2.APID = CInt(str_riga(27))
                        tvabella2.TPID = CInt(str_riga(28))
                        tvabella2.PCRPID = CInt(str_riga(29))
                        tvabella2.AC3PID = CInt(str_riga(30))
                        tvabella2.VType = CInt(str_riga(31))
                        tvabella2.AudioChannel = CInt(str_riga(32))
                        tvabella2.AC3Delay = CInt(str_riga(33))
                        tvabella2.PCMDelay = CInt(str_riga(34))
                        tvabella2.SubtitlePD = CInt(str_riga(35))
                        tvabella2.SFlags = CInt(str_riga(36))
                        ' CBool accepts "True"/"False" or numeric text; any other text throws.
                        tvabella2.bNoSDT = CBool(str_riga(37))
                        tvabella2.bskip = CBool(str_riga(38))
                        tvabella2.bNoPMT = CBool(str_riga(39))
                        tvabella2.lock = CBool(str_riga(40))
                        tvabella2.ServiceIndex = CInt(str_riga(41))
                        tvabella2.type = CInt(str_riga(42))
                        tvabella2.az_Type = CInt(str_riga(43))
                        tvabella2.az_Flag = CInt(str_riga(44))

                        tabella2.Add(tvabella2)
                        x = id_tabella2
                        id_tabella2 = id_tabella2 + 1
                        nTV = nTV + 1
                    End If

                    ' Under setting 6, when the Select_tabella3_id lookup with w_id = x finds a
                    ' tabella3 entry, this row adds no favourite. Any satellite or service it
                    ' already added above stays.
                    If s_Setting_Corrente = 6 Then
                        w_id = x
                        find_Preferiti = tabella3.FindIndex(AddressOf Select_tabella3_id)
                        If find_Preferiti <> -1 Then
                            Continue While
                        End If
                    End If
                End If

                ' Every row reaching here, bouquet marker or channel, becomes one Preferiti entry
                ' under the current ryx.
                tb3 = New Preferiti
                ' Bouquet rows carry no service: the id is -1 and TID, SID and NID are zero, while
                ' the name and bouquet type come from fields 2 and 3.
                If str_riga(6) = 0 Then
                    'favorite bouquet
                    tb3.az_Flag = 0
                    tb3.az_Type = 0
                    tb3.BouquetName = str_riga(2)
                    tb3.bskip = False
                    tb3.FavoriteType = str_riga(6)
                    tb3.Flag = 0
                    tb3.id = -1  ' importante
                    tb3.IDBouquet = ryx
                    tb3.IDPreferiti = id_Preferiti
                    tb3.lock = False
                    tb3.NameSpaces = str_riga(4)
                    tb3.NID = 0
                    tb3.NomeCanale = str_riga(7)
                    tb3.NomeSatellite = str_satellite
                    tb3.ServiceType = CInt(str_riga(5))
                    tb3.SID = 0
                    tb3.TID = 0
                    tb3.TypeBouquet = CInt(str_riga(3))

                Else
                    ' Channel rows copy flags, lock, skip and the TID/NID/SID identifiers from the
                    ' file, and refer to the service through x.
                    tb3.az_Flag = CInt(str_riga(44))
                    tb3.az_Type = CInt(str_riga(43))
                    tb3.BouquetName = str_riga(2)
                    tb3.bskip = CBool(str_riga(38))
                    tb3.FavoriteType = CInt(str_riga(6))
                    tb3.Flag = CInt(str_riga(21))
                    tb3.id = x
                    tb3.IDBouquet = ryx
                    tb3.IDPreferiti = id_Preferiti
                    tb3.lock = CBool(str_riga(40))
                    tb3.NameSpaces = str_riga(4)
                    tb3.NID = CInt(str_riga(13))
                    tb3.NomeCanale = str_riga(7)
                    tb3.NomeSatellite = str_satellite
                    tb3.ServiceType = CInt(str_riga(5))
                    tb3.SID = CInt(str_riga(14))
                    tb3.TID = CInt(str_riga(12))
                    tb3.TypeBouquet = CInt(str_riga(3))
                End If

                ' id_Preferiti rises for every entry, so IDPreferiti stays unique across bouquets
                ' while IDBouquet groups them.
                tabella3.Add(tb3)
                nPref = nPref + 1
                id_Preferiti = id_Preferiti + 1

            End If

        End While

        fw.Close()

        Me.Cursor = Cursors.Default

        flag_import = True
        ' The msg057 template gets a line break for XXX and the three counters: YYY favourites,
        ' ZZZ satellites, WWW services. A file with one bouquet marker and three channels sharing
        ' one tuning not yet in tabella1 gives 4, 1 and 3.
        frmMessaggio.Testo = Replace(Replace(Replace(Replace(msg057, "XXX", vbLf), "YYY", nPref.ToString), "ZZZ", nSat.ToString), "WWW", nTV.ToString) & vbLf
        frmMessaggio.Tipo = "Display"
        frmMessaggio.Icona = 5
        frmMessaggio.ShowDialog()

        ' After import the selection and action buttons are enabled, and the data and grids are
        ' reloaded from the changed tables with the TV button checked.
        btselectTV.Enabled = True
        btSelectRadio.Enabled = True
        InizializzaDati()
        btselectTV.CheckState = CheckState.Checked
        PrimoCaricamentoGriglie()
        btSalva.Enabled = True
        btCompare.Enabled = True
        btADecoder.Enabled = True
        btConfigSat.Enabled = True

    End Sub

    ''' <summary>
    ''' Handles the export button: writes a title line, a header row and one line per tabella2
    ''' service; favourites and satellites are not written.
    ''' </summary>
    Private Sub EsportaDati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsportaDati.Click

        Dim DlgSave As New SaveFileDialog
        Dim NomeFile, str_riga, str_tipo As String
        Dim fw As IO.StreamWriter
        Dim xttb2 As Trasponder_Service

        DlgSave.Filter = "DogSettings-export (*.csv) |*.csv;"
        If DlgSave.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        NomeFile = DlgSave.FileName

        ' False opens the file for overwrite rather than append.
        fw = My.Computer.FileSystem.OpenTextFileWriter(NomeFile, False)

        ' The title line contains no ';', so a file written here fails the header check in
        ' ImportaBouquet_Click; the export and import formats are not interchangeable.
        fw.WriteLine("Dogsetting - list channel ")
        str_tipo = ""

        str_riga = ""
        str_riga = str_riga & "id;"
        str_riga = str_riga & "key;"
        str_riga = str_riga & "Provider;"
        str_riga = str_riga & "NomeCanale;"
        str_riga = str_riga & "NomeSatellite;"
        str_riga = str_riga & "TID;"
        str_riga = str_riga & "NID;"
        str_riga = str_riga & "SID;"
        str_riga = str_riga & "frequency;"
        str_riga = str_riga & "SymRate;"
        str_riga = str_riga & "Polarization;"
        str_riga = str_riga & "FEC;"
        str_riga = str_riga & "satPos;"
        str_riga = str_riga & "Inversion;"
        str_riga = str_riga & "Flag;"
        str_riga = str_riga & "System;"
        str_riga = str_riga & "Modulation;"
        str_riga = str_riga & "pilot;"
        str_riga = str_riga & "RollOff;"
        str_riga = str_riga & "VPID;"
        str_riga = str_riga & "APID;"
        str_riga = str_riga & "TPID;"
        str_riga = str_riga & "PCRPID;"
        str_riga = str_riga & "AC3PID;"
        str_riga = str_riga & "VType;"
        str_riga = str_riga & "AudioChannel;"
        str_riga = str_riga & "AC3Delay;"
        str_riga = str_riga & "PCMDelay;"
        str_riga = str_riga & "SubtitlePD;"
        str_riga = str_riga & "SFlags;"
        str_riga = str_riga & "bNoSDT;"
        str_riga = str_riga & "bskip;"
        str_riga = str_riga & "bNoPMT;"
        str_riga = str_riga & "lock;"
        str_riga = str_riga & "ServiceIndex;"
        str_riga = str_riga & "type;"
        str_riga = str_riga & "az_Type;"
        str_riga = str_riga & "az_Flag;"
        str_riga = str_riga & "az_Genere;"
        str_riga = str_riga & "sp_Audio_Lang;"
        str_riga = str_riga & "gi_Audio_num;"
        str_riga = str_riga & "gi_Audio_pid1;"
        str_riga = str_riga & "gi_Audio_pid2;"
        str_riga = str_riga & "gi_Audio_type1;"
        str_riga = str_riga & "gi_Audio_type2;"
        str_riga = str_riga & "gi_Audio_Lang1;"
        str_riga = str_riga & "gi_Audio_Lang2"
        fw.WriteLine(str_riga)

        str_riga = ""
        ' Each field is followed by ';' except the last, in the same way as the header row.
        For Each xttb2 In tabella2
            str_riga = ""
            str_riga = str_riga & xttb2.id.ToString & ";"
            str_riga = str_riga & xttb2.key & ";"
            str_riga = str_riga & xttb2.Provider & ";"
            str_riga = str_riga & xttb2.NomeCanale & ";"
            str_riga = str_riga & xttb2.NomeSatellite & ";"
            str_riga = str_riga & xttb2.TID.ToString & ";"
            str_riga = str_riga & xttb2.NID.ToString & ";"
            str_riga = str_riga & xttb2.SID.ToString & ";"
            str_riga = str_riga & xttb2.frequency.ToString & ";"
            str_riga = str_riga & xttb2.SymRate.ToString & ";"

            ' These seven values are written as the item the matching v_*_E2 collection returns
            ' for the stored integer, not as the number itself; Polarization 0 writes
            ' v_Polarization_E2.Item(0).
            str_riga += v_Polarization_E2.Item(xttb2.Polarization) + ";"
            str_riga += v_FEC_E2.Item(xttb2.FEC) + ";"

            str_riga = str_riga & xttb2.satPos.ToString & ";"
            str_riga += v_Inversion_E2.Item(xttb2.Inversion) + ";"
            str_riga = str_riga & xttb2.Flag.ToString & ";"
            str_riga += v_System_E2.Item(xttb2.System) + ";"
            str_riga += v_Modulation_E2.Item(xttb2.Modulation) + ";"
            str_riga += v_Pilot_E2.Item(xttb2.pilot) + ";"
            str_riga += v_RollOff_E2.Item(xttb2.RollOff) + ";"
            str_riga = str_riga & xttb2.VPID.ToString & ";"
            str_riga = str_riga & xttb2.APID.ToString & ";"
            str_riga = str_riga & xttb2.TPID.ToString & ";"
            str_riga = str_riga & xttb2.PCRPID.ToString & ";"
            str_riga = str_riga & xttb2.AC3PID.ToString & ";"
            str_riga = str_riga & xttb2.VType.ToString & ";"
            str_riga = str_riga & xttb2.AudioChannel.ToString & ";"
            str_riga = str_riga & xttb2.AC3Delay.ToString & ";"
            str_riga = str_riga & xttb2.PCMDelay.ToString & ";"
            str_riga = str_riga & xttb2.SubtitlePD.ToString & ";"
            str_riga = str_riga & xttb2.SFlags.ToString & ";"
            ' Boolean fields are written as True or False through ToString.
            str_riga = str_riga & xttb2.bNoSDT.ToString & ";"
            str_riga = str_riga & xttb2.bskip.ToString & ";"
            str_riga = str_riga & xttb2.bNoPMT.ToString & ";"
            str_riga = str_riga & xttb2.lock.ToString & ";"
            str_riga = str_riga & xttb2.ServiceIndex.ToString & ";"

            ' The numeric type becomes a label: 2 gives AUDIO; 1, 4 or 25 give TV; any other value
            ' gives DATI. The two sets do not overlap, so test order does not matter.
            str_tipo = "DATI"
            If xttb2.type = 2 Then str_tipo = "AUDIO"
            If xttb2.type = 1 Or xttb2.type = 4 Or xttb2.type = 25 Then str_tipo = "TV"

            str_riga = str_riga & str_tipo & ";"

            str_riga = str_riga & xttb2.az_Type.ToString & ";"
            str_riga = str_riga & xttb2.az_Flag.ToString & ";"
            ' These fields are appended as they are stored, without conversion or separator
            ' handling of their contents.
            str_riga = str_riga & xttb2.az_Genere & ";"
            str_riga = str_riga & xttb2.sp_Audio_Lang & ";"
            str_riga = str_riga & xttb2.gi_Audio_num.ToString & ";"
            str_riga = str_riga & xttb2.gi_Audio_pid & ";"
            str_riga = str_riga & xttb2.gi_Audio_type & ";"
            str_riga = str_riga & xttb2.gi_Audio_Lang


            fw.WriteLine(str_riga)

        Next

        fw.Close()

        ' The confirmation is shown before the cursor is reset, so the wait cursor stays up while
        ' the dialog is open.
        frmMessaggio.Testo = msg055 & vbLf
        frmMessaggio.Tipo = "Display"
        frmMessaggio.Icona = 5
        frmMessaggio.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region



End Class
