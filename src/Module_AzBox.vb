Module Module_AzBox

#Region "Lettura Satellite/Trasponder/Channel Az Box"

    ''' <summary>
    ''' Replaces the satellite network data with the contents of DVBS.dat in stDir, keeping file
    ''' order so that WriteDVBS can lay the lists out again the same way. The file is opened before
    ''' anything is cleared, so a missing file throws and leaves the previous lists intact.
    ''' </summary>
    Public Sub ReadDVBS(ByVal stDir As String)

        ' Layout of DVBS.dat: a 128-byte header (6 count bytes and 122 more bytes), then
        ' dvbs_number networks of 123 bytes. Each network is followed by mp_num multiplex records
        ' of 36 bytes and one extra byte. For example, one network with 10 multiplexes makes 128 +
        ' 123 + 360 + 1 = 612 bytes.
        Dim fStream As IO.BinaryReader = New IO.BinaryReader(IO.File.Open(stDir & "\DVBS.dat", IO.FileMode.Open))
        ' Clearing here is what puts this file's header at index 0 and its networks first in the
        ' list. WriteDVBS reads Item(0) and WriteDVBTa reads Item(1), so this method must run
        ' before ReadDVBTa, which only appends.
        Call w_tb_all_networks_st.Clear() ' prima tabella del file binario
        Call w_tb_network_st.Clear() ' seconda  tabella del file binario
        Call w_tb_multiplex_st.Clear() ' terza tabella del file binario

        Dim w_all_networks_st As All_networks_st = New All_networks_st()
        ' Each of the six counts is a single byte, so no count above 255 can be stored. Only
        ' dvbs_number decides how many network records follow.
        w_all_networks_st.dvbs_number = fStream.ReadByte
        w_all_networks_st.dvbc_number = fStream.ReadByte
        w_all_networks_st.dvbt_number = fStream.ReadByte
        w_all_networks_st.isdbt_number = fStream.ReadByte
        w_all_networks_st.atsc_number = fStream.ReadByte
        w_all_networks_st.number = fStream.ReadByte
        w_all_networks_st.Sconosciuto = fStream.ReadBytes(122)

        Call w_tb_all_networks_st.Add(w_all_networks_st)

        ' num_sat is a module global that ReadDVBTa and ReadANTENNA_LIST also overwrite, so after
        ' a full read it holds the value from whichever of them ran last.
        num_sat = w_all_networks_st.dvbs_number

        Dim appByte(), appByte1() As Byte
        Dim intCont, intCont1 As Int32
        Dim w_network_st As Network_st
        Dim w_multiplex_st As Multiplex_st
        Dim w_byte As Byte

        ' The empty Catch ends the read quietly on a short or malformed file. Networks completed
        ' before the error stay in the list. A network that fails midway is never added, but the
        ' multiplexes read for it before the error are already in w_tb_multiplex_st.
        Try
            For intCont = 0 To w_all_networks_st.dvbs_number - 1
                w_network_st = New Network_st()
                ' The eight bytes before the id are discarded, and WriteDVBS writes eight zero
                ' bytes in their place. The whole network record is 8+1+65+2+2+28+1+1+4+4+4+3 =
                ' 123 bytes.
                appByte = fStream.ReadBytes(8)
                w_network_st.id_network_st = fStream.ReadByte

                ' net_index starts as a copy of the file id. Later code matches multiplexes to
                ' networks through it and treats the value 242 apart: WriteDVBS and the w_tabella1
                ' build skip those networks, and only WriteDVBTa writes them.
                w_network_st.net_index = w_network_st.id_network_st
                appByte1 = fStream.ReadBytes(65)
                ' The name is a fixed 65-byte UTF-8 field. NUL bytes are removed and spaces
                ' trimmed, so a 6-character name followed by 59 NULs comes back as just those 6
                ' characters.
                w_network_st.Name = Trim(Replace(System.Text.Encoding.UTF8.GetString(appByte1), vbNullChar, ""))
                w_network_st.unused = fStream.ReadInt16
                ' mp_num is read as Int16 and drives the inner loop below. A value of 0 or a
                ' negative value reads no multiplexes, and the network then takes only its 123
                ' bytes plus the one trailing byte.
                w_network_st.mp_num = fStream.ReadInt16
                ' The 28 reserved bytes are kept so that WriteDVBS can write them back unchanged.
                w_network_st.Reserved0 = fStream.ReadBytes(28)
                w_network_st.band = fStream.ReadByte
                w_network_st.Reserved00 = fStream.ReadBytes(1)
                w_network_st.Orbital_pos1 = fStream.ReadInt32
                ' The four bytes between the two orbital positions are skipped, and WriteDVBS
                ' writes zeros there.
                appByte = fStream.ReadBytes(4)
                w_network_st.Orbital_pos2 = fStream.ReadInt32
                w_network_st.Reserved1 = fStream.ReadBytes(3)

                ' Each iteration consumes exactly 36 bytes
                ' (2+1+2+2+1+1+4+2+2+4+4+1+1+1+1+4+1+1+1). Reading any field at a different width
                ' would shift every later record in the file.
                For intCont1 = 0 To w_network_st.mp_num - 1
                    w_multiplex_st = New Multiplex_st()
                    w_multiplex_st.dvb_t_channel_number = fStream.ReadUInt16
                    w_multiplex_st.dvb_t_band_width = fStream.ReadByte
                    w_multiplex_st.atsc_channel_number = fStream.ReadUInt16
                    w_multiplex_st.atsc_demod_type = fStream.ReadUInt16
                    w_multiplex_st.sdbt_channel = fStream.ReadByte
                    ' This single byte is discarded and later written back as zero. The multiplex
                    ' is linked to its network through id_network_st, which is copied from the
                    ' parent record rather than read from the file.
                    w_byte = fStream.ReadByte
                    w_multiplex_st.id_network_st = w_network_st.id_network_st
                    w_multiplex_st.frequency = fStream.ReadUInt32
                    w_multiplex_st.original_network_id = fStream.ReadUInt16
                    w_multiplex_st.transport_stream_id = fStream.ReadUInt16
                    w_multiplex_st.type = fStream.ReadUInt32
                    w_multiplex_st.dvb_s_symbol_rate = fStream.ReadUInt32
                    w_multiplex_st.dvb_s_fec_inner = fStream.ReadSByte
                    w_multiplex_st.dvb_s_polarisation = fStream.ReadByte
                    w_multiplex_st.dvb_s_we_flag = fStream.ReadByte
                    w_multiplex_st.dvb_s_pilot = fStream.ReadSByte
                    w_multiplex_st.dvb_s_orbital_pos = fStream.ReadInt32
                    w_multiplex_st.dvb_s_roll_off = fStream.ReadByte
                    w_multiplex_st.dvb_s_modulation_system = fStream.ReadByte
                    w_multiplex_st.dvb_s_modulation_type = fStream.ReadByte
                    Call w_tb_multiplex_st.Add(w_multiplex_st)
                Next
                ' One trailing byte closes each network's multiplex block.
                appByte = fStream.ReadBytes(1)


                ' Orbital_pos1 is a signed value in tenths of a degree. It is split into a
                ' magnitude, Gradi, and a side flag, pos, which WriteDVBS recombines. For example,
                ' -50 gives Gradi 5 and pos 1, and 130 gives Gradi 13 and pos 0; writing turns
                ' these back into -50 and 130.
                If w_network_st.Orbital_pos1 < 0 Then
                    w_network_st.Gradi = w_network_st.Orbital_pos1 / -10
                    w_network_st.pos = 1
                Else
                    w_network_st.Gradi = w_network_st.Orbital_pos1 / 10
                    w_network_st.pos = 0
                End If

                ' The network is added only after its multiplexes have been read, so a network
                ' that fails partway never reaches the list.
                Call w_tb_network_st.Add(w_network_st)
            Next
        Catch
        End Try
        ' Because the empty Catch absorbs read errors, this close runs whether or not the file was
        ' complete.
        fStream.Close()

    End Sub

    ''' <summary>
    ''' Same record layout as DVBS.dat. Unlike ReadDVBS it clears nothing: it appends to
    ''' w_tb_all_networks_st, w_tb_network_st and w_tb_multiplex_st. It must therefore run after
    ''' ReadDVBS or Carica_tab_satellite. Its header lands at index 1, which WriteDVBTa relies on.
    ''' </summary>
    Public Sub ReadDVBTa(ByVal stDir As String)
        ' A missing DVBTa.dat throws here, before anything is appended. Conversione_AZ passes the
        ' program's own folder, so in that path the file shipped there supplies these networks.
        Dim fStream As IO.BinaryReader = New IO.BinaryReader(IO.File.Open(stDir & "\DVBTa.dat", IO.FileMode.Open))

        Dim w_all_networks_st As All_networks_st = New All_networks_st()
        w_all_networks_st.dvbs_number = fStream.ReadByte
        w_all_networks_st.dvbc_number = fStream.ReadByte
        w_all_networks_st.dvbt_number = fStream.ReadByte
        w_all_networks_st.isdbt_number = fStream.ReadByte
        w_all_networks_st.atsc_number = fStream.ReadByte
        w_all_networks_st.number = fStream.ReadByte
        w_all_networks_st.Sconosciuto = fStream.ReadBytes(122)

        ' This append becomes the second header, at index 1, only when ReadDVBS or
        ' Carica_tab_satellite ran just before. WriteDVBTa returns early when the list holds a
        ' single header.
        Call w_tb_all_networks_st.Add(w_all_networks_st)

        ' This overwrites the num_sat value set by ReadDVBS with this file's own network count.
        num_sat = w_all_networks_st.dvbs_number

        Dim appByte(), appByte1() As Byte
        Dim intCont, intCont1 As Int32
        Dim w_network_st As Network_st
        Dim w_multiplex_st As Multiplex_st
        Dim w_byte As Byte

        Try
            ' The loop count comes from dvbs_number in this file's own header, which is read the
            ' same way as in DVBS.dat.
            For intCont = 0 To w_all_networks_st.dvbs_number - 1
                w_network_st = New Network_st()
                appByte = fStream.ReadBytes(8)
                w_network_st.id_network_st = fStream.ReadByte
                ' net_index copies the id exactly as in ReadDVBS. Networks read here with id 242
                ' are the ones WriteDVBTa writes back.
                w_network_st.net_index = w_network_st.id_network_st
                appByte1 = fStream.ReadBytes(65)
                w_network_st.Name = Trim(Replace(System.Text.Encoding.UTF8.GetString(appByte1), vbNullChar, ""))
                w_network_st.unused = fStream.ReadInt16
                w_network_st.mp_num = fStream.ReadInt16
                ' These 30 bytes span what ReadDVBS splits into Reserved0, band and Reserved00, so
                ' band is not separated out and the record still totals 123 bytes. WriteDVBTa
                ' writes the 30 bytes back exactly as read.
                w_network_st.Reserved0 = fStream.ReadBytes(30)
                'se impostazaizone provente da azbox  vanno letti solo 30 bytes se stiamo rileggendo qualcosa che
                'abbiamo precedentemente salvato servono 32 bytes atteniamoci alle istruzioni e leggiamo 30. 
                w_network_st.Orbital_pos1 = fStream.ReadInt32
                appByte = fStream.ReadBytes(4)
                w_network_st.Orbital_pos2 = fStream.ReadInt32

                w_network_st.Reserved1 = fStream.ReadBytes(3)

                For intCont1 = 0 To w_network_st.mp_num - 1
                    w_multiplex_st = New Multiplex_st()
                    w_multiplex_st.dvb_t_channel_number = fStream.ReadUInt16
                    w_multiplex_st.dvb_t_band_width = fStream.ReadByte
                    w_multiplex_st.atsc_channel_number = fStream.ReadUInt16
                    w_multiplex_st.atsc_demod_type = fStream.ReadUInt16
                    w_multiplex_st.sdbt_channel = fStream.ReadByte
                    w_byte = fStream.ReadByte
                    ' The multiplex is linked through the parent's net_index, narrowed to a byte.
                    ' That value came from a single file byte, so it always fits.
                    w_multiplex_st.id_network_st = CByte(w_network_st.net_index)
                    w_multiplex_st.frequency = fStream.ReadUInt32
                    w_multiplex_st.original_network_id = fStream.ReadUInt16
                    w_multiplex_st.transport_stream_id = fStream.ReadUInt16
                    w_multiplex_st.type = fStream.ReadUInt32
                    w_multiplex_st.dvb_s_symbol_rate = fStream.ReadUInt32
                    ' The 4-byte symbol-rate field is also split for WriteDVBTa: canale keeps the
                    ' low 16 bits, and mhz holds the whole field divided by 65535. For a field of
                    ' &H00080015, canale is &H15 (21) and the division gives about 8.
                    w_multiplex_st.canale = w_multiplex_st.dvb_s_symbol_rate And &HFFFFUI
                    w_multiplex_st.mhz = w_multiplex_st.dvb_s_symbol_rate / &HFFFF
                    w_multiplex_st.dvb_s_fec_inner = fStream.ReadSByte
                    w_multiplex_st.dvb_s_polarisation = fStream.ReadByte
                    w_multiplex_st.dvb_s_we_flag = fStream.ReadByte
                    w_multiplex_st.dvb_s_pilot = fStream.ReadSByte
                    w_multiplex_st.dvb_s_orbital_pos = fStream.ReadInt32

                    w_multiplex_st.dvb_s_roll_off = fStream.ReadByte
                    w_multiplex_st.dvb_s_modulation_system = fStream.ReadByte
                    w_multiplex_st.dvb_s_modulation_type = fStream.ReadByte
                    Call w_tb_multiplex_st.Add(w_multiplex_st)

                Next
                ' This is the same one-byte trailer that ends each network block in DVBS.dat.
                appByte = fStream.ReadBytes(1)

                ' This is the same sign split as in ReadDVBS, so WriteDVBTa can rebuild
                ' Orbital_pos1 from Gradi and pos.
                If w_network_st.Orbital_pos1 < 0 Then
                    w_network_st.Gradi = w_network_st.Orbital_pos1 / -10
                    w_network_st.pos = 1
                Else
                    w_network_st.Gradi = w_network_st.Orbital_pos1 / 10
                    w_network_st.pos = 0
                End If

                Call w_tb_network_st.Add(w_network_st)
            Next
        Catch
        End Try
        ' As in ReadDVBS, the empty Catch means this close is reached even after a read error.
        fStream.Close()


    End Sub

    ''' <summary>
    ''' antenna_list.dat starts with a 36-byte header (2+2+2+22+2+6). NumSAT antenna records of 32
    ''' bytes follow.
    ''' </summary>
    Public Sub ReadANTENNA_LIST(ByVal stDir As String)
        ' The file is opened before the Try, so a missing file throws without touching the lists.
        ' Once the file is open, Finally closes it even when a read fails, and the failure still
        ' propagates to the caller.
        Dim fStream As IO.BinaryReader = New IO.BinaryReader(IO.File.Open(stDir & "\antenna_list.dat", IO.FileMode.Open))
        Try
        ' Both antenna lists are replaced, so the header always sits at index 0, where
        ' WriteANTENNA_LIST reads it.
        Call w_tb_antenna_list_st.Clear()
        Call w_tb_antenna_st.Clear()

        Dim w_antenna_list_st As Antenna_list_st = New Antenna_list_st()

        w_antenna_list_st.longitude = fStream.ReadInt16
        w_antenna_list_st.latitude = fStream.ReadInt16
        w_antenna_list_st.number = fStream.ReadUInt16
        w_antenna_list_st.sconosciuto1 = fStream.ReadBytes(22)
        w_antenna_list_st.NumSAT = fStream.ReadUInt16
        w_antenna_list_st.sconosciuto2 = fStream.ReadBytes(6)

        Call w_tb_antenna_list_st.Add(w_antenna_list_st)

        ' NumSAT decides how many records are read, and num_sat is overwritten with it. A file
        ' shorter than NumSAT records throws an end-of-stream error that Finally lets through.
        num_sat = w_antenna_list_st.NumSAT

        Dim intCont As Integer
        Dim w_antenna_st As Antenna_st

        For intCont = 0 To num_sat - 1
            w_antenna_st = New Antenna_st
            ' Each record consumes 2+2+4+2+2+4+1+1+1+1+2+2+4+1+1+2 = 32 bytes. This is the same
            ' stride WriteANTENNA_LIST uses for its zero padding.
            w_antenna_st.net_index = fStream.ReadInt16
            w_antenna_st.nit_search = fStream.ReadInt16
            w_antenna_st.tsel = fStream.ReadUInt32
            w_antenna_st.lnb_type = fStream.ReadUInt16
            w_antenna_st.lnb_reserved = fStream.ReadUInt16
            w_antenna_st.lnb_frequency = fStream.ReadUInt32
            w_antenna_st.lnb_power = fStream.ReadByte
            w_antenna_st.lnb_22khz = fStream.ReadByte
            w_antenna_st.lnb_12V = fStream.ReadByte
            w_antenna_st.lnb_diseqc_10 = fStream.ReadByte
            w_antenna_st.lnb_diseqc_motor_mode = fStream.ReadInt16
            w_antenna_st.lnb_diseqc_12 = fStream.ReadInt16
            w_antenna_st.lnb_ub_freq = fStream.ReadUInt32
            w_antenna_st.lnb_ub_id = fStream.ReadByte
            w_antenna_st.lnb_flag = fStream.ReadSByte
            w_antenna_st.lnb_sconosciuto = fStream.ReadBytes(2)

            ' The packed DiSEqC bytes are unpacked into the *_app fields and lnb_motor, which
            ' WriteANTENNA_LIST packs again. With a zero upper nibble in the motor mode, the
            ' values pass through unchanged. Otherwise, motor mode &H23 with lnb_diseqc_10 &H14
            ' gives lnb_diseqc_app 32, lnb_motor 3, lnb_comm_app 2, lnb_switch1_app 1 and
            ' lnb_switch2_app 4, and writing gives back &H14 and &H23.
            If (w_antenna_st.lnb_diseqc_motor_mode And &HF0) = 0 Then
                w_antenna_st.lnb_diseqc_app = w_antenna_st.lnb_diseqc_10
                w_antenna_st.lnb_motor = w_antenna_st.lnb_diseqc_motor_mode
                w_antenna_st.lnb_comm_app = 0
                w_antenna_st.lnb_switch1_app = 0
                w_antenna_st.lnb_switch2_app = 0
            Else
                w_antenna_st.lnb_diseqc_app = 32
                w_antenna_st.lnb_motor = w_antenna_st.lnb_diseqc_motor_mode And &HF
                w_antenna_st.lnb_comm_app = (w_antenna_st.lnb_diseqc_motor_mode And &HF0) / 16
                w_antenna_st.lnb_switch1_app = (w_antenna_st.lnb_diseqc_10 And &HF0) / 16
                w_antenna_st.lnb_switch2_app = (w_antenna_st.lnb_diseqc_10 And &HF)
            End If
            Call w_tb_antenna_st.Add(w_antenna_st)
        Next
        Finally
            fStream.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads all_channel.dat and then rebuilds w_tabella1, w_tabella2 and w_tabella3 from it.
    ''' w_tb_network_st and w_tb_multiplex_st must already be loaded by ReadDVBS/ReadDVBTa, because
    ''' the satellite table and the multiplex lookups read them. Every fixed-size table is read slot
    ''' by slot to its full capacity so the stream stays aligned, and only then cut to the stored
    ''' count.
    ''' </summary>
    Public Sub ReadALL_CHANNEL(ByVal stDir As String)
        ' The open happens before the Try, so a missing file throws before any list is cleared.
        ' The Try only guarantees the close: a parse error propagates after it, and the three
        ' shared tables built below are then left as they were.
        Dim fStream As IO.BinaryReader = New IO.BinaryReader(IO.File.Open(stDir & "\all_channel.dat", IO.FileMode.Open))
        Try
        ' Every list that all_channel.dat feeds is emptied here, so the tables below hold only
        ' this file's data.
        Call w_tb_provider_info.Clear()
        Call w_tb_genre_info.Clear()
        Call w_tb_country_info.Clear()
        Call w_tb_favorite_group_info.Clear()
        Call w_tb_original_vch.Clear()
        Call w_tb_tv_vch.Clear()
        Call w_tb_radio_vch.Clear()
        Call w_tb_favorite_vch.Clear()
        Call w_tb_user_vch.Clear()
        Call w_tb_promo_vch.Clear()
        Call w_tb_network_ch_st.Clear()
        Call w_tb_tp_ch_st.Clear()
        Call w_tb_channel_st.Clear()
        Call w_tb_private_data_st.Clear()
        Call w_tb_name_st.Clear()
        Call w_tb_channel_list_st.Clear()

        Dim w_channel_list_st As Channel_list_st = New Channel_list_st()
        ' The header fields take 11 bytes. The byte after them is read into appByte0 and
        ' discarded, and WriteALL_CHANNEL writes a zero in that place.
        w_channel_list_st.version = fStream.ReadInt16
        w_channel_list_st.selected_tuner = fStream.ReadSByte
        w_channel_list_st.reserved = fStream.ReadSByte
        w_channel_list_st.bouquet_id = fStream.ReadUInt16
        w_channel_list_st.use_group_list = fStream.ReadSByte
        w_channel_list_st.service_type = fStream.ReadByte
        w_channel_list_st.net_index = fStream.ReadByte
        w_channel_list_st.sub_group_id = fStream.ReadInt16
        Dim appByte0 As Byte = fStream.ReadByte
        Dim appByte() As Byte

        Dim intCont As Int32
        Dim w_provider_info As Provider_info

        ' All 2000 provider slots of 104 bytes (1+1+2+2+98) are read so the stream stays aligned.
        ' A slot is kept unless its id is 0 and its name_len is 0 or less. So id 0 with name_len 5
        ' is kept, and so is id 7 with name_len 0.
        For intCont = 0 To 1999
            w_provider_info = New Provider_info()
            w_provider_info.Sconosciuto = fStream.ReadBytes(1)
            w_provider_info.type = fStream.ReadByte
            w_provider_info.id = fStream.ReadInt16
            w_provider_info.name_len = fStream.ReadInt16
            w_provider_info.name = Trim(Replace(System.Text.Encoding.UTF8.GetString(fStream.ReadBytes(98)), vbNullChar, ""))
            If Not (w_provider_info.id = 0 And w_provider_info.name_len <= 0) Then
                ' The name is cut to its stored length: "ABCDEFG" with name_len 3 becomes "ABC". A
                ' name_len longer than the decoded text keeps the whole text.
                w_provider_info.name = Left(w_provider_info.name, w_provider_info.name_len)
                Call w_tb_provider_info.Add(w_provider_info)
            End If
        Next
        ' The stored count follows the 2000 slots and is copied to the global provider_number. The
        ' list itself holds however many slots passed the keep test.
        w_channel_list_st.provider_number = fStream.ReadInt16
        provider_number = w_channel_list_st.provider_number
        ' Genres use the same 104-byte slot and keep test, but their names are kept as decoded and
        ' are not cut to name_len.
        For intCont = 0 To 299
            'dimesione record 2signed + 1 signed + 2signed = 6 bytes + carattere di fine = 99 bytes + il primo letto in origine 1 byte = 104
            Dim w_genre_info As Genre_info = New Genre_info()
            w_genre_info.Sconosciuto = fStream.ReadBytes(1)
            w_genre_info.type = fStream.ReadSByte
            w_genre_info.id = fStream.ReadInt16
            w_genre_info.name_len = fStream.ReadInt16
            w_genre_info.name = Trim(Replace(System.Text.Encoding.UTF8.GetString(fStream.ReadBytes(98)), vbNullChar, ""))

            If Not (w_genre_info.id = 0 And w_genre_info.name_len <= 0) Then
                Call w_tb_genre_info.Add(w_genre_info)
            End If
        Next
        w_channel_list_st.genre_number = fStream.ReadInt16
        genre_number = w_channel_list_st.genre_number


        ' Countries follow the provider pattern exactly, including cutting each name to name_len.
        For intCont = 0 To 299
            Dim w_country_info As Country_info = New Country_info()
            w_country_info.Sconosciuto = fStream.ReadBytes(1)
            w_country_info.type = fStream.ReadSByte
            w_country_info.id = fStream.ReadInt16
            w_country_info.name_len = fStream.ReadInt16
            w_country_info.name = Trim(Replace(System.Text.Encoding.UTF8.GetString(fStream.ReadBytes(98)), vbNullChar, ""))
            If Not (w_country_info.id = 0 And w_country_info.name_len <= 0) Then
                w_country_info.name = Left(w_country_info.name, w_country_info.name_len)
                Call w_tb_country_info.Add(w_country_info)
            End If


        Next

        w_channel_list_st.country_number = fStream.ReadInt16
        country_number = w_channel_list_st.country_number


        ' Group slots put type before the unknown byte, the reverse of the three tables above. All
        ' 50 slots are kept for now, because the 50 num_fav counts read after the favourite block
        ' are stored by slot index.
        For intCont = 0 To 49
            Dim w_favorite_group_info As Favorite_group_info = New Favorite_group_info()
            w_favorite_group_info.type = fStream.ReadSByte
            w_favorite_group_info.Sconosciuto = fStream.ReadBytes(1)
            w_favorite_group_info.id = fStream.ReadInt16
            w_favorite_group_info.name_len = fStream.ReadInt16
            w_favorite_group_info.name = Trim(Replace(System.Text.Encoding.UTF8.GetString(fStream.ReadBytes(98)), vbNullChar, ""))
            w_favorite_group_info.num_fav = 0
            Call w_tb_favorite_group_info.Add(w_favorite_group_info)
        Next

        w_channel_list_st.favorite_group_number = fStream.ReadInt16
        favorite_group_number = w_channel_list_st.favorite_group_number

        ' vch_type is followed by 8 skipped bytes, which WriteALL_CHANNEL writes as zeros, and
        ' then by ls_original_vch.
        w_channel_list_st.vch_type = fStream.ReadInt16
        appByte = fStream.ReadBytes(8)
        w_channel_list_st.ls_original_vch = fStream.ReadInt16
        Dim w_original_vch As Original_vch
        ' All 15000 slots of 24 bytes are read, and idK1 records each slot's position.
        For intCont = 0 To 14999
            w_original_vch = New Original_vch()
            w_original_vch.idK1 = intCont
            w_original_vch.tuner_id = fStream.ReadSByte
            w_original_vch.reserved = fStream.ReadSByte
            w_original_vch.major_ch_num = fStream.ReadInt16
            w_original_vch.minor_ch_num = fStream.ReadInt16
            w_original_vch.net_index = fStream.ReadByte
            appByte = fStream.ReadBytes(1)
            w_original_vch.frequency = fStream.ReadUInt32
            w_original_vch.polar = fStream.ReadByte
            w_original_vch.sconosciuto2 = fStream.ReadBytes(1)
            w_original_vch.service_id = fStream.ReadUInt16
            w_original_vch.original_network_id = fStream.ReadUInt16
            w_original_vch.transport_id = fStream.ReadUInt16
            w_original_vch.sconosciuto3 = fStream.ReadBytes(4)
            Call w_tb_original_vch.Add(w_original_vch)
        Next
        w_channel_list_st.original_vnumber = fStream.ReadInt16
        original_vnumber = w_channel_list_st.original_vnumber
        ' The count stored after the slots cuts the list. For example, original_vnumber 120 gives
        ' RemoveRange(120, 14880), which keeps slots 0 to 119. A stored count below 0 or above
        ' 15000 makes RemoveRange throw.
        w_tb_original_vch.RemoveRange(original_vnumber, 15000 - original_vnumber)

        ' These 2 bytes are discarded here. WriteALL_CHANNEL writes ls_tv_vch in the same place.
        Dim appByte1() As Byte = fStream.ReadBytes(2)
        Dim w_tv_vch As Tv_vch
        For intCont = 0 To 9999
            w_tv_vch = New Tv_vch
            w_tv_vch.tuner_id = fStream.ReadSByte
            w_tv_vch.reserved = fStream.ReadSByte
            w_tv_vch.major_ch_num = fStream.ReadInt16
            w_tv_vch.minor_ch_num = fStream.ReadInt16
            w_tv_vch.net_index = fStream.ReadByte
            appByte = fStream.ReadBytes(1)
            w_tv_vch.frequency = fStream.ReadUInt32
            w_tv_vch.polar = fStream.ReadByte
            w_tv_vch.sconosciuto2 = fStream.ReadBytes(1)
            w_tv_vch.service_id = fStream.ReadUInt16
            w_tv_vch.original_network_id = fStream.ReadUInt16
            w_tv_vch.transport_id = fStream.ReadUInt16
            w_tv_vch.sconosciuto3 = fStream.ReadBytes(4)
            ' These globals are overwritten on every slot and end up holding the values of slot
            ' 9999. Nothing in this loop reads them.
            w_net_index = w_tv_vch.net_index
            w_service_id = w_tv_vch.service_id
            w_original_network_id = w_tv_vch.original_network_id
            w_tv_vch.idK1 = 0

            Call w_tb_tv_vch.Add(w_tv_vch)

        Next
        w_channel_list_st.tv_vnumber = fStream.ReadInt16
        tv_vnumber = w_channel_list_st.tv_vnumber
        ' The same cut as for the original list, with a capacity of 10000.
        w_tb_tv_vch.RemoveRange(tv_vnumber, 10000 - tv_vnumber)
        ' Discarded here; WriteALL_CHANNEL writes ls_radio_vch in these 2 bytes.
        Dim appByte2() As Byte = fStream.ReadBytes(2)
        Dim w_radio_vch As Radio_vch
        For intCont = 0 To 4999
            w_radio_vch = New Radio_vch
            w_radio_vch.tuner_id = fStream.ReadSByte
            w_radio_vch.reserved = fStream.ReadSByte
            w_radio_vch.major_ch_num = fStream.ReadInt16
            w_radio_vch.minor_ch_num = fStream.ReadInt16
            w_radio_vch.net_index = fStream.ReadByte
            appByte = fStream.ReadBytes(1)
            w_radio_vch.frequency = fStream.ReadUInt32
            w_radio_vch.polar = fStream.ReadByte
            w_radio_vch.sconosciuto2 = fStream.ReadBytes(1)
            w_radio_vch.service_id = fStream.ReadUInt16
            w_radio_vch.original_network_id = fStream.ReadUInt16
            w_radio_vch.transport_id = fStream.ReadUInt16
            w_radio_vch.sconosciuto3 = fStream.ReadBytes(4)
            w_net_index = w_radio_vch.net_index
            w_service_id = w_radio_vch.service_id
            w_original_network_id = w_radio_vch.original_network_id
            w_radio_vch.idK1 = 0

            Call w_tb_radio_vch.Add(w_radio_vch)

        Next
        w_channel_list_st.radio_vnumber = fStream.ReadInt16
        radio_vnumber = w_channel_list_st.radio_vnumber
        ' The radio list is cut to radio_vnumber out of 5000 slots.
        w_tb_radio_vch.RemoveRange(radio_vnumber, 5000 - radio_vnumber)
        ' Discarded here; WriteALL_CHANNEL writes ls_favorite_vch in these 2 bytes.
        Dim appByte4() As Byte = fStream.ReadBytes(2)
        Dim intCont1 As Int32
        Dim w_favorite_vch As Favorite_vch

        ' The favourite block is 50 groups × 200 slots × 24 bytes = 240,000 bytes. id_fav and
        ' id_fav_num come from each slot's position. Only slots with a nonzero frequency are kept,
        ' so each group's favourites stay in slot order.
        For intCont = 0 To 49
            For intCont1 = 0 To 199
                w_favorite_vch = New Favorite_vch()
                w_favorite_vch.id_fav = intCont
                w_favorite_vch.id_fav_num = intCont1
                w_favorite_vch.tuner_id = fStream.ReadSByte
                w_favorite_vch.reserved = fStream.ReadByte
                w_favorite_vch.major_ch_num = fStream.ReadInt16
                w_favorite_vch.minor_ch_num = fStream.ReadInt16
                w_favorite_vch.net_index = fStream.ReadByte
                appByte = fStream.ReadBytes(1)
                w_favorite_vch.frequency = fStream.ReadUInt32
                w_favorite_vch.polar = fStream.ReadByte
                w_favorite_vch.sconosciuto2 = fStream.ReadBytes(1)
                w_favorite_vch.service_id = fStream.ReadUInt16
                w_favorite_vch.original_network_id = fStream.ReadUInt16
                w_favorite_vch.transport_id = fStream.ReadUInt16
                w_favorite_vch.sconosciuto3 = fStream.ReadBytes(4)
                If w_favorite_vch.frequency <> 0 Then
                    Call w_tb_favorite_vch.Add(w_favorite_vch)
                End If
            Next
        Next
        ' One Int16 count per group slot follows the favourites and is stored into the 50 group
        ' records. This is why all 50 records were kept until here.
        For intCont = 0 To 49
            w_tb_favorite_group_info(intCont).num_fav = fStream.ReadInt16
        Next

        ' Only now is the group list cut to the stored count. favorite_group_number 12 removes the
        ' last 38 slots, and a count above 50 or below 0 throws.
        w_tb_favorite_group_info.RemoveRange(favorite_group_number, 50 - favorite_group_number)

        ' Discarded here; WriteALL_CHANNEL writes ls_user_vch in these 2 bytes.
        Dim appByte5() As Byte = fStream.ReadBytes(2)
        Dim w_user_vch As User_vch
        For intCont = 0 To 14999
            w_user_vch = New User_vch
            w_user_vch.tuner_id = fStream.ReadSByte
            w_user_vch.reserved = fStream.ReadSByte
            w_user_vch.major_ch_num = fStream.ReadInt16
            w_user_vch.minor_ch_num = fStream.ReadInt16
            w_user_vch.net_index = fStream.ReadByte
            w_user_vch.sconosciuto = fStream.ReadBytes(1)
            w_user_vch.frequency = fStream.ReadUInt32
            w_user_vch.polar = fStream.ReadByte
            w_user_vch.sconosciuto2 = fStream.ReadBytes(1)
            w_user_vch.service_id = fStream.ReadUInt16
            w_user_vch.original_network_id = fStream.ReadUInt16
            w_user_vch.transport_id = fStream.ReadUInt16
            w_user_vch.sconosciuto3 = fStream.ReadBytes(4)

            Call w_tb_user_vch.Add(w_user_vch)

        Next
        w_channel_list_st.user_vnumber = fStream.ReadInt16
        user_vnumber = w_channel_list_st.user_vnumber
        ' The user list is cut to user_vnumber out of 15000 slots.
        w_tb_user_vch.RemoveRange(user_vnumber, 15000 - user_vnumber)

        Dim w_promo_vch As Promo_vch

        ' Promo slots order their fields differently: 3 unknown bytes come first, there is no pad
        ' byte after net_index, and 2 bytes trail, which still makes 24 bytes. All 10 slots are
        ' kept, because promo_vnumber is stored but never used to cut the list.
        For intCont = 0 To 9
            w_promo_vch = New Promo_vch
            w_promo_vch.sconosciuto = fStream.ReadBytes(3)
            w_promo_vch.tuner_id = fStream.ReadSByte
            w_promo_vch.reserved = fStream.ReadSByte
            w_promo_vch.major_ch_num = fStream.ReadInt16
            w_promo_vch.minor_ch_num = fStream.ReadInt16
            w_promo_vch.net_index = fStream.ReadByte
            w_promo_vch.frequency = fStream.ReadUInt32
            w_promo_vch.polar = fStream.ReadByte
            w_promo_vch.sconosciuto2 = fStream.ReadBytes(1)
            w_promo_vch.service_id = fStream.ReadUInt16
            w_promo_vch.original_network_id = fStream.ReadUInt16
            w_promo_vch.transport_id = fStream.ReadUInt16
            appByte = fStream.ReadBytes(2)
            Call w_tb_promo_vch.Add(w_promo_vch)
        Next
        w_channel_list_st.promo_vnumber = fStream.ReadInt16
        promo_vnumber = w_channel_list_st.promo_vnumber

        w_channel_list_st.network_num = fStream.ReadUInt16
        network_num = w_channel_list_st.network_num

        ' 304 bytes are skipped, and WriteALL_CHANNEL writes zeros there. The variable-length
        ' network records follow.
        appByte = fStream.ReadBytes(304)


        ' The counters start at -1 and are incremented before use, so the first network,
        ' transponder and channel get key 0. Every network and transponder read is added, so idK1
        ' and idK2 equal each row's index in w_tb_network_ch_st and w_tb_tp_ch_st.
        ' WriteALL_CHANNEL uses these keys to gather each level's children.
        Dim idK1 As Int32 = -1
        Dim idK2 As Int64 = -1
        Dim idK3 As Int64 = -1
        For intCont = 0 To w_channel_list_st.network_num - 1
            Dim w_network_ch_st As Network_ch_st = New Network_ch_st()
            ' The network header is 8+1+1+2+64+2+226 = 304 bytes. The first 8 bytes are kept in
            ' index1, although WriteALL_CHANNEL writes zeros there.
            w_network_ch_st.index1 = fStream.ReadBytes(8)
            idK1 += 1
            w_network_ch_st.idK1 = idK1
            w_network_ch_st.net_index = fStream.ReadByte
            appByte = fStream.ReadBytes(1)
            w_network_ch_st.network_id = fStream.ReadUInt16
            w_network_ch_st.name = Trim(Replace(System.Text.Encoding.UTF8.GetString(fStream.ReadBytes(64)), vbNullChar, ""))
            w_network_ch_st.tp_num = fStream.ReadUInt16
            appByte = fStream.ReadBytes(226)
            Dim intCont2 As Integer
            Dim intCont3 As Int32
            Dim w_tp_ch_st As Tp_ch_st
            ' Each transponder record is 8+2+2+4+1+1+2+202+2 = 224 bytes, and the parent's tp_num
            ' says how many follow.
            For intCont2 = 0 To w_network_ch_st.tp_num - 1
                w_tp_ch_st = New Tp_ch_st
                idK2 += 1
                w_tp_ch_st.idK2 = idK2
                w_tp_ch_st.idK1 = w_network_ch_st.idK1
                w_tp_ch_st.index1 = fStream.ReadBytes(8)
                w_tp_ch_st.transport_id = fStream.ReadUInt16
                appByte = fStream.ReadBytes(2)
                w_tp_ch_st.frequency = fStream.ReadUInt32
                w_tp_ch_st.polarisation = fStream.ReadByte
                appByte = fStream.ReadBytes(1)
                w_tp_ch_st.rch_num = fStream.ReadUInt16
                w_tp_ch_st.index2 = fStream.ReadBytes(202)
                w_tp_ch_st.id = fStream.ReadUInt16

                intCont3 = 0
                Dim intCont4 As Int32
                Dim w_channel_st As Channel_st
                Dim w_media_char2() As String
                Dim w_media_Int1(), w_media_Int2(), w_media_Int3() As Int16
                Dim w_media_byte3(), w_media_byte4() As Byte
                Dim w_media_byte5 As Byte()
                ' Each channel record is 200 bytes, counted from the reads below, and the
                ' transponder's rch_num says how many follow it.
                For intCont4 = 0 To w_tp_ch_st.rch_num - 1
                    w_channel_st = New Channel_st()
                    w_channel_st.index1 = fStream.ReadBytes(8)
                    w_channel_st.idK2 = w_tp_ch_st.idK2
                    w_channel_st.idK1 = idK1
                    ' id_tp_ch is the network's key plus one. WriteALL_CHANNEL writes it into the
                    ' last 2 bytes of the record, where index2 was read.
                    w_channel_st.id_tp_ch = idK1 + 1
                    ' The name block holds one entry: a type byte, 97 bytes of UTF-8 and an Int16
                    ' length, 100 bytes in all. The text is cut to the stored length.
                    ReDim w_media_byte5(0)
                    ReDim w_media_char2(0)
                    ReDim w_media_Int3(0)
                    For intCont1 = 0 To 0
                        w_media_byte5(intCont1) = fStream.ReadByte
                        w_media_char2(intCont1) = Trim(Replace(System.Text.Encoding.UTF8.GetString(fStream.ReadBytes(97)), vbNullChar, ""))
                        w_media_Int3(intCont1) = fStream.ReadInt16
                        w_media_char2(intCont1) = Left(w_media_char2(intCont1), w_media_Int3(intCont1))
                    Next
                    w_channel_st.channel_cnt = fStream.ReadInt16
                    w_channel_st.country_id = fStream.ReadInt16
                    w_channel_st.genre_id = fStream.ReadInt16
                    w_channel_st.provider_id = fStream.ReadInt16
                    w_channel_st.net_index = fStream.ReadByte
                    appByte = fStream.ReadBytes(3)
                    ' Frequency is an 8-byte value. It comes after net_index and 3 padding bytes
                    ' that are written back as zeros.
                    w_channel_st.freq = fStream.ReadInt64
                    w_channel_st.type = fStream.ReadUInt16

                    w_channel_st.ts_id = fStream.ReadUInt16
                    w_channel_st.pat_version_number = fStream.ReadInt16
                    w_channel_st.pmt_version_number = fStream.ReadInt16
                    w_channel_st.original_network_id = fStream.ReadUInt16
                    w_channel_st.service_id = fStream.ReadUInt16
                    w_channel_st.polarisation = fStream.ReadByte
                    appByte = fStream.ReadBytes(1)
                    w_channel_st.pmt_pid = fStream.ReadUInt16
                    w_channel_st.pcr_pid = fStream.ReadUInt16
                    w_channel_st.video_tag = fStream.ReadByte
                    appByte = fStream.ReadBytes(1)
                    w_channel_st.video_pid = fStream.ReadUInt16
                    w_channel_st.video_ecm_pid = fStream.ReadUInt16
                    w_channel_st.audio_tag = fStream.ReadByte
                    appByte = fStream.ReadBytes(1)
                    w_channel_st.audio_pid = fStream.ReadUInt16
                    w_channel_st.audio_ecm_pid = fStream.ReadUInt16
                    w_channel_st.audio_lang = fStream.ReadBytes(4)

                    ' The arrays have four elements, but only three entries are read. Each entry
                    ' is 6 bytes (tag, component tag, pid, ecm pid), 18 bytes in all.
                    ReDim w_media_byte3(3)
                    ReDim w_media_byte4(3)
                    ReDim w_media_Int1(3)
                    ReDim w_media_Int2(3)
                    For intCont1 = 0 To 2
                        w_media_byte3(intCont1) = fStream.ReadByte
                        w_media_byte4(intCont1) = fStream.ReadByte
                        w_media_Int1(intCont1) = fStream.ReadInt16
                        w_media_Int2(intCont1) = fStream.ReadInt16
                    Next
                    w_channel_st.pdata_num = fStream.ReadInt16
                    w_channel_st.ecm_pid = fStream.ReadUInt16
                    w_channel_st.flag = fStream.ReadByte
                    w_channel_st.use_num = fStream.ReadByte
                    w_channel_st.text_info_table_type = fStream.ReadByte
                    w_channel_st.text_info_len = fStream.ReadInt16
                    w_channel_st.yn_adult = fStream.ReadSByte
                    w_channel_st.service_corp = fStream.ReadUInt16
                    w_channel_st.c_menu = fStream.ReadUInt16
                    w_channel_st.p_menu = fStream.ReadUInt16
                    w_channel_st.index2 = fStream.ReadBytes(4)
                    ' idK3 counts every channel record in the file, including records that are not
                    ' added, so kept channels can have gaps in their keys.
                    idK3 += 1
                    w_net_index = w_channel_st.net_index
                    w_frq = w_channel_st.freq
                    w_polar = w_channel_st.polarisation
                    w_service_id = w_channel_st.service_id
                    w_original_network_id = w_channel_st.original_network_id
                    w_tid = w_channel_st.ts_id
                    w_channel_st.idK3 = idK3

                    Try
                        If w_channel_st.idK3 <> 99999 Then
                            ' The channel, its one name row and its three private-data rows all
                            ' share idK3. This lets WriteALL_CHANNEL gather them and
                            ' AdeguaTabelle_Az remove them as a unit.
                            Call w_tb_channel_st.Add(w_channel_st)
                            For intCont1 = 0 To 0
                                Dim w_name_st As Name_st = New Name_st()
                                w_name_st.idK3 = w_channel_st.idK3
                                w_name_st.type = w_media_byte5(intCont1)
                                w_name_st.data = w_media_char2(intCont1)
                                w_name_st.len = w_media_Int3(intCont1)
                                Call w_tb_name_st.Add(w_name_st)

                            Next
                            For intCont1 = 0 To 2
                                Dim w_private_data_st As Private_data_st = New Private_data_st()
                                w_private_data_st.idK3 = w_channel_st.idK3
                                w_private_data_st.tag = w_media_byte3(intCont1)
                                w_private_data_st.component_tag = w_media_byte4(intCont1)
                                w_private_data_st.pid = w_media_Int1(intCont1)
                                w_private_data_st.ecm_pid = w_media_Int2(intCont1)
                                Call w_tb_private_data_st.Add(w_private_data_st)

                            Next
                        Else
                            ' intCont3 counts this transponder's channel records that were not
                            ' added, whether through this branch or through the Catch.
                            intCont3 += 1

                        End If
                    Catch
                        intCont3 += 1
                    End Try

                Next
                ' rch_num is reduced by the channels not added, so the count written back matches
                ' the rows WriteALL_CHANNEL will find under this idK2.
                w_tp_ch_st.rch_num = w_tp_ch_st.rch_num - intCont3
                Call w_tb_tp_ch_st.Add(w_tp_ch_st)

            Next
            Call w_tb_network_ch_st.Add(w_network_ch_st)
            Try
            Catch
            End Try
        Next
        Call w_tb_channel_list_st.Add(w_channel_list_st)
        Finally
            fStream.Close()
        End Try

        ' w_tabella1 is rebuilt with one Satelliti row per multiplex of each network other than
        ' 242. ids are numbered from 0 across all networks, and inversion and pilot are fixed at
        ' 2.
        w_tabella1.Clear()

        Dim i As Int32

        i = -1
        Dim w_network_st As Network_st
        Dim w_satelliti As Satelliti
        Dim w_multiplex_st As Multiplex_st


        For Each w_network_st In w_tb_network_st

            If w_network_st.net_index <> 242 Then

                ' w_id_network_st is set here so that the FindAll predicate on the next call
                ' selects this network's multiplexes.
                w_id_network_st = w_network_st.net_index

                For Each w_multiplex_st In w_tb_multiplex_st.FindAll(AddressOf select_tb_multiplex_st_idnetwork)

                    i = i + 1

                    w_satelliti = New Satelliti

                    w_satelliti.id = i
                    w_satelliti.SatName = w_network_st.Name
                    w_satelliti.flags = w_multiplex_st.dvb_s_we_flag
                    w_satelliti.position = w_network_st.Orbital_pos1
                    w_satelliti.frequency = w_multiplex_st.frequency
                    w_satelliti.symbol_rate = w_multiplex_st.dvb_s_symbol_rate
                    w_satelliti.polarization = w_multiplex_st.dvb_s_polarisation

                    w_satelliti.fec_inner = w_multiplex_st.dvb_s_fec_inner
                    w_satelliti.inversion = 2
                    w_satelliti.modulation = w_multiplex_st.dvb_s_modulation_type
                    w_satelliti.system = w_multiplex_st.dvb_s_modulation_system
                    w_satelliti.pilot = 2

                    w_satelliti.rolloff = w_multiplex_st.dvb_s_roll_off
                    w_tabella1.Add(w_satelliti)

                Next

            End If

        Next

        Dim j As Int32
        j = -1

        ' w_tabella2 gets one service per channel, in channel order, and each service's id is the
        ' channel's idK3. AdeguaTabelle_Az later compares that id with w_tb_channel_st.
        w_tabella2.Clear()
        Dim w_Trasponder_Service As Trasponder_Service


        For Each w_channel_st As Channel_st In w_tb_channel_st

            ' The loop ends at the first channel with frequency 0. That channel and every channel
            ' after it get no service row.
            If w_channel_st.freq = 0 Then
                Exit For
            End If

            w_Trasponder_Service = New Trasponder_Service

            ' w_nid, w_net_index and w_frq are set for the multiplex lookup below, and w_pos is
            ' reset to -1 before it. satPos is later taken from w_pos, and a value of 0 there
            ' becomes 8888.
            w_nid = w_channel_st.original_network_id
            w_net_index = w_channel_st.net_index
            w_frq = w_channel_st.freq
            w_pos = -1

            ' The result is -1 when no multiplex matches, and that selects the fallback values
            ' further down.
            id_multiplex = w_tb_multiplex_st.FindIndex(AddressOf select_tb_multiplex_frq_index)


            j = j + 1

            w_Trasponder_Service.id = w_channel_st.idK3

            w_Trasponder_Service.AC3Delay = -1
            w_Trasponder_Service.AC3PID = -1
            w_Trasponder_Service.APID = w_channel_st.audio_pid
            w_net_index = w_channel_st.net_index
            ' The result is used directly as an index when NomeSatellite is filled, so each
            ' channel's net_index must have a matching network record.
            id_net_index = w_tb_network_ch_st.FindIndex(AddressOf Select_tb_network_ch_st_index)
            w_id_genre = w_channel_st.genre_id
            ' A genre id of -1 means none. An id with no matching genre record also gives empty
            ' text.
            If w_id_genre <> -1 Then
                id_genre = w_tb_genre_info.FindIndex(AddressOf Select_tb_genre_id)
                If id_genre = -1 Then
                    w_Trasponder_Service.az_Genere = ""
                Else
                    w_Trasponder_Service.az_Genere = w_tb_genre_info(id_genre).name
                End If
            Else
                w_Trasponder_Service.az_Genere = ""
            End If
            w_id_country = w_channel_st.country_id
            If w_id_country <> -1 Then
                id_country = w_tb_country_info.FindIndex(AddressOf Select_tb_country_id)
                If id_country = -1 Then
                    w_Trasponder_Service.az_Nazione = ""
                Else
                    w_Trasponder_Service.az_Nazione = w_tb_country_info(id_country).name
                End If
            Else
                w_Trasponder_Service.az_Nazione = ""
            End If


            w_Trasponder_Service.satPos = IIf(w_pos = 0, 8888, w_pos)
            w_Trasponder_Service.AudioChannel = -1
            w_Trasponder_Service.bNoPMT = False
            w_Trasponder_Service.bNoSDT = False
            w_Trasponder_Service.Flag = 0
            w_Trasponder_Service.frequency = w_channel_st.freq
            w_Trasponder_Service.Inversion = 2

            ' When a multiplex matched, satPos 8888 gets fixed values: FEC 5, Polarization 5 and
            ' Flag 4, with SymRate 1 when Module_Spark.Banda_DTT returns "7MHZ" for the frequency
            ' and 0 otherwise. Any other position copies FEC, symbol rate, system and pilot from
            ' the multiplex, with Modulation 2 when the modulation system is 1 and -1 otherwise.
            If id_multiplex <> -1 Then
                If w_Trasponder_Service.satPos = 8888 Then
                    w_Trasponder_Service.FEC = 5
                    w_Trasponder_Service.SymRate = IIf(Module_Spark.Banda_DTT(w_Trasponder_Service.frequency) = "7MHZ", 1, 0)
                    w_Trasponder_Service.System = 0
                    w_Trasponder_Service.Modulation = 2
                    w_Trasponder_Service.pilot = -1
                    w_Trasponder_Service.RollOff = 0
                    w_Trasponder_Service.Polarization = 5
                    w_Trasponder_Service.Inversion = 2
                    w_Trasponder_Service.Flag = 4
                Else
                    w_Trasponder_Service.FEC = w_tb_multiplex_st.Item(id_multiplex).dvb_s_fec_inner
                    w_Trasponder_Service.SymRate = w_tb_multiplex_st.Item(id_multiplex).dvb_s_symbol_rate
                    w_Trasponder_Service.System = w_tb_multiplex_st.Item(id_multiplex).dvb_s_modulation_system
                    w_Trasponder_Service.Modulation = IIf(w_tb_multiplex_st.Item(id_multiplex).dvb_s_modulation_system = 1, 2, -1)
                    w_Trasponder_Service.pilot = w_tb_multiplex_st.Item(id_multiplex).dvb_s_pilot
                    w_Trasponder_Service.Polarization = w_channel_st.polarisation

                    w_Trasponder_Service.RollOff = -1
                End If
            Else
                ' With no matching multiplex, SymRate becomes 9999, System -1 and Modulation 0.
                ' Polarization and RollOff are not set in this branch.
                w_Trasponder_Service.FEC = 0
                w_Trasponder_Service.SymRate = 9999
                w_Trasponder_Service.System = -1
                w_Trasponder_Service.Modulation = 0
                w_Trasponder_Service.pilot = -1
            End If

            w_Trasponder_Service.NID = w_channel_st.original_network_id
            w_Trasponder_Service.TPID = -1
            w_Trasponder_Service.TID = w_channel_st.ts_id
            ' The namespace depends on satPos, frequency, NID and TID, so all four must hold their
            ' final values before this call.
            w_Trasponder_Service.NameSpaces = Module_Enigma2.CalculateNamespace(w_Trasponder_Service.satPos, w_Trasponder_Service.frequency, w_Trasponder_Service.NID, w_Trasponder_Service.TID)

            w_idk3 = w_channel_st.idK3
            ' Every channel added by the read loop has exactly one name row under its idK3, so
            ' this lookup finds a row for every channel read from the file.
            id_name = w_tb_name_st.FindIndex(AddressOf select_tb_name_st_idk3)
            w_Trasponder_Service.NomeCanale = w_tb_name_st(id_name).data

            w_id_provider = w_channel_st.provider_id
            ' A provider id of -1 gives an empty provider name. An id with no matching provider
            ' record gives "???????".
            If w_id_provider <> -1 Then
                id_provider = w_tb_provider_info.FindIndex(AddressOf select_tb_provider_id)
                If id_provider = -1 Then
                    w_Trasponder_Service.Provider = "???????"
                Else
                    w_Trasponder_Service.Provider = w_tb_provider_info(id_provider).name
                End If
            Else
                w_Trasponder_Service.Provider = ""
            End If

            w_Trasponder_Service.NomeSatellite = w_tb_network_ch_st(id_net_index).name
            w_Trasponder_Service.PCMDelay = -1
            w_Trasponder_Service.PCRPID = w_channel_st.pcr_pid
            w_Trasponder_Service.ServiceIndex = 0
            w_Trasponder_Service.VType = -1
            w_Trasponder_Service.SID = w_channel_st.service_id
            w_Trasponder_Service.SubtitlePD = w_channel_st.pmt_pid
            w_Trasponder_Service.VPID = w_channel_st.video_pid

            w_Trasponder_Service.az_Flag = w_channel_st.flag
            w_Trasponder_Service.az_Type = w_channel_st.type
            ' The service type comes from the low byte of the channel type and flag bit &H40. Low
            ' byte 1 gives 25 when the bit is set and 1 otherwise, low byte 2 gives 2, and
            ' anything else gives 100. Conversione_AZ writes 257 (&H101) for types 1 and 25 and
            ' sets &H40 in the flag for 25, so both come back as they were.
            If (w_Trasponder_Service.az_Type And &HFF) = 1 Then
                If (w_Trasponder_Service.az_Flag And &H40) = 64 Then
                    w_Trasponder_Service.type = 25

                Else
                    w_Trasponder_Service.type = 1
                End If
            Else
                If (w_Trasponder_Service.az_Type And &HFF) = 2 Then
                    w_Trasponder_Service.type = 2
                Else
                    w_Trasponder_Service.type = 100
                End If
            End If
            ' SFlags is fixed at 0, so bskip and lock are always False in w_tabella2. Rows in
            ' w_tabella3 derive them from az_Flag instead.
            w_Trasponder_Service.SFlags = 0
            w_Trasponder_Service.bskip = IIf((w_Trasponder_Service.SFlags And &H8) = &H8, True, False)
            w_Trasponder_Service.lock = IIf((w_Trasponder_Service.SFlags And &H2) = &H2, True, False)

            Call w_tabella2.Add(w_Trasponder_Service)

        Next

        ' w_tabella3 gets, for each favourite group, a header row with id -1 and an empty
        ' NomeCanale, followed by one row per favourite found in w_tabella2. IDPreferiti numbers
        ' header and channel rows in a single sequence, while IDBouquet numbers the groups.
        w_tabella3.Clear()


        Dim id_Preferitio As Int32 = -1
        Dim id_Preferito As Int32 = -1
        Dim id_Bouquet As Int32 = -1
        Dim id_tabella2 As Int32 = -1

        Dim e As String
        Dim w_favorite_group_info2 As Favorite_group_info
        Dim w_Preferiti As Preferiti
        Dim w_favorite_vch2 As Favorite_vch
        Dim w_Preferiti1 As Preferiti
        For Each w_favorite_group_info2 In w_tb_favorite_group_info
            w_Preferiti = New Preferiti
            id_Preferito = id_Preferito + 1
            id_Bouquet = id_Bouquet + 1
            ' This guard stops after favorite_group_number groups. Exit Sub leaves the method,
            ' which has no work after this loop.
            If id_Bouquet > favorite_group_number - 1 Then
                Exit Sub
            End If
            ' Chr(2) characters are removed from group names, and the header row and its channel
            ' rows all carry the cleaned name.
            e = Replace(w_favorite_group_info2.name, Chr(2), "")
            w_Preferiti.BouquetName = e
            w_Preferiti.IDBouquet = id_Bouquet
            w_Preferiti.id = -1
            w_Preferiti.IDPreferiti = id_Preferito

            w_Preferiti.TypeBouquet = 0
            w_Preferiti.NameSpaces = ""
            w_Preferiti.TID = 0
            w_Preferiti.NID = 0
            w_Preferiti.SID = 0
            w_Preferiti.Flag = 0
            w_Preferiti.ServiceType = 0
            w_Preferiti.az_Flag = 0
            w_Preferiti.az_Type = 0
            w_Preferiti.FavoriteType = 0
            w_Preferiti.NomeCanale = ""
            w_Preferiti.NomeSatellite = ""
            w_Preferiti.bskip = False
            w_Preferiti.lock = False
            w_tabella3.Add(w_Preferiti)

            ' w_id_fav is set for the FindAll predicate that selects this group's favourites.
            w_id_fav = w_favorite_group_info2.id

            For Each w_favorite_vch2 In w_tb_favorite_vch.FindAll(AddressOf select_tb_favorite_vch_idfav)
                w_Preferiti1 = New Preferiti
                id_Preferito = id_Preferito + 1
                w_Preferiti1.BouquetName = e
                w_Preferiti1.IDBouquet = id_Bouquet
                w_Preferiti1.TID = w_favorite_vch2.transport_id
                w_Preferiti1.NID = w_favorite_vch2.original_network_id
                w_Preferiti1.SID = w_favorite_vch2.service_id

                w_sid = w_Preferiti1.SID
                w_tid = w_Preferiti1.TID
                w_nid = w_Preferiti1.NID
                w_frq = w_favorite_vch2.frequency


                ' The favourite is matched to a service through the SID, TID, NID and frequency
                ' globals set just above. A favourite with no match gets no row, and the
                ' IDPreferiti number it took is skipped.
                id_tabella2 = w_tabella2.FindIndex(AddressOf Select_Tabella2_Sid_Tid_Nid_Frq)
                If id_tabella2 <> -1 Then
                    w_Preferiti1.id = w_tabella2(id_tabella2).id
                    w_Preferiti1.IDPreferiti = id_Preferito
                    w_Preferiti1.TypeBouquet = 0
                    w_Preferiti1.NameSpaces = w_tabella2(id_tabella2).NameSpaces
                    w_Preferiti1.FavoriteType = 1
                    w_Preferiti1.NomeCanale = w_tabella2(id_tabella2).NomeCanale
                    w_Preferiti1.NomeSatellite = w_tabella2(id_tabella2).NomeSatellite
                    w_Preferiti1.az_Flag = w_tabella2(id_tabella2).az_Flag
                    w_Preferiti1.az_Type = w_tabella2(id_tabella2).az_Type
                    ' This is the same low-byte and &H40 mapping used for the w_tabella2 rows.
                    If (w_Preferiti1.az_Type And &HFF) = 1 Then
                        If (w_Preferiti1.az_Flag And &H40) = 64 Then
                            w_Preferiti1.ServiceType = 25

                        Else
                            w_Preferiti1.ServiceType = 1
                        End If
                    Else
                        If (w_Preferiti1.az_Type And &HFF) = 2 Then
                            w_Preferiti1.ServiceType = 2
                        Else
                            w_Preferiti1.ServiceType = 100
                        End If
                    End If
                    w_Preferiti1.Flag = 0
                    ' bskip and lock come from az_Flag bits &H08 and &H02, the same bits
                    ' Conversione_AZ sets for skip and lock.
                    w_Preferiti1.bskip = IIf((w_Preferiti1.az_Flag And &H8) = &H8, True, False)
                    w_Preferiti1.lock = IIf((w_Preferiti1.az_Flag And &H2) = &H2, True, False)

                    Call w_tabella3.Add(w_Preferiti1)
                End If
            Next
        Next

    End Sub
#End Region

#Region "SCRITTURA SOCPIE BIN. AZ BOX"

    ''' <summary>
    ''' Writes DVBS.dat from the header at index 0 and from every network whose net_index is not
    ''' 242, each followed by its multiplexes, in the layout ReadDVBS reads. The file is built in
    ''' memory, and the old file is deleted only once the whole buffer is ready. An exception while
    ''' building therefore leaves the existing file in place.
    ''' </summary>
    Public Sub WriteDVBS(ByVal strDir As String)

        Dim w_memorystream As New System.IO.MemoryStream
        Dim w_utf8 As System.Text.UTF8Encoding = New System.Text.UTF8Encoding
        Dim fs As IO.FileStream

        Dim w_all_networks_st As All_networks_st = w_tb_all_networks_st.Item(0)
        w_memorystream.WriteByte(w_all_networks_st.dvbs_number)
        w_memorystream.WriteByte(w_all_networks_st.dvbc_number)
        w_memorystream.WriteByte(w_all_networks_st.dvbt_number)
        w_memorystream.WriteByte(w_all_networks_st.isdbt_number)
        w_memorystream.WriteByte(w_all_networks_st.atsc_number)
        w_memorystream.WriteByte(w_all_networks_st.number)
        ' The 122 reserved header bytes are written as zeros, not as the bytes read into
        ' Sconosciuto.
        w_memorystream.Write(w_utf8.GetBytes(StrDup(122, vbNullChar)), 0, 122)


        Dim intCont As Int32
        Dim w_orbital_pos As Int32

        intCont = w_all_networks_st.dvbs_number

        Dim w_network_st As Network_st
        For Each w_network_st In w_tb_network_st

            If w_network_st.net_index <> 242 Then

                ' Orbital_pos1 is rebuilt from Gradi and pos, so edits to those two fields are
                ' what reach the file. For example, Gradi 5 with pos 1 gives -50.
                If w_network_st.pos = 1 Then
                    w_network_st.Orbital_pos1 = w_network_st.Gradi * -10
                Else
                    w_network_st.Orbital_pos1 = w_network_st.Gradi * 10
                End If
                w_network_st.Orbital_pos2 = w_network_st.Orbital_pos2
                w_orbital_pos = w_network_st.Orbital_pos1

                Dim w_multiplex_st As Multiplex_st

                ' Eight zero bytes go where ReadDVBS skipped eight bytes.
                w_memorystream.Write(w_utf8.GetBytes(StrDup(8, vbNullChar)), 0, 8)
                w_memorystream.WriteByte(w_network_st.id_network_st)
                ' The name is padded with 65 NULs and only the first 65 bytes are written. A short
                ' name therefore ends in NULs, and a name whose UTF-8 form exceeds 65 bytes is cut
                ' at byte 65.
                w_memorystream.Write(w_utf8.GetBytes(w_network_st.Name & StrDup(65, vbNullChar)), 0, 65)

                w_memorystream.Write(BitConverter.GetBytes(w_network_st.unused), 0, 2)
                ' mp_num is written from the network record, while the multiplexes below are
                ' gathered by net_index. The two must agree, or every later record shifts against
                ' what ReadDVBS expects.
                w_memorystream.Write(BitConverter.GetBytes(w_network_st.mp_num), 0, 2)
                ' Reserved0 must hold at least 28 bytes. ReadDVBS and Carica_tab_satellite both
                ' store 28.
                w_memorystream.Write(w_network_st.Reserved0, 0, 28)
                w_memorystream.WriteByte(w_network_st.band)
                w_memorystream.Write(w_network_st.Reserved0, 0, 1)

                ' Orbital_pos2 is replaced by one of two fixed values chosen by the sign of
                ' Orbital_pos1: -65529 for negative positions and 7 otherwise. The value read from
                ' the file is not kept.
                If w_network_st.Orbital_pos1 < 0 Then
                    w_network_st.Orbital_pos2 = -65529
                Else
                    w_network_st.Orbital_pos2 = 7
                End If
                w_memorystream.Write(BitConverter.GetBytes(w_network_st.Orbital_pos1), 0, 4)
                w_memorystream.Write(w_utf8.GetBytes(StrDup(4, vbNullChar)), 0, 4)
                w_memorystream.Write(BitConverter.GetBytes(w_network_st.Orbital_pos2), 0, 4)
                w_memorystream.Write(w_network_st.Reserved1, 0, 3)

                ' w_id_network_st is set for the FindAll predicate that gathers this network's
                ' multiplexes.
                w_id_network_st = w_network_st.net_index

                For Each w_multiplex_st In w_tb_multiplex_st.FindAll(AddressOf select_tb_multiplex_st_idnetwork)
                    ' Each multiplex gets its network's rebuilt position before it is written, so
                    ' an edited Gradi or pos also updates the multiplex records.
                    w_multiplex_st.dvb_s_orbital_pos = w_orbital_pos
                    w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.dvb_t_channel_number), 0, 2)
                    w_memorystream.WriteByte(w_multiplex_st.dvb_t_band_width)
                    w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.atsc_channel_number), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.atsc_demod_type), 0, 2)
                    w_memorystream.WriteByte(w_multiplex_st.sdbt_channel)
                    ' The pad byte that ReadDVBS reads into w_byte is written as zero.
                    w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)
                    w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.frequency), 0, 4)
                    w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.original_network_id), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.transport_stream_id), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.type), 0, 4)


                    w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.dvb_s_symbol_rate), 0, 4)
                    w_memorystream.WriteByte(w_multiplex_st.dvb_s_fec_inner)
                    w_memorystream.WriteByte(w_multiplex_st.dvb_s_polarisation)
                    w_memorystream.WriteByte(w_multiplex_st.dvb_s_we_flag)
                    w_memorystream.WriteByte(w_multiplex_st.dvb_s_pilot)
                    w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.dvb_s_orbital_pos), 0, 4)
                    w_memorystream.WriteByte(w_multiplex_st.dvb_s_roll_off)
                    w_memorystream.WriteByte(w_multiplex_st.dvb_s_modulation_system)
                    w_memorystream.WriteByte(w_multiplex_st.dvb_s_modulation_type)
                Next
                ' This is the one trailing byte ReadDVBS expects after each multiplex block.
                w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)

            End If

        Next


        ' The old file is deleted first, so OpenWrite creates a fresh file and no stale bytes
        ' remain past the new end.
        Dim strFileName As String = strDir & "\DVBS.dat"
        If IO.File.Exists(strFileName) = True Then
            IO.File.Delete(strFileName)
        End If

        fs = IO.File.OpenWrite(strFileName)
        ' GetBuffer can return a buffer longer than the data written, so Position limits the byte
        ' count.
        fs.Write(w_memorystream.GetBuffer, 0, w_memorystream.Position)
        w_memorystream.Close()
        fs.Close()

    End Sub
    ''' <summary>
    ''' Writes DVBTa.dat from the header at index 1 and from only the networks whose net_index is
    ''' 242, in the layout ReadDVBTa reads. Like WriteDVBS, it builds the file in memory before
    ''' replacing the old one.
    ''' </summary>
    Public Sub WriteDVBTa(ByVal strDir As String)
        Dim w_memorystream As New System.IO.MemoryStream
        Dim w_utf8 As System.Text.UTF8Encoding = New System.Text.UTF8Encoding
        Dim fs As IO.FileStream

        ' A single header means no DVBTa data was loaded. The method then returns and leaves any
        ' existing DVBTa.dat untouched.
        If w_tb_all_networks_st.Count = 1 Then
            Exit Sub
        End If

        ' tabella conosciuta scrivere le tabelle in ordine logica differente AZBOX quello che vuole
        Dim w_all_networks_st As All_networks_st = w_tb_all_networks_st.Item(1)
        w_memorystream.WriteByte(w_all_networks_st.dvbs_number)
        w_memorystream.WriteByte(w_all_networks_st.dvbc_number)
        w_memorystream.WriteByte(w_all_networks_st.dvbt_number)
        w_memorystream.WriteByte(w_all_networks_st.isdbt_number)
        w_memorystream.WriteByte(w_all_networks_st.atsc_number)
        w_memorystream.WriteByte(w_all_networks_st.number)
        w_memorystream.Write(w_utf8.GetBytes(StrDup(122, vbNullChar)), 0, 122)


        Dim intCont, intCont1 As Int32
        Dim w_orbital_pos As Int32

        Dim w_network_st As Network_st

        intCont = 0
        intCont1 = w_tb_all_networks_st.Item(0).dvbs_number
        For Each w_network_st In w_tb_network_st


            ' This filter is the complement of WriteDVBS's, so each network goes to exactly one of
            ' the two files.
            If w_network_st.net_index = 242 Then

                ' This is the same rebuild of Orbital_pos1 from Gradi and pos as in WriteDVBS.
                If w_network_st.pos = 1 Then
                    w_network_st.Orbital_pos1 = w_network_st.Gradi * -10
                Else
                    w_network_st.Orbital_pos1 = w_network_st.Gradi * 10
                End If
                w_network_st.Orbital_pos2 = w_network_st.Orbital_pos2
                w_orbital_pos = w_network_st.Orbital_pos1

                Dim w_multiplex_st As Multiplex_st
                Dim w_multiplexs As List(Of Multiplex_st)

                w_memorystream.Write(w_utf8.GetBytes(StrDup(8, vbNullChar)), 0, 8)
                w_memorystream.WriteByte(w_network_st.id_network_st)
                w_memorystream.Write(w_utf8.GetBytes(w_network_st.Name & StrDup(65, vbNullChar)), 0, 65)

                w_memorystream.Write(BitConverter.GetBytes(w_network_st.unused), 0, 2)
                w_memorystream.Write(BitConverter.GetBytes(w_network_st.mp_num), 0, 2)
                ' The 30 bytes ReadDVBTa kept are written back unchanged, so Reserved0 must hold
                ' at least 30 bytes here.
                w_memorystream.Write(w_network_st.Reserved0, 0, 30)


                ' Orbital_pos2 is written as held, not replaced by the two fixed values WriteDVBS
                ' uses.
                w_memorystream.Write(BitConverter.GetBytes(w_network_st.Orbital_pos1), 0, 4)
                w_memorystream.Write(w_utf8.GetBytes(StrDup(4, vbNullChar)), 0, 4)
                w_memorystream.Write(BitConverter.GetBytes(w_network_st.Orbital_pos2), 0, 4)

                w_memorystream.Write(w_network_st.Reserved1, 0, 3)

                Try
                    w_id_network_st = w_network_st.net_index
                    w_multiplexs = w_tb_multiplex_st.FindAll(AddressOf select_tb_multiplex_st_idnetwork)

                    For Each w_multiplex_st In w_multiplexs


                        w_multiplex_st.dvb_s_orbital_pos = w_orbital_pos

                        w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.dvb_t_channel_number), 0, 2)

                        w_memorystream.WriteByte(w_multiplex_st.dvb_t_band_width)
                        w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.atsc_channel_number), 0, 2)
                        w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.atsc_demod_type), 0, 2)
                        w_memorystream.WriteByte(w_multiplex_st.sdbt_channel)
                        w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)
                        w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.frequency), 0, 4)
                        w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.original_network_id), 0, 2)
                        w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.transport_stream_id), 0, 2)
                        w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.type), 0, 4)
                        ' canale and mhz, 2 bytes each, take the place of the 4-byte symbol-rate
                        ' field ReadDVBTa split, so each multiplex stays 36 bytes.
                        w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.canale), 0, 2)
                        w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.mhz), 0, 2)


                        w_memorystream.WriteByte(w_multiplex_st.dvb_s_fec_inner)
                        w_memorystream.WriteByte(w_multiplex_st.dvb_s_polarisation)
                        w_memorystream.WriteByte(w_multiplex_st.dvb_s_we_flag)
                        w_memorystream.WriteByte(w_multiplex_st.dvb_s_pilot)
                        w_memorystream.Write(BitConverter.GetBytes(w_multiplex_st.dvb_s_orbital_pos), 0, 4)
                        w_memorystream.WriteByte(w_multiplex_st.dvb_s_roll_off)
                        w_memorystream.WriteByte(w_multiplex_st.dvb_s_modulation_system)
                        w_memorystream.WriteByte(w_multiplex_st.dvb_s_modulation_type)
                    Next
                    ' This is the one trailing byte after each network's multiplexes, as ReadDVBTa
                    ' expects.
                    w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)



                Catch
                    ' An error stops the save, as in WriteDVBS, rather than leave a part record.
                    Throw
                End Try
            End If
        Next

        Dim strFileName As String = strDir & "\DVBTa.dat"
        If IO.File.Exists(strFileName) = True Then
            IO.File.Delete(strFileName)
        End If

        fs = IO.File.OpenWrite(strFileName)
        fs.Write(w_memorystream.GetBuffer, 0, w_memorystream.Position)
        w_memorystream.Close()
        fs.Close()

    End Sub
    ''' <summary>
    ''' Writes antenna_list.dat from the header at index 0 and every antenna record, then pads the
    ''' file to 255 records.
    ''' </summary>
    Public Sub WriteANTENNA_LIST(ByVal strDir As String)

        Dim fs As IO.FileStream
        Dim w_memorystream As IO.MemoryStream
        Dim w_utf8 As System.Text.UTF8Encoding

        ' With no header, nothing is written and an existing file stays as it was.
        If w_tb_antenna_list_st.Count = 0 Then
            Exit Sub
        Else
            w_memorystream = New System.IO.MemoryStream
            w_utf8 = New System.Text.UTF8Encoding

            Dim w_antenna_list_st As Antenna_list_st = w_tb_antenna_list_st.Item(0)
            w_memorystream.Write(BitConverter.GetBytes(w_antenna_list_st.longitude), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_antenna_list_st.latitude), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_antenna_list_st.number), 0, 2)
            ' The 22 and 6 unknown header bytes are written as zeros, which makes the header 36
            ' bytes.
            w_memorystream.Write(w_utf8.GetBytes(StrDup(22, vbNullChar)), 0, 22)
            w_memorystream.Write(BitConverter.GetBytes(w_antenna_list_st.NumSAT), 0, 2)
            w_memorystream.Write(w_utf8.GetBytes(StrDup(6, vbNullChar)), 0, 6)


            Dim intCont As Int32 = 0
            Dim w_antenna_st As Antenna_st
            For Each w_antenna_st In w_tb_antenna_st

                ' This packs the edited fields back, reversing ReadANTENNA_LIST. When
                ' lnb_comm_app, lnb_switch1_app and lnb_switch2_app are all 0, lnb_diseqc_app and
                ' lnb_motor are written as they are. Otherwise switch1 2 and switch2 5 give
                ' lnb_diseqc_10 &H25, and comm 1 with motor 4 gives motor mode &H14.
                If w_antenna_st.lnb_comm_app = 0 And w_antenna_st.lnb_switch1_app = 0 And w_antenna_st.lnb_switch2_app = 0 Then
                    w_antenna_st.lnb_diseqc_10 = w_antenna_st.lnb_diseqc_app
                    w_antenna_st.lnb_diseqc_motor_mode = w_antenna_st.lnb_motor
                Else
                    w_antenna_st.lnb_diseqc_10 = (w_antenna_st.lnb_switch1_app * 16) + w_antenna_st.lnb_switch2_app
                    w_antenna_st.lnb_diseqc_motor_mode = (w_antenna_st.lnb_comm_app * 16) + w_antenna_st.lnb_motor
                End If

                ' The fields follow the same 32-byte order ReadANTENNA_LIST reads.
                w_memorystream.Write(BitConverter.GetBytes(w_antenna_st.net_index), 0, 2)
                w_memorystream.Write(BitConverter.GetBytes(w_antenna_st.nit_search), 0, 2)
                w_memorystream.Write(BitConverter.GetBytes(w_antenna_st.tsel), 0, 4)
                w_memorystream.Write(BitConverter.GetBytes(w_antenna_st.lnb_type), 0, 2)
                w_memorystream.Write(BitConverter.GetBytes(w_antenna_st.lnb_reserved), 0, 2)
                w_memorystream.Write(BitConverter.GetBytes(w_antenna_st.lnb_frequency), 0, 4)
                w_memorystream.WriteByte(w_antenna_st.lnb_power)
                w_memorystream.WriteByte(w_antenna_st.lnb_22khz)
                w_memorystream.WriteByte(w_antenna_st.lnb_12V)
                w_memorystream.WriteByte(w_antenna_st.lnb_diseqc_10)
                w_memorystream.Write(BitConverter.GetBytes(w_antenna_st.lnb_diseqc_motor_mode), 0, 2)
                w_memorystream.Write(BitConverter.GetBytes(w_antenna_st.lnb_diseqc_12), 0, 2)
                w_memorystream.Write(BitConverter.GetBytes(w_antenna_st.lnb_ub_freq), 0, 4)
                w_memorystream.WriteByte(w_antenna_st.lnb_ub_id)
                w_memorystream.WriteByte(w_antenna_st.lnb_flag)

                ' Two zero bytes replace whatever lnb_sconosciuto holds.
                w_memorystream.Write(w_utf8.GetBytes(StrDup(2, vbNullChar)), 0, 2)

                intCont = intCont + 1

            Next
            ' The file is padded to 255 records of 32 bytes. With 3 antennas that is 252 × 32 =
            ' 8064 zero bytes, so the file is 36 + 8160 = 8196 bytes. More than 255 records makes
            ' the count negative and StrDup throws before anything is written.
            ' Controlla_Compatibilita_AZ refuses more than 255 satellite positions.
            w_memorystream.Write(w_utf8.GetBytes(StrDup(32 * (255 - intCont), vbNullChar)), 0, 32 * (255 - intCont))

            Dim strFileName As String = strDir & "\antenna_list.dat"
            If IO.File.Exists(strFileName) = True Then
                IO.File.Delete(strFileName)
            End If

            fs = IO.File.OpenWrite(strFileName)
            fs.Write(w_memorystream.GetBuffer, 0, w_memorystream.Position)
            w_memorystream.Close()
            fs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes all_channel.dat in the same order ReadALL_CHANNEL reads it. Every fixed table is
    ''' padded with zero records up to its capacity so the offsets stay the same. The capacities are
    ''' 2000 providers, 300 genres, 300 countries, 50 groups, 15000 original, 10000 TV, 5000 radio,
    ''' 50×200 favourites, 15000 user and 10 promo records. Networks then start at byte 1,596,296. A
    ''' table over its capacity makes the pad count negative, and StrDup throws.
    ''' </summary>
    Public Sub WriteALL_CHANNEL(ByVal strDir As String)

        Dim fs As IO.FileStream
        Dim w_memorystream As New System.IO.MemoryStream
        Dim w_utf8 As System.Text.UTF8Encoding = New System.Text.UTF8Encoding
        Dim intCont1 As Int32

        ' The header comes from index 0, so ReadALL_CHANNEL or Conversione_AZ must have added it.
        Dim w_channel_list_st As Channel_list_st = w_tb_channel_list_st.Item(0)

        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.version), 0, 2)
        ' selected_tuner is widened to Int16 and only its first byte is written, which with
        ' BitConverter's little-endian output is the low byte.
        w_memorystream.Write(BitConverter.GetBytes(CType(w_channel_list_st.selected_tuner, Int16)), 0, 1)
        w_memorystream.WriteByte(w_channel_list_st.reserved)
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.bouquet_id), 0, 2)
        w_memorystream.WriteByte(w_channel_list_st.use_group_list)
        w_memorystream.WriteByte(w_channel_list_st.service_type)
        w_memorystream.WriteByte(w_channel_list_st.net_index)
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.sub_group_id), 0, 2)

        ' This zero byte fills the place ReadALL_CHANNEL reads into appByte0.
        w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)

        intCont1 = 0
        Dim w_provider_info As Provider_info

        For Each w_provider_info In w_tb_provider_info
            w_memorystream.Write(w_provider_info.Sconosciuto, 0, 1)
            w_memorystream.WriteByte(w_provider_info.type)
            w_memorystream.Write(BitConverter.GetBytes(w_provider_info.id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_provider_info.name_len), 0, 2)
            ' The name is padded with 98 NULs and cut to 98 bytes. name_len is written as held, so
            ' it must match the name.
            w_memorystream.Write(w_utf8.GetBytes(w_provider_info.name & StrDup(98, vbNullChar)), 0, 98)

            intCont1 = intCont1 + 1

        Next
        ' For example, 150 providers leave 1850 × 104 = 192,400 zero bytes. More than 2000
        ' providers makes the count negative and StrDup throws.
        w_memorystream.Write(w_utf8.GetBytes(StrDup(104 * (2000 - intCont1), vbNullChar)), 0, 104 * (2000 - intCont1))

        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.provider_number), 0, 2)
        'Azbox uses 2000 rows for provider, 300 rows for genre amd 300 for countries


        intCont1 = 0
        Dim w_genre_info As Genre_info

        For Each w_genre_info In w_tb_genre_info
            w_memorystream.Write(w_genre_info.Sconosciuto, 0, 1)
            w_memorystream.WriteByte(w_genre_info.type)
            w_memorystream.Write(BitConverter.GetBytes(w_genre_info.id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_genre_info.name_len), 0, 2)
            w_memorystream.Write(w_utf8.GetBytes(w_genre_info.name & StrDup(98, vbNullChar)), 0, 98)
            intCont1 = intCont1 + 1
        Next
        ' This is the same padding for genres, up to 300 slots.
        w_memorystream.Write(w_utf8.GetBytes(StrDup(104 * (300 - intCont1), vbNullChar)), 0, 104 * (300 - intCont1))
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.genre_number), 0, 2)

        intCont1 = 0
        Dim w_country_info As Country_info

        For Each w_country_info In w_tb_country_info
            w_memorystream.Write(w_country_info.Sconosciuto, 0, 1)
            w_memorystream.WriteByte(w_country_info.type)
            w_memorystream.Write(BitConverter.GetBytes(w_country_info.id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_country_info.name_len), 0, 2)
            w_memorystream.Write(w_utf8.GetBytes(w_country_info.name & StrDup(98, vbNullChar)), 0, 98)
            intCont1 = intCont1 + 1
        Next
        w_memorystream.Write(w_utf8.GetBytes(StrDup(104 * (300 - intCont1), vbNullChar)), 0, 104 * (300 - intCont1))
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.country_number), 0, 2)

        intCont1 = 0
        Dim w_favorite_group_info As Favorite_group_info

        For Each w_favorite_group_info In w_tb_favorite_group_info
            ' type comes first and then the unknown byte, matching the order ReadALL_CHANNEL uses
            ' for groups.
            w_memorystream.WriteByte(w_favorite_group_info.type)
            w_memorystream.Write(w_favorite_group_info.Sconosciuto, 0, 1)
            w_memorystream.Write(BitConverter.GetBytes(w_favorite_group_info.id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_favorite_group_info.name_len), 0, 2)
            w_memorystream.Write(w_utf8.GetBytes(w_favorite_group_info.name & StrDup(98, vbNullChar)), 0, 98)
            intCont1 = intCont1 + 1
        Next

        w_memorystream.Write(w_utf8.GetBytes(StrDup(104 * (50 - intCont1), vbNullChar)), 0, 104 * (50 - intCont1))

        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.favorite_group_number), 0, 2)
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.vch_type), 0, 2)
        ' These eight zero bytes fill the gap ReadALL_CHANNEL skips after vch_type.
        w_memorystream.Write(w_utf8.GetBytes(StrDup(8, vbNullChar)), 0, 8)

        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.ls_original_vch), 0, 2)

        intCont1 = 0
        Dim w_original_vch As Original_vch

        For Each w_original_vch In w_tb_original_vch

            w_memorystream.WriteByte(w_original_vch.tuner_id)
            w_memorystream.WriteByte(w_original_vch.reserved)
            w_memorystream.Write(BitConverter.GetBytes(w_original_vch.major_ch_num), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_original_vch.minor_ch_num), 0, 2)
            w_memorystream.WriteByte(w_original_vch.net_index)
            w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)
            w_memorystream.Write(BitConverter.GetBytes(w_original_vch.frequency), 0, 4)
            w_memorystream.WriteByte(w_original_vch.polar)
            w_memorystream.Write(w_original_vch.sconosciuto2, 0, 1)

            w_memorystream.Write(BitConverter.GetBytes(w_original_vch.service_id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_original_vch.original_network_id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_original_vch.transport_id), 0, 2)
            w_memorystream.Write(w_original_vch.sconosciuto3, 0, 4)
            intCont1 = intCont1 + 1
        Next
        ' The original list is padded to 15000 slots of 24 bytes.
        w_memorystream.Write(w_utf8.GetBytes(StrDup(24 * (15000 - intCont1), vbNullChar)), 0, 24 * (15000 - intCont1))
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.original_vnumber), 0, 2)
        ' ls_tv_vch goes in the 2 bytes ReadALL_CHANNEL discards. ls_radio_vch, ls_favorite_vch
        ' and ls_user_vch fill the matching gaps below.
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.ls_tv_vch), 0, 2)

        intCont1 = 0
        Dim w_tv_vch As Tv_vch

        For Each w_tv_vch In w_tb_tv_vch

            w_memorystream.WriteByte(w_tv_vch.tuner_id)
            w_memorystream.WriteByte(w_tv_vch.reserved)
            w_memorystream.Write(BitConverter.GetBytes(w_tv_vch.major_ch_num), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_tv_vch.minor_ch_num), 0, 2)
            w_memorystream.WriteByte(w_tv_vch.net_index)
            w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)
            w_memorystream.Write(BitConverter.GetBytes(w_tv_vch.frequency), 0, 4)
            w_memorystream.WriteByte(w_tv_vch.polar)
            w_memorystream.Write(w_tv_vch.sconosciuto2, 0, 1)

            w_memorystream.Write(BitConverter.GetBytes(w_tv_vch.service_id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_tv_vch.original_network_id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_tv_vch.transport_id), 0, 2)
            w_memorystream.Write(w_tv_vch.sconosciuto3, 0, 4)
            intCont1 = intCont1 + 1
        Next
        w_memorystream.Write(w_utf8.GetBytes(StrDup(24 * (10000 - intCont1), vbNullChar)), 0, 24 * (10000 - intCont1))
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.tv_vnumber), 0, 2)
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.ls_radio_vch), 0, 2)

        intCont1 = 0
        Dim w_radio_vch As Radio_vch

        For Each w_radio_vch In w_tb_radio_vch

            w_memorystream.WriteByte(w_radio_vch.tuner_id)
            w_memorystream.WriteByte(w_radio_vch.reserved)
            w_memorystream.Write(BitConverter.GetBytes(w_radio_vch.major_ch_num), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_radio_vch.minor_ch_num), 0, 2)
            w_memorystream.WriteByte(w_radio_vch.net_index)
            w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)
            w_memorystream.Write(BitConverter.GetBytes(w_radio_vch.frequency), 0, 4)
            w_memorystream.WriteByte(w_radio_vch.polar)
            w_memorystream.Write(w_radio_vch.sconosciuto2, 0, 1)

            w_memorystream.Write(BitConverter.GetBytes(w_radio_vch.service_id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_radio_vch.original_network_id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_radio_vch.transport_id), 0, 2)
            w_memorystream.Write(w_radio_vch.sconosciuto3, 0, 4)
            intCont1 = intCont1 + 1
        Next
        w_memorystream.Write(w_utf8.GetBytes(StrDup(24 * (5000 - intCont1), vbNullChar)), 0, 24 * (5000 - intCont1))
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.radio_vnumber), 0, 2)

        ' intCont3 counts the group blocks written, so the zero fill after the loop completes
        ' exactly 50 blocks.
        Dim intCont2 As Integer = 0
        Dim intCont3 As Int16 = 0
        intCont1 = 0

        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.ls_favorite_vch), 0, 2)

        Dim w_favorite_vch As Favorite_vch

        For Each w_favorite_group_info In w_tb_favorite_group_info
            ' The group loop stops at the first group whose name_len, num_fav and id are all 0,
            ' and no group after it gets a favourite block. A group with id 0 is still written
            ' when it has a name or favourites.
            If w_favorite_group_info.name_len = 0 And w_favorite_group_info.num_fav = 0 And w_favorite_group_info.id = 0 Then
                Exit For
            End If
            w_id_fav = w_favorite_group_info.id
            ' Favourites are gathered through w_id_fav, and major_ch_num is renumbered 1, 2, 3 in
            ' list order as they are written.
            Dim w_favorite_vchs As List(Of Favorite_vch) = w_tb_favorite_vch.FindAll(AddressOf select_tb_favorite_vch_idfav)
            intCont2 = 0
            For Each w_favorite_vch In w_favorite_vchs
                w_favorite_vch.major_ch_num = intCont2 + 1
                w_memorystream.WriteByte(w_favorite_vch.tuner_id)
                ' reserved is widened to Int16 and only its first byte is written.
                w_memorystream.Write(BitConverter.GetBytes(CType(w_favorite_vch.reserved, Int16)), 0, 1)
                w_memorystream.Write(BitConverter.GetBytes(w_favorite_vch.major_ch_num), 0, 2)
                w_memorystream.Write(BitConverter.GetBytes(w_favorite_vch.minor_ch_num), 0, 2)
                w_memorystream.WriteByte(w_favorite_vch.net_index)
                w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)
                w_memorystream.Write(BitConverter.GetBytes(w_favorite_vch.frequency), 0, 4)
                w_memorystream.WriteByte(w_favorite_vch.polar)
                w_memorystream.Write(w_favorite_vch.sconosciuto2, 0, 1)

                w_memorystream.Write(BitConverter.GetBytes(w_favorite_vch.service_id), 0, 2)
                w_memorystream.Write(BitConverter.GetBytes(w_favorite_vch.original_network_id), 0, 2)
                w_memorystream.Write(BitConverter.GetBytes(w_favorite_vch.transport_id), 0, 2)
                w_memorystream.Write(w_favorite_vch.sconosciuto3, 0, 4)
                intCont2 = intCont2 + 1
            Next
            ' Each group block is padded to 200 slots, and 200 × 24 = 4800 is the size used below
            ' for each absent group. A group with more than 200 favourites makes the count
            ' negative and StrDup throws. Controlla_Compatibilita_AZ caps bouquets at 200
            ' channels.
            w_memorystream.Write(w_utf8.GetBytes(StrDup(24 * (200 - intCont2), vbNullChar)), 0, 24 * (200 - intCont2))
            intCont3 = intCont3 + 1
        Next
        ' For example, 12 written groups leave 38 × 4800 = 182,400 zero bytes.
        w_memorystream.Write(w_utf8.GetBytes(StrDup(4800 * (50 - intCont3), vbNullChar)), 0, 4800 * (50 - intCont3))


        intCont1 = 0

        ' num_fav is written for every group, including groups whose block was skipped above, and
        ' then padded to 50 counts.
        For Each w_favorite_group_info In w_tb_favorite_group_info
            w_memorystream.Write(BitConverter.GetBytes(w_favorite_group_info.num_fav), 0, 2)
            intCont1 = intCont1 + 1
        Next
        w_memorystream.Write(w_utf8.GetBytes(StrDup(2 * (50 - intCont1), vbNullChar)), 0, 2 * (50 - intCont1))
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.ls_user_vch), 0, 2)

        intCont1 = 0
        Dim w_user_vch As User_vch

        For Each w_user_vch In w_tb_user_vch
            w_memorystream.WriteByte(w_user_vch.tuner_id)
            w_memorystream.WriteByte(w_user_vch.reserved)
            w_memorystream.Write(BitConverter.GetBytes(w_user_vch.major_ch_num), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_user_vch.minor_ch_num), 0, 2)
            w_memorystream.WriteByte(w_user_vch.net_index)
            w_memorystream.Write(w_user_vch.sconosciuto, 0, 1)
            w_memorystream.Write(BitConverter.GetBytes(w_user_vch.frequency), 0, 4)
            w_memorystream.WriteByte(w_user_vch.polar)
            w_memorystream.Write(w_user_vch.sconosciuto2, 0, 1)

            w_memorystream.Write(BitConverter.GetBytes(w_user_vch.service_id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_user_vch.original_network_id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_user_vch.transport_id), 0, 2)
            w_memorystream.Write(w_user_vch.sconosciuto3, 0, 4)
            intCont1 = intCont1 + 1
        Next
        w_memorystream.Write(w_utf8.GetBytes(StrDup(24 * (15000 - intCont1), vbNullChar)), 0, 24 * (15000 - intCont1))
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.user_vnumber), 0, 2)

        intCont1 = 0
        Dim w_promo_vch As Promo_vch

        For Each w_promo_vch In w_tb_promo_vch
            ' The promo field order matches ReadALL_CHANNEL's: 3 unknown bytes first and 2 zero
            ' bytes at the end.
            w_memorystream.Write(w_promo_vch.sconosciuto, 0, 3)
            w_memorystream.WriteByte(w_promo_vch.tuner_id)
            w_memorystream.WriteByte(w_promo_vch.reserved)
            w_memorystream.Write(BitConverter.GetBytes(w_promo_vch.major_ch_num), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_promo_vch.minor_ch_num), 0, 2)
            w_memorystream.WriteByte(w_promo_vch.net_index)
            w_memorystream.Write(BitConverter.GetBytes(w_promo_vch.frequency), 0, 4)
            w_memorystream.WriteByte(w_promo_vch.polar)
            w_memorystream.Write(w_promo_vch.sconosciuto2, 0, 1)

            w_memorystream.Write(BitConverter.GetBytes(w_promo_vch.service_id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_promo_vch.original_network_id), 0, 2)
            w_memorystream.Write(BitConverter.GetBytes(w_promo_vch.transport_id), 0, 2)
            w_memorystream.Write(w_utf8.GetBytes(StrDup(2, vbNullChar)), 0, 2)
            intCont1 = intCont1 + 1
        Next
        w_memorystream.Write(w_utf8.GetBytes(StrDup(24 * (10 - intCont1), vbNullChar)), 0, 24 * (10 - intCont1))

        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.promo_vnumber), 0, 2)
        ' network_num comes from the header and must equal the number of network rows written
        ' below, because ReadALL_CHANNEL reads exactly that many.
        w_memorystream.Write(BitConverter.GetBytes(w_channel_list_st.network_num), 0, 2)
        w_memorystream.Write(w_utf8.GetBytes(StrDup(304, vbNullChar)), 0, 304)

        Dim idK1 As Int64 = 0
        Dim idK2 As Int64 = 0
        Dim idK3 As Int64 = 0

        ' Networks, transponders and channels are nested by key: transponders whose idK1 matches
        ' the network, and channels whose idK2 matches the transponder. tp_num and rch_num are
        ' written from the rows themselves, so each must equal the number of children found, or a
        ' reader loses alignment.
        For Each w_network_ch_st In w_tb_network_ch_st

            ' Zeros are written in place of index1 here and for each transponder below.
            w_memorystream.Write(w_utf8.GetBytes(StrDup(8, vbNullChar)), 0, 8)
            w_memorystream.WriteByte(w_network_ch_st.net_index)
            w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)
            w_memorystream.Write(BitConverter.GetBytes(w_network_ch_st.network_id), 0, 2)
            w_memorystream.Write(w_utf8.GetBytes(w_network_ch_st.name & StrDup(64, vbNullChar)), 0, 64)
            w_memorystream.Write(BitConverter.GetBytes(w_network_ch_st.tp_num), 0, 2)
            w_memorystream.Write(w_utf8.GetBytes(StrDup(226, vbNullChar)), 0, 226)

            w_idk1 = w_network_ch_st.idK1
            Dim w_tp_ch_sts = w_tb_tp_ch_st.FindAll(AddressOf select_tb_tp_ch_st_idk1)
            Dim w_tp_ch_st As Tp_ch_st

            For Each w_tp_ch_st In w_tp_ch_sts
                w_memorystream.Write(w_utf8.GetBytes(StrDup(8, vbNullChar)), 0, 8)
                w_memorystream.Write(BitConverter.GetBytes(w_tp_ch_st.transport_id), 0, 2)
                w_memorystream.Write(w_utf8.GetBytes(StrDup(2, vbNullChar)), 0, 2)
                w_memorystream.Write(BitConverter.GetBytes(w_tp_ch_st.frequency), 0, 4)
                w_memorystream.WriteByte(w_tp_ch_st.polarisation)
                w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)
                w_memorystream.Write(BitConverter.GetBytes(w_tp_ch_st.rch_num), 0, 2)
                w_memorystream.Write(w_utf8.GetBytes(StrDup(202, vbNullChar)), 0, 202)
                w_memorystream.Write(BitConverter.GetBytes(w_tp_ch_st.id), 0, 2)

                w_idk2 = w_tp_ch_st.idK2

                Dim w_channel_sts = w_tb_channel_st.FindAll(AddressOf select_tb_channel_st_idk2)
                Dim w_channel_st As Channel_st

                For Each w_channel_st In w_channel_sts

                    ' Unlike the network and transponder records, a channel's index1 is written as
                    ' held.
                    w_memorystream.Write(w_channel_st.index1, 0, 8)

                    w_idk3 = w_channel_st.idK3
                    Dim w_name_sts = w_tb_name_st.FindAll(AddressOf select_tb_name_st_idk3)
                    Dim w_name_st As Name_st
                    ' Only the first name row is written. A channel with no name row loses its
                    ' 100-byte name block, so every channel needs exactly one, as ReadALL_CHANNEL
                    ' and Conversione_AZ both create.
                    For Each w_name_st In w_name_sts
                        w_memorystream.WriteByte(w_name_st.type)
                        w_memorystream.Write(w_utf8.GetBytes(w_name_st.data & StrDup(97, vbNullChar)), 0, 97)
                        w_memorystream.Write(BitConverter.GetBytes(w_name_st.len), 0, 2)
                        Exit For
                    Next

                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.channel_cnt), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.country_id), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.genre_id), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.provider_id), 0, 2)

                    w_memorystream.WriteByte(w_channel_st.net_index)
                    w_memorystream.Write(w_utf8.GetBytes(StrDup(3, vbNullChar)), 0, 3)
                    ' The frequency is written as 8 bytes, matching the reader's ReadInt64.
                    w_memorystream.Write(BitConverter.GetBytes(CType(w_channel_st.freq, UInt64)), 0, 8)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.type), 0, 2)

                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.ts_id), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.pat_version_number), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.pmt_version_number), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.original_network_id), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.service_id), 0, 2)
                    w_memorystream.WriteByte(w_channel_st.polarisation)
                    w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.pmt_pid), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.pcr_pid), 0, 2)
                    w_memorystream.WriteByte(w_channel_st.video_tag)
                    w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.video_pid), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.video_ecm_pid), 0, 2)
                    w_memorystream.WriteByte(w_channel_st.audio_tag)
                    w_memorystream.Write(w_utf8.GetBytes(StrDup(1, vbNullChar)), 0, 1)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.audio_pid), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.audio_ecm_pid), 0, 2)
                    w_memorystream.Write(w_channel_st.audio_lang, 0, 4)

                    Dim intCont2b As Int32

                    intCont2b = 0
                    w_idk3 = w_channel_st.idK3
                    Dim w_private_data_sts = w_tb_private_data_st.FindAll(AddressOf select_tb_private_data_st_idk3)
                    Dim w_private_data_st As Private_data_st
                    ' At most three private-data entries are written. Both builders give every
                    ' channel exactly three, which keeps the record at 200 bytes.
                    For Each w_private_data_st In w_private_data_sts
                        intCont2b += 1
                        w_memorystream.WriteByte(w_private_data_st.tag)
                        w_memorystream.WriteByte(w_private_data_st.component_tag)
                        w_memorystream.Write(BitConverter.GetBytes(w_private_data_st.pid), 0, 2)
                        w_memorystream.Write(BitConverter.GetBytes(w_private_data_st.ecm_pid), 0, 2)
                        If intCont2b > 2 Then
                            Exit For
                        End If
                    Next
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.pdata_num), 0, 2)

                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.ecm_pid), 0, 2)
                    w_memorystream.WriteByte(w_channel_st.flag)
                    w_memorystream.WriteByte(w_channel_st.use_num)
                    w_memorystream.WriteByte(w_channel_st.text_info_table_type)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.text_info_len), 0, 2)
                    w_memorystream.WriteByte(w_channel_st.yn_adult)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.service_corp), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.c_menu), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.p_menu), 0, 2)
                    ' Two zero bytes and id_tp_ch fill the 4 bytes that ReadALL_CHANNEL stores as
                    ' index2.
                    w_memorystream.Write(w_utf8.GetBytes(StrDup(2, vbNullChar)), 0, 2)
                    w_memorystream.Write(BitConverter.GetBytes(w_channel_st.id_tp_ch), 0, 2)

                Next


            Next

        Next

        Dim strFileName As String = strDir & "\all_channel.dat"
        If IO.File.Exists(strFileName) = True Then
            IO.File.Delete(strFileName)
        End If

        fs = IO.File.OpenWrite(strFileName)
        fs.Write(w_memorystream.GetBuffer, 0, w_memorystream.Position)
        w_memorystream.Close()
        fs.Close()
    End Sub
#End Region

#Region "CONVERSIONE AZ DA VIRTUAL MYHITS"
    ''' <summary>
    ''' Rebuilds every w_tb_* list from the shared tables tabella1–3, so that the Write* methods can
    ''' produce receiver files. It returns False when Controlla_Compatibilita_AZ refuses or when a
    ''' service's satellite position has no network. w_flag_conv 9 skips the PID-update dialog, and
    ''' any other value shows it.
    ''' </summary>
    Public Function Conversione_AZ(ByVal w_flag_conv As Int32) As Boolean

        ' New lists are made here, so rows added or removed during the conversion leave tabella1–3
        ' as they were.
        w_tabella1 = New List(Of Satelliti)(tabella1)
        w_tabella2 = New List(Of Trasponder_Service)(tabella2)
        w_tabella3 = New List(Of Preferiti)(tabella3)

        ' All lists are cleared, including the antenna lists that Carica_tab_satellite appends to
        ' rather than clears.
        Call w_tb_all_networks_st.Clear() ' prima tabella del file binario
        Call w_tb_network_st.Clear() ' seconda  tabella del file binario
        Call w_tb_multiplex_st.Clear() ' terza tabella del file binario
        Call w_tb_antenna_list_st.Clear()
        Call w_tb_antenna_st.Clear()
        Call w_tb_provider_info.Clear()
        Call w_tb_genre_info.Clear()
        Call w_tb_country_info.Clear()
        Call w_tb_favorite_group_info.Clear()
        Call w_tb_original_vch.Clear()
        Call w_tb_tv_vch.Clear()
        Call w_tb_radio_vch.Clear()
        Call w_tb_favorite_vch.Clear()
        Call w_tb_user_vch.Clear()
        Call w_tb_promo_vch.Clear()
        Call w_tb_channel_st.Clear()
        Call w_tb_name_st.Clear()
        Call w_tb_private_data_st.Clear()
        Call w_tb_network_ch_st.Clear()
        Call w_tb_tp_ch_st.Clear()
        Call w_tb_channel_list_st.Clear()

        ' One 8-byte zero array serves as filler for every record built below. Arrays are
        ' references, so all those records point at the same array.
        Dim w_byte_zero1(7) As Byte


        w_byte_zero1(0) = 0
        w_byte_zero1(1) = 0
        w_byte_zero1(2) = 0
        w_byte_zero1(3) = 0
        w_byte_zero1(4) = 0
        w_byte_zero1(5) = 0
        w_byte_zero1(6) = 0
        w_byte_zero1(7) = 0

        Dim w_directory As String = AppDomain.CurrentDomain.BaseDirectory
        ' Carica_tab_satellite clears the network tables and puts its header at index 0. ReadDVBTa
        ' then appends the DVBTa header at index 1 and its networks, reading the DVBTa.dat shipped
        ' in the program's folder. This order is what WriteDVBTa expects.
        Carica_tab_satellite()
        ReadDVBTa(w_directory)


        ' This lists satellite positions held by networks other than 242 that no service uses. For
        ' example, networks at 130 and 192 with services only at 192 leave 130 in the list.
        Dim w_satpos_totali = (From tbapp1 In w_tabella2 Select tbapp1.satPos).Distinct
        Dim w_satpos1 = From tbapp2 In w_tb_network_st Where tbapp2.net_index <> 242 Select tbapp2.Orbital_pos1
        Dim w_nuovi_satpos = w_satpos1.Except(w_satpos_totali)
        Dim w_nuovi_satpos_list As List(Of Int32) = w_nuovi_satpos.ToList

        For Each w_sat In w_nuovi_satpos_list
            w_SatPos = w_sat
            ' w_SatPos selects the network. Its net_index then selects the multiplexes removed
            ' together with it.
            w_net_index = w_tb_network_st(w_tb_network_st.FindIndex(AddressOf Select_tb_network_st_orbit)).net_index

            w_tb_network_st.RemoveAll(AddressOf Select_tb_network_st_orbit)
            w_tb_multiplex_st.RemoveAll(AddressOf Select_tb_multiplex_index)
        Next

        ' The list now holds the remaining satellite networks plus those ReadDVBTa appended, and
        ' the DVBS header count is set to the total less one.
        w_tb_all_networks_st(0).dvbs_number = w_tb_network_st.Count - 1

        ' The check can remove services and favourites and split bouquets in w_tabella2 and
        ' w_tabella3. False stops the conversion here.
        If Controlla_Compatibilita_AZ() = False Then
            Return False
        End If

        If w_flag_conv <> 9 Then
            Call Richiedi_AggiornamentoPID()
        End If

        Dim w_id_multiplex As Int32

        ' Each multiplex takes the symbol rate of a PID entry at the same position and frequency.
        ' The frequency is first cut down to a multiple of 1000, so 12,345,678 looks up
        ' 12,345,000.
        For Each w_multiplex In w_tb_multiplex_st

            w_id_multiplex = -1
            w_SatPos = w_multiplex.dvb_s_orbital_pos
            w_frq = Math.Truncate(w_multiplex.frequency / 1000) * 1000

            w_id_multiplex = trasp_PID.FindIndex(AddressOf Select_tb_traspPID_satpos_frq)


            If w_id_multiplex <> -1 Then
                w_multiplex.dvb_s_symbol_rate = trasp_PID.Item(w_id_multiplex).SymRate

            End If
        Next

        Dim w_canaliprecedenti As Double = 0
        id_net_index = -1
        Dim w_idprov As Int32 = 0
        ' One provider record is made per distinct non-empty provider name. ids start at 1, names
        ' are cut to 32 characters, and name_len is taken from the cut name.
        Dim w_provider_infos = (From w_provider_info In w_tabella2 Where w_provider_info.Provider <> "" Select w_provider_info.Provider).Distinct
        Dim w_provider_infox As Object
        For Each w_provider_infox In w_provider_infos

            Dim w_provider_info As New Provider_info
            w_idprov += 1
            w_provider_info.id = w_idprov
            w_provider_info.name = Left(w_provider_infox.ToString, 32)
            w_provider_info.name_len = w_provider_info.name.Length
            w_provider_info.type = 0
            w_provider_info.Sconosciuto = w_byte_zero1
            Call w_tb_provider_info.Add(w_provider_info)
        Next

        id_genre = 0
        Dim w_genre_infos

        If flag_PID = True Then
            ' Genres come from the PID data when an update was chosen and from the services
            ' otherwise, with names cut to 20 characters.
            w_genre_infos = (From w_genre_info In trasp_PID Where w_genre_info.az_Genere <> "" Select w_genre_info.az_Genere).Distinct
        Else
            w_genre_infos = (From w_genre_info In w_tabella2 Where w_genre_info.az_Genere <> "" Select w_genre_info.az_Genere).Distinct
        End If
        Dim w_genre_infox As Object
        For Each w_genre_infox In w_genre_infos

            Dim w_genre_info As New Genre_info
            id_genre += 1
            w_genre_info.id = id_genre
            w_genre_info.name = Left(w_genre_infox.ToString, 20)
            w_genre_info.name_len = w_genre_info.name.Length
            w_genre_info.type = 0
            w_genre_info.Sconosciuto = w_byte_zero1
            Call w_tb_genre_info.Add(w_genre_info)
        Next

        id_country = 0

        Dim w_country_infos
        If flag_PID = True Then
            ' Countries follow the same choice of source and the same 20-character cut.
            w_country_infos = (From w_country_info In trasp_PID Where w_country_info.az_Nazione <> "" Select w_country_info.az_Nazione).Distinct
        Else
            w_country_infos = (From w_country_info In w_tabella2 Where w_country_info.az_Nazione <> "" Select w_country_info.az_Nazione).Distinct
        End If
        Dim w_country_infox As Object
        For Each w_country_infox In w_country_infos

            Dim w_country_info As New Country_info
            id_country += 1
            w_country_info.id = id_country
            w_country_info.name = Left(w_country_infox.ToString, 20)
            w_country_info.name_len = w_country_info.name.Length
            w_country_info.type = 0
            w_country_info.Sconosciuto = w_byte_zero1
            Call w_tb_country_info.Add(w_country_info)
        Next
        'id network_ch
        Dim w_orbital_pos As Int32 = -1
        Dim idK1 As Int32 = -1
        Dim idK2 As Int32 = -1
        Dim idK3 As Int32 = -1
        Dim w_orbital_pos1 As Int32 = -1

        ' Services are walked in position, NID and frequency order, and a new network row starts
        ' whenever the position or the NID changes. w_orbital_pos1 holds the previous position and
        ' w_orbital_pos the previous NID. For example, (192, NID 1), (192, NID 1), (192, NID 2)
        ' produce two network rows.
        For Each w_trasponders In (From w_trasponder_Service In w_tabella2 Order By w_trasponder_Service.satPos, w_trasponder_Service.NID, w_trasponder_Service.frequency)
            If w_trasponders.satPos <> w_orbital_pos1 Or w_trasponders.NID <> w_orbital_pos Then
                Dim w_network_ch_st As New Network_ch_st()
                idK1 += 1
                w_network_ch_st.idK1 = idK1


                w_SatPos = w_trasponders.satPos
                w_frq = Math.Truncate(w_trasponders.frequency / 1000) * 1000
                ' The rounded frequency finds the multiplex. On a match, the service's own
                ' frequency is replaced by the rounded value, which later steps use.
                id_multiplex = w_tb_multiplex_st.FindIndex(AddressOf Select_tb_multiplex_sat_frq)
                If id_multiplex = -1 Then
                    w_net_index = -1 ' Impossibile in quanto sarebbe in Eccezioni
                Else
                    w_net_index = w_tb_multiplex_st(id_multiplex).id_network_st
                    w_trasponders.frequency = w_frq
                End If

                ' Position 8888 maps to net_index 242 without a lookup. Any other position must
                ' find a network, or a dialog reports it and the conversion returns False.
                If w_SatPos <> 8888 Then

                    id_network = w_tb_network_st.FindIndex(AddressOf Select_tb_network_st_orbit_index)
                    If id_network = -1 Then
                        Dim w_frmEccezioni As New frmEccezioni
                        w_frmEccezioni.txtMessaggio.AppendText("Sat : " & w_trasponders.NomeSatellite & vbLf & " orbital : " & (w_trasponders.satPos / 10).ToString & IIf(w_trasponders.satPos < 0, "W", "E") & " not found")
                        w_frmEccezioni.ShowDialog()
                        Return False
                    Else
                        net_index = w_tb_network_st.Item(id_network).net_index

                        w_network_ch_st.name = w_trasponders.NomeSatellite
                        ' The satellite network is renamed to the service's satellite name.
                        w_tb_network_st.Item(id_network).Name = w_trasponders.NomeSatellite
                    End If
                Else
                    net_index = 242
                    w_network_ch_st.name = w_trasponders.NomeSatellite
                End If


                w_network_ch_st.net_index = net_index

                ' An NID of -1 is stored as 0.
                w_network_ch_st.network_id = IIf(w_trasponders.NID = -1, 0, w_trasponders.NID)
                w_network_ch_st.tp_num = 0
                w_network_ch_st.index1 = w_byte_zero1
                Call w_tb_network_ch_st.Add(w_network_ch_st)

                w_orbital_pos1 = w_trasponders.satPos
                w_orbital_pos = w_trasponders.NID
                ' This reset makes the first service of a new network always open a new
                ' transponder row.
                w_canaliprecedenti = 0

            End If

            ' A new transponder row starts whenever the frequency differs from that of the
            ' previous service in sort order, and with each new network.
            If w_trasponders.frequency <> w_canaliprecedenti Then
                Dim w_tp_ch_st As New Tp_ch_st
                idK2 += 1
                w_tp_ch_st.frequency = w_trasponders.frequency
                w_tp_ch_st.idK1 = idK1
                w_tp_ch_st.idK2 = idK2
                w_tp_ch_st.polarisation = IIf(net_index = 242, 0, w_trasponders.Polarization)
                w_tp_ch_st.rch_num = 0
                w_tp_ch_st.id = 0
                w_tp_ch_st.index1 = w_byte_zero1
                w_tp_ch_st.index2 = w_byte_zero1
                w_tp_ch_st.transport_id = w_trasponders.TID

                Call w_tb_tp_ch_st.Add(w_tp_ch_st)

                ' The list was cleared and gets one row per increment of idK1, so Item(idK1) is
                ' the current network row.
                Dim w_network_ch_st1 = w_tb_network_ch_st.Item(idK1)
                w_network_ch_st1.tp_num += 1

                w_canaliprecedenti = w_trasponders.frequency
            End If

            ' The channel key is the service's id from w_tabella2, not a counter. The favourite
            ' lookups and AdeguaTabelle_Az compare keys against those ids.
            idK3 = w_trasponders.id

            Dim w_channel_st As New Channel_st
            w_channel_st.idK3 = idK3
            w_channel_st.idK2 = idK2
            w_channel_st.idK1 = idK1
            ' This is the network key plus one, as in ReadALL_CHANNEL.
            w_channel_st.id_tp_ch = idK1 + 1
            w_channel_st.network_id = 0

            w_channel_st.channel_cnt = 0

            If flag_PID = True Then

                ' A missing NID or TID is filled from the PID entry at the same position and
                ' rounded frequency.
                If w_trasponders.NID = 0 Or w_trasponders.TID = 0 Then
                    Dim w_id_pid As Int32
                    w_id_pid = -1
                    w_SatPos = w_trasponders.satPos
                    w_frq = Math.Truncate(w_trasponders.frequency / 1000) * 1000
                    w_id_pid = trasp_PID.FindIndex(AddressOf Select_tb_traspPID_satpos_frq)
                    If w_id_pid <> -1 Then
                        w_trasponders.NID = trasp_PID.Item(w_id_pid).NID
                        w_trasponders.TID = trasp_PID.Item(w_id_pid).TID
                    End If
                End If
                ' w_key joins the fields with colons, using the frequency divided by 10000.
                ' Position 192, frequency 11,770,000, polarisation 0, TID 1, SID 2, NID 3 and type
                ' 1 give "192:1177:0:1:2:3:1".
                Dim w_key_all(12) As String
                w_key_all(0) = w_trasponders.satPos.ToString
                w_key_all(1) = ":"
                w_key_all(2) = (w_trasponders.frequency / 10000).ToString
                w_key_all(3) = ":"
                w_key_all(4) = w_trasponders.Polarization.ToString
                w_key_all(5) = ":"
                w_key_all(6) = w_trasponders.TID.ToString
                w_key_all(7) = ":"
                w_key_all(8) = w_trasponders.SID.ToString
                w_key_all(9) = ":"
                w_key_all(10) = w_trasponders.NID.ToString
                w_key_all(11) = ":"
                w_key_all(12) = w_trasponders.type.ToString
                w_key = String.Concat(w_key_all)
                w_frq = Math.Truncate(w_trasponders.frequency / 1000) * 1000
                w_polar = w_trasponders.Polarization
                w_tid = w_trasponders.TID
                w_sid = w_trasponders.SID
                w_nid = w_trasponders.NID
                w_typechannel = w_trasponders.type
                ' When a PID entry matches frequency, polarisation, TID, SID, NID and type, its
                ' PIDs, country and genre replace the service's values.
                w_id = trasp_PID.FindIndex(AddressOf Select_tb_traspPID_frq_pol_Tid_Sid_Nid_Type)

                If w_id <> -1 Then

                    w_trasponders.PCRPID = trasp_PID.Item(w_id).PCRPID
                    w_trasponders.VPID = trasp_PID.Item(w_id).VPID
                    w_trasponders.APID = trasp_PID.Item(w_id).APID
                    w_trasponders.SubtitlePD = trasp_PID.Item(w_id).SubtitlePD
                    w_trasponders.az_Nazione = trasp_PID.Item(w_id).az_Nazione
                    w_trasponders.az_Genere = trasp_PID.Item(w_id).az_Genere
                End If
            End If

            w_Country = w_trasponders.az_Nazione
            ' The country id is looked up by name, and -1 means none.
            w_id_country = w_tb_country_info.FindIndex(AddressOf Select_tb_country_name)
            If w_id_country = -1 Then
                w_channel_st.country_id = -1
            Else
                w_channel_st.country_id = w_tb_country_info.Item(w_id_country).id
            End If

            w_Provider = w_trasponders.Provider
            w_id_provider = w_tb_provider_info.FindIndex(AddressOf Select_tb_Provider_name)
            If w_id_provider = -1 Then
                w_channel_st.provider_id = -1
            Else
                w_channel_st.provider_id = w_tb_provider_info.Item(w_id_provider).id
            End If

            ' For firmware 9, genre_id takes the provider id and the genre table is not consulted.
            If version_firmware_az = 9 Then
                w_channel_st.genre_id = w_channel_st.provider_id
            Else
                w_Genre = w_trasponders.az_Genere
                w_id_genre = w_tb_genre_info.FindIndex(AddressOf Select_tb_genere_name)
                If w_id_genre = -1 Then
                    w_channel_st.genre_id = -1
                Else
                    w_channel_st.genre_id = w_tb_genre_info.Item(w_id_genre).id
                End If
            End If
            w_channel_st.net_index = net_index
            w_channel_st.freq = w_trasponders.frequency
            ' TV types 1 and 25 become 257 (&H101), and others become 258 (&H102). Rows under
            ' net_index 242 use 513 (&H201) and 514 (&H202) instead. ReadALL_CHANNEL maps only the
            ' low byte back.
            Dim w_type2 As Int32 = 0
            If w_trasponders.type = 1 Or w_trasponders.type = 25 Then
                w_type2 = IIf(net_index = 242, 513, 257)
            Else
                w_type2 = IIf(net_index = 242, 514, 258)
            End If
            w_channel_st.type = w_type2
            w_channel_st.ts_id = w_trasponders.TID
            w_channel_st.pat_version_number = 0
            w_channel_st.pmt_version_number = 0
            w_channel_st.original_network_id = w_trasponders.NID
            w_channel_st.service_id = w_trasponders.SID
            w_channel_st.polarisation = IIf(net_index = 242, 0, w_trasponders.Polarization)
            ' A PID of -1 is stored as 0, which also sets the &H10 flag below.
            w_channel_st.pmt_pid = IIf(w_trasponders.SubtitlePD = -1, 0, w_trasponders.SubtitlePD)
            w_channel_st.pcr_pid = IIf(w_trasponders.PCRPID = -1, 0, w_trasponders.PCRPID)
            w_channel_st.video_tag = 0
            w_channel_st.video_pid = IIf(w_trasponders.VPID = -1, 0, w_trasponders.VPID)
            w_channel_st.video_ecm_pid = 0
            w_channel_st.audio_tag = 0
            w_channel_st.audio_pid = IIf(w_trasponders.APID = -1, 0, w_trasponders.APID)
            w_channel_st.audio_ecm_pid = 0
            w_channel_st.audio_lang = w_byte_zero1
            w_channel_st.pdata_num = 0
            w_channel_st.ecm_pid = 0
            ' The flag collects lock &H02, skip &H08, type 25 &H40, and &H10 when the audio, video
            ' or PMT PID is 0. A locked type-25 service with video PID 0 gets &H02 Or &H40 Or &H10
            ' = &H52.
            Dim w_flag As Int32 = 0

            If w_trasponders.lock = True Then
                w_flag = w_flag Or 2
            End If
            If w_trasponders.bskip = True Then
                w_flag = w_flag Or 8
            End If

            If w_trasponders.type = 25 Then
                w_flag = w_flag Or &H40
            End If

            w_channel_st.flag = w_flag Or IIf(w_channel_st.audio_pid = 0 Or w_channel_st.video_pid = 0 Or w_channel_st.pmt_pid = 0, &H10, 0)
            w_channel_st.use_num = 0
            w_channel_st.text_info_table_type = 0
            w_channel_st.text_info_len = 0
            w_channel_st.yn_adult = 0
            w_channel_st.service_corp = 0
            w_channel_st.c_menu = 0
            w_channel_st.p_menu = 0
            w_channel_st.index1 = w_byte_zero1
            w_channel_st.index2 = w_byte_zero1

            Call w_tb_channel_st.Add(w_channel_st)
            ' idK2 is the index of the current transponder row, so its channel count grows here.
            Dim w_tb_tp_ch_st1 = w_tb_tp_ch_st.Item(idK2)

            w_tb_tp_ch_st1.rch_num = w_tb_tp_ch_st1.rch_num + 1

            ' Each channel gets one name row of type 2 and three zeroed private-data rows, which
            ' is what WriteALL_CHANNEL needs to write a 200-byte record.
            Dim w_name_st As New Name_st
            w_name_st.idK3 = idK3
            w_name_st.data = w_trasponders.NomeCanale
            w_name_st.len = w_trasponders.NomeCanale.Length
            w_name_st.type = 2
            Call w_tb_name_st.Add(w_name_st)

            ' With As New, each of the three names gets its own instance.
            Dim w_private_data_st_A, w_private_data_st_B, w_private_data_st_C As New Private_data_st
            w_private_data_st_A.idK3 = idK3
            w_private_data_st_A.ecm_pid = 0
            w_private_data_st_A.pid = 0
            w_private_data_st_A.tag = 0
            w_private_data_st_A.component_tag = 0
            Call w_tb_private_data_st.Add(w_private_data_st_A)
            w_private_data_st_B.idK3 = idK3
            w_private_data_st_B.ecm_pid = 0
            w_private_data_st_B.pid = 0
            w_private_data_st_B.tag = 0
            w_private_data_st_B.component_tag = 0
            Call w_tb_private_data_st.Add(w_private_data_st_B)
            w_private_data_st_C.idK3 = idK3
            w_private_data_st_C.ecm_pid = 0
            w_private_data_st_C.pid = 0
            w_private_data_st_C.tag = 0
            w_private_data_st_C.component_tag = 0
            Call w_tb_private_data_st.Add(w_private_data_st_C)

        Next

        Dim w_idtabella2 As Int32 = -1
        Dim w_idnetwork_ch As Int32 = -1
        Dim w_preferiti_idBouquet As Int32 = -1
        Dim w_preferiti_idFavoriteVCH As Int32 = -1

        ' Header rows (id -1 and an empty NomeCanale) start a new group, numbered from 0. Group
        ' type is 1 when the header's ServiceType is 2. Rows with id -1 and a non-empty name are
        ' skipped.
        For Each w_preferito In w_tabella3

            If w_preferito.id = -1 And w_preferito.NomeCanale = "" Then
                w_preferiti_idBouquet = w_preferiti_idBouquet + 1
                w_preferiti_idFavoriteVCH = -1
                Dim w_favorite_group_info As New Favorite_group_info
                w_favorite_group_info.id = w_preferiti_idBouquet
                w_favorite_group_info.Sconosciuto = w_byte_zero1
                w_favorite_group_info.name = w_preferito.BouquetName
                w_favorite_group_info.name_len = w_preferito.BouquetName.Length
                w_favorite_group_info.type = IIf(w_preferito.ServiceType = 2, 1, 0)
                w_favorite_group_info.num_fav = 0
                Call w_tb_favorite_group_info.Add(w_favorite_group_info)
            Else

                ' A channel row is looked up in w_tabella2 by id and in the network rows by
                ' satellite name. reserved and major_ch_num are numbered within the group from 0
                ' and 1 respectively.
                If w_preferito.id <> -1 Then
                    w_id = w_preferito.id
                    w_idtabella2 = w_tabella2.FindIndex(AddressOf Select_Tabella2_id)
                    w_SatName = w_tabella2.Item(w_idtabella2).NomeSatellite
                    w_idnetwork_ch = w_tb_network_ch_st.FindIndex(AddressOf Select_tb_Network_ch_name)

                    Dim w_favorite_vch As New Favorite_vch
                    w_preferiti_idFavoriteVCH += 1

                    w_favorite_vch.id_fav = w_preferiti_idBouquet
                    w_favorite_vch.id_fav_num = w_preferiti_idFavoriteVCH
                    w_favorite_vch.sconosciuto = w_byte_zero1
                    w_favorite_vch.reserved = w_preferiti_idFavoriteVCH
                    w_favorite_vch.major_ch_num = w_preferiti_idFavoriteVCH + 1
                    w_favorite_vch.minor_ch_num = 0
                    w_favorite_vch.net_index = w_tb_network_ch_st.Item(w_idnetwork_ch).net_index

                    w_favorite_vch.tuner_id = IIf(w_favorite_vch.net_index = 242, 1, 0)
                    w_favorite_vch.frequency = w_tabella2.Item(w_idtabella2).frequency
                    w_favorite_vch.polar = IIf(w_favorite_vch.net_index = 242, 0, w_tabella2.Item(w_idtabella2).Polarization)
                    w_favorite_vch.sconosciuto2 = w_byte_zero1
                    w_favorite_vch.service_id = w_preferito.SID
                    w_favorite_vch.original_network_id = w_preferito.NID
                    w_favorite_vch.transport_id = w_preferito.TID
                    w_favorite_vch.sconosciuto3 = w_byte_zero1
                    Call w_tb_favorite_vch.Add(w_favorite_vch)

                    ' Groups were added in order from 0, so this index is the current group.
                    ' w_tabella3 must therefore open with a header row.
                    Dim w_tb_favorite_group_info1 = w_tb_favorite_group_info.Item(w_preferiti_idBouquet)
                    w_tb_favorite_group_info1.num_fav = w_tb_favorite_group_info1.num_fav + 1
                End If
            End If
        Next

        Dim w_preferiti_idOriginalVCH As Int32 = -1
        Dim w_preferiti_idTVVCH As Int32 = -1
        Dim w_preferiti_idRADIOVCH As Int32 = -1

        ' Every service gets an original entry in the same sort order used for the channels. Types
        ' 1 and 25 also get a TV entry, type 2 a radio entry, and other types only the original
        ' one.
        For Each w_tabella2ID In (From tbapp In w_tabella2 Order By tbapp.satPos, tbapp.NID, tbapp.frequency)

            Dim w_original_vch As New Original_vch

            w_SatName = w_tabella2ID.NomeSatellite
            w_idnetwork_ch = w_tb_network_ch_st.FindIndex(AddressOf Select_tb_Network_ch_name)


            w_preferiti_idOriginalVCH = w_preferiti_idOriginalVCH + 1
            w_original_vch.frequency = w_tabella2ID.frequency
            w_original_vch.idK1 = w_preferiti_idOriginalVCH
            w_original_vch.major_ch_num = w_preferiti_idOriginalVCH + 1
            w_original_vch.minor_ch_num = 0
            w_original_vch.net_index = w_tb_network_ch_st.Item(w_idnetwork_ch).net_index
            w_original_vch.original_network_id = w_tabella2ID.NID
            w_original_vch.polar = IIf(w_tb_network_ch_st.Item(w_idnetwork_ch).net_index = 242, 0, w_tabella2ID.Polarization)
            w_original_vch.service_id = w_tabella2ID.SID
            w_original_vch.tuner_id = IIf(w_tb_network_ch_st.Item(w_idnetwork_ch).net_index = 242, 1, 0)
            w_original_vch.transport_id = w_tabella2ID.TID
            w_original_vch.sconosciuto = w_byte_zero1
            w_original_vch.sconosciuto2 = w_byte_zero1
            w_original_vch.sconosciuto3 = w_byte_zero1
            Call w_tb_original_vch.Add(w_original_vch)

            If w_tabella2ID.type = 2 Then
                Dim w_radio_vch As New Radio_vch

                w_preferiti_idRADIOVCH = w_preferiti_idRADIOVCH + 1
                w_radio_vch.frequency = w_tabella2ID.frequency
                w_radio_vch.idK1 = w_preferiti_idOriginalVCH
                w_radio_vch.major_ch_num = w_preferiti_idRADIOVCH + 1
                w_radio_vch.minor_ch_num = 0
                w_radio_vch.net_index = w_tb_network_ch_st.Item(w_idnetwork_ch).net_index
                w_radio_vch.original_network_id = w_tabella2ID.NID
                w_radio_vch.polar = IIf(w_tb_network_ch_st.Item(w_idnetwork_ch).net_index = 242, 0, w_tabella2ID.Polarization)
                w_radio_vch.service_id = w_tabella2ID.SID
                w_radio_vch.tuner_id = IIf(w_tb_network_ch_st.Item(w_idnetwork_ch).net_index = 242, 1, 0)
                w_radio_vch.transport_id = w_tabella2ID.TID
                w_radio_vch.sconosciuto = w_byte_zero1
                w_radio_vch.sconosciuto2 = w_byte_zero1
                w_radio_vch.sconosciuto3 = w_byte_zero1

                Call w_tb_radio_vch.Add(w_radio_vch)

            End If
            If w_tabella2ID.type = 1 Or w_tabella2ID.type = 25 Then
                Dim w_tv_vch As New Tv_vch
                w_preferiti_idTVVCH = w_preferiti_idTVVCH + 1
                w_tv_vch.frequency = w_tabella2ID.frequency
                w_tv_vch.idK1 = w_preferiti_idOriginalVCH
                w_tv_vch.major_ch_num = w_preferiti_idTVVCH + 1
                w_tv_vch.minor_ch_num = 0
                w_tv_vch.net_index = w_tb_network_ch_st.Item(w_idnetwork_ch).net_index
                w_tv_vch.original_network_id = w_tabella2ID.NID
                w_tv_vch.polar = IIf(w_tb_network_ch_st.Item(w_idnetwork_ch).net_index = 242, 0, w_tabella2ID.Polarization)
                w_tv_vch.service_id = w_tabella2ID.SID
                w_tv_vch.tuner_id = IIf(w_tb_network_ch_st.Item(w_idnetwork_ch).net_index = 242, 1, 0)
                w_tv_vch.transport_id = w_tabella2ID.TID
                w_tv_vch.sconosciuto = w_byte_zero1
                w_tv_vch.sconosciuto2 = w_byte_zero1
                w_tv_vch.sconosciuto3 = w_byte_zero1

                Call w_tb_tv_vch.Add(w_tv_vch)

            End If

        Next

        ' The header counts come from what was just built: groups, networks (idK1 + 1), services
        ' and TV and radio entries.
        Dim w_channel_list_st As New Channel_list_st()

        w_channel_list_st.bouquet_id = 65535
        w_channel_list_st.country_number = w_tb_country_info.Count
        w_channel_list_st.favorite_group_number = w_preferiti_idBouquet + 1
        w_channel_list_st.favorite_vnumber = 0
        w_channel_list_st.genre_number = w_tb_genre_info.Count
        w_channel_list_st.net_index = 255
        w_channel_list_st.network_num = idK1 + 1
        w_channel_list_st.original_vnumber = w_tabella2.Count
        w_channel_list_st.promo_vnumber = 0

        w_channel_list_st.provider_number = w_idprov + 1
        w_channel_list_st.radio_vnumber = w_preferiti_idRADIOVCH + 1
        w_channel_list_st.selected_tuner = 0
        w_channel_list_st.service_type = 1
        w_channel_list_st.sub_group_id = 0
        w_channel_list_st.tv_vnumber = w_preferiti_idTVVCH + 1
        w_channel_list_st.use_group_list = 0
        w_channel_list_st.user_vnumber = 0
        w_channel_list_st.vch_type = 10
        ' The file version is 9 for firmware 9 and 10 otherwise.
        If version_firmware_az = 9 Then
            w_channel_list_st.version = 9
        Else
            w_channel_list_st.version = 10
        End If

        Call w_tb_channel_list_st.Add(w_channel_list_st)


        Return True

    End Function

    ''' <summary>
    ''' Checks w_tabella2 and w_tabella3 against the file's capacities: 255 positions, 2000
    ''' providers, 50 bouquets, 200 channels per bouquet, 15000 services, 10000 non-radio, 5000
    ''' radio, and only types 1, 2 and 25. It returns True at once when all fit. Otherwise a dialog
    ''' lets the user split bouquets and recheck, drop what does not fit and return True, or give up
    ''' with False.
    ''' </summary>
    Public Function Controlla_Compatibilita_AZ() As Boolean
        'ritorno false impossibile convertire in azbox
        Controlla_Compatibilita_AZ = False
        Dim w_frmEccezioni As frmEccezioni
        Dim w_incompatibilita, w_canali, w_radio As IEnumerable(Of Trasponder_Service)
        Do
            Dim w_messaggio_errore As Boolean = False
            Dim w_messaggio_errore1 As String = String.Empty
            ' Skip(255) yields only the positions past the 255th, so a nonzero Count means more
            ' than 255 distinct positions.
            Dim w_satpos = (From w_satpos1 In w_tabella2 Select w_satpos1.satPos).Distinct.Skip(255)
            Dim w_provider = (From w_provider1 In w_tabella2 Select w_provider1.Provider).Distinct.Skip(2000)
            Dim w_preferiti = (From w_preferiti1 In w_tabella3 Select w_preferiti1.BouquetName, w_preferiti1.TypeBouquet, w_preferiti1.IDBouquet).Distinct
            Dim w_preferiti_numero As Int32 = w_preferiti.Count

            For Each w_ricordo In w_preferiti
                Dim w_ric_id As Int32 = w_ricordo.IDBouquet
                ' Header rows are left out of the count: only rows with a channel name or
                ' FavoriteType 1 are counted for each bouquet.
                Dim w_preferiti_conta_num = Aggregate w_preferiti1 In w_tabella3 Where (w_preferiti1.IDBouquet = w_ric_id) And ((w_preferiti1.NomeCanale <> "") Or (w_preferiti1.FavoriteType = 1)) Into Count()
                If w_preferiti_conta_num > 200 Then
                    Dim w_messaggio As String = String.Empty
                    w_messaggio = Replace(msg029, "XXX", w_ricordo.BouquetName)
                    w_messaggio = Replace(w_messaggio, "YYY", 200.ToString)
                    w_messaggio_errore1 &= w_messaggio & vbLf
                    w_messaggio_errore = True
                End If
            Next
            w_incompatibilita = From tbapp In w_tabella2 Where (tbapp.type <> 1) And (tbapp.type <> 2) And (tbapp.type <> 25)
            ' Skip 10000 leaves only the non-radio services beyond the 10000th, and the radio
            ' query does the same past 5000.
            w_canali = From tbapp In w_tabella2 Where (tbapp.type <> 2) Skip 10000
            w_radio = From tbapp In w_tabella2 Where (tbapp.type = 2) Skip 5000

            If w_incompatibilita.Count > 0 Then
                w_messaggio_errore1 &= msg041 & vbLf
            End If
            If w_satpos.Count > 0 Then
                w_messaggio_errore1 &= Replace(msg030, "XXX", 255.ToString) & vbLf
            End If
            If w_provider.Count > 0 Then
                w_messaggio_errore1 &= Replace(msg031, "XXX", 2000.ToString) & vbLf
            End If
            If w_preferiti_numero > 50 Then
                w_messaggio_errore1 &= Replace(msg032, "XXX", 50.ToString) & vbLf
            End If
            If w_tabella2.Count > 15000 Then
                w_messaggio_errore1 &= Replace(msg033, "XXX", 15000.ToString) & vbLf
            End If
            If w_canali.Count > 0 Then
                w_messaggio_errore1 &= Replace(msg034, "XXX", 10000.ToString) & vbLf
            End If
            If w_radio.Count > 0 Then
                w_messaggio_errore1 &= Replace(msg035, "XXX", 5000.ToString) & vbLf
            End If

            If w_messaggio_errore1 = String.Empty Then
                Return True
            Else
                w_messaggio_errore1 &= vbLf & msg036 ' --- Separa e  Prosegui
                w_frmEccezioni = New frmEccezioni
                w_frmEccezioni.txtMessaggio.AppendText(w_messaggio_errore1)
                ' The split-bouquet panel is shown only when some bouquet exceeded 200 channels.
                w_frmEccezioni.pnlDivBouquet.Visible = w_messaggio_errore
                w_frmEccezioni.Height = 400
                w_frmEccezioni.Width = 700
                w_frmEccezioni.ShowDialog()
                ' Splitting replaces w_tabella3 with SpaccaBouquet's result and runs every check
                ' again. Any other choice leaves the loop.
                If w_frmEccezioni.chkSpaccoBouquet.Checked = True Then
                    SpaccaBouquet()
                Else
                    Exit Do
                End If
            End If

        Loop
        Controlla_Compatibilita_AZ = False
        ' The dialog from the last pass decides the outcome. Tag "OK" goes on by dropping what
        ' does not fit, and any other Tag returns False.
        If w_frmEccezioni.Tag = "OK" Then

            ' The queries are lazy, so each is copied into a list before rows are removed.
            ' w_canali and w_radio are copied only after the earlier removals, so they reflect the
            ' table at that point.
            Dim w_tab2_trasponder = New List(Of Trasponder_Service)(w_incompatibilita)
            Dim w_tab2_trasporder1 As Trasponder_Service

            For Each w_tab2_trasporder1 In w_tab2_trasponder
                ' The service and every favourite row with the same id are removed through the
                ' w_idPreferiti and w_id globals.
                w_idPreferiti = w_tab2_trasporder1.id
                w_id = w_tab2_trasporder1.id
                w_tabella3.RemoveAll(AddressOf Select_tabella3_id)
                w_tabella2.RemoveAll(AddressOf Select_Tabella2_id)
            Next

            Dim w_tab2_canali = New List(Of Trasponder_Service)(w_canali)
            Dim w_tab2_canale As Trasponder_Service
            For Each w_tab2_canale In w_tab2_canali
                w_idPreferiti = w_tab2_canale.id
                w_id = w_tab2_canale.id
                w_tabella3.RemoveAll(AddressOf Select_tabella3_id)
                w_tabella2.RemoveAll(AddressOf Select_Tabella2_id)
            Next

            Dim w_tab2_radio = New List(Of Trasponder_Service)(w_radio)
            Dim w_tab2_radio1 As Trasponder_Service
            For Each w_tab2_radio1 In w_tab2_radio
                w_idPreferiti = w_tab2_radio1.id
                w_id = w_tab2_radio1.id
                w_tabella3.RemoveAll(AddressOf Select_tabella3_id)
                w_tabella2.RemoveAll(AddressOf Select_Tabella2_id)
            Next

            Dim w_tab3_preferiti1 = New List(Of Preferiti)(w_tabella3)
            ' Bouquets after the 50th are removed together with all their rows.
            Dim w_tab3_preferiti2 = (From w_preferiti2 In w_tab3_preferiti1 Select w_preferiti2.BouquetName, w_preferiti2.TypeBouquet, w_preferiti2.IDBouquet).Distinct.Skip(50)

            For Each w_tab3_preferiti3 In w_tab3_preferiti2
                w_idBouquet = w_tab3_preferiti3.IDBouquet
                w_tabella3.RemoveAll(AddressOf Select_tabella3_idBouquet)
            Next

            Dim w_tab3_preferiti4 = New List(Of Preferiti)(w_tabella3)
            Dim w_tab3_preferiti6 = From w_preferiti6 In w_tab3_preferiti4 Select w_preferiti6.BouquetName, w_preferiti6.TypeBouquet, w_preferiti6.IDBouquet Distinct

            For Each w_tab3_preferiti7 In w_tab3_preferiti6
                Dim w_idbouquet1 As Int32
                w_idbouquet1 = w_tab3_preferiti7.IDBouquet
                ' Channel rows after the 200th in each bouquet are removed one at a time by
                ' IDPreferiti.
                Dim w_tab3_preferiti8 = From tb1 In w_tab3_preferiti4 Where (tb1.IDBouquet = w_idbouquet1) And ((tb1.id <> -1) Or (tb1.FavoriteType = 1)) Skip 200
                For Each w_tab3_preferiti9 In w_tab3_preferiti8
                    w_idPreferiti = w_tab3_preferiti9.IDPreferiti
                    Dim w_idx As Int32 = w_tabella3.FindIndex(AddressOf Select_Tabella3_idPreferiti)
                    w_tabella3.RemoveAt(w_idx)
                Next

            Next

            Return True
        End If


    End Function


    ''' <summary>
    ''' Brings lists read from the files in line with edited shared tables. Channels whose idK3 is
    ''' no longer a w_tabella2 id are removed with their name, private-data, original, TV or radio
    ''' entries, and their transponder count drops. Favourites are then rebuilt from w_tabella3, and
    ''' a firmware-9 target adjusts the version and ids.
    ''' </summary>
    Public Function AdeguaTabelle_Az() As Boolean

        'Elimino tutte le condizioni di ECCEZIONI
        Dim w_byte_zero(7) As Byte

        w_byte_zero(0) = 0
        w_byte_zero(1) = 0
        w_byte_zero(2) = 0
        w_byte_zero(3) = 0
        w_byte_zero(4) = 0
        w_byte_zero(5) = 0
        w_byte_zero(6) = 0
        w_byte_zero(7) = 0
        Dim w_type As Int32 = 0

        Dim w_canaliP = From tbapp1 In w_tabella2 Select tbapp1.id
        Dim w_canaliX = From tbapp2 In w_tb_channel_st Select tbapp2.idK3

        ' Except leaves the channel keys with no matching service id. ReadALL_CHANNEL gave each
        ' service its channel's idK3, so services deleted since then show up here.
        Dim w_canali = w_canaliX.Except(w_canaliP)

        Dim w_canali_count As Int32
        Dim w_canale As UInt32

        Dim w_canali_ky_list As List(Of UInt32) = w_canali.ToList
        For Each w_canale In w_canali_ky_list
            w_idk3 = w_canale
            w_tb_name_st.RemoveAll(AddressOf select_tb_name_st_idk3)
            w_tb_private_data_st.RemoveAll(AddressOf select_tb_private_data_st_idk3)

            ' The channel is found by idK3, and its values set the globals the original, TV and
            ' radio lookups below match on.
            id_channel = w_tb_channel_st.FindIndex(AddressOf select_tb_channel_st_idk3)

            w_net_index = w_tb_channel_st(id_channel).net_index
            w_frq = w_tb_channel_st(id_channel).freq
            w_polar = w_tb_channel_st(id_channel).polarisation
            w_service_id = w_tb_channel_st(id_channel).service_id
            w_original_network_id = w_tb_channel_st(id_channel).original_network_id
            w_tid = w_tb_channel_st(id_channel).ts_id

            id_original = w_tb_original_vch.FindIndex(AddressOf Select_tb_original_vch_frq_pol_Sid_Nid_Tid)
            w_idk2 = w_tb_channel_st(id_channel).idK2
            ' Type And 3 separates TV from radio: 257 gives 1 and 258 gives 2.
            w_type = w_tb_channel_st(id_channel).type And &H3
            id_tp_ch = w_tb_tp_ch_st.FindIndex(AddressOf select_tb_tp_ch_st_idk2)
            Dim w_tb_tp_ch_st1 = w_tb_tp_ch_st.Item(id_tp_ch)
            ' The transponder loses one channel, so the rch_num written back matches the channels
            ' left.
            w_tb_tp_ch_st1.rch_num = w_tb_tp_ch_st1.rch_num - 1

            w_canali_count = w_tb_channel_st.RemoveAll(AddressOf select_tb_channel_st_idk3)

            If id_original <> -1 Then
                w_tb_original_vch.RemoveAt(id_original)
            End If

            If w_type = 1 Then
                id_tv = w_tb_tv_vch.FindIndex(AddressOf Select_tb_tv_vch_frq_pol_Sid_Nid_Tid)
                If id_tv <> -1 Then
                    w_tb_tv_vch.RemoveAt(id_tv)
                    ' The TV branch resets both counts from the list sizes, while the radio branch
                    ' below decrements the stored counts.
                    w_tb_channel_list_st(0).original_vnumber = w_tb_original_vch.Count
                    w_tb_channel_list_st(0).tv_vnumber = w_tb_tv_vch.Count
                End If
            Else
                id_radio = w_tb_radio_vch.FindIndex(AddressOf Select_tb_radio_vch_frq_pol_Sid_Nid_Tid)
                If id_radio <> -1 Then
                    w_tb_radio_vch.RemoveAt(id_radio)

                    w_tb_channel_list_st(0).original_vnumber = w_tb_channel_list_st(0).original_vnumber - 1
                    w_tb_channel_list_st(0).radio_vnumber = w_tb_channel_list_st(0).radio_vnumber - 1

                End If
            End If

        Next

        'Elimino tutte le condizioni di ECCEZIONI  preferiti inesistenti

        Call w_tb_favorite_group_info.Clear()
        ' Favourites are rebuilt from w_tabella3 in the same way as in Conversione_AZ, so any
        ' edits to bouquets reach the file.
        Call w_tb_favorite_vch.Clear()

        Dim w_id_tabella2 As Int32 = -1
        Dim w_id_network_ch_st As Int32 = -1
        Dim w_id_group As Int32 = -1
        Dim w_id_vch As Int32 = -1
        For Each w_tb3_preferiti In w_tabella3
            If w_tb3_preferiti.id = -1 And w_tb3_preferiti.NomeCanale = "" Then
                w_id_group += 1
                w_id_vch = -1
                Dim w_fav_group_info As New Favorite_group_info
                w_fav_group_info.Sconosciuto = w_byte_zero
                w_fav_group_info.id = w_id_group
                w_fav_group_info.name = w_tb3_preferiti.BouquetName
                w_fav_group_info.name_len = w_tb3_preferiti.BouquetName.Length
                w_fav_group_info.type = IIf(w_tb3_preferiti.ServiceType = 2, 1, 0)
                w_fav_group_info.num_fav = 0
                Call w_tb_favorite_group_info.Add(w_fav_group_info)
                ' The stored group count is updated with every header, ending as the number of
                ' groups.
                w_tb_channel_list_st(0).favorite_group_number = w_id_group + 1
            Else

                If w_tb3_preferiti.id <> -1 Then

                    w_id = w_tb3_preferiti.id
                    w_id_tabella2 = w_tabella2.FindIndex(AddressOf Select_Tabella2_id)
                    w_SatName = w_tabella2.Item(w_id_tabella2).NomeSatellite
                    w_id_network_ch_st = w_tb_network_ch_st.FindIndex(AddressOf Select_tb_Network_ch_name)

                    Dim w_fav_vch As New Favorite_vch
                    w_id_vch = w_id_vch + 1
                    w_fav_vch.id_fav = w_id_group
                    w_fav_vch.id_fav_num = w_id_vch
                    w_fav_vch.reserved = w_id_vch
                    w_fav_vch.sconosciuto = w_byte_zero
                    w_fav_vch.sconosciuto3 = w_byte_zero
                    w_fav_vch.major_ch_num = w_id_vch + 1
                    w_fav_vch.minor_ch_num = 0
                    w_fav_vch.net_index = w_tb_network_ch_st.Item(w_id_network_ch_st).net_index

                    w_fav_vch.tuner_id = IIf(w_fav_vch.net_index = 242, 1, 0)
                    w_fav_vch.frequency = w_tabella2.Item(w_id_tabella2).frequency
                    ' Unlike Conversione_AZ, the polarisation is copied as is, even for net_index
                    ' 242.
                    w_fav_vch.polar = w_tabella2.Item(w_id_tabella2).Polarization
                    w_fav_vch.sconosciuto2 = w_byte_zero
                    w_fav_vch.service_id = w_tb3_preferiti.SID
                    w_fav_vch.original_network_id = w_tb3_preferiti.NID
                    w_fav_vch.transport_id = w_tb3_preferiti.TID
                    Call w_tb_favorite_vch.Add(w_fav_vch)

                    ' Groups are numbered from 0 in order, so w_id_group is the current group's
                    ' index, and w_tabella3 must start with a header row.
                    Dim w_tb_favorite_group_info1 = w_tb_favorite_group_info.Item(w_id_group)

                    w_tb_favorite_group_info1.num_fav = w_tb_favorite_group_info1.num_fav + 1

                End If
            End If
        Next

        ' This applies only when the target is firmware 9 and the file's version is not 9. The
        ' version becomes 9, every genre id takes the provider id, and country ids become -1.
        If version_firmware_az <> 0 AndAlso version_firmware_az <> w_tb_channel_list_st(0).version AndAlso version_firmware_az = 9 Then
            w_tb_channel_list_st(0).version = 9
            For Each w_channel_st In w_tb_channel_st
                w_channel_st.genre_id = w_channel_st.provider_id
                w_channel_st.country_id = -1
            Next
        End If

        Return True

    End Function

    Public Function AdeguaConversione_Az_E2() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Shows the PID-update dialog modally. Tag "OK" sets flag_PID and copies the dialog's tbB_PID
    ''' into trasp_PID; any other Tag clears flag_PID and leaves trasp_PID unchanged. The Using
    ''' block disposes the form on both returns.
    ''' </summary>
    Public Function Richiedi_AggiornamentoPID() As Boolean

        Using w_div_AGPID_AZ As New frmAggiornaPID
        w_div_AGPID_AZ.ShowDialog()
        If w_div_AGPID_AZ.Tag = "OK" Then
            flag_PID = True
            trasp_PID = New List(Of Trasponder_Service)(w_div_AGPID_AZ.tbB_PID)

            Return True
        Else
            flag_PID = False
            Return False
        End If
        End Using

    End Function
    ''' <summary>
    ''' Rebuilds w_tabella3 so that no bouquet holds more than 200 channel rows. The 201st row of a
    ''' bouquet starts a new header named "&lt;name&gt; (part 2)", and so on. A bouquet "Sport" with
    ''' 450 channels becomes "Sport" with 200, "Sport (part 2)" with 200 and "Sport (part 3)" with
    ''' 50.
    ''' </summary>
    Public Sub SpaccaBouquet()
        Dim w_tb3 As New List(Of Preferiti)
        Dim w_id_bouquet_name_old, w_id_bouquet_name_new As String
        Dim w_id_bouquet As Int32 = -1
        Dim w_id_preferiti As Int32 = -1
        Dim w_id_tabella3 As Int32 = -1
        Dim w_id_bouquet_part As Int32 = 1
        Dim w_preferito As Preferiti
        Dim w_id_bouquet_old As Integer = -1
        w_id_bouquet_name_old = String.Empty
        w_id_bouquet_name_new = String.Empty
        w_preferito = New Preferiti
        For Each w_preferito1 In w_tabella3

            ' A header is a row with id -1, FavoriteType 0 and an empty NomeCanale. Rows with id
            ' -1 and FavoriteType 0 but a name are not copied.
            If w_preferito1.id = -1 And w_preferito1.FavoriteType = 0 Then
                If w_preferito1.NomeCanale = "" Then
                    w_id_bouquet += 1
                    w_id_preferiti += 1
                    w_id_tabella3 = -1
                    w_id_bouquet_part = 1
                    Dim w_preferito0 As New Preferiti
                    w_preferito0 = w_preferito1
                    w_preferito0.IDBouquet = w_id_bouquet
                    w_preferito0.IDPreferiti = w_id_preferiti
                    w_id_bouquet_name_old = w_preferito0.BouquetName
                    w_id_bouquet_name_new = w_preferito0.BouquetName
                    w_tb3.Add(w_preferito0)
                End If
            Else
                w_id_tabella3 += 1
                ' The counter reaches 200 on the 201st channel of a part, so each part holds
                ' exactly 200 rows before a new header is added.
                If w_id_tabella3 = 200 Then
                    w_id_bouquet += 1
                    w_id_preferiti += 1
                    w_id_tabella3 = 0
                    w_id_bouquet_part = w_id_bouquet_part + 1
                    Dim w_preferito0 As New Preferiti
                    w_preferito0.id = -1
                    w_preferito0.IDBouquet = w_id_bouquet
                    w_preferito0.IDPreferiti = w_id_preferiti
                    w_preferito0.BouquetName = w_id_bouquet_name_old & " (part " & w_id_bouquet_part.ToString & ")"
                    w_id_bouquet_name_new = w_preferito0.BouquetName
                    w_tb3.Add(w_preferito0)
                End If

                w_id_preferiti += 1
                Dim w_preferito1b As New Preferiti
                w_preferito1b = w_preferito1
                w_preferito1b.IDBouquet = w_id_bouquet
                w_preferito1b.IDPreferiti = w_id_preferiti
                ' Every copied channel takes the name of its part, so later lookups by BouquetName
                ' see the split bouquets.
                w_preferito1b.BouquetName = w_id_bouquet_name_new

                w_tb3.Add(w_preferito1b)

            End If

        Next

        ' IDBouquet and IDPreferiti are renumbered in one pass, so both stay consecutive across
        ' the new table.
        w_tabella3 = New List(Of Preferiti)(w_tb3)

    End Sub


    ''' <summary>
    ''' The first space-separated token has its dots removed and is tested as a number, but every
    ''' branch returns 9, as the string "9".
    ''' </summary>
    Public Function DeterminaVersioneAz(ByVal versione As String) As String

        'Firmware version: 1.8 (revision 80913, 27 Nov 2011)
        ' Internal firmware version: 1.8.80913 (73695e4)

        Dim w_cambio_vs = Split(versione, " ")
        Dim w_version_numerico As String = Replace(w_cambio_vs(0), ".", "")
        If IsNumeric(w_version_numerico) Then

            If CInt(w_version_numerico) >= 94923 Then
                Return 9
            Else
                Return 9
            End If
        Else
            Return 9
        End If


    End Function
    ''' <summary>
    ''' Builds the DVBS network and multiplex lists, one default antenna per network, and the
    ''' antenna and DVBS headers from w_tabella1. The network lists are cleared first, but the
    ''' antenna lists are only appended to, so the caller clears them.
    ''' </summary>
    Public Sub Carica_tab_satellite()

        Call w_tb_all_networks_st.Clear() ' prima tabella del file binario
        Call w_tb_network_st.Clear() ' seconda  tabella del file binario
        Call w_tb_multiplex_st.Clear() ' terza tabella del file binario

        ' A 64-byte zero array is shared as filler for byte fields. The writers take only the
        ' bytes they need from it or write zeros.
        Dim w_byte_zero1(63) As Byte

        w_byte_zero1(0) = 0
        w_byte_zero1(1) = 0
        w_byte_zero1(2) = 0
        w_byte_zero1(3) = 0
        w_byte_zero1(4) = 0
        w_byte_zero1(5) = 0
        w_byte_zero1(6) = 0
        w_byte_zero1(7) = 0
        w_byte_zero1(8) = 0
        w_byte_zero1(9) = 0
        w_byte_zero1(10) = 0
        w_byte_zero1(11) = 0
        w_byte_zero1(12) = 0
        w_byte_zero1(13) = 0
        w_byte_zero1(14) = 0
        w_byte_zero1(15) = 0
        w_byte_zero1(16) = 0
        w_byte_zero1(17) = 0
        w_byte_zero1(18) = 0
        w_byte_zero1(19) = 0
        w_byte_zero1(20) = 0
        w_byte_zero1(21) = 0
        w_byte_zero1(22) = 0
        w_byte_zero1(23) = 0
        w_byte_zero1(24) = 0
        w_byte_zero1(25) = 0
        w_byte_zero1(26) = 0
        w_byte_zero1(27) = 0
        w_byte_zero1(28) = 0
        w_byte_zero1(29) = 0
        w_byte_zero1(30) = 0
        w_byte_zero1(31) = 0
        w_byte_zero1(32) = 0
        w_byte_zero1(33) = 0
        w_byte_zero1(34) = 0
        w_byte_zero1(35) = 0
        w_byte_zero1(36) = 0
        w_byte_zero1(37) = 0
        w_byte_zero1(38) = 0
        w_byte_zero1(39) = 0
        w_byte_zero1(40) = 0
        w_byte_zero1(41) = 0
        w_byte_zero1(42) = 0
        w_byte_zero1(43) = 0
        w_byte_zero1(44) = 0
        w_byte_zero1(45) = 0
        w_byte_zero1(46) = 0
        w_byte_zero1(47) = 0
        w_byte_zero1(48) = 0
        w_byte_zero1(49) = 0
        w_byte_zero1(50) = 0
        w_byte_zero1(51) = 0
        w_byte_zero1(52) = 0
        w_byte_zero1(53) = 0
        w_byte_zero1(54) = 0
        w_byte_zero1(55) = 0
        w_byte_zero1(56) = 0
        w_byte_zero1(57) = 0
        w_byte_zero1(58) = 0
        w_byte_zero1(59) = 0
        w_byte_zero1(60) = 0
        w_byte_zero1(61) = 0
        w_byte_zero1(62) = 0
        w_byte_zero1(63) = 0

        ' This is the 28-byte Reserved0 given to every new network. WriteDVBS writes it back
        ' unchanged.
        Dim w_byte_zero2(27) As Byte

        w_byte_zero2(0) = &HFF
        w_byte_zero2(1) = &HFF
        w_byte_zero2(2) = 0
        w_byte_zero2(3) = 0
        w_byte_zero2(4) = 0
        w_byte_zero2(5) = 0
        w_byte_zero2(6) = 0
        w_byte_zero2(7) = 0
        w_byte_zero2(8) = 0
        w_byte_zero2(9) = 0
        w_byte_zero2(10) = 0
        w_byte_zero2(11) = 0
        w_byte_zero2(12) = 0
        w_byte_zero2(13) = 0
        w_byte_zero2(14) = 0
        w_byte_zero2(15) = 0
        w_byte_zero2(16) = 0
        w_byte_zero2(17) = 0
        w_byte_zero2(18) = 2
        w_byte_zero2(19) = 0
        w_byte_zero2(20) = 0
        w_byte_zero2(21) = 0
        w_byte_zero2(22) = 0
        w_byte_zero2(23) = 0
        w_byte_zero2(24) = 0
        w_byte_zero2(25) = 0
        w_byte_zero2(26) = 0
        w_byte_zero2(27) = 0

        Dim w_orbital_pos_old As Integer = -1
        Dim id_network_st As Int32 = 0
        Dim w_multiplex_id As Int32 = 0

        Dim w_Satelliti As Satelliti
        For Each w_Satelliti In w_tabella1

            ' Rows at position 8888 are skipped and get no network.
            If w_Satelliti.position <> 8888 Then

                ' A new network starts whenever the position differs from the previous row, so
                ' w_tabella1 must be grouped by position. Rows at 192, 192, 130, 192 give three
                ' networks, with 192 appearing twice. ids and net_index count from 1.
                If w_Satelliti.position <> w_orbital_pos_old Then

                    Dim w_network_st As New Network_st()
                    id_network_st = id_network_st + 1

                    w_network_st.id_network_st = id_network_st
                    w_network_st.net_index = id_network_st
                    w_network_st.Name = w_Satelliti.SatName
                    w_network_st.mp_num = 0
                    w_network_st.Reserved0 = w_byte_zero2

                    w_network_st.band = 0
                    w_network_st.Reserved00 = w_byte_zero1

                    w_network_st.Orbital_pos1 = w_Satelliti.position

                    w_network_st.Orbital_pos2 = 0

                    w_network_st.Reserved1 = w_byte_zero1

                    If w_network_st.Orbital_pos1 < 0 Then
                        w_network_st.Gradi = w_network_st.Orbital_pos1 / -10
                        w_network_st.pos = 1
                    Else
                        w_network_st.Gradi = w_network_st.Orbital_pos1 / 10
                        w_network_st.pos = 0
                    End If
                    Call w_tb_network_st.Add(w_network_st)
                    ' Each network gets a default antenna with the same net_index. With motor mode
                    ' 0, the decode below always takes its pass-through branch.
                    Dim w_antenna_st As New Antenna_st()

                    w_antenna_st.net_index = id_network_st
                    w_antenna_st.nit_search = 0
                    w_antenna_st.tsel = 0
                    w_antenna_st.lnb_type = 1
                    w_antenna_st.lnb_reserved = 0
                    w_antenna_st.lnb_frequency = 1
                    w_antenna_st.lnb_power = 1
                    w_antenna_st.lnb_22khz = 0
                    w_antenna_st.lnb_12V = 0
                    w_antenna_st.lnb_diseqc_10 = 0
                    w_antenna_st.lnb_diseqc_motor_mode = 0
                    w_antenna_st.lnb_diseqc_12 = 0
                    w_antenna_st.lnb_ub_freq = 1210
                    w_antenna_st.lnb_ub_id = 1
                    w_antenna_st.lnb_flag = 0
                    w_antenna_st.lnb_sconosciuto = w_byte_zero1

                    If (w_antenna_st.lnb_diseqc_motor_mode And &HF0) = 0 Then
                        w_antenna_st.lnb_diseqc_app = w_antenna_st.lnb_diseqc_10
                        w_antenna_st.lnb_motor = w_antenna_st.lnb_diseqc_motor_mode
                        w_antenna_st.lnb_comm_app = 0
                        w_antenna_st.lnb_switch1_app = 0
                        w_antenna_st.lnb_switch2_app = 0
                    Else
                        w_antenna_st.lnb_diseqc_app = 32
                        w_antenna_st.lnb_motor = w_antenna_st.lnb_diseqc_motor_mode And &HF
                        w_antenna_st.lnb_comm_app = (w_antenna_st.lnb_diseqc_motor_mode And &HF0) / 16
                        w_antenna_st.lnb_switch1_app = (w_antenna_st.lnb_diseqc_10 And &HF0) / 16
                        w_antenna_st.lnb_switch2_app = (w_antenna_st.lnb_diseqc_10 And &HF)
                    End If
                    Call w_tb_antenna_st.Add(w_antenna_st)

                    w_orbital_pos_old = w_Satelliti.position
                End If

                ' Networks were added in id order from 1, so id_network_st - 1 is the index of the
                ' current network, whose mp_num grows by one.
                Dim w_network_st1 = w_tb_network_st.Item(id_network_st - 1)
                w_network_st1.mp_num = w_network_st1.mp_num + 1
                Dim w_multiplex_st As New Multiplex_st()

                w_multiplex_st.dvb_t_channel_number = id_network_st
                w_multiplex_st.dvb_t_band_width = 0
                w_multiplex_st.atsc_channel_number = 0
                w_multiplex_st.atsc_demod_type = 0
                w_multiplex_st.sdbt_channel = 0
                w_multiplex_st.id_network_st = id_network_st

                w_multiplex_st.frequency = w_Satelliti.frequency
                w_multiplex_st.original_network_id = w_Satelliti.sp_NID
                w_multiplex_st.transport_stream_id = w_Satelliti.sp_TID
                w_multiplex_st.type = 2 ' trasponder digitale


                w_multiplex_st.dvb_s_symbol_rate = w_Satelliti.symbol_rate
                w_multiplex_st.dvb_s_fec_inner = w_Satelliti.fec_inner
                w_multiplex_st.dvb_s_polarisation = w_Satelliti.polarization
                ' we_flag is 1 when fec_inner is 0, pilot is 0 for -1 and 1 otherwise, and
                ' modulation type is 2 for modulation above 1 and 1 otherwise.
                w_multiplex_st.dvb_s_we_flag = IIf(w_Satelliti.fec_inner = 0, 1, 0)
                w_multiplex_st.dvb_s_pilot = IIf(w_Satelliti.pilot = -1, 0, 1)
                w_multiplex_st.dvb_s_orbital_pos = w_Satelliti.position
                w_multiplex_st.dvb_s_roll_off = 0
                w_multiplex_st.dvb_s_modulation_system = w_Satelliti.system
                w_multiplex_st.dvb_s_modulation_type = IIf(w_Satelliti.modulation > 1, 2, 1)
                Call w_tb_multiplex_st.Add(w_multiplex_st)
            End If
        Next

        Dim w_antenna_list_st As New Antenna_list_st()

        w_antenna_list_st.longitude = 0
        w_antenna_list_st.latitude = 0
        w_antenna_list_st.number = 0
        w_antenna_list_st.sconosciuto1 = w_byte_zero1
        ' NumSAT is the network count, which is also the number of antenna records just added.
        w_antenna_list_st.NumSAT = id_network_st
        w_antenna_list_st.sconosciuto2 = w_byte_zero1


        Call w_tb_antenna_list_st.Add(w_antenna_list_st)

        Dim w_all_networks_st As New All_networks_st()

        ' This header goes to index 0 with the network count, so ReadDVBTa appends its header at
        ' index 1 and WriteDVBTa finds it there.
        w_all_networks_st.dvbs_number = id_network_st
        w_all_networks_st.dvbc_number = 0
        w_all_networks_st.dvbt_number = 0
        w_all_networks_st.isdbt_number = 0
        w_all_networks_st.atsc_number = 0
        w_all_networks_st.number = 0

        Call w_tb_all_networks_st.Add(w_all_networks_st)

    End Sub
#End Region

End Module
