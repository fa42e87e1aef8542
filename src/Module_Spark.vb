' Loads a receiver channel list from six XML files into in-memory tables, and writes those tables
' back out. The files are sat.xml and sat_t.xml for satellites and transponders, tv_prog.xml and
' radio_prog.xml for services, and tv_fav.xml and radio_fav.xml for favourite bouquets. The
' readers fill the mirror tables w_tb_spSatellite and w_tb_spService and the working tables
' w_tabella1, w_tabella2 and w_tabella3. Each reader looks up or appends to what an earlier one
' built, so they run in the order satellites, terrestrial, TV, radio, TV favourites, radio
' favourites. Conversione_SP goes the other way: it rebuilds the mirror tables from tabella1 to
' tabella3 after a capacity check and an optional PID update, and AdeguaTabelle_SP reconciles them
' after edits. The writers serialise the mirror tables and w_tabella3, splitting rows by longitude
' 8888, by service_type and by TypeBouquet.
Imports System.Xml

Module Module_Spark
    ''' <summary>
    ''' These are running bouquet and favourite-row counters shared by both favourite readers and
    ''' AdeguaTabelle_SP. ReadTvFavXML resets them to -1 and ReadRadioFavXML continues from the
    ''' values it leaves, so IDs stay unique across TV and radio rows.
    ''' </summary>
    Dim id_count_bouquet As Integer = -1
    Dim id_count_preferiti As Integer = -1

    ''' <summary>
    ''' Reads sat.xml into w_tb_spSatellite and w_tabella1. wpath must end with a separator, because
    ''' the file name is appended to it directly. A sat element yields a header row; each
    ''' transponder element after it yields a full row repeating that satellite's settings plus its
    ''' own tuning data. Each transponder also gets a Satelliti entry, which ReadTVProgXML and
    ''' ReadRadioProgXML search by tp_key.
    ''' </summary>
    Public Sub ReadSatXML(ByVal wpath As String)
        Dim w_progdb_version As String = String.Empty
        Dim w_num_tuner As Integer = 0

        '** riferimenti al satellite
        Dim rd_sat_key As Integer = 0
        Dim w_sat_key As String = String.Empty
        Dim w_name As String = String.Empty
        Dim rd_longitude As Integer = 0
        Dim w_longitude As String = String.Empty
        Dim w_satType As String = String.Empty
        Dim w_tuner_type_idex As String = String.Empty
        Dim w_lnb As String = String.Empty
        Dim w_k22 As String = String.Empty
        Dim w_v12 As String = String.Empty
        Dim w_diseq10 As String = String.Empty
        Dim w_diseq11 As String = String.Empty
        Dim w_power As String = String.Empty
        Dim w_motor As String = String.Empty
        Dim w_userFreq As String = String.Empty

        ' dichiarazioni riferimento
        Dim rd_id As String = String.Empty
        Dim rd_tp_key As Integer = 0
        Dim rd_network_id As String = String.Empty
        Dim rd_tp_sat_key As Integer = 0
        Dim rd_provider As String = String.Empty
        Dim rd_transport_stream_id As Integer = 0
        Dim rd_service_type As String = String.Empty
        Dim rd_original_network_id As Integer = 0
        Dim rd_frequency_di As String = String.Empty
        Dim rd_frequency As Integer = 0
        Dim rd_symbol_rate_di As String = String.Empty
        Dim rd_symbol_rate As Integer = 0
        Dim rd_fec_inner As String = String.Empty
        Dim rd_polarization_type As String = String.Empty
        Dim rd_polarization As String = String.Empty

        Dim w_count_id As Integer = -1
        Dim w_count_tp As Integer = -1

        ' inizializza la tabella1 dei transponder e la tabella xml dei satelliti
        w_tabella1.Clear()
        ' Together with the clear just above, this empties both tables; only this reader does so.
        ' ReadSat_T_XML appends to the same tables, so it has to run after this one.
        w_tb_spSatellite.Clear()

        ' lettura file xml
        Dim rd_file = ApreFile(wpath + "sat.xml", System.Text.Encoding.GetEncoding("UTF-8"))

        ' ApreFile may return a reader on a patched temporary copy rather than on sat.xml itself.
        ' Either way rd_file is the stream closed at the end or on a read error.
        Dim xmlFile As XmlReader
        xmlFile = XmlReader.Create(rd_file)

        ' Pulls nodes one at a time. The element checks below run on every node except end tags;
        ' whitespace and the declaration simply match none of the element names.
        Do While (xmlFile.EOF = False)
            Try
                xmlFile.Read()
            Catch ex As Exception
                ' A malformed document stops the import at the failing node. The reader and the
                ' file are closed, and rows added before that point stay in the tables.
                xmlFile.Close()
                rd_file.Close()
                Exit Sub
            End Try
            Dim x1 As New Satelliti
            If Not xmlFile.NodeType = XmlNodeType.EndElement Then
                If xmlFile.Name = "satellites" Then         ' Questa è l'intestazione
                    ' The root's progdb_version is kept and stamped on every following row, so
                    ' each satellite and transponder carries the version of its source file.
                    w_progdb_version = xmlFile.GetAttribute("progdb_version")
                    ' tuner_num is read here, but the writers always emit fixed tuner_num values
                    ' of their own.
                    w_num_tuner = xmlFile.GetAttribute("tuner_num")

                End If

                ' The satellite's settings stay in the w_ variables after this element, because
                ' the transponder elements that follow reuse them for their own rows.
                If xmlFile.Name = "sat" Then         ' Questo è un satellite
                    w_sat_key = xmlFile.GetAttribute("sat_key")
                    ' GetAttribute returns Nothing for an absent attribute, and TryParse then
                    ' fails and sets rd_sat_key to 0. So a missing or non-numeric key becomes 0,
                    ' not an error.
                    Integer.TryParse(w_sat_key, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_sat_key)

                    w_name = xmlFile.GetAttribute("name")
                    w_longitude = xmlFile.GetAttribute("longitude")
                    Integer.TryParse(w_longitude, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_longitude)

                    w_satType = xmlFile.GetAttribute("sat_type")
                    w_tuner_type_idex = xmlFile.GetAttribute("tuner_type_idex")
                    w_lnb = xmlFile.GetAttribute("lnb")
                    w_k22 = xmlFile.GetAttribute("k22")
                    w_v12 = xmlFile.GetAttribute("v12")
                    w_diseq10 = xmlFile.GetAttribute("diseqc1.0")
                    w_diseq11 = xmlFile.GetAttribute("diseqc1.1")
                    w_power = xmlFile.GetAttribute("power")
                    w_motor = xmlFile.GetAttribute("motor")
                    w_userFreq = xmlFile.GetAttribute("UserFreq")

                    ' popola la tabella dei satelliti del file xml
                    Dim tb_sp_sat As New sp_Satellite
                    ' Each text setting is stored as its index in the matching v_..._SP list.
                    ' WriteSatXML turns the index back into text with Item(index), so both must
                    ' use the same list order.
                    tb_sp_sat.diseqc1_0 = FindIndex(v_DISEQC1_0_SP, w_diseq10)
                    tb_sp_sat.diseqc1_1 = FindIndex(v_DISEQC1_1_SP, w_diseq11)
                    tb_sp_sat.k22 = FindIndex(v_K22_SP, w_k22)
                    tb_sp_sat.lnb = FindIndex(v_LNB_SP, w_lnb)
                    ' Longitude is the field the writers use to choose between sat.xml and
                    ' sat_t.xml. A satellite parsed here with longitude 8888 would be written to
                    ' sat_t.xml instead.
                    tb_sp_sat.longitude = rd_longitude
                    tb_sp_sat.motor = FindIndex(v_MOTOR_SP, w_motor)
                    tb_sp_sat.name = w_name
                    tb_sp_sat.power = FindIndex(v_POWER_SP, w_power)
                    tb_sp_sat.progdb_version = w_progdb_version
                    tb_sp_sat.sat_key = rd_sat_key               ' riferimento al satellite
                    tb_sp_sat.sat_type = FindIndex(v_SAT_TYPE_SP, w_satType)
                    ' tp_key -1 marks a satellite header row. WriteSatXML opens a new sat element
                    ' for each such row and nests every later non-header row under it.
                    tb_sp_sat.tp_key = -1
                    tb_sp_sat.tuner_type_idex = w_tuner_type_idex
                    ' UserFreq is kept as the raw attribute text and written back unchanged.
                    tb_sp_sat.UserFreq = w_userFreq
                    tb_sp_sat.v12 = FindIndex(v_V12_SP, w_v12)

                    'Inserisce nella tabella
                    w_tb_spSatellite.Add(tb_sp_sat)
                    ' Header rows are counted here. This count is not used to key any table.
                    w_count_id = w_count_id + 1

                End If

                ' A transponder element carries its own sat_key, but the row below uses rd_sat_key
                ' from the last sat element read. The link to a satellite therefore comes from
                ' document order, not from the attribute.
                If xmlFile.Name = "transponder" Then         ' Questo è un transponder

                    ' riempie le variabili con gli attributi passati
                    rd_id = xmlFile.GetAttribute("tp_key")
                    Integer.TryParse(rd_id, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_tp_key)

                    rd_network_id = xmlFile.GetAttribute("sat_key")
                    Integer.TryParse(rd_network_id, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_tp_sat_key)

                    ' The reused variable names do not match their contents. rd_provider carries
                    ' transport_stream_id, rd_service_type carries original_network_id, and
                    ' rd_polarization_type carries modulation_mode.
                    rd_provider = xmlFile.GetAttribute("transport_stream_id")
                    Integer.TryParse(rd_provider, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_transport_stream_id)

                    rd_service_type = xmlFile.GetAttribute("original_network_id")
                    Integer.TryParse(rd_service_type, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_original_network_id)

                    rd_frequency_di = xmlFile.GetAttribute("frequency")
                    ' frequency and symbol_rate stay as read in w_tb_spSatellite, for example
                    ' 11766 and 27500. Only the w_tabella1 copy below is scaled.
                    Integer.TryParse(rd_frequency_di, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_frequency)

                    rd_symbol_rate_di = xmlFile.GetAttribute("symbol_rate")
                    Integer.TryParse(rd_symbol_rate_di, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_symbol_rate)

                    rd_fec_inner = xmlFile.GetAttribute("fec")
                    rd_polarization_type = xmlFile.GetAttribute("modulation_mode")
                    rd_polarization = xmlFile.GetAttribute("polarization")
                    w_count_tp = w_count_tp + 1

                    ' popola la tabella dei satelliti del file xml
                    Dim tb_sp_sat As New sp_Satellite
                    ' The row copies the enclosing satellite's LNB, DiSEqC, power and motor
                    ' settings so it stands alone. It then adds this transponder's FEC, modulation
                    ' and polarization, each as an index into its _SP list.
                    tb_sp_sat.diseqc1_0 = FindIndex(v_DISEQC1_0_SP, w_diseq10)
                    tb_sp_sat.diseqc1_1 = FindIndex(v_DISEQC1_1_SP, w_diseq11)
                    tb_sp_sat.fec = FindIndex(v_FEC_SP, rd_fec_inner)
                    tb_sp_sat.frequency = rd_frequency
                    tb_sp_sat.k22 = FindIndex(v_K22_SP, w_k22)
                    tb_sp_sat.lnb = FindIndex(v_LNB_SP, w_lnb)
                    tb_sp_sat.longitude = rd_longitude
                    tb_sp_sat.modulation_mode = FindIndex(v_MODULATION_SP, rd_polarization_type)
                    tb_sp_sat.motor = FindIndex(v_MOTOR_SP, w_motor)
                    tb_sp_sat.name = w_name
                    tb_sp_sat.original_network_id = rd_original_network_id
                    tb_sp_sat.polarization = FindIndex(v_POLAR_SP, rd_polarization)
                    tb_sp_sat.power = FindIndex(v_POWER_SP, w_power)
                    tb_sp_sat.progdb_version = w_progdb_version
                    tb_sp_sat.sat_key = rd_sat_key               ' riferimento al satellite
                    tb_sp_sat.sat_type = FindIndex(v_SAT_TYPE_SP, w_satType)
                    tb_sp_sat.symbol_rate = rd_symbol_rate
                    tb_sp_sat.tp_key = rd_tp_key            ' riferimento alla tabella transponder tb_tp
                    tb_sp_sat.transport_stream_id = rd_transport_stream_id
                    tb_sp_sat.tuner_type_idex = w_tuner_type_idex
                    tb_sp_sat.UserFreq = w_userFreq
                    tb_sp_sat.v12 = FindIndex(v_V12_SP, w_v12)

                    'Inserisce nella tabella
                    w_tb_spSatellite.Add(tb_sp_sat)


                    ' This Satelliti entry is what the service readers find by tp_key. Its FEC,
                    ' modulation and polarization are indexed against the v_..._E2 lists, which
                    ' are separate from the _SP lists used above.
                    Dim n1 As New Satelliti
                    n1.fec_inner = FindIndex(v_FEC_E2, rd_fec_inner)
                    n1.flags = 0
                    ' Both values are scaled by 1000, so 11766 becomes 11766000 and a symbol_rate
                    ' of 27500 becomes 27500000. Conversione_SP divides satellite values by 1000
                    ' again when it rebuilds sat.xml rows.
                    n1.frequency = rd_frequency * 1000
                    n1.id = rd_tp_key
                    n1.modulation = FindIndex(v_Modulation_E2, rd_polarization_type)
                    n1.polarization = FindIndex(v_Polarization_E2, rd_polarization)
                    ' position is the satellite's longitude. The service readers copy it into
                    ' satPos, where Conversione_SP uses it to group transponders under satellite
                    ' headers.
                    n1.position = rd_longitude
                    n1.SatName = w_name
                    n1.symbol_rate = rd_symbol_rate * 1000
                    n1.sp_TID = rd_transport_stream_id
                    n1.sp_NID = rd_original_network_id

                    ' Entries are appended in document order, and the service lookup returns the
                    ' first entry whose id matches.
                    w_tabella1.Add(n1)


                End If
            End If
        Loop

        'tutto letto
        rd_file.Close()

        ' Closing the underlying stream and then the XmlReader created over it releases the file,
        ' or the temporary copy, for the next reader.
        rd_file.Dispose()

        xmlFile.Close()
        xmlFile = Nothing
    End Sub
    ''' <summary>
    ''' Reads sat_t.xml into the same two tables without clearing them, so its rows follow those of
    ''' ReadSatXML. Every row gets longitude 8888 and every Satelliti entry position 8888.
    ''' WriteSat_T_XML, WriteSatXML, Conversione_SP and the service lookups all use that value to
    ''' pick these entries out. There are no LNB or DiSEqC settings here, only frequency, band and
    ''' channel_no per transponder.
    ''' </summary>
    Public Sub ReadSat_T_XML(ByVal wpath As String)
        Dim w_progdb_version As String = String.Empty
        Dim w_num_tuner As Integer = 0

        '** riferimenti al satellite
        Dim rd_sat_key As Integer = 0
        Dim w_sat_key As String = String.Empty
        Dim w_name As String = String.Empty
        Dim w_satType As String = String.Empty
        Dim w_tuner_type_idex As String = String.Empty

        ' dichiarazioni riferimento
        Dim rd_id As String = String.Empty
        Dim rd_tp_key As Integer = 0
        Dim rd_network_id As String = String.Empty
        Dim rd_tp_sat_key As Integer = 0
        Dim rd_frequency_di As String = String.Empty
        Dim rd_frequency As Integer = 0
        Dim w_band As String = String.Empty
        Dim w_channel_no As String = String.Empty

        Dim w_count_id As Integer = -1
        Dim w_count_tp As Integer = -1

        ' As in ReadSatXML, wpath must end with a separator because the file name is concatenated
        ' directly.
        Dim rd_file = ApreFile(wpath + "sat_t.xml", System.Text.Encoding.GetEncoding("UTF-8"))    ' legge il file sat_t.xml
        Dim xmlFile As XmlReader

        xmlFile = XmlReader.Create(rd_file)

        ' Uses the same node loop and read-error handling as ReadSatXML: a parse failure ends the
        ' import with rows added so far kept.
        Do While (xmlFile.EOF = False)
            Try
                xmlFile.Read()
            Catch ex As Exception
                xmlFile.Close()
                rd_file.Close()
                Exit Sub
            End Try
            Dim x1 As New Satelliti
            If Not xmlFile.NodeType = XmlNodeType.EndElement Then
                If xmlFile.Name = "satellites" Then         ' Questa è l'intestazione
                    w_progdb_version = xmlFile.GetAttribute("progdb_version")
                    w_num_tuner = xmlFile.GetAttribute("tuner_num")
                End If

                ' A sat element here becomes a header row with tp_key -1, exactly as in
                ' ReadSatXML, but only its key, name and tuner index are read.
                If xmlFile.Name = "sat" Then         ' Questo è un satellite
                    w_sat_key = xmlFile.GetAttribute("sat_key")
                    Integer.TryParse(w_sat_key, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_sat_key)

                    w_name = xmlFile.GetAttribute("name")
                    w_satType = xmlFile.GetAttribute("sat_type")
                    w_tuner_type_idex = xmlFile.GetAttribute("tuner_type_idex")
                    Dim tb_sp_sat As New sp_Satellite
                    tb_sp_sat.name = w_name
                    tb_sp_sat.progdb_version = w_progdb_version
                    tb_sp_sat.sat_key = rd_sat_key               ' riferimento al satellite
                    tb_sp_sat.tp_key = -1
                    ' 8888 sends this header to sat_t.xml on write, and WriteSatXML skips every
                    ' row with this longitude.
                    tb_sp_sat.longitude = 8888
                    tb_sp_sat.tuner_type_idex = w_tuner_type_idex

                    'Inserisce nella tabella
                    w_tb_spSatellite.Add(tb_sp_sat)
                    w_count_id = w_count_id + 1
                End If


                ' Transponders are tied to the last sat element read, as in ReadSatXML. The
                ' transponder's own sat_key attribute is parsed but does not decide the row's
                ' satellite.
                If xmlFile.Name = "transponder" Then

                    ' riempie le variabili con gli attributi passati
                    rd_id = xmlFile.GetAttribute("tp_key")
                    Integer.TryParse(rd_id, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_tp_key)

                    rd_network_id = xmlFile.GetAttribute("sat_key")
                    Integer.TryParse(rd_network_id, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_tp_sat_key)

                    rd_frequency_di = xmlFile.GetAttribute("frequency")
                    Integer.TryParse(rd_frequency_di, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_frequency)

                    w_band = xmlFile.GetAttribute("band")
                    w_channel_no = xmlFile.GetAttribute("channel_no")
                    w_count_tp = w_count_tp + 1

                    ' popola la tabella tb_tp del file xml
                    Dim tb_sp_sat As New sp_Satellite
                    ' The frequency is stored unscaled here. It is multiplied by 1000 only in the
                    ' Satelliti copy below, as in ReadSatXML.
                    tb_sp_sat.frequency = rd_frequency
                    tb_sp_sat.name = w_name
                    tb_sp_sat.progdb_version = w_progdb_version
                    tb_sp_sat.sat_key = rd_sat_key               ' riferimento al satellite
                    tb_sp_sat.sat_type = FindIndex(v_SAT_TYPE_SP, 2)             ' digitale terrestre
                    tb_sp_sat.tp_key = rd_tp_key            ' riferimento alla tabella transponder tb_tp
                    tb_sp_sat.tuner_type_idex = w_tuner_type_idex
                    tb_sp_sat.longitude = 8888
                    ' band and channel_no are kept as the text read, and WriteSat_T_XML writes
                    ' them back unchanged.
                    tb_sp_sat.band = w_band
                    tb_sp_sat.channel_no = w_channel_no
                    'Inserisce nella tabella sp_Satellite
                    w_tb_spSatellite.Add(tb_sp_sat)


                    ' Only id, position, frequency and name are set on this entry. The FEC, symbol
                    ' rate, polarization and network ID fields that ReadTVProgXML copies from it
                    ' stay at their defaults for terrestrial services.
                    Dim n1 As New Satelliti
                    n1.flags = 0
                    ' Position 8888 is what Conversione_SP later checks in satPos to give a
                    ' service sat_key 65 and keep its frequency unscaled.
                    n1.position = 8888
                    n1.frequency = rd_frequency * 1000
                    n1.id = rd_tp_key
                    n1.SatName = w_name

                    w_tabella1.Add(n1)


                End If
            End If
        Loop

        'tutto letto
        rd_file.Close()
        rd_file.Dispose()

        xmlFile.Close()
        xmlFile = Nothing
    End Sub
    ''' <summary>
    ''' Reads tv_prog.xml into w_tb_spService and w_tabella2, clearing both first. Each prog element
    ''' always produces an sp_service row with service_type 0. A Trasponder_Service row is added to
    ''' w_tabella2 only when the prog's tp_key is found in w_tabella1, so both satellite readers
    ''' must run first. The service's satellite name and tuning data come from that transponder
    ''' entry, not from tv_prog.xml.
    ''' </summary>
    Public Sub ReadTVProgXML(ByVal wpath As String)
        Dim w_progdb_version As String = String.Empty
        Dim w_num_tuner As Integer = 0
        Dim rd_sat_key As Integer = 0
        Dim rd_id As String = String.Empty
        Dim rd_service_id As String = String.Empty
        Dim rd_service_key As Integer = 0
        Dim rd_provider As String = String.Empty
        Dim rd_idex As Integer = 0
        Dim rd_sp_NID As String = String.Empty
        Dim rd_tp_key As Integer = 0
        Dim w_service_id As String = String.Empty
        Dim rd_sid As Integer = 0
        Dim w_pmt_pid As String = String.Empty
        Dim rd_pmt_pid As Integer = 0
        Dim w_video_pid As String = String.Empty
        Dim rd_video_pid As Integer = 0
        Dim w_audio_pid As String = String.Empty
        Dim rd_audio_pid As Integer = 0
        Dim w_pcr_pid As String = String.Empty
        Dim rd_pcr_pid As Integer = 0
        Dim w_block As String = String.Empty
        Dim rd_block As Integer = 0
        Dim w_bskip As String = String.Empty
        Dim rd_bskip As Integer = 0
        Dim w_service_id_type As String = String.Empty
        Dim genere As Integer = 0
        Dim w_audio_lang As String = String.Empty
        Dim w_audio_type As String = String.Empty
        Dim w_video_type As String = String.Empty
        Dim w_provider As String = String.Empty
        Dim w_encrypt As String = String.Empty
        Dim w_service_type As String = String.Empty
        Dim rd_service_type As String

        Dim w_count_id As Integer = -1
        Dim w_found As Integer = -1

        ' inizializza la tabella2 dei servizi e la tabella service xml dei satelliti
        w_tabella2.Clear()
        ' Only this reader clears the service tables; ReadRadioProgXML appends to them and must
        ' follow.
        w_tb_spService.Clear()


        Dim rd_file = ApreFile(wpath + "tv_prog.xml", System.Text.Encoding.GetEncoding("UTF-8"))    ' legge il file tv_prog.xml
        Dim xmlFile As XmlReader
        xmlFile = XmlReader.Create(rd_file)
        ' Same node loop as the satellite readers, keyed on the programs root and prog elements.
        Do While (xmlFile.EOF = False)
            Try
                xmlFile.Read()
            Catch ex As XmlException
                ' Only XmlException reaches this handler, whereas the other readers handle any
                ' exception from Read.
                xmlFile.Close()
                rd_file.Close()
                Exit Sub
            End Try
            Dim x1_service As New Satelliti
            If Not xmlFile.NodeType = XmlNodeType.EndElement Then
                If xmlFile.Name = "programs" Then         ' trova l'intestazione con progdb_version
                    w_progdb_version = xmlFile.GetAttribute("progdb_version")
                End If
                If xmlFile.Name = "prog" Then         ' Questo è un servizio
                    ' riempie le variabili con gli attributi passati
                    rd_id = xmlFile.GetAttribute("sat_key")
                    ' Every numeric attribute below goes through TryParse, so a missing or
                    ' malformed value becomes 0 rather than stopping the import.
                    Integer.TryParse(rd_id, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_sat_key)

                    rd_sp_NID = xmlFile.GetAttribute("tp_key")
                    Integer.TryParse(rd_sp_NID, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_tp_key)

                    rd_service_id = xmlFile.GetAttribute("service_key")
                    Integer.TryParse(rd_service_id, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_service_key)

                    rd_provider = xmlFile.GetAttribute("tuner_type_idex")
                    Integer.TryParse(rd_provider, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_idex)

                    ' sat_type stays text here and is turned into an index through v_SAT_TYPE_SP
                    ' further down.
                    rd_service_type = xmlFile.GetAttribute("sat_type")              ' tipo 0,1

                    w_service_id = xmlFile.GetAttribute("service_id")
                    Integer.TryParse(w_service_id, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_sid)

                    w_pmt_pid = xmlFile.GetAttribute("pmt_pid")
                    Integer.TryParse(w_pmt_pid, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_pmt_pid)

                    w_video_pid = xmlFile.GetAttribute("video_pid")
                    Integer.TryParse(w_video_pid, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_video_pid)

                    w_audio_pid = xmlFile.GetAttribute("audio_pid")
                    Integer.TryParse(w_audio_pid, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_audio_pid)

                    w_pcr_pid = xmlFile.GetAttribute("pcr_pid")
                    Integer.TryParse(w_pcr_pid, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_pcr_pid)

                    w_block = xmlFile.GetAttribute("block")
                    Integer.TryParse(w_block, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_block)

                    w_bskip = xmlFile.GetAttribute("bskip")
                    Integer.TryParse(w_bskip, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_bskip)


                    w_audio_lang = xmlFile.GetAttribute("audio_lang")
                    w_audio_type = xmlFile.GetAttribute("audio_type")
                    w_video_type = xmlFile.GetAttribute("video_type")
                    w_provider = xmlFile.GetAttribute("provider")
                    w_encrypt = xmlFile.GetAttribute("encrypt")
                    ' The hd attribute parses into genere. A value of 0 marks a standard service
                    ' and any other integer an HD one; this drives the hd flag, the type and bit 6
                    ' of az_Flag below.
                    w_service_id_type = xmlFile.GetAttribute("hd")
                    Integer.TryParse(w_service_id_type, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, genere)
                    w_service_type = xmlFile.GetAttribute("name")

                    w_count_id = w_count_id + 1

                    ' popola la tabella dei servizi del file xml
                    Dim tb_sp_servi As New sp_service
                    tb_sp_servi.audio_lang = w_audio_lang
                    tb_sp_servi.audio_pid = rd_audio_pid
                    ' Any non-zero block or bskip value maps to True, so 2 reads the same as 1.
                    ' The writers emit True back as 1.
                    tb_sp_servi.block = IIf(rd_block = 0, False, True)
                    tb_sp_servi.bskip = IIf(rd_bskip = 0, False, True)
                    tb_sp_servi.encrypt = w_encrypt
                    tb_sp_servi.hd = IIf(genere = 0, False, True)

                    tb_sp_servi.name = w_service_type        '   nome servizio
                    tb_sp_servi.pcr_pid = rd_pcr_pid
                    tb_sp_servi.pmt_pid = rd_pmt_pid
                    tb_sp_servi.provider = w_provider
                    tb_sp_servi.sat_key = rd_sat_key          ' riferimento al satellite
                    tb_sp_servi.sat_type = FindIndex(v_SAT_TYPE_SP, rd_service_type)
                    tb_sp_servi.service_id = rd_sid
                    tb_sp_servi.service_key = rd_service_key                ' in tv_prog.xml chiave multipla con tp_key
                    ' service_type 0 is the TV marker. WriteTVProgXML writes only rows with 0, and
                    ' WriteRadioProgXML only rows with 1.
                    tb_sp_servi.service_type = 0
                    tb_sp_servi.tp_key = rd_tp_key            ' riferimento alla tabella transponder tb_tp
                    tb_sp_servi.tuner_type_idex = rd_idex
                    tb_sp_servi.video_pid = rd_video_pid
                    tb_sp_servi.video_type = FindIndex(v_AUDIO_VIDEO_TYPE, w_video_type)
                    tb_sp_servi.audio_type = FindIndex(v_AUDIO_VIDEO_TYPE, w_audio_type)
                    'Inserisce nella tabella
                    w_tb_spService.Add(tb_sp_servi)


                    ' The Trasponder_Service row uses service_key as its id. The favourite readers
                    ' look up this key, and AdeguaTabelle_SP compares it with
                    ' sp_service.service_key.
                    Dim n1_service As New Trasponder_Service
                    ' popola la tabella tb_tp del file xml
                    n1_service.id = rd_service_key
                    n1_service.APID = rd_audio_pid
                    n1_service.VPID = rd_video_pid
                    n1_service.SID = rd_sid
                    n1_service.PCRPID = rd_pcr_pid
                    ' pmt_pid fills both SubtitlePD and TPID. Conversione_SP and AdeguaTabelle_SP
                    ' read the PMT PID back from SubtitlePD.
                    n1_service.SubtitlePD = rd_pmt_pid
                    n1_service.TPID = rd_pmt_pid
                    n1_service.lock = IIf(rd_block = 0, False, True)
                    n1_service.bskip = IIf(rd_bskip = 0, False, True)

                    ' Bit value 4 of az_Flag is set when encrypt has any text other than the
                    ' literal NULL, and cleared when it is empty or NULL. AdeguaTabelle_SP reads
                    ' the same bit to rebuild the encrypt attribute.
                    n1_service.az_Flag = IIf(w_encrypt <> "" And w_encrypt <> "NULL", n1_service.az_Flag Or 4, n1_service.az_Flag And Not 4) 'Flag per il crypt
                    ' type 1 marks a standard TV service and 25 an HD one. Conversione_SP and
                    ' AdeguaTabelle_SP derive HD back from type 25.
                    n1_service.type = IIf(genere = 0, 1, 25)                                ' tv
                    ' Bit 6 (value 64) mirrors the hd attribute the way bit value 4 mirrors
                    ' encrypt. For example, an encrypted service with hd=1 ends with both 4 and 64
                    ' set, an az_Flag of 68 if no other bits were set.
                    n1_service.az_Flag = IIf(genere = 0, n1_service.az_Flag And Not (1 << 6), n1_service.az_Flag Or (1 << 6))              ' HD
                    n1_service.NomeCanale = w_service_type
                    n1_service.Provider = w_provider

                    'approfitta dell'interrogazione a sat.xml per trasferire i dati del transponder
                    ' Implementazione dei dati di satellite, frequenza e polarizzazione
                    w_id = rd_tp_key ' associato al tp_key recupera il satellite, frequenza, polarizzazione dalla tabella1

                    ' Select_tabella1_id receives only the list item, so the key comes through the
                    ' shared w_id set just above. FindIndex returns the first matching entry when
                    ' a tp_key repeats.
                    w_found = w_tabella1.FindIndex(AddressOf Select_tabella1_id)

                    ' A service whose transponder is missing is reported by tp_key in a message
                    ' box and left out of w_tabella2, though its sp_service row has already been
                    ' added.
                    If w_found = -1 Then
                        MsgBox("Record : " + rd_tp_key.ToString() + " non trovato")
                    Else

                        ' All tuning fields come from the matched w_tabella1 entry. Frequency and
                        ' symbol rate are therefore already scaled by 1000, and position becomes
                        ' satPos.
                        n1_service.NomeSatellite = w_tabella1(w_found).SatName
                        n1_service.frequency = w_tabella1(w_found).frequency
                        n1_service.FEC = w_tabella1(w_found).fec_inner
                        n1_service.SymRate = w_tabella1(w_found).symbol_rate
                        n1_service.satPos = w_tabella1(w_found).position
                        n1_service.Polarization = w_tabella1(w_found).polarization
                        n1_service.Inversion = w_tabella1(w_found).inversion
                        n1_service.System = w_tabella1(w_found).system
                        n1_service.Modulation = w_tabella1(w_found).modulation
                        n1_service.NID = w_tabella1(w_found).sp_NID
                        n1_service.TID = w_tabella1(w_found).sp_TID
                        ' calcola namespace per importazione
                        n1_service.NameSpaces = CalculateNamespace(n1_service.satPos, n1_service.frequency, n1_service.NID, n1_service.TID)
                        ' Only services with a resolved transponder reach w_tabella2, so the
                        ' favourite readers cannot link a prog whose transponder was missing.
                        w_tabella2.Add(n1_service)
                    End If


                End If
            End If


        Loop

        'tutto letto
        rd_file.Close()
        rd_file.Dispose()

        xmlFile.Close()
        xmlFile = Nothing
    End Sub
    ''' <summary>
    ''' Works like ReadTVProgXML for radio_prog.xml, but appends to w_tabella2 and w_tb_spService
    ''' without clearing them, so it must follow the TV reader. Rows get service_type 1 and a
    ''' Trasponder_Service type of 2. WriteRadioProgXML and Conversione_SP use those values to
    ''' recognise radio.
    ''' </summary>
    Public Sub ReadRadioProgXML(ByVal wpath As String)
        Dim w_progdb_version As String = String.Empty
        Dim w_num_tuner As Integer = 0
        Dim rd_sat_key As Integer = 0
        Dim rd_id As String = String.Empty
        Dim rd_service_id As String = String.Empty
        Dim rd_service_key As Integer = 0
        Dim rd_provider As String = String.Empty
        Dim rd_idex As Integer = 0
        Dim rd_sp_NID As String = String.Empty
        Dim rd_tp_key As Integer = 0
        Dim w_service_id As String = String.Empty
        Dim rd_sid As Integer = 0
        Dim w_pmt_pid As String = String.Empty
        Dim rd_pmt_pid As Integer = 0
        Dim w_video_pid As String = String.Empty
        Dim rd_video_pid As Integer = 0
        Dim w_audio_pid As String = String.Empty
        Dim rd_audio_pid As Integer = 0
        Dim w_pcr_pid As String = String.Empty
        Dim rd_pcr_pid As Integer = 0
        Dim w_block As String = String.Empty
        Dim rd_block As Integer = 0
        Dim w_bskip As String = String.Empty
        Dim rd_bskip As Integer = 0
        Dim w_service_id_type As String = String.Empty
        Dim genere As Integer = 0
        Dim w_audio_lang As String = String.Empty
        Dim w_audio_type As String = String.Empty
        Dim w_video_type As String = String.Empty
        Dim w_provider As String = String.Empty
        Dim w_encrypt As String = String.Empty
        Dim w_service_type As String = String.Empty
        Dim rd_service_type As String

        Dim w_count_id As Integer = w_tabella2.Count
        Dim w_posErrore As Integer = -1



        ' The file name is appended to wpath directly, as in the other readers.
        Dim rd_file = ApreFile(wpath + "radio_prog.xml", System.Text.Encoding.GetEncoding("UTF-8"))    ' legge il file radio_prog.xml
        Dim xmlFile As XmlReader
        xmlFile = XmlReader.Create(rd_file)
        Do While (xmlFile.EOF = False)
            Try
                ' legge il file radio_prog.xml
                xmlFile.Read()
            Catch ex As Exception
                xmlFile.Close()
                rd_file.Close()
                Exit Sub
            End Try
            Dim x1_service As New Satelliti
            If Not xmlFile.NodeType = XmlNodeType.EndElement Then
                If xmlFile.Name = "programs" Then         ' trova l'intestazione con progdb_version
                    w_progdb_version = xmlFile.GetAttribute("progdb_version")
                End If
                If xmlFile.Name = "prog" Then         ' Questo è un servizio
                    ' riempie le variabili con gli attributi passati
                    rd_id = xmlFile.GetAttribute("sat_key")
                    ' Parsing mirrors ReadTVProgXML: a missing or non-numeric attribute becomes 0.
                    Integer.TryParse(rd_id, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_sat_key)

                    rd_sp_NID = xmlFile.GetAttribute("tp_key")
                    Integer.TryParse(rd_sp_NID, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_tp_key)

                    rd_service_id = xmlFile.GetAttribute("service_key")
                    Integer.TryParse(rd_service_id, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_service_key)

                    rd_provider = xmlFile.GetAttribute("tuner_type_idex")
                    Integer.TryParse(rd_provider, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_idex)

                    rd_service_type = xmlFile.GetAttribute("sat_type")              ' tipo 0,1,4

                    w_service_id = xmlFile.GetAttribute("service_id")
                    Integer.TryParse(w_service_id, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_sid)

                    w_pmt_pid = xmlFile.GetAttribute("pmt_pid")
                    Integer.TryParse(w_pmt_pid, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_pmt_pid)

                    w_video_pid = xmlFile.GetAttribute("video_pid")
                    Integer.TryParse(w_video_pid, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_video_pid)

                    w_audio_pid = xmlFile.GetAttribute("audio_pid")
                    Integer.TryParse(w_audio_pid, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_audio_pid)

                    w_pcr_pid = xmlFile.GetAttribute("pcr_pid")
                    Integer.TryParse(w_pcr_pid, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_pcr_pid)

                    w_block = xmlFile.GetAttribute("block")
                    Integer.TryParse(w_block, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_block)

                    w_bskip = xmlFile.GetAttribute("bskip")
                    Integer.TryParse(w_bskip, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, rd_bskip)

                    w_audio_lang = xmlFile.GetAttribute("audio_lang")
                    w_audio_type = xmlFile.GetAttribute("audio_type")
                    w_video_type = xmlFile.GetAttribute("video_type")
                    w_provider = xmlFile.GetAttribute("provider")
                    w_encrypt = xmlFile.GetAttribute("encrypt")
                    w_service_id_type = xmlFile.GetAttribute("hd")
                    Integer.TryParse(w_service_id_type, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, genere)
                    w_service_type = xmlFile.GetAttribute("name")

                    w_count_id = w_count_id + 1

                    ' popola la tabella dei servizi del file xml
                    Dim tb_sp_servi As New sp_service
                    tb_sp_servi.audio_lang = w_audio_lang
                    tb_sp_servi.audio_pid = rd_audio_pid
                    tb_sp_servi.block = IIf(rd_block = 0, False, True)
                    tb_sp_servi.bskip = IIf(rd_bskip = 0, False, True)
                    tb_sp_servi.encrypt = w_encrypt
                    tb_sp_servi.hd = IIf(genere = 0, False, True)

                    tb_sp_servi.name = w_service_type        '   nome servizio
                    tb_sp_servi.pcr_pid = rd_pcr_pid
                    tb_sp_servi.pmt_pid = rd_pmt_pid
                    tb_sp_servi.provider = w_provider
                    tb_sp_servi.sat_key = rd_sat_key          ' riferimento al satellite
                    tb_sp_servi.sat_type = FindIndex(v_SAT_TYPE_SP, rd_service_type)
                    tb_sp_servi.service_id = rd_sid
                    tb_sp_servi.service_key = rd_service_key                ' in radio_prog.xml chiave multipla con tp_key
                    ' service_type 1 sends this row to radio_prog.xml on write and keeps it out of
                    ' tv_prog.xml.
                    tb_sp_servi.service_type = 1
                    tb_sp_servi.tp_key = rd_tp_key            ' riferimento alla tabella transponder tb_tp
                    tb_sp_servi.tuner_type_idex = rd_idex
                    tb_sp_servi.video_pid = rd_video_pid
                    tb_sp_servi.video_type = FindIndex(v_AUDIO_VIDEO_TYPE, w_video_type)
                    tb_sp_servi.audio_type = FindIndex(v_AUDIO_VIDEO_TYPE, w_audio_type)
                    'Inserisce nella tabella
                    w_tb_spService.Add(tb_sp_servi)

                    Dim n1_service As New Trasponder_Service
                    ' popola la tabella tb_tp del file xml
                    n1_service.id = rd_service_key
                    n1_service.APID = rd_audio_pid
                    n1_service.VPID = rd_video_pid
                    n1_service.SID = rd_sid
                    n1_service.PCRPID = rd_pcr_pid
                    n1_service.SubtitlePD = rd_pmt_pid
                    n1_service.TPID = rd_pmt_pid
                    n1_service.lock = If(rd_block = 0, False, True)
                    n1_service.bskip = If(rd_bskip = 0, False, True)

                    n1_service.az_Flag = IIf(w_encrypt <> "" And w_encrypt <> "NULL", n1_service.az_Flag Or 4, n1_service.az_Flag And Not 4) 'Flag per il crypt
                    ' Radio services always get type 2 whatever hd says. The HD bit in az_Flag
                    ' below still follows the attribute.
                    n1_service.type = 2                               ' radio
                    n1_service.az_Flag = IIf(genere = 0, n1_service.az_Flag And Not (1 << 6), n1_service.az_Flag Or (1 << 6))              ' HD
                    n1_service.NomeCanale = w_service_type
                    n1_service.Provider = w_provider


                    'approfitta dell'interrogazione a sat.xml per trasferire i dati del transponder
                    ' Implementazione dei dati di satellite, frequenza e polarizzazione
                    w_id = rd_tp_key ' associato al tp_key recupera il satellite, frequenza, polarizzazione dalla tabella1

                    ' Same lookup as in ReadTVProgXML: the tp_key passes through w_id to
                    ' Select_tabella1_id, and the first match is used.
                    w_posErrore = w_tabella1.FindIndex(AddressOf Select_tabella1_id)

                    ' An unmatched tp_key shows a message and skips w_tabella2, leaving only the
                    ' sp_service row.
                    If w_posErrore = -1 Then
                        MsgBox("Record : " + rd_tp_key.ToString() + " non trovato")
                    Else

                        n1_service.NomeSatellite = w_tabella1(w_posErrore).SatName
                        n1_service.frequency = w_tabella1(w_posErrore).frequency
                        n1_service.FEC = w_tabella1(w_posErrore).fec_inner
                        n1_service.SymRate = w_tabella1(w_posErrore).symbol_rate
                        n1_service.satPos = w_tabella1(w_posErrore).position
                        n1_service.Polarization = w_tabella1(w_posErrore).polarization
                        n1_service.Inversion = w_tabella1(w_posErrore).inversion
                        n1_service.System = w_tabella1(w_posErrore).system
                        n1_service.Modulation = w_tabella1(w_posErrore).modulation
                        n1_service.NID = w_tabella1(w_posErrore).sp_NID
                        n1_service.TID = w_tabella1(w_posErrore).sp_TID
                        ' calcola namespace per importazione
                        n1_service.NameSpaces = CalculateNamespace(n1_service.satPos, n1_service.frequency, n1_service.NID, n1_service.TID)
                        ' The radio entry joins the TV entries in w_tabella2, so the favourite
                        ' readers find both kinds by service key.
                        w_tabella2.Add(n1_service)
                    End If
                End If
            End If


        Loop

        'tutto letto
        rd_file.Close()
        rd_file.Dispose()

        xmlFile.Close()
        xmlFile = Nothing
    End Sub
    ''' <summary>
    ''' Reads tv_fav.xml into w_tabella3, clearing it first, as a flat list. A fav element becomes a
    ''' bouquet header row with id -1 and no channel name. Each prog inside it becomes a channel row
    ''' carrying the bouquet's IDBouquet. Channel rows copy name, satellite, IDs, flags and
    ''' namespace from the w_tabella2 entry with the same service key, so both prog readers must run
    ''' first. Every row gets TypeBouquet 0.
    ''' </summary>
    Public Sub ReadTvFavXML(ByVal wpath As String)
        ' dichiarazione variabili
        Dim w_progdb_version As String = String.Empty
        Dim w_name As String = String.Empty
        Dim w_key As String = String.Empty
        Dim w_key_di As Integer = 0
        Dim w_block As String = String.Empty
        Dim w_block_di As Integer = 0
        Dim w_idex_t1 As Integer = -1
        'tabella3  dei preferiti

        w_tabella3.Clear()
        ' Resetting to -1 makes the first bouquet get IDBouquet 0 and IDPreferiti 0.
        ' ReadRadioFavXML continues from the values left here.
        id_count_bouquet = -1
        id_count_preferiti = -1

        Dim rd_file = ApreFile(wpath + "tv_fav.xml", System.Text.Encoding.GetEncoding("UTF-8"))    ' legge il file tv_fav.xml
        Dim xmlFile As XmlReader
        xmlFile = XmlReader.Create(rd_file)
        Do While (xmlFile.EOF = False)
            Try
                xmlFile.Read()
            Catch ex As Exception
                xmlFile.Close()
                rd_file.Close()
                Exit Sub
            End Try
            If Not xmlFile.NodeType = XmlNodeType.EndElement Then
                If xmlFile.Name = "favourites" Then         ' Questo è un favourites
                    w_progdb_version = xmlFile.GetAttribute("progdb_version")
                End If
                ' The block attribute is parsed but has no field in the header row; WriteTVFavXML
                ' writes 0 for it.
                If xmlFile.Name = "fav" Then         ' Questo è un bouquet
                    w_block = xmlFile.GetAttribute("block")
                    Integer.TryParse(w_block, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, w_block_di)
                    w_name = xmlFile.GetAttribute("name")
                    ' popola la tabella dei preferiti
                    Dim tb_bo As New Preferiti
                    ' Both counters advance for a header, so a header takes an IDPreferiti slot
                    ' too. For example, two favs of three progs each give headers 0 and 4 and
                    ' channels 1-3 and 5-7, with IDBouquet 0 and 1.
                    id_count_bouquet = id_count_bouquet + 1
                    id_count_preferiti = id_count_preferiti + 1

                    ' riempie le variabili con gli attributi passati
                    tb_bo.id = -1
                    ' The combination of id -1 and an empty NomeCanale is what WriteTVFavXML,
                    ' Controlla_Compatibilita_SP and AdeguaTabelle_SP treat as a bouquet header.
                    tb_bo.ServiceType = 0
                    tb_bo.BouquetName = w_name
                    tb_bo.IDBouquet = id_count_bouquet
                    tb_bo.IDPreferiti = id_count_preferiti
                    tb_bo.TypeBouquet = 0
                    w_tabella3.Add(tb_bo)
                End If
                If xmlFile.Name = "prog" Then         ' Questo è un prog
                    ' riempie le variabili con gli attributi passati
                    w_key = xmlFile.GetAttribute("service_key")
                    Integer.TryParse(w_key, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, w_key_di)
                    ' A prog whose service_key is not in w_tabella2 is skipped. The row's
                    ' fields are copied from the index found here.
                    w_id = w_key_di
                    ' cerca il servizio nella tabella2
                    w_idex_t1 = w_tabella2.FindIndex(AddressOf Select_Tabella2_id)
                    ' A skipped prog uses no IDPreferiti, so the numbering stays contiguous.
                    If w_idex_t1 = -1 Then Continue Do
                    Dim tb_bo As New Preferiti

                    ' Only IDPreferiti advances for a channel. IDBouquet stays at the current
                    ' bouquet so all its channels group under it, and w_name still holds the
                    ' enclosing fav's name.
                    id_count_preferiti = id_count_preferiti + 1
                    ' id stores the service_key; WriteTVFavXML writes it back as the prog's
                    ' service_key.
                    tb_bo.id = w_key_di
                    tb_bo.BouquetName = w_name
                    tb_bo.FavoriteType = 0
                    tb_bo.IDBouquet = id_count_bouquet
                    tb_bo.IDPreferiti = id_count_preferiti
                    tb_bo.lock = w_tabella2(w_idex_t1).lock
                    tb_bo.NameSpaces = w_tabella2(w_idex_t1).NameSpaces
                    tb_bo.NID = w_tabella2(w_idex_t1).NID
                    tb_bo.NomeCanale = w_tabella2(w_idex_t1).NomeCanale
                    tb_bo.NomeSatellite = w_tabella2(w_idex_t1).NomeSatellite
                    ' ServiceType takes the service's type (1, 25 or 2) rather than the bouquet's
                    ' TV/radio marker, which is TypeBouquet.
                    tb_bo.ServiceType = w_tabella2(w_idex_t1).type
                    tb_bo.SID = w_tabella2(w_idex_t1).SID
                    tb_bo.TID = w_tabella2(w_idex_t1).TID
                    tb_bo.TypeBouquet = 0
                    tb_bo.bskip = w_tabella2(w_idex_t1).bskip
                    tb_bo.az_Flag = w_tabella2(w_idex_t1).az_Flag
                    tb_bo.Flag = w_tabella2(w_idex_t1).Flag
                    w_tabella3.Add(tb_bo)
                End If
            End If


        Loop

        'tutto letto
        rd_file.Close()
        rd_file.Dispose()

        xmlFile.Close()
        xmlFile = Nothing
    End Sub
    ''' <summary>
    ''' Reads radio_fav.xml the same way as ReadTvFavXML, but with TypeBouquet 1. It appends to
    ''' w_tabella3 and continues the shared counters instead of resetting them. Run after
    ''' ReadTvFavXML's two-bouquet example, the first radio header here gets IDBouquet 2 and
    ''' IDPreferiti 8.
    ''' </summary>
    Public Sub ReadRadioFavXML(ByVal wpath As String)
        ' dichiarazione variabili
        Dim w_progdb_version As String = String.Empty
        Dim w_name As String = String.Empty
        Dim w_key As String = String.Empty
        Dim w_key_di As Integer = 0
        Dim w_block As String = String.Empty
        Dim w_block_di As Integer = 0
        Dim w_idex_t1 As Integer = -1
        'tabella3 radio dei preferiti


        Dim rd_file = ApreFile(wpath + "radio_fav.xml", System.Text.Encoding.GetEncoding("UTF-8"))    ' legge il file radio_fav.xml
        Dim xmlFile As XmlReader
        xmlFile = XmlReader.Create(rd_file)
        Do While (xmlFile.EOF = False)
            Try
                xmlFile.Read()
            Catch ex As Exception
                xmlFile.Close()
                rd_file.Close()
                Exit Sub
            End Try
            If Not xmlFile.NodeType = XmlNodeType.EndElement Then
                If xmlFile.Name = "favourites" Then         ' Questo è un favourites
                    w_progdb_version = xmlFile.GetAttribute("progdb_version")
                End If
                If xmlFile.Name = "fav" Then         ' Questo è un bouquet
                    w_block = xmlFile.GetAttribute("block")
                    Integer.TryParse(w_block, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, w_block_di)
                    w_name = xmlFile.GetAttribute("name")
                    ' popola la tabella dei preferiti
                    Dim tb_bo As New Preferiti
                    ' Counters continue from the TV numbering, keeping IDBouquet and IDPreferiti
                    ' unique across both bouquet types.
                    id_count_bouquet = id_count_bouquet + 1
                    id_count_preferiti = id_count_preferiti + 1

                    ' riempie le variabili con gli attributi passati
                    tb_bo.id = -1
                    tb_bo.ServiceType = 0
                    tb_bo.BouquetName = w_name
                    tb_bo.IDBouquet = id_count_bouquet
                    tb_bo.IDPreferiti = id_count_preferiti
                    ' TypeBouquet 1 routes these rows to radio_fav.xml and to the radio checks in
                    ' Controlla_Compatibilita_SP.
                    tb_bo.TypeBouquet = 1
                    w_tabella3.Add(tb_bo)
                End If
                If xmlFile.Name = "prog" Then         ' Questo è un prog
                    ' riempie le variabili con gli attributi passati
                    w_key = xmlFile.GetAttribute("service_key")
                    Integer.TryParse(w_key, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, w_key_di)
                    w_id = w_key_di
                    ' cerca il servizio nella tabella2
                    w_idex_t1 = w_tabella2.FindIndex(AddressOf Select_Tabella2_id)
                    ' A prog whose service_key is absent from w_tabella2 is skipped without using
                    ' an ID.
                    If w_idex_t1 = -1 Then Continue Do
                    Dim tb_bo As New Preferiti

                    ' As in the TV reader, only IDPreferiti advances for a channel row.
                    id_count_preferiti = id_count_preferiti + 1
                    tb_bo.id = w_key_di
                    tb_bo.BouquetName = w_name
                    tb_bo.FavoriteType = 0
                    tb_bo.IDBouquet = id_count_bouquet
                    tb_bo.IDPreferiti = id_count_preferiti
                    tb_bo.lock = w_tabella2(w_idex_t1).lock
                    tb_bo.NameSpaces = w_tabella2(w_idex_t1).NameSpaces
                    tb_bo.NID = w_tabella2(w_idex_t1).NID
                    tb_bo.NomeCanale = w_tabella2(w_idex_t1).NomeCanale
                    tb_bo.NomeSatellite = w_tabella2(w_idex_t1).NomeSatellite
                    tb_bo.ServiceType = w_tabella2(w_idex_t1).type
                    tb_bo.SID = w_tabella2(w_idex_t1).SID
                    tb_bo.TID = w_tabella2(w_idex_t1).TID
                    tb_bo.TypeBouquet = 1
                    tb_bo.bskip = w_tabella2(w_idex_t1).bskip
                    tb_bo.az_Flag = w_tabella2(w_idex_t1).az_Flag
                    w_tabella3.Add(tb_bo)
                End If
            End If

        Loop

        'tutto letto
        rd_file.Close()
        rd_file.Dispose()

        xmlFile.Close()
        xmlFile = Nothing
    End Sub
    ''' <summary>
    ''' Builds sat.xml from w_tb_spSatellite, skipping every row with longitude 8888, which
    ''' WriteSat_T_XML writes instead. Rows are taken in list order: a tp_key of -1 opens a new sat
    ''' element, and every other row becomes a transponder under the most recent one. Each header
    ''' must therefore precede its transponders, as the readers and Conversione_SP arrange; a
    ''' transponder before any header would find XmlSat still Nothing. The file in strFolder is
    ''' overwritten.
    ''' </summary>
    Public Sub WriteSatXML(ByVal strFolder As String, ByVal tipo As Integer)


        Dim strTransponder As Integer = -1
        Dim strSatellite As Integer = -1
        Dim strTransponderService As Integer = -1
        Dim strService As Integer = -1
        Dim strFaForce As Integer = -1
        Dim strTypeBouquet As Integer = -1
        Dim strWandTF As Integer = -1
        Dim strLastSatellitePos As Integer = -1


        Dim xmlDoc As New XmlDocument()
        Dim xmlTransp As XmlElement = Nothing
        Dim XmlSat As XmlElement = Nothing
        Dim xmlTranspService As XmlElement = Nothing
        Dim xmlRoot As XmlElement
        Dim xmlDeclaration As XmlDeclaration
        Dim xmlComment As XmlComment
        Dim xmlTable1 As XmlElement


        ' crea la linea intestazione
        xmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "", String.Empty)

        ' aggiunge la linea di intestazione
        xmlDoc.AppendChild(xmlDeclaration)

        ' satellites is the single root element; every sat element is appended to it.
        xmlTable1 = xmlDoc.CreateElement("satellites")
        xmlDoc.AppendChild(xmlTable1)

        ' tipo 4 writes progdb_version 1.0.0 and any other value writes 2.0.54. The version read
        ' from the input files is not reused.
        If tipo = 4 Then                            'diverso sp
            xmlTable1.SetAttribute("progdb_version", "1.0.0")        ' Versione
        Else
            xmlTable1.SetAttribute("progdb_version", "2.0.54")       ' Avere sempre la stessa anche se con formato diverso
        End If

        ' sat.xml always declares tuner_num 1 and sat_t.xml always 2, whatever the input files
        ' held.
        xmlTable1.SetAttribute("tuner_num", "1")        ' Versione

        'scrive  il file satellite
        For Each tb1b In w_tb_spSatellite
            If tb1b.longitude <> 8888 Then
                ' Telling headers from transponders relies only on tp_key, so a transponder row
                ' must never carry -1.
                If tb1b.tp_key = -1 Then   ' la tabella sat.xml è scritta una prima volta senza dati dei transponder
                    XmlSat = xmlDoc.CreateElement("sat")    'crea sat
                    xmlTable1.AppendChild(XmlSat)                   'lo appende alla directory
                    XmlSat.SetAttribute("sat_key", tb1b.sat_key)
                    XmlSat.SetAttribute("name", tb1b.name)
                    XmlSat.SetAttribute("longitude", tb1b.longitude)
                    ' Indices stored by the readers or by Conversione_SP are turned back into
                    ' attribute text here through the same v_..._SP lists.
                    XmlSat.SetAttribute("sat_type", v_SAT_TYPE_SP.Item(tb1b.sat_type))
                    XmlSat.SetAttribute("tuner_type_idex", tb1b.tuner_type_idex)
                    XmlSat.SetAttribute("lnb", v_LNB_SP.Item(tb1b.lnb))
                    XmlSat.SetAttribute("k22", v_K22_SP.Item(tb1b.k22))
                    XmlSat.SetAttribute("v12", v_V12_SP.Item(tb1b.v12))
                    XmlSat.SetAttribute("diseqc1.0", v_DISEQC1_0_SP.Item(tb1b.diseqc1_0))
                    XmlSat.SetAttribute("diseqc1.1", v_DISEQC1_1_SP.Item(tb1b.diseqc1_1))
                    XmlSat.SetAttribute("power", v_POWER_SP.Item(tb1b.power))
                    XmlSat.SetAttribute("motor", v_MOTOR_SP.Item(tb1b.motor))
                    XmlSat.SetAttribute("UserFreq", tb1b.UserFreq)

                    strLastSatellitePos = tb1b.longitude
                Else
                    xmlTranspService = xmlDoc.CreateElement("transponder")    'crea transponder
                    ' Appended to the last sat element created, which is why the
                    ' header-before-transponder order matters.
                    XmlSat.AppendChild(xmlTranspService)                        'lo appende al satellite
                    xmlTranspService.SetAttribute("tp_key", tb1b.tp_key)
                    xmlTranspService.SetAttribute("sat_key", tb1b.sat_key)
                    xmlTranspService.SetAttribute("transport_stream_id", tb1b.transport_stream_id)
                    xmlTranspService.SetAttribute("original_network_id", tb1b.original_network_id)
                    xmlTranspService.SetAttribute("frequency", tb1b.frequency)
                    xmlTranspService.SetAttribute("symbol_rate", tb1b.symbol_rate)
                    xmlTranspService.SetAttribute("modulation_mode", v_MODULATION_SP.Item(tb1b.modulation_mode))
                    xmlTranspService.SetAttribute("fec", v_FEC_SP.Item(tb1b.fec))
                    xmlTranspService.SetAttribute("polarization", v_POLAR_SP.Item(tb1b.polarization))

                End If
            End If
        Next

        xmlComment = xmlDoc.CreateComment("generated with DogSettings   by IxvoVo")
        xmlRoot = xmlDoc.DocumentElement
        ' Inserting before the root places the comment between the declaration and the satellites
        ' element.
        xmlDoc.InsertBefore(xmlComment, xmlRoot)

        ' IO.Path.Combine adds a separator if strFolder lacks one, unlike the readers, which
        ' concatenate wpath and the file name directly.
        xmlDoc.Save(IO.Path.Combine(strFolder, "sat.xml"))
    End Sub
    ''' <summary>
    ''' Mirror of WriteSatXML for sat_t.xml. It keeps only rows with longitude 8888. Headers are
    ''' written with sat_type taken from index 2 of v_SAT_TYPE_SP and no LNB settings; transponders
    ''' get only frequency, band and channel_no. The same header-then-transponders order is
    ''' required.
    ''' </summary>
    Public Sub WriteSat_T_XML(ByVal strFolder As String, ByVal tipo As Integer)


        Dim strTransponder As Integer = -1
        Dim strSatellite As Integer = -1
        Dim strTransponderService As Integer = -1
        Dim strService As Integer = -1
        Dim strFaForce As Integer = -1
        Dim strTypeBouquet As Integer = -1
        Dim strWandTF As Integer = -1
        Dim strLastSatellitePos As Integer = -1


        Dim xmlDoc As New XmlDocument()
        Dim xmlTransp As XmlElement = Nothing
        Dim XmlSat As XmlElement = Nothing
        Dim xmlTranspService As XmlElement = Nothing
        Dim xmlRoot As XmlElement
        Dim xmlDeclaration As XmlDeclaration
        Dim xmlComment As XmlComment
        Dim xmlTable1 As XmlElement


        ' crea la linea intestazione
        xmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "", String.Empty)

        ' aggiunge la linea di intestazione
        xmlDoc.AppendChild(xmlDeclaration)

        xmlTable1 = xmlDoc.CreateElement("satellites")
        xmlDoc.AppendChild(xmlTable1)

        If tipo = 4 Then                                                ' differisce sp / st
            xmlTable1.SetAttribute("progdb_version", "1.0.0")        ' Versione
        Else
            xmlTable1.SetAttribute("progdb_version", "2.0.54")       ' Avere sempre la stessa anche se con formato diverso
        End If
        xmlTable1.SetAttribute("tuner_num", "2")        ' Versione

        'scrive  il file satellite
        For Each tb1b In w_tb_spSatellite
            ' This test is the exact complement of the one in WriteSatXML, so every row lands in
            ' exactly one of the two files.
            If tb1b.longitude = 8888 Then
                If tb1b.tp_key = -1 Then   ' la tabella sat_t.xml è scritta una prima volta senza dati dei transponder
                    XmlSat = xmlDoc.CreateElement("sat")    'crea sat
                    xmlTable1.AppendChild(XmlSat)                   'lo appende alla directory
                    XmlSat.SetAttribute("sat_key", tb1b.sat_key)
                    XmlSat.SetAttribute("name", tb1b.name)
                    ' sat_type is always written from index 2, whatever the row holds.
                    XmlSat.SetAttribute("sat_type", v_SAT_TYPE_SP.Item(2))
                    XmlSat.SetAttribute("tuner_type_idex", tb1b.tuner_type_idex)

                    strLastSatellitePos = tb1b.longitude
                Else
                    ' Each transponder nests under the last terrestrial header written.
                    xmlTranspService = xmlDoc.CreateElement("transponder")    'crea transponder
                    XmlSat.AppendChild(xmlTranspService)                        'lo appende al satellite
                    xmlTranspService.SetAttribute("tp_key", tb1b.tp_key)
                    xmlTranspService.SetAttribute("sat_key", tb1b.sat_key)
                    xmlTranspService.SetAttribute("frequency", tb1b.frequency)
                    xmlTranspService.SetAttribute("band", tb1b.band)
                    xmlTranspService.SetAttribute("channel_no", tb1b.channel_no)

                End If
            End If
        Next

        xmlComment = xmlDoc.CreateComment("generated with DogSettings   by IxvoVo")
        xmlRoot = xmlDoc.DocumentElement
        xmlDoc.InsertBefore(xmlComment, xmlRoot)

        ' Saved into strFolder next to sat.xml, overwriting any existing file.
        xmlDoc.Save(IO.Path.Combine(strFolder, "sat_t.xml"))
    End Sub
    ''' <summary>
    ''' Writes tv_prog.xml from the w_tb_spService rows whose service_type is 0, one prog element
    ''' per row in list order. Booleans become 1 or 0 and an empty encrypt becomes NULL, the forms
    ''' the readers turn back into the same flags. The video and audio type indices become text
    ''' again through v_AUDIO_VIDEO_TYPE.
    ''' </summary>
    Public Sub WriteTVProgXML(ByVal strFolder As String, ByVal tipo As Integer)


        Dim xmlDoc As New XmlDocument()
        Dim XmlSat As XmlElement = Nothing
        Dim xmlRoot As XmlElement
        Dim xmlDeclaration As XmlDeclaration
        Dim xmlComment As XmlComment
        Dim xmlTable1 As XmlElement


        ' crea la linea intestazione
        xmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "", String.Empty)

        ' aggiunge la linea di intestazione
        xmlDoc.AppendChild(xmlDeclaration)

        xmlTable1 = xmlDoc.CreateElement("programs")
        xmlDoc.AppendChild(xmlTable1)

        If tipo = 4 Then                                                ' differisce sp / st
            xmlTable1.SetAttribute("progdb_version", "1.0.0")        ' Versione
        Else
            xmlTable1.SetAttribute("progdb_version", "2.0.54")       ' Avere sempre la stessa anche se con formato diverso
        End If

        'scrive  il campo prog
        For Each tb1b In w_tb_spService
            ' Rows with service_type 1 are left for WriteRadioProgXML.
            If tb1b.service_type = 0 Then

                XmlSat = xmlDoc.CreateElement("prog")    'crea prog
                xmlTable1.AppendChild(XmlSat)                   'lo appende alla directory
                XmlSat.SetAttribute("sat_key", tb1b.sat_key)
                XmlSat.SetAttribute("tp_key", tb1b.tp_key)
                XmlSat.SetAttribute("service_key", tb1b.service_key)
                XmlSat.SetAttribute("tuner_type_idex", tb1b.tuner_type_idex)
                XmlSat.SetAttribute("sat_type", v_SAT_TYPE_SP.Item(tb1b.sat_type))
                XmlSat.SetAttribute("service_id", tb1b.service_id)
                XmlSat.SetAttribute("pmt_pid", tb1b.pmt_pid)
                XmlSat.SetAttribute("video_pid", tb1b.video_pid)
                XmlSat.SetAttribute("audio_pid", tb1b.audio_pid)
                XmlSat.SetAttribute("pcr_pid", tb1b.pcr_pid)
                ' True becomes 1 and False 0, matching the non-zero test applied on reading.
                XmlSat.SetAttribute("block", IIf(tb1b.block = True, 1, 0))
                XmlSat.SetAttribute("bskip", IIf(tb1b.bskip = True, 1, 0))
                XmlSat.SetAttribute("audio_lang", tb1b.audio_lang)
                XmlSat.SetAttribute("audio_type", v_AUDIO_VIDEO_TYPE.Item(tb1b.audio_type))
                XmlSat.SetAttribute("video_type", v_AUDIO_VIDEO_TYPE.Item(tb1b.video_type))
                XmlSat.SetAttribute("provider", tb1b.provider)
                ' An empty encrypt is written as NULL. On reading, both empty and NULL clear the
                ' encrypted bit, so the round trip keeps the service unencrypted.
                XmlSat.SetAttribute("encrypt", IIf(tb1b.encrypt = "", "NULL", tb1b.encrypt))
                XmlSat.SetAttribute("hd", IIf(tb1b.hd = True, 1, 0))        ' mostra o nasconde
                XmlSat.SetAttribute("name", tb1b.name)

            End If
        Next

        xmlComment = xmlDoc.CreateComment("generated with DogSettings   by IxvoVo")
        xmlRoot = xmlDoc.DocumentElement
        xmlDoc.InsertBefore(xmlComment, xmlRoot)

        xmlDoc.Save(IO.Path.Combine(strFolder, "tv_prog.xml"))

    End Sub
    ''' <summary>
    ''' Same layout as WriteTVProgXML, but written to radio_prog.xml from the rows with service_type
    ''' 1.
    ''' </summary>
    Public Sub WriteRadioProgXML(ByVal strFolder As String, ByVal tipo As Integer)


        Dim xmlDoc As New XmlDocument()
        Dim XmlSat As XmlElement = Nothing
        Dim xmlRoot As XmlElement
        Dim xmlDeclaration As XmlDeclaration
        Dim xmlComment As XmlComment
        Dim xmlTable1 As XmlElement


        ' crea la linea intestazione
        xmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "", String.Empty)

        ' aggiunge la linea di intestazione
        xmlDoc.AppendChild(xmlDeclaration)

        xmlTable1 = xmlDoc.CreateElement("programs")
        xmlDoc.AppendChild(xmlTable1)

        If tipo = 4 Then                                                 ' differisce sp / st
            xmlTable1.SetAttribute("progdb_version", "1.0.0")        ' Versione
        Else
            xmlTable1.SetAttribute("progdb_version", "2.0.54")       ' Avere sempre la stessa anche se con formato diverso
        End If

        'scrive  il campo prog
        For Each tb1b In w_tb_spService
            If tb1b.service_type = 1 Then

                XmlSat = xmlDoc.CreateElement("prog")    'crea prog
                xmlTable1.AppendChild(XmlSat)                   'lo appende alla directory
                XmlSat.SetAttribute("sat_key", tb1b.sat_key)
                XmlSat.SetAttribute("tp_key", tb1b.tp_key)
                XmlSat.SetAttribute("service_key", tb1b.service_key)
                XmlSat.SetAttribute("tuner_type_idex", tb1b.tuner_type_idex)
                XmlSat.SetAttribute("sat_type", v_SAT_TYPE_SP.Item(tb1b.sat_type))
                XmlSat.SetAttribute("service_id", tb1b.service_id)
                XmlSat.SetAttribute("pmt_pid", tb1b.pmt_pid)
                XmlSat.SetAttribute("video_pid", tb1b.video_pid)
                XmlSat.SetAttribute("audio_pid", tb1b.audio_pid)
                XmlSat.SetAttribute("pcr_pid", tb1b.pcr_pid)
                XmlSat.SetAttribute("block", IIf(tb1b.block = True, 1, 0))
                XmlSat.SetAttribute("bskip", IIf(tb1b.bskip = True, 1, 0))
                XmlSat.SetAttribute("audio_lang", tb1b.audio_lang)
                XmlSat.SetAttribute("audio_type", v_AUDIO_VIDEO_TYPE.Item(tb1b.audio_type))
                XmlSat.SetAttribute("video_type", v_AUDIO_VIDEO_TYPE.Item(tb1b.video_type))
                XmlSat.SetAttribute("provider", tb1b.provider)
                XmlSat.SetAttribute("encrypt", IIf(tb1b.encrypt = "", "NULL", tb1b.encrypt))
                XmlSat.SetAttribute("hd", IIf(tb1b.hd = True, 1, 0))        ' mostra o nasconde
                XmlSat.SetAttribute("name", tb1b.name)
            End If
        Next

        xmlComment = xmlDoc.CreateComment("generated with DogSettings   by IxvoVo")
        xmlRoot = xmlDoc.DocumentElement
        xmlDoc.InsertBefore(xmlComment, xmlRoot)

        ' Saved alongside tv_prog.xml in strFolder, overwriting any existing file.
        xmlDoc.Save(IO.Path.Combine(strFolder, "radio_prog.xml"))
    End Sub
    ''' <summary>
    ''' Writes tv_fav.xml from the TypeBouquet 0 rows of w_tabella3 in list order. A header row (id
    ''' -1 and empty NomeCanale) starts a fav element. Each later row with a real id becomes a prog
    ''' under it holding only the service_key. Rows with id -1 but a channel name are written
    ''' nowhere, and block is always written as 0.
    ''' </summary>
    Public Sub WriteTVFavXML(ByVal strFolder As String, ByVal tipo As Integer)

        Dim xmlDoc As New XmlDocument()
        Dim XmlTv As XmlElement = Nothing
        Dim XmlFav As XmlElement = Nothing
        Dim XmlProg As XmlElement = Nothing
        Dim xmlRoot As XmlElement
        Dim xmlDeclaration As XmlDeclaration
        Dim xmlComment As XmlComment
        Dim xmlTable1 As XmlElement

        ' crea la linea intestazione
        xmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "", String.Empty)

        ' aggiunge la linea di intestazione
        xmlDoc.AppendChild(xmlDeclaration)

        xmlTable1 = xmlDoc.CreateElement("favourites")
        xmlDoc.AppendChild(xmlTable1)

        If tipo = 4 Then                                                 ' differisce sp / st
            xmlTable1.SetAttribute("progdb_version", "1.0.0")        ' Versione
        Else
            xmlTable1.SetAttribute("progdb_version", "2.0.54")       ' Avere sempre la stessa anche se con formato diverso
        End If

        For Each tb3b In w_tabella3
            If tb3b.TypeBouquet = 0 Then            ' scrive tv_fav.xml
                ' The test relies on the flat layout built by the readers and AdeguaTabelle_SP,
                ' where a bouquet's header comes before its channels. Otherwise XmlFav is still
                ' Nothing when the first prog is appended.
                If tb3b.id = -1 And tb3b.NomeCanale = "" Then
                    'crea il fav
                    XmlFav = xmlDoc.CreateElement("fav")    'crea bouquet
                    XmlFav.SetAttribute("name", tb3b.BouquetName)
                    XmlFav.SetAttribute("block", 0)
                    xmlTable1.AppendChild(XmlFav)           'lo appende alla directory

                ElseIf tb3b.id <> -1 Then
                    ' recupera la chiave dei servizi
                    XmlProg = xmlDoc.CreateElement("prog")    'crea prog
                    ' Appended to the most recent fav element, so channels follow whatever header
                    ' precedes them in the list.
                    XmlFav.AppendChild(XmlProg)           'lo appende al bouquet
                    ' Only the service key is written; names and flags are rebuilt from w_tabella2
                    ' when the file is read again.
                    XmlProg.SetAttribute("service_key", tb3b.id)
                End If
            End If
        Next

        xmlComment = xmlDoc.CreateComment("generated with DogSettings   by IxvoVo")
        xmlRoot = xmlDoc.DocumentElement
        xmlDoc.InsertBefore(xmlComment, xmlRoot)

        xmlDoc.Save(IO.Path.Combine(strFolder, "tv_fav.xml"))

    End Sub
    ''' <summary>
    ''' Same as WriteTVFavXML, but for the TypeBouquet 1 rows, written to radio_fav.xml.
    ''' </summary>
    Public Sub WriteRadioFavXML(ByVal strFolder As String, ByVal tipo As Integer)

        Dim xmlDoc As New XmlDocument()
        Dim XmlTv As XmlElement = Nothing
        Dim XmlFav As XmlElement = Nothing
        Dim XmlProg As XmlElement = Nothing
        Dim xmlRoot As XmlElement
        Dim xmlDeclaration As XmlDeclaration
        Dim xmlComment As XmlComment
        Dim xmlTable1 As XmlElement

        ' crea la linea intestazione
        xmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "", String.Empty)

        ' aggiunge la linea di intestazione
        xmlDoc.AppendChild(xmlDeclaration)

        xmlTable1 = xmlDoc.CreateElement("favourites")
        xmlDoc.AppendChild(xmlTable1)
        If tipo = 4 Then                                                 ' differisce sp / st
            xmlTable1.SetAttribute("progdb_version", "1.0.0")        ' Versione
        Else
            xmlTable1.SetAttribute("progdb_version", "2.0.54")       ' Avere sempre la stessa anche se con formato diverso
        End If


        For Each tb3b In w_tabella3
            ' TV rows are skipped here; they went to tv_fav.xml.
            If tb3b.TypeBouquet = 1 Then            ' scrive radio_fav.xml
                If tb3b.id = -1 And tb3b.NomeCanale = "" Then
                    'crea il fav
                    XmlFav = xmlDoc.CreateElement("fav")    'crea bouquet
                    XmlFav.SetAttribute("name", tb3b.BouquetName)
                    XmlFav.SetAttribute("block", 0)
                    xmlTable1.AppendChild(XmlFav)           'lo appende alla directory

                ElseIf tb3b.id <> -1 Then
                    ' recupera la chiave dei servizi
                    XmlProg = xmlDoc.CreateElement("prog")    'crea prog
                    XmlFav.AppendChild(XmlProg)           'lo appende al bouquet
                    XmlProg.SetAttribute("service_key", tb3b.id)
                End If
            End If
        Next

        xmlComment = xmlDoc.CreateComment("generated with DogSettings   by IxvoVo")
        xmlRoot = xmlDoc.DocumentElement
        xmlDoc.InsertBefore(xmlComment, xmlRoot)

        xmlDoc.Save(IO.Path.Combine(strFolder, "radio_fav.xml"))

    End Sub
    ''' <summary>
    ''' Rebuilds w_tb_spSatellite and w_tb_spService from tabella1, tabella2 and tabella3, working
    ''' on list copies. If the user declines the trimming in Controlla_Compatibilita_SP, it returns
    ''' False with the mirror tables empty. Otherwise it asks for updated PIDs, emits one satellite
    ''' header per distinct position and one transponder row per change in tuning data. It then adds
    ''' one service row for each service whose satellite and frequency match a transponder row.
    ''' </summary>
    Public Function Conversione_SP(ByVal w_flag_conv As Integer) As Boolean
        Dim w_LastSat As Integer = -1
        Dim w_LastName As String
        Dim w_LastInstrument As Integer
        Dim w_sp As Integer = 0
        Dim w_tp As Integer = 0
        Dim w_Srv As Integer = -1

        ' inizializza le tabelle di processo
        w_tabella1 = New List(Of Satelliti)(tabella1)
        w_tabella2 = New List(Of Trasponder_Service)(tabella2)
        w_tabella3 = New List(Of Preferiti)(tabella3)

        'azzera le tabelle di appoggio
        w_tb_spSatellite.Clear()
        w_tb_spService.Clear()
        ' trasp_PID is emptied before the PID dialog. If the user cancels, the service loop finds
        ' no PID overrides and each service keeps its own PIDs.
        trasp_PID.Clear()

        ' Returning here leaves the mirror tables already cleared by the lines above.
        If Not Controlla_Compatibilita_SP() Then     ' controlla esistano le caratteristiche per poter convertire
            Return False
        End If

        Richiedi_AggiornamentoPID()         ' Richiede l'aggiornamento dei PID


        ' Sequenza di caricamento dati nella tabella transponder Transponder_sat
        ' riordina la tabella
        Dim w_LastPosition As Integer = -1
        Dim w_LastFrequency As Long = -1
        Dim w_LastSymRate As Integer = -1
        Dim w_LastPolar As Integer = -1
        Dim w_LastModulation As Integer = -1
        ' Sorting by position, then frequency, then symbol rate groups each satellite's services
        ' together with equal tuning data adjacent. The change detection below depends on that
        ' order.
        Dim w_tbSatKey As IEnumerable(Of Trasponder_Service) = (From tbinK_sat In w_tabella2 Order By tbinK_sat.satPos Ascending, tbinK_sat.frequency Ascending, tbinK_sat.SymRate Ascending Distinct)
        Dim tbsatOut As sp_Satellite

        For Each tbinK_sat As Trasponder_Service In w_tbSatKey
            ' tb filtrata
            If tbinK_sat.satPos <> w_LastPosition Then
                ' A new position starts a satellite header. The 8888 position always gets sat_key
                ' 65; other positions take the next number from 1, so positions 130 and 192 become
                ' 1 and 2 in sort order.
                tbsatOut = New sp_Satellite
                If tbinK_sat.satPos = 8888 Then     ' se digitale terrestre
                    tbsatOut.sat_key = 65
                Else
                    w_sp = w_sp + 1
                    tbsatOut.sat_key = w_sp
                End If
                ' Every converted header and transponder row is stamped with version 1.0.0.
                tbsatOut.progdb_version = "1.0.0"
                tbsatOut.name = tbinK_sat.NomeSatellite
                tbsatOut.longitude = tbinK_sat.satPos

                ' sat_type and tuner_type_idex are 2 for the 8888 position and 1 for everything
                ' else, matching the split between sat_t.xml and sat.xml.
                tbsatOut.sat_type = IIf(tbinK_sat.satPos = 8888, 2, 1)
                ' Power index 3 is a fixed default. The transponder rows below also zero the LNB,
                ' 22k, 12V, DiSEqC and motor indices, and WriteSatXML turns these into text
                ' through the v_..._SP lists.
                tbsatOut.power = 3
                tbsatOut.tuner_type_idex = IIf(tbinK_sat.satPos = 8888, 2, 1)
                tbsatOut.tp_key = -1
                w_tb_spSatellite.Add(tbsatOut)
                w_LastPosition = tbinK_sat.satPos
            End If
            'scrive anche il record se : frequenza, symbol rate, polarizzazione o modulazione diversa
            If tbinK_sat.frequency <> w_LastFrequency Or tbinK_sat.SymRate <> w_LastSymRate Or tbinK_sat.Polarization <> w_LastPolar Or tbinK_sat.Modulation <> w_LastModulation Then
                ' A transponder row is added whenever frequency, symbol rate, polarization or
                ' modulation differs from the previous service in sorted order. For example, three
                ' services at 11766000 and one at 11785000 on one satellite give two rows, tp_key
                ' 1 and 2. w_sp still holds the key of the header just written, so the row takes
                ' its satellite's key.
                tbsatOut = New sp_Satellite
                ' colloca il satellite dtt nella chiave 65
                tbsatOut.sat_key = IIf(tbinK_sat.satPos = 8888, 65, w_sp)
                tbsatOut.progdb_version = "1.0.0"
                tbsatOut.name = tbinK_sat.NomeSatellite
                tbsatOut.longitude = tbinK_sat.satPos
                tbsatOut.tuner_type_idex = IIf(tbinK_sat.satPos = 8888, 2, 1)
                tbsatOut.lnb = 0
                tbsatOut.k22 = 0
                tbsatOut.v12 = 0
                tbsatOut.diseqc1_0 = 0
                tbsatOut.diseqc1_1 = 0
                tbsatOut.power = 3
                tbsatOut.motor = 0
                tbsatOut.UserFreq = 0
                tbsatOut.transport_stream_id = tbinK_sat.TID
                tbsatOut.original_network_id = tbinK_sat.NID
                ' Terrestrial frequency and symbol rate are kept as they are, and band and channel
                ' are derived from the frequency. Satellite values are divided by 1000, so
                ' 11766000 becomes 11766, the unit sat.xml uses.
                If tbinK_sat.satPos = 8888 Then
                    tbsatOut.frequency = tbinK_sat.frequency
                    tbsatOut.symbol_rate = tbinK_sat.SymRate
                    tbsatOut.band = Banda_DTT(tbsatOut.frequency)
                    tbsatOut.channel_no = Canale_DTT(tbsatOut.frequency)
                    tbsatOut.sat_type = 2
                Else
                    tbsatOut.frequency = tbinK_sat.frequency / 1000
                    tbsatOut.symbol_rate = tbinK_sat.SymRate / 1000
                    tbsatOut.sat_type = 1
                End If
                tbsatOut.fec = tbinK_sat.FEC
                tbsatOut.modulation_mode = 0
                tbsatOut.polarization = tbinK_sat.Polarization
                w_tp = w_tp + 1
                ' tp_key keeps counting across satellites, so it is unique over the whole table
                ' rather than per satellite.
                tbsatOut.tp_key = w_tp
                w_tb_spSatellite.Add(tbsatOut)

                w_LastFrequency = tbinK_sat.frequency
                w_LastSymRate = tbinK_sat.SymRate
                w_LastPolar = tbinK_sat.Polarization
                w_LastModulation = tbinK_sat.Modulation
            End If
        Next
        '---------------------------------------------------------------------------
        ' Sequenza di caricamento dati della tabella servizi
        '---------------------------------------------------------------------------
        For Each tbinSer As Trasponder_Service In w_tabella2
            ' w_SatName and w_frq are set here for Select_spSatellite_Satname_frq, whose predicate
            ' receives only the list item. w_frq uses the same unit as the transponder row's
            ' stored frequency.
            w_SatName = tbinSer.NomeSatellite
            If tbinSer.satPos = 8888 Then       ' digitale terrestre
                w_frq = tbinSer.frequency
            Else
                w_frq = tbinSer.frequency / 1000
            End If
            w_Srv = w_tb_spSatellite.FindIndex(AddressOf Select_spSatellite_Satname_frq)   'cerca chiave satellite
            ' A service whose satellite name and frequency match no transponder row is left out of
            ' w_tb_spService.
            If (w_Srv <> -1) Then
                Dim tbinServOut As New sp_service
                ' For the PID lookup the frequency is rounded down to a whole thousand, so
                ' 11766500 becomes 11766000. Polarization, TID, SID, NID and service type are
                ' passed the same way through shared variables.
                w_frq = Math.Truncate(tbinSer.frequency / 1000) * 1000
                w_polar = tbinSer.Polarization
                w_tid = tbinSer.TID
                w_sid = tbinSer.SID
                w_nid = tbinSer.NID
                w_typechannel = tbinSer.type
                w_id = trasp_PID.FindIndex(AddressOf Select_tb_traspPID_frq_pol_Tid_Sid_Nid_Type)
                ' A match in the updated PID table overrides the service's PCR, video, audio and
                ' PMT PIDs and its audio language. An empty language is turned into NULL.
                If w_id <> -1 Then
                    tbinSer.PCRPID = trasp_PID.Item(w_id).PCRPID
                    tbinSer.VPID = trasp_PID.Item(w_id).VPID
                    tbinSer.APID = trasp_PID.Item(w_id).APID
                    tbinSer.SubtitlePD = trasp_PID.Item(w_id).SubtitlePD
                    ' ------------------------------------------------------------ re implementazione su st
                    tbinSer.sp_Audio_Lang = IIf(trasp_PID.Item(w_id).sp_Audio_Lang = "", "NULL", trasp_PID.Item(w_id).sp_Audio_Lang)
                End If
                tbinServOut.audio_lang = tbinSer.sp_Audio_Lang
                ' A PID of -1 is written as 0 for every PID field.
                tbinServOut.audio_pid = IIf(tbinSer.APID = -1, 0, tbinSer.APID)
                tbinServOut.audio_type = 4
                tbinServOut.block = tbinSer.lock
                tbinServOut.bskip = tbinSer.bskip
                ' Every converted service gets the same encrypt text, audio_type 4 and video_type
                ' 1. AdeguaTabelle_SP later rewrites encrypt from bit value 4 of az_Flag.
                tbinServOut.encrypt = "0x0900"
                tbinServOut.hd = IIf(tbinSer.type = 25, 1, 0)
                tbinServOut.name = tbinSer.NomeCanale
                tbinServOut.pcr_pid = IIf(tbinSer.PCRPID = -1, 0, tbinSer.PCRPID)
                tbinServOut.pmt_pid = IIf(tbinSer.SubtitlePD = -1, 0, tbinSer.SubtitlePD)
                tbinServOut.provider = tbinSer.Provider
                ' sat_key and tp_key come from the matched transponder row. This links the service
                ' to the entries written in sat.xml or sat_t.xml.
                tbinServOut.sat_key = w_tb_spSatellite.Item(w_Srv).sat_key
                tbinServOut.sat_type = IIf(tbinSer.satPos = 8888, 2, 1)
                tbinServOut.service_id = tbinSer.SID
                tbinServOut.service_key = tbinSer.id
                ' type 2 becomes service_type 1 and every other type becomes 0, which decides the
                ' prog file the service is written to.
                tbinServOut.service_type = IIf(tbinSer.type = 2, 1, 0)
                tbinServOut.tp_key = w_tb_spSatellite.Item(w_Srv).tp_key
                tbinServOut.tuner_type_idex = IIf(tbinSer.satPos = 8888, 2, 1)
                tbinServOut.video_pid = IIf(tbinSer.VPID = -1, 0, tbinSer.VPID)
                tbinServOut.video_type = 1
                w_tb_spService.Add(tbinServOut)

            End If
        Next

        ' True means the mirror tables are built. Services dropped for lack of a matching
        ' transponder row are not reported.
        Return True

    End Function
    ''' <summary>
    ''' Checks w_tabella3 against two limits: at most 32 TV and 32 radio bouquets, and at most 300
    ''' channels per bouquet. It returns True at once when both hold. Otherwise it lists every
    ''' breach in an frmEccezioni dialog; on OK it trims the excess and returns True, and on any
    ''' other answer it returns False with w_tabella3 untouched.
    ''' </summary>
    Public Function Controlla_Compatibilita_SP() As Boolean
        Dim w_Testo As String = String.Empty
        Dim w_frmP As frmEccezioni      ' fraseggio di messaggio per conferma

        'controlla che ci siano meno di 300 canali per bouquet

        Dim tb_bTV = (From tb1 In w_tabella3 Where tb1.TypeBouquet = 0 Select tb1.BouquetName, tb1.TypeBouquet, tb1.IDBouquet Distinct)
        ' Distinct over name, type and IDBouquet counts each bouquet once, even though its header
        ' and all its channel rows repeat those values.
        Dim w_Count_tb_bTV As Integer = tb_bTV.Count()


        Dim tb_bRadio = (From tb1 In w_tabella3 Where tb1.TypeBouquet = 1 Select tb1.BouquetName, tb1.TypeBouquet, tb1.IDBouquet Distinct)
        Dim w_Count_tb_bRadio As Integer = tb_bRadio.Count()

        Dim tb_boqFe = (From tb1 In w_tabella3 Select tb1.BouquetName, tb1.TypeBouquet, tb1.IDBouquet Distinct)
        Dim w_Count_tb_boqFe As Integer = tb_boqFe.Count()

        ' For each bouquet, the rows with a channel name or FavoriteType 1 are counted; the header
        ' row has neither, so only channels count toward the 300 limit.
        For Each tbboh In tb_boqFe
            ' filtro i preferiti che non appartengono al bouquet
            Dim w_Count_BoNorm As Integer = (From tb1 In w_tabella3 Where tb1.IDBouquet = tbboh.IDBouquet And (tb1.NomeCanale <> "" Or tb1.FavoriteType = 1)).Count
            If w_Count_BoNorm > 300 Then
                Dim w_Testo1 As String = String.Empty
                ' msg029 is filled in by replacing XXX with the bouquet name and YYY with 300,
                ' giving one line per oversized bouquet.
                w_Testo1 = Replace(msg029, "XXX", tbboh.BouquetName)
                w_Testo1 = Replace(w_Testo1, "YYY", 300.ToString())
                w_Testo = w_Testo & w_Testo1 & vbLf
            End If
        Next

        ' The same msg032 line is added once for too many TV bouquets and once more for too many
        ' radio bouquets.
        If w_Count_tb_bTV > 32 Then
            w_Testo = w_Testo & Replace(msg032, "XXX", 32.ToString()) & vbLf
        End If
        If w_Count_tb_bRadio > 32 Then
            w_Testo = w_Testo & Replace(msg032, "XXX", 32.ToString()) & vbLf
        End If

        ' Any collected line means at least one limit is broken and the user must confirm.
        If w_Testo = String.Empty Then      ' Se non ci sono messaggi di problemi. esce
            Return True
        End If
        ' aggiunge il messaggio final prima della maschera di conferma
        w_Testo = w_Testo & vbLf & msg036
        ' The dialog is sized for the message and its bouquet-split panel is hidden. The user's
        ' answer comes back through Tag.
        w_frmP = New frmEccezioni
        w_frmP.txtMessaggio.AppendText(w_Testo)
        w_frmP.pnlDivBouquet.Visible = False
        w_frmP.Height = 400
        w_frmP.Width = 700
        w_frmP.ShowDialog()

        ' Only the exact Tag text OK confirms trimming.
        If w_frmP.Tag = "OK" Then       'Se conferma cancella gli eccessi di oltre 300 canali per bq

            ' The loop enumerates a snapshot because RemoveAll changes w_tabella3. Changing a List
            ' while a query over it is being enumerated would throw.
            Dim tbFlexPref As New List(Of Preferiti)(w_tabella3)                 ' copia la tabella preferiti

            ' Skip(32) keeps the first 32 distinct TV bouquets in list order. Every row, header
            ' and channels, of each later bouquet is removed through the shared w_idBouquet; for
            ' example, 35 TV bouquets lose the last 3.
            For Each tbholn In (From tb1 In tbFlexPref Where tb1.TypeBouquet = 0 Select tb1.BouquetName, tb1.TypeBouquet, tb1.IDBouquet Distinct).Skip(32)                 ' rimuove i Bouquet sopra 32
                w_idBouquet = tbholn.IDBouquet
                w_tabella3.RemoveAll(AddressOf Select_tabella3_idBouquet)
            Next
            ' -------------- radio
            Dim tbFlexPref1 As New List(Of Preferiti)(w_tabella3)                 ' copia la tabella preferiti
            ' A new snapshot is taken after the TV removals, and radio bouquets beyond the first
            ' 32 are removed the same way.
            For Each tbholn In (From tb1 In tbFlexPref1 Where tb1.TypeBouquet = 1 Select tb1.BouquetName, tb1.TypeBouquet, tb1.IDBouquet Distinct).Skip(32)                 ' rimuove i Bouquet sopra 32
                w_idBouquet = tbholn.IDBouquet
                w_tabella3.RemoveAll(AddressOf Select_tabella3_idBouquet)
            Next
            '            nota: prima rimuove i bouquets e poi i canali in eccesso perchè quelli potrebbero essere cancellati oltre 32 Bo
            'cancella gli eccessi per canali
            Dim tbFlexPref2 As New List(Of Preferiti)(w_tabella3)                 ' copia la tabella preferiti di preferti
            ' Each surviving bouquet is taken once from a snapshot made after both bouquet passes.
            For Each tbDelPref In (From tb1 In tbFlexPref2 Select tb1.BouquetName, tb1.TypeBouquet, tb1.IDBouquet Distinct)
                ' The first 300 channel rows of each bouquet, in list order, are kept; the rest
                ' are removed one by one by IDPreferiti, which is unique per row. A bouquet with
                ' 310 channels loses its last 10.
                For Each tbSkipCh In (From tb1 In tbFlexPref2 Where tb1.IDBouquet = tbDelPref.IDBouquet And (tb1.id <> -1 Or tb1.FavoriteType = 1)).Skip(300)
                    w_idPreferiti = tbSkipCh.IDPreferiti
                    ' The row was taken from a snapshot of the current w_tabella3, so its
                    ' IDPreferiti is expected to be found there.
                    Dim w_found As Integer = w_tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti)                ' ricerca di tale preferito
                    w_tabella3.RemoveAt(w_found)
                Next
            Next
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Brings the mirror tables in line with w_tabella2 and w_tabella3 after edits. Services whose
    ''' key no longer appears among w_tabella2 ids are removed. Surviving ones take the current
    ''' lock, skip, HD, encryption, name, provider and PID values. The favourites are then topped up
    ''' with empty FAVn headers until TV and radio each have 32. Any exception makes it return
    ''' False, possibly after part of this work is done.
    ''' </summary>
    Public Function AdeguaTabelle_SP() As Boolean
        Dim w_len As Integer = -1
        Dim w_tbs_key As IEnumerable(Of UInt32)
        Dim w_tbd_key As IEnumerable(Of UInt32)
        Dim w_tbdif_key As List(Of UInt32)
        Dim w_staty As Integer = 0
        'Crea l'insieme delle chiavi non utilizzate
        w_tbs_key = From Keysyz In w_tabella2 Select Keysyz.id
        ' CUInt puts service_key in the same UInt32 type as the Trasponder_Service ids, so Except
        ' compares like values.
        w_tbd_key = From Keysyz In w_tb_spService Select CUInt(Keysyz.service_key)
        ' Except yields, once each, the service keys present in w_tb_spService but missing from
        ' w_tabella2. Keys 1, 2, 3 against ids 1, 3 leave only 2 to remove.
        w_tbdif_key = w_tbd_key.Except(w_tbs_key).ToList()     ' cerca le differenze
        Try
            ' cicla l'insieme delle differenze cancellando i servizi eliminati in tb_spServices
            For Each Fav_key As UInt32 In w_tbdif_key
                ' The key reaches Select_spService_service_key through the shared w_service_key.
                w_service_key = Fav_key
                ' RemoveAll removes every row with that key, TV or radio.
                w_tb_spService.RemoveAll(AddressOf Select_spService_service_key)
            Next
            ' cicla la tabella servizi per correggere sostituzioni
            For Each TbTrasp As Trasponder_Service In w_tabella2
                'cerca se servizio esiste
                w_service_key = TbTrasp.id
                ' The service's id is placed in w_service_key for the same predicate used in the
                ' removal pass.
                w_len = w_tb_spService.FindIndex(AddressOf Select_spService_service_key)
                ' Only the first sp_service row with this key is updated.
                If w_len <> -1 Then         ' Se esiste aggiorna
                    w_tb_spService.Item(w_len).block = TbTrasp.lock
                    w_tb_spService.Item(w_len).bskip = TbTrasp.bskip
                    ' HD is true only for type 25, matching how the prog readers set type from the
                    ' hd attribute.
                    w_tb_spService.Item(w_len).hd = IIf(TbTrasp.type = 25, True, False)
                    ' encrypt is rebuilt from bit value 4 of az_Flag, the bit the prog readers set
                    ' from the encrypt attribute; an unset bit writes NULL.
                    w_tb_spService.Item(w_len).encrypt = IIf((TbTrasp.az_Flag And 4) = 4, "0x0900", "NULL")
                    w_tb_spService.Item(w_len).name = TbTrasp.NomeCanale
                    w_tb_spService.Item(w_len).provider = TbTrasp.Provider
                    w_tb_spService.Item(w_len).audio_pid = IIf(TbTrasp.APID = -1, 0, TbTrasp.APID)
                    w_tb_spService.Item(w_len).video_pid = IIf(TbTrasp.VPID = -1, 0, TbTrasp.VPID)
                    ' The PMT PID comes from SubtitlePD, where the readers stored pmt_pid. A -1
                    ' becomes 0 here, as in Conversione_SP.
                    w_tb_spService.Item(w_len).pmt_pid = IIf(TbTrasp.SubtitlePD = -1, 0, TbTrasp.SubtitlePD)
                End If
            Next
            ' tabella tbBouquet
            ' cerca se c'è una riga di Bouquet. Se c'è quella è la riga da usare per inizializzare la numerazione

            Dim tvfav As Integer = (From Chn In w_tabella3 Where Chn.TypeBouquet = 0 And Chn.id = -1 And Chn.NomeCanale = "").Count()
            ' Existing headers (id -1 with an empty NomeCanale) are counted per type, so only the
            ' headers missing up to 32 are added.
            Dim radiofav As Integer = (From Chn In w_tabella3 Where Chn.TypeBouquet = 1 And Chn.id = -1 And Chn.NomeCanale = "").Count()

            ' determina la chiave bouquetd_key e la chiave valore comune in id_key
            Dim tbBouquet = From tab In w_tabella3 Select idbouquet = tab.IDBouquet, idPreferiti = tab.IDPreferiti

            ' Count and Max run over every row of w_tabella3, headers and channels, TV and radio
            ' alike. An empty table starts both counters at 0 instead.
            If tbBouquet.Count() > 0 Then
                ' Takes the highest IDs over TV and radio rows. The counters are
                ' incremented again before first use, so new IDs start two above them.
                ' Example: IDBouquet 4 and IDPreferiti 57 give a first new header of 6 and 59.
                id_count_bouquet = tbBouquet.Max(Function(b) b.idbouquet) + 1
                id_count_preferiti = tbBouquet.Max(Function(b) b.idPreferiti) + 1
            Else
                id_count_bouquet = 0
                id_count_preferiti = 0
            End If

            ' Headers are numbered from the next free position. Five existing TV headers give FAV6
            ' to FAV32, 27 new rows; with 32 or more, the loop adds nothing.
            For idfav As Integer = tvfav + 1 To 32
                Dim tbAppBo As New Preferiti
                id_count_bouquet = id_count_bouquet + 1
                id_count_preferiti = id_count_preferiti + 1
                tbAppBo.id = -1
                tbAppBo.ServiceType = 0
                ' The name uses the loop number, not the new IDBouquet.
                tbAppBo.BouquetName = "FAV" + idfav.ToString()
                tbAppBo.IDBouquet = id_count_bouquet
                tbAppBo.IDPreferiti = id_count_preferiti
                tbAppBo.TypeBouquet = 0
                w_tabella3.Add(tbAppBo)
            Next

            ' tbBouquet is a query over w_tabella3, so it now also counts the TV headers just added.

            If tbBouquet.Count() > 0 Then
                ' Recomputing after the TV headers keeps the new radio IDs above every TV ID just
                ' assigned.
                id_count_bouquet = tbBouquet.Max(Function(b) b.idbouquet) + 1
                id_count_preferiti = tbBouquet.Max(Function(b) b.idPreferiti) + 1
            Else
                id_count_bouquet = 0
                id_count_preferiti = 0
            End If
            ' Radio headers are filled the same way from radiofav. Names restart after the
            ' existing radio count, so a TV and a radio bouquet may share a name.
            For idfavRa As Integer = radiofav + 1 To 32
                Dim tbAppBo As New Preferiti
                id_count_bouquet = id_count_bouquet + 1
                id_count_preferiti = id_count_preferiti + 1
                tbAppBo.id = -1
                tbAppBo.ServiceType = 0
                tbAppBo.BouquetName = "FAV" + idfavRa.ToString()
                tbAppBo.IDBouquet = id_count_bouquet
                tbAppBo.IDPreferiti = id_count_preferiti
                tbAppBo.TypeBouquet = 1
                w_tabella3.Add(tbAppBo)
            Next
            ' True means the tables were reconciled without an exception.
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Always returns True without touching any table.
    ''' </summary>
    Public Function AdeguaConversione_Az_SP() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Shows frmAggiornaPID modally. On OK it sets flag_PID and copies the dialog's tbB_PID list
    ''' into trasp_PID, which Conversione_SP searches for PID overrides. Otherwise it clears
    ''' flag_PID and leaves trasp_PID as it was.
    ''' </summary>
    Public Function Richiedi_AggiornamentoPID() As Boolean

        Using w_AgPID As New frmAggiornaPID
        w_AgPID.ShowDialog()

        If w_AgPID.Tag = "OK" Then       'Se conferma prende la tabella dei PID aggiornati
            flag_PID = True
            ' The list is copied before the Using block disposes the form, so trasp_PID does not
            ' depend on the form afterwards.
            trasp_PID = New List(Of Trasponder_Service)(w_AgPID.tbB_PID)
            Return True
        Else
            flag_PID = False
            Return False
        End If
        End Using
    End Function
    ''' <summary>
    ''' Classifies a terrestrial frequency by a single threshold. Below 320000 gives 7MHZ, for
    ''' example 226500; 320000 or more gives 8MHZ, for example 482000. Conversione_SP passes the
    ''' unscaled frequency of an 8888 service.
    ''' </summary>
    Public Function Banda_DTT(ByVal frequenza As Long) As String
        If frequenza < 320000 Then
            Return "7MHZ"
        Else
            Return "8MHZ"
        End If
    End Function
    ''' <summary>
    ''' Turns a frequency into a channel number using the first range it reaches, counting from a
    ''' base frequency in fixed steps. From 474000 it counts in 8000 steps from 21, from 302000 in
    ''' 8000 steps from 212, from 230000 in 7000 steps from 111, and from 177500 in 7000 steps from
    ''' 5. So 482000 gives 22, 310000 gives 213, 237000 gives 112 and 226500 gives 12; below 177500
    ''' the result is empty.
    ''' </summary>
    Public Function Canale_DTT(ByVal frequenza As Long) As String
        If frequenza >= 474000 Then
            ' The division is floating point, so a frequency off the step grid yields fractional
            ' text; 478000 gives 21.5.
            Return CStr((frequenza - 474000) / 8000 + 21)
        ElseIf frequenza >= 302000 Then
            Return CStr((frequenza - 302000) / 8000 + 212)
        ElseIf frequenza >= 230000 Then
            Return CStr((frequenza - 230000) / 7000 + 111)
        ElseIf frequenza >= 177500 Then
            Return CStr((frequenza - 177500) / 7000 + 5)
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Opens filepath as text in the given encoding. It first copies the file byte by byte to
    ''' file.tmp in the application folder, replacing every 0x02 byte with a comma. If at least one
    ''' byte was replaced, the reader is opened on the copy; otherwise it is opened on the original
    ''' file.
    ''' </summary>
    Public Function ApreFile(ByVal filepath As String, ByVal encod As System.Text.Encoding) As System.IO.StreamReader
        Dim i As Integer
        Dim myByte As Byte

        ' legge tutti i caratteri dal file
        Dim fileToRead = New System.IO.FileStream(filepath, System.IO.FileMode.Open)

        ' apre il file di output
        Dim outputFile = New System.IO.FileStream(Application.StartupPath + "\file.tmp", System.IO.FileMode.Create)
        ' testLoaded records whether any replacement happened. Without one the copy is identical,
        ' so the original is read instead.
        Dim testLoaded As Boolean = False
        ' copia il file sostituendo i caratteri 0x02 con la virgola
        For i = 0 To fileToRead.Length - 1
            ' One byte is read per step, before any decoding. A multi-byte UTF-8 sequence never
            ' contains 0x02, so the replacement cannot split a character.
            myByte = fileToRead.ReadByte
            ' The comma byte is taken from ASCII, which has the same single byte in UTF-8.
            If myByte = 2 Then
                myByte = System.Text.Encoding.ASCII.GetBytes(",")(0)
                testLoaded = True
            End If

            outputFile.WriteByte(myByte)
        Next i
        ' Both streams are closed before a reader is opened, so the temporary file is complete and
        ' no longer locked for writing.
        fileToRead.Close()                                      ' chiude input
        outputFile.Close()                                      ' chiude output

        ' The caller owns the returned reader and must close it, as the XML readers do at the end
        ' or on a read error.
        If Not testLoaded Then
            Dim reader = New System.IO.StreamReader(filepath, encod)
            Return reader
        Else
            ' carica il file corretto
            Dim newreader = New System.IO.StreamReader(Application.StartupPath + "\file.tmp", encod)
            Return newreader

        End If

    End Function
End Module
