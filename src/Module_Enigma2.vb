''' <summary>
''' Reads and rewrites satellites.xml, lamedb, the bouquet index and userbouquet files, blacklist
''' and whitelist in one folder, going through three shared lists: w_tabella1 of Satelliti
''' transponder rows, w_tabella2 of Trasponder_Service service rows and w_tabella3 of Preferiti
''' bouquet rows. The readers depend on call order. ReadSatelite clears w_tabella1 and fills the
''' position-to-name table. ReadLameDB joins services to transponders and appends unknown
''' transponders to w_tabella1, ReadBlacklist locks services in w_tabella2, and ReadBouquets
''' resolves bouquet references against w_tabella2 by index. The writers rebuild every file from the
''' lists alone, in layouts the readers parse back, and service lookups store the wanted values in
''' shared fields such as keyapp1 and w_sid before calling FindIndex or FindAll with a predicate.
''' </summary>
Module Module_Enigma2

    ''' <summary>
    ''' Counts the bouquet files read. ReadBouquet stamps every entry with it and advances it after
    ''' each file, so all entries of one file share one IDBouquet, which WriteBouquets later uses to
    ''' split the entries back into files.
    ''' </summary>
    Private idBouquet As Integer
    ''' <summary>
    ''' Running sequence over all bouquet entries stored since ReadBouquets reset it. It keeps
    ''' growing across files, so each stored entry gets a distinct IDPreferiti.
    ''' </summary>
    Private idPreferiti As Integer
    ''' <summary>
    ''' Maps an orbital position (a boxed Integer from satellites.xml) to its satellite name.
    ''' ReadSatelite fills it and ReadLameDB reads it, so satellites.xml must be read first or
    ''' lamedb transponders get built labels instead of names.
    ''' </summary>
    Private TbSatellite As New Hashtable

    ''' <summary>
    ''' Scans the entries one by one, comparing each value to campo with both sides upper-cased, and
    ''' returns the key of the first match. Hashtable order is not defined, so when several values
    ''' match, any of their keys may come back. When nothing matches it returns 1, which the String
    ''' return type turns into "1".
    ''' </summary>
    Function FindIndex(ByVal tbHash As Hashtable, ByVal campo As String) As String
        Dim o As Object
        Dim myHash As IDictionaryEnumerator = tbHash.GetEnumerator()
        While myHash.MoveNext()
            o = myHash.Current
            If o.value.ToUpper = campo.ToUpper Then Return o.key
        End While
        Return 1
    End Function
    ''' <summary>
    ''' Builds an eight-hex-digit namespace with the orbital position in the high 16 bits. The
    ''' frequency divided by 1000 is added only when the ONID/TID pair fails IsValid_ONID_TID.
    ''' Example: position -50 becomes 3550, and 3550 &lt;&lt; 16 = &amp;H0DDE0000. A valid pair
    ''' gives "0DDE0000". An invalid pair with frequency 11000000 adds 11000 (&amp;H2AF8) and gives
    ''' "0DDE2AF8".
    ''' </summary>
    Function CalculateNamespace(ByVal iLongitude As Integer, ByVal iFrequency As Integer, ByVal iONID As Integer, ByVal iTID As Integer) As String
        If iLongitude = 8888 Then Return "EEEE0000"
        ' Negative (west) positions are wrapped into 0..3599 by adding 3600 before shifting, so
        ' the high half never carries a sign.
        If iLongitude < 0 Then iLongitude = 3600 + iLongitude
        Dim iNameSpace As Integer = iLongitude << 16
        ' The "/" yields a Double, and storing it back into the Integer rounds to the nearest
        ' value with ties to even: 11362500 contributes 11362.
        If Not IsValid_ONID_TID(iLongitude, iONID, iTID) Then iNameSpace += iFrequency / 1000
        Dim sNameSpace As String = iNameSpace.ToString("X8")
        Return sNameSpace
    End Function
    ''' <summary>
    ''' Returns False for ONID 0 and &amp;H1111 alone, and for each other listed ONID only under its
    ''' TID or position condition; a listed ONID that passes falls through to the final True.
    ''' Example: ONID 2 at position 280 with TID 1000 gives |280-282| = 2 &lt; 6 and a TID other
    ''' than 2019, so True; at position 300 the distance is 18 &gt;= 6, so False.
    ''' </summary>
    Private Function IsValid_ONID_TID(ByVal iLongitude As Integer, ByVal iONID As Integer, ByVal iTID As Integer) As Boolean
        Select Case iONID
            Case 0, &H1111
                Return False
            Case 318
                If (iLongitude = 130 AndAlso iTID = 1400) Then Return False
            Case 1
                If Not iLongitude = 192 Then Return False
            Case 177
                If iTID = 176 Then Return False
            Case 235
                If iTID = &H4321 Then Return False
            Case 2
                If Math.Abs(iLongitude - 282) >= 6 OrElse iTID = 2019 Then Return False
            Case &H2000
                If iTID = &H1000 Then Return False
            Case 94
                If Math.Abs(iLongitude - 48) >= 3 OrElse iTID = 1 Then Return False
            Case 10100
                If (iLongitude = 360 AndAlso iTID = 10187) Then Return False
            Case 42
                If (iLongitude = 420 AndAlso (iTID = 8 OrElse iTID = 5 OrElse iTID = 2 OrElse iTID = &H37)) Then Return False
            Case 100
                If (iLongitude = 685 OrElse iLongitude = 3560) AndAlso iTID = 1 Then Return False
            Case 70
                If Math.Abs(iLongitude - 3592) >= 3 OrElse iTID = &H2E Then Return False
            Case 32
                If iLongitude = 3195 AndAlso iTID = 21 Then Return False
            Case Else
                ' Any ONID not listed is valid only below &HFF00: ONID 5000 gives True, &HFF01
                ' gives False.
                Return (iONID < &HFF00)
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Reads satellites.xml by plain concatenation, so wpath needs its trailing separator, unlike
    ''' the Path.Combine calls elsewhere. Each sat element sets the current name, flags and position
    ''' and records position to name. Each following transponder element becomes a Satelliti in
    ''' w_tabella1, tagged with that satellite and a running id from 0. Both tables are cleared
    ''' first, so this must run before ReadLameDB appends to w_tabella1.
    ''' </summary>
    Sub ReadSatelite(ByVal wpath As String)
        Dim name As String
        Dim s_pos As Integer
        Dim sat_flags As Integer
        Dim s_flags As String
        Dim count As Integer
        Dim fec_inner As String
        Dim xtr As New Xml.XmlTextReader(wpath & "satellites.xml")
        Try
        xtr.WhitespaceHandling = Xml.WhitespaceHandling.None
        s_pos = 0
        sat_flags = 0
        count = 0

        fec_inner = String.Empty
        name = String.Empty
        s_flags = String.Empty
        TbSatellite.Clear()
        w_tabella1.Clear()

        ' Read advances one node per pass; end elements are skipped so the closing sat tag does
        ' not re-enter the sat branch.
        While Not xtr.EOF
            xtr.Read()
            ' A fresh Satelliti is made on every pass, but only transponder nodes add it to the
            ' list.
            Dim tbapp As Satelliti = New Satelliti
            If xtr.NodeType <> Xml.XmlNodeType.EndElement Then
                If xtr.Name = "sat" Then
                    name = xtr.GetAttribute("name")
                    s_flags = xtr.GetAttribute("flags")
                    ' Missing or non-numeric flags become 0.
                    If IsNumeric(s_flags) Then sat_flags = s_flags Else sat_flags = 0
                    ' The attribute string converts to Integer. A position already present makes
                    ' Add throw, and the exception leaves after Finally closes the reader.
                    s_pos = xtr.GetAttribute("position")
                    TbSatellite.Add(s_pos, name)
                End If

                If xtr.Name = "transponder" Then
                    tbapp.SatName = name
                    tbapp.flags = sat_flags
                    tbapp.position = s_pos
                    tbapp.frequency = xtr.GetAttribute("frequency")
                    tbapp.symbol_rate = xtr.GetAttribute("symbol_rate")
                    tbapp.polarization = xtr.GetAttribute("polarization")
                    fec_inner = xtr.GetAttribute("fec_inner")
                    ' A missing attribute comes back as Nothing, which VB string comparison treats
                    ' as equal to "", so a missing or empty fec_inner is stored as 0.
                    tbapp.fec_inner = IIf(fec_inner = "", 0, fec_inner)
                    tbapp.inversion = xtr.GetAttribute("inversion")
                    tbapp.modulation = xtr.GetAttribute("modulation")
                    tbapp.system = xtr.GetAttribute("system")
                    ' Pilot and rolloff are read only for system 1 and stored as -1 otherwise;
                    ' WriteSatellitesXML likewise writes them only for system 1.
                    If tbapp.system = 1 Then
                        tbapp.pilot = xtr.GetAttribute("pilot")
                        tbapp.rolloff = xtr.GetAttribute("rolloff")
                    Else
                        tbapp.pilot = -1
                        tbapp.rolloff = -1
                    End If
                    tbapp.id = count
                    count += 1
                    w_tabella1.Add(tbapp)
                End If
            End If
        End While
        Finally
            ' The reader is closed even when a conversion or a duplicate position throws.
            xtr.Close()
        End Try
        xtr = Nothing
    End Sub

    ''' <summary>
    ''' Parses lamedb in two passes. The transponders section goes into a local table keyed by each
    ''' block's upper-cased namespace:tid:nid line. The services section is then read three lines
    ''' per service and each service is joined to its transponder by that key. Joined services go
    ''' into w_tabella2 with a running id. Any transponder not already in w_tabella1 is appended
    ''' there, so the satellites.xml written later also lists transponders known only from lamedb.
    ''' </summary>
    Sub ReadLameDB(ByVal wpath As String)
        Dim sLameDBContent As String = IO.File.ReadAllText(IO.Path.Combine(wpath, "lamedb"))
        Dim myhash As New Hashtable
        Dim tratt2 As String
        Dim serv2 As String
        Dim start_index As Integer
        Dim stop_index As Integer
        Dim MyVersione As Integer

        w_tabella2.Clear()

        ' Version 4 puts a flags field before system, modulation, rolloff and pilot on the
        ' parameter line; version 3 and unknown headers use the shorter layout.
        If sLameDBContent.StartsWith("eDVB services /4/") Then
            MyVersione = 4
        ElseIf sLameDBContent.StartsWith("eDVB services /3/") Then
            MyVersione = 3
        Else
            MyVersione = 0
        End If

        ' The section runs from "transponders" to the first "end" after it; the +4 in the length
        ' keeps "end" and the character that follows it.
        start_index = sLameDBContent.IndexOf("transponders")
        stop_index = sLameDBContent.IndexOf("end", start_index)
        tratt2 = sLameDBContent.Substring(start_index, stop_index - start_index + 4)

        ' Drops "transponders" and its line break (12 + 1 = 13 characters).
        tratt2 = tratt2.Remove(0, 13)
        ' Stops when the section is too short to hold the trailing marker.
        If tratt2.Length - 5 < 0 Then Exit Sub
        ' Removes five characters: the line break before "end", "end" itself and the character
        ' after it, so the body ends with the last "/" separator.
        tratt2 = tratt2.Remove(tratt2.Length - 5, 5)
        ' Tabs indenting the parameter lines are stripped so each line starts with its delivery
        ' letter.
        tratt2 = tratt2.Replace(vbTab, String.Empty)
        ' Every block ends with "/", so the split gives one piece per transponder plus empty
        ' pieces that are skipped.
        Dim allstr() As String = tratt2.Split("/")
        For Each str As String In allstr
            If str = String.Empty Then Continue For
            ' RemoveEmptyEntries drops the blank left by the line break after each "/", so
            ' myarray(0) is the id line and myarray(1) the parameter line.
            Dim myarray() As String = str.Split(vbLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            Dim t2 As New Trasponder_Service
            ' The id line is namespace:tid:nid. TID and NID are hex, and TryParse leaves 0 when a
            ' field is not valid hex.
            Dim ar2() As String = myarray(0).Split(":")
            Dim namespeces As String = ar2(0).ToUpper
            t2.NameSpaces = namespeces

            Dim sTID As String = ar2(1)
            Dim tid_safe As Integer
            Integer.TryParse(sTID, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, tid_safe)
            t2.TID = tid_safe
            Dim sNID As String = ar2(2)
            Dim nid_safe As Integer
            Integer.TryParse(sNID, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, nid_safe)
            t2.NID = nid_safe

            ' The parameter line is the letter, a space and colon-separated values: frequency,
            ' symbol rate, polarization, fec, position, inversion, then the version-specific
            ' extras.
            Dim ar3() As String = myarray(1).Split(" ")
            If ar3(0) <> "sss" Then
                Dim ar4() As String = ar3(1).Split(":")

                Dim sFrequecy As String = ar4(0)
                Dim freq_safe As Integer
                Integer.TryParse(sFrequecy, freq_safe)
                t2.frequency = freq_safe

                Dim sFec As String = ar4(3)
                Dim fec_safe As Integer
                Integer.TryParse(sFec, fec_safe)
                t2.FEC = fec_safe

                Dim sPolarization As String = ar4(2)
                Dim pol_safe As Integer
                Integer.TryParse(sPolarization, pol_safe)
                t2.Polarization = pol_safe

                Dim sSymRate As String = ar4(1)
                Dim sym_safe As Integer
                Integer.TryParse(sSymRate, sym_safe)
                t2.SymRate = sym_safe

                Dim sInv As String = ar4(5)
                Dim inv_safe As Integer
                Integer.TryParse(sInv, inv_safe)
                t2.Inversion = inv_safe

                ' For "s" the fifth value is the orbital position. The name comes from
                ' TbSatellite, or else a built label: 192 gives "Sat 192E" and -50 gives "Sat
                ' -50W".
                If ar3(0) = "s" Then
                    Dim satpos As String = ar4(4)
                    Dim satpos_safe As Integer
                    Integer.TryParse(satpos, satpos_safe)
                    t2.satPos = satpos_safe
                    t2.NomeSatellite = TbSatellite(satpos_safe)
                    If t2.NomeSatellite = Nothing Then t2.NomeSatellite = "Sat " & satpos_safe.ToString & IIf(satpos_safe < 0, "W", "E")
                ElseIf ar3(0) = "t" Then
                    ' Terrestrial entries get the fixed position 8888 and their frequency divided
                    ' by 1000; AddTransponderEntry multiplies by 1000 again when it writes
                    ' position 8888.
                    Dim satpos As Integer = 8888
                    t2.frequency = t2.frequency / 1000
                    t2.satPos = satpos
                    t2.NomeSatellite = "Terrestre"
                End If

                ' Cable and data entries get the fixed positions 7777 and 6666, which
                ' AddTransponderEntry turns back into the letters "c" and "d".
                If ar3(0) = "c" Then
                    Dim satpos As Integer = 7777
                    t2.satPos = satpos
                    t2.NomeSatellite = "Cable"
                End If

                If ar3(0) = "d" Then
                    Dim satpos As Integer = 6666
                    t2.satPos = satpos
                    t2.NomeSatellite = "Data"
                End If

                ' Trailing fields are read only when the line is long enough. An absent field
                ' leaves the property as the new Trasponder_Service had it.
                If MyVersione = 4 Then
                    If ar4.Length > 6 Then
                        Dim sflag As String = ar4(6)
                        Dim flag_safe As Integer = -1
                        Integer.TryParse(sflag, flag_safe)
                        t2.Flag = flag_safe
                    End If

                    If ar4.Length > 7 Then
                        Dim sSystem As String = ar4(7)
                        Dim sys_safe As Integer = -1
                        Integer.TryParse(sSystem, sys_safe)
                        t2.System = sys_safe
                    End If

                    If ar4.Length > 8 Then
                        Dim sModulation As String = ar4(8)
                        Dim modu_safe As Integer = -1
                        Integer.TryParse(sModulation, modu_safe)
                        t2.Modulation = modu_safe
                    End If

                    If ar4.Length > 9 Then
                        Dim sRollOff As String = ar4(9)
                        Dim roll_safe As Integer = -1
                        Integer.TryParse(sRollOff, roll_safe)
                        t2.RollOff = roll_safe
                    End If

                    If ar4.Length > 10 Then
                        Dim spilot As String = ar4(10)
                        Dim pilot_safe As Integer = -1
                        Integer.TryParse(spilot, pilot_safe)
                        t2.pilot = pilot_safe
                    End If

                Else
                    ' Without the version 4 flags field, system sits at index 6 and the rest
                    ' follow one place earlier.
                    If ar4.Length > 6 Then
                        Dim sSystem As String = ar4(6)
                        Dim sys_safe As Integer = -1
                        Integer.TryParse(sSystem, sys_safe)
                        t2.System = sys_safe
                    End If
                    If ar4.Length > 7 Then
                        Dim sModulation As String = ar4(7)
                        Dim modu_safe As Integer = -1
                        Integer.TryParse(sModulation, modu_safe)
                        t2.Modulation = modu_safe
                    End If
                    If ar4.Length > 8 Then
                        Dim sRollOff As String = ar4(8)
                        Dim roll_safe As Integer = -1
                        Integer.TryParse(sRollOff, roll_safe)
                        t2.RollOff = roll_safe
                    End If
                    If ar4.Length > 9 Then
                        Dim spilot As String = ar4(9)
                        Dim pilot_safe As Integer = -1
                        Integer.TryParse(spilot, pilot_safe)
                        t2.pilot = pilot_safe
                    End If
                End If

            End If

            ' Terrestrial lines are parsed again with the same field positions, setting
            ' frequency/1000, symbol rate, polarization, fec and inversion as above.
            If ar3(0) = "t" Then
                Dim ar4() As String = ar3(1).Split(":")

                Dim sFrequecy As String = ar4(0)
                Dim freq_safe As Integer
                Integer.TryParse(sFrequecy, freq_safe)
                t2.frequency = freq_safe / 1000

                Dim sSymrate As String = ar4(1)
                Dim symrate_safe As Integer
                Integer.TryParse(sSymrate, symrate_safe)
                t2.SymRate = symrate_safe

                Dim sPolarization As String = ar4(2)
                Dim pol_safe As Integer
                Integer.TryParse(sPolarization, pol_safe)
                t2.Polarization = pol_safe

                Dim sfec As String = ar4(3)
                Dim fec_safe As Integer
                Integer.TryParse(sfec, fec_safe)
                t2.FEC = fec_safe

                t2.NomeSatellite = "Terrestre"

                Dim sinversion As String = ar4(5)
                Dim inversion_safe As Integer
                Integer.TryParse(sinversion, inversion_safe)
                t2.Inversion = inversion_safe

            End If

            ' The key is the upper-cased id line, the same text the service loop builds from its
            ' reference line to find this transponder.
            t2.key = myarray(0).ToUpper
            ' A repeated key makes Add throw, and the empty Catch keeps the first block with that
            ' key.
            Try
                myhash.Add(myarray(0).ToUpper, t2)
            Catch
            End Try

        Next

        Dim i As Integer

        i = 0
        ' Searching from index 12 steps past the "services" inside the "eDVB services /n/" header,
        ' which starts at index 5, and lands on the section title.
        start_index = sLameDBContent.IndexOf("services", 12)
        ' Stops at the first line beginning with "end" after the title. The line break before it
        ' is excluded, so the last data line has no trailing break.
        stop_index = sLameDBContent.IndexOf(vbLf & "end", start_index)
        serv2 = sLameDBContent.Substring(start_index, stop_index - start_index)

        ' Drops "services" and its line break (8 + 1 characters), so riga(0) is the first
        ' reference line.
        serv2 = serv2.Remove(0, "services".Length + 1)
        Dim riga() As String = serv2.Split(vbLf)

        ' Each service takes three lines: reference, name and data. The k += 2 inside the loop
        ' plus the loop's own step of 1 advance k by 3, and the bound Length - 3 keeps k + 2
        ' inside the array. Example: 6 lines are read at k = 0 and k = 3.
        For k As Integer = 0 To riga.Length - 3

            Dim tb2 As New Trasponder_Service
            ' The reference line is sid (hex):namespace:tid:nid:type:index.
            Dim ar2() As String = riga(k).Split(":")
            Dim sSID As String = ar2(0)

            Dim id_SID As Integer
            Integer.TryParse(sSID, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, id_SID)
            Dim sNameSpace As String = ar2(1).ToUpper

            ' The key is rebuilt in the same form as a transponder id line, e.g.
            ' "00C00000:0437:0001". The tid and nid text must match the file's padding for the
            ' lookup to hit; only the case is normalised.
            Dim OnidTid As String = ar2(1).ToUpper & ":" & ar2(2).ToString & ":" & ar2(3).ToString
            Dim t As New Trasponder_Service

            ' A missing key yields Nothing from the Hashtable. The whole three-line group is then
            ' skipped and nothing is added.
            t = myhash(OnidTid.ToUpper)
            If t Is Nothing Then
                k += 2
                Continue For
            End If


            ' The transponder values are copied into a fresh record per service, so services on
            ' one transponder do not share an object.
            tb2.TID = t.TID
            tb2.NID = t.NID
            tb2.frequency = t.frequency
            tb2.SymRate = t.SymRate
            tb2.Polarization = t.Polarization
            tb2.FEC = t.FEC
            tb2.satPos = t.satPos
            tb2.NomeSatellite = t.NomeSatellite
            tb2.Inversion = t.Inversion
            tb2.Flag = t.Flag
            ' A system of -1 is stored on the service as 0.
            tb2.System = IIf(t.System = -1, 0, t.System)
            tb2.Modulation = t.Modulation
            tb2.RollOff = t.RollOff
            tb2.pilot = t.pilot
            ' The namespace is taken from the service's own reference line text.
            tb2.NameSpaces = sNameSpace
            tb2.key = t.key

            tb2.SID = id_SID
            tb2.az_Flag = 0
            tb2.az_Type = 0

            Dim stype As String = ar2(4)
            Dim type As Integer = 0
            Integer.TryParse(stype, type)
            tb2.type = type

            Dim sSIndex As String = ar2(5)
            Dim sindex As Integer
            Integer.TryParse(sSIndex, sindex)
            tb2.ServiceIndex = sindex

            ' The second line of the group is the channel name, kept verbatim.
            Dim descrizione As String = riga(k + 1)
            tb2.NomeCanale = descrizione
            Dim ghost As String = riga(k + 2)
            ' The third line holds comma-separated entries: "p:" provider, "c:" cached values and
            ' "f:" flags. The empty piece after a trailing comma is dropped.
            Dim pids() As String = ghost.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
            For Each pid As String In pids
                ' DoEvents lets the UI process pending messages during long lists; it runs once
                ' per entry.
                Application.DoEvents()

                If pid.StartsWith("p:") Then
                    Dim provider As String = pid.Remove(0, 2)
                    tb2.Provider = provider
                End If

                ' A "c:" entry must have exactly six characters after the prefix: a two-digit type
                ' and four hex digits. Example: "c:001234" gives type "00" and &H1234 = 4660,
                ' which goes to VPID. Types other than 00 to 09 are ignored.
                If pid.StartsWith("c:") Then
                    Dim pidch As String = pid.Remove(0, 2)
                    If pidch.Length <> 6 Then Continue For

                    Dim tipo As String = pidch.Substring(0, 2)
                    Dim val As String = pidch.Substring(2, 4)
                    Dim dec_val As Integer = 0
                    Integer.TryParse(val, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, dec_val)
                    If tipo = "00" Then
                        tb2.VPID = dec_val
                    End If
                    If tipo = "01" Then
                        tb2.APID = dec_val
                    End If
                    If tipo = "02" Then
                        tb2.TPID = dec_val
                    End If
                    If tipo = "03" Then
                        tb2.PCRPID = dec_val
                    End If
                    If tipo = "04" Then
                        tb2.AC3PID = dec_val
                    End If
                    If tipo = "05" Then
                        tb2.VType = dec_val
                    End If
                    If tipo = "06" Then
                        tb2.AudioChannel = dec_val
                    End If
                    If tipo = "07" Then
                        tb2.AC3Delay = dec_val
                    End If
                    If tipo = "08" Then
                        tb2.PCMDelay = dec_val
                    End If
                    If tipo = "09" Then
                        tb2.SubtitlePD = dec_val
                    End If
                End If
                If pid.StartsWith("f:") Then
                    Dim sflags As String = pid.Remove(0, 2)
                    Dim ch_flags As Integer = 0
                    ' Flags are parsed as hex, matching the 4 hex digits written by
                    ' AddServiceEntry.
                    Integer.TryParse(sflags, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, ch_flags)
                    ' Bit 1 sets bNoSDT, bit 2 bskip and bit 4 bNoPMT, and the whole value is also
                    ' kept in SFlags. Example: "f:0006" sets bskip and bNoPMT.
                    If (ch_flags And 1) = 1 Then
                        Dim bNoSDT As Boolean = True
                        tb2.bNoSDT = bNoSDT
                    End If
                    If (ch_flags And 2) = 2 Then
                        Dim bSkip As Boolean = True
                        tb2.bskip = bSkip
                    End If
                    If (ch_flags And 4) = 4 Then
                        Dim bNoPMT As Boolean = True
                        tb2.bNoPMT = bNoPMT
                    End If
                    tb2.SFlags = ch_flags
                End If

            Next

            ' Adding and matching run inside a Try whose empty Catch drops any error; i advances
            ' only after both succeed.
            Try
                tb2.id = i

                w_tabella2.Add(tb2)
                ' A transponder counts as already known when frequency, position, fec, symbol rate
                ' and polarization all match; And evaluates every comparison.
                Dim indx As Integer = w_tabella1.FindIndex(Function(x As Satelliti) _
                                                           x.frequency = tb2.frequency And _
                                                           x.position = tb2.satPos And _
                                                           x.fec_inner = tb2.FEC And _
                                                           x.symbol_rate = tb2.SymRate And _
                                                           x.polarization = tb2.Polarization)
                ' A new row takes w_tabella1.Count as its id, continuing the sequence ReadSatelite
                ' started, and also carries the NID and TID.
                If indx = -1 Then
                    Dim tbSat As New Satelliti
                    tbSat.fec_inner = tb2.FEC
                    tbSat.flags = tb2.Flag
                    tbSat.frequency = tb2.frequency
                    tbSat.id = w_tabella1.Count
                    tbSat.inversion = tb2.Inversion
                    tbSat.modulation = tb2.Modulation
                    tbSat.pilot = tb2.pilot
                    tbSat.polarization = tb2.Polarization
                    tbSat.position = tb2.satPos
                    tbSat.rolloff = tb2.RollOff
                    tbSat.SatName = tb2.NomeSatellite
                    tbSat.sp_NID = tb2.NID
                    tbSat.sp_TID = tb2.TID
                    tbSat.symbol_rate = tb2.SymRate
                    tbSat.system = tb2.System
                    w_tabella1.Add(tbSat)


                End If

                i += 1
            Catch

            End Try
            tb2 = Nothing
            ' Together with the loop's own step, this moves k to the next three-line group.
            k += 2
        Next

    End Sub

    ''' <summary>
    ''' Clears w_tabella3 and both counters, then reads each userbouquet file named in bouquets.tv
    ''' and after that those in bouquets.radio, in listed order, so TV bouquets get the lower
    ''' IDBouquet values. A missing index file is skipped.
    ''' </summary>
    Sub ReadBouquets(ByVal strFolder As String)
        w_tabella3.Clear()
        idPreferiti = 0
        idBouquet = 0

        Dim myfiles As String()
        Dim myfiles2 As String
        Dim vet() As String
        Dim posinizio As Integer
        Dim posfine As Integer
        Dim testo As String

        If IO.File.Exists(IO.Path.Combine(strFolder, "bouquets.tv")) Then

            myfiles = IO.File.ReadAllLines(IO.Path.Combine(strFolder, "bouquets.tv"))
            For Each myfiles2 In myfiles
                If myfiles2.StartsWith("#SERVICE") Then
                    ' The file name runs from "userbouquet" through the last ".tv" (+3 for the
                    ' extension). Example: a line ending in userbouquet.favourites.tv" ORDER BY
                    ' bouquet yields userbouquet.favourites.tv without the quotes. The name is
                    ' used only when both markers are found.
                    posinizio = myfiles2.IndexOf("userbouquet")
                    posfine = myfiles2.LastIndexOf(".tv")
                    If Not posfine = -1 And Not posinizio = -1 Then
                        testo = myfiles2.Substring(posinizio, posfine - posinizio + 3)
                        ReadBouquet(IO.Path.Combine(strFolder, testo))
                    End If
                End If

            Next
        End If

        If IO.File.Exists(IO.Path.Combine(strFolder, "bouquets.radio")) Then

            vet = IO.File.ReadAllLines(IO.Path.Combine(strFolder, "bouquets.radio"))
            For Each linea As String In vet
                If linea.StartsWith("#SERVICE") Then
                    Dim posstart As Integer = linea.IndexOf("userbouquet")
                    Dim posend As Integer = linea.LastIndexOf(".radio")
                    If Not posend = -1 And Not posstart = -1 Then
                        ' Same extraction for radio, with +6 for ".radio".
                        Dim app As String = linea.Substring(posstart, posend - posstart + 6)
                        ReadBouquet(IO.Path.Combine(strFolder, app))
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Reads one bouquet file into w_tabella3. Every stored line becomes a Preferiti that carries
    ''' the current bouquet name, the type (0 for .tv, 1 otherwise), IDBouquet and a running
    ''' IDPreferiti. Service lines are resolved against w_tabella2, so ReadLameDB must run first.
    ''' </summary>
    Sub ReadBouquet(ByVal strBouquetPath As String)
        Dim TypeBouquet As Integer = 0
        Dim User_array() As String
        Dim User_str As String
        Dim nomedesc As String
        Dim NomeBouquet As String

        ' A listed but missing file adds nothing and does not advance idBouquet.
        If Not IO.File.Exists(strBouquetPath) Then Exit Sub
        User_array = IO.File.ReadAllLines(strBouquetPath)

        TypeBouquet = IIf(IO.Path.GetExtension(strBouquetPath) = ".tv", 0, 1)
        nomedesc = String.Empty
        NomeBouquet = String.Empty
        For Each User_str In User_array
            Dim tbapp As New Preferiti
            ' "#NAME " is six characters; the rest names this line and all later ones in the file.
            ' The #NAME line itself is stored with id -1, and WriteBouquets uses a bouquet's first
            ' entry only to write its #NAME header.
            If User_str.StartsWith("#NAME") Then
                nomedesc = User_str.Remove(0, 6)
                tbapp.id = -1
            End If
            Dim myarray() As String
            If User_str.StartsWith("#SERVICE") Then
                ' Drops "#SERVICE " (9 characters). RemoveEmptyEntries drops empty fields, so the
                ' indices below assume none of the first seven fields is empty.
                Dim service As String = User_str.Remove(0, 9)
                myarray = service.Split(New Char() {":"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim stype As String = myarray(0)
                Dim type_safe As Integer
                Integer.TryParse(stype, type_safe)
                tbapp.FavoriteType = type_safe

                Dim sflag As String = myarray(1)
                Dim flag_safe As Integer
                Integer.TryParse(sflag, flag_safe)
                ' Flag 64 lines are the numbered markers WriteBouquets puts before each TV
                ' #DESCRIPTION. They are not stored, and the description line that follows is kept
                ' instead.
                If flag_safe = 64 Then Continue For
                tbapp.Flag = flag_safe

                Dim sSType As String = myarray(2)
                Dim stype_safe As Integer
                ' Service type, SID, TID and NID are hex in bouquet references, unlike the decimal
                ' type and flag fields.
                Integer.TryParse(sSType, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, stype_safe)
                tbapp.ServiceType = stype_safe

                Dim sSID As String = myarray(3)
                Dim sid_safe As Integer
                Integer.TryParse(sSID, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, sid_safe)
                tbapp.SID = sid_safe

                Dim sTID As String = myarray(4)
                Dim tid_safe As Integer
                Integer.TryParse(sTID, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, tid_safe)
                tbapp.TID = tid_safe

                Dim sNID As String = myarray(5)
                Dim NID_safe As Integer
                Integer.TryParse(sNID, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, NID_safe)
                tbapp.NID = NID_safe

                Dim sNameSpaces As String = myarray(6).ToUpper
                Dim namespace_safe As String = sNameSpaces
                tbapp.NameSpaces = namespace_safe
                tbapp.BouquetName = nomedesc

                ' Builds a key in the padded lamedb form: namespace to 8 characters, TID and NID
                ' to 4, upper-cased, then the decimal SID and service type. Example: namespace
                ' C00000, TID 3F, NID 1, SID &H1234 and type 1 give "00C00000:003F:0001:4660:1".
                keyapp1 = (Right("00000000" & myarray(6), 8) & ":" & Right("0000" & myarray(4), 4) & ":" & Right("0000" & myarray(5), 4)).ToUpper & ":" & sid_safe.ToString & ":" & stype_safe.ToString
                ' These shared values are set before the lookup because the predicate passed to
                ' FindIndex receives only the candidate element.
                w_sid = sid_safe
                w_tid = tid_safe
                w_nid = NID_safe
                w_NSpace = Right("00000000" & sNameSpaces, 8)
                w_service_type = stype_safe

                Dim indx As Integer = w_tabella2.FindIndex(AddressOf Select_Tabella2_Sid_Tid_Nid_NSpace_SType)

                ' A service line with no matching lamedb service is not stored and does not
                ' advance idPreferiti.
                If indx = -1 Then Continue For

                tbapp.NomeCanale = w_tabella2(indx).NomeCanale
                tbapp.NomeSatellite = w_tabella2(indx).NomeSatellite
                tbapp.TypeBouquet = TypeBouquet
                ' id holds the position in w_tabella2, not a SID; -1 marks entries that are not
                ' service references.
                tbapp.id = indx

                ' Lock and skip are copied only at read time, so marks set by ReadBlacklist show
                ' up here only if it ran first.
                If w_tabella2(indx).lock Then tbapp.lock = True
                If w_tabella2(indx).bskip Then tbapp.bskip = True

            ElseIf User_str.StartsWith("#DESCRIPTION") Then
                ' Drops "#DESCRIPTION " (13 characters).
                tbapp.NomeCanale = User_str.Remove(0, 13)
                tbapp.TypeBouquet = TypeBouquet
                tbapp.BouquetName = nomedesc
                tbapp.id = -1
            End If

            ' Applied to every stored line, including the #NAME line and any line that matches
            ' none of the prefixes.
            tbapp.BouquetName = nomedesc
            tbapp.TypeBouquet = TypeBouquet
            tbapp.IDBouquet = idBouquet
            tbapp.IDPreferiti = idPreferiti
            tbapp.az_Flag = 0
            tbapp.az_Type = 0

            w_tabella3.Add(tbapp)
            idPreferiti += 1
        Next

        ' Advances once per file read, so all entries of this file share one IDBouquet.
        idBouquet += 1
    End Sub

    ''' <summary>
    ''' Locks every w_tabella2 service matched by a blacklist line, which uses the bouquet reference
    ''' layout with hex fields. It needs ReadLameDB to have filled w_tabella2, and a missing file
    ''' leaves all locks unchanged.
    ''' </summary>
    Sub ReadBlacklist(ByVal wpath As String)
        Dim blackfile As String
        Dim Arraylines() As String
        Dim ar_servizio() As String
        Dim keyn As String
        Dim tb_lista As List(Of Trasponder_Service)

        blackfile = IO.Path.Combine(wpath, "blacklist")

        If Not IO.File.Exists(blackfile) Then Exit Sub

        Arraylines = IO.File.ReadAllLines(blackfile)

        For Each servizio As String In Arraylines

            ' After the split, field 3 is the SID, 4 the TID, 5 the NID and 6 the namespace, all
            ' in hex.
            ar_servizio = servizio.Split(New Char() {":"c}, StringSplitOptions.RemoveEmptyEntries)
            ' Padded as in ReadBouquet: "C00000", "3F" and "1" give "00C00000:003F:0001".
            keyn = (Right("00000000" & ar_servizio(6), 8) & ":" & Right("0000" & ar_servizio(4), 4) & ":" & Right("0000" & ar_servizio(5), 4)).ToUpper
            keyapp1 = keyn
            ' keyapp2 gets the SID as a number. It and keyapp1 are set before FindAll because the
            ' predicate receives only the element.
            Integer.TryParse(ar_servizio(3).ToString, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, keyapp2)
            tb_lista = w_tabella2.FindAll(AddressOf Select_Tabella2_key_Sid)

            ' Every matching service is locked, so duplicates in w_tabella2 are all marked.
            For Each tbapp As Trasponder_Service In tb_lista
                tbapp.lock = True
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds satellites.xml from w_tabella1. Rows are sorted by position and then id, and
    ''' grouped into one sat element per distinct position, each holding its transponders in id
    ''' order. A sat element's name and flags come from the first row at that position.
    ''' </summary>
    Sub WriteSatellitesXML(ByVal strFolder As String)
        Dim myDoc As New Xml.XmlDocument
        Dim xmlDeclaration As Xml.XmlDeclaration
        Dim nodeAnt As Xml.XmlElement
        Dim nodeApp As Xml.XmlElement
        Dim appPosition As Integer
        Dim node As Xml.XmlElement

        ' Imposto la dichiarazione, la versione e la codifica
        xmlDeclaration = myDoc.CreateXmlDeclaration("1.0", "iso-8859-1", String.Empty)
        myDoc.AppendChild(xmlDeclaration)


        ' Creo l'elemento capostipite "satellites" di tutti gli altri
        nodeAnt = myDoc.CreateElement(XML_SATELLITES)
        myDoc.AppendChild(nodeAnt)

        ' A sentinel below any position, so the first row always opens a sat element.
        appPosition = -99999
        nodeApp = Nothing

        For Each tbapp As Satelliti In w_tabella1.OrderBy(Function(f) f.position).ThenBy(Function(h) h.id)

            ' Relies on the sort: equal positions are adjacent, so each position opens exactly one
            ' element.
            If tbapp.position <> appPosition Then

                'Inserisco l'elemento satellite
                nodeApp = myDoc.CreateElement(XML_SATELLITE)
                nodeAnt.AppendChild(nodeApp)
                nodeApp.SetAttribute(XML_ATTRIBUTE_NAME, tbapp.SatName)
                nodeApp.SetAttribute(XML_ATTRIBUTE_FLAGS, tbapp.flags.ToString)
                nodeApp.SetAttribute(XML_ATTRIBUTE_POSITION, tbapp.position.ToString)
                appPosition = tbapp.position
            End If

            ' Aggiungo l'elemento transponder 
            node = myDoc.CreateElement(XML_TRANSPONDER)
            nodeApp.AppendChild(node)
            node.SetAttribute(XML_ATTRIBUTE_FREQUENCY, tbapp.frequency.ToString)
            node.SetAttribute(XML_ATTRIBUTE_SR, tbapp.symbol_rate.ToString)
            node.SetAttribute(XML_ATTRIBUTE_POLARIZATION, tbapp.polarization.ToString)
            node.SetAttribute(XML_ATTRIBUTE_FEC, tbapp.fec_inner.ToString)
            node.SetAttribute(XML_ATTRIBUTE_INVERSION, tbapp.inversion.ToString)
            node.SetAttribute(XML_ATTRIBUTE_MODULATION, tbapp.modulation.ToString)
            node.SetAttribute(XML_ATTRIBUTE_SYSTEM, tbapp.system.ToString)
            ' Pilot and rolloff are written only for system 1, matching what ReadSatelite reads
            ' back.
            If tbapp.system = 1 Then
                node.SetAttribute(XML_ATTRIBUTE_PILOT, tbapp.pilot.ToString)
                node.SetAttribute(XML_ATTRIBUTE_ROLLOFF, tbapp.rolloff.ToString)
            End If
        Next
        ' Salvo il file XML 
        myDoc.Save(IO.Path.Combine(strFolder, "satellites.xml"))
    End Sub

    ''' <summary>
    ''' Writes lamedb with the header for "V3" or "V4" (any other value omits it), the transponders
    ''' section with one block per distinct transponder value set, and then the services section.
    ''' Services not of type 2 come before those of type 2, each group in w_tabella2 order.
    ''' </summary>
    Sub WriteLameDB(ByVal lameDBVersion As String, ByVal strFolder As String)
        Dim ListServices As IEnumerable(Of Trasponder_Service)
        Dim sb As New System.Text.StringBuilder

        If lameDBVersion = "V3" Then
            sb.Append("eDVB services /3/" & vbLf)
        ElseIf lameDBVersion = "V4" Then
            sb.Append("eDVB services /4/" & vbLf)
        End If

        sb.Append("transponders" & vbLf)
        ' Anonymous types with Key properties compare on all their Key fields, so Distinct folds
        ' services with identical transponder data into one block. Two services with the same key
        ' but any differing field give two blocks with the same id line.
        Dim DistinctListTrasponder = w_tabella2.Select(Function(f) New With {Key f.key, Key f.frequency, Key f.NameSpaces, Key f.TID, _
                                                                             Key f.NID, Key f.SymRate, Key f.Polarization, Key f.FEC, _
                                                                             Key f.satPos, Key f.Inversion, Key f.System, _
                                                                             Key f.Modulation, Key f.RollOff, Key f.pilot, Key f.Flag}).Distinct()

        For Each elementTrasponder In DistinctListTrasponder
            ' elementTrasponder is an anonymous type, so it is passed as Object and read
            ' late-bound.
            AddTransponderEntry(lameDBVersion, sb, elementTrasponder)
        Next

        sb.Append("end" & vbLf)
        sb.Append("services" & vbLf)

        ListServices = w_tabella2.Where(Function(PartTb) PartTb.type <> 2)
        For Each element As Trasponder_Service In ListServices
            AddServiceEntry(sb, element)
        Next

        ListServices = w_tabella2.Where(Function(PartTb) PartTb.type = 2)
        For Each element As Trasponder_Service In ListServices
            AddServiceEntry(sb, element)
        Next

        sb.Append("end" & vbLf)

        WriteFile(IO.Path.Combine(strFolder, "lamedb"), sb.ToString)
    End Sub

    ''' <summary>
    ''' Appends one transponder block: the id line with TID and NID as four upper-case hex digits
    ''' (63 and 1 give "003F:0001"), the tab-indented parameter line, and the "/" line ReadLameDB
    ''' splits on. t is late-bound, so members are resolved at run time without regard to case, and
    ''' satpos finds satPos.
    ''' </summary>
    Private Sub AddTransponderEntry(ByVal lameDBVersion As String, ByVal sb As Text.StringBuilder, ByVal t As Object)
        Dim factor As Integer = 1
        sb.Append(t.NameSpaces)
        sb.Append(":")
        sb.Append(String.Format("{0:x4}", t.TID).ToUpper)
        sb.Append(":")
        sb.Append(String.Format("{0:x4}", t.NID).ToUpper)
        sb.Append(vbLf)
        sb.Append(vbTab)

        ' The fixed positions set by ReadLameDB select the delivery letter again. Terrestrial
        ' frequencies are multiplied by 1000 to undo the division on read: 474000 stored is
        ' written as 474000000.
        If t.satpos = 8888 Then
            factor = 1000
            sb.Append("t ")
        ElseIf t.satpos = 7777 Then
            sb.Append("c ")
        ElseIf t.satpos = 6666 Then
            sb.Append("d ")
        Else
            sb.Append("s ")
        End If
        sb.Append((t.frequency * factor).ToString)
        sb.Append(":")
        sb.Append(t.SymRate.ToString)
        sb.Append(":")
        sb.Append(CInt(t.Polarization).ToString)
        sb.Append(":")
        sb.Append(CInt(t.FEC).ToString)
        sb.Append(":")
        ' The fixed-position types write 2 in the position field instead of their internal 6666,
        ' 7777 or 8888.
        If t.satpos = 8888 Then
            sb.Append("2")
        ElseIf t.satpos = 7777 Then
            sb.Append("2")
        ElseIf t.satpos = 6666 Then
            sb.Append("2")
        Else
            sb.Append(t.satPos.ToString)
        End If
        sb.Append(":")
        sb.Append(CInt(t.Inversion).ToString)

        ' Optional fields are appended only when they are not -1, in the order ReadLameDB reads
        ' them, with the flag first for V4.
        If lameDBVersion = "V3" Then
            If t.System <> -1 Then
                sb.Append(":")
                sb.Append(CInt(t.System).ToString)
            End If
            If t.Modulation <> -1 Then
                sb.Append(":")
                sb.Append(CInt(t.Modulation).ToString)
            End If
            If t.RollOff <> -1 Then
                sb.Append(":")
                sb.Append(CInt(t.RollOff).ToString)
            End If
            If t.pilot <> -1 Then
                sb.Append(":")
                sb.Append(CInt(t.pilot).ToString)
            End If
        Else
            If lameDBVersion = "V4" Then
                If t.Flag <> -1 Then
                    sb.Append(":")
                    sb.Append(t.Flag.ToString)
                End If

                If t.System <> -1 Then
                    sb.Append(":")
                    sb.Append(CInt(t.System).ToString)
                End If
                If t.Modulation <> -1 Then
                    sb.Append(":")
                    sb.Append(CInt(t.Modulation).ToString)
                End If
                If t.RollOff <> -1 Then
                    sb.Append(":")
                    sb.Append(CInt(t.RollOff).ToString)
                End If
                If t.pilot <> -1 Then
                    sb.Append(":")
                    sb.Append(CInt(t.pilot).ToString)
                End If
            End If
        End If

        ' Ends the block with a line break, "/" and another line break, the separator ReadLameDB
        ' splits blocks on.
        sb.Append(vbLf & "/" & vbLf)
    End Sub
    ''' <summary>
    ''' Appends one service as three lines in the form ReadLameDB parses. The reference line has
    ''' SID, TID and NID as four upper-case hex digits, the stored namespace, and decimal type and
    ''' index. Then come the name line and the data line of f:, c: and p: entries.
    ''' </summary>
    Private Sub AddServiceEntry(ByVal sb As Text.StringBuilder, ByVal c As Trasponder_Service)
        ' When the shared s_Setting_Corrente equals 99, VPID, APID, PCRPID and TPID are set to -1
        ' on the passed record, so none of them is written.
        If s_Setting_Corrente = 99 Then
            c.VPID = -1
            c.APID = -1
            c.PCRPID = -1
            c.TPID = -1
        End If
        sb.Append(String.Format("{0:x4}", c.SID).ToUpper)
        sb.Append(":")
        sb.Append(c.NameSpaces)
        sb.Append(":")
        sb.Append(String.Format("{0:x4}", c.TID).ToUpper)
        sb.Append(":")
        sb.Append(String.Format("{0:x4}", c.NID).ToUpper)
        sb.Append(":")
        sb.Append(c.type.ToString)
        sb.Append(":")
        sb.Append(c.ServiceIndex.ToString)
        sb.Append(vbLf)
        sb.Append(c.NomeCanale)
        sb.Append(vbLf)
        Dim sflg As Integer = 0

        ' Rebuilds the flag word from the three booleans with the bits ReadLameDB decodes; other
        ' bits kept in SFlags are not written. Example: bskip and bNoPMT give 6, written as
        ' "f:0006,".
        If c.bNoSDT Then
            sflg = sflg Or 1
        End If

        If c.bskip Then
            sflg = sflg Or 2
        End If

        If c.bNoPMT Then
            sflg = sflg Or 4
        End If

        ' A zero word writes no f: entry.
        If sflg Then
            Dim ssFlag As String = String.Format("{0:x4}", sflg).ToUpper
            sb.Append("f:")
            sb.Append(ssFlag)
            sb.Append(",")
        End If
        ' A value of -1 is left out. The others are written as "c:", the two-digit type and four
        ' upper-case hex digits; VPID 4660 gives "c:001234,".
        If (c.VPID <> -1) Then
            sb.Append("c:00")
            sb.Append(String.Format("{0:x4}", c.VPID).ToUpper)
            sb.Append(",")
        End If
        If (c.APID <> -1) Then
            sb.Append("c:01")
            sb.Append(String.Format("{0:x4}", c.APID).ToUpper)
            sb.Append(",")
        End If
        If (c.TPID <> -1) Then
            sb.Append("c:02")
            sb.Append(String.Format("{0:x4}", c.TPID).ToUpper)
            sb.Append(",")
        End If
        If (c.PCRPID <> -1) Then
            sb.Append("c:03")
            sb.Append(String.Format("{0:x4}", c.PCRPID).ToUpper)
            sb.Append(",")
        End If
        If (c.AC3PID <> -1) Then
            sb.Append("c:04")
            sb.Append(String.Format("{0:x4}", c.AC3PID).ToUpper)
            sb.Append(",")
        End If
        If (c.VType <> -1) Then
            sb.Append("c:05")
            sb.Append(String.Format("{0:x4}", c.VType).ToUpper)
            sb.Append(",")
        End If
        If (c.AudioChannel <> -1) Then
            sb.Append("c:06")
            sb.Append(String.Format("{0:x4}", c.AudioChannel).ToUpper)
            sb.Append(",")
        End If
        If (c.AC3Delay <> -1) Then
            sb.Append("c:07")
            sb.Append(String.Format("{0:x4}", c.AC3Delay).ToUpper)
            sb.Append(",")
        End If
        If (c.PCMDelay <> -1) Then
            sb.Append("c:08")
            sb.Append(String.Format("{0:x4}", c.PCMDelay).ToUpper)
            sb.Append(",")
        End If

        If (c.SubtitlePD <> -1) Then
            sb.Append("c:09")
            sb.Append(String.Format("{0:x4}", c.SubtitlePD).ToUpper)
            sb.Append(",")
        End If
        ' The provider entry is always written last, even when empty, so the line ends with a "p:"
        ' entry and no trailing comma.
        sb.Append("p:")
        sb.Append(c.Provider)
        sb.Append(vbLf)
    End Sub

    ''' <summary>
    ''' Writes the bouquets.tv and bouquets.radio indexes, naming dbe01, dbe02 and so on for each
    ''' distinct bouquet, and then one userbouquet file per bouquet from the w_tabella3 entries.
    ''' Entries are grouped by IDBouquet in list order. A bouquet's first entry supplies only its
    ''' #NAME header, which fits ReadBouquet storing the #NAME line first.
    ''' </summary>
    Sub WriteBouquets(ByVal strFolder As String)
        Dim nbouquet As Integer = 1
        Dim contatore_preferiti As Integer = 0
        Dim mybq_id As Integer
        Dim appbq_id As Integer
        Dim sb As New System.Text.StringBuilder

        sb.Append("#NAME Bouquets (TV)" & vbLf)

        ' One index line per distinct name, type and IDBouquet combination, numbered in the order
        ' Distinct yields them.
        Dim listBouquetTv = w_tabella3.Where(Function(tb1) tb1.TypeBouquet = 0).Select(Function(tb1) New With {Key tb1.BouquetName, Key tb1.TypeBouquet, Key tb1.IDBouquet}).Distinct
        For Each bq In listBouquetTv
            ' D2 pads to two digits, so 1 gives "01"; from 100 on the number has three digits.
            sb.Append("#SERVICE 1:7:1:0:0:0:0:0:0:0:userbouquet." & "dbe" & nbouquet.ToString("D2") & ".tv" & vbLf)
            nbouquet += 1
        Next
        WriteFile(IO.Path.Combine(strFolder, "bouquets.tv"), sb.ToString)

        nbouquet = 1
        sb = New System.Text.StringBuilder
        sb.Append("#NAME Bouquets (Radio)" & vbLf)

        Dim listBouquetRadio = w_tabella3.Where(Function(tb1) tb1.TypeBouquet = 1).Select(Function(tb1) New With {Key tb1.BouquetName, Key tb1.TypeBouquet, Key tb1.IDBouquet}).Distinct
        For Each bq In listBouquetRadio
            sb.Append("#SERVICE: 1:7:2:0:0:0:0:0:0:0:userbouquet." & "dbe" & nbouquet.ToString("D2") & ".radio" & vbLf)
            nbouquet += 1
        Next
        WriteFile(IO.Path.Combine(strFolder, "bouquets.radio"), sb.ToString)

        '*****************
        ' Scrive Tv
        '*****************

        nbouquet = 0
        Dim nomefile As String = ""

        ' A sentinel meaning no bouquet is open yet, so the first entry does not flush an empty
        ' builder.
        appbq_id = 999999
        For Each bqdesc As Preferiti In w_tabella3.Where(Function(tb1) tb1.TypeBouquet = 0)

            mybq_id = bqdesc.IDBouquet

            ' When IDBouquet changes, the finished bouquet is written under the current nbouquet.
            ' That number was raised when the bouquet started, so the first bouquet goes to dbe01,
            ' matching the index.
            If mybq_id <> appbq_id And appbq_id <> 999999 Then
                nomefile = "userbouquet." & "dbe" & nbouquet.ToString("D2") & ".tv"
                WriteFile(IO.Path.Combine(strFolder, nomefile), sb.ToString)
            End If

            ' Starting a bouquet uses its first entry only for the header; that entry's own
            ' content is not written.
            If mybq_id <> appbq_id Then
                sb = New System.Text.StringBuilder
                sb.Append("#NAME ")
                sb.Append(bqdesc.BouquetName)
                sb.Append(vbLf)
                appbq_id = bqdesc.IDBouquet
                nbouquet += 1
            Else
                If bqdesc.id = -1 Then
                    ' The counter runs across all TV bouquets, so each marker line gets a distinct
                    ' number. ReadBouquet drops these flag-64 lines and keeps the description.
                    contatore_preferiti += 1
                    sb.Append("#SERVICE 1:64:" & contatore_preferiti.ToString & ":0:0:0:0:0:0:0:" & vbLf)
                    sb.Append("#DESCRIPTION ")
                    sb.Append(bqdesc.NomeCanale)
                    sb.Append(vbLf)

                Else
                    sb.Append("#SERVICE ")
                    sb.Append("1")
                    sb.Append(":")
                    sb.Append("0")
                    sb.Append(":")
                    ' Hex fields are written without padding: SID 4660 gives "1234" and TID 63
                    ' gives "3F".
                    sb.Append(bqdesc.ServiceType.ToString("X"))
                    sb.Append(":")
                    sb.Append(bqdesc.SID.ToString("X"))
                    sb.Append(":")
                    sb.Append(bqdesc.TID.ToString("X"))
                    sb.Append(":")
                    sb.Append(bqdesc.NID.ToString("X"))
                    sb.Append(":")

                    Dim _namespace As String = bqdesc.NameSpaces
                    ' Leading zeros of the namespace are stripped, so "00C00000" gives "C00000";
                    ' ReadBouquet pads it back to eight characters.
                    While _namespace.StartsWith("0")
                        _namespace = _namespace.Remove(0, 1)
                    End While
                    sb.Append(_namespace)
                    sb.Append(":")
                    sb.Append("0")
                    sb.Append(":")
                    sb.Append("0")
                    sb.Append(":")
                    sb.Append("0")
                    sb.Append(":")
                    sb.Append(vbLf)

                End If
            End If
        Next

        nomefile = "userbouquet." & "dbe" & nbouquet.ToString("D2") & ".tv"
        ' The last bouquet has no later change to flush it, so it is written here. An nbouquet of
        ' 0 means there were no TV entries, and no file is written.
        If nbouquet > 0 Then WriteFile(IO.Path.Combine(strFolder, nomefile), sb.ToString)

        '*****************
        ' Scrive Radio
        '*****************

        nbouquet = 0
        ' The radio pass works like the TV pass but writes descriptions without the numbered
        ' marker line.
        nomefile = ""

        appbq_id = 999999
        For Each bqdesc As Preferiti In w_tabella3.Where(Function(tb1) tb1.TypeBouquet = 1)

            mybq_id = bqdesc.IDBouquet

            If mybq_id <> appbq_id And appbq_id <> 999999 Then
                nomefile = "userbouquet." & "dbe" & nbouquet.ToString("D2") & ".radio"
                WriteFile(IO.Path.Combine(strFolder, nomefile), sb.ToString)
            End If

            If mybq_id <> appbq_id Then
                sb = New System.Text.StringBuilder
                sb.Append("#NAME ")
                sb.Append(bqdesc.BouquetName)
                sb.Append(vbLf)
                appbq_id = bqdesc.IDBouquet
                nbouquet += 1
            Else
                If bqdesc.id = -1 Then
                    sb.Append("#DESCRIPTION ")
                    sb.Append(bqdesc.NomeCanale)
                    sb.Append(vbLf)
                Else
                    sb.Append("#SERVICE ")
                    sb.Append("1")
                    sb.Append(":")
                    sb.Append("0")
                    sb.Append(":")
                    sb.Append(bqdesc.ServiceType.ToString("X"))
                    sb.Append(":")
                    sb.Append(bqdesc.SID.ToString("X"))
                    sb.Append(":")
                    sb.Append(bqdesc.TID.ToString("X"))
                    sb.Append(":")
                    sb.Append(bqdesc.NID.ToString("X"))
                    sb.Append(":")

                    Dim _namespace As String = bqdesc.NameSpaces
                    While _namespace.StartsWith("0")
                        _namespace = _namespace.Remove(0, 1)
                    End While
                    sb.Append(_namespace)
                    sb.Append(":")
                    sb.Append("0")
                    sb.Append(":")
                    sb.Append("0")
                    sb.Append(":")
                    sb.Append("0")
                    sb.Append(":")
                    sb.Append(vbLf)
                End If

            End If
        Next

        nomefile = "userbouquet." & "dbe" & nbouquet.ToString("D2") & ".radio"
        ' Flushes the last radio bouquet; with no radio entries nothing is written.
        If nbouquet > 0 Then WriteFile(IO.Path.Combine(strFolder, nomefile), sb.ToString)


    End Sub

    ''' <summary>
    ''' Writes one reference line per locked service, those not of type 2 first and then type 2. The
    ''' layout is that of bouquet service lines, but the third field holds the service's own type.
    ''' Namespace leading zeros are stripped as in WriteBouquets, and ReadBlacklist pads them back.
    ''' </summary>
    Sub WriteBlacklist(ByVal strFolder As String)
        Dim ListTrasponder As IEnumerable(Of Trasponder_Service)
        Dim sBlacklist As New System.Text.StringBuilder

        ListTrasponder = w_tabella2.Where(Function(tb1) tb1.type <> 2 And tb1.lock = True)
        For Each element As Trasponder_Service In ListTrasponder
            If element.lock Then
                sBlacklist.Append("1")
                sBlacklist.Append(":")
                sBlacklist.Append("0")
                sBlacklist.Append(":")
                ' Hex without padding: type 1 gives "1" and SID 4660 gives "1234".
                sBlacklist.Append(element.type.ToString("X"))
                sBlacklist.Append(":")
                sBlacklist.Append(element.SID.ToString("X"))
                sBlacklist.Append(":")
                sBlacklist.Append(element.TID.ToString("X"))
                sBlacklist.Append(":")
                sBlacklist.Append(element.NID.ToString("X"))
                sBlacklist.Append(":")

                Dim _namespace As String = element.NameSpaces
                While _namespace.StartsWith("0")
                    _namespace = _namespace.Remove(0, 1)
                End While
                sBlacklist.Append(_namespace)
                sBlacklist.Append(":")
                sBlacklist.Append("0")
                sBlacklist.Append(":")
                sBlacklist.Append("0")
                sBlacklist.Append(":")
                sBlacklist.Append("0")
                sBlacklist.Append(":")
                sBlacklist.Append(vbLf)
            End If
        Next


        ' Second pass for type 2 services, so they follow all others in the file.
        ListTrasponder = w_tabella2.Where(Function(tb1) tb1.type = 2 And tb1.lock = True)
        For Each element As Trasponder_Service In ListTrasponder
            If element.lock Then
                sBlacklist.Append("1")
                sBlacklist.Append(":")
                sBlacklist.Append("0")
                sBlacklist.Append(":")
                sBlacklist.Append(element.type.ToString("X"))
                sBlacklist.Append(":")
                sBlacklist.Append(element.SID.ToString("X"))
                sBlacklist.Append(":")
                sBlacklist.Append(element.TID.ToString("X"))
                sBlacklist.Append(":")
                sBlacklist.Append(element.NID.ToString("X"))
                sBlacklist.Append(":")

                Dim _namespace As String = element.NameSpaces
                While _namespace.StartsWith("0")
                    _namespace = _namespace.Remove(0, 1)
                End While
                sBlacklist.Append(_namespace)
                sBlacklist.Append(":")
                sBlacklist.Append("0")
                sBlacklist.Append(":")
                sBlacklist.Append("0")
                sBlacklist.Append(":")
                sBlacklist.Append("0")
                sBlacklist.Append(":")
                sBlacklist.Append(vbLf)
            End If
        Next

        ' The file is replaced on every call, and is empty when no service is locked.
        WriteFile(IO.Path.Combine(strFolder, "blacklist"), sBlacklist.ToString)
    End Sub

    Sub WriteWhitelist(ByVal strFolder As String)
        ' The whitelist is always written empty, replacing any existing content.
        WriteFile(IO.Path.Combine(strFolder, "whitelist"), String.Empty)
    End Sub

    ''' <summary>
    ''' Every text file goes through here. UTF8Encoding(False) writes no byte-order mark, and
    ''' WriteAllText replaces an existing file.
    ''' </summary>
    Sub WriteFile(ByVal strFilePath As String, ByVal strContent As String)
        Dim utf8Noboom As New Text.UTF8Encoding(False)
        IO.File.WriteAllText(strFilePath, strContent, utf8Noboom)
    End Sub

End Module
