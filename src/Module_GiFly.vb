' Moves a receiver channel list between the editor's shared tables (w_tabella1 transponders,
' w_tabella2 services, w_tabella3 bouquets and favourites) and the receiver's files: group.xml,
' SATEINFO.ini with one transponder .ini per satellite, AnntennaConfig.ini and the binary
' program.db. An import runs Read_goup_XML first, because it clears the tables. Read_SATEINFO runs
' next, and Read_PROGRAM runs last, because it matches each record against what the first two
' loaded. An export runs Conversione_GI, then AdeguaTabelle_GI if needed, then the Write_ methods.
' Bit-packed record fields are read through ArrayByte2String and todecimal and written through
' toBinary and String2ArrayByte, which agree on byte order.
Imports System.IO

Module Module_GiFly
    Private s2_settings As Object
    ''' <summary>
    ''' Running id for the Satelliti rows that Read_TRASPONDER adds to w_tabella1. Read_SATEINFO
    ''' resets it to -1 and each row increments it before use, so ids start at 0 and keep counting
    ''' across every satellite's transponder file.
    ''' </summary>
    Dim id_count_trasponder As Object = -1
    ''' <summary>
    ''' IDBouquet counter for bouquet header rows. Read_goup_XML resets it, so the first group read
    ''' from group.xml gets IDBouquet 0.
    ''' </summary>
    Dim id_count_bouquet As Integer = -1
    ''' <summary>
    ''' IDPreferiti counter shared by bouquet headers (Read_goup_XML) and favourite entries
    ''' (Read_PROGRAM), so IDPreferiti values never repeat between the two kinds of row within one
    ''' import.
    ''' </summary>
    Dim id_count_preferiti As Integer = -1

#Region "                        gestione file XML"
    ''' <summary>
    ''' Starts a fresh import. It empties the transponder, SateInfo, transponder, bouquet and group
    ''' tables, then turns each &lt;string name="N"&gt;text&lt;/string&gt; element of group.xml into
    ''' a v_group_GI entry (key N, value text) and a bouquet header row in w_tabella3. wpath is
    ''' concatenated directly with the file name, so it must already end with a path separator.
    ''' </summary>
    Sub Read_goup_XML(ByVal wpath As String)
        Dim reader As Xml.XmlReader
        Dim appversion As Integer = 0
        Dim w_string As String = String.Empty
        Dim w_string_key As String = String.Empty
        Dim group_key As Integer = 0
        Dim tmp_key As String = String.Empty


        w_tabella1.Clear()
        w_tb_gi_SateInfo.Clear()
        w_tb_gi_Trasponder.Clear()
        w_tabella3.Clear()
        v_group_GI.Clear()
        id_count_bouquet = -1
        id_count_preferiti = -1
        ' The file is decoded as UTF-8 whatever its XML declaration says, because the XmlReader is
        ' built over an already-decoding StreamReader.
        Dim leggixml As New StreamReader(wpath & "group.xml", System.Text.Encoding.GetEncoding("UTF-8"))
        reader = Xml.XmlReader.Create(leggixml)


        ' A read error ends the import quietly: both readers are closed and the Sub returns.
        ' Groups read before the error remain in v_group_GI and w_tabella3.
        Do While (Not reader.EOF)

            Try
                reader.Read()
            Catch
                reader.Close()
                leggixml.Close()
                Exit Sub

            End Try

            ' End-element nodes are ignored. Only start elements named "string" or "int" are acted
            ' on, and every other node passes through the loop unchanged.
            If reader.NodeType <> Xml.XmlNodeType.EndElement Then
                If reader.Name = "string" Then

                    tmp_key = reader.GetAttribute("name")
                    ' The name attribute is parsed with the invariant culture. If it is missing or
                    ' not an integer, TryParse leaves group_key at 0, so the group is stored under
                    ' key 0.
                    Int32.TryParse(tmp_key, Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, group_key)
                    ' ReadElementString returns the element's text and advances the reader past
                    ' its end tag. The bouquet name is therefore taken whole, even if it contains
                    ' entity references.
                    w_string_key = reader.ReadElementString()
                    v_group_GI.Add(group_key, w_string_key)

                    ' Header row for the bouquet. id -1 and no channel name mark it as a header
                    ' rather than a favourite; AdeguaTabelle_GI uses that same test when it
                    ' rebuilds v_group_GI.
                    Dim tmp_pre As New Preferiti
                    ' Both counters move together here, so headers get matching IDBouquet and
                    ' IDPreferiti. With three groups these are 0, 1 and 2, and the first favourite
                    ' added by Read_PROGRAM then gets IDPreferiti 3.
                    id_count_bouquet += 1
                    id_count_preferiti += 1
                    tmp_pre.id = -1
                    tmp_pre.ServiceType = 0
                    tmp_pre.BouquetName = w_string_key
                    tmp_pre.IDBouquet = id_count_bouquet
                    tmp_pre.IDPreferiti = id_count_preferiti
                    tmp_pre.TypeBouquet = 0

                    w_tabella3.Add(tmp_pre)
                End If

                ' The "int" element is the max_index entry that Write_group_XML appends after the
                ' groups. Its value attribute is parsed into appversion.
                If reader.Name = "int" Then
                    w_string = reader.GetAttribute("value")
                    Int32.TryParse(w_string, Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, appversion)
                End If
            End If

        Loop

        leggixml.Close()
        leggixml.Dispose()
        reader.Close()
        reader = Nothing

    End Sub
    ''' <summary>
    ''' Reads SATEINFO.ini from the folder wpath, and for each satellite its transponder file from
    ''' the same folder. w_tabella1 is not cleared here, so Read_goup_XML must run first.
    ''' </summary>
    Sub Read_SATEINFO(ByVal wpath As String)
        Dim max As Integer = 0

        ' The file is opened as wpath & "SATEINFO.ini", so wpath needs a trailing separator, as in
        ' Read_goup_XML.
        Dim objFile As StreamReader = File.OpenText(wpath & "SATEINFO.ini")

        ' Restarting the counter makes w_tabella1 ids begin at 0 for this import, since
        ' Read_TRASPONDER increments before assigning.
        id_count_trasponder = -1
        Do While objFile.Peek <> -1
            Dim line As String
            line = objFile.ReadLine
            ' Section headers such as "[SATEINFO]" and blank lines contain no "=", so Split
            ' returns a single element and the Length = 2 test below skips them.
            Dim strsplit() As String = Split(line, "=")

            ' Key "0" holds the satellite count written by Write_SATEINFO. The assignment converts
            ' the text to Integer, so a non-numeric count throws.
            If strsplit(0) = "0" Then
                max = strsplit(1)
            Else
                ' An entry looks like "1=Name;192;0;0;0;2;0;Ku_Name.ini": eight ";"-separated
                ' fields in the order Write_SATEINFO writes them. Fewer than eight fields makes
                ' the indexing below throw.
                If strsplit.Length = 2 Then
                    Dim tmp_sateinfo As New gi_SateInfo
                    Dim strsplit1() As String

                    tmp_sateinfo.SateInfo_index = strsplit(0)
                    strsplit1 = Split(strsplit(1), ";")
                    tmp_sateinfo.Name = strsplit1(0)
                    ' Longitude is kept in the unsigned tenths form used by the file, 0 to 3599,
                    ' where west positions are stored as 3600 minus their tenths (for example 3550
                    ' for 5.0 W).
                    tmp_sateinfo.Longitude = strsplit1(1)
                    tmp_sateinfo.Order = strsplit1(2)
                    tmp_sateinfo.AntennaIndex = strsplit1(3)
                    tmp_sateinfo.Reserved_a = strsplit1(4)
                    tmp_sateinfo.Band = strsplit1(5)
                    tmp_sateinfo.Reserved_b = strsplit1(6)
                    tmp_sateinfo.NomeTrasponder = strsplit1(7)
                    ' The transponder file named in the eighth field is read from the same folder
                    ' before the satellite is added. Its Satelliti rows therefore reach w_tabella1
                    ' in SATEINFO.ini order, one satellite after another.
                    Read_TRASPONDER(wpath & strsplit1(7), tmp_sateinfo)
                    w_tb_gi_SateInfo.Add(tmp_sateinfo)
                End If
            End If

        Loop
        objFile.Close()
        objFile.Dispose()

    End Sub
    ''' <summary>
    ''' Parses one satellite's transponder file, whose layout Write_Trasponder produces: a [SATTYPE]
    ''' section, then a [DVB] section. Each "n=freq,pol,symrate,fec[,system]" line under [DVB]
    ''' yields two rows: a gi_Trasponder in w_tb_gi_Trasponder, kept in file form, and a Satelliti
    ''' in w_tabella1, in the editor's scaled form and carrying the satellite name and signed
    ''' position.
    ''' </summary>
    Sub Read_TRASPONDER(ByVal FileTrasponder As String, ByVal r_sateinfo As gi_SateInfo)
        Dim max As Integer = 0
        Dim w_db_astro As String = ""
        Dim w_numero_appo As Integer = 0
        Dim w_flagtipo As Integer
        Dim objFile As StreamReader = File.OpenText(FileTrasponder)

        ' w_flagtipo records the current section: 0 before any header, 1 inside [SATTYPE], 2
        ' inside [DVB]. Only state 1 is tested, so lines in state 0 are handled like [DVB] lines.
        w_flagtipo = 0
        Do While objFile.Peek <> -1
            Dim line As String
            line = objFile.ReadLine
            If line = "" Then
                ' niente
            Else

                ' The header lines themselves fall through to the parsing below. They contain no
                ' "=", so they match no key and fail the Length = 2 test.
                If line = "[SATTYPE]" Then
                    w_flagtipo = 1
                End If

                If line = "[DVB]" Then
                    w_flagtipo = 2
                End If

                Dim strsplit() As String = Split(line, "=")


                If w_flagtipo = 1 Then
                    If strsplit(0) = "1" Then
                        max = strsplit(1)    ''---------------- riutilizziamo l'informazione della longitudine non serve
                    End If
                    If strsplit(0) = "2" Then
                        w_db_astro = strsplit(1)        '-----------------riutilizziamo l'informazione della nome trasponder non serve
                    End If

                Else
                    ' "0=" in [DVB] is the transponder count, converted to Integer and not
                    ' otherwise used for parsing.
                    If strsplit(0) = "0" Then
                        w_numero_appo = strsplit(1)
                    Else
                        ' A line is taken as a transponder only if it has exactly one "=". A value
                        ' containing another "=" is therefore skipped.
                        If strsplit.Length = 2 Then
                            Dim tmp_trasponder As New gi_Trasponder
                            Dim strsplit_tmp() As String

                            tmp_trasponder.Trasponder_index = strsplit(0)
                            tmp_trasponder.SateInfo_index = r_sateinfo.SateInfo_index
                            ' Appending ",AUTO" guarantees a fifth element when the system field
                            ' is absent: "11766,H,27500,34" splits into {11766,H,27500,34,AUTO}.
                            ' When the line already has five fields, the appended value becomes a
                            ' sixth element and is ignored.
                            strsplit_tmp = Split(strsplit(1) & ",AUTO", ",")
                            tmp_trasponder.frequency = strsplit_tmp(0)
                            ' Polarization, FEC and system are stored as positions in the
                            ' v_POLARTYPE_GI, v_FEC_GI and v_DCITUNER_GI lists, found by their
                            ' text. Write_Trasponder indexes the same lists to turn them back into
                            ' text.
                            tmp_trasponder.polarization = FindIndex(v_POLARTYPE_GI, strsplit_tmp(1))
                            tmp_trasponder.symbol_rate = strsplit_tmp(2)
                            ' An empty FEC field becomes 0 in gi_Trasponder, and Write_Trasponder
                            ' writes 0 back as an empty field.
                            If strsplit_tmp(3) = "" Then
                                tmp_trasponder.fec = 0
                            Else
                                ' The file stores FEC without a slash. Inserting "/" after the
                                ' first character turns "34" into "3/4" before the lookup, so only
                                ' single-digit numerators convert correctly. Write_Trasponder
                                ' strips the slash again.
                                tmp_trasponder.fec = FindIndex(v_FEC_GI, strsplit_tmp(3).Insert(1, "/"))
                            End If
                            tmp_trasponder.system_mode = FindIndex(v_DCITUNER_GI, strsplit_tmp(4))
                            w_tb_gi_Trasponder.Add(tmp_trasponder)

                            '____________________________________________________________________________________________________________
                            '-----1------tabella dei trasponder--tb_Sat-- tb_transponder_GI
                            Dim tmp_sate As New Satelliti

                            ' ids continue across satellites, because only Read_SATEINFO resets
                            ' the counter, so every Satelliti row gets a distinct id within one
                            ' import.
                            id_count_trasponder += 1
                            tmp_sate.id = id_count_trasponder
                            tmp_sate.SatName = r_sateinfo.Name

                            tmp_sate.flags = 0

                            ' Converts the unsigned tenths from SATEINFO.ini into the signed
                            ' tenths used by w_tabella1: 3550 becomes -50, and 192 stays 192.
                            ' Read_PROGRAM's lookup and ConversionSatGI rely on the same threshold
                            ' of 1800.
                            tmp_sate.position = IIf(r_sateinfo.Longitude > 1800, r_sateinfo.Longitude - 3600, r_sateinfo.Longitude)
                            ' Frequency and symbol rate are scaled by 1000 into w_tabella1's
                            ' units, for example 11766 to 11766000. Conversione_GI divides by 1000
                            ' to return to file units.
                            tmp_sate.frequency = tmp_trasponder.frequency * 1000
                            tmp_sate.symbol_rate = tmp_trasponder.symbol_rate * 1000
                            tmp_sate.polarization = FindIndex(v_POLARTYPE_GI, strsplit_tmp(1))
                            If strsplit_tmp(3) = "" Then
                                ' An empty FEC becomes 15 on the Satelliti side, while
                                ' gi_Trasponder gets 0. Conversione_GI maps 15 back to 0 when it
                                ' rebuilds gi_Trasponder rows.
                                tmp_sate.fec_inner = 15
                            Else
                                tmp_sate.fec_inner = FindIndex(v_FEC_GI, strsplit_tmp(3).Insert(1, "/"))
                            End If
                            tmp_sate.inversion = 0
                            tmp_sate.modulation = 0
                            tmp_sate.system = tmp_trasponder.system_mode
                            tmp_sate.pilot = 0
                            tmp_sate.rolloff = 0
                            w_tabella1.Add(tmp_sate)
                            '____________________________________________________________________________________________________________
                        End If
                    End If
                End If
            End If
        Loop
        objFile.Close()
        objFile.Dispose()
    End Sub
    ''' <summary>
    ''' Replaces w_tb_gi_AntennaConfig with the entries of wpath &amp; "AnntennaConfig.ini". The
    ''' file name's spelling must match the one Write_ANTENNACONFIG uses. Non-entry lines are
    ''' skipped in the same way as in Read_SATEINFO.
    ''' </summary>
    Sub Read_ANTENNACONFIG(ByVal wpath As String)
        Dim max As Integer = 0

        w_tb_gi_AntennaConfig.Clear()

        Dim objFile As StreamReader = File.OpenText(wpath & "AnntennaConfig.ini")

        Do While objFile.Peek <> -1
            Dim line As String
            line = objFile.ReadLine
            Dim strsplit() As String = Split(line, "=")

            If strsplit(0) = "0" Then
                max = strsplit(1)
            Else
                ' Each entry's value must hold at least 13 comma-separated fields, in the order
                ' Write_ANTENNACONFIG writes them. Fewer fields throws an index error, and each
                ' field is converted implicitly to its property's type.
                If strsplit.Length = 2 Then
                    Dim tmp_anntenna As New gi_AntennaConfig
                    Dim strsplit1() As String

                    tmp_anntenna.Antenna_Index = strsplit(0)
                    strsplit1 = Split(strsplit(1), ",")
                    tmp_anntenna.SatelliteOrder = strsplit1(0)
                    tmp_anntenna.LNBType = strsplit1(1)
                    tmp_anntenna.LowFrequency = strsplit1(2)
                    tmp_anntenna.HighFrequency = strsplit1(3)
                    tmp_anntenna.K22Status = strsplit1(4)
                    tmp_anntenna.LNBPowerStatus = strsplit1(5)
                    tmp_anntenna.ToneburstStatus = strsplit1(6)
                    tmp_anntenna.DiSEqC10Status = strsplit1(7)
                    tmp_anntenna.DiSEqC11Status = strsplit1(8)
                    tmp_anntenna.MotorStatus = strsplit1(9)
                    tmp_anntenna.Reserved_a = strsplit1(10)
                    tmp_anntenna.Reserved_b = strsplit1(11)
                    tmp_anntenna.Reserved_c = strsplit1(12)

                    w_tb_gi_AntennaConfig.Add(tmp_anntenna)
                End If
            End If

        Loop
        objFile.Close()
        objFile.Dispose()
    End Sub
#End Region

#Region "                        gestione file Binari programdb"
    ''' <summary>
    ''' Parses the binary program.db at the full file path wpath: a header, then programCount
    ''' fixed-layout records. Repeated sub-arrays are flattened into ";"-terminated strings that
    ''' Write_Program splits again. Each record is also turned into a Trasponder_Service in
    ''' w_tabella2 and, if it belongs to a group, into a favourite row in w_tabella3. The
    ''' transponder table, the SateInfo list, v_group_GI and the bouquet headers must already be
    ''' loaded by the other Read_ methods.
    ''' </summary>
    Sub Read_PROGRAM(ByVal wpath As String)

        Dim tmp_array_byte() As Byte
        Dim reader_intestazione As BinaryReader
        Dim tmpString As String
        Dim strsplit() As String
        Dim w_idsatellite As Integer

        'Lettura Intestazione program.db
        reader_intestazione = New BinaryReader(File.Open(wpath, FileMode.Open))
        ' The Finally closes the file even when a read fails midway, for example when a truncated
        ' file makes a ReadInt32 hit the end of the stream. Records parsed before the failure stay
        ' in the lists.
        Try

        w_tb_ProgramDataBaseHeader.Clear()
        w_tb_DCIDBProgramNode_V_S.Clear()
        w_tabella2.Clear()

        Dim tmp_DCIDBProgramNode_V_S As DCIDBProgramNode_V_S
        Dim j, tmp_num As Integer
        Dim l As New ProgramDataBaseHeader

        tmp_array_byte = reader_intestazione.ReadBytes(16)
        ' 16-byte magic. NUL padding is removed, so the "DCIPROGRAMDB" written by Write_Program
        ' comes back as that bare text.
        l.magic = Trim(Replace(System.Text.Encoding.UTF8.GetString(tmp_array_byte), vbNullChar, "", 1, , CompareMethod.Binary))

        l.version = reader_intestazione.ReadInt32
        l.sortType = reader_intestazione.ReadInt32
        l.scramblerSortOnOff = reader_intestazione.ReadInt32
        ' bytesPerProgram is stored but not used to step through the file. Records are consumed
        ' field by field below, so the read sequence must match Write_Program exactly, or every
        ' later record shifts.
        l.bytesPerProgram = reader_intestazione.ReadInt32
        l.programCount = reader_intestazione.ReadInt32
        w_tb_ProgramDataBaseHeader.Add(l)
        ' With programCount 0 the upper bound is -1, so the record loop does not run.
        tmp_num = l.programCount - 1

        For j = 0 To tmp_num
            tmp_DCIDBProgramNode_V_S = New DCIDBProgramNode_V_S
            ' The record's position in the file. It also becomes the id of the Trasponder_Service
            ' and of any favourite, and AdeguaTabelle_GI later uses it to match nodes to services.
            tmp_DCIDBProgramNode_V_S.Program_index = j
            tmp_DCIDBProgramNode_V_S.uONID = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.uTSID = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.uSID = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.uLockID = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.pmt_pid = reader_intestazione.ReadInt16
            tmp_DCIDBProgramNode_V_S.pcr_pid = reader_intestazione.ReadInt16
            tmp_DCIDBProgramNode_V_S.pat_version = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.pmt_version = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.parent_control_state = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.ca_scramble_program = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.mobile_program = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.remote_control_key_id = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.favor = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.logical_channel_number = reader_intestazione.ReadInt16
            tmp_DCIDBProgramNode_V_S.HD_logical_channal_number = reader_intestazione.ReadInt16
            tmp_DCIDBProgramNode_V_S.UsingNumber = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.uUserLCN = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.numbering_priority = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.eDefinitionType = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.forceSortPriority = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.ginga_pid = reader_intestazione.ReadInt16
            ' Four bytes that are read and discarded. Write_Program writes four zero bytes at the
            ' same place.
            tmp_array_byte = reader_intestazione.ReadBytes(4)
            tmp_DCIDBProgramNode_V_S.eit_present_following_flag = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.eit_schedule_flag = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.video_pid = reader_intestazione.ReadInt16
            tmp_DCIDBProgramNode_V_S.stream_type_videos = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.video_component_tag = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.v_ecmpid = reader_intestazione.ReadInt16
            tmp_DCIDBProgramNode_V_S.audio_num = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.audio_index = reader_intestazione.ReadByte
            ' 16 audio slots of 12 bytes each (2+1+3+1+1+1+2+1). Every value is appended with a
            ' trailing ";", so audio_pid ends up like "101;102;0;...;0;": 16 values plus a final
            ' empty element when split.
            For i = 0 To 15
                tmp_DCIDBProgramNode_V_S.audio_pid &= reader_intestazione.ReadInt16.ToString & ";"
                tmp_DCIDBProgramNode_V_S.stream_type_audios &= reader_intestazione.ReadByte.ToString & ";"
                tmp_array_byte = reader_intestazione.ReadBytes(3)
                ' Three-byte language code, decoded as UTF-8 with NULs removed. An unused slot
                ' contributes an empty value followed by ";".
                tmp_DCIDBProgramNode_V_S.iso_639_audio_language_code &= Trim(Replace(System.Text.Encoding.UTF8.GetString(tmp_array_byte), vbNullChar, "", 1, , CompareMethod.Binary)) & ";"
                tmp_DCIDBProgramNode_V_S.audio_type &= reader_intestazione.ReadByte.ToString & ";"
                tmp_DCIDBProgramNode_V_S.audio_component_tag &= reader_intestazione.ReadByte.ToString & ";"
                tmp_DCIDBProgramNode_V_S.ac3_type &= reader_intestazione.ReadByte.ToString & ";"
                tmp_DCIDBProgramNode_V_S.a_ecmpid &= reader_intestazione.ReadInt16.ToString & ";"
                tmp_array_byte = reader_intestazione.ReadBytes(1)
            Next
            tmp_DCIDBProgramNode_V_S.subtitle_num = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.subtitle_index = reader_intestazione.ReadByte
            ' 16 subtitle slots of 10 bytes (2+3+1+2+2), flattened in the same ";"-terminated way.
            For i = 0 To 15
                tmp_DCIDBProgramNode_V_S.subtitle_pid &= reader_intestazione.ReadInt16.ToString & ";"
                tmp_array_byte = reader_intestazione.ReadBytes(3)
                tmp_DCIDBProgramNode_V_S.iso_639_2_sub_language_code &= Trim(Replace(System.Text.Encoding.UTF8.GetString(tmp_array_byte), vbNullChar, "", 1, , CompareMethod.Binary)) & ";"
                tmp_DCIDBProgramNode_V_S.subtitle_type &= reader_intestazione.ReadByte.ToString & ";"
                tmp_DCIDBProgramNode_V_S.composition_page_id &= reader_intestazione.ReadInt16.ToString & ";"
                tmp_DCIDBProgramNode_V_S.ancillary_page_id &= reader_intestazione.ReadInt16.ToString & ";"
            Next
            tmp_DCIDBProgramNode_V_S.teletext_num = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.teletext_index = reader_intestazione.ReadByte
            ' 16 teletext slots of 8 bytes (2+3+1+1+1).
            For i = 0 To 15
                tmp_DCIDBProgramNode_V_S.teletext_pid &= reader_intestazione.ReadInt16.ToString & ";"
                tmp_array_byte = reader_intestazione.ReadBytes(3)
                tmp_DCIDBProgramNode_V_S.iso_639_2_txt_language_code &= Trim(Replace(System.Text.Encoding.UTF8.GetString(tmp_array_byte), vbNullChar, "", 1, , CompareMethod.Binary)) & ";"
                tmp_DCIDBProgramNode_V_S.teletext_type &= reader_intestazione.ReadByte.ToString & ";"
                tmp_DCIDBProgramNode_V_S.teletext_magazine_number &= reader_intestazione.ReadByte.ToString & ";"
                tmp_DCIDBProgramNode_V_S.teletext_page_number &= reader_intestazione.ReadByte.ToString & ";"
            Next
            tmp_DCIDBProgramNode_V_S.ttx_sub_count = reader_intestazione.ReadByte
            ' The two 16-byte index tables are kept as raw byte arrays and written back unchanged
            ' by Write_Program.
            tmp_DCIDBProgramNode_V_S.ttx_sub_indexs = reader_intestazione.ReadBytes(16)
            tmp_DCIDBProgramNode_V_S.pure_ttx_count = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.pure_ttx_indexs = reader_intestazione.ReadBytes(16)
            tmp_DCIDBProgramNode_V_S.closedcaption_num = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.closedcaption_index = reader_intestazione.ReadByte
            For i = 0 To 7
                tmp_DCIDBProgramNode_V_S.closedcaption_pid &= reader_intestazione.ReadInt16.ToString & ";"
            Next
            tmp_DCIDBProgramNode_V_S.free_ca_mode = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.service_type = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.service_name_count = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.current_use = reader_intestazione.ReadByte
            ' Four name slots, each a 3-byte UTF-8 language code followed by 64-byte UTF-16
            ' (little-endian) provider and service names, so each name holds at most 32
            ' characters.
            For i = 0 To 3
                tmp_array_byte = reader_intestazione.ReadBytes(3)
                tmp_DCIDBProgramNode_V_S.iso_639_2_serv_language_code &= Trim(Replace(System.Text.Encoding.UTF8.GetString(tmp_array_byte), vbNullChar, "", 1, , CompareMethod.Binary)) & ";"
                tmp_array_byte = reader_intestazione.ReadBytes(64)
                tmp_DCIDBProgramNode_V_S.service_provider_name &= Trim(Replace(System.Text.Encoding.Unicode.GetString(tmp_array_byte), vbNullChar, "", 1, , CompareMethod.Binary)) & ";"
                tmp_array_byte = reader_intestazione.ReadBytes(64)
                tmp_DCIDBProgramNode_V_S.service_name &= Trim(Replace(System.Text.Encoding.Unicode.GetString(tmp_array_byte), vbNullChar, "", 1, , CompareMethod.Binary)) & ";"
            Next
            ' A 16-byte bit-packed block expanded to a 128-character "0"/"1" string. The fields
            ' are 32+24+4+4+32+2+2+28 bits. todecimal reads multi-byte fields with their bytes
            ' reversed and sub-byte fields as they stand, so polarization is the high nibble of
            ' byte 7.
            tmp_array_byte = reader_intestazione.ReadBytes(16)
            tmpString = ArrayByte2String(tmp_array_byte)
            tmp_DCIDBProgramNode_V_S.m_uFrequency_s = todecimal(tmpString, 0, 32)
            tmp_DCIDBProgramNode_V_S.m_uSymbolRate_24 = todecimal(tmpString, 32, 24)
            tmp_DCIDBProgramNode_V_S.m_uPolar_4 = todecimal(tmpString, 56, 4)
            tmp_DCIDBProgramNode_V_S.m_uFECInner_4 = todecimal(tmpString, 60, 4)
            tmp_DCIDBProgramNode_V_S.m_uPilot = todecimal(tmpString, 64, 32)
            tmp_DCIDBProgramNode_V_S.m_uModulations_2 = todecimal(tmpString, 96, 2)
            tmp_DCIDBProgramNode_V_S.m_uStandards_2 = todecimal(tmpString, 98, 2)
            tmp_DCIDBProgramNode_V_S.m_uReserved_28 = todecimal(tmpString, 100, 28)
            tmp_DCIDBProgramNode_V_S.m_uLowFrequency = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.m_uHighFrequency = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.m_uCenterFrequency = reader_intestazione.ReadInt32
            ' An 8-byte block with 64 bits split 16+16+4+2+2+24.
            tmp_array_byte = reader_intestazione.ReadBytes(8)
            tmpString = ArrayByte2String(tmp_array_byte)
            tmp_DCIDBProgramNode_V_S.m_uSatCRNo = todecimal(tmpString, 0, 16)
            tmp_DCIDBProgramNode_V_S.m_uSatCRLNBNo = todecimal(tmpString, 16, 16)
            tmp_DCIDBProgramNode_V_S.m_uLnbType = todecimal(tmpString, 32, 4)
            tmp_DCIDBProgramNode_V_S.m_uLnbPower = todecimal(tmpString, 36, 2)
            tmp_DCIDBProgramNode_V_S.m_uOptions = todecimal(tmpString, 38, 2)
            tmp_DCIDBProgramNode_V_S.m_uReserved0 = todecimal(tmpString, 40, 24)
            ' This block and the next three 4-byte blocks are each 32 bits. Their splits are
            ' 4+2+2+24, 4+4+2+2+20 and 1+8+23, in the order packed by the matching toBinary calls
            ' in Write_Program.
            tmp_array_byte = reader_intestazione.ReadBytes(4)
            tmpString = ArrayByte2String(tmp_array_byte)
            tmp_DCIDBProgramNode_V_S.m_uCommitted_20 = todecimal(tmpString, 0, 4)
            tmp_DCIDBProgramNode_V_S.m_uToneburst_20 = todecimal(tmpString, 4, 2)
            tmp_DCIDBProgramNode_V_S.m_uRepeatedTimes_20 = todecimal(tmpString, 6, 2)
            tmp_DCIDBProgramNode_V_S.m_uReserved_20 = todecimal(tmpString, 8, 24)
            tmp_array_byte = reader_intestazione.ReadBytes(4)
            tmpString = ArrayByte2String(tmp_array_byte)
            tmp_DCIDBProgramNode_V_S.m_uCommitted_21 = todecimal(tmpString, 0, 4)
            tmp_DCIDBProgramNode_V_S.m_uUncommitted_21 = todecimal(tmpString, 4, 4)
            tmp_DCIDBProgramNode_V_S.m_uToneburst_21 = todecimal(tmpString, 8, 2)
            tmp_DCIDBProgramNode_V_S.m_uRepeatedTimes_21 = todecimal(tmpString, 10, 2)
            tmp_DCIDBProgramNode_V_S.m_uReserved_21 = todecimal(tmpString, 12, 20)
            tmp_array_byte = reader_intestazione.ReadBytes(4)
            tmpString = ArrayByte2String(tmp_array_byte)
            tmp_DCIDBProgramNode_V_S.m_DiSEqC12_switch = todecimal(tmpString, 0, 1)
            tmp_DCIDBProgramNode_V_S.m_uIndex = todecimal(tmpString, 1, 8)
            tmp_DCIDBProgramNode_V_S.m_uReserved_22 = todecimal(tmpString, 9, 23)
            ' Three IEEE doubles. m_dSatLongitude is in degrees and is the only value used to find
            ' this record's satellite.
            tmp_DCIDBProgramNode_V_S.m_dLocalLongitude = reader_intestazione.ReadDouble
            tmp_DCIDBProgramNode_V_S.m_dLatitude = reader_intestazione.ReadDouble
            tmp_DCIDBProgramNode_V_S.m_dSatLongitude = reader_intestazione.ReadDouble
            tmp_array_byte = reader_intestazione.ReadBytes(4)
            tmpString = ArrayByte2String(tmp_array_byte)
            tmp_DCIDBProgramNode_V_S.m_DiSEqC13_switch = todecimal(tmpString, 0, 1)
            tmp_DCIDBProgramNode_V_S.m_uReserved_s = todecimal(tmpString, 1, 31)
            tmp_array_byte = reader_intestazione.ReadBytes(4)
            tmpString = ArrayByte2String(tmp_array_byte)
            tmp_DCIDBProgramNode_V_S.m_uSwitch22k = todecimal(tmpString, 0, 2)
            tmp_DCIDBProgramNode_V_S.m_uSwith12v = todecimal(tmpString, 2, 1)
            tmp_DCIDBProgramNode_V_S.m_uDisEqCType = todecimal(tmpString, 3, 1)
            tmp_DCIDBProgramNode_V_S.m_uAntennaKey = todecimal(tmpString, 4, 8)
            tmp_DCIDBProgramNode_V_S.m_uReserved_a = todecimal(tmpString, 12, 20)
            ' 23+8+1 bits. The frequency offset is read from the first 23 characters only, and its
            ' last chunk is 7 bits long.
            tmp_array_byte = reader_intestazione.ReadBytes(4)
            tmpString = ArrayByte2String(tmp_array_byte)
            tmp_DCIDBProgramNode_V_S.m_uOffsetFrequency_23 = todecimal(Left(tmpString, 23), 0, 23)
            tmp_DCIDBProgramNode_V_S.m_uOffsetSymbolRate_8 = todecimal(tmpString, 23, 8)
            tmp_DCIDBProgramNode_V_S.m_uIQ_1 = todecimal(tmpString, 31, 1)
            ' Seven 16-byte blocks of 32+32+32+2+4+26 bits, each value appended to its own
            ' ";"-terminated string.
            For i = 0 To 6
                tmp_array_byte = reader_intestazione.ReadBytes(16)
                tmpString = ArrayByte2String(tmp_array_byte)
                tmp_DCIDBProgramNode_V_S.local_OF_Lo_KHz &= todecimal(tmpString, 0, 32).ToString & ";"
                tmp_DCIDBProgramNode_V_S.local_OF_Hi_KHz &= todecimal(tmpString, 32, 32).ToString & ";"
                tmp_DCIDBProgramNode_V_S.UB_frequency_KHz &= todecimal(tmpString, 64, 32).ToString & ";"
                tmp_DCIDBProgramNode_V_S.m_UnicableType &= todecimal(tmpString, 96, 2).ToString & ";"
                tmp_DCIDBProgramNode_V_S.m_eUBNumber &= todecimal(tmpString, 98, 4).ToString & ";"
                tmp_DCIDBProgramNode_V_S.m_uReserved &= todecimal(tmpString, 102, 26).ToString & ";"
            Next
            tmp_DCIDBProgramNode_V_S.nSignal = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.source_id = reader_intestazione.ReadInt16
            tmp_DCIDBProgramNode_V_S.vct_version = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.mgt_version = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.nDTVCC_Index = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.dvbdata_num = reader_intestazione.ReadByte
            tmp_DCIDBProgramNode_V_S.dvbdata_index = reader_intestazione.ReadByte
            ' 32 data-broadcast entries of 9 bytes (4+4+1).
            For i = 0 To 31
                tmp_DCIDBProgramNode_V_S.db_pid &= reader_intestazione.ReadInt32.ToString & ";"
                tmp_DCIDBProgramNode_V_S.carousel_id &= reader_intestazione.ReadInt32.ToString & ";"
                tmp_DCIDBProgramNode_V_S.databroadcast_id &= reader_intestazione.ReadByte.ToString & ";"
            Next
            tmp_DCIDBProgramNode_V_S.nFreqSortID = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.pvod_pid = reader_intestazione.ReadInt16
            tmp_DCIDBProgramNode_V_S.stream_type = reader_intestazione.ReadByte
            ' Three padding bytes here and one after skip are discarded. Write_Program writes
            ' zeros in both places.
            tmp_array_byte = reader_intestazione.ReadBytes(3)
            tmp_DCIDBProgramNode_V_S.skip = reader_intestazione.ReadByte
            tmp_array_byte = reader_intestazione.ReadBytes(1)
            tmp_DCIDBProgramNode_V_S.serviceType = reader_intestazione.ReadInt16
            tmp_DCIDBProgramNode_V_S.UserDefGroupID = reader_intestazione.ReadInt32
            tmp_array_byte = reader_intestazione.ReadBytes(64)
            ' The stored 64-byte UTF-8 satellite name is decoded here but replaced a few lines
            ' below by the name from w_tb_gi_SateInfo.
            tmp_DCIDBProgramNode_V_S.aSateName = Trim(Replace(System.Text.Encoding.UTF8.GetString(tmp_array_byte), vbNullChar, "", 1, , CompareMethod.Binary))
            tmp_DCIDBProgramNode_V_S.aPATCRC = reader_intestazione.ReadBytes(4)

            'inserisce il Codice SateInfo dentro il DCIDBProgramNode_V_S
            w_long = CInt(tmp_DCIDBProgramNode_V_S.m_dSatLongitude * 10)
            w_long = IIf(w_long < 0, w_long + 3600, w_long)

            w_id = w_tb_gi_SateInfo.FindIndex(Function(x) x.Longitude = w_long)
            tmp_DCIDBProgramNode_V_S.SateInfoIndex = w_tb_gi_SateInfo(w_id).SateInfo_index
            tmp_DCIDBProgramNode_V_S.aSateName = w_tb_gi_SateInfo(w_id).Name
            tmp_DCIDBProgramNode_V_S.ecm_pid = reader_intestazione.ReadInt16
            tmp_DCIDBProgramNode_V_S.emm_pid = reader_intestazione.ReadInt16

            If l.version > 1 Then
            End If
            tmp_DCIDBProgramNode_V_S.nCASysNumber = reader_intestazione.ReadInt32
            ' Eight CA entries of 2+2+4 bytes. The record ends with audioChannel, the AIT pid and
            ' two discarded bytes.
            For i = 0 To 7
                tmp_DCIDBProgramNode_V_S.uCASysID &= reader_intestazione.ReadInt16.ToString + ";"

                tmp_DCIDBProgramNode_V_S.uCAPID &= reader_intestazione.ReadInt16.ToString + ";"
                tmp_DCIDBProgramNode_V_S.eCAType &= reader_intestazione.ReadInt32.ToString + ";"
            Next
            tmp_DCIDBProgramNode_V_S.audioChannel = reader_intestazione.ReadInt32
            tmp_DCIDBProgramNode_V_S.uAITPid = reader_intestazione.ReadInt16
            tmp_array_byte = reader_intestazione.ReadBytes(2)


            ' Builds the editor's service row from the raw record. Everything below only derives
            ' values; nothing further is read from the file.
            Dim tmp_tbapp As New Trasponder_Service

            tmp_tbapp.id = j
            strsplit = Split(tmp_DCIDBProgramNode_V_S.audio_pid, ";")
            tmp_tbapp.NID = tmp_DCIDBProgramNode_V_S.uONID
            tmp_tbapp.TID = tmp_DCIDBProgramNode_V_S.uTSID
            tmp_tbapp.APID = strsplit(0)
            tmp_tbapp.VPID = tmp_DCIDBProgramNode_V_S.video_pid
            tmp_tbapp.SID = tmp_DCIDBProgramNode_V_S.uSID
            tmp_tbapp.PCRPID = tmp_DCIDBProgramNode_V_S.pcr_pid
            tmp_tbapp.gi_Audio_num = tmp_DCIDBProgramNode_V_S.audio_num
            strsplit = Split(tmp_DCIDBProgramNode_V_S.audio_pid, ";")
            ' Only the first two audio slots are carried into the gi_Audio_* fields, for example
            ' "101;102". Conversione_GI pads them back to 16 slots with zeros.
            tmp_tbapp.gi_Audio_pid = strsplit(0) & ";" & strsplit(1)
            strsplit = Split(tmp_DCIDBProgramNode_V_S.stream_type_audios, ";")
            tmp_tbapp.gi_Audio_type = strsplit(0) & ";" & strsplit(1)
            strsplit = Split(tmp_DCIDBProgramNode_V_S.iso_639_audio_language_code, ";")
            tmp_tbapp.gi_Audio_Lang = strsplit(0) & ";" & strsplit(1)
            ' The PMT pid is kept in SubtitlePD. Conversione_GI writes SubtitlePD back into
            ' pmt_pid and into the first subtitle pid.
            tmp_tbapp.SubtitlePD = tmp_DCIDBProgramNode_V_S.pmt_pid
            tmp_tbapp.TPID = tmp_DCIDBProgramNode_V_S.uSID
            tmp_tbapp.lock = If(tmp_DCIDBProgramNode_V_S.parent_control_state = 1, True, False)
            tmp_tbapp.bskip = If(tmp_DCIDBProgramNode_V_S.skip = 0, False, True)
            ' Bit value 4 of az_Flag mirrors ca_scramble_program. Conversione_GI and
            ' AdeguaTabelle_GI test (az_Flag And 4) to restore it.
            tmp_tbapp.az_Flag = IIf(tmp_DCIDBProgramNode_V_S.ca_scramble_program = 1, tmp_tbapp.az_Flag Or 4, tmp_tbapp.az_Flag And Not 4)
            ' Normalizes the stored serviceType: 2, 7 and 10 become 2; 17, 25, 26 and 27 become
            ' 17; everything else becomes 1. The raw value is overwritten in the record kept in
            ' w_tb_DCIDBProgramNode_V_S, so Write_Program later writes the normalized value.
            If tmp_DCIDBProgramNode_V_S.serviceType = 2 Or tmp_DCIDBProgramNode_V_S.serviceType = 7 Or tmp_DCIDBProgramNode_V_S.serviceType = 10 Then 'radio
                tmp_DCIDBProgramNode_V_S.serviceType = 2
            ElseIf tmp_DCIDBProgramNode_V_S.serviceType = 17 Or tmp_DCIDBProgramNode_V_S.serviceType = 25 Or tmp_DCIDBProgramNode_V_S.serviceType = 26 Or tmp_DCIDBProgramNode_V_S.serviceType = 27 Then 'mosaics
                tmp_DCIDBProgramNode_V_S.serviceType = 17
            Else 'tv
                tmp_DCIDBProgramNode_V_S.serviceType = 1
            End If
            ' The editor type equals the normalized value, except 17, which becomes 25.
            ' Conversione_GI and AdeguaTabelle_GI map 25 back to 17.
            tmp_tbapp.type = tmp_DCIDBProgramNode_V_S.serviceType
            If tmp_DCIDBProgramNode_V_S.serviceType = 17 Then ' mosaic
                tmp_tbapp.type = 25
            End If
            ' Bit value 64 of az_Flag is set only for type 17 and cleared for all other types.
            tmp_tbapp.az_Flag = IIf(tmp_DCIDBProgramNode_V_S.serviceType <> 17, tmp_tbapp.az_Flag And Not 64, tmp_tbapp.az_Flag Or 64)
            ' Only the first of the four name slots becomes the channel name and provider.
            strsplit = Split(tmp_DCIDBProgramNode_V_S.service_name, ";")
            tmp_tbapp.NomeCanale = strsplit(0)
            strsplit = Split(tmp_DCIDBProgramNode_V_S.service_provider_name, ";")
            tmp_tbapp.Provider = strsplit(0)
            ' Turns degrees above 180 into negative west values, for example 355.0 into -5.0. This
            ' also changes the record that Write_Program will serialize.
            tmp_DCIDBProgramNode_V_S.m_dSatLongitude = IIf(tmp_DCIDBProgramNode_V_S.m_dSatLongitude > 180, tmp_DCIDBProgramNode_V_S.m_dSatLongitude - 360, tmp_DCIDBProgramNode_V_S.m_dSatLongitude)
            ' w_frq, w_pos, w_symbrate, w_polar and w_fec bring the record into w_tabella1's scale
            ' (frequency and symbol rate times 1000, position in signed tenths) so the lambda
            ' below can compare them directly. -5.0 gives w_pos -50, the value Read_TRASPONDER
            ' stores for a longitude of 3550.
            w_frq = tmp_DCIDBProgramNode_V_S.m_uFrequency_s * 1000
            w_pos = IIf((tmp_DCIDBProgramNode_V_S.m_dSatLongitude * 10) > 1800, (tmp_DCIDBProgramNode_V_S.m_dSatLongitude * 10) - 3600, (tmp_DCIDBProgramNode_V_S.m_dSatLongitude * 10))
            w_symbrate = tmp_DCIDBProgramNode_V_S.m_uSymbolRate_24 * 1000
            w_polar = tmp_DCIDBProgramNode_V_S.m_uPolar_4
            w_fec = tmp_DCIDBProgramNode_V_S.m_uFECInner_4
            ' A transponder matches only if all five tuning values agree. The first matching row
            ' is used.
            w_idsatellite = w_tabella1.FindIndex(Function(x) x.position = w_pos And x.frequency = w_frq And x.symbol_rate = w_symbrate And x.polarization = w_polar And x.fec_inner = w_fec)

            ' With no matching transponder, the tuning data comes from the record itself, System
            ' is forced to 0 and NameSpaces is not computed.
            If w_idsatellite = -1 Then
                tmp_tbapp.NomeSatellite = tmp_DCIDBProgramNode_V_S.aSateName
                tmp_tbapp.frequency = tmp_DCIDBProgramNode_V_S.m_uFrequency_s * 1000
                tmp_tbapp.FEC = tmp_DCIDBProgramNode_V_S.m_uFECInner_4
                tmp_tbapp.SymRate = tmp_DCIDBProgramNode_V_S.m_uSymbolRate_24 * 1000
                tmp_tbapp.satPos = tmp_DCIDBProgramNode_V_S.m_dSatLongitude * 10
                tmp_tbapp.Polarization = tmp_DCIDBProgramNode_V_S.m_uPolar_4
                tmp_tbapp.Inversion = 0
                tmp_tbapp.Modulation = tmp_DCIDBProgramNode_V_S.m_uModulations_2
                tmp_tbapp.System = 0
            Else
                ' With a match, the service takes its tuning data and satellite name from
                ' w_tabella1, and NameSpaces is computed from the position, frequency, NID and
                ' TID.
                tmp_tbapp.NomeSatellite = w_tabella1(w_idsatellite).SatName
                tmp_tbapp.frequency = w_tabella1(w_idsatellite).frequency
                tmp_tbapp.FEC = w_tabella1(w_idsatellite).fec_inner
                tmp_tbapp.SymRate = w_tabella1(w_idsatellite).symbol_rate
                tmp_tbapp.satPos = w_tabella1(w_idsatellite).position
                tmp_tbapp.Polarization = w_tabella1(w_idsatellite).polarization
                tmp_tbapp.Inversion = w_tabella1(w_idsatellite).inversion

                tmp_tbapp.Modulation = w_tabella1(w_idsatellite).modulation
                tmp_tbapp.System = w_tabella1(w_idsatellite).system
                tmp_tbapp.NameSpaces = CalculateNamespace(tmp_tbapp.satPos, tmp_tbapp.frequency, tmp_tbapp.NID, tmp_tbapp.TID)

            End If
            '-------------------------Aggiunge Preferiti
            If tmp_DCIDBProgramNode_V_S.UserDefGroupID = 0 Then

            Else
                ' A group id that yields no name from v_group_GI is reset to 0, so the record is
                ' treated as ungrouped and no favourite is created.
                w_BouquetName = v_group_GI.Item(tmp_DCIDBProgramNode_V_S.UserDefGroupID)
                If w_BouquetName Is Nothing Then
                    tmp_DCIDBProgramNode_V_S.UserDefGroupID = 0
                Else
                    Dim tmp_Preferiti As New Preferiti
                    Dim w_idbouquet As Integer
                    ' The favourite continues the IDPreferiti sequence after the bouquet headers
                    ' read from group.xml.
                    id_count_preferiti += 1
                    ' id = j ties the favourite to the Trasponder_Service with the same id, and
                    ' AdeguaTabelle_GI relies on that link.
                    tmp_Preferiti.id = j
                    ' The new favourite goes right after the last w_tabella3 row accepted by
                    ' Select_tabella3_BouquetName, so entries found by that lookup keep file
                    ' order. IDBouquet is copied from that row.
                    w_idbouquet = w_tabella3.FindLastIndex(AddressOf Select_tabella3_BouquetName)
                    tmp_Preferiti.BouquetName = v_group_GI.Item(tmp_DCIDBProgramNode_V_S.UserDefGroupID)
                    tmp_Preferiti.FavoriteType = 1
                    tmp_Preferiti.IDBouquet = w_tabella3(w_idbouquet).IDBouquet
                    tmp_Preferiti.IDPreferiti = id_count_preferiti
                    tmp_Preferiti.lock = tmp_tbapp.lock
                    tmp_Preferiti.NameSpaces = tmp_tbapp.NameSpaces
                    tmp_Preferiti.NID = tmp_tbapp.NID
                    tmp_Preferiti.NomeCanale = tmp_tbapp.NomeCanale
                    tmp_Preferiti.NomeSatellite = tmp_tbapp.NomeSatellite
                    tmp_Preferiti.ServiceType = tmp_tbapp.type
                    tmp_Preferiti.SID = tmp_tbapp.SID
                    tmp_Preferiti.TID = tmp_tbapp.TID
                    tmp_Preferiti.TypeBouquet = 0
                    tmp_Preferiti.bskip = tmp_tbapp.bskip
                    tmp_Preferiti.az_Flag = tmp_tbapp.az_Flag
                    tmp_Preferiti.Flag = tmp_tbapp.Flag

                    w_tabella3.Insert(w_idbouquet + 1, tmp_Preferiti)
                End If
            End If
            '-------------------------
            w_tabella2.Add(tmp_tbapp)
            ' The stored record already holds the normalized serviceType and signed satellite
            ' longitude set above.
            w_tb_DCIDBProgramNode_V_S.Add(tmp_DCIDBProgramNode_V_S)
        Next
        Finally
            reader_intestazione.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Writes v_group_GI as group.xml in the form Read_goup_XML reads: &lt;map&gt; containing one
    ''' &lt;string name="key"&gt;name&lt;/string&gt; per group in key order, then &lt;int
    ''' name="max_index" value="count"/&gt;. Keys {1:"News", 2:"Sport"} produce two string elements
    ''' and value="2". As in the readers, wpath is joined directly to the file name with no
    ''' subfolder.
    ''' </summary>
    Sub Write_group_XML(ByVal wpath As String)


        Dim settingsXml As New System.Xml.XmlDocument()
        Dim tempNode As System.Xml.XmlNode
        Dim g_max As System.Xml.XmlNode
        Dim w_writer As System.Xml.XmlTextWriter
        settingsXml.AppendChild(settingsXml.CreateXmlDeclaration("1.0", "UTF-8", "yes"))
        Dim appRoot As System.Xml.XmlNode = settingsXml.AppendChild(settingsXml.CreateElement("map"))
        ' The groups are sorted by key through late-bound p.key. The query is deferred and is
        ' evaluated again by Count further down.
        Dim lineaggru As IOrderedEnumerable(Of Object) = From p In v_group_GI Order By p.key
        For Each p As Object In lineaggru
            tempNode = appRoot.AppendChild(settingsXml.CreateElement("string"))
            tempNode.InnerText = p.value
            tempNode.Attributes.Append(settingsXml.CreateAttribute("name"))
            tempNode.Attributes("name").Value = p.key

        Next

        g_max = appRoot.AppendChild(settingsXml.CreateElement("int"))

        g_max.Attributes.Append(settingsXml.CreateAttribute("name"))
        g_max.Attributes("name").Value = "max_index"

        g_max.Attributes.Append(settingsXml.CreateAttribute("value"))
        ' max_index is the number of groups, not the highest key. It equals the highest key only
        ' when keys run 1..n, as AdeguaTabelle_GI numbers them.
        g_max.Attributes("value").Value = lineaggru.Count

        ' Indented output through XmlTextWriter with UTF-8 encoding, matching the declaration
        ' added at the top.
        w_writer = New Xml.XmlTextWriter(wpath & "group.xml", System.Text.Encoding.UTF8)
        w_writer.Formatting = Xml.Formatting.Indented
        settingsXml.Save(w_writer)
        w_writer.Close()

    End Sub
    ''' <summary>
    ''' Writes w_tb_gi_SateInfo to wpath\hdtv\TransUsing\SATEINFO.ini: a header, a blank line,
    ''' "0=count", then one line per satellite with the eight ";" fields in Read_SATEINFO's order.
    ''' wpath is the root folder with no trailing separator, unlike the readers.
    ''' </summary>
    Sub Write_SATEINFO(ByVal wpath As String)

        Dim writer As StreamWriter = File.CreateText(wpath & "\hdtv\TransUsing\SATEINFO.ini")
        Dim w_line As String
        Dim w_numelementi As Integer = 0
        writer.WriteLine("[SATEINFO]")
        writer.WriteLine("")
        writer.WriteLine("0=" & w_tb_gi_SateInfo.Count.ToString)

        For Each w_riga In w_tb_gi_SateInfo
            w_numelementi += 1
            ' Line numbers are renumbered 1..n from list position rather than taken from
            ' SateInfo_index. Read_SATEINFO takes the satellite index from this number, so indexes
            ' become consecutive after a round trip.
            w_line = w_numelementi.ToString & "=" & w_riga.Name & ";" & w_riga.Longitude.ToString & ";" & w_riga.Order.ToString & ";" & w_riga.AntennaIndex.ToString & ";" & w_riga.Reserved_a.ToString & ";" & w_riga.Band.ToString & ";" & w_riga.Reserved_b.ToString & ";" & w_riga.NomeTrasponder
            writer.WriteLine(w_line)

        Next
        writer.Close()

    End Sub
    ''' <summary>
    ''' Writes w_tb_gi_AntennaConfig to wpath\hdtv\TransUsing\AnntennaConfig.ini in the same framing
    ''' as Write_SATEINFO. Each line holds the 13 comma-separated fields in the order
    ''' Read_ANTENNACONFIG splits them.
    ''' </summary>
    Sub Write_ANTENNACONFIG(ByVal wpath As String)

        Dim writer As StreamWriter = File.CreateText(wpath & "\hdtv\TransUsing\AnntennaConfig.ini")
        Dim w_line As String
        Dim w_numelementi As Integer = 0
        writer.WriteLine("[ANNTENNA]")
        writer.WriteLine("")
        writer.WriteLine("0=" & w_tb_gi_AntennaConfig.Count.ToString)

        For Each w_riga In w_tb_gi_AntennaConfig
            w_numelementi += 1
            w_line = w_numelementi.ToString & "=" & w_riga.SatelliteOrder.ToString & "," & w_riga.LNBType.ToString & "," & w_riga.LowFrequency.ToString & "," & _
                     w_riga.HighFrequency.ToString & "," & w_riga.K22Status.ToString & "," & w_riga.LNBPowerStatus.ToString & "," & _
                     w_riga.ToneburstStatus.ToString & "," & w_riga.DiSEqC10Status.ToString & "," & w_riga.DiSEqC11Status.ToString & "," & _
                     w_riga.MotorStatus.ToString & "," & w_riga.Reserved_a.ToString & "," & w_riga.Reserved_b.ToString & "," & w_riga.Reserved_c.ToString

            writer.WriteLine(w_line)

        Next
        writer.Close()

    End Sub
    ''' <summary>
    ''' Creates one transponder file per satellite under wpath\hdtv\TransUsing, named by
    ''' NomeTrasponder. Each file contains the transponders whose SateInfo_index equals the
    ''' satellite's. Its layout is the one Read_TRASPONDER parses.
    ''' </summary>
    Sub Write_Trasponder(ByVal wpath As String)

        Dim writer As StreamWriter
        Dim w_line As String
        Dim w_numelementi_int As Integer
        For Each w_rigasat In w_tb_gi_SateInfo

            ' SateInfo_index is copied into a local so the deferred query compares against this
            ' satellite's value. The query runs twice, once for Count and once for the loop.
            Dim tmp_val As Integer = w_rigasat.SateInfo_index

            Dim w_qry = From p In w_tb_gi_Trasponder Where p.SateInfo_index = tmp_val

            writer = File.CreateText(wpath & "\hdtv\TransUsing\" & w_rigasat.NomeTrasponder)
            writer.WriteLine("[SATTYPE]")
            writer.WriteLine("")
            ' Longitude is written as five digits, for example 192 as "00192".
            writer.WriteLine("1=" & w_rigasat.Longitude.ToString("00000"))
            writer.WriteLine("2=" & w_rigasat.Name)
            writer.WriteLine("")
            writer.WriteLine("[DVB]")
            writer.WriteLine("")
            w_numelementi_int = 0
            writer.WriteLine("0=" & w_qry.Count.ToString)
            For Each w_riga In w_qry
                w_numelementi_int += 1
                ' Indexes become text again. FEC 0 is written empty, any other FEC loses its slash
                ' ("3/4" becomes "34"), and the system field is always written, so the ",AUTO"
                ' fallback in Read_TRASPONDER is not needed when the file is read back.
                w_line = w_numelementi_int.ToString & "=" & w_riga.frequency.ToString & "," & v_POLARTYPE_GI(w_riga.polarization) & "," & w_riga.symbol_rate.ToString & "," & IIf(w_riga.fec = 0, "", Replace(v_FEC_GI(w_riga.fec), "/", "")) & "," & v_DCITUNER_GI(w_riga.system_mode)
                writer.WriteLine(w_line)
            Next
            writer.Close()

        Next


    End Sub

    ''' <summary>
    ''' Serializes the header and every node into a MemoryStream, field for field in the order
    ''' Read_PROGRAM reads them. It then writes the result to wpath\hdtv\program.db, replacing any
    ''' existing file. Each ";" string must split into at least as many values as its slot count
    ''' (16, 8, 7, 32 or 4), or the indexing throws. Conversione_GI pads its strings to those
    ''' counts.
    ''' </summary>
    Sub Write_Program(ByVal wpath As String)
        Dim u As Integer = 0
        ' &H700 (1792) is written as bytesPerProgram whatever the header holds. The same value
        ' sizes the trailing length field.
        Dim c As Integer = &H700
        Dim fileProgram As System.IO.FileStream
        Dim ms As MemoryStream = New System.IO.MemoryStream()
        Dim enc As System.Text.UTF8Encoding = New System.Text.UTF8Encoding
        Dim path_program As String


        Dim program_max As Integer = w_tb_DCIDBProgramNode_V_S.Count
        Dim w_audio(), w_audio_lang(), w_subpage(), w_subpage_lang(), w_tpage(), w_tpage_lang(), w_tpage_mag(), w_tpage_pag(), w_sname_lang(), w_sname(), w_ttx_pid() As String
        Dim w_audio_tipo(), w_audio_tag(), w_audio_ac3(), w_audio_pid() As String
        Dim w_audio_tipo_n() As String

        ' One 36-byte header per entry. Conversione_GI and Read_PROGRAM each leave exactly one
        ' header in the list.
        For Each riga In w_tb_ProgramDataBaseHeader

            ' The 12-character magic plus 16 NULs is cut to 16 bytes, giving the magic followed by
            ' four NULs.
            ms.Write(enc.GetBytes("DCIPROGRAMDB" & StrDup(16, Chr(0))), 0, 16)

            ms.Write(BitConverter.GetBytes(riga.version), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.sortType), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.scramblerSortOnOff), 0, 4)
            ms.Write(BitConverter.GetBytes(c), 0, 4)
            ' The program count written is the node list's Count, not the header's programCount,
            ' which Conversione_GI leaves at 0.
            ms.Write(BitConverter.GetBytes(program_max), 0, 4)

        Next

        For Each riga In w_tb_DCIDBProgramNode_V_S

            ms.Write(BitConverter.GetBytes(riga.uONID), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.uTSID), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.uSID), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.uLockID), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.pmt_pid), 0, 2)
            ms.Write(BitConverter.GetBytes(riga.pcr_pid), 0, 2)
            ms.WriteByte(riga.pat_version)
            ms.WriteByte(riga.pmt_version)
            ms.WriteByte(riga.parent_control_state)
            ms.WriteByte(riga.ca_scramble_program)
            ms.WriteByte(riga.mobile_program)
            ms.WriteByte(riga.remote_control_key_id)
            ms.WriteByte(riga.favor)
            ms.Write(BitConverter.GetBytes(riga.logical_channel_number), 0, 2)
            ms.Write(BitConverter.GetBytes(riga.HD_logical_channal_number), 0, 2)
            ms.Write(BitConverter.GetBytes(riga.UsingNumber), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.uUserLCN), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.numbering_priority), 0, 4)
            ms.WriteByte(riga.eDefinitionType)
            ms.Write(BitConverter.GetBytes(riga.forceSortPriority), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.ginga_pid), 0, 2)
            ' Four zero bytes in the place of the four bytes Read_PROGRAM discards.
            ms.Write(enc.GetBytes(StrDup(4, Chr(0))), 0, 4)
            ms.WriteByte(riga.eit_present_following_flag)
            ms.WriteByte(riga.eit_schedule_flag)
            ms.Write(BitConverter.GetBytes(riga.video_pid), 0, 2)
            ms.WriteByte(riga.stream_type_videos)
            ms.WriteByte(riga.video_component_tag)
            ms.Write(BitConverter.GetBytes(riga.v_ecmpid), 0, 2)
            ms.WriteByte(riga.audio_num)
            ms.WriteByte(riga.audio_index)
            w_audio = Split(riga.audio_pid, ";")
            w_audio_tipo_n = Split(riga.stream_type_audios, ";")
            w_audio_lang = Split(riga.iso_639_audio_language_code, ";")
            w_audio_tipo = Split(riga.audio_type, ";")
            w_audio_tag = Split(riga.audio_component_tag, ";")
            w_audio_ac3 = Split(riga.ac3_type, ";")
            w_audio_pid = Split(riga.a_ecmpid, ";")
            For i = 0 To 15
                ms.Write(BitConverter.GetBytes(CShort(w_audio(i))), 0, 2)
                ms.WriteByte(CByte(w_audio_tipo_n(i)))
                ' Language codes are padded with NULs and cut to 3 bytes, so "ita" is written as
                ' is and an empty slot as three NULs.
                ms.Write(enc.GetBytes(w_audio_lang(i) & StrDup(3, Chr(0))), 0, 3)
                ms.WriteByte(CByte(w_audio_tipo(i)))
                ms.WriteByte(CByte(w_audio_tag(i)))
                ms.WriteByte(CByte(w_audio_ac3(i)))
                ms.Write(BitConverter.GetBytes(CShort(w_audio_pid(i))), 0, 2)
                ' One padding byte per audio slot, completing the 12-byte slot.
                ms.Write(enc.GetBytes(StrDup(1, Chr(0))), 0, 1)
            Next
            ms.WriteByte(riga.subtitle_num)
            ms.WriteByte(riga.subtitle_index)
            ''___________
            w_subpage = Split(riga.subtitle_pid, ";")
            w_subpage_lang = Split(riga.iso_639_2_sub_language_code, ";")
            w_tpage = Split(riga.subtitle_type, ";")
            w_tpage_pag = Split(riga.composition_page_id, ";")
            w_tpage_mag = Split(riga.ancillary_page_id, ";")
            For i = 0 To 15
                ms.Write(BitConverter.GetBytes(CShort(w_subpage(i))), 0, 2)
                ms.Write(enc.GetBytes(w_subpage_lang(i) & StrDup(3, Chr(0))), 0, 3)
                ms.WriteByte(CByte(w_tpage(i)))
                ms.Write(BitConverter.GetBytes(CShort(w_tpage_pag(i))), 0, 2)
                ms.Write(BitConverter.GetBytes(CShort(w_tpage_mag(i))), 0, 2)

            Next
            ms.WriteByte(riga.teletext_num)
            ms.WriteByte(riga.teletext_index)
            ''___________
            w_ttx_pid = Split(riga.teletext_pid, ";")
            w_tpage_lang = Split(riga.iso_639_2_txt_language_code, ";")
            w_tpage = Split(riga.teletext_type, ";")
            w_tpage_mag = Split(riga.teletext_magazine_number, ";")
            w_tpage_pag = Split(riga.teletext_page_number, ";")
            For i = 0 To 15
                ms.Write(BitConverter.GetBytes(CShort(w_ttx_pid(i))), 0, 2)
                ms.Write(enc.GetBytes(w_tpage_lang(i) & StrDup(3, Chr(0))), 0, 3)
                ms.WriteByte(CByte(w_tpage(i)))
                ms.WriteByte(CByte(w_tpage_mag(i)))
                ms.WriteByte(CByte(w_tpage_pag(i)))
            Next
            ms.WriteByte(riga.ttx_sub_count)
            ms.Write(riga.ttx_sub_indexs, 0, 16)
            ms.WriteByte(riga.pure_ttx_count)
            ms.Write(riga.pure_ttx_indexs, 0, 16)
            ms.WriteByte(riga.closedcaption_num)
            ms.WriteByte(riga.closedcaption_index)
            ' w_audio is reused for the eight closed-caption pids.
            w_audio = Split(riga.closedcaption_pid, ";")
            For i = 0 To 7
                ms.Write(BitConverter.GetBytes(CShort(w_audio(i))), 0, 2)
            Next
            ms.WriteByte(riga.free_ca_mode)
            ms.WriteByte(riga.service_type)
            ms.WriteByte(riga.service_name_count)
            ms.WriteByte(riga.current_use)
            '
            w_audio_lang = Split(riga.iso_639_2_serv_language_code, ";")
            w_sname_lang = Split(riga.service_provider_name, ";")
            w_sname = Split(riga.service_name, ";")
            For i = 0 To 3
                ms.Write(System.Text.Encoding.UTF8.GetBytes(w_audio_lang(i) & StrDup(3, Chr(0))), 0, 3)
                ' UTF-16 names are padded with 64 NUL characters (128 bytes) and then cut to 64
                ' bytes, so a name longer than 32 characters is truncated.
                ms.Write(System.Text.Encoding.Unicode.GetBytes(w_sname_lang(i) & StrDup(64, Chr(0))), 0, 64)
                ms.Write(System.Text.Encoding.Unicode.GetBytes(w_sname(i) & StrDup(64, Chr(0))), 0, 64)
            Next

            Dim tmpString As String
            ' Rebuilds the 128-bit tuning block by concatenating each field in toBinary form, with
            ' 32+24+4+4+32+2+2+28 bits, and packs the result into 16 bytes. toBinary reverses byte
            ' order for wide fields, matching the way todecimal unpacks them.
            tmpString = toBinary(riga.m_uFrequency_s, 32)
            tmpString &= toBinary(riga.m_uSymbolRate_24, 24)
            tmpString &= toBinary(riga.m_uPolar_4, 4)
            tmpString &= toBinary(riga.m_uFECInner_4, 4)
            tmpString &= toBinary(riga.m_uPilot, 32)
            tmpString &= toBinary(riga.m_uModulations_2, 2)
            tmpString &= toBinary(riga.m_uStandards_2, 2)
            tmpString &= toBinary(riga.m_uReserved_28, 28)
            ms.Write(String2ArrayByte(tmpString, 16), 0, 16)
            ms.Write(BitConverter.GetBytes(riga.m_uLowFrequency), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.m_uHighFrequency), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.m_uCenterFrequency), 0, 4)
            tmpString = toBinary(riga.m_uSatCRNo, 16)
            tmpString &= toBinary(riga.m_uSatCRLNBNo, 16)
            tmpString &= toBinary(riga.m_uLnbType, 4)
            tmpString &= toBinary(riga.m_uLnbPower, 2)
            tmpString &= toBinary(riga.m_uOptions, 2)
            tmpString &= toBinary(riga.m_uReserved0, 24)
            ms.Write(String2ArrayByte(tmpString, 8), 0, 8)
            tmpString = toBinary(riga.m_uCommitted_20, 4)
            tmpString &= toBinary(riga.m_uToneburst_20, 2)
            tmpString &= toBinary(riga.m_uRepeatedTimes_20, 2)
            tmpString &= toBinary(riga.m_uReserved_20, 24)
            ms.Write(String2ArrayByte(tmpString, 4), 0, 4)
            tmpString = toBinary(riga.m_uCommitted_21, 4)
            tmpString &= toBinary(riga.m_uUncommitted_21, 4)
            tmpString &= toBinary(riga.m_uToneburst_21, 2)
            tmpString &= toBinary(riga.m_uRepeatedTimes_21, 2)
            tmpString &= toBinary(riga.m_uReserved_21, 20)
            ms.Write(String2ArrayByte(tmpString, 4), 0, 4)
            tmpString = toBinary(riga.m_DiSEqC12_switch, 1)
            tmpString &= toBinary(riga.m_uIndex, 8)
            tmpString &= toBinary(riga.m_uReserved_22, 23)
            ms.Write(String2ArrayByte(tmpString, 4), 0, 4)

            ms.Write(BitConverter.GetBytes(riga.m_dLocalLongitude), 0, 8)
            ms.Write(BitConverter.GetBytes(riga.m_dLatitude), 0, 8)
            ms.Write(BitConverter.GetBytes(riga.m_dSatLongitude), 0, 8)
            tmpString = toBinary(riga.m_DiSEqC13_switch, 1)
            tmpString &= toBinary(riga.m_uReserved_s, 31)
            ms.Write(String2ArrayByte(tmpString, 4), 0, 4)
            tmpString = toBinary(riga.m_uSwitch22k, 2)
            tmpString &= toBinary(riga.m_uSwith12v, 1)
            tmpString &= toBinary(riga.m_uDisEqCType, 1)
            tmpString &= toBinary(riga.m_uAntennaKey, 8)
            tmpString &= toBinary(riga.m_uReserved_a, 20)
            ms.Write(String2ArrayByte(tmpString, 4), 0, 4)
            tmpString = toBinary(riga.m_uOffsetFrequency_23, 23)
            tmpString &= toBinary(riga.m_uOffsetSymbolRate_8, 8)
            tmpString &= toBinary(riga.m_uIQ_1, 1)
            ms.Write(String2ArrayByte(tmpString, 4), 0, 4)
            Dim w_localHZ(), w_localHH(), w_UBHH(), w_UnicableType(), w_eUBNumber(), w_uReserved() As String
            w_localHZ = Split(riga.local_OF_Lo_KHz, ";")
            w_localHH = Split(riga.local_OF_Hi_KHz, ";")
            w_UBHH = Split(riga.UB_frequency_KHz, ";")
            w_UnicableType = Split(riga.m_UnicableType, ";")
            w_eUBNumber = Split(riga.m_eUBNumber, ";")
            w_uReserved = Split(riga.m_uReserved, ";")
            ' Seven Unicable blocks, each packed from the ";" strings into 128 bits
            ' (32+32+32+2+4+26) and written as 16 bytes.
            For i = 0 To 6
                tmpString = toBinary(CLng(w_localHZ(i)), 32)
                tmpString &= toBinary(CLng(w_localHH(i)), 32)
                tmpString &= toBinary(CLng(w_UBHH(i)), 32)
                tmpString &= toBinary(CShort(w_UnicableType(i)), 2)
                tmpString &= toBinary(CInt(w_eUBNumber(i)), 4)
                tmpString &= toBinary(CLng(w_uReserved(i)), 26)
                ms.Write(String2ArrayByte(tmpString, 16), 0, 16)
            Next

            ms.Write(BitConverter.GetBytes(riga.nSignal), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.source_id), 0, 2)

            ms.WriteByte(riga.vct_version)
            ms.WriteByte(riga.mgt_version)
            ms.Write(BitConverter.GetBytes(riga.nDTVCC_Index), 0, 4)
            ms.WriteByte(riga.dvbdata_num)
            ms.WriteByte(riga.dvbdata_index)
            Dim w_db_pid() As String, w_carousel_id() As String, w_databroadcast_id() As String
            w_db_pid = Split(riga.db_pid, ";")
            w_carousel_id = Split(riga.carousel_id, ";")
            w_databroadcast_id = Split(riga.databroadcast_id, ";")
            For i = 0 To 31
                ms.Write(BitConverter.GetBytes(CInt(w_db_pid(i))), 0, 4)
                ms.Write(BitConverter.GetBytes(CInt(w_carousel_id(i))), 0, 4)
                ms.WriteByte(CByte(w_databroadcast_id(i)))
            Next
            ms.Write(BitConverter.GetBytes(riga.nFreqSortID), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.pvod_pid), 0, 2)
            ms.WriteByte(riga.stream_type)
            ms.Write(enc.GetBytes(StrDup(3, Chr(0))), 0, 3)
            ms.WriteByte(riga.skip)
            ms.Write(enc.GetBytes(StrDup(1, Chr(0))), 0, 1)
            ms.Write(BitConverter.GetBytes(riga.serviceType), 0, 2)
            ms.Write(BitConverter.GetBytes(riga.UserDefGroupID), 0, 4)

            ' The satellite name is written as 64 bytes of NUL-padded UTF-8.
            ms.Write(System.Text.Encoding.UTF8.GetBytes(riga.aSateName & StrDup(64, Chr(0))), 0, 64)
            ms.Write(riga.aPATCRC, 0, 4)
            ms.Write(BitConverter.GetBytes(riga.ecm_pid), 0, 2)
            ms.Write(BitConverter.GetBytes(riga.emm_pid), 0, 2)
            ms.Write(BitConverter.GetBytes(riga.nCASysNumber), 0, 4)
            Dim w_uCASysID() As String, w_uCAPID() As String, w_eCAType() As String
            w_uCASysID = Split(riga.uCASysID, ";")
            w_uCAPID = Split(riga.uCAPID, ";")
            w_eCAType = Split(riga.eCAType, ";")
            For i = 0 To 7
                ms.Write(BitConverter.GetBytes(CShort(w_uCASysID(i))), 0, 2)
                ms.Write(BitConverter.GetBytes(CShort(w_uCAPID(i))), 0, 2)
                ms.Write(BitConverter.GetBytes(CInt(w_eCAType(i))), 0, 4)
            Next
            ms.Write(BitConverter.GetBytes(riga.audioChannel), 0, 4)
            ms.Write(BitConverter.GetBytes(riga.uAITPid), 0, 2)
            ' Two zero bytes close the record, matching the two bytes Read_PROGRAM discards.
            ms.Write(enc.GetBytes(StrDup(2, Chr(0))), 0, 2)

        Next
        Dim lunghezzaTotale As Integer
        ' A trailing Int32 of 1792 times the program count follows the last record, for example
        ' 179200 for 100 programs. Read_PROGRAM stops after programCount records and never reads
        ' it.
        lunghezzaTotale = c * program_max
        ms.Write(BitConverter.GetBytes(lunghezzaTotale), 0, 4)

        path_program = wpath & "\hdtv\program.db"


        ' The old file is deleted first because OpenWrite does not truncate. Without the delete, a
        ' shorter new file would keep the old file's trailing bytes.
        If File.Exists(path_program) Then
            File.Delete(path_program)
        End If


        fileProgram = System.IO.File.OpenWrite(path_program)
        ' GetBuffer can be longer than the data written, so only the first Position bytes go to
        ' disk.
        fileProgram.Write(ms.GetBuffer, 0, CType(ms.Position, Integer))
        ms.Close()
        fileProgram.Close()

    End Sub
#End Region

#Region "               Conversione da Enigma2 a GI PVR"
    ''' <summary>
    ''' Builds all the receiver tables from the editor's tabella1-3. It works on new lists, so the
    ''' bouquet trimming in Controlla_Compatibilita_GI leaves tabella3 untouched. Satellites,
    ''' antenna entries and transponders come from w_tabella1 sorted by position, and one program
    ''' node comes from each visible service in w_tabella2. It returns False only when the user
    ''' declines the bouquet-limit dialog; the PID dialog's answer is kept in flag_PID and
    ''' trasp_PID_GI.
    ''' </summary>
    Function Conversione_GI(ByVal sel As Integer) As Boolean

        Dim bouquet_count As Integer
        Dim pos_sat_name As String = ""
        Dim count_trasponder_GI As Integer = 1
        Dim indice_prec As Integer = -1


        w_tabella1 = New List(Of Satelliti)(tabella1)
        w_tabella2 = New List(Of Trasponder_Service)(tabella2)
        w_tabella3 = New List(Of Preferiti)(tabella3)


        w_tb_gi_SateInfo.Clear()
        w_tb_gi_AntennaConfig.Clear()
        w_tb_gi_Trasponder.Clear()
        w_tb_DCIDBProgramNode_V_S.Clear()
        w_tb_ProgramDataBaseHeader.Clear()
        v_group_GI.Clear()


        ' trasp_PID_GI is emptied before the PID dialog, so it keeps old data only if the dialog
        ' is confirmed with the same list.
        trasp_PID_GI.Clear()


        '
        '
        'siamo nella situazione da Enigma2 a  GI PVR appende tutti i Trasponder dentro UserBouquetNome e li sposta
        'nel bouquet UserBouquetDefault perdendo temporaneamente le info del corretto bouquet verso cui erano orientati
        'il corretto appartenenza bouquet viene ricostruita da: w_tabella3

        If Controlla_Compatibilita_GI() = False Then Return False

        Richiedi_AggiornamentoPID()


        'tabella ProgramDataBaseHeader


        Dim tmp_ProgramDataBaseHeader As ProgramDataBaseHeader

        ' Sixteen zero bytes. The same array instance is assigned to both teletext index fields of
        ' every node.
        Dim tbDCIDBProgramNode_V_S(15) As Byte
        tbDCIDBProgramNode_V_S(0) = 0
        tbDCIDBProgramNode_V_S(1) = 0
        tbDCIDBProgramNode_V_S(2) = 0
        tbDCIDBProgramNode_V_S(3) = 0
        tbDCIDBProgramNode_V_S(4) = 0
        tbDCIDBProgramNode_V_S(5) = 0
        tbDCIDBProgramNode_V_S(6) = 0
        tbDCIDBProgramNode_V_S(7) = 0
        tbDCIDBProgramNode_V_S(8) = 0
        tbDCIDBProgramNode_V_S(9) = 0
        tbDCIDBProgramNode_V_S(10) = 0
        tbDCIDBProgramNode_V_S(11) = 0
        tbDCIDBProgramNode_V_S(12) = 0
        tbDCIDBProgramNode_V_S(13) = 0
        tbDCIDBProgramNode_V_S(14) = 0
        tbDCIDBProgramNode_V_S(15) = 0

        '__________________________________________________
        ''tabella Satelliti

        Dim tmp_sateinfo As gi_SateInfo
        Dim tmp_trasponder As gi_Trasponder

        ' Rows are ordered by position, then id. A new satellite starts whenever SatName differs
        ' from the previous row's, so a name that returns later at another position starts another
        ' satellite.
        For Each tabapp1 As Satelliti In (From tbapp As Satelliti In w_tabella1 Order By tbapp.position, tbapp.id)

            If pos_sat_name <> tabapp1.SatName Then
                tmp_sateinfo = New gi_SateInfo
                ' SateInfo_index is 1-based, while Order and AntennaIndex are the 0-based count.
                ' Each satellite therefore points to the antenna entry created alongside it.
                tmp_sateinfo.SateInfo_index = bouquet_count + 1
                tmp_sateinfo.Name = tabapp1.SatName
                ' Signed tenths to the file's unsigned form: -50 becomes 3550.
                tmp_sateinfo.Longitude = IIf(tabapp1.position < 0, tabapp1.position + 3600, tabapp1.position)
                tmp_sateinfo.Order = bouquet_count
                tmp_sateinfo.AntennaIndex = bouquet_count
                tmp_sateinfo.Reserved_a = 0
                ' Band comes from the first transponder of the satellite in sort order. 3700000
                ' (below 4201000) gives band 1 and a "C_" file prefix; 11766000 gives band 2 and
                ' "Ku_".
                tmp_sateinfo.Band = IIf(tabapp1.frequency < 4201000, 1, 2)
                tmp_sateinfo.Reserved_b = 0
                ' Slashes, backslashes and spaces become "_" in the file name, so "Sat 19.2E"
                ' becomes "Ku_Sat_19.2E.ini". pos_sat_name is then reset to the raw name for the
                ' next comparison.
                pos_sat_name = Replace(tabapp1.SatName, "/", "_")
                pos_sat_name = Replace(pos_sat_name, "\", "_")
                pos_sat_name = Replace(pos_sat_name, " ", "_")
                tmp_sateinfo.NomeTrasponder = IIf(tmp_sateinfo.Band = 1, "C_", "Ku_") & pos_sat_name & ".ini"
                w_tb_gi_SateInfo.Add(tmp_sateinfo)

                '_____________________________________________


                Dim tmp_antennaconfig As gi_AntennaConfig
                tmp_antennaconfig = New gi_AntennaConfig
                tmp_antennaconfig.Antenna_Index = bouquet_count + 1
                tmp_antennaconfig.SatelliteOrder = bouquet_count
                ' The antenna uses LNB type 0 and 5150 for both local oscillators on band 1. On
                ' band 2 it uses type 1, 9750 and 10600. The same threshold picks the LNB values
                ' for program nodes.
                tmp_antennaconfig.LNBType = IIf(tabapp1.frequency < 4201000, 0, 1)
                tmp_antennaconfig.LowFrequency = IIf(tabapp1.frequency < 4201000, 5150, 9750)
                tmp_antennaconfig.HighFrequency = IIf(tabapp1.frequency < 4201000, 5150, 10600)
                tmp_antennaconfig.K22Status = 2
                tmp_antennaconfig.LNBPowerStatus = 1
                tmp_antennaconfig.ToneburstStatus = 0
                tmp_antennaconfig.DiSEqC10Status = 0
                tmp_antennaconfig.DiSEqC11Status = 0
                tmp_antennaconfig.MotorStatus = 0
                tmp_antennaconfig.Reserved_a = 0
                tmp_antennaconfig.Reserved_b = 0
                tmp_antennaconfig.Reserved_c = 0

                w_tb_gi_AntennaConfig.Add(tmp_antennaconfig)

                bouquet_count = bouquet_count + 1

                pos_sat_name = tabapp1.SatName


            End If

            tmp_trasponder = New gi_Trasponder
            ' Maps w_tabella1 values back to file form: FEC 15 to 0, system 3 to 0, and frequency
            ' and symbol rate divided by 1000.
            tmp_trasponder.fec = IIf(tabapp1.fec_inner = 15, 0, tabapp1.fec_inner)
            tmp_trasponder.frequency = tabapp1.frequency / 1000
            tmp_trasponder.system_mode = IIf(tabapp1.system = 3, 0, tabapp1.system)
            tmp_trasponder.polarization = tabapp1.polarization
            ' bouquet_count was already incremented for a new satellite, so it equals the
            ' SateInfo_index of the satellite this transponder belongs to.
            tmp_trasponder.SateInfo_index = bouquet_count
            tmp_trasponder.symbol_rate = tabapp1.symbol_rate / 1000
            ' The transponder index runs 1..n across all satellites. Write_Trasponder renumbers
            ' per file anyway.
            tmp_trasponder.Trasponder_index = count_trasponder_GI
            w_tb_gi_Trasponder.Add(tmp_trasponder)
            count_trasponder_GI = count_trasponder_GI + 1
        Next


        tmp_ProgramDataBaseHeader = New ProgramDataBaseHeader
        ' bytesPerProgram and programCount stay 0 because Write_Program writes its own values for
        ' both.
        tmp_ProgramDataBaseHeader.bytesPerProgram = 0
        tmp_ProgramDataBaseHeader.magic = "DCIPROGRAMDB"
        tmp_ProgramDataBaseHeader.programCount = 0      'ProgramCount  
        tmp_ProgramDataBaseHeader.scramblerSortOnOff = 0
        tmp_ProgramDataBaseHeader.sortType = 8  'Equivalente TVscan
        tmp_ProgramDataBaseHeader.version = 3

        w_tb_ProgramDataBaseHeader.Add(tmp_ProgramDataBaseHeader)
        '__________________________________________
        'tabella Sat dentro Transponder

        Dim tmp_program_V_S As DCIDBProgramNode_V_S
        Dim indpos_satinfo As Integer

        For Each tabapp2 As Trasponder_Service In w_tabella2

            If tabapp2.satPos <> 8888 Then  'ci sono anche i trasponder attivi e nascosti per la pagina di configurazione da scartare
                tmp_program_V_S = New DCIDBProgramNode_V_S
                tmp_program_V_S.Program_index = tabapp2.id
                tmp_program_V_S.uONID = tabapp2.NID
                tmp_program_V_S.uTSID = tabapp2.TID
                tmp_program_V_S.uSID = tabapp2.SID
                ' -1 in the editor tables means no pid and is written as 0.
                tmp_program_V_S.pmt_pid = IIf(tabapp2.SubtitlePD = -1, 0, tabapp2.SubtitlePD)
                tmp_program_V_S.pcr_pid = IIf(tabapp2.PCRPID = -1, 0, tabapp2.PCRPID)
                tmp_program_V_S.pmt_version = 0


                tmp_program_V_S.remote_control_key_id = 255

                tmp_program_V_S.parent_control_state = IIf(tabapp2.lock, 1, 0)
                tmp_program_V_S.ca_scramble_program = IIf((tabapp2.az_Flag And 4) = 4, 1, 0)
                tmp_program_V_S.skip = IIf(tabapp2.bskip, 1, 0)
                ' service_type byte is 1 for editor type 2 and 0 otherwise. stream_type_videos is
                ' 27 for type 25, 0 for type 2 and 2 otherwise.
                tmp_program_V_S.service_type = IIf(tabapp2.type = 2, 1, 0)
                tmp_program_V_S.video_pid = IIf(tabapp2.VPID = -1, 0, tabapp2.VPID)
                tmp_program_V_S.stream_type_videos = IIf(tabapp2.type = 25, 27, IIf(tabapp2.type = 2, 0, 2))

                tmp_program_V_S.audio_num = tabapp2.gi_Audio_num
                tmp_program_V_S.audio_index = 0
                ' Fills the 16 audio slots Write_Program expects. gi_Audio_pid "101;102" plus ";"
                ' and fourteen "0;" gives "101;102;0;...;0;": 16 values. Language codes get
                ' fourteen empty values instead of zeros.
                tmp_program_V_S.audio_pid = tabapp2.gi_Audio_pid & ";" & Replace(Space(14), " ", "0;")
                tmp_program_V_S.stream_type_audios = tabapp2.gi_Audio_type & ";" & Replace(Space(14), " ", "0;")
                tmp_program_V_S.iso_639_audio_language_code = tabapp2.gi_Audio_Lang & ";" & Replace(Space(14), " ", ";")
                tmp_program_V_S.audio_type = Replace(Space(16), " ", "0;")
                tmp_program_V_S.audio_component_tag = Replace(Space(16), " ", "0;")
                tmp_program_V_S.ac3_type = Replace(Space(16), " ", "0;")
                tmp_program_V_S.a_ecmpid = Replace(Space(16), " ", "0;")

                tmp_program_V_S.subtitle_num = 0
                tmp_program_V_S.subtitle_index = 255
                ' The first subtitle pid repeats the PMT pid, mirroring Read_PROGRAM's
                ' PMT-to-SubtitlePD mapping, followed by 15 zeros.
                tmp_program_V_S.subtitle_pid = IIf(tabapp2.SubtitlePD = -1, 0, tabapp2.SubtitlePD).ToString & ";" & Replace(Space(15), " ", "0;")
                tmp_program_V_S.iso_639_2_sub_language_code = Replace(Space(16), " ", ";")
                tmp_program_V_S.subtitle_type = Replace(Space(16), " ", "0;")
                tmp_program_V_S.composition_page_id = Replace(Space(16), " ", "0;")
                tmp_program_V_S.ancillary_page_id = Replace(Space(16), " ", "0;")

                tmp_program_V_S.teletext_num = 0
                tmp_program_V_S.teletext_index = 255
                tmp_program_V_S.teletext_pid = Replace(Space(16), " ", "0;")
                tmp_program_V_S.iso_639_2_txt_language_code = Replace(Space(16), " ", ";")
                tmp_program_V_S.teletext_type = Replace(Space(16), " ", "0;")
                tmp_program_V_S.teletext_magazine_number = Replace(Space(16), " ", "0;")
                tmp_program_V_S.teletext_page_number = Replace(Space(16), " ", "0;")
                tmp_program_V_S.pure_ttx_indexs = tbDCIDBProgramNode_V_S
                tmp_program_V_S.ttx_sub_indexs = tbDCIDBProgramNode_V_S

                tmp_program_V_S.service_name_count = 1
                tmp_program_V_S.current_use = 0

                tmp_program_V_S.iso_639_2_serv_language_code = Replace(Space(4), " ", ";")
                ' The name and ";;;;" give five split values, of which Write_Program uses the
                ' first four slots.
                tmp_program_V_S.service_provider_name = tabapp2.Provider & Replace(Space(4), " ", ";")
                tmp_program_V_S.service_name = tabapp2.NomeCanale & Replace(Space(4), " ", ";")
                ' Back to file units: 11766000 becomes 11766, and the symbol rate is scaled the
                ' same way.
                tmp_program_V_S.m_uFrequency_s = (tabapp2.frequency / 1000)
                tmp_program_V_S.m_uSymbolRate_24 = tabapp2.SymRate / 1000
                tmp_program_V_S.m_uFECInner_4 = tabapp2.FEC
                tmp_program_V_S.m_uPolar_4 = tabapp2.Polarization
                tmp_program_V_S.m_uPilot = IIf(tabapp2.pilot = -1, 0, tabapp2.pilot)
                tmp_program_V_S.m_uModulations_2 = IIf(tabapp2.Modulation = -1 Or tabapp2.Modulation = 3, 0, tabapp2.Modulation)

                tmp_program_V_S.m_uLowFrequency = IIf(tabapp2.frequency < 4201000, 5150, 9750)
                tmp_program_V_S.m_uHighFrequency = IIf(tabapp2.frequency < 4201000, 5150, 10600)
                tmp_program_V_S.m_uCenterFrequency = 11700
                tmp_program_V_S.m_uLnbType = 1
                tmp_program_V_S.m_dLocalLongitude = 0
                tmp_program_V_S.m_dLatitude = 0
                ' Signed tenths to degrees: -50 becomes -5.0. Write_Program stores this double.
                tmp_program_V_S.m_dSatLongitude = tabapp2.satPos / 10
                ' w_SatName and w_long are assigned just before the FindIndex that uses
                ' Select_GISatellite_Satname_Long. A -1 from that search makes the indexing below
                ' throw.
                w_SatName = tabapp2.NomeSatellite
                tmp_program_V_S.aPATCRC = New Byte() {0, 0, 0, 0}
                w_long = CInt(tmp_program_V_S.m_dSatLongitude * 10)
                indpos_satinfo = w_tb_gi_SateInfo.FindIndex(AddressOf Select_GISatellite_Satname_Long)
                tmp_program_V_S.UserDefGroupID = 0
                tmp_program_V_S.SateInfoIndex = w_tb_gi_SateInfo(indpos_satinfo).SateInfo_index
                tmp_program_V_S.aSateName = tabapp2.NomeSatellite
                tmp_program_V_S.ecm_pid = 0
                tmp_program_V_S.emm_pid = 0
                tmp_program_V_S.closedcaption_pid = Replace(Space(8), " ", "0;")
                tmp_program_V_S.local_OF_Lo_KHz = Replace(Space(7), " ", "0;")
                tmp_program_V_S.local_OF_Hi_KHz = Replace(Space(7), " ", "0;")
                tmp_program_V_S.UB_frequency_KHz = Replace(Space(7), " ", "0;")
                tmp_program_V_S.m_UnicableType = Replace(Space(7), " ", "0;")
                tmp_program_V_S.m_eUBNumber = Replace(Space(7), " ", "0;")
                tmp_program_V_S.m_uReserved = Replace(Space(7), " ", "0;")
                tmp_program_V_S.db_pid = Replace(Space(32), " ", "0;")
                tmp_program_V_S.carousel_id = Replace(Space(32), " ", "0;")
                tmp_program_V_S.databroadcast_id = Replace(Space(32), " ", "0;")
                tmp_program_V_S.uCAPID = Replace(Space(8), " ", "0;")
                tmp_program_V_S.uCASysID = Replace(Space(8), " ", "0;")
                tmp_program_V_S.eCAType = Replace(Space(8), " ", "0;")


                ' Maps the editor type back: 25 becomes 17, any other value above 2 becomes 0, and
                ' 0, 1 and 2 stay as they are.
                tmp_program_V_S.serviceType = IIf(tabapp2.type = 25, 17, IIf(tabapp2.type > 2, 0, tabapp2.type))
                tmp_program_V_S.stream_type = 1
                tmp_program_V_S.m_uOptions = 1
                tmp_program_V_S.m_uOffsetFrequency_23 = 2
                tmp_program_V_S.eit_schedule_flag = 80
                tmp_program_V_S.eit_present_following_flag = 30

                tmp_program_V_S.ginga_pid = 0
                tmp_program_V_S.forceSortPriority = 1
                tmp_program_V_S.numbering_priority = 512
                tmp_program_V_S.uUserLCN = 261888
                ' Grows by 256 per node already added: 259 for the first node, 515 for the second.
                tmp_program_V_S.UsingNumber = 259 + (w_tb_DCIDBProgramNode_V_S.Count * 256)
                tmp_program_V_S.HD_logical_channal_number = -253
                tmp_program_V_S.logical_channel_number = -256
                tmp_program_V_S.favor = 0
                tmp_program_V_S.uLockID = 61423630

                w_tb_DCIDBProgramNode_V_S.Add(tmp_program_V_S)
            End If
        Next

        Return True


    End Function
    ''' <summary>
    ''' Counts the distinct (BouquetName, TypeBouquet, IDBouquet) combinations in w_tabella3. Up to
    ''' 63 it returns True without a dialog. Above that it shows the message in frmEccezioni.
    ''' Confirming ("OK" in Tag) deletes every row of the bouquets after the first 63 in w_tabella3
    ''' order and returns True; any other answer returns False, and Conversione_GI stops.
    ''' </summary>
    Function Controlla_Compatibilita_GI() As Boolean

        Dim messaggio As String
        Dim bouquet_max As Integer

        messaggio = vbLf & msg053 & vbLf & vbLf

        ' Distinct on the anonymous type compares all three members, so two bouquets with the same
        ' name but different IDBouquet count twice.
        Dim tmp_tb = (From tb1 In w_tabella3
                      Select tb1.BouquetName, tb1.TypeBouquet, tb1.IDBouquet Distinct)

        bouquet_max = tmp_tb.Count

        ''' Controllo se ci sono bouquet maggiori di 63
        If bouquet_max > 63 Then

            messaggio = messaggio & Replace(msg032, "XXX", 63.ToString) & vbLf


        End If

        If bouquet_max <= 63 Then Return True

        messaggio = messaggio & vbLf & msg054

        Dim form As New frmEccezioni

        form.txtMessaggio.AppendText(messaggio)
        form.pnlDivBouquet.Visible = False
        form.Height = 400
        form.Width = 700
        form.ShowDialog()

        If form.Tag = "OK" Then         '' Eliminare ottimizzare le tabelle
            ' The query runs over a copy because it is deferred. Enumerating w_tabella3 itself
            ' while RemoveAll changes it would throw.
            Dim tmp As List(Of Preferiti) = New List(Of Preferiti)(w_tabella3)

            Dim tmp_tb3 = (From tb1 In tmp
                           Select tb1.BouquetName, tb1.TypeBouquet, tb1.IDBouquet Distinct).Skip(63)
            For Each item In tmp_tb3
                ' w_idBouquet is assigned before each RemoveAll because Select_tabella3_idBouquet
                ' is the predicate passed to it.
                w_idBouquet = item.IDBouquet
                w_tabella3.RemoveAll(AddressOf Select_tabella3_idBouquet)

            Next


            Return True
        End If

        Return False


    End Function
    ''' <summary>
    ''' Shows frmAggiornaPID with SettingType.GIFly in its Tag, and uses the form's Tag again as the
    ''' answer. On "OK" it copies the form's tbD_PID into a new trasp_PID_GI list and sets flag_PID.
    ''' Otherwise it clears flag_PID and leaves trasp_PID_GI as it was. Using disposes the form
    ''' afterwards.
    ''' </summary>
    Function Richiedi_AggiornamentoPID() As Boolean

        Using form As New frmAggiornaPID

        form.Tag = SettingType.GIFly
        form.ShowDialog()

        If form.Tag = "OK" Then
            flag_PID = True
            trasp_PID_GI = New List(Of importDati)(form.tbD_PID)
            Return True
        Else
            flag_PID = False
            Return False
        End If
        End Using

    End Function
    ''' <summary>
    ''' Aligns the program nodes with the current editor tables. It keeps only nodes whose
    ''' Program_index matches a w_tabella2 id, in w_tabella2 order, and refreshes their flags and
    ''' names. It then renumbers v_group_GI 1..n from the bouquet headers, sets UserDefGroupID and
    ''' favor from each service's first favourite row, and finally moves nodes so each bouquet's
    ''' members follow its first member.
    ''' </summary>
    Function AdeguaTabelle_GI() As Boolean

        Dim w_tb_DCIDBProgramNode_V_S_GI As List(Of DCIDBProgramNode_V_S)
        Dim indice, indice_prec, w_pos As Integer
        Dim w_group_index As Integer = 1

        indice_prec = -1

        w_tb_DCIDBProgramNode_V_S_GI = New List(Of DCIDBProgramNode_V_S)

        For Each tbapp In w_tabella2
            ' w_id is assigned before each search because Select_DCIDBProgramNode_index is the
            ' predicate passed to FindIndex.
            w_id = tbapp.id
            indice = w_tb_DCIDBProgramNode_V_S.FindIndex(AddressOf Select_DCIDBProgramNode_index)
            If indice <> -1 Then
                w_tb_DCIDBProgramNode_V_S(indice).parent_control_state = IIf(tbapp.lock, 1, 0)
                w_tb_DCIDBProgramNode_V_S(indice).skip = IIf(tbapp.bskip, 1, 0)
                w_tb_DCIDBProgramNode_V_S(indice).serviceType = IIf(tbapp.type = 25, 17, IIf(tbapp.type > 2, 0, tbapp.type))
                w_tb_DCIDBProgramNode_V_S(indice).ca_scramble_program = IIf((tbapp.az_Flag And 4) = 4, 1, 0)
                ' The name plus ";;;" gives the four name slots Write_Program writes.
                w_tb_DCIDBProgramNode_V_S(indice).service_name = tbapp.NomeCanale & ";;;"
                w_tb_DCIDBProgramNode_V_S(indice).service_provider_name = tbapp.Provider & ";;;"
                ' Group id and favor are cleared here. Only the passes below set them again, so a
                ' service that is in no bouquet ends up ungrouped.
                w_tb_DCIDBProgramNode_V_S(indice).UserDefGroupID = 0
                w_tb_DCIDBProgramNode_V_S(indice).favor = 0   '' Lo tolgo dallo stato esaminato
                w_tb_DCIDBProgramNode_V_S_GI.Add(w_tb_DCIDBProgramNode_V_S(indice))
            End If
        Next
        w_tb_DCIDBProgramNode_V_S.Clear()
        w_tb_DCIDBProgramNode_V_S = New List(Of DCIDBProgramNode_V_S)(w_tb_DCIDBProgramNode_V_S_GI)
        w_tb_DCIDBProgramNode_V_S_GI.Clear()

        v_group_GI.Clear()
        '''''--------------------Ricostruisce i gruppi v_group_GI
        Dim tmp_tb7 As IEnumerable(Of Preferiti)

        ' Selects bouquet headers only (id -1, no channel name), ordered by IDBouquet. Headers
        ' with IDBouquet 0, 1 and 2 become keys 1, 2 and 3, so group numbers in the written
        ' group.xml are consecutive.
        tmp_tb7 = (From tb1 In w_tabella3
                       Where tb1.id = -1 And tb1.NomeCanale = ""
                       Order By tb1.IDBouquet Distinct)

        w_group_index = 1
        For Each x In tmp_tb7

            If x.id = -1 And x.NomeCanale = "" Then
                v_group_GI.Add(w_group_index, x.BouquetName)
                w_group_index += 1
            End If
        Next
        '-----------------Ricostruisce i gruppi v_group_GI


        ''________-----------Gestione Gruppo User Default
        Dim t1 = From tab As Preferiti In w_tabella3
                Group tab.id, tab.IDPreferiti, tab.IDBouquet, tab.BouquetName By tab.id Into subgroup = Group
                Select subgroup.FirstOrDefault



        w_group_index = 0
        For Each y In t1

            If y.id <> -1 Then

                w_id = y.id
                indice = w_tb_DCIDBProgramNode_V_S.FindIndex(AddressOf Select_DCIDBProgramNode_index)
                ' The group number is looked up by bouquet name with FindIndex on v_group_GI, and
                ' favor 1 marks the node as belonging to a group.
                w_tb_DCIDBProgramNode_V_S(indice).UserDefGroupID = FindIndex(v_group_GI, y.BouquetName)

                w_tb_DCIDBProgramNode_V_S(indice).favor = 1

            End If
        Next

        ' Second pass. w_pos is the anchor where the last placed member of the current bouquet
        ' sits, and indice_prec holds that bouquet's IDBouquet. When a new bouquet starts, its
        ' first member becomes the anchor.
        indice_prec = -1
        w_pos = -1
        For Each y In t1

            If y.id <> -1 Then
                w_id = y.id
                w_group_index = FindIndex(v_group_GI, y.BouquetName)

                indice = w_tb_DCIDBProgramNode_V_S.FindIndex(AddressOf Select_DCIDBProgramNode_index)
                If y.IDBouquet <> indice_prec Then
                    w_pos = indice
                    indice_prec = y.IDBouquet
                    w_tb_DCIDBProgramNode_V_S(indice).UserDefGroupID = w_group_index


                Else

                    ' A later member found before the anchor is moved just after it. With the
                    ' anchor at 10 and a member at 4: it is inserted at 11, index 4 is removed so
                    ' the moved node slides to 10, and w_pos drops back to 10. A member found
                    ' after the anchor stays where it is and becomes the new anchor.
                    If indice < w_pos Then
                        w_pos = w_pos + 1
                        w_tb_DCIDBProgramNode_V_S(indice).UserDefGroupID = w_group_index
                        If w_pos > w_tb_DCIDBProgramNode_V_S.Count Then
                            w_tb_DCIDBProgramNode_V_S.Add(w_tb_DCIDBProgramNode_V_S(indice))
                        Else
                            w_tb_DCIDBProgramNode_V_S.Insert(w_pos, w_tb_DCIDBProgramNode_V_S(indice))
                        End If
                        w_tb_DCIDBProgramNode_V_S.RemoveAt(indice)
                        w_pos = w_pos - 1
                    Else
                        w_tb_DCIDBProgramNode_V_S(indice).UserDefGroupID = w_group_index
                        w_pos = indice
                    End If

                End If

            End If
        Next
        ''________-----------Gestione Gruppo User Default
        Return True

    End Function
#End Region
    ''' <summary>
    ''' Reads poslung bits, starting at 0-based bit posstart, from a "0"/"1" string. Fields of 8
    ''' bits or fewer are read as they stand. Wider fields are taken in 8-bit chunks and reassembled
    ''' last chunk first, which undoes little-endian byte order: "00110100"+"00010010" gives 0x1234
    ''' = 4660. Fields over 32 bits return 0. A 32-bit field with its top bit set comes out
    ''' negative, since Convert.ToInt32 with base 2 reads two's complement.
    ''' </summary>
    Function todecimal(ByVal buff As String, ByVal posstart As Integer, ByVal poslung As Integer) As Integer
        Dim tmp As String
        Dim appvalue As Integer = 0
        If poslung < 9 Then
            Return (Convert.ToInt32(Mid(buff, posstart + 1, poslung), 2))
        Else
            If poslung < 17 Then
                tmp = Mid(buff, posstart + 1, 8)
                Dim tmp1 As String = Mid(buff, posstart + 9, 8)
                Return (Convert.ToInt32(tmp1 & tmp, 2))
            Else
                If poslung < 25 Then
                    tmp = Mid(buff, posstart + 1, 8)
                    Dim tmp2 As String = Mid(buff, posstart + 9, 8)
                    Dim tmp1 As String = Mid(buff, posstart + 17, 8)
                    ' When poslung is not a multiple of 8, the last chunk is shorter, for example
                    ' 7 bits for a 23-bit field. It becomes the most significant part.
                    Return (Convert.ToInt32(tmp1 & tmp2 & tmp, 2))
                Else
                    If poslung < 33 Then
                        tmp = Mid(buff, posstart + 1, 8)
                        Dim tmp2 As String = Mid(buff, posstart + 9, 8)
                        Dim tmp1 As String = Mid(buff, posstart + 17, 8)
                        Dim tmp3 As String = Mid(buff, posstart + 25, 8)
                        Return (Convert.ToInt32(tmp3 & tmp1 & tmp2 & tmp, 2))
                    End If
                End If
            End If
        End If
        Return appvalue
    End Function
    ''' <summary>
    ''' Turns each byte into eight binary digits, most significant bit first, and joins them in
    ''' array order: {5, 255} gives "0000010111111111". An empty array gives "".
    ''' </summary>
    Function ArrayByte2String(ByVal buffer() As Byte) As String
        Dim tmp As String = ""
        Dim b_byte As Byte
        For Each b_byte In buffer
            tmp = tmp & Right("00000000" & Convert.ToString(b_byte, 2), 8)
        Next
        Return tmp
    End Function
    ''' <summary>
    ''' Inverse of todecimal. It writes valore as numbit binary digits, left-padded with zeros and
    ''' keeping only the low numbit bits if longer. For fields of 9 to 32 bits it then moves the
    ''' least significant byte first, so 4660 with 16 bits gives "00110100"+"00010010". Zero and
    ''' fields of 8 bits or fewer are returned unreordered.
    ''' </summary>
    Function toBinary(ByVal valore As Long, ByVal numbit As Integer) As String
        Dim appostring As String = New String("0"c, numbit)
        Dim appvalue As Integer = 1
        Dim tmpstring As String = Right(appostring & Convert.ToString(valore, 2), numbit)
        If numbit < 9 Or valore = 0 Then
            Return tmpstring
        Else
            If numbit < 17 Then
                ' offset is the length of the leading partial chunk. For 16 bits it is 8 - (16 Mod
                ' 16) = 8. For 20 bits (in the 24-bit branch) it is 8 - (24 Mod 20) = 4: the top
                ' nibble goes last, after two full bytes, which is where todecimal expects it.
                Dim offset As Integer = 8 - (16 Mod numbit)
                Dim tmp As String = Mid(tmpstring, appvalue, offset)
                Dim tmp2 As String = Mid(tmpstring, appvalue + offset, 8)
                Return tmp2 & tmp
            Else
                If numbit < 25 Then
                    Dim offset As Integer = 8 - (24 Mod numbit)
                    Dim tmp As String = Mid(tmpstring, appvalue, offset)
                    Dim tmp2 As String = Mid(tmpstring, appvalue + offset, 8)
                    Dim tmp1 As String = Mid(tmpstring, appvalue + offset + 8, 8)
                    Return tmp1 & tmp2 & tmp
                Else
                    If numbit < 33 Then
                        ' For 32 bits the offset is 8 and the four bytes come out in reverse
                        ' order. For 31 bits it is 7, so the top 7 bits form the final short
                        ' chunk.
                        Dim offset As Integer = 8 - (32 Mod numbit)
                        Dim tmp As String = Mid(tmpstring, appvalue, offset)
                        Dim tmp2 As String = Mid(tmpstring, appvalue + offset, 8)
                        Dim tmp1 As String = Mid(tmpstring, appvalue + offset + 8, 8)
                        Dim tmp3 As String = Mid(tmpstring, appvalue + offset + 16, 8)
                        Return tmp3 & tmp1 & tmp2 & tmp
                    End If
                End If
            End If
        End If
        Return tmpstring
    End Function
    ''' <summary>
    ''' Packs each 8-character group of binary digits into a byte, in order, producing numbyte
    ''' bytes. The string must hold at least numbyte × 8 digits; the toBinary sequences in
    ''' Write_Program add up to exactly 32, 64 or 128.
    ''' </summary>
    Function String2ArrayByte(ByVal strbinary As String, ByVal numbyte As Integer) As Byte()
        Dim byteString(numbyte - 1) As Byte
        For i As Integer = 0 To numbyte - 1
            byteString(i) = Convert.ToInt32(Mid(strbinary, i * 8 + 1, 8), 2)
        Next
        Return byteString
    End Function
    ''' <summary>
    ''' Converts a satellite position between three forms named by tipocon: signed tenths ("E2"),
    ''' unsigned tenths 0..3599 ("SateInfo") and degrees ("DCIDB"). -50 gives 3550 with
    ''' "E2-&gt;SateInfo", and 3550 gives -50 with "SateInfo-&gt;E2". The result is a Long, so
    ''' degrees lose their fraction: 192 with "E2-&gt;DCIDB" gives 19. An unrecognized tipocon
    ''' returns 0.
    ''' </summary>
    Function ConversionSatGI(ByVal pos As Long, ByVal tipocon As String) As Long
        If tipocon = "E2->SateInfo" Then Return IIf(pos < 0, pos + 3600, pos)
        If tipocon = "SateInfo->E2" Then Return IIf(pos > 1800, pos - 3600, pos)
        ' A negative position is made unsigned before scaling, so -50 gives 355 degrees, whereas
        ' "SateInfo->DCIDB" turns 3550 into -5.
        If tipocon = "E2->DCIDB" Then Return IIf(pos < 0, (pos + 3600) / 10, pos / 10)
        If tipocon = "SateInfo->DCIDB" Then Return IIf(pos > 1800, (pos - 3600) / 10, pos / 10)
        Return 0
    End Function


End Module
