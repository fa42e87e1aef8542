' Moves channel lists between zapit-style XML files (services.xml, ubouquets.xml, bouquets.xml)
' and the in-memory tables w_tabella2 (services) and w_tabella3 (bouquet rows). ReadServices must
' run before ReadUBouquets, because each bouquet channel is matched against w_tabella2 and stores
' the index it finds there. The writers reverse this: WriteServicesXML rebuilds sat/cable and TS
' elements from consecutive service rows, and WriteUBouquetsXML looks up each bouquet channel's
' service by id. Cable networks are held internally as satellite position 8888, with frequencies
' rescaled on read and write. The list lookups pass predicates that read module-level variables
' (w_tid, w_sid, w_pos, w_nid, w_id, w_frq, w_SatPos), so those variables are set just before each
' FindIndex.
Imports System.Xml

Module Module_Neutrino

    Public Sub ReadServices(ByVal wpath As String)

        Dim strInclude As String = String.Empty  'attributo name
        Dim intPosizione As Integer = 0     'attributo position
        Dim intID_N As Integer = 0          'attributo id
        Dim lngOrbital As Integer = 0       'attributo on
        Dim strFrq As String = String.Empty 'attributo frq
        Dim intInv As Integer = 0           'attributo inv
        Dim intSR As Integer = 0            'attributo sr
        Dim intFEC As Integer = 0           'attributo fec
        Dim intPOL As Integer = 0           'attributo pol
        Dim strI As String = String.Empty   'attributo i
        Dim intI As Integer = 0             'attributo i
        Dim strN As String = String.Empty   'attributo n
        Dim strT As String = String.Empty   'attributo t
        Dim intT As Integer = 0             'attributo t
        Dim strS As String = String.Empty   'attributo s
        Dim intS As Integer                 'attributo s
        Dim strV As String = String.Empty   'attributo v
        Dim intV As Integer = 0             'attributo v
        Dim strA As String = String.Empty   'attributo a
        Dim intA As Integer = 0             'attributo a
        Dim strTX As String = String.Empty  'attributo tx
        Dim intTX As Integer = 0        'attributo tx
        Dim strP As String = String.Empty   'attributo p
        Dim intP As Integer = 0         'attributo p
        Dim strVT As String = String.Empty  'attributo vt
        Dim intVT As Integer = 0        'attributo vt
        Dim strPMT As String = String.Empty 'attributo pmt
        Dim intPMT As Integer = 0       'attributo pmt

        ' Starts at -1 so the first service gets id 0; because the table is cleared first, each
        ' service's id equals its index in w_tabella2.
        Dim intID As Integer = -1       'contatore servizi
        Dim intsystem As Integer = 0 '0: DVBS 1: DVB2
        Dim intModulation As Integer = 0 '1: QPSK 2: 8PSK


        ' Clearing first keeps ids aligned with list indexes, which ReadUBouquets and
        ' WriteUBouquetsXML depend on.
        w_tabella2.Clear()    'svuoto preventivamente

        ' wpath is joined by plain concatenation, so it must already end with a directory
        ' separator.
        Dim reader As New XmlTextReader(wpath & "services.xml")  'carica il file dei servizi
        reader.WhitespaceHandling = WhitespaceHandling.None

        Try
        While Not reader.EOF
            ' If the XML is malformed, Read throws; the reader is closed and the sub exits,
            ' leaving in w_tabella2 the services added before the error.
            Try
                reader.Read()
            Catch
                reader.Close()
                Exit Sub
            End Try

            Dim wPref As New Preferiti
            ' Attributes are read only from non-end nodes, so the closing tags of sat, TS and S
            ' add nothing.
            If Not reader.NodeType = XmlNodeType.EndElement Then

                ' Satellite name and position persist and apply to every following TS and S until
                ' the next sat or cable element.
                If reader.Name = "sat" Then
                    strInclude = reader.GetAttribute("name")            'carica attributo ("name")
                    intPosizione = CType(reader.GetAttribute("position"), Integer)    'carica attributo posizione ("position")
                End If
                ' Transponder values persist for every S element until the next TS element.
                If reader.Name = "TS" Then
                    Dim w_id As String = reader.GetAttribute("id")          'leggi il campo id (hex)
                    ' TryParse with HexNumber turns "0a8c" into 2700; a missing or invalid
                    ' attribute leaves 0.
                    Integer.TryParse(w_id, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, intID_N)

                    Dim w_on As String = reader.GetAttribute("on")          'leggi il campo on (hex)
                    Integer.TryParse(w_on, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, lngOrbital)


                    ' For cable (position 8888) the stored frq is divided by 100, and
                    ' WriteServicesXML multiplies it back by 100.
                    strFrq = IIf(intPosizione = 8888, reader.GetAttribute("frq") / 100, reader.GetAttribute("frq"))
                    intInv = CType(reader.GetAttribute("inv"), Integer)    'carica attributo ("inv")
                    intSR = CType(reader.GetAttribute("sr"), Integer)    'carica attributo ("sr")
                    intFEC = CType(reader.GetAttribute("fec"), Integer)    'carica attributo ("fec")
                    intPOL = CType(reader.GetAttribute("pol"), Integer)    'carica attributo ("pol")
                End If
                ' Each S element produces one service row, built from the current sat and TS state
                ' plus its own attributes.
                If reader.Name = "S" Then
                    strI = reader.GetAttribute("i")          'leggi il campo i (hex)

                    ' TryParse resets its target to 0 on failure, so values never carry over from
                    ' the previous S; a missing PID therefore becomes 0, not the -1 that the
                    ' writer treats as absent.
                    Integer.TryParse(strI, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, intI)

                    strN = reader.GetAttribute("n")          'leggi nome del canale

                    strT = reader.GetAttribute("t")          'leggi tipo (hex)
                    Integer.TryParse(strT, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, intT)


                    strS = reader.GetAttribute("s")          'leggi il campo s (hex)
                    Integer.TryParse(strS, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, intS)


                    strV = reader.GetAttribute("v")          'leggi il campo v (hex)
                    Integer.TryParse(strV, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, intV)

                    strA = reader.GetAttribute("a")          'leggi il campo a (hex)
                    Integer.TryParse(strA, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, intA)

                    strTX = reader.GetAttribute("tx")          'leggi il campo tx (hex)
                    Integer.TryParse(strTX, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, intTX)

                    strP = reader.GetAttribute("p")          'leggi il campo p (hex)
                    Integer.TryParse(strP, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, intP)

                    strVT = reader.GetAttribute("vt")          'leggi il campo vt (hex)
                    Integer.TryParse(strVT, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, intVT)

                    strPMT = reader.GetAttribute("pmt")          'leggi il campo pmt (hex)
                    Integer.TryParse(strPMT, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, intPMT)

                    ' Decodes the file FEC into FEC, modulation and system: 21 gives FEC 3, 8PSK,
                    ' DVB-S2; 13 gives FEC 4, QPSK, DVB-S2; 9 gives FEC 0, QPSK, DVB-S. The three
                    ' ranges cover every integer, so modulation and system are always set.
                    Dim w_FEC As Integer = -1
                    If intFEC > 18 Then
                        If intFEC = 28 Then w_FEC = 0 Else w_FEC = intFEC - 18
                        intModulation = 2  '8PSK
                        intsystem = 1  '0: DVBS 1: DVBS2
                    End If
                    If intFEC < 10 Then
                        If intFEC = 9 Then w_FEC = 0 Else w_FEC = intFEC
                        intModulation = 1  'QPSK
                        intsystem = 0  '0: DVBS 1: DVBS2
                    End If
                    If intFEC > 9 And intFEC < 19 Then
                        w_FEC = intFEC - 9
                        intModulation = 1  'QPSK
                        intsystem = 1  '0: DVBS 1: DVBS2
                    End If
                    Dim wTab_serv As New Trasponder_Service
                    intID = intID + 1
                    wTab_serv.id = intID
                    ' -1 marks fields that services.xml does not carry; WriteServicesXML omits
                    ' optional PID attributes that are -1.
                    wTab_serv.AC3Delay = -1
                    wTab_serv.AC3PID = -1
                    wTab_serv.APID = intA
                    wTab_serv.satPos = intPosizione
                    wTab_serv.AudioChannel = -1
                    wTab_serv.bNoPMT = False
                    wTab_serv.bNoSDT = False
                    wTab_serv.bskip = False
                    wTab_serv.FEC = w_FEC
                    wTab_serv.Flag = 0
                    wTab_serv.frequency = CType(strFrq, Integer)
                    wTab_serv.Inversion = intInv
                    wTab_serv.lock = False
                    wTab_serv.Modulation = intModulation
                    ' The namespace is derived from position, frequency, network id and transport
                    ' stream id by Module_Enigma2.CalculateNamespace.
                    wTab_serv.NameSpaces = Module_Enigma2.CalculateNamespace(intPosizione, wTab_serv.frequency, lngOrbital, intID_N)
                    wTab_serv.NID = lngOrbital
                    wTab_serv.NomeCanale = strN
                    wTab_serv.Provider = ""
                    wTab_serv.NomeSatellite = strInclude
                    wTab_serv.PCMDelay = -1
                    wTab_serv.PCRPID = intP
                    wTab_serv.pilot = -1
                    wTab_serv.Polarization = intPOL
                    wTab_serv.RollOff = -1
                    wTab_serv.ServiceIndex = -1
                    wTab_serv.SFlags = intS
                    wTab_serv.SID = intI
                    wTab_serv.SubtitlePD = intPMT
                    wTab_serv.SymRate = intSR
                    wTab_serv.System = intsystem
                    wTab_serv.TID = intID_N
                    wTab_serv.TPID = intTX
                    wTab_serv.VPID = intV
                    wTab_serv.type = intT
                    wTab_serv.VType = intVT
                    wTab_serv.az_Flag = 0
                    wTab_serv.az_Type = 0
                    w_tabella2.Add(wTab_serv)
                End If
            End If
            ' This test sits outside the end-element check, so it runs for both the opening and
            ' closing cable tag; 8888 is the internal cable marker that WriteServicesXML turns
            ' back into a cable element with position 0.
            If reader.Name = "cable" Then
                strInclude = reader.GetAttribute("name")            'carica attributo ("name")
                intPosizione = 8888     'attributo position
            End If

        End While
        Finally
        ' The Finally block closes the reader after a normal end of file as well.
        reader.Close()                                           'Close the XmlTextReader after parsing the file
        End Try
        reader = Nothing                                         'Reset the parser

    End Sub
    ''' <summary>
    ''' Rebuilds w_tabella3 from ubouquets.xml: one header row per Bouquet, followed by one row per
    ''' S channel, each linked by index to a w_tabella2 service.
    ''' </summary>
    Public Sub ReadUBouquets(ByVal wpath As String)
        'carica i dati del canale e popola la tabella dei preferiti
        w_tabella3.Clear()    'svuoto preventivamente
        Dim reader As New XmlTextReader(wpath & "ubouquets.xml")  'carica il file dei bouquet
        reader.WhitespaceHandling = WhitespaceHandling.None

        ' Both counters start at -1. IDPreferiti counts every Bouquet and S row, IDBouquet only
        ' bouquets: Bouquet, S, S, Bouquet gives IDPreferiti 0,1,2,3 and IDBouquet 0,0,0,1.
        Dim w_IDBouquet As Integer = -1
        Dim w_IDPreferiti As Integer = -1
        Dim w_NomeBoquet As String = String.Empty 'attributo name
        Dim w_hidden As Integer = 0          'bouquet nascosto
        Dim w_locked As Integer = 0          'bouquet bloccato
        '-
        Dim w_Strsid As String = String.Empty          'carica i dati dei canali
        Dim w_sid As Integer = 0          'attributo sid
        Dim s_ch_name As String = String.Empty          'attributo name
        Dim s_ch_tid As String = String.Empty          'carica numero tid
        Dim w_tid As Integer = 0          'numero tid
        Dim s_ch_on As String = String.Empty    '
        Dim w_on As Integer = 0    '
        Dim w_s As String = String.Empty   'posizione satellite
        Dim w_frq As String = String.Empty

        Try
        While Not reader.EOF
            Try
                reader.Read()
            Catch
                reader.Close()
                Exit Sub
            End Try

            ' A fresh wPref per node keeps the rows added to w_tabella3 from sharing one instance.
            Dim wPref As New Preferiti

            If Not reader.NodeType = XmlNodeType.EndElement Then
                If reader.Name = "Bouquet" Then 'bouquet

                    w_IDPreferiti = w_IDPreferiti + 1
                    w_IDBouquet = w_IDBouquet + 1
                    w_NomeBoquet = reader.GetAttribute("name")
                    ' The attribute strings are converted implicitly to Integer; hidden and locked
                    ' are remembered and also applied to the bouquet's channels.
                    w_hidden = reader.GetAttribute("hidden")
                    w_locked = reader.GetAttribute("locked")

                    wPref.BouquetName = w_NomeBoquet
                    wPref.IDBouquet = w_IDBouquet
                    ' id -1 together with an empty NomeCanale marks a bouquet header row;
                    ' WriteUBouquetsXML relies on both.
                    wPref.id = -1
                    wPref.IDPreferiti = w_IDPreferiti
                    wPref.TypeBouquet = 0
                    wPref.NameSpaces = ""
                    wPref.TID = 0
                    wPref.NID = 0
                    wPref.SID = 0
                    wPref.Flag = 0
                    wPref.ServiceType = 0
                    wPref.FavoriteType = 0
                    wPref.NomeCanale = ""
                    wPref.NomeSatellite = ""
                    wPref.bsKip = IIf(w_hidden = 0, False, True)
                    wPref.lock = IIf(w_locked = 0, False, True)
                    wPref.az_Flag = 0
                    wPref.az_Type = 0
                    w_tabella3.Add(wPref)

                End If

                If reader.Name = "S" Then 'canali

                    ' Traduzione campi
                    '"i"="SID"
                    '"n"="NOME SERVIZIO"
                    '"t"="TID"
                    '"on"="NID"
                    '"s"="ORBITAL"
                    w_IDPreferiti = w_IDPreferiti + 1
                    ' IDPreferiti was already incremented, so a channel skipped below for lack of
                    ' a matching service leaves a gap in the numbering.
                    w_Strsid = reader.GetAttribute("i")
                    Integer.TryParse(w_Strsid, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, w_sid)

                    s_ch_name = reader.GetAttribute("n")    'nome canale
                    s_ch_tid = reader.GetAttribute("t")
                    Integer.TryParse(s_ch_tid, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, w_tid)

                    s_ch_on = reader.GetAttribute("on")
                    Integer.TryParse(s_ch_on, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, w_on)


                    ' An s of 0 becomes 8888, matching the cable marker from ReadServices;
                    ' WriteUBouquetsXML writes 8888 back as 0.
                    w_s = CType(IIf(CType(reader.GetAttribute("s"), Double) = 0, 8888, reader.GetAttribute("s")), String)
                    w_frq = reader.GetAttribute("frq")

                    wPref.BouquetName = w_NomeBoquet
                    wPref.IDBouquet = w_IDBouquet
                    ' The local w_tid and w_sid hide the module-level variables of the same name,
                    ' so Module1 is named explicitly; the FindIndex predicate reads the
                    ' module-level w_tid, w_sid, w_pos and w_nid set here.
                    Module1.w_tid = w_tid
                    Module1.w_sid = w_sid
                    w_pos = w_s
                    w_nid = w_on
                    ' ReadServices must have run first. If no service matches, FindIndex returns
                    ' -1 and the channel is skipped.
                    wPref.id = w_tabella2.FindIndex(AddressOf Select_Tabella2_Sid_Tid_SatPos_Nid)
                    If wPref.id = -1 Then Continue While
                    wPref.IDPreferiti = w_IDPreferiti
                    wPref.TypeBouquet = 0
                    ' Namespace, service type and satellite name come from the matched service,
                    ' while the channel name is the one given in the bouquet file.
                    wPref.NameSpaces = w_tabella2(wPref.id).NameSpaces
                    wPref.TID = w_tid
                    wPref.NID = w_on
                    wPref.SID = w_sid
                    wPref.Flag = 0
                    wPref.ServiceType = w_tabella2(wPref.id).type
                    wPref.FavoriteType = 0
                    wPref.NomeCanale = s_ch_name
                    wPref.NomeSatellite = w_tabella2(wPref.id).NomeSatellite
                    ' Each channel row inherits the hidden and locked flags of the bouquet it
                    ' belongs to.
                    wPref.bsKip = IIf(w_hidden = 0, False, True)
                    wPref.lock = IIf(w_locked = 0, False, True)
                    wPref.az_Flag = 0
                    wPref.az_Type = 0
                    w_tabella3.Add(wPref)
                End If
            End If
        End While
        Finally
        reader.Close()                                           'Close the XmlTextReader after parsing the file
        End Try
        reader = Nothing                                         'Reset the parser
    End Sub
    Public Sub WriteServicesXML(ByVal strFolder As String, ByVal w_flag_Conv As Integer)

        ' The previous-row values start at -1, so the first row normally opens both a sat element
        ' and a TS element.
        Dim w_Prec_id As Integer = -1 'posizione satellite
        Dim w_Prec_NID As Integer = -1 'NID
        Dim w_Prec_TID As Integer = -1 'TID
        Dim w_Prec_freq As Integer = -1 'frequency
        Dim w_Prec_INV As Integer = -1 'Inversion
        Dim w_Prec_SymRate As Integer = -1 'SymRate
        Dim w_Prec_FEC As Integer = -1 'FEC
        Dim w_Prec_POL As Integer = -1 'POLAR
        Dim xeZapit As Xml.XmlElement
        Dim xeSat As Xml.XmlElement = Nothing
        Dim xeTS As Xml.XmlElement = Nothing
        Dim xeService As Xml.XmlElement = Nothing
        Dim xmlDom As New XmlDocument

        Dim xmldcl As XmlDeclaration
        ' An empty encoding and standalone leave those attributes out of the XML declaration.
        xmldcl = xmlDom.CreateXmlDeclaration("1.0", "", String.Empty)
        xmlDom.AppendChild(xmldcl)
        xeZapit = xmlDom.CreateElement("zapit")
        xmlDom.AppendChild(xeZapit)
        xeZapit.SetAttribute("api", "3")

        ' Rows are written in stored order and grouped only by comparing with the previous row, so
        ' services of one satellite and transponder must be adjacent or their elements are
        ' repeated.
        For Each w_row In w_tabella2

            If w_Prec_id <> w_row.satPos Then
                ' Position 8888 is written as a cable element whose position attribute is 0.
                If w_row.satPos = 8888 Then
                    xeSat = xmlDom.CreateElement("cable")
                Else
                    xeSat = xmlDom.CreateElement("sat")
                End If
                xeZapit.AppendChild(xeSat)
                xeSat.SetAttribute("name", w_row.NomeSatellite)
                xeSat.SetAttribute("position", CType(IIf(w_row.satPos = 8888, 0, w_row.satPos), String))
                w_Prec_id = w_row.satPos
            End If
            'TS
            If Not w_Prec_NID = w_row.NID Or
               Not w_Prec_TID = w_row.TID Or
               Not w_Prec_freq = w_row.frequency Or
               Not w_Prec_INV = w_row.Inversion Or
               Not w_Prec_SymRate = w_row.SymRate Or
               Not w_Prec_FEC = w_row.FEC Or
               Not w_Prec_POL = w_row.Polarization Then
                'traspponders
                xeTS = xmlDom.CreateElement("TS") 'TS
                xeSat.AppendChild(xeTS)
                Dim w_FEC As Integer = w_row.FEC
                ' Reverses the decoding in ReadServices: FEC 3 with System 1 and Modulation 2
                ' gives 21, FEC 4 with System 1 and Modulation 1 gives 13, and FEC 0 with System 0
                ' gives 9.
                If w_row.System = 0 Then
                    If w_FEC = 0 Then w_FEC = 9
                Else
                    If w_row.Modulation = 1 Then
                        w_FEC += 9
                    Else
                        If w_FEC = 0 Then
                            w_FEC = 28
                        Else
                            w_FEC += 18
                        End If
                    End If
                End If
                ' {0:x4} writes lowercase hex padded to four digits, so a TID of 26 becomes
                ' "001a".
                xeTS.SetAttribute("id", String.Format("{0:x4}", w_row.TID).ToLower)
                xeTS.SetAttribute("on", String.Format("{0:x4}", w_row.NID).ToLower)
                ' Cable frequencies are multiplied by 100 to undo the division made when reading.
                xeTS.SetAttribute("frq", CType(If(w_row.satPos = 8888, w_row.frequency * 100, w_row.frequency), String))
                xeTS.SetAttribute("inv", CType(w_row.Inversion, String))
                xeTS.SetAttribute("sr", CType(w_row.SymRate, String))
                xeTS.SetAttribute("fec", CType(w_FEC, String))
                xeTS.SetAttribute("pol", CType(w_row.Polarization, String))
                w_Prec_NID = w_row.NID
                w_Prec_TID = w_row.TID
                w_Prec_freq = w_row.frequency
                w_Prec_INV = w_row.Inversion
                w_Prec_SymRate = w_row.SymRate
                ' The unencoded FEC is kept, because the change test above compares it with
                ' w_row.FEC.
                w_Prec_FEC = w_row.FEC
                w_Prec_POL = w_row.Polarization
            End If

            'channels
            xeService = xmlDom.CreateElement("S") 'channels
            ' Each service is appended to the TS element most recently created.
            xeTS.AppendChild(xeService)
            xeService.SetAttribute("i", String.Format("{0:x4}", w_row.SID).ToLower)
            xeService.SetAttribute("n", (w_row.NomeCanale))
            ' Hex() does not pad, so type 1 is written as "1" and type 25 as "19".
            xeService.SetAttribute("t", (Hex(w_row.type)).ToLower)
            ' -1 means absent and the attribute is left out; a PID of 0 is still written, as
            ' "0000".
            If w_row.VPID > -1 Then xeService.SetAttribute("v", String.Format("{0:x4}", w_row.VPID).ToLower)
            If w_row.APID > -1 Then xeService.SetAttribute("a", String.Format("{0:x4}", w_row.APID).ToLower)
            If w_row.PCRPID > -1 Then xeService.SetAttribute("p", String.Format("{0:x4}", w_row.PCRPID).ToLower)
            If w_row.SubtitlePD > -1 Then xeService.SetAttribute("pmt", String.Format("{0:x4}", w_row.SubtitlePD).ToLower)
            If w_row.TPID > -1 Then xeService.SetAttribute("tx", String.Format("{0:x4}", w_row.TPID).ToLower)
            If w_row.VType > -1 Then xeService.SetAttribute("vt", (Hex(w_row.VType)).ToLower)
            xeService.SetAttribute("s", (Hex(w_row.SFlags)).ToLower)
        Next

        xmlDom.Save(System.IO.Path.Combine(strFolder, "services.xml"))

    End Sub
    Public Sub WriteUBouquetsXML(ByVal strFolder As String)

        Dim xmlDom As New XmlDocument

        Dim xmldcl As XmlDeclaration
        xmldcl = xmlDom.CreateXmlDeclaration("1.0", "", String.Empty)
        xmlDom.AppendChild(xmldcl)

        Dim xeChannelList As Xml.XmlElement = Nothing
        Dim xeChannel As Xml.XmlElement = Nothing
        Dim xeZapit As Xml.XmlElement

        'zapit
        xeZapit = xmlDom.CreateElement("zapit")
        xmlDom.AppendChild(xeZapit)

        For Each xrow In w_tabella3

            ' Header rows are recognised by id -1; the header also needs an empty channel name to
            ' produce a Bouquet element.
            If xrow.id = -1 Then  'riga bouquet
                If xrow.NomeCanale = "" Then
                    xeChannelList = xmlDom.CreateElement("Bouquet")
                    xeZapit.AppendChild(xeChannelList)
                    xeChannelList.SetAttribute("name", CType(xrow.BouquetName, String))
                    xeChannelList.SetAttribute("hidden", If(xrow.bsKip, 1, 0).ToString)
                    xeChannelList.SetAttribute("locked", If(xrow.lock, 1, 0).ToString)
                End If
            Else 'canali
                'reperisci id nella Tabella2
                w_id = xrow.id
                ' The predicate reads the module-level w_id set just above; the index found gives
                ' SID, TID, NID, position and frequency from w_tabella2.
                Dim w_ind = w_tabella2.FindIndex(AddressOf Select_Tabella2_id)
                xeChannel = xmlDom.CreateElement("S") 'channels
                ' Channels are appended to the most recent Bouquet element, so every channel row
                ' must come after a bouquet header row.
                xeChannelList.AppendChild(xeChannel)
                xeChannel.SetAttribute("i", String.Format("{0:x4}", w_tabella2(w_ind).SID).ToLower)
                ' The channel name comes from the bouquet row, not from the service table.
                xeChannel.SetAttribute("n", (xrow.NomeCanale))
                xeChannel.SetAttribute("t", String.Format("{0:x4}", w_tabella2(w_ind).TID).ToLower)
                xeChannel.SetAttribute("on", String.Format("{0:x4}", w_tabella2(w_ind).NID).ToLower)
                ' The cable marker 8888 is written as position 0, which ReadUBouquets maps back to
                ' 8888.
                xeChannel.SetAttribute("s", CType(IIf(w_tabella2(w_ind).satPos = 8888, 0, w_tabella2(w_ind).satPos), String))

                ' Satellite frequencies are divided by 1000 as a Double: 11766000 gives "11766"
                ' and 10847500 gives "10847.5"; cable frequencies are written unchanged.
                xeChannel.SetAttribute("frq", CType(IIf(w_tabella2(w_ind).satPos = 8888, w_tabella2(w_ind).frequency, w_tabella2(w_ind).frequency / 1000), String))
            End If
        Next

        xmlDom.Save(System.IO.Path.Combine(strFolder, "ubouquets.xml"))

    End Sub
    ''' <summary>
    ''' Writes bouquets.xml containing only the XML declaration and an empty zapit root.
    ''' </summary>
    Public Sub WriteBouquetsXML(ByVal strFolder As String)

        Dim xmlDom As New XmlDocument
        Dim xmldcl As XmlDeclaration

        xmldcl = xmlDom.CreateXmlDeclaration("1.0", "", String.Empty)
        xmlDom.AppendChild(xmldcl)

        Dim xeChannelList As Xml.XmlElement = Nothing
        Dim xeChannel As Xml.XmlElement = Nothing
        Dim xeZapit As Xml.XmlElement

        'zapit
        xeZapit = xmlDom.CreateElement("zapit")
        xmlDom.AppendChild(xeZapit)


        xmlDom.Save(System.IO.Path.Combine(strFolder, "bouquets.xml"))

    End Sub
    Public Function AdeguaConversione_NT() As Boolean
        Dim w_indTrasp As Integer
        ' When the dialog is not confirmed, the function returns True and leaves w_tabella2
        ' unchanged.
        If Richiedi_AggiornamentoPID() = False Then Return True
        ' Rows are visited ordered by satellite position, network id and frequency, and their
        ' fields are updated through ws.
        For Each ws In w_tabella2.OrderBy(Function(tbapp) tbapp.satPos).ThenBy(Function(tbapp) tbapp.NID).ThenBy(Function(tbapp) tbapp.frequency)
            ' A row with either NID or TID at 0 gets both from the first PID-table entry matching
            ' its position and rounded frequency.
            If ws.NID = 0 Or ws.TID = 0 Then
                w_indTrasp = -1
                w_SatPos = ws.satPos
                ' Frequency is truncated to a multiple of 1000, so 11766500 becomes 11766000; the
                ' predicate reads the module-level w_SatPos and w_frq.
                w_frq = CInt(Math.Truncate(ws.frequency / 1000) * 1000) 'frequenza
                'controlla se il canale e' presente nel file PID
                w_indTrasp = trasp_PID.FindIndex(AddressOf Select_tb_traspPID_satpos_frq)
                If w_indTrasp <> -1 Then
                    ws.NID = trasp_PID(w_indTrasp).NID
                    ws.TID = trasp_PID(w_indTrasp).TID
                End If
            End If

            ' This second lookup uses the NID and TID that may have just been filled in above.
            w_frq = CInt(Math.Truncate(ws.frequency / 1000) * 1000) 'frequenza
            w_polar = ws.Polarization
            w_tid = ws.TID
            w_sid = ws.SID
            w_nid = ws.NID
            w_typechannel = ws.type
            'controlla se il canale e' presente nel file PID
            w_id = trasp_PID.FindIndex(AddressOf Select_tb_traspPID_frq_pol_Tid_Sid_Nid_Type)
            ' A match copies the PCR, video, audio and subtitle PIDs and the az_ fields into the
            ' service.
            If w_id <> -1 Then
                ws.PCRPID = trasp_PID(w_id).PCRPID
                ws.VPID = trasp_PID(w_id).VPID
                ws.APID = trasp_PID(w_id).APID
                ws.SubtitlePD = trasp_PID(w_id).SubtitlePD
                ws.az_Nazione = trasp_PID(w_id).az_Nazione
                ws.az_Genere = trasp_PID(w_id).az_Genere
            End If
        Next
        ' Both paths return True, so callers cannot tell a cancelled dialog from a completed
        ' update.
        Return True
    End Function
    Public Function Richiedi_AggiornamentoPID() As Boolean
        Using w_showform As New frmAggiornaPID
        w_showform.ShowDialog()
        ' Only a Tag of "OK" on the closed form counts as confirmation.
        If w_showform.Tag = "OK" Then 'legge i valori impostati nella form
            ' flag_PID records whether a PID table was loaded on this run.
            flag_PID = True
            ' riporta in memoria la tabella dei canali riunita in strutture di dati dinamici
            trasp_PID = New List(Of Trasponder_Service)(w_showform.tbB_PID)
            Return True
        Else
            flag_PID = False
            Return False
        End If
        End Using
    End Function

End Module
