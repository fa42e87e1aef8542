''' <summary>
''' Holds one broadcast program's record as a flat set of values. It covers identity and table
''' versions, the video, audio, subtitle, teletext, caption and data components, service names,
''' tuner and antenna settings, and conditional-access entries. Each value lives in a private field
''' behind a public property whose getter returns the field and whose setter stores the argument
''' unchanged, with no validation, conversion or cross-field check. Counts, indexes and the lists
''' they describe are set independently, and multi-entry lists are kept as a single String or Byte
''' array whose format callers must agree on. The constructor only sets Program_index to 0, so other
''' fields start at .NET defaults (0 for numbers, Nothing for strings and arrays), and properties
''' may be set in any order.
''' </summary>
Public Class DCIDBProgramNode_V_S
    ' ‘自定义部分（不需要改，只作为保存使用）
    Private _Program_index As Integer ' int
    ' want to order

    ' interface
    Private _uONID As Integer ' ushort
    ''' <summary>
    ''' Like _uONID above, this Integer holds a 16-bit unsigned value, and 0..65535 fits without
    ''' sign trouble. Nothing here rejects a negative value or one above 65535; it is stored as
    ''' given.
    ''' </summary>
    Private _uTSID As Integer ' ushort
    Private _uSID As Integer ' ushort
    ''' <summary>
    ''' The same pattern holds for _uSID and _uLockID: Integer storage for a ushort, with no range
    ''' check on assignment.
    ''' </summary>
    Private _uLockID As Integer ' ushort 与压缩相关
    ''' <summary>
    ''' Short is signed, with a range of -32768..32767. MPEG-TS PIDs are 13-bit (0..8191), so any
    ''' real PID fits as a positive value. A caller converting a larger Integer with CShort would
    ''' get an OverflowException, not a wrapped value.
    ''' </summary>
    Private _pmt_pid As Short ' ushort
    Private _pcr_pid As Short ' ushort
    ''' <summary>
    ''' A PSI version_number is 5 bits, so real versions are 0..31. The Byte accepts 0..255, and the
    ''' class does not compare this value with _pmt_version or any other version field.
    ''' </summary>
    Private _pat_version As Byte ' byte
    Private _pmt_version As Byte ' byte
    ''' <summary>
    ''' These Byte fields through _favor store whatever value the caller supplies. This class gives
    ''' no meaning to particular values, so 0 means only the default until something sets it.
    ''' </summary>
    Private _parent_control_state As Byte
    Private _ca_scramble_program As Byte
    Private _mobile_program As Byte
    Private _remote_control_key_id As Byte
    Private _favor As Byte
    ''' <summary>
    ''' Short stores this channel number even though the trailing comment calls it unsigned, so the
    ''' usable range is -32768..32767. For example, a number of 40000 held in an Integer cannot pass
    ''' through CShort without an OverflowException.
    ''' </summary>
    Private _logical_channel_number As Short ' ushort 45.4k   ---加入DAB后改为uShort
    ''' <summary>
    ''' This field is stored separately from _logical_channel_number. Setting one never updates or
    ''' derives the other.
    ''' </summary>
    Private _HD_logical_channal_number As Short ' ushort
    ''' <summary>
    ''' UsingNumber, _uUserLCN and _numbering_priority are independent Integers. Nothing in this
    ''' class picks between them or combines them into a single channel number.
    ''' </summary>
    Private _UsingNumber As Integer ' ushort
    Private _uUserLCN As Integer
    Private _numbering_priority As Integer ' ushort
    ''' <summary>
    ''' This Byte is kept as a raw code with no enumeration attached, so any 0..255 value is
    ''' accepted.
    ''' </summary>
    Private _eDefinitionType As Byte ' unsigned char   使用标清,使用高清  
    ''' <summary>
    ''' This class only carries the sort priority; no ordering or comparison logic here reads it.
    ''' </summary>
    Private _forceSortPriority As Integer

    ''' <summary>
    ''' Short storage for a 13-bit PID, following the same range rule as _pmt_pid.
    ''' </summary>
    Private _ginga_pid As Short ' ushort
    ''' <summary>
    ''' In DVB service descriptions these EIT flags are single bits. The Byte still accepts any
    ''' 0..255 value, so code reading it should not assume only 0 or 1 unless the writer guarantees
    ''' it.
    ''' </summary>
    Private _eit_present_following_flag As Byte ' unsigned char
    Private _eit_schedule_flag As Byte ' unsigned char

    ' 视频
    Private _video_pid As Short ' ushort
    ''' <summary>
    ''' An MPEG stream_type is one byte, so Byte covers its full range exactly.
    ''' </summary>
    Private _stream_type_videos As Byte ' byte
    ''' <summary>
    ''' Although the trailing comment says ushort, the field is a Byte, so only tags 0..255 can be
    ''' stored.
    ''' </summary>
    Private _video_component_tag As Byte ' ushort
    ''' <summary>
    ''' An ECM PID kept as Short, under the same 13-bit PID range reasoning as _pmt_pid.
    ''' </summary>
    Private _v_ecmpid As Short ' ushort

    ' 音频
    Private _audio_num As Byte ' byte
    ''' <summary>
    ''' This index is not checked against _audio_num. For example, audio_num = 2 with audio_index =
    ''' 5 is stored without complaint, so readers must bounds-check before using it to pick an
    ''' entry.
    ''' </summary>
    Private _audio_index As Byte ' byte
    ''' <summary>
    ''' The per-entry audio PID array from the trailing comment is held here as one String. This
    ''' class never splits, parses or counts it, so the entry count in _audio_num and the content of
    ''' this string can disagree.
    ''' </summary>
    Private _audio_pid As String ' ushort[256]
    ''' <summary>
    ''' This and the following audio strings follow the same single-String scheme as _audio_pid.
    ''' Entry n in each is expected to describe the same track only if every writer uses the same
    ''' layout.
    ''' </summary>
    Private _stream_type_audios As String ' byte[256]
    ''' <summary>
    ''' The trailing comment describes a two-dimensional byte array of language codes. Here it is
    ''' one String, so code-length and track boundaries are whatever the producer wrote.
    ''' </summary>
    Private _iso_639_audio_language_code As String ' DVB_LANGUAGE_CODE_LEN][DVB_MAX_AUDIO_NUM_PER_SERVICE];
    Private _audio_type As String '	byte[DVB_MAX_AUDIO_NUM_PER_SERVICE];
    Private _audio_component_tag As String '	byte[DVB_MAX_AUDIO_NUM_PER_SERVICE];
    Private _ac3_type As String '	byte[DVB_MAX_AUDIO_NUM_PER_SERVICE];
    ''' <summary>
    ''' Per-track ECM PIDs kept as one String. These are separate from the video-level _v_ecmpid and
    ''' the program-level _ecm_pid.
    ''' </summary>
    Private _a_ecmpid As String '	byte[DVB_MAX_AUDIO_NUM_PER_SERVICE];

    ' 副标题
    Private _subtitle_num As Byte
    ''' <summary>
    ''' The same unchecked index rule as _audio_index applies here, relative to _subtitle_num.
    ''' </summary>
    Private _subtitle_index As Byte ' byte
    ''' <summary>
    ''' The subtitle arrays from the trailing comments are single Strings. This class does not check
    ''' that their entry counts match each other or _subtitle_num.
    ''' </summary>
    Private _subtitle_pid As String '	ushort[DVB_MAX_SUBTITLE_NUM_PER_SERVICE];
    Private _iso_639_2_sub_language_code As String '	byte[DVB_MAX_SUBTITLE_NUM_PER_SERVICE][DVB_LANGUAGE_CODE_LEN]
    Private _subtitle_type As String '	byte[DVB_MAX_SUBTITLE_NUM_PER_SERVICE]
    ''' <summary>
    ''' Composition and ancillary page ids are ushort arrays in the trailing comments, but here they
    ''' are Strings, so numeric range checks fall to whoever parses them.
    ''' </summary>
    Private _composition_page_id As String '	ushort[DVB_MAX_SUBTITLE_NUM_PER_SERVICE]
    Private _ancillary_page_id As String '	ushort[DVB_MAX_SUBTITLE_NUM_PER_SERVICE]

    ' 图文
    Private _teletext_num As Byte ' byte
    ''' <summary>
    ''' An unchecked index relative to _teletext_num, as with the audio and subtitle indexes.
    ''' </summary>
    Private _teletext_index As Byte ' byte
    ''' <summary>
    ''' The teletext PID, language, type, magazine and page lists are single Strings, each
    ''' independent of the others here.
    ''' </summary>
    Private _teletext_pid As String '	ushort[DVB_MAX_TELETEXT_NUM_PER_SERVICE]
    Private _iso_639_2_txt_language_code As String '	byte[DVB_MAX_TELETEXT_NUM_PER_SERVICE][DVB_LANGUAGE_CODE_LEN]
    Private _teletext_type As String '	byte[DVB_MAX_TELETEXT_NUM_PER_SERVICE]
    Private _teletext_magazine_number As String '	byte[DVB_MAX_TELETEXT_NUM_PER_SERVICE]
    Private _teletext_page_number As String '	 byte[DVB_MAX_TELETEXT_NUM_PER_SERVICE]

    ''' <summary>
    ''' This count sits beside the _ttx_sub_indexs array but is not derived from its Length. A count
    ''' of 3 with a two-element array, or with Nothing, is stored as-is.
    ''' </summary>
    Private _ttx_sub_count As Byte  ' byte
    ''' <summary>
    ''' The array stays Nothing until a caller assigns it.
    ''' </summary>
    Private _ttx_sub_indexs() As Byte ' byte
    ''' <summary>
    ''' The same count-and-array pairing as the teletext subtitle pair above, with the same lack of
    ''' a Length check.
    ''' </summary>
    Private _pure_ttx_count As Byte ' byte
    Private _pure_ttx_indexs() As Byte ' byte

    ' 字幕
    Private _closedcaption_num As Byte ' byte
    ''' <summary>
    ''' An unchecked index relative to _closedcaption_num.
    ''' </summary>
    Private _closedcaption_index As Byte ' byte
    ''' <summary>
    ''' The caption PID list is held as one String, not as the fixed-size array named in the
    ''' trailing comment.
    ''' </summary>
    Private _closedcaption_pid As String ' DVB_MAX_CLOSEDCAPTION_NUM_PER_SERVICE]

    ''' <summary>
    ''' free_CA_mode is a single bit in DVB service descriptions, but the Byte accepts any value.
    ''' </summary>
    Private _free_ca_mode As Byte ' byte
    ''' <summary>
    ''' This Byte is a separate field from _serviceType, which is a Short further down. Writing one
    ''' leaves the other untouched.
    ''' </summary>
    Private _service_type As Byte ' byte
    ''' <summary>
    ''' The count of service names is not tied to the contents of the three name strings below.
    ''' </summary>
    Private _service_name_count As Byte ' byte
    ''' <summary>
    ''' Stored like the other flag bytes, with no fixed set of legal values enforced here.
    ''' </summary>
    Private _current_use As Byte '	byte

    ''' <summary>
    ''' Per-name language codes, provider names and service names are each one String. This
    ''' collapses what the trailing comments describe as arrays of length
    ''' DVB_MAX_SERVICE_NAME_NUM_PER_SERVICE.
    ''' </summary>
    Private _iso_639_2_serv_language_code As String '	byte[DVB_MAX_SERVICE_NAME_NUM_PER_SERVICE][DVB_LANGUAGE_CODE_LEN]
    Private _service_provider_name As String '	byte[DVB_MAX_SERVICE_NAME_NUM_PER_SERVICE]
    Private _service_name As String '	byte[DVB_MAX_SERVICE_NAME_NUM_PER_SERVICE]

    ' physical
    Private _m_uFrequency_c As Integer '	u32		m_uFrequency;
    ''' <summary>
    ''' These physical-layer Integers mirror u32 fields. Integer is signed, so only 0..2147483647
    ''' maps directly; a u32 above that would need a bit-pattern conversion to be held here.
    ''' </summary>
    Private _m_uSymbolRate As Integer '	u32		m_uSymbolRate;
    Private _m_uModulation As Integer '	u32		m_uModulation;
    ''' <summary>
    ''' This frequency field is independent of _m_uFrequency_c and _m_uFrequency. All three exist
    ''' side by side, and setting one changes neither of the others.
    ''' </summary>
    Private _m_uFrequency_s As Integer '	u32		m_uFrequency;
    ''' <summary>
    ''' The trailing comment gives a 24-bit field, whose largest value is 16777215. The full Integer
    ''' is stored with no masking, so a wider value survives here unchanged.
    ''' </summary>
    Private _m_uSymbolRate_24 As Integer '	u32		m_uSymbolRate:24;
    ''' <summary>
    ''' This mirrors a 4-bit field (0..15). Like the _4 field below it, it is not masked on
    ''' assignment.
    ''' </summary>
    Private _m_uPolar_4 As Integer '	u32		m_uPolar:4;
    Private _m_uFECInner_4 As Integer '	u32		m_uFECInner:4;
    Private _m_uPilot As Integer '	u32		m_uPilot;
    ''' <summary>
    ''' These mirror 2-bit fields (0..3). Any larger Integer is still accepted and kept.
    ''' </summary>
    Private _m_uModulations_2 As Integer '	u32		m_uModulations:2;
    Private _m_uStandards_2 As Integer '	u32		m_uStandards:2;
    ''' <summary>
    ''' Reserved bits are carried as an ordinary settable Integer, so a round trip keeps whatever
    ''' was read.
    ''' </summary>
    Private _m_uReserved_28 As Integer '	u32		m_uReserved:28;
    ''' <summary>
    ''' The low, high and center frequencies are separate Integers. This class does not compute the
    ''' center from the other two or check their order.
    ''' </summary>
    Private _m_uLowFrequency As Integer '	u32		m_uLowFrequency;
    Private _m_uHighFrequency As Integer '	u32		m_uHighFrequency;
    Private _m_uCenterFrequency As Integer '	u32		m_uCenterFrequency;
    Private _m_uSatCRNo As Integer '	u32		m_uSatCRNo;
    Private _m_uSatCRLNBNo As Integer '	u32		m_uSatCRLNBNo;
    Private _m_uLnbType As Integer '	u32		m_uLnbType;
    Private _m_uLnbPower As Integer '	u32		m_uLnbPower;
    Private _m_uOptions As Integer '	u32		m_uOptions;
    ''' <summary>
    ''' This reserved word is stored and exposed like any other value, so it round-trips.
    ''' </summary>
    Private _m_uReserved0 As Integer '	u32		m_uReserved0;                       // align for fixed size

    ''' <summary>
    ''' This group mirrors 20-bit fields, with a range of 0..1048575. The stored Integer is not
    ''' limited to that width.
    ''' </summary>
    Private _m_uCommitted_20 As Integer '	u32		m_uCommitted:20;
    Private _m_uToneburst_20 As Integer '	u32		m_uToneburst:20;
    Private _m_uRepeatedTimes_20 As Integer '	u32		m_uRepeatedTimes:20;
    Private _m_uReserved_20 As Integer '	u32		m_uReserved:20;
    '      u8V1_20 is T_Disqc11;

    Private _m_uCommitted_21 As Integer '	u32		m_uCommitted:21;
    ''' <summary>
    ''' This group mirrors 21-bit fields and is kept apart from the _20 group above. Setting
    ''' _m_uCommitted_21 does not affect _m_uCommitted_20.
    ''' </summary>
    Private _m_uUncommitted_21 As Integer '	u32		m_uUncommitted:21;
    Private _m_uToneburst_21 As Integer '	u32		m_uToneburst:21;
    Private _m_uRepeatedTimes_21 As Integer '	u32		m_uRepeatedTimes:21;
    Private _m_uReserved_21 As Integer '	u32		m_uReserved:21;
    ''' <summary>
    ''' A full-width switch value with no range rule applied here.
    ''' </summary>
    Private _m_DiSEqC12_switch As Integer '	u32		m_DiSEqC12_switch;

    ''' <summary>
    ''' This value is kept and exposed like every other field, even though its trailing comment says
    ''' it has no use.
    ''' </summary>
    Private _m_uIndex As Integer '	u32		m_uIndex;									// no use, just for fixed size
    Private _m_uReserved_22 As Integer '	u32		m_uReserved:22;
    ''' <summary>
    ''' The longitude and latitude values are Doubles, matching the double in the trailing comments,
    ''' so fractional degrees are kept exactly as assigned.
    ''' </summary>
    Private _m_dLocalLongitude As Double '	double	m_dLocalLongitude;
    Private _m_dLatitude As Double '	double	m_dLatitude;
    Private _m_dSatLongitude As Double '	double	m_dSatLongitude;
    ''' <summary>
    ''' A separate switch value from _m_DiSEqC12_switch. Neither is derived from the other.
    ''' </summary>
    Private _m_DiSEqC13_switch As Integer '	u32		m_DiSEqC13_switch;
    Private _m_uReserved_s As Integer '	u32		m_uReserved;

    ' 	u8V1_26 s
    Private _m_uSwitch22k As Integer '	u32		m_uSwitch22k:4;
    ''' <summary>
    ''' The name is spelled as it stands and its property uses the same spelling, so any renaming
    ''' must change both together.
    ''' </summary>
    Private _m_uSwith12v As Integer '	u32		m_uSwith12v:4;
    ''' <summary>
    ''' This mirrors an 8-bit field (0..255), while the following _m_uAntennaKey mirrors a 16-bit
    ''' one (0..65535). Neither is masked.
    ''' </summary>
    Private _m_uDisEqCType As Integer '	u32		m_uDisEqCType:8;
    Private _m_uAntennaKey As Integer '	u32		m_uAntennaKey:16;
    Private _m_uReserved_a As Integer '	u32		m_uReserved;
    '	u8V1_26 e

    Private _m_uOffsetFrequency_23 As Integer '	u32		m_uOffsetFrequency:23;
    ''' <summary>
    ''' This mirrors an 8-bit field (0..255), stored in a full Integer.
    ''' </summary>
    Private _m_uOffsetSymbolRate_8 As Integer '	u32		m_uOffsetSymbolRate:8;
    ''' <summary>
    ''' A 1-bit field in the trailing comment, so 0 or 1 is expected, but any Integer is accepted.
    ''' </summary>
    Private _m_uIQ_1 As Integer '	u32		m_uIQ:1;                        // inverse 0:0 1:1
    ''' <summary>
    ''' These KHz values and the Unicable settings are kept as text rather than numbers. A caller
    ''' doing arithmetic must parse them first, and Nothing is the value until one is set.
    ''' </summary>
    Private _local_OF_Lo_KHz As String '	string	local_OF_Lo_KHz;
    Private _local_OF_Hi_KHz As String '	string	local_OF_Hi_KHz;
    Private _UB_frequency_KHz As String '	string	UB_frequency_KHz;
    Private _m_UnicableType As String '	string	m_UnicableType;
    Private _m_eUBNumber As String '	string	m_eUBNumber;
    Private _m_uReserved As String '	string	m_uReserved;
    ''' <summary>
    ''' This is a third, independent frequency field alongside _m_uFrequency_c and _m_uFrequency_s.
    ''' </summary>
    Private _m_uFrequency As Integer '	u32		m_uFrequency;
    ''' <summary>
    ''' The field and its property share this exact spelling, so code reaching it must use the name
    ''' as written.
    ''' </summary>
    Private _m_uBanuidth As Integer '	u32		m_uBanuidth;
    Private _signal_type As Integer '	u32		signal_type;

    ''' <summary>
    ''' These mirror 16-bit fields (0..65535), which fit in Integer without sign issues.
    ''' </summary>
    Private _nDplp_id As Integer '	u32		nDplp_id:16;
    Private _nCplp_id As Integer '	u32		nCplp_id:16;
    ''' <summary>
    ''' Reserved bits kept as a settable Integer for round-tripping.
    ''' </summary>
    Private _m_uReserved_29 As Integer '	u32		m_uReserved:29;
    Private _nSignal As Integer '	u32		nSignal;

    ''' <summary>
    ''' This mirrors a u16, but Short caps it at 32767 when it is converted from a larger Integer
    ''' with CShort.
    ''' </summary>
    Private _source_id As Short	' u16	uSourceID;				// part 2

    ''' <summary>
    ''' These two table versions are separate Bytes from the PAT and PMT versions near the top of
    ''' the class.
    ''' </summary>
    Private _vct_version As Byte
    Private _mgt_version As Byte

    ''' <summary>
    ''' A plain Integer index with no bound tied to any caption count here.
    ''' </summary>
    Private _nDTVCC_Index As Integer

    ' DVB data
    Private _dvbdata_num As Byte '	byte
    ''' <summary>
    ''' An unchecked index relative to the data-broadcast count held in _dvbdata_num.
    ''' </summary>
    Private _dvbdata_index As Byte '	byte
    ''' <summary>
    ''' The data-broadcast PID, carousel id and databroadcast id lists are single Strings that the
    ''' class never parses.
    ''' </summary>
    Private _db_pid As String '	ushort
    Private _carousel_id As String
    Private _databroadcast_id As String '	ushort

    ''' <summary>
    ''' This class carries the sort id but never uses it to order anything.
    ''' </summary>
    Private _nFreqSortID As Integer

    ''' <summary>
    ''' Short PID storage under the same 13-bit range reasoning as _pmt_pid.
    ''' </summary>
    Private _pvod_pid As Short
    ''' <summary>
    ''' Byte is unsigned (0..255), so the -1 default mentioned in the trailing comment can only
    ''' appear as 255, its two's-complement byte pattern. CByte(-1) throws an OverflowException, so
    ''' it cannot get there that way.
    ''' </summary>
    Private _stream_type As Byte '	unsigned char	//-1:default type 
    Private _skip As Byte '	unsigned char
    ''' <summary>
    ''' A signed 16-bit service type kept separately from the Byte _service_type. Code reading one
    ''' will not see changes made through the other.
    ''' </summary>
    Private _serviceType As Short '	short	//service type

    Private _UserDefGroupID As Integer
    Private _SateInfoIndex As Integer
    ''' <summary>
    ''' The satellite name is stored as given. It is not looked up from _SateInfoIndex.
    ''' </summary>
    Private _aSateName As String

    ''' <summary>
    ''' The CRC bytes are held as a Byte array reference that stays Nothing until assigned.
    ''' </summary>
    Private _aPATCRC() As Byte
    ''' <summary>
    ''' Program-level ECM and EMM PIDs are kept as Shorts and are independent of the per-track ECM
    ''' strings.
    ''' </summary>
    Private _ecm_pid As Short  '  /* ECM PID */
    Private _emm_pid As Short '   /* EMM PID */

    ' 条件访问
    Private _nCASysNumber As Integer
    ''' <summary>
    ''' Conditional-access ids, PIDs and types are single Strings. Their entry counts are not
    ''' checked against _nCASysNumber.
    ''' </summary>
    Private _uCASysID As String '[VCT_MAX_CA_SYS_NUM]; //blob
    Private _uCAPID As String '[VCT_MAX_CA_SYS_NUM]; //ushort
    Private _eCAType As String '[VCT_MAX_CA_SYS_NUM]; //byte

    ' 增加音频声道
    Private _audioChannel As Integer

    ' Ginga AIT Pid
    Private _uAITPid As Short

    ''' <summary>
    ''' Setting Program_index to 0 through its property matches the Integer default. No other field
    ''' is initialized, so numbers stay 0 and strings and arrays stay Nothing.
    ''' </summary>
    Public Sub New()
        With Me
            .Program_index = 0
        End With
    End Sub

    ' ---------------------------------------------------------------------------------------------------------
    Public Property Program_index() As Integer
        Get
            ' In VB, assigning to the property's own name inside Get sets the value returned, so
            ' this returns the field. All the getters below use the same idiom.
            Program_index = _Program_index
        End Get
        Set(ByVal value As Integer)
            _Program_index = value
        End Set
    End Property

    ' ---------------------------------------------------------------------------------------------------------
    Public Property uONID() As Integer
        Get
            uONID = _uONID
        End Get
        Set(ByVal value As Integer)
            _uONID = value
        End Set
    End Property

    Public Property uTSID() As Integer
        Get
            uTSID = _uTSID
        End Get
        Set(ByVal value As Integer)
            _uTSID = value
        End Set
    End Property

    Public Property uSID() As Integer
        Get
            uSID = _uSID
        End Get
        Set(ByVal value As Integer)
            _uSID = value
        End Set
    End Property

    Public Property uLockID() As Integer
        Get
            uLockID = _uLockID
        End Get
        Set(ByVal value As Integer)
            _uLockID = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes are plain Short values, so callers holding an Integer PID must convert it.
    ''' Values 0..8191 convert without error.
    ''' </summary>
    Public Property pmt_pid() As Short
        Get
            pmt_pid = _pmt_pid
        End Get
        Set(ByVal value As Short)
            _pmt_pid = value
        End Set
    End Property

    Public Property pcr_pid() As Short
        Get
            pcr_pid = _pcr_pid
        End Get
        Set(ByVal value As Short)
            _pcr_pid = value
        End Set
    End Property

    Public Property pat_version() As Byte
        Get
            pat_version = _pat_version
        End Get
        Set(ByVal value As Byte)
            _pat_version = value
        End Set
    End Property

    Public Property pmt_version() As Byte
        Get
            pmt_version = _pmt_version
        End Get
        Set(ByVal value As Byte)
            _pmt_version = value
        End Set
    End Property

    Public Property parent_control_state() As Byte
        Get
            parent_control_state = _parent_control_state
        End Get
        Set(ByVal value As Byte)
            _parent_control_state = value
        End Set
    End Property

    Public Property ca_scramble_program() As Byte
        Get
            ca_scramble_program = _ca_scramble_program
        End Get
        Set(ByVal value As Byte)
            _ca_scramble_program = value
        End Set
    End Property

    Public Property mobile_program() As Byte
        Get
            mobile_program = _mobile_program
        End Get
        Set(ByVal value As Byte)
            _mobile_program = value
        End Set
    End Property

    Public Property remote_control_key_id() As Byte
        Get
            remote_control_key_id = _remote_control_key_id
        End Get
        Set(ByVal value As Byte)
            _remote_control_key_id = value
        End Set
    End Property

    Public Property favor() As Byte
        Get
            favor = _favor
        End Get
        Set(ByVal value As Byte)
            _favor = value
        End Set
    End Property

    ''' <summary>
    ''' No range check runs here. Negative Short values are accepted and returned unchanged.
    ''' </summary>
    Public Property logical_channel_number() As Short
        Get
            logical_channel_number = _logical_channel_number
        End Get
        Set(ByVal value As Short)
            _logical_channel_number = value
        End Set
    End Property

    Public Property HD_logical_channal_number() As Short
        Get
            HD_logical_channal_number = _HD_logical_channal_number
        End Get
        Set(ByVal value As Short)
            _HD_logical_channal_number = value
        End Set
    End Property

    Public Property UsingNumber() As Integer
        Get
            UsingNumber = _UsingNumber
        End Get
        Set(ByVal value As Integer)
            _UsingNumber = value
        End Set
    End Property

    Public Property uUserLCN() As Integer
        Get
            uUserLCN = _uUserLCN
        End Get
        Set(ByVal value As Integer)
            _uUserLCN = value
        End Set
    End Property

    Public Property numbering_priority() As Integer
        Get
            numbering_priority = _numbering_priority
        End Get
        Set(ByVal value As Integer)
            _numbering_priority = value
        End Set
    End Property

    ' ---------------------------------------------------------------------------------------------------------

    Public Property eDefinitionType() As Byte
        Get
            eDefinitionType = _eDefinitionType
        End Get
        Set(ByVal value As Byte)
            _eDefinitionType = value
        End Set
    End Property

    Public Property forceSortPriority() As Integer
        Get
            forceSortPriority = _forceSortPriority
        End Get
        Set(ByVal value As Integer)
            _forceSortPriority = value
        End Set
    End Property

    Public Property ginga_pid() As Short
        Get
            ginga_pid = _ginga_pid
        End Get
        Set(ByVal value As Short)
            _ginga_pid = value
        End Set
    End Property

    Public Property eit_present_following_flag() As Byte
        Get
            eit_present_following_flag = _eit_present_following_flag
        End Get

        Set(ByVal value As Byte)
            _eit_present_following_flag = value
        End Set
    End Property

    Public Property eit_schedule_flag() As Byte
        Get
            eit_schedule_flag = _eit_schedule_flag
        End Get
        Set(ByVal value As Byte)
            _eit_schedule_flag = value
        End Set
    End Property

    Public Property video_pid() As Short
        Get
            video_pid = _video_pid
        End Get
        Set(ByVal value As Short)
            _video_pid = value
        End Set
    End Property

    Public Property stream_type_videos() As Byte
        Get
            stream_type_videos = _stream_type_videos
        End Get
        Set(ByVal value As Byte)
            _stream_type_videos = value
        End Set
    End Property

    Public Property video_component_tag() As Byte
        Get
            video_component_tag = _video_component_tag
        End Get
        Set(ByVal value As Byte)
            _video_component_tag = value
        End Set
    End Property

    Public Property v_ecmpid() As Short
        Get
            v_ecmpid = _v_ecmpid
        End Get
        Set(ByVal value As Short)
            _v_ecmpid = value
        End Set
    End Property

    ''' <summary>
    ''' This setter does not resize or trim any audio string, and audio_index is not re-checked when
    ''' the count drops.
    ''' </summary>
    Public Property audio_num() As Byte
        Get
            audio_num = _audio_num
        End Get
        Set(ByVal value As Byte)
            _audio_num = value
        End Set
    End Property

    Public Property audio_index() As Byte
        Get
            audio_index = _audio_index
        End Get
        Set(ByVal value As Byte)
            _audio_index = value
        End Set
    End Property

    ''' <summary>
    ''' The string is returned exactly as stored, so Nothing comes back if it was never set.
    ''' </summary>
    Public Property audio_pid() As String
        Get
            audio_pid = _audio_pid
        End Get
        Set(ByVal value As String)
            _audio_pid = value
        End Set
    End Property

    Public Property stream_type_audios() As String
        Get
            stream_type_audios = _stream_type_audios
        End Get
        Set(ByVal value As String)
            _stream_type_audios = value
        End Set
    End Property

    Public Property iso_639_audio_language_code() As String
        Get
            iso_639_audio_language_code = _iso_639_audio_language_code
        End Get
        Set(ByVal value As String)
            _iso_639_audio_language_code = value
        End Set
    End Property

    Public Property audio_type() As String
        Get
            audio_type = _audio_type
        End Get
        Set(ByVal value As String)
            _audio_type = value
        End Set
    End Property

    Public Property audio_component_tag() As String
        Get
            audio_component_tag = _audio_component_tag
        End Get
        Set(ByVal value As String)
            _audio_component_tag = value
        End Set
    End Property

    Public Property ac3_type() As String
        Get
            ac3_type = _ac3_type
        End Get
        Set(ByVal value As String)
            _ac3_type = value
        End Set
    End Property

    Public Property a_ecmpid() As String
        Get
            a_ecmpid = _a_ecmpid
        End Get
        Set(ByVal value As String)
            _a_ecmpid = value
        End Set
    End Property

    Public Property subtitle_num() As Byte
        Get
            subtitle_num = _subtitle_num
        End Get
        Set(ByVal value As Byte)
            _subtitle_num = value
        End Set
    End Property

    Public Property subtitle_index() As Byte
        Get
            subtitle_index = _subtitle_index
        End Get
        Set(ByVal value As Byte)
            _subtitle_index = value
        End Set
    End Property

    Public Property subtitle_pid() As String
        Get
            subtitle_pid = _subtitle_pid
        End Get
        Set(ByVal value As String)
            _subtitle_pid = value
        End Set
    End Property

    Public Property iso_639_2_sub_language_code() As String
        Get
            iso_639_2_sub_language_code = _iso_639_2_sub_language_code
        End Get
        Set(ByVal value As String)
            _iso_639_2_sub_language_code = value
        End Set
    End Property

    Public Property subtitle_type() As String
        Get
            subtitle_type = _subtitle_type
        End Get
        Set(ByVal value As String)
            _subtitle_type = value
        End Set
    End Property

    Public Property composition_page_id() As String
        Get
            composition_page_id = _composition_page_id
        End Get
        Set(ByVal value As String)
            _composition_page_id = value
        End Set
    End Property

    Public Property ancillary_page_id() As String
        Get
            ancillary_page_id = _ancillary_page_id
        End Get
        Set(ByVal value As String)
            _ancillary_page_id = value
        End Set
    End Property

    Public Property teletext_num() As Byte
        Get
            teletext_num = _teletext_num
        End Get
        Set(ByVal value As Byte)
            _teletext_num = value
        End Set
    End Property

    Public Property teletext_index() As Byte
        Get
            teletext_index = _teletext_index
        End Get
        Set(ByVal value As Byte)
            _teletext_index = value
        End Set
    End Property

    Public Property teletext_pid() As String
        Get
            teletext_pid = _teletext_pid
        End Get
        Set(ByVal value As String)
            _teletext_pid = value
        End Set
    End Property

    Public Property iso_639_2_txt_language_code() As String
        Get
            iso_639_2_txt_language_code = _iso_639_2_txt_language_code
        End Get
        Set(ByVal value As String)
            _iso_639_2_txt_language_code = value
        End Set
    End Property

    Public Property teletext_type() As String
        Get
            teletext_type = _teletext_type
        End Get
        Set(ByVal value As String)
            _teletext_type = value
        End Set
    End Property

    Public Property teletext_magazine_number() As String
        Get
            teletext_magazine_number = _teletext_magazine_number
        End Get
        Set(ByVal value As String)
            _teletext_magazine_number = value
        End Set
    End Property

    Public Property teletext_page_number() As String
        Get
            teletext_page_number = _teletext_page_number
        End Get
        Set(ByVal value As String)
            _teletext_page_number = value
        End Set
    End Property


    Public Property ttx_sub_count() As Byte
        Get
            ttx_sub_count = _ttx_sub_count
        End Get
        Set(ByVal value As Byte)
            _ttx_sub_count = value
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the caller's array reference and the getter hands back that same reference.
    ''' Changing an element through either side is visible through the other, with no copy in
    ''' between.
    ''' </summary>
    Public Property ttx_sub_indexs() As Byte()
        Get
            ttx_sub_indexs = _ttx_sub_indexs
        End Get
        Set(ByVal value() As Byte)
            _ttx_sub_indexs = value
        End Set
    End Property

    Public Property pure_ttx_count() As Byte
        Get
            pure_ttx_count = _pure_ttx_count
        End Get
        Set(ByVal value As Byte)
            _pure_ttx_count = value
        End Set
    End Property

    ''' <summary>
    ''' The same shared-reference behavior as ttx_sub_indexs applies, and pure_ttx_count is not
    ''' updated when a new array is assigned.
    ''' </summary>
    Public Property pure_ttx_indexs() As Byte()
        Get
            pure_ttx_indexs = _pure_ttx_indexs
        End Get
        Set(ByVal value() As Byte)
            _pure_ttx_indexs = value
        End Set
    End Property


    Public Property closedcaption_num() As Byte
        Get
            closedcaption_num = _closedcaption_num
        End Get
        Set(ByVal value As Byte)
            _closedcaption_num = value
        End Set
    End Property

    Public Property closedcaption_index() As Byte
        Get
            closedcaption_index = _closedcaption_index
        End Get
        Set(ByVal value As Byte)
            _closedcaption_index = value
        End Set
    End Property

    Public Property closedcaption_pid() As String
        Get
            closedcaption_pid = _closedcaption_pid
        End Get
        Set(ByVal value As String)
            _closedcaption_pid = value
        End Set
    End Property

    Public Property free_ca_mode() As Byte
        Get
            free_ca_mode = _free_ca_mode
        End Get
        Set(ByVal value As Byte)
            _free_ca_mode = value
        End Set
    End Property

    Public Property service_type() As Byte
        Get
            service_type = _service_type
        End Get
        Set(ByVal value As Byte)
            _service_type = value
        End Set
    End Property

    Public Property service_name_count() As Byte
        Get
            service_name_count = _service_name_count
        End Get
        Set(ByVal value As Byte)
            _service_name_count = value
        End Set
    End Property

    Public Property current_use() As Byte
        Get
            current_use = _current_use
        End Get
        Set(ByVal value As Byte)
            _current_use = value
        End Set
    End Property

    Public Property iso_639_2_serv_language_code() As String
        Get
            iso_639_2_serv_language_code = _iso_639_2_serv_language_code
        End Get
        Set(ByVal value As String)
            _iso_639_2_serv_language_code = value
        End Set
    End Property

    Public Property service_provider_name() As String
        Get
            service_provider_name = _service_provider_name
        End Get
        Set(ByVal value As String)
            _service_provider_name = value
        End Set
    End Property

    Public Property service_name() As String
        Get
            service_name = _service_name
        End Get
        Set(ByVal value As String)
            _service_name = value
        End Set
    End Property

    '--------------------------------------------------------------------------------
    ' physical
    Public Property m_uFrequency_c() As Integer
        Get
            m_uFrequency_c = _m_uFrequency_c
        End Get
        Set(ByVal value As Integer)
            _m_uFrequency_c = value
        End Set
    End Property

    Public Property m_uSymbolRate() As Integer
        Get
            m_uSymbolRate = _m_uSymbolRate
        End Get
        Set(ByVal value As Integer)
            _m_uSymbolRate = value
        End Set
    End Property

    Public Property m_uModulation() As Integer
        Get
            m_uModulation = _m_uModulation
        End Get
        Set(ByVal value As Integer)
            _m_uModulation = value
        End Set
    End Property

    Public Property m_uFrequency_s() As Integer
        Get
            m_uFrequency_s = _m_uFrequency_s
        End Get
        Set(ByVal value As Integer)
            _m_uFrequency_s = value
        End Set
    End Property

    ''' <summary>
    ''' Any Integer is accepted, including values above the 24-bit maximum of 16777215.
    ''' </summary>
    Public Property m_uSymbolRate_24() As Integer
        Get
            m_uSymbolRate_24 = _m_uSymbolRate_24
        End Get
        Set(ByVal value As Integer)
            _m_uSymbolRate_24 = value
        End Set
    End Property

    Public Property m_uPolar_4() As Integer
        Get
            m_uPolar_4 = _m_uPolar_4
        End Get
        Set(ByVal value As Integer)
            _m_uPolar_4 = value
        End Set
    End Property

    Public Property m_uFECInner_4() As Integer
        Get
            m_uFECInner_4 = _m_uFECInner_4
        End Get
        Set(ByVal value As Integer)
            _m_uFECInner_4 = value
        End Set
    End Property

    Public Property m_uPilot() As Integer
        Get
            m_uPilot = _m_uPilot
        End Get
        Set(ByVal value As Integer)
            _m_uPilot = value
        End Set
    End Property

    Public Property m_uModulations_2() As Integer
        Get
            m_uModulations_2 = _m_uModulations_2
        End Get
        Set(ByVal value As Integer)
            _m_uModulations_2 = value
        End Set
    End Property

    Public Property m_uStandards_2() As Integer
        Get
            m_uStandards_2 = _m_uStandards_2
        End Get
        Set(ByVal value As Integer)
            _m_uStandards_2 = value
        End Set
    End Property

    Public Property m_uReserved_28() As Integer
        Get
            m_uReserved_28 = _m_uReserved_28
        End Get
        Set(ByVal value As Integer)
            _m_uReserved_28 = value
        End Set
    End Property

    Public Property m_uLowFrequency() As Integer
        Get
            m_uLowFrequency = _m_uLowFrequency
        End Get
        Set(ByVal value As Integer)
            _m_uLowFrequency = value
        End Set
    End Property

    Public Property m_uHighFrequency() As Integer
        Get
            m_uHighFrequency = _m_uHighFrequency
        End Get
        Set(ByVal value As Integer)
            _m_uHighFrequency = value
        End Set
    End Property

    Public Property m_uCenterFrequency() As Integer
        Get
            m_uCenterFrequency = _m_uCenterFrequency
        End Get
        Set(ByVal value As Integer)
            _m_uCenterFrequency = value
        End Set
    End Property

    Public Property m_uSatCRNo() As Integer
        Get
            m_uSatCRNo = _m_uSatCRNo
        End Get
        Set(ByVal value As Integer)
            _m_uSatCRNo = value
        End Set
    End Property

    Public Property m_uSatCRLNBNo() As Integer
        Get
            m_uSatCRLNBNo = _m_uSatCRLNBNo
        End Get
        Set(ByVal value As Integer)
            _m_uSatCRLNBNo = value
        End Set
    End Property

    Public Property m_uLnbType() As Integer
        Get
            m_uLnbType = _m_uLnbType
        End Get
        Set(ByVal value As Integer)
            _m_uLnbType = value
        End Set
    End Property

    Public Property m_uLnbPower() As Integer
        Get
            m_uLnbPower = _m_uLnbPower
        End Get
        Set(ByVal value As Integer)
            _m_uLnbPower = value
        End Set
    End Property

    Public Property m_uOptions() As Integer
        Get
            m_uOptions = _m_uOptions
        End Get
        Set(ByVal value As Integer)
            _m_uOptions = value
        End Set
    End Property

    Public Property m_uReserved0() As Integer
        Get
            m_uReserved0 = _m_uReserved0
        End Get
        Set(ByVal value As Integer)
            _m_uReserved0 = value
        End Set
    End Property

    Public Property m_uCommitted_20() As Integer
        Get
            m_uCommitted_20 = _m_uCommitted_20
        End Get
        Set(ByVal value As Integer)
            _m_uCommitted_20 = value
        End Set
    End Property

    Public Property m_uToneburst_20() As Integer
        Get
            m_uToneburst_20 = _m_uToneburst_20
        End Get
        Set(ByVal value As Integer)
            _m_uToneburst_20 = value
        End Set
    End Property

    Public Property m_uRepeatedTimes_20() As Integer
        Get
            m_uRepeatedTimes_20 = _m_uRepeatedTimes_20
        End Get
        Set(ByVal value As Integer)
            _m_uRepeatedTimes_20 = value
        End Set
    End Property

    Public Property m_uReserved_20() As Integer
        Get
            m_uReserved_20 = _m_uReserved_20
        End Get
        Set(ByVal value As Integer)
            _m_uReserved_20 = value
        End Set
    End Property

    Public Property m_uCommitted_21() As Integer
        Get
            m_uCommitted_21 = _m_uCommitted_21
        End Get
        Set(ByVal value As Integer)
            _m_uCommitted_21 = value
        End Set
    End Property

    Public Property m_uUncommitted_21() As Integer
        Get
            m_uUncommitted_21 = _m_uUncommitted_21
        End Get
        Set(ByVal value As Integer)
            _m_uUncommitted_21 = value
        End Set
    End Property

    Public Property m_uToneburst_21() As Integer
        Get
            m_uToneburst_21 = _m_uToneburst_21
        End Get
        Set(ByVal value As Integer)
            _m_uToneburst_21 = value
        End Set
    End Property

    Public Property m_uRepeatedTimes_21() As Integer
        Get
            m_uRepeatedTimes_21 = _m_uRepeatedTimes_21
        End Get
        Set(ByVal value As Integer)
            _m_uRepeatedTimes_21 = value
        End Set
    End Property

    Public Property m_uReserved_21() As Integer
        Get
            m_uReserved_21 = _m_uReserved_21
        End Get
        Set(ByVal value As Integer)
            _m_uReserved_21 = value
        End Set
    End Property

    Public Property m_DiSEqC12_switch() As Integer
        Get
            m_DiSEqC12_switch = _m_DiSEqC12_switch
        End Get
        Set(ByVal value As Integer)
            _m_DiSEqC12_switch = value
        End Set
    End Property

    Public Property m_uIndex() As Integer
        Get
            m_uIndex = _m_uIndex
        End Get
        Set(ByVal value As Integer)
            _m_uIndex = value
        End Set
    End Property

    Public Property m_uReserved_22() As Integer
        Get
            m_uReserved_22 = _m_uReserved_22
        End Get
        Set(ByVal value As Integer)
            _m_uReserved_22 = value
        End Set
    End Property

    ''' <summary>
    ''' Doubles round-trip exactly through this property, since no rounding or unit conversion is
    ''' applied.
    ''' </summary>
    Public Property m_dLocalLongitude() As Double
        Get
            m_dLocalLongitude = _m_dLocalLongitude
        End Get
        Set(ByVal value As Double)
            _m_dLocalLongitude = value
        End Set
    End Property

    Public Property m_dLatitude() As Double
        Get
            m_dLatitude = _m_dLatitude
        End Get
        Set(ByVal value As Double)
            _m_dLatitude = value
        End Set
    End Property

    Public Property m_dSatLongitude() As Double
        Get
            m_dSatLongitude = _m_dSatLongitude
        End Get
        Set(ByVal value As Double)
            _m_dSatLongitude = value
        End Set
    End Property

    Public Property m_DiSEqC13_switch() As Integer
        Get
            m_DiSEqC13_switch = _m_DiSEqC13_switch
        End Get
        Set(ByVal value As Integer)
            _m_DiSEqC13_switch = value
        End Set
    End Property

    Public Property m_uReserved_s() As Integer
        Get
            m_uReserved_s = _m_uReserved_s
        End Get
        Set(ByVal value As Integer)
            _m_uReserved_s = value
        End Set
    End Property

    Public Property m_uSwitch22k() As Integer
        Get
            m_uSwitch22k = _m_uSwitch22k
        End Get
        Set(ByVal value As Integer)
            _m_uSwitch22k = value
        End Set
    End Property

    Public Property m_uSwith12v() As Integer
        Get
            m_uSwith12v = _m_uSwith12v
        End Get
        Set(ByVal value As Integer)
            _m_uSwith12v = value
        End Set
    End Property

    Public Property m_uDisEqCType() As Integer
        Get
            m_uDisEqCType = _m_uDisEqCType
        End Get
        Set(ByVal value As Integer)
            _m_uDisEqCType = value
        End Set
    End Property

    Public Property m_uAntennaKey() As Integer
        Get
            m_uAntennaKey = _m_uAntennaKey
        End Get
        Set(ByVal value As Integer)
            _m_uAntennaKey = value
        End Set
    End Property

    Public Property m_uReserved_a() As Integer
        Get
            m_uReserved_a = _m_uReserved_a
        End Get
        Set(ByVal value As Integer)
            _m_uReserved_a = value
        End Set
    End Property

    Public Property m_uOffsetFrequency_23() As Integer
        Get
            m_uOffsetFrequency_23 = _m_uOffsetFrequency_23
        End Get
        Set(ByVal value As Integer)
            _m_uOffsetFrequency_23 = value
        End Set
    End Property

    Public Property m_uOffsetSymbolRate_8() As Integer
        Get
            m_uOffsetSymbolRate_8 = _m_uOffsetSymbolRate_8
        End Get
        Set(ByVal value As Integer)
            _m_uOffsetSymbolRate_8 = value
        End Set
    End Property

    Public Property m_uIQ_1() As Integer
        Get
            m_uIQ_1 = _m_uIQ_1
        End Get
        Set(ByVal value As Integer)
            _m_uIQ_1 = value
        End Set
    End Property

    ''' <summary>
    ''' This returns the raw text, so an empty string, Nothing or a non-numeric value must be
    ''' handled by the caller.
    ''' </summary>
    Public Property local_OF_Lo_KHz() As String
        Get
            local_OF_Lo_KHz = _local_OF_Lo_KHz
        End Get
        Set(ByVal value As String)
            _local_OF_Lo_KHz = value
        End Set
    End Property

    Public Property local_OF_Hi_KHz() As String
        Get
            local_OF_Hi_KHz = _local_OF_Hi_KHz
        End Get
        Set(ByVal value As String)
            _local_OF_Hi_KHz = value
        End Set
    End Property

    Public Property UB_frequency_KHz() As String
        Get
            UB_frequency_KHz = _UB_frequency_KHz
        End Get
        Set(ByVal value As String)
            _UB_frequency_KHz = value
        End Set
    End Property

    Public Property m_UnicableType() As String
        Get
            m_UnicableType = _m_UnicableType
        End Get
        Set(ByVal value As String)
            _m_UnicableType = value
        End Set
    End Property

    Public Property m_eUBNumber() As String
        Get
            m_eUBNumber = _m_eUBNumber
        End Get
        Set(ByVal value As String)
            _m_eUBNumber = value
        End Set
    End Property

    Public Property m_uReserved() As String
        Get
            m_uReserved = _m_uReserved
        End Get
        Set(ByVal value As String)
            _m_uReserved = value
        End Set
    End Property

    Public Property m_uFrequency() As Integer
        Get
            m_uFrequency = _m_uFrequency
        End Get
        Set(ByVal value As Integer)
            _m_uFrequency = value
        End Set
    End Property

    ''' <summary>
    ''' This property uses the same spelling as its backing field, so it must be referenced under
    ''' this name.
    ''' </summary>
    Public Property m_uBanuidth() As Integer
        Get
            m_uBanuidth = _m_uBanuidth
        End Get
        Set(ByVal value As Integer)
            _m_uBanuidth = value
        End Set
    End Property

    Public Property signal_type() As Integer
        Get
            signal_type = _signal_type
        End Get
        Set(ByVal value As Integer)
            _signal_type = value
        End Set
    End Property


    Public Property nDplp_id() As Integer
        Get
            nDplp_id = _nDplp_id
        End Get
        Set(ByVal value As Integer)
            _nDplp_id = value
        End Set
    End Property

    Public Property nCplp_id() As Integer
        Get
            nCplp_id = _nCplp_id
        End Get
        Set(ByVal value As Integer)
            _nCplp_id = value
        End Set
    End Property

    Public Property m_uReserved_29() As Integer
        Get
            m_uReserved_29 = _m_uReserved_29
        End Get
        Set(ByVal value As Integer)
            _m_uReserved_29 = value
        End Set
    End Property

    Public Property nSignal() As Integer
        Get
            nSignal = _nSignal
        End Get
        Set(ByVal value As Integer)
            _nSignal = value
        End Set
    End Property

    Public Property source_id() As Short
        Get
            source_id = _source_id
        End Get
        Set(ByVal value As Short)
            _source_id = value
        End Set
    End Property

    Public Property vct_version() As Byte
        Get
            vct_version = _vct_version
        End Get
        Set(ByVal value As Byte)
            _vct_version = value
        End Set

    End Property

    Public Property mgt_version() As Byte
        Get
            mgt_version = _mgt_version
        End Get
        Set(ByVal value As Byte)
            _mgt_version = value
        End Set
    End Property


    Public Property nDTVCC_Index() As Integer
        Get
            nDTVCC_Index = _nDTVCC_Index
        End Get
        Set(ByVal value As Integer)
            _nDTVCC_Index = value
        End Set
    End Property

    Public Property dvbdata_num() As Byte
        Get
            dvbdata_num = _dvbdata_num
        End Get
        Set(ByVal value As Byte)
            _dvbdata_num = value
        End Set
    End Property

    Public Property dvbdata_index() As Byte
        Get
            dvbdata_index = _dvbdata_index
        End Get
        Set(ByVal value As Byte)
            _dvbdata_index = value
        End Set
    End Property

    Public Property db_pid() As String
        Get
            db_pid = _db_pid
        End Get
        Set(ByVal value As String)
            _db_pid = value
        End Set
    End Property

    Public Property carousel_id() As String
        Get
            carousel_id = _carousel_id
        End Get
        Set(ByVal value As String)
            _carousel_id = value
        End Set
    End Property

    Public Property databroadcast_id() As String
        Get
            databroadcast_id = _databroadcast_id
        End Get
        Set(ByVal value As String)
            _databroadcast_id = value
        End Set
    End Property

    Public Property nFreqSortID() As Integer
        Get
            nFreqSortID = _nFreqSortID
        End Get
        Set(ByVal value As Integer)
            _nFreqSortID = value
        End Set
    End Property

    Public Property pvod_pid() As Short
        Get
            pvod_pid = _pvod_pid
        End Get
        Set(ByVal value As Short)
            _pvod_pid = value
        End Set
    End Property

    ''' <summary>
    ''' A Byte both in and out, so a stored 255 is what a caller sees for the -1 default noted on
    ''' the field.
    ''' </summary>
    Public Property stream_type() As Byte
        Get
            stream_type = _stream_type
        End Get
        Set(ByVal value As Byte)
            _stream_type = value
        End Set
    End Property

    Public Property skip() As Byte
        Get
            skip = _skip
        End Get
        Set(ByVal value As Byte)
            _skip = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this property leaves the Byte service_type unchanged.
    ''' </summary>
    Public Property serviceType() As Short
        Get
            serviceType = _serviceType
        End Get
        Set(ByVal value As Short)
            _serviceType = value
        End Set
    End Property

    Public Property UserDefGroupID() As Integer
        Get
            UserDefGroupID = _UserDefGroupID
        End Get
        Set(ByVal value As Integer)
            _UserDefGroupID = value
        End Set
    End Property

    Public Property SateInfoIndex() As Integer
        Get
            SateInfoIndex = _SateInfoIndex
        End Get
        Set(ByVal value As Integer)
            _SateInfoIndex = value
        End Set
    End Property

    Public Property aSateName() As String
        Get
            aSateName = _aSateName
        End Get
        Set(ByVal value As String)
            _aSateName = value
        End Set
    End Property

    ''' <summary>
    ''' This returns the stored array reference itself, and Nothing if it was never set.
    ''' </summary>
    Public Property aPATCRC() As Byte()
        Get
            aPATCRC = _aPATCRC
        End Get
        Set(ByVal value() As Byte)
            _aPATCRC = value
        End Set
    End Property


    Public Property ecm_pid() As Short
        Get
            ecm_pid = _ecm_pid
        End Get
        Set(ByVal value As Short)
            _ecm_pid = value
        End Set
    End Property

    Public Property emm_pid() As Short
        Get
            emm_pid = _emm_pid
        End Get
        Set(ByVal value As Short)
            _emm_pid = value
        End Set
    End Property


    ''' <summary>
    ''' The count is stored without looking at uCASysID, uCAPID or eCAType, so readers should check
    ''' that the strings actually hold this many entries.
    ''' </summary>
    Public Property nCASysNumber() As Integer
        Get
            nCASysNumber = _nCASysNumber
        End Get
        Set(ByVal value As Integer)
            _nCASysNumber = value
        End Set
    End Property

    Public Property uCASysID() As String
        Get
            uCASysID = _uCASysID
        End Get
        Set(ByVal value As String)
            _uCASysID = value
        End Set
    End Property

    Public Property uCAPID() As String
        Get
            uCAPID = _uCAPID
        End Get
        Set(ByVal value As String)
            _uCAPID = value
        End Set
    End Property

    Public Property eCAType() As String
        Get
            eCAType = _eCAType
        End Get
        Set(ByVal value As String)
            _eCAType = value
        End Set
    End Property


    ''' <summary>
    ''' A plain Integer with no fixed set of channel values enforced here.
    ''' </summary>
    Public Property audioChannel() As Integer
        Get
            audioChannel = _audioChannel
        End Get
        Set(ByVal value As Integer)
            _audioChannel = value
        End Set
    End Property


    ''' <summary>
    ''' A Short PID under the same 13-bit range reasoning as the other PID properties, stored
    ''' without checks.
    ''' </summary>
    Public Property uAITPid() As Short
        Get
            uAITPid = _uAITPid
        End Get
        Set(ByVal value As Short)
            _uAITPid = value
        End Set
    End Property

End Class
