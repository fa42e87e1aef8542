' Holds the shared state and lookup data for editing satellite-receiver channel settings in
' several formats: format enums, code-to-label Hashtables filled by InizializzaHash, module-level
' lists for each format's tables with same-typed w_ lists beside them, and many one-argument
' Boolean selectors. The selectors take no criteria of their own. Each reads module fields such as
' w_frq, w_SatPos or w_net_index, so a caller sets those fields first and then hands the selector
' to a search. CercaTraduzione looks terms up in a language file. SerializzaXML and deserializeXML
' move List(Of importDati) to and from XML, and CaricaCombo and ValoreCombo bind a code table to a
' ComboBox and read the chosen code back.
Imports System.IO
Imports System.Text

Module Module1

#Region "Dichiarazione variabili"

    ''' <summary>
    ''' Members 0–6 carry the same numbers as EnumSetting and as the CodSistema codes that
    ''' CaricaSistemi lists, so a value can be cast between the two enums without a lookup. Import,
    ''' at 99, lies outside that run and has no entry in tbTipoSistema.
    ''' </summary>
    Public Enum SettingType As Int32
        Enigma2 = 0
        Neutrino = 1
        NeutrinoAz = 2
        AzBox = 3
        Spark = 4
        Spark2 = 5
        GIFly = 6
        [Import] = 99
    End Enum

    ''' <summary>
    ''' The format codes of SettingType under the names the main window compares s_Setting_Corrente
    ''' with; E_VDR is Aztrino.
    ''' </summary>
    Public Enum EnumSetting As Int32
        E_Enigma = 0
        E_Neutrino = 1
        E_VDR = 2
        E_AzBox = 3
        E_Spark_XML = 4
        E_Spark2_XML = 5
        E_GIFLY = 6
    End Enum

    ''' <summary>
    ''' Enigma2 service types (low byte of ServiceType); DVD is the H.264 HD type that the HD ON
    ''' menus set.
    ''' </summary>
    Public Enum EnumE2_servicetype As Int32
        ''' <summary>
        ''' Only three service type codes have a member. Casting any other code to this enum still
        ''' works, and ToString then gives the bare number, for example "22", not a name.
        ''' </summary>
        Digital_TV = 1
        Digital_Radio = 2
        DVD = 25
    End Enum

    Public Enum messageIcon As Int32
        Warning = 0
        Tips = 1
        info = 2
        Help = 3
        Errore = 4
        Critical = 5


    End Enum

#End Region


    ''' <summary>
    ''' Work folder for the files that go to and come from the receiver, and for the GI Fly zip.
    ''' </summary>
    Public ftpTemp As String = IO.Path.Combine(IO.Path.GetTempPath(), "ftpTemp")
    Public b_riga As Object
    Public a_riga As Object
    Public x_riga As Object
    Public i_riga As Object
    Public buffer_riga As Object
    ''' <summary>
    ''' These three are the criteria that the Select_tabella3_* selectors compare with IDBouquet,
    ''' BouquetName and IDPreferiti.
    ''' </summary>
    Public w_idBouquet As Integer
    Public w_BouquetName As String
    Public w_idPreferiti As Integer
    Public esc_NomeSatellite As String
    Public esc_SatPos As Integer
    Public wpath As String
    Public s_Lingua As String
    Public c_settings As Integer
    Public version_firmware_az As Integer = 0

    'Dichiarazione database TABELLE AZBOX
    Public Const DCI_MAX_FILE_NAME_LEN As Integer = 255
    Public Const DCIDB_MAX_SERVICE_NAME_SIZE As Integer = 64
    Public Const DCIDB_MAX_SERVICE_PROVIDER_NAME_SIZE As Integer = 64
    Public Const DCIDB_MAX_NETWORK_NAME_SIZE As Integer = 32
    Public Const DCIDB_MAX_AUDIO_ES_NUM As Integer = 16
    Public Const DCIDB_MAX_VIDEO_ES_NUM As Integer = 1
    Public Const DCIDB_MAX_USER_PRIVATE_ES_NUM As Integer = 4
    Public Const DCIDB_MAX_TELETEXT_ES_NUM As Integer = 16
    Public Const DCIDB_MAX_SUBTITLE_ES_NUM As Integer = 16
    Public Const DCIDB_MAX_CLOSEDCAPTION_ES_NUM As Integer = 8
    Public Const DCIDB_MAX_DVBDATABROADCAST_ES_NUM As Integer = 32
    Public Const DCIDB_MAX_TS_PROGRAM_NUM As Integer = 32
    Public Const MAX_CA_SYS_NUMBER As Integer = 8


    ''' <summary>
    ''' Criteria for Select_tabella2_key_Sid. keyapp1 is compared with key ignoring case, and
    ''' ToUpper is called on it, so it must not be Nothing during that search. keyapp2 is a Double
    ''' compared numerically with SID.
    ''' </summary>
    Public keyapp1 As String
    Public keyapp2 As Double
    Public Const MAX_ANTENNA As Integer = 255
    Public Const MAX_SAT_NAME_LEN As Integer = 64
    Public Const MAX_GROUP_NAME_LENGTH As Integer = 32
    Public Const MAX_SERVICE_NAME_LEN As Integer = 96
    Public Const MAX_PROVIDER_NAME_LEN As Integer = 32
    Public Const MAX_GENRE_LEN As Integer = 20
    Public Const MAX_COUNTRY_LEN As Integer = 20
    ''' <summary>
    ''' The total channel limit is the sum of the TV and radio limits: 10000 + 5000 = 15000.
    ''' </summary>
    Public Const MAX_CHANNEL As Integer = 15000
    Public Const MAX_PROMO_CHANNEL As Integer = 10
    Public Const MAX_TV_CHANNEL As Integer = 10000
    Public Const MAX_RADIO_CHANNEL As Integer = 5000
    Public Const MAX_FAV_NUM As Integer = 200
    Public Const MAX_FAV As Integer = 50
    Public Const MAX_RETURN_CHANNEL As Integer = 20
    Public Const MAX_PROVIDER As Integer = 2000
    Public Const MAX_GENRE As Integer = 300
    Public Const MAX_COUNTRY As Integer = 300
    Public Const MAX_SATELITES As Integer = 255
    Public Const MAX_NAME_COUNT As Integer = 0

    Public Const PRIVATE_DATA_MAX As Integer = 3

    ''' <summary>
    ''' Record counts for the AzBox tables, one per kind. They are plain fields, and nothing in this
    ''' module keeps them equal to the Count of the matching tb_ lists.
    ''' </summary>
    Public num_sat As Integer
    Public provider_number As Integer
    Public genre_number As Integer
    Public country_number As Integer

    Public favorite_group_number As Integer


    Public original_vnumber As Integer
    Public tv_vnumber As Integer
    Public radio_vnumber As Integer
    Public user_vnumber As Integer

    Public promo_vnumber As Integer
    Public network_num As Integer

    ''' <summary>
    ''' Criterion for the three *_vch selectors, compared with original_network_id. w_nid below is
    ''' what the Trasponder_Service selectors compare with NID.
    ''' </summary>
    Public w_original_network_id As Integer

    Public w_nid As Integer


    Public Const MAX_FAV_SPARK As Integer = 32
    Public Const MAX_FAV_NUM_SPARK As Integer = 300

    Public Const MAX_FAV_GIFLY As Integer = 63

    ''' <summary>
    ''' Code tables: each maps an Integer code to the label shown for it. They are created empty
    ''' with the module and stay empty until InizializzaHash runs, so a lookup made earlier finds
    ''' nothing.
    ''' </summary>
    Public v_AUDIO_VIDEO_TYPE As New Hashtable()
    Public v_FEC_SP As New Hashtable()
    Public v_K22_SP As New Hashtable()
    Public v_V12_SP As New Hashtable()
    Public v_LNB_SP As New Hashtable()
    Public v_MODULATION_SP As New Hashtable()
    Public v_POWER_SP As New Hashtable()
    Public v_MOTOR_SP As New Hashtable()
    Public v_POLAR_SP As New Hashtable()
    Public v_DISEQC1_0_SP As New Hashtable()
    Public v_DISEQC1_1_SP As New Hashtable()
    Public v_SAT_TYPE_SP As New Hashtable()
    Public v_TipoCanali_SP As New Hashtable()
    Public v_System_E2 As New Hashtable()
    Public v_Polarization_E2 As New Hashtable()
    Public v_Inversion_E2 As New Hashtable()
    Public v_FEC_E2 As New Hashtable()
    Public v_Modulation_E2 As New Hashtable()
    Public v_RollOff_E2 As New Hashtable()
    Public v_Pilot_E2 As New Hashtable()
    Public v_Flags_E2 As New Hashtable()
    Public v_TipoCanali_E2 As New Hashtable()
    Public v_Video_TAG_AZ As New Hashtable()
    Public v_Audio_TAG_AZ As New Hashtable()
    Public v_tab_POS As New Hashtable()
    Public v_Tab_LNB_DISEQC10_AZ As New Hashtable()
    Public v_Tab_POS_AZ As New Hashtable()
    Public v_tab_FEC_AZ As New Hashtable()
    Public v_tab_POL_AZ As New Hashtable()
    Public v_tab_MODSYS_AZ As New Hashtable()
    Public v_Tab_MODTYPE_AZ As New Hashtable()
    Public v_Tab_TIPOLNB_AZ As New Hashtable()
    Public v_Tab_TIPOUB_AZ As New Hashtable()
    Public v_Tab_LNB12V_AZ As New Hashtable()
    Public v_Tab_LNB_UB_AZ As New Hashtable()
    Public v_Tab_LNB_SW1_AZ As New Hashtable()
    Public v_Tab_LNB_SW2_AZ As New Hashtable()
    Public v_Tab_LNB_MOTOR_AZ As New Hashtable()
    Public v_mhz_AZ As New Hashtable()

    Public v_group_GI As New Hashtable()
    Public v_FEC_GI As New Hashtable()
    Public v_MODTYPE_GI As New Hashtable()
    Public v_PILOTTYPE_GI As New Hashtable()
    Public v_POLARTYPE_GI As New Hashtable()
    Public v_LNBPOWERTYPE_GI As New Hashtable()
    Public v_TONEBURSTTYPE_GI As New Hashtable()
    Public v_SWITCH22KTYPE_GI As New Hashtable()
    Public v_DISEQC10TYPE_GI As New Hashtable()
    Public v_DISEQC11TYPE_GI As New Hashtable()
    Public v_DCITUNER_GI As New Hashtable()
    Public v_MOTOR_GI As New Hashtable()
    Public v_TYPELNB_GI As New Hashtable()
    Public v_TipoCanali_GI As New Hashtable()
    Public v_TipoBand_GI As New Hashtable()
    Public v_TYPEVideo_GI As New Hashtable()
    Public v_TYPEAudio_GI As New Hashtable()
    Public v_Language_GI As New Hashtable()

    ''' <summary>
    ''' Fills the code tables in one pass. Hashtable.Add throws ArgumentException when a key is
    ''' already present, and the tables are never cleared, so a second call fails at the first entry
    ''' (v_AUDIO_VIDEO_TYPE key 0) and leaves the tables as the first call left them. CType(n,
    ''' Object) and a plain Integer argument box to the same Integer, so both spellings give equal
    ''' keys. A lookup must pass an Integer too, because a boxed Long or Short with the same number
    ''' is not equal to it.
    ''' </summary>
    Public Sub InizializzaHash()

        ' Codes 15 and 25 both carry the HEAAC label, so a search by label finds two codes.
        v_AUDIO_VIDEO_TYPE.Add(CType(0, Object), "MPEG1_VIDEO")
        v_AUDIO_VIDEO_TYPE.Add(CType(1, Object), "MPEG2_VIDEO")
        v_AUDIO_VIDEO_TYPE.Add(2, "MPEG4_VIDEO")
        v_AUDIO_VIDEO_TYPE.Add(3, "MPEG1 LAYER I")
        v_AUDIO_VIDEO_TYPE.Add(4, "MPEG1 LAYER II")
        v_AUDIO_VIDEO_TYPE.Add(5, "MP4_AUDIO")
        v_AUDIO_VIDEO_TYPE.Add(6, "PES_TTX")
        v_AUDIO_VIDEO_TYPE.Add(7, "PES_SUBTITLE")
        v_AUDIO_VIDEO_TYPE.Add(8, "PCR")
        v_AUDIO_VIDEO_TYPE.Add(9, "AC3")
        v_AUDIO_VIDEO_TYPE.Add(10, "H264")
        v_AUDIO_VIDEO_TYPE.Add(11, "MPEG4")
        v_AUDIO_VIDEO_TYPE.Add(12, "PART II")
        v_AUDIO_VIDEO_TYPE.Add(13, "VC1")
        v_AUDIO_VIDEO_TYPE.Add(14, "AAC")
        v_AUDIO_VIDEO_TYPE.Add(15, "HEAAC")
        v_AUDIO_VIDEO_TYPE.Add(16, "WMA")
        v_AUDIO_VIDEO_TYPE.Add(17, "DDPLUS")
        v_AUDIO_VIDEO_TYPE.Add(18, "DTS")
        v_AUDIO_VIDEO_TYPE.Add(19, "MMV")
        v_AUDIO_VIDEO_TYPE.Add(20, "MMA")
        v_AUDIO_VIDEO_TYPE.Add(21, "AVS")
        v_AUDIO_VIDEO_TYPE.Add(22, "MP1A_AD")
        v_AUDIO_VIDEO_TYPE.Add(23, "MP2A_AD")
        v_AUDIO_VIDEO_TYPE.Add(24, "AC3_AD")
        v_AUDIO_VIDEO_TYPE.Add(25, "HEAAC")
        v_AUDIO_VIDEO_TYPE.Add(26, "LPCM")
        v_AUDIO_VIDEO_TYPE.Add(27, "MP1A_AUX")
        v_AUDIO_VIDEO_TYPE.Add(28, "MP2A_AUX")
        v_AUDIO_VIDEO_TYPE.Add(29, "MP4A_AUX")
        v_AUDIO_VIDEO_TYPE.Add(30, "AC3_AUX")
        v_AUDIO_VIDEO_TYPE.Add(31, "AAC_AUX")
        v_AUDIO_VIDEO_TYPE.Add(32, "HEAAC_AUX")
        v_AUDIO_VIDEO_TYPE.Add(33, "WMA_AUX")
        v_AUDIO_VIDEO_TYPE.Add(34, "DDPLUS_AUX")
        v_AUDIO_VIDEO_TYPE.Add(35, "DTS_AUX")
        v_AUDIO_VIDEO_TYPE.Add(36, "LPCM_AUX")

        ' Code 0 is Auto, and 1–8 run through the rates from 1/2 up to 8/9. The lower rates 1/4 to
        ' 3/5 and 9/10 follow at 9–13, so the codes do not follow the rate order after 8.
        v_FEC_SP.Add(0, "Auto")
        v_FEC_SP.Add(1, "1/2")
        v_FEC_SP.Add(2, "2/3")
        v_FEC_SP.Add(3, "3/4")
        v_FEC_SP.Add(4, "4/5")
        v_FEC_SP.Add(5, "5/6")
        v_FEC_SP.Add(6, "6/7")
        v_FEC_SP.Add(7, "7/8")
        v_FEC_SP.Add(8, "8/9")
        v_FEC_SP.Add(9, "1/4")
        v_FEC_SP.Add(10, "1/3")
        v_FEC_SP.Add(11, "2/5")
        v_FEC_SP.Add(12, "3/5")
        v_FEC_SP.Add(13, "9/10")

        v_V12_SP.Add(CType(0, Object), "OFF")
        v_V12_SP.Add(CType(1, Object), "ON")


        ' In v_K22_SP code 0 is AUTO and OFF is 2. In v_V12_SP, v_POWER_SP and v_MOTOR_SP code 0
        ' is OFF, so the same number means different things depending on the table.
        v_K22_SP.Add(CType(0, Object), "AUTO")
        v_K22_SP.Add(CType(1, Object), "ON")
        v_K22_SP.Add(2, "OFF")

        ' The numbers inside these labels are display text only; no code here derives a frequency
        ' from them.
        v_LNB_SP.Add(CType(0, Object), "Uni.(9750/10600)")
        v_LNB_SP.Add(CType(1, Object), "Uni.(9750/10750)")
        v_LNB_SP.Add(CType(2, Object), "Low Band(9750)")
        v_LNB_SP.Add(CType(3, Object), "High Band(10600)")
        v_LNB_SP.Add(CType(4, Object), "C-Band(5150)")
        v_LNB_SP.Add(CType(5, Object), "KU Band(11300)")
        v_LNB_SP.Add(CType(6, Object), "One Cable L")
        v_LNB_SP.Add(CType(7, Object), "One Cable H")
        v_LNB_SP.Add(CType(8, Object), "KU(10000/10450)")
        v_LNB_SP.Add(CType(9, Object), "MDU-1")
        v_LNB_SP.Add(CType(10, Object), "MDU-2")
        v_LNB_SP.Add(CType(11, Object), "MDU-3")
        v_LNB_SP.Add(CType(12, Object), "MDU-4")
        v_LNB_SP.Add(CType(13, Object), "KU(10750)")
        v_LNB_SP.Add(CType(14, Object), "User")


        v_POWER_SP.Add(CType(0, Object), "OFF")
        v_POWER_SP.Add(CType(1, Object), "13")
        v_POWER_SP.Add(CType(2, Object), "18")
        v_POWER_SP.Add(CType(3, Object), "13/18")
        v_POWER_SP.Add(CType(4, Object), "13.5")
        v_POWER_SP.Add(CType(5, Object), "18.5")
        v_POWER_SP.Add(CType(6, Object), "13.5/18.5")

        v_POLAR_SP.Add(CType(0, Object), "H")
        v_POLAR_SP.Add(CType(1, Object), "V")

        v_MOTOR_SP.Add(CType(0, Object), "OFF")
        v_MOTOR_SP.Add(CType(1, Object), "DiSEqC1.2")
        v_MOTOR_SP.Add(CType(2, Object), "USALS")


        ' Both DiSEqC tables use 0 for OFF, and each other code equals the port it selects: A–D
        ' are 1–4 in the 1.0 table, and 1.1 ports 1–16 are codes 1–16.
        v_DISEQC1_0_SP.Add(CType(0, Object), "OFF")
        v_DISEQC1_0_SP.Add(CType(1, Object), "A")
        v_DISEQC1_0_SP.Add(CType(2, Object), "B")
        v_DISEQC1_0_SP.Add(CType(3, Object), "C")
        v_DISEQC1_0_SP.Add(4, "D")

        v_DISEQC1_1_SP.Add(CType(0, Object), "OFF")
        v_DISEQC1_1_SP.Add(CType(1, Object), "1")
        v_DISEQC1_1_SP.Add(CType(2, Object), "2")
        v_DISEQC1_1_SP.Add(CType(3, Object), "3")
        v_DISEQC1_1_SP.Add(4, "4")
        v_DISEQC1_1_SP.Add(5, "5")
        v_DISEQC1_1_SP.Add(6, "6")
        v_DISEQC1_1_SP.Add(7, "7")
        v_DISEQC1_1_SP.Add(8, "8")
        v_DISEQC1_1_SP.Add(9, "9")
        v_DISEQC1_1_SP.Add(10, "10")
        v_DISEQC1_1_SP.Add(11, "11")
        v_DISEQC1_1_SP.Add(12, "12")
        v_DISEQC1_1_SP.Add(13, "13")
        v_DISEQC1_1_SP.Add(14, "14")
        v_DISEQC1_1_SP.Add(15, "15")
        v_DISEQC1_1_SP.Add(16, "16")

        v_MODULATION_SP.Add(CType(0, Object), "AUTO")
        v_MODULATION_SP.Add(CType(1, Object), "QPSK")
        v_MODULATION_SP.Add(CType(2, Object), "8PSK")


        v_SAT_TYPE_SP.Add(CType(0, Object), "S")
        v_SAT_TYPE_SP.Add(CType(1, Object), "S2")
        v_SAT_TYPE_SP.Add(CType(2, Object), "T")


        v_TipoCanali_SP.Add(CType(0, Object), "TV")
        v_TipoCanali_SP.Add(CType(1, Object), "Radio")

        ' The tables for the Enigma2 transponder attributes follow, one per attribute.
        v_System_E2.Add(CType(0, Object), "DVB-S")
        v_System_E2.Add(CType(1, Object), "DVB-S2")


        ' These add L and R at codes 2 and 3. v_POLAR_SP has only H and V, so a Spark combo has no
        ' label for codes 2 and 3.
        v_Polarization_E2.Add(CType(0, Object), "H")
        v_Polarization_E2.Add(CType(1, Object), "V")
        v_Polarization_E2.Add(CType(2, Object), "L")
        v_Polarization_E2.Add(CType(3, Object), "R")

        v_Inversion_E2.Add(CType(0, Object), "Off")
        v_Inversion_E2.Add(CType(1, Object), "On")
        v_Inversion_E2.Add(CType(2, Object), "Unknown")

        ' Codes 10–14 have no entry, and 15 is none. A FEC code outside these keys leaves a bound
        ' combo empty, and ValoreCombo then returns the stored code unchanged.
        v_FEC_E2.Add(CType(0, Object), "Auto")
        v_FEC_E2.Add(CType(1, Object), "1/2")
        v_FEC_E2.Add(CType(2, Object), "2/3")
        v_FEC_E2.Add(CType(3, Object), "3/4")
        v_FEC_E2.Add(4, "5/6")
        v_FEC_E2.Add(5, "7/8")
        v_FEC_E2.Add(6, "8/9")
        v_FEC_E2.Add(7, "3/5")
        v_FEC_E2.Add(8, "4/5")
        v_FEC_E2.Add(9, "9/10")
        v_FEC_E2.Add(15, "none")

        v_Modulation_E2.Add(CType(0, Object), "Auto")
        v_Modulation_E2.Add(CType(1, Object), "QPSK")
        v_Modulation_E2.Add(CType(2, Object), "8PSK")
        v_Modulation_E2.Add(3, "QAM_16")

        v_RollOff_E2.Add(CType(0, Object), "alpha_0_35")
        v_RollOff_E2.Add(CType(1, Object), "alpha_0_25")
        v_RollOff_E2.Add(CType(2, Object), "alpha_0_20")

        v_Pilot_E2.Add(CType(0, Object), "Off")
        v_Pilot_E2.Add(CType(1, Object), "On")
        v_Pilot_E2.Add(CType(2, Object), "Unknown")

        ' Keys are powers of two. A combined value such as 6 (UseBAT plus UseNIT) has no entry of
        ' its own, so a combo bound to this table cannot show it and ValoreCombo keeps the old
        ' value.
        v_Flags_E2.Add(CType(0, Object), "Default")
        v_Flags_E2.Add(CType(1, Object), "NetworkScan")
        v_Flags_E2.Add(CType(2, Object), "UseBAT")
        v_Flags_E2.Add(CType(4, Object), "UseNIT")
        v_Flags_E2.Add(8, "SkipNITsOfKnownNetworks")


        ' The entries are added in reverse order, but a Hashtable keeps no order and CaricaCombo
        ' sorts by key. The combo therefore lists TV, Radio, Dati.
        v_TipoCanali_E2.Add(CType(2, Object), "Dati")
        v_TipoCanali_E2.Add(CType(1, Object), "Radio")
        v_TipoCanali_E2.Add(CType(0, Object), "TV")


        ' 6Mhz has code 3, so a combo sorted by key lists 8Mhz, 7Mhz, 6Mhz.
        v_mhz_AZ.Add(CType(3, Object), "6Mhz")
        v_mhz_AZ.Add(1, "8Mhz")
        v_mhz_AZ.Add(2, "7Mhz")

        ' Only tags 0, 2, 16, 27 and 234 have a label; code 0 shows a single space so that a combo
        ' row is not blank.
        v_Video_TAG_AZ.Add(0, " ")
        v_Video_TAG_AZ.Add(2, "MPEG2")
        v_Video_TAG_AZ.Add(16, "MPEG4")
        v_Video_TAG_AZ.Add(27, "h.264")
        v_Video_TAG_AZ.Add(234, "VC-1")

        ' Tags 3 and 4 share the MPEG2 label, so the label alone does not tell which tag was
        ' stored.
        v_Audio_TAG_AZ.Add(0, " ")
        v_Audio_TAG_AZ.Add(3, "MPEG2")
        v_Audio_TAG_AZ.Add(4, "MPEG2")
        v_Audio_TAG_AZ.Add(15, "ADTS")
        v_Audio_TAG_AZ.Add(17, "MPEG4")
        v_Audio_TAG_AZ.Add(128, "PCM")
        v_Audio_TAG_AZ.Add(129, "AC3")
        v_Audio_TAG_AZ.Add(130, "DTS")

        v_Tab_POS_AZ.Add(CType(0, Object), "E")
        v_Tab_POS_AZ.Add(CType(1, Object), "W")


        ' Codes 0–9 carry the same labels as v_FEC_E2, but this table has no code 15 entry.
        v_tab_FEC_AZ.Add(CType(0, Object), "Auto")
        v_tab_FEC_AZ.Add(CType(1, Object), "1/2")
        v_tab_FEC_AZ.Add(CType(2, Object), "2/3")
        v_tab_FEC_AZ.Add(3, "3/4")
        v_tab_FEC_AZ.Add(4, "5/6")
        v_tab_FEC_AZ.Add(5, "7/8")
        v_tab_FEC_AZ.Add(6, "8/9")
        v_tab_FEC_AZ.Add(7, "3/5")
        v_tab_FEC_AZ.Add(8, "4/5")
        v_tab_FEC_AZ.Add(9, "9/10")


        v_tab_POL_AZ.Add(CType(0, Object), "H")
        v_tab_POL_AZ.Add(CType(1, Object), "V")
        v_tab_POL_AZ.Add(2, "L")
        v_tab_POL_AZ.Add(3, "R")


        v_tab_MODSYS_AZ.Add(CType(0, Object), "DVB-S")
        v_tab_MODSYS_AZ.Add(CType(1, Object), "DVB-S2")


        ' There is no code 0 here, unlike v_Modulation_E2 where 0 is Auto. A stored modulation of
        ' 0 leaves a bound combo empty.
        v_Tab_MODTYPE_AZ.Add(CType(1, Object), "QPSK")
        v_Tab_MODTYPE_AZ.Add(CType(2, Object), "8PSK")

        v_Tab_TIPOLNB_AZ.Add(CType(0, Object), "User DEF")
        v_Tab_TIPOLNB_AZ.Add(CType(1, Object), "Universal")
        v_Tab_TIPOLNB_AZ.Add(CType(2, Object), "Unicable")
        v_Tab_TIPOLNB_AZ.Add(CType(3, Object), "10000/10445")


        v_Tab_TIPOUB_AZ.Add(CType(0, Object), "UB1 (1210Hz)")
        v_Tab_TIPOUB_AZ.Add(CType(1, Object), "UB2 (1420Hz)")
        v_Tab_TIPOUB_AZ.Add(CType(2, Object), "UB3 (1680Hz)")
        v_Tab_TIPOUB_AZ.Add(CType(3, Object), "UB4 (2040Hz)")
        v_Tab_TIPOUB_AZ.Add(4, "UB5 (1210Hz)")
        v_Tab_TIPOUB_AZ.Add(5, "UB6 (1420Hz)")
        v_Tab_TIPOUB_AZ.Add(6, "UB7 (1659Hz)")
        v_Tab_TIPOUB_AZ.Add(7, "UB8 (2040Hz)")


        v_Tab_LNB12V_AZ.Add(CType(0, Object), "0V")
        v_Tab_LNB12V_AZ.Add(CType(1, Object), "12V")

        ' One code holds both switch type and port: 1–4 DiSEqC 1.0, 5–6 mini, 7–22 DiSEqC 1.1
        ' ports 1–16, 23–31 switch layouts and 32 Combination. For example, 1.1 port 5 is 7 + 5 -
        ' 1 = 11.
        v_Tab_LNB_DISEQC10_AZ.Add(CType(0, Object), "OFF")
        v_Tab_LNB_DISEQC10_AZ.Add(CType(1, Object), "1.0 - LNB 1")
        v_Tab_LNB_DISEQC10_AZ.Add(CType(2, Object), "1.0 - LNB 2")
        v_Tab_LNB_DISEQC10_AZ.Add(CType(3, Object), "1.0 - LNB 3")
        v_Tab_LNB_DISEQC10_AZ.Add(4, "1.0 - LNB 4")
        v_Tab_LNB_DISEQC10_AZ.Add(5, "Mini - LNB 1")
        v_Tab_LNB_DISEQC10_AZ.Add(6, "Mini - LNB 2")
        v_Tab_LNB_DISEQC10_AZ.Add(7, "1.1 - LNB 1")
        v_Tab_LNB_DISEQC10_AZ.Add(8, "1.1 - LNB 2")
        v_Tab_LNB_DISEQC10_AZ.Add(9, "1.1 - LNB 3")
        v_Tab_LNB_DISEQC10_AZ.Add(10, "1.1 - LNB 4")
        v_Tab_LNB_DISEQC10_AZ.Add(11, "1.1 - LNB 5")
        v_Tab_LNB_DISEQC10_AZ.Add(12, "1.1 - LNB 6")
        v_Tab_LNB_DISEQC10_AZ.Add(13, "1.1 - LNB 7")
        v_Tab_LNB_DISEQC10_AZ.Add(14, "1.1 - LNB 8")
        v_Tab_LNB_DISEQC10_AZ.Add(15, "1.1 - LNB 9")
        v_Tab_LNB_DISEQC10_AZ.Add(16, "1.1 - LNB 10")
        v_Tab_LNB_DISEQC10_AZ.Add(17, "1.1 - LNB 11")
        v_Tab_LNB_DISEQC10_AZ.Add(18, "1.1 - LNB 12")
        v_Tab_LNB_DISEQC10_AZ.Add(19, "1.1 - LNB 13")
        v_Tab_LNB_DISEQC10_AZ.Add(20, "1.1 - LNB 14")
        v_Tab_LNB_DISEQC10_AZ.Add(21, "1.1 - LNB 15")
        v_Tab_LNB_DISEQC10_AZ.Add(22, "1.1 - LNB 16")
        v_Tab_LNB_DISEQC10_AZ.Add(23, "SW21-DISH1")
        v_Tab_LNB_DISEQC10_AZ.Add(24, "SW21-DISH2")
        v_Tab_LNB_DISEQC10_AZ.Add(25, "SW42-DISH1")
        v_Tab_LNB_DISEQC10_AZ.Add(26, "SW42-DISH2")
        v_Tab_LNB_DISEQC10_AZ.Add(27, "SW44-DISH1")
        v_Tab_LNB_DISEQC10_AZ.Add(28, "SW44-DISH2")
        v_Tab_LNB_DISEQC10_AZ.Add(29, "SW64-DISH1")
        v_Tab_LNB_DISEQC10_AZ.Add(30, "SW64-DISH2")
        v_Tab_LNB_DISEQC10_AZ.Add(31, "SW64-DISH3")
        v_Tab_LNB_DISEQC10_AZ.Add(32, "Combination")

        v_Tab_LNB_UB_AZ.Add(CType(0, Object), "Commit/Uncomm")
        v_Tab_LNB_UB_AZ.Add(CType(1, Object), "Uncomm/Commit")

        v_Tab_LNB_SW1_AZ.Add(CType(0, Object), "Switch A")
        v_Tab_LNB_SW1_AZ.Add(CType(1, Object), "Switch B")
        v_Tab_LNB_SW1_AZ.Add(CType(2, Object), "Switch C")
        v_Tab_LNB_SW1_AZ.Add(CType(3, Object), "Switch D")

        ' Keys start at 4, after the four entries (0–3) of v_Tab_LNB_SW1_AZ. The two tables
        ' together cover 0–19 without overlapping.
        v_Tab_LNB_SW2_AZ.Add(CType(4, Object), "Switch 1")
        v_Tab_LNB_SW2_AZ.Add(CType(5, Object), "Switch 2")
        v_Tab_LNB_SW2_AZ.Add(CType(6, Object), "Switch 3")
        v_Tab_LNB_SW2_AZ.Add(CType(7, Object), "Switch 4")
        v_Tab_LNB_SW2_AZ.Add(CType(8, Object), "Switch 5")
        v_Tab_LNB_SW2_AZ.Add(CType(9, Object), "Switch 6")
        v_Tab_LNB_SW2_AZ.Add(CType(10, Object), "Switch 7")
        v_Tab_LNB_SW2_AZ.Add(CType(11, Object), "Switch 8")
        v_Tab_LNB_SW2_AZ.Add(CType(12, Object), "Switch 9")
        v_Tab_LNB_SW2_AZ.Add(CType(13, Object), "Switch 10")
        v_Tab_LNB_SW2_AZ.Add(CType(14, Object), "Switch 11")
        v_Tab_LNB_SW2_AZ.Add(CType(15, Object), "Switch 12")
        v_Tab_LNB_SW2_AZ.Add(CType(16, Object), "Switch 13")
        v_Tab_LNB_SW2_AZ.Add(CType(17, Object), "Switch 14")
        v_Tab_LNB_SW2_AZ.Add(CType(18, Object), "Switch 15")
        v_Tab_LNB_SW2_AZ.Add(CType(19, Object), "Switch 16")


        v_Tab_LNB_MOTOR_AZ.Add(CType(0, Object), "OFF")
        v_Tab_LNB_MOTOR_AZ.Add(CType(1, Object), "DiSEqC 1.2")
        v_Tab_LNB_MOTOR_AZ.Add(CType(2, Object), "USALS")


        ' Codes 0–9 carry the same labels as v_FEC_E2 and v_tab_FEC_AZ; this table adds 10 for
        ' 6/7.
        v_FEC_GI.Add(CType(0, Object), "Auto")
        v_FEC_GI.Add(CType(1, Object), "1/2")
        v_FEC_GI.Add(CType(2, Object), "2/3")
        v_FEC_GI.Add(CType(3, Object), "3/4")
        v_FEC_GI.Add(4, "5/6")
        v_FEC_GI.Add(5, "7/8")
        v_FEC_GI.Add(6, "8/9")
        v_FEC_GI.Add(7, "3/5")
        v_FEC_GI.Add(8, "4/5")
        v_FEC_GI.Add(9, "9/10")
        v_FEC_GI.Add(10, "6/7")

        v_MODTYPE_GI.Add(CType(0, Object), "Auto")
        v_MODTYPE_GI.Add(CType(1, Object), "QPSK")
        v_MODTYPE_GI.Add(CType(2, Object), "8PSK")

        v_PILOTTYPE_GI.Add(CType(0, Object), "OFF")
        v_PILOTTYPE_GI.Add(CType(1, Object), "ON")

        v_POLARTYPE_GI.Add(CType(0, Object), "H")
        v_POLARTYPE_GI.Add(CType(1, Object), "V")
        v_POLARTYPE_GI.Add(CType(2, Object), "L")
        v_POLARTYPE_GI.Add(CType(3, Object), "R")

        v_LNBPOWERTYPE_GI.Add(CType(0, Object), "OFF")
        v_LNBPOWERTYPE_GI.Add(CType(1, Object), "AUTO")
        v_LNBPOWERTYPE_GI.Add(CType(2, Object), "14V")
        v_LNBPOWERTYPE_GI.Add(CType(3, Object), "18v")

        v_TONEBURSTTYPE_GI.Add(CType(0, Object), "NONE")
        v_TONEBURSTTYPE_GI.Add(CType(1, Object), "A")
        v_TONEBURSTTYPE_GI.Add(CType(2, Object), "B")

        ' Here 0 is OFF and 2 is AUTO, the reverse of v_K22_SP, where AUTO is 0 and OFF is 2.
        v_SWITCH22KTYPE_GI.Add(CType(0, Object), "OFF")
        v_SWITCH22KTYPE_GI.Add(CType(1, Object), "ON")
        v_SWITCH22KTYPE_GI.Add(CType(2, Object), "AUTO")


        v_DISEQC10TYPE_GI.Add(CType(0, Object), "OFF")
        v_DISEQC10TYPE_GI.Add(CType(1, Object), "A")
        v_DISEQC10TYPE_GI.Add(CType(2, Object), "B")
        v_DISEQC10TYPE_GI.Add(CType(3, Object), "C")
        v_DISEQC10TYPE_GI.Add(4, "D")

        v_DISEQC11TYPE_GI.Add(CType(0, Object), "OFF")
        v_DISEQC11TYPE_GI.Add(CType(1, Object), "1")
        v_DISEQC11TYPE_GI.Add(CType(2, Object), "2")
        v_DISEQC11TYPE_GI.Add(CType(3, Object), "3")
        v_DISEQC11TYPE_GI.Add(4, "4")
        v_DISEQC11TYPE_GI.Add(5, "5")
        v_DISEQC11TYPE_GI.Add(6, "6")
        v_DISEQC11TYPE_GI.Add(7, "7")
        v_DISEQC11TYPE_GI.Add(8, "8")
        v_DISEQC11TYPE_GI.Add(9, "9")
        v_DISEQC11TYPE_GI.Add(10, "10")
        v_DISEQC11TYPE_GI.Add(11, "11")
        v_DISEQC11TYPE_GI.Add(12, "12")
        v_DISEQC11TYPE_GI.Add(13, "13")
        v_DISEQC11TYPE_GI.Add(14, "14")
        v_DISEQC11TYPE_GI.Add(15, "15")
        v_DISEQC11TYPE_GI.Add(16, "16")

        v_DCITUNER_GI.Add(CType(0, Object), "S")
        v_DCITUNER_GI.Add(CType(1, Object), "S2")
        v_DCITUNER_GI.Add(CType(2, Object), "AUTO")


        v_MOTOR_GI.Add(CType(0, Object), "OFF")
        v_MOTOR_GI.Add(CType(1, Object), "DISEQC12")
        v_MOTOR_GI.Add(CType(2, Object), "USALS")

        v_TYPELNB_GI.Add(CType(0, Object), "Single")
        v_TYPELNB_GI.Add(CType(1, Object), "Dual")

        v_TipoCanali_GI.Add(CType(0, Object), "Tv")
        v_TipoCanali_GI.Add(CType(1, Object), "Radio")


        v_TipoBand_GI.Add(CType(0, Object), "")
        v_TipoBand_GI.Add(CType(1, Object), "C")
        v_TipoBand_GI.Add(CType(2, Object), "Ku")


        ' Code 0 is Invalid in both the video and the audio table, and codes run without gaps up
        ' to 8 for video and 17 for audio.
        v_TYPEVideo_GI.Add(CType(0, Object), "Invalid")
        v_TYPEVideo_GI.Add(CType(1, Object), "MPEG-1")
        v_TYPEVideo_GI.Add(CType(2, Object), "MPEG-2")
        v_TYPEVideo_GI.Add(CType(3, Object), "MPEG-4")
        v_TYPEVideo_GI.Add(CType(4, Object), "H.264")
        v_TYPEVideo_GI.Add(CType(5, Object), "H.263")
        v_TYPEVideo_GI.Add(CType(6, Object), "VC-1")
        v_TYPEVideo_GI.Add(CType(7, Object), "VC-1SM")
        v_TYPEVideo_GI.Add(CType(8, Object), "DivX 3.11")


        v_TYPEAudio_GI.Add(CType(0, Object), "Invalid")
        v_TYPEAudio_GI.Add(CType(1, Object), "AC3")
        v_TYPEAudio_GI.Add(CType(2, Object), "DTS")
        v_TYPEAudio_GI.Add(CType(3, Object), "MPEG-1")
        v_TYPEAudio_GI.Add(CType(4, Object), "MPEG-2")
        v_TYPEAudio_GI.Add(CType(5, Object), "CDDA")
        v_TYPEAudio_GI.Add(CType(6, Object), "PCM")
        v_TYPEAudio_GI.Add(CType(7, Object), "LPCM")
        v_TYPEAudio_GI.Add(CType(8, Object), "MP3")
        v_TYPEAudio_GI.Add(CType(9, Object), "MPEG-AAC")
        v_TYPEAudio_GI.Add(CType(10, Object), "HE-AAC")
        v_TYPEAudio_GI.Add(CType(11, Object), "RAW-AAC")
        v_TYPEAudio_GI.Add(CType(12, Object), "AAC Plus ADTS")
        v_TYPEAudio_GI.Add(CType(13, Object), "AAC Plus LOAS")
        v_TYPEAudio_GI.Add(CType(14, Object), "AC3 Plus")
        v_TYPEAudio_GI.Add(CType(15, Object), "DTS-HD")
        v_TYPEAudio_GI.Add(CType(16, Object), "WMA-STD")
        v_TYPEAudio_GI.Add(17, "WMA-PRO")


        ' Language codes run from 0 to 17, and code 0 shows "---".
        v_Language_GI.Add(CType(0, Object), "---")
        v_Language_GI.Add(CType(1, Object), "CHS")
        v_Language_GI.Add(CType(2, Object), "CHI")
        v_Language_GI.Add(CType(3, Object), "ENG")
        v_Language_GI.Add(CType(4, Object), "FRA")
        v_Language_GI.Add(CType(5, Object), "GER")
        v_Language_GI.Add(CType(6, Object), "ITA")
        v_Language_GI.Add(CType(7, Object), "SPA")
        v_Language_GI.Add(CType(8, Object), "DUT")
        v_Language_GI.Add(CType(9, Object), "TUR")
        v_Language_GI.Add(CType(10, Object), "RUS")
        v_Language_GI.Add(CType(11, Object), "DAN")
        v_Language_GI.Add(CType(12, Object), "JPN")
        v_Language_GI.Add(CType(13, Object), "SLV")
        v_Language_GI.Add(CType(14, Object), "POL")
        v_Language_GI.Add(CType(15, Object), "ARA")
        v_Language_GI.Add(CType(16, Object), "HEB")
        v_Language_GI.Add(CType(17, Object), "UKR")
    End Sub

    ''' <summary>
    ''' Looks up a term in "&lt;Lingua&gt;.lng", in the program's folder. If
    ''' the file can't be loaded the result is an empty string. If it loads but has no entry, the
    ''' result is the term, "-" and the language: for Termine "Salva" and Lingua "ENG" it is
    ''' "Salva-ENG". Parameters and result are untyped Object.
    ''' </summary>
    Public Function CercaTraduzione(ByVal Termine, ByVal Lingua)

        ' The MSXML DOM is created by ProgID and used late-bound, which needs Option Strict Off
        ' and COM on Windows. With async set to False, Load returns only after the whole file is
        ' parsed, and it returns False for a missing or malformed file.
        Dim t_Trad = CreateObject("Microsoft.XMLDOM")
        t_Trad.async = False
        Dim t_trad_target As Object = ""
        Dim node_temp As Object
        ' For Lingua "ENG" the file read is ENG.lng beside the executable; the current directory
        ' plays no part.
        If t_Trad.Load(IO.Path.Combine(Application.StartupPath, Lingua + ".lng")) Then
            ' The XPath finds the first translation element anywhere in the document whose name
            ' attribute equals Termine. Later elements with the same name are never read.
            node_temp = t_Trad.selectSingleNode("//translation [@name=""" & Termine & """]")
            If Not node_temp Is Nothing Then
                ' The text property gives the node's text together with the text of any child
                ' elements.
                t_trad_target = node_temp.text
            Else
                t_trad_target = Termine & "-" & Lingua
            End If
            node_temp = Nothing

        End If
        ' Releasing the references lets the COM document be freed once the runtime collects its
        ' wrapper; the result string does not depend on it.
        t_Trad = Nothing
        Return t_trad_target


    End Function

    '*****************************************************************************
    '*                   INSERIAMO LA DESCRIZIONE SISTEMA                        *
    '*****************************************************************************

    Public tbTipoSistema As New List(Of TipoSistema)
    ''' <summary>
    ''' Appends the seven formats with codes 0–6, the same numbers as SettingType. It does not clear
    ''' tbTipoSistema first, so each further call adds another seven entries with codes that repeat.
    ''' </summary>
    Public Sub CaricaSistemi()

        Dim i_sistema As New TipoSistema
        i_sistema.CodSistema = 0
        i_sistema.DesSistema = "Enigma2 v.4"
        tbTipoSistema.Add(i_sistema)

        ' A new instance for each entry keeps every list item distinct, whether TipoSistema is a
        ' class or a structure.
        i_sistema = New TipoSistema
        i_sistema.CodSistema = 1
        i_sistema.DesSistema = "Neutrino HD"
        tbTipoSistema.Add(i_sistema)

        i_sistema = New TipoSistema
        i_sistema.CodSistema = 2
        i_sistema.DesSistema = "Aztrino"
        tbTipoSistema.Add(i_sistema)

        i_sistema = New TipoSistema
        i_sistema.CodSistema = 3
        i_sistema.DesSistema = "AzBox"
        tbTipoSistema.Add(i_sistema)

        i_sistema = New TipoSistema
        i_sistema.CodSistema = 4
        i_sistema.DesSistema = "Spark XML"
        tbTipoSistema.Add(i_sistema)

        i_sistema = New TipoSistema
        i_sistema.CodSistema = 5
        i_sistema.DesSistema = "A3 Spark2 XML"
        tbTipoSistema.Add(i_sistema)


        i_sistema = New TipoSistema
        i_sistema.CodSistema = 6
        i_sistema.DesSistema = "GI Fly"
        tbTipoSistema.Add(i_sistema)


    End Sub


#Region "Tabelle AZBOX"

    ''' <summary>
    ''' Tables of the AzBox format, one list per record kind. The w_tb_ lists below have the same
    ''' types in the same order, giving a second set that can be filled without touching these.
    ''' </summary>
    Public tb_all_networks_st As New List(Of all_networks_st)
    Public tb_network_st As New List(Of network_st)
    Public tb_multiplex_st As New List(Of multiplex_st)
    Public tb_antenna_list_st As New List(Of antenna_list_st)
    Public tb_antenna_st As New List(Of antenna_st)
    Public tb_provider_info As New List(Of provider_info)
    Public tb_genre_info As New List(Of genre_info)
    Public tb_country_info As New List(Of country_info)
    Public tb_favorite_group_info As New List(Of favorite_group_info)

    Public tb_original_vch As New List(Of original_vch)
    Public tb_tv_vch As New List(Of tv_vch)
    Public tb_radio_vch As New List(Of radio_vch)
    Public tb_favorite_vch As New List(Of favorite_vch)
    Public tb_user_vch As New List(Of user_vch)
    Public tb_promo_vch As New List(Of promo_vch)

    Public tb_channel_st As New List(Of channel_st)
    Public tb_name_st As New List(Of name_st)

    Public tb_private_data_st As New List(Of private_data_st)
    Public tb_network_ch_st As New List(Of network_ch_st)
    Public tb_tp_ch_st As New List(Of tp_ch_st)
    Public tb_channel_list_st As New List(Of channel_list_st)


    '-------Tabella di appoggio
    Public w_tb_all_networks_st As New List(Of all_networks_st)
    Public w_tb_network_st As New List(Of network_st)
    Public w_tb_multiplex_st As New List(Of multiplex_st)
    Public w_tb_antenna_list_st As New List(Of antenna_list_st)
    Public w_tb_antenna_st As New List(Of antenna_st)
    Public w_tb_provider_info As New List(Of provider_info)
    Public w_tb_genre_info As New List(Of genre_info)
    Public w_tb_country_info As New List(Of country_info)
    Public w_tb_favorite_group_info As New List(Of favorite_group_info)

    Public w_tb_original_vch As New List(Of original_vch)
    Public w_tb_tv_vch As New List(Of tv_vch)
    Public w_tb_radio_vch As New List(Of radio_vch)
    Public w_tb_favorite_vch As New List(Of favorite_vch)
    Public w_tb_user_vch As New List(Of user_vch)
    Public w_tb_promo_vch As New List(Of promo_vch)

    Public w_tb_channel_st As New List(Of channel_st)
    Public w_tb_name_st As New List(Of name_st)

    Public w_tb_private_data_st As New List(Of private_data_st)
    Public w_tb_network_ch_st As New List(Of network_ch_st)
    Public w_tb_tp_ch_st As New List(Of tp_ch_st)
    Public w_tb_channel_list_st As New List(Of channel_list_st)
    '---Fine tabelle di appoggio

    '--variabili DCI

    Public w_net_index As Integer = -1
    Public w_service_id As Integer = -1
    Public w_id_provider As Integer = -1
    Public w_id_genre As Integer = -1
    Public id_genre As Integer = -1
    Public w_id_country As Integer = -1
    Public id_country As Integer = -1
    Public id_multiplex As Integer = -1
    Public id_network As Integer = -1
    Public id_channel As Integer = -1
    Public id_tv As Integer = -1
    Public id_radio As Integer = -1
    Public id_tp_ch As Integer = -1
    Public id_net_index As Integer = -1
    Public id_provider As Integer = -1
    Public id_original As Integer = -1
    Public id_name As Integer = -1
    Public w_id_fav As Integer = -1

    ''' <summary>
    ''' Matches on six fields at once: net_index, frequency, polar, service_id, original_network_id
    ''' and transport_id, read from w_net_index, w_frq, w_polar, w_service_id, w_original_network_id
    ''' and w_tid. All six must be set before the search. Frequency must be equal here, with no
    ''' ±1000 step. VB And evaluates every comparison even after one has failed.
    ''' </summary>
    Public Function Select_tb_original_vch_frq_pol_Sid_Nid_Tid(ByVal bk As original_vch) As Boolean
        If bk.net_index = w_net_index And bk.frequency = w_frq And bk.polar = w_polar And bk.service_id = w_service_id And bk.original_network_id = w_original_network_id And bk.transport_id = w_tid Then
            Return True
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' Same six criteria as the selector above, applied to tv_vch.
    ''' </summary>
    Public Function select_tb_tv_vch_frq_pol_Sid_Nid_Tid(ByVal bk As tv_vch) As Boolean
        If bk.net_index = w_net_index And bk.frequency = w_frq And bk.polar = w_polar And bk.service_id = w_service_id And bk.original_network_id = w_original_network_id And bk.transport_id = w_tid Then
            Return True
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' Same six criteria again, applied to radio_vch.
    ''' </summary>
    Public Function select_tb_radio_vch_frq_pol_Sid_Nid_Tid(ByVal bk As radio_vch) As Boolean
        If bk.net_index = w_net_index And bk.frequency = w_frq And bk.polar = w_polar And bk.service_id = w_service_id And bk.original_network_id = w_original_network_id And bk.transport_id = w_tid Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Shared id criterion. Select_tabella2_id, Select_tabella3_id, Select_tabella1_id,
    ''' Select_GISatellite_index and Select_DCIDBProgramNode_index all read it, so a value set for
    ''' one search is also what the others match until it is changed.
    ''' </summary>
    Public w_id As Integer = -1
    ''' <summary>
    ''' Reads w_id_fav, not the w_id declared just above.
    ''' </summary>
    Public Function select_tb_favorite_vch_idfav(ByVal bk As favorite_vch) As Boolean
        If bk.id_fav = w_id_fav Then
            Return True
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' w_idk1 is read only by select_tb_tp_ch_st_idk1. w_idk2 below serves both tp_ch_st and
    ''' channel_st, and w_idk3 serves channel_st, name_st and private_data_st, so one value set
    ''' selects in each of those tables alike.
    ''' </summary>
    Public w_idk1 As Integer = -1
    Public Function select_tb_tp_ch_st_idk1(ByVal bk As tp_ch_st) As Boolean
        If bk.idK1 = w_idk1 Then
            Return True
        Else : Return False
        End If
    End Function
    Public w_idk2 As Integer = -1
    Public Function select_tb_tp_ch_st_idk2(ByVal bk As tp_ch_st) As Boolean
        If bk.idK2 = w_idk2 Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function select_tb_channel_st_idk2(ByVal bk As channel_st) As Boolean
        If bk.idK2 = w_idk2 Then
            Return True
        Else : Return False
        End If
    End Function

    Public w_idk3 As Integer = -1
    Public Function select_tb_channel_st_idk3(ByVal bk As channel_st) As Boolean
        If bk.idK3 = w_idk3 Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function select_tb_name_st_idk3(ByVal bk As name_st) As Boolean
        If bk.idK3 = w_idk3 Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function select_tb_private_data_st_idk3(ByVal bk As private_data_st) As Boolean
        If bk.idK3 = w_idk3 Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Read only by select_tb_multiplex_st_idnetwork. Select_tb_multiplex_index and
    ''' select_tb_multiplex_frq_index compare the same id_network_st field with w_net_index instead.
    ''' </summary>
    Public w_id_network_st As Integer = -1
    Public Function select_tb_multiplex_st_idnetwork(ByVal bk As multiplex_st) As Boolean
        If bk.id_network_st = w_id_network_st Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function select_tb_antenna_st_netindex(ByVal bk As antenna_st) As Boolean
        If bk.net_index = w_net_index Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Writes the orbital position of every multiplex of network w_net_index into w_pos before the
    ''' frequency test, so w_pos changes even when the result is False. Frequency matches only at
    ''' exactly w_frq, w_frq - 1000 or w_frq + 1000: with w_frq 11747000, the values 11746000,
    ''' 11747000 and 11748000 match, and 11746500 does not. List.Find stops at the match, leaving
    ''' w_pos at its position. FindAll leaves w_pos at the last multiplex of that network it
    ''' examined.
    ''' </summary>
    Public Function select_tb_multiplex_frq_index(ByVal bk As multiplex_st) As Boolean
        If bk.id_network_st = w_net_index Then
            w_pos = bk.dvb_s_orbital_pos
            If (bk.frequency = w_frq Or bk.frequency = w_frq - 1000 Or bk.frequency = w_frq + 1000) And bk.id_network_st = w_net_index Then
                Return True
            Else : Return False
            End If
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' On a match, replaces w_frq with the stored frequency, so later tests in the same FindAll
    ''' compare against the new value. With w_frq 12000, a first match at 11000 lets a later 10000
    ''' match too, while a later 13000 no longer does. CInt throws OverflowException for a frequency
    ''' beyond the Integer range.
    ''' </summary>
    Public Function Select_tb_multiplex_sat_frq(ByVal bk As multiplex_st) As Boolean
        If bk.dvb_s_orbital_pos = w_SatPos And (bk.frequency = w_frq Or bk.frequency = w_frq - 1000 Or bk.frequency = w_frq + 1000) Then
            w_frq = CInt(bk.frequency)
            Return True
        Else : Return False

        End If
    End Function

    Public Function select_tb_provider_id(ByVal bk As provider_info) As Boolean
        If bk.id = w_id_provider Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function Select_tb_genre_id(ByVal bk As genre_info) As Boolean
        If bk.id = w_id_genre Then
            Return True
        Else : Return False
        End If
    End Function

    Public Function Select_tb_country_id(ByVal bk As country_info) As Boolean
        If bk.id = w_id_country Then
            Return True
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' Compares net_index with w_net_index; unlike Select_tb_network_st_orbit_index, -1 here
    ''' matches only rows whose net_index is itself -1.
    ''' </summary>
    Public Function Select_tb_network_ch_st_index(ByVal bk As network_ch_st) As Boolean
        If bk.net_index = w_net_index Then
            Return True
        Else : Return False
        End If
    End Function


#End Region

#Region "Tabella Grande"
    Public w_SatName As String = String.Empty
    Public w_long As Integer = -1
    ''' <summary>
    ''' w_SatPos and w_pos both hold a satellite position but are read by different selectors. For
    ''' example, Select_tabella1_SatPos reads w_SatPos and Select_tabella1_freq_possat_sr reads
    ''' w_pos, so a caller must set the one that its selector uses.
    ''' </summary>
    Public w_SatPos As Integer = -1
    Public w_sid As Integer = 0
    Public w_tid As Integer = 0
    ''' <summary>
    ''' Besides callers, select_tb_multiplex_frq_index writes this field while it scans.
    ''' </summary>
    Public w_pos As Integer = 0
    ''' <summary>
    ''' Double counterpart of w_pos, read by the two DCIDBProgramNode_V_S selectors that compare
    ''' longitude with it.
    ''' </summary>
    Public w_pos_dec As Double = 0
    Public w_frq As Integer = 0
    Public w_symbrate As Integer = 0
    ''' <summary>
    ''' w_polar is the numeric polarisation code. w_polarization below holds polarisation as text
    ''' and is read only by Select_tb_importDati_frq_pol_possat_sr_Sid.
    ''' </summary>
    Public w_polar As Integer = 0
    Public w_polarization As String = ""
    Public w_fec As Integer = 0
    Public w_Provider As String = String.Empty
    Public w_Country As String = String.Empty
    Public w_Genre As String = String.Empty
    Public w_typechannel As Integer = 0
    Public w_nomeCanale As String = ""
    Public net_index As Integer = -1
    Public w_NSpace As String = String.Empty
    Public w_service_type As Integer = -1

    ''' <summary>
    ''' Frequency must be equal here, without the ±1000 step that other frequency selectors allow.
    ''' </summary>
    Public Function Select_tabella2_Sid_Tid_Nid_Frq(ByVal bk As Trasponder_Service) As Boolean
        If bk.SID = w_sid And bk.TID = w_tid And bk.NID = w_nid And bk.frequency = w_frq Then
            Return True
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' Adds NameSpaces and type to the id test, and frequency plays no part. w_service_type starts
    ''' at -1, so it must be set before this search.
    ''' </summary>
    Public Function Select_tabella2_Sid_Tid_Nid_NSpace_SType(ByVal bk As Trasponder_Service) As Boolean
        If bk.SID = w_sid And bk.TID = w_tid And bk.NID = w_nid And bk.NameSpaces = w_NSpace And bk.type = w_service_type Then
            Return True
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' w_service_key is the criterion of Select_spService_service_key. Select_tabella2_key_Sid
    ''' below reads keyapp1 and keyapp2, not w_key.
    ''' </summary>
    Public w_key As String = String.Empty
    Public w_service_key As Integer = -1
    ''' <summary>
    ''' Calls ToUpper on both bk.key and keyapp1, so a Nothing in either throws
    ''' NullReferenceException. Case is ignored, so "abc" matches "ABC". SID is compared numerically
    ''' with the Double keyapp2.
    ''' </summary>
    Public Function Select_tabella2_key_Sid(ByVal bk As Trasponder_Service) As Boolean
        If bk.key.ToUpper = keyapp1.ToUpper And bk.SID = keyapp2 Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function Select_tabella2_id(ByVal bk As Trasponder_Service) As Boolean
        If bk.id = w_id Then
            Return True
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' Position comes from w_pos here, not from w_SatPos.
    ''' </summary>
    Public Function Select_tabella2_Sid_Tid_SatPos_Nid(ByVal bk As Trasponder_Service) As Boolean
        If bk.SID = w_sid And bk.TID = w_tid And bk.satPos = w_pos And bk.NID = w_nid Then
            Return True
        Else : Return False
        End If
    End Function

    Public Function Select_tb_Network_ch_name(ByVal bk As network_ch_st) As Boolean
        If bk.name = w_SatName Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' A w_net_index of -1 acts as a wildcard. With w_SatPos 130 and w_net_index -1, every
    ''' network_st at that orbital position matches. With w_net_index 2, only the one whose
    ''' net_index is 2 matches.
    ''' </summary>
    Public Function Select_tb_network_st_orbit_index(ByVal bk As network_st) As Boolean
        If bk.Orbital_pos1 = w_SatPos And (bk.net_index = w_net_index Or w_net_index = -1) Then

            Return True
        Else : Return False
        End If
    End Function
    Public Function Select_tb_network_st_orbit(ByVal bk As network_st) As Boolean
        If bk.Orbital_pos1 = w_SatPos Then

            Return True
        Else : Return False
        End If
    End Function
    Public Function Select_tb_network_st_netindext(ByVal bk As network_st) As Boolean
        If bk.net_index = w_net_index Then

            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' The provider, country and genre name selectors compare whole names with w_Provider,
    ''' w_Country and w_Genre, which start empty.
    ''' </summary>
    Public Function Select_tb_Provider_name(ByVal bk As provider_info) As Boolean
        If bk.name = w_Provider Then
            Return True
        Else : Return False
        End If
    End Function

    Public Function Select_tb_country_name(ByVal bk As country_info) As Boolean
        If bk.name = w_Country Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function Select_tb_genere_name(ByVal bk As genre_info) As Boolean
        If bk.name = w_Genre Then
            Return True
        Else : Return False
        End If
    End Function

#End Region

#Region "Tabelle Neutrino"
    ''' <summary>
    ''' The Select_tabella3_* selectors read w_idBouquet, w_BouquetName and w_idPreferiti, declared
    ''' near the top of the module, and the shared w_id.
    ''' </summary>
    Public Function Select_tabella3_idBouquet(ByVal s As Preferiti) As Boolean
        If s.IDBouquet = w_idBouquet Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function Select_tabella3_BouquetName(ByVal s As Preferiti) As Boolean
        If s.BouquetName = w_BouquetName Then
            Return True
        Else : Return False
        End If
    End Function

    Public Function Select_Tabella3_idPreferiti(ByVal s As Preferiti) As Boolean
        If s.IDPreferiti = w_idPreferiti Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function Select_tabella3_id(ByVal s As Preferiti) As Boolean
        If s.id = w_id Then
            Return True
        Else : Return False
        End If
    End Function

    Public Function Select_tabella1_id(ByVal s As Satelliti) As Boolean
        If s.id = w_id Then
            Return True
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' Reads w_SatPos, while the two frequency selectors below read position from w_pos.
    ''' </summary>
    Public Function Select_tabella1_SatPos(ByVal s As Satelliti) As Boolean
        If s.position = w_SatPos Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Frequency uses the ±1000 step, position comes from w_pos and symbol rate must be equal. The
    ''' selector below adds polarisation and FEC to the same test.
    ''' </summary>
    Public Function Select_tabella1_freq_possat_sr(ByVal s As Satelliti) As Boolean
        If ((s.frequency = w_frq - 1000) Or (s.frequency = w_frq) Or (s.frequency = w_frq + 1000)) And s.position = w_pos And s.symbol_rate = w_symbrate Then
            Return True
        Else : Return False
        End If
    End Function
    Public Function Select_tabella1_freq_possat_sr_pol_fec(ByVal s As Satelliti) As Boolean
        If ((s.frequency = w_frq - 1000) Or (s.frequency = w_frq) Or (s.frequency = w_frq + 1000)) And s.position = w_pos And s.symbol_rate = w_symbrate And s.polarization = w_polar And s.fec_inner = w_fec Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Tabella1 holds Satelliti, Tabella2 holds Trasponder_Service and Tabella3 holds Preferiti.
    ''' w_tabella1 to w_tabella3 are second lists of the same types.
    ''' </summary>
    Public Tabella1 As New List(Of Satelliti)
    Public Tabella2 As New List(Of Trasponder_Service)
    Public Tabella3 As New List(Of Preferiti)

    '-------Tabella di appoggio
    Public w_tabella1 As New List(Of Satelliti)
    Public w_tabella2 As New List(Of Trasponder_Service)
    Public w_tabella3 As New List(Of Preferiti)
    '---Fine tabelle di appoggio
    Public trasp_PID As New List(Of Trasponder_Service)

    ''' <summary>
    ''' Also requires type to equal w_typechannel, so a TV and a radio service with the same ids do
    ''' not both match.
    ''' </summary>
    Public Function Select_tb_traspPID_frq_pol_Tid_Sid_Nid_Type(ByVal s As Trasponder_Service) As Boolean
        If ((s.frequency = w_frq - 1000) Or (s.frequency = w_frq) Or (s.frequency = w_frq + 1000)) And s.Polarization = w_polar And s.TID = w_tid And s.SID = w_sid And s.NID = w_nid And s.type = w_typechannel Then
            Return True
        Else : Return False
        End If
    End Function
    Public trasp_PID_GI As New List(Of importDati)
    ''' <summary>
    ''' Compares exactly: frequency without the ±1000 step, polarisation as text against
    ''' w_polarization and position against w_pos.
    ''' </summary>
    Public Function Select_tb_importDati_frq_pol_possat_sr_Sid(ByVal s As importDati) As Boolean
        If s.freq = w_frq And s.pol = w_polarization And s.possat = w_pos And s.sr = w_symbrate And s.SID = w_sid Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Runs the same test as Select_tabella2_satpos_frq below; both take position from w_SatPos and
    ''' allow the ±1000 frequency step.
    ''' </summary>
    Public Function Select_tb_traspPID_satpos_frq(ByVal s As Trasponder_Service) As Boolean
        If s.satPos = w_SatPos And (s.frequency = w_frq - 1000 Or s.frequency = w_frq Or s.frequency = w_frq + 1000) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Select_tabella2_satpos_frq(ByVal s As Trasponder_Service) As Boolean
        If s.satPos = w_SatPos And (s.frequency = w_frq - 1000 Or s.frequency = w_frq Or s.frequency = w_frq + 1000) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Select_tabella2_satpos(ByVal s As Trasponder_Service) As Boolean
        If s.satPos = w_SatPos Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same network test as select_tb_multiplex_frq_index, but without the frequency check and
    ''' without writing w_pos.
    ''' </summary>
    Public Function Select_tb_multiplex_index(ByVal s As multiplex_st) As Boolean
        If s.id_network_st = w_net_index Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "TestataSatelliteSparkEnigma"
    ''' <summary>
    ''' sp_Satellite and sp_service both carry sat_key and tp_key, so a single value in w_sat_key or
    ''' w_tp_key selects in either table through the matching selector.
    ''' </summary>
    Public Function Select_spService_service_key(ByVal s As sp_service) As Boolean
        If s.service_key = w_service_key Then
            Return True
        Else
            Return False
        End If
    End Function
    Public w_sat_key As Integer = -1
    Public Function Select_spSatellite_satkey(ByVal s As sp_Satellite) As Boolean
        If s.sat_key = w_sat_key Then
            Return True
        Else
            Return False
        End If
    End Function
    Public w_tp_key As Integer = -1
    Public Function Select_spSatellite_TPkey(ByVal s As sp_Satellite) As Boolean
        If s.tp_key = w_tp_key Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Matches name and exact frequency. w_SatName is also read by Select_tb_Network_ch_name and
    ''' Select_GISatellite_Satname_Long, so it can be set once for searches in all three tables.
    ''' </summary>
    Public Function Select_spSatellite_Satname_frq(ByVal s As sp_Satellite) As Boolean
        If s.name = w_SatName And s.frequency = w_frq Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Select_spService_TPkey(ByVal s As sp_service) As Boolean
        If s.tp_key = w_tp_key Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Select_spService_satkey(ByVal s As sp_service) As Boolean
        If s.sat_key = w_sat_key Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Lists searched by the sp selectors above; the w_tb_ lists below have the same types.
    ''' </summary>
    Public tb_spSatellite As New List(Of sp_Satellite)
    Public tb_spService As New List(Of sp_service)


    '-------Tabella di appoggio
    Public w_tb_spSatellite As New List(Of sp_Satellite)
    Public w_tb_spService As New List(Of sp_service)
    '---Fine tabelle di appoggio

#End Region

#Region "Tabelle GI"

    ''' <summary>
    ''' Matches on Name alone; no longitude is compared.
    ''' </summary>
    Public Function Select_GISatellite_Satname_Long(ByVal s As gi_SateInfo) As Boolean
        If s.Name = w_SatName Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Select_GISatellite_index(ByVal s As gi_SateInfo) As Boolean
        If s.SateInfo_index = w_id Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Compares Antenna_Index with w_sat_key. The GI transponder and programme-node selectors
    ''' compare their SateInfo index with the same field.
    ''' </summary>
    Public Function Select_GIantennaConfig_satkey(ByVal s As gi_AntennaConfig) As Boolean
        If s.Antenna_Index = w_sat_key Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Both indexes must match: SateInfo_index with w_sat_key and Trasponder_index with w_tp_key.
    ''' </summary>
    Public Function Select_GiTrasponder_Tp_sat(ByVal s As gi_Trasponder) As Boolean
        If s.SateInfo_index = w_sat_key And s.Trasponder_index = w_tp_key Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function Select_GiTrasponder_satkey(ByVal s As gi_Trasponder) As Boolean
        If s.SateInfo_index = w_sat_key Then
            Return True
        Else
            Return False
        End If
    End Function

    Public w_tb_gi_SateInfo As New List(Of gi_SateInfo)
    Public w_tb_gi_AntennaConfig As New List(Of gi_AntennaConfig)
    Public w_tb_gi_Trasponder As New List(Of gi_Trasponder)
    Public w_tb_ProgramDataBaseHeader As New List(Of ProgramDataBaseHeader)
    Public w_tb_DCIDBProgramNode_V_S As New List(Of DCIDBProgramNode_V_S)

    Public tb_gi_SateInfo As New List(Of gi_SateInfo)
    Public tb_gi_AntennaConfig As New List(Of gi_AntennaConfig)
    Public tb_gi_Trasponder As New List(Of gi_Trasponder)
    Public tb_ProgramDataBaseHeader As New List(Of ProgramDataBaseHeader)
    Public tb_DCIDBProgramNode_V_S As New List(Of DCIDBProgramNode_V_S)

    ''' <summary>
    ''' Position comes from the Integer w_pos here, while the two selectors below use the Double
    ''' w_pos_dec. Frequency must be equal in all three.
    ''' </summary>
    Public Function Select_DCIDBProgramNode_V_S_freq_pol_pos(ByVal s As DCIDBProgramNode_V_S) As Boolean
        If s.m_uFrequency_s = w_frq And s.m_uPolar_4 = w_polar And s.m_dSatLongitude = w_pos Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Select_DCIDBProgramNode_V_S_pos(ByVal s As DCIDBProgramNode_V_S) As Boolean
        If s.m_dSatLongitude = w_pos_dec Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Select_DCIDBProgramNode_V_S_pos_freq(ByVal s As DCIDBProgramNode_V_S) As Boolean
        If s.m_dSatLongitude = w_pos_dec And s.m_uFrequency_s = w_frq Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Compares SateInfoIndex with w_sat_key, the same criterion Select_GiTrasponder_satkey uses
    ''' for transponders.
    ''' </summary>
    Public Function Select_DCIDBProgramNode_V_S_satkey(ByVal s As DCIDBProgramNode_V_S) As Boolean
        If s.SateInfoIndex = w_sat_key Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function Select_DCIDBProgramNode_index(ByVal s As DCIDBProgramNode_V_S) As Boolean
        If s.Program_index = w_id Then
            Return True
        Else
            Return False
        End If
    End Function


#End Region


    Public w_flag_Conversione As Integer = -1
    ''' <summary>
    ''' Starts at 0, which is the Enigma2 code in SettingType and EnumSetting.
    ''' </summary>
    Public s_Setting_Corrente As Integer = 0
    Public flag_compare As Boolean = False
    Public flag_import As Boolean = False


    ''' <summary>
    ''' Element and attribute names for satellites XML: the satellites, sat and transponder elements
    ''' and the transponder attributes. They are fields, not constants, so they can be reassigned at
    ''' run time.
    ''' </summary>
    Public XML_SATELLITES As String = "satellites"
    Public XML_SATELLITE As String = "sat"
    Public XML_TRANSPONDER As String = "transponder"
    Public XML_ATTRIBUTE_NAME As String = "name"
    Public XML_ATTRIBUTE_POSITION As String = "position"
    Public XML_ATTRIBUTE_FLAGS As String = "flags"
    Public XML_ATTRIBUTE_FREQUENCY As String = "frequency"
    Public XML_ATTRIBUTE_SR As String = "symbol_rate"
    Public XML_ATTRIBUTE_POLARIZATION As String = "polarization"
    Public XML_ATTRIBUTE_FEC As String = "fec_inner"
    Public XML_ATTRIBUTE_INVERSION As String = "inversion"
    Public XML_ATTRIBUTE_MODULATION As String = "modulation"
    Public XML_ATTRIBUTE_SYSTEM As String = "system"
    Public XML_ATTRIBUTE_ROLLOFF As String = "rolloff"
    Public XML_ATTRIBUTE_PILOT As String = "pilot"


    ''' <summary>
    ''' Default Italian message texts, held in fields rather than constants, so they can be replaced
    ''' at run time. Several carry XXX, YYY, ZZZ or WWW markers in their text. msg021 and msg056
    ''' have the same text.
    ''' </summary>
    Public msg001 As String = "Inserire il nome del profilo"
    Public msg002 As String = "Totale satellite"
    Public msg003 As String = "Totale trasponder"
    Public msg004 As String = "Il valore SID deve essere esadecimale"
    Public msg005 As String = "Il valore AC3PID deve essere esadecimale"
    Public msg006 As String = "Il valore Text PID deve essere esadecimale"
    Public msg007 As String = "Il valore PCR PID deve essere esadecimale"
    Public msg008 As String = "Il valore Audio PID deve essere esadecimale"
    Public msg009 As String = "Il valore Video PID deve essere esadecimale"
    Public msg010 As String = "Cancellare i satelliti?"
    Public msg011 As String = "Impossibile spostare"
    Public msg012 As String = "Cancellare bouquet?"
    Public msg013 As String = "Cancellare canali?"
    Public msg014 As String = "Rinomina servizio"
    Public msg015 As String = "Profilo non cancellabile - deve esserci almeno un profilo"
    Public msg016 As String = "nuovo profilo"
    Public msg017 As String = "Impossibile aggiungere il profilo - Il nome esiste già"
    Public msg018 As String = "Inseriti"
    Public msg019 As String = "Modificati"
    Public msg020 As String = "Cancellati"
    Public msg021 As String = "Formato file non corretto"
    Public msg022 As String = "File .... vuoto o non trovato!"
    Public msg023 As String = "Questa funzione richiede una connessione internet attiva"
    Public msg024 As String = "Impossibile aggiungere la Frequenza - raggiunto il limite massimo"
    Public msg025 As String = "Impossibile aggiungere il Satellite - raggiunto il limite massimo"
    Public msg026 As String = "La struttura dei settings da convertire non presenta tutte le informazioni necessarie per la corretta codifica dei canali..."
    Public msg027 As String = "Se si sceglie 'OK PID' (consigliato) il programma caricherà da internet i dati necessari (VideoPID,AudioPid,PCRPid)"
    Public msg028 As String = "Se si sceglie 'NO PID' il programma imposterà l'opzione AutoPID = TRUE lasciando al decoder l'aggiornamento dei dati - questa opzione rallenta il cambio canale"
    Public msg029 As String = ">- Il numero massimo di canali favoriti per il bouquet XXX è superiore a YYY"
    Public msg030 As String = "- Il numero massimo di satelliti è superiore a XXX"
    Public msg031 As String = "- Il numero massimo di provider è superiore a XXX"
    Public msg032 As String = "- Il numero massimo di bouquet è superiore a XXX"
    Public msg033 As String = "- Il numero massimo di canali è superiore a XXX"
    Public msg034 As String = "- Il numero massimo di canali TV è superiore a XXX"
    Public msg035 As String = "- Il numero massimo di canali radio è superiore  a XXX"
    Public msg036 As String = "Procedere alla correzione automatica ?"
    Public msg037 As String = "Non è possibile inserire più di XXX canali"
    Public msg038 As String = "Non è possibile inserire più di XXX Bouquet"
    Public msg039 As String = "Dati importati - Premere il tasto Carica per confermare"
    Public msg040 As String = "Connessione internet assente ! impossibile terminare l'operazione"
    Public msg041 As String = "- Esistono canali non compatibili con AzBox "
    Public msg042 As String = "Importa Bouquet preferiti."
    Public msg043 As String = "Per ogni bouquet vengono importati i soli canali preferiti presenti nella lista canali."
    Public msg044 As String = "Eventuali bouquet gia inseriri verranno  cancellati"
    Public msg045 As String = "Se selezionato - premere SI - L'analisi dei canali viene ripetuta con le nuove specifiche"
    Public msg046 As String = "Connessione non riuscita"
    Public msg047 As String = "Connessione riuscita"
    Public msg048 As String = "Versione framework non compatibile - Installare Framework 3.5 o superiore"
    Public msg049 As String = "Connessione OK ma il decoder non sembra avere le caratteristiche impostate"
    Public msg050 As String = "Il campo inserito è maggiore di XXX caratteri"
    Public msg051 As String = "Connessione riuscita ma probabile password errata"
    Public msg052 As String = "Non è possibile inserire XXX in più Bouquet (gruppi)"
    Public msg053 As String = "La struttura dei settings GIFly non permette di inserire un canale in più Bouquet (gruppi)"
    Public msg054 As String = "Procedere alla correzione automatica ? (i canali ripetuti saranno rimossi dai Bouquet (gruppi)"
    Public msg055 As String = "Esportazione dati effettuata"
    Public msg056 As String = "Formato file non corretto"
    Public msg057 As String = "Importazione bouquet effettuata XXX Inseriti YYY canali preferiti XXX Inseriti ZZZ trasponder XXX Inseriti WWW canali"
    Public msg058 As String = "Il sistema GiFly prevede file di configurazione nella struttura dei settings - Si vuole importare la configurazione da un backup precedente ?"


#Region "Serializzazione"
    Public flag_PID As Boolean = False
    ''' <summary>
    ''' The serializer is built for List(Of importDati) whatever obj holds, so any other type makes
    ''' Serialize throw. The error is rethrown as a new Exception whose message holds the innermost
    ''' exception's text. The function returns True on success and never returns False; a failure
    ''' comes out only as an exception.
    ''' </summary>
    Public Function SerializzaXML(ByVal obj As Object, ByVal XmlFilePath As String) As Boolean
        Dim xmlOutput As String = ""
        Try
            Dim s As New System.Xml.Serialization.XmlSerializer(GetType(List(Of importDati)))
            Dim mStream As New MemoryStream()
            Dim w As New System.Xml.XmlTextWriter(mStream, Encoding.UTF8)

            w.Namespaces = True

            s.Serialize(w, obj)
            ' Closing the writer flushes its buffered output into the stream, so the bytes are
            ' complete before they are read back.
            w.Close()
            mStream.Close()

            ' GetBuffer returns the stream's whole internal array, which is usually longer than
            ' the data written; the unused tail is what the cut after the last > removes.
            xmlOutput = Encoding.UTF8.GetString(mStream.GetBuffer())

            'This substring replaces a poorly placed Null character
            'and Byte Order Mark being output before the "<" opening bracket. 
            xmlOutput = xmlOutput.Substring(xmlOutput.IndexOf(Convert.ToChar(60)))

            'This substring replaces a poorly placed Null character
            'after the closing root bracket.
            xmlOutput = xmlOutput.Substring(0, xmlOutput.LastIndexOf(Convert.ToChar(62)) + 1)
            ' False overwrites any existing file. Without an encoding argument the text is written
            ' as UTF-8, matching the encoding the writer put in the XML declaration.
            My.Computer.FileSystem.WriteAllText(XmlFilePath, xmlOutput, False)


        Catch ex As Exception
            Throw New Exception("Error calling ToXML. " & ex.GetBaseException.ToString)

        End Try
        Return True

    End Function
    ''' <summary>
    ''' Returns an untyped Object holding a List(Of importDati). Any failure, such as a missing
    ''' file, malformed XML or a different root element, is swallowed and an empty list comes back,
    ''' so an empty result looks the same as an empty file.
    ''' </summary>
    Public Function deserializeXML(ByVal RemotePath As String)
        Dim objReturn As New List(Of importDati)
        Try
            ' Using closes the reader also when Deserialize throws.
            Using reader As System.Xml.XmlReader = Xml.XmlReader.Create(RemotePath)
                Dim ser As New Xml.Serialization.XmlSerializer(GetType(List(Of importDati)))
                objReturn = CType(ser.Deserialize(reader), List(Of importDati))
            End Using

        Catch
        End Try
        Return objReturn

    End Function

#End Region




    ''' <summary>Fills a combo with the entries of a code table, sorted by code: Value shown, Key
    ''' as SelectedValue.</summary>
    Public Sub CaricaCombo(ByVal cb As ComboBox, ByVal tabella As Hashtable)
        ' A list, not the query itself: Mono's BindingSource resets the enumerator it is given,
        ' which a query does not allow.
        Dim bs As New BindingSource
        ' Iterating a Hashtable yields DictionaryEntry items, whose Key and Value properties are
        ' the names set below as ValueMember and DisplayMember. The keys are boxed Integers, so
        ' the sort is numeric: 2 comes before 10.
        bs.DataSource = (From tbapp In tabella Order By tbapp.key).ToList()
        cb.DataSource = bs
        cb.DisplayMember = "Value"
        cb.ValueMember = "Key"
    End Sub

    ''' <summary>
    ''' A value with no entry in the combo's table leaves the combo empty, and then the stored
    ''' value is kept.
    ''' </summary>
    Public Function ValoreCombo(ByVal cb As ComboBox, ByVal vecchio As Integer) As Integer
        If cb.SelectedValue Is Nothing Then Return vecchio
        ' SelectedValue holds the boxed Integer key and is converted implicitly to the Integer
        ' result.
        Return cb.SelectedValue
    End Function

End Module
