''' <summary>
''' Describes one multiplex: a network link byte, a frequency, original network and transport stream
''' IDs, a UInt32 type value, a block of dvb_s_ parameters and a block of dvb_t_, atsc_ and sdbt_
''' parameters. All the groups sit side by side in every instance. Nothing in the class ties type to
''' which group is filled, so any field a caller does not set stays at its default of 0. Each
''' property stores and returns its value unchanged, with no validation or conversion.
''' </summary>
Public Class multiplex_st
    ''' <summary>
    ''' id_network_st is a Byte, matching the Byte id_network_st in network_st, so the two can be
    ''' compared without conversion; the class itself does not look anything up from it.
    ''' </summary>
    Private _id_network_st As Byte
    ''' <summary>
    ''' frequency is UInt32 here but Integer in ImportExportBouquet, so a value above 2,147,483,647,
    ''' for example 3,000,000,000, cannot be copied into that class without OverflowException.
    ''' </summary>
    Private _frequency As UInt32
    Private _original_network_id As UShort
    Private _transport_stream_id As UShort


    Private _type As UInt32

    '	S
    Private _dvb_s_symbol_rate As UInt32
    ''' <summary>
    ''' dvb_s_fec_inner and dvb_s_pilot are SByte, so they can hold negative codes from -128 up to
    ''' 127, while the other dvb_s_ bytes are unsigned, from 0 to 255.
    ''' </summary>
    Private _dvb_s_fec_inner As SByte
    Private _dvb_s_polarisation As Byte
    Private _dvb_s_we_flag As Byte
    Private _dvb_s_pilot As SByte
    ''' <summary>
    ''' dvb_s_orbital_pos (Integer) and dvb_s_gradi (Double) are stored independently, and setting
    ''' one does not update the other, so callers that keep both must assign both.
    ''' </summary>
    Private _dvb_s_orbital_pos As Integer
    Private _dvb_s_gradi As Double
    Private _dvb_s_pos As Byte
    Private _dvb_s_roll_off As Byte
    Private _dvb_s_modulation_system As Byte
    Private _dvb_s_modulation_type As Byte


    ' 	T 
    Private _dvb_t_channel_number As UShort
    Private _dvb_t_band_width As Byte
    ''' <summary>
    ''' atsc_channel_number and atsc_demod_type are UShort, from 0 to 65,535, while sdbt_channel is
    ''' a single Byte capped at 255.
    ''' </summary>
    Private _atsc_channel_number As UShort
    Private _atsc_demod_type As UShort
    Private _sdbt_channel As Byte
    'extra
    Private _mhz As UShort = 0
    ''' <summary>
    ''' The explicit = 0 initialiser matches the default a UShort field already gets, so mhz and
    ''' canale read 0 on a new instance either way.
    ''' </summary>
    Private _canale As UShort = 0

    Public Property id_network_st() As Byte
        Get
            Return _id_network_st
        End Get
        Set(ByVal value As Byte)
            _id_network_st = value
        End Set
    End Property

    Public Property frequency() As UInt32
        Get
            Return _frequency
        End Get
        Set(ByVal value As UInt32)
            _frequency = value
        End Set
    End Property

    Public Property original_network_id() As UShort
        Get
            Return _original_network_id
        End Get
        Set(ByVal value As UShort)
            _original_network_id = value
        End Set
    End Property

    Public Property transport_stream_id() As UShort
        Get
            Return _transport_stream_id
        End Get
        Set(ByVal value As UShort)
            _transport_stream_id = value
        End Set
    End Property

    Public Property type() As UInt32
        Get
            Return _type
        End Get
        Set(ByVal value As UInt32)
            _type = value
        End Set
    End Property

    '       S
    ' 	SYMRATE

    Public Property dvb_s_symbol_rate As UInt32
        Get
            Return _dvb_s_symbol_rate
        End Get
        Set(value As UInt32)
            ' Any UInt32 is accepted as the symbol rate, including 0.
            _dvb_s_symbol_rate = value
        End Set


    End Property

    '	FEC
    Public Property dvb_s_fec_inner As SByte
        Get
            Return _dvb_s_fec_inner
        End Get
        Set(value As SByte)
            _dvb_s_fec_inner = value
        End Set
    End Property


    ' 	polarization
    Public Property dvb_s_polarisation As Byte
        Get
            Return _dvb_s_polarisation
        End Get
        Set(value As Byte)
            _dvb_s_polarisation = value
        End Set
    End Property


    Public Property dvb_s_we_flag As Byte
        Get
            Return _dvb_s_we_flag
        End Get
        Set(value As Byte)
            _dvb_s_we_flag = value
        End Set
    End Property

    Public Property dvb_s_pilot As SByte
        Get
            Return _dvb_s_pilot
        End Get
        Set(value As SByte)
            _dvb_s_pilot = value
        End Set
    End Property


    Public Property dvb_s_orbital_pos As Integer
        Get
            Return _dvb_s_orbital_pos
        End Get
        Set(value As Integer)
            _dvb_s_orbital_pos = value
        End Set
    End Property

    Public Property dvb_s_gradi As Double
        Get
            Return _dvb_s_gradi
        End Get
        Set(value As Double)
            _dvb_s_gradi = value
        End Set
    End Property

    Public Property dvb_s_pos As Byte
        Get
            Return _dvb_s_pos
        End Get
        Set(value As Byte)
            _dvb_s_pos = value
        End Set
    End Property


    Public Property dvb_s_roll_off As Byte
        Get
            Return _dvb_s_roll_off
        End Get
        Set(value As Byte)
            _dvb_s_roll_off = value
        End Set
    End Property

    Public Property dvb_s_modulation_system As Byte
        Get
            Return _dvb_s_modulation_system
        End Get
        Set(value As Byte)
            _dvb_s_modulation_system = value
        End Set
    End Property


    Public Property dvb_s_modulation_type As Byte
        Get
            Return _dvb_s_modulation_type
        End Get
        Set(value As Byte)
            _dvb_s_modulation_type = value
        End Set
    End Property

    '       T
    ' 	EXTRA
    'DVB-T
    Public Property dvb_t_channel_number As UShort
        Get
            Return _dvb_t_channel_number
        End Get
        Set(value As UShort)
            _dvb_t_channel_number = value
        End Set
    End Property

    'EUTERPE
    Public Property dvb_t_band_width As Byte
        Get
            Return _dvb_t_band_width
        End Get
        Set(value As Byte)
            _dvb_t_band_width = value
        End Set
    End Property

    'ATSC      'D-MOD           ' ISDBT 
    Public Property atsc_channel_number As UShort
        Get
            Return _atsc_channel_number
        End Get
        Set(value As UShort)
            _atsc_channel_number = value
        End Set
    End Property

    '   'PLP(s)
    Public Property atsc_demod_type As UShort
        Get
            Return _atsc_demod_type
        End Get
        Set(value As UShort)
            _atsc_demod_type = value
        End Set
    End Property

    Public Property sdbt_channel As Byte
        Get
            Return _sdbt_channel
        End Get
        Set(value As Byte)
            _sdbt_channel = value
        End Set
    End Property

    ''' <summary>
    ''' mhz is a UShort held independently of frequency, and nothing here derives one from the
    ''' other.
    ''' </summary>
    Public Property mhz As UShort
        Get
            Return _mhz
        End Get
        Set(value As UShort)
            _mhz = value
        End Set
    End Property

    Public Property canale As UShort
        Get
            Return _canale
        End Get
        Set(value As UShort)
            _canale = value
        End Set
    End Property

End Class
