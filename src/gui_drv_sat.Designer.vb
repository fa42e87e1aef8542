Public Class sp_Satellite

#Region "Membri"
    Private _sat_key As Int32 = -1
    Private _progdb_version As String = String.Empty
    Private _name As String = String.Empty
    Private _longitude As Int32 = 0
    Private _sat_type As Int32 = 0
    Private _tuner_type_idex As Int32 = 0
    Private _lnb As Int32 = 0
    Private _k22 As Int32 = 0
    Private _v12 As Int32 = 0
    Private _diseqc1_0 As Int32 = 0
    Private _diseqc1_1 As Int32 = 0
    Private _power As Int32 = 0
    Private _motor As Int32 = 0
    Private _UserFreq As UInteger = 0
    Private _tp_key As Int32 = -1
    Private _transport_stream_id As Integer = 0
    Private _original_network_id As Integer = 0
    Private _frequency As UInteger = 0
    Private _symbol_rate As Int64 = 0
    Private _fec As Int32 = 0
    Private _modulation_mode As Int32 = 0
    Private _polarization As Int32 = 0
    Private _band As String = String.Empty
    Private _channel_no As String = String.Empty

#End Region

#Region "Proprieta"

    Public Property sat_key() As Integer
        Get
            Return Me._sat_key
        End Get
        Set(ByVal value As Integer)
            Me._sat_key = value
        End Set
    End Property

    Public Property progdb_version() As String
        Get
            Return Me._progdb_version
        End Get
        Set(ByVal value As String)
            Me._progdb_version = value
        End Set
    End Property

    Public Property name() As String
        Get
            Return Me._name
        End Get
        Set(ByVal value As String)
            Me._name = value
        End Set
    End Property
    Public Property longitude() As Integer
        Get
            Return Me._longitude
        End Get
        Set(ByVal value As Integer)
            Me._longitude = value
        End Set
    End Property

    Public Property sat_type() As Integer
        Get
            Return Me._sat_type
        End Get
        Set(ByVal value As Integer)
            Me._sat_type = value
        End Set
    End Property

    Public Property tuner_type_idex() As Integer
        Get
            Return Me._tuner_type_idex
        End Get
        Set(ByVal value As Integer)
            Me._tuner_type_idex = value
        End Set
    End Property

    Public Property lnb() As Integer
        Get
            Return Me._lnb
        End Get
        Set(ByVal value As Integer)
            Me._lnb = value
        End Set
    End Property

    Public Property k22() As Integer
        Get
            Return Me._k22
        End Get
        Set(ByVal value As Integer)
            Me._k22 = value
        End Set
    End Property

    Public Property v12() As Integer
        Get
            Return Me._v12
        End Get
        Set(ByVal value As Integer)
            Me._v12 = value
        End Set
    End Property

    Public Property diseqc1_0() As Integer
        Get
            Return Me._diseqc1_0
        End Get
        Set(ByVal value As Integer)
            Me._diseqc1_0 = value
        End Set
    End Property

    Public Property diseqc1_1() As Integer
        Get
            Return Me._diseqc1_1
        End Get
        Set(ByVal value As Integer)
            Me._diseqc1_1 = value
        End Set
    End Property

    Public Property power() As Integer
        Get
            Return Me._power
        End Get
        Set(ByVal value As Integer)
            Me._power = value
        End Set
    End Property

    Public Property motor() As Integer
        Get
            Return Me._motor
        End Get
        Set(ByVal value As Integer)
            Me._motor = value
        End Set
    End Property
    Public Property UserFreq() As UInteger
        Get
            Return Me._UserFreq
        End Get
        Set(ByVal value As UInteger)
            Me._UserFreq = value
        End Set
    End Property

    Public Property tp_key() As Integer
        Get
            Return Me._tp_key
        End Get
        Set(ByVal value As Integer)
            Me._tp_key = value
        End Set
    End Property

    Public Property transport_stream_id() As Integer
        Get
            Return Me._transport_stream_id
        End Get
        Set(ByVal value As Integer)
            Me._transport_stream_id = value
        End Set
    End Property

    Public Property original_network_id() As Integer
        Get
            Return Me._original_network_id
        End Get
        Set(ByVal value As Integer)
            Me._original_network_id = value
        End Set
    End Property

    Public Property frequency() As UInteger
        Get
            Return Me._frequency
        End Get
        Set(ByVal value As UInteger)
            Me._frequency = value
        End Set
    End Property

    Public Property symbol_rate() As Long
        Get
            Return Me._symbol_rate
        End Get
        Set(ByVal value As Long)
            Me._symbol_rate = value
        End Set
    End Property

    Public Property fec() As Integer
        Get
            Return Me._fec
        End Get
        Set(ByVal value As Integer)
            Me._fec = value
        End Set
    End Property

    Public Property modulation_mode() As Integer
        Get
            Return Me._modulation_mode
        End Get
        Set(ByVal value As Integer)
            Me._modulation_mode = value
        End Set
    End Property

    Public Property polarization() As Integer
        Get
            Return Me._polarization
        End Get
        Set(ByVal value As Integer)
            Me._polarization = value
        End Set
    End Property
    Public Property band() As String
        Get
            Return Me._band
        End Get
        Set(ByVal value As String)
            Me._band = value
        End Set
    End Property
    Public Property channel_no() As String
        Get
            Return Me._channel_no
        End Get
        Set(ByVal value As String)
            Me._channel_no = value
        End Set
    End Property

#End Region

End Class

Public Class sp_service

#Region "Membri"
    Private _sat_key As Integer = -1
    Private _tp_key As Integer = -1
    Private _service_key As Integer = -1
    Private _service_type As Integer = 0
    Private _tuner_type_idex As Integer = 0
    Private _sat_type As Int32 = -1
    Private _service_id As Int32 = 0
    Private _pmt_pid As Integer = 0
    Private _video_pid As Integer = 0
    Private _audio_pid As Integer = 0
    Private _pcr_pid As Integer = 0
    Private _block As Boolean = False
    Private _bskip As Boolean = False
    Private _audio_lang As String = String.Empty
    Private _audio_type As Int32 = 0
    Private _video_type As Int32 = 0
    Private _provider As String = String.Empty
    Private _encrypt As String = String.Empty
    Private _hd As Boolean = False
    Private _name As String = String.Empty
#End Region

#Region "Proprieta"

    Public Property sat_key() As Integer
        Get
            Return Me._sat_key
        End Get
        Set(ByVal value As Integer)
            Me._sat_key = value
        End Set
    End Property

    Public Property tp_key() As Integer
        Get
            Return Me._tp_key
        End Get
        Set(ByVal value As Integer)
            Me._tp_key = value
        End Set
    End Property

    Public Property service_key() As Integer
        Get
            Return Me._service_key
        End Get
        Set(ByVal value As Integer)
            Me._service_key = value
        End Set
    End Property

    Public Property service_type() As Integer
        Get
            Return Me._service_type
        End Get
        Set(ByVal value As Integer)
            Me._service_type = value
        End Set
    End Property

    Public Property tuner_type_idex() As Integer
        Get
            Return Me._tuner_type_idex
        End Get
        Set(ByVal value As Integer)
            Me._tuner_type_idex = value
        End Set
    End Property


    Public Property sat_type() As Integer
        Get
            Return Me._sat_type
        End Get
        Set(ByVal value As Integer)
            Me._sat_type = value
        End Set
    End Property

    Public Property service_id() As Integer
        Get
            Return Me._service_id
        End Get
        Set(ByVal value As Integer)
            Me._service_id = value
        End Set
    End Property

    Public Property pmt_pid() As Integer
        Get
            Return Me._pmt_pid
        End Get
        Set(ByVal value As Integer)
            Me._pmt_pid = value
        End Set
    End Property

    Public Property video_pid() As Integer
        Get
            Return Me._video_pid
        End Get
        Set(ByVal value As Integer)
            Me._video_pid = value
        End Set
    End Property

    Public Property audio_pid() As Integer
        Get
            Return Me._audio_pid
        End Get
        Set(ByVal value As Integer)
            Me._audio_pid = value
        End Set
    End Property

    Public Property pcr_pid() As Integer
        Get
            Return Me._pcr_pid
        End Get
        Set(ByVal value As Integer)
            Me._pcr_pid = value
        End Set
    End Property

    Public Property block() As Boolean
        Get
            Return Me._block
        End Get
        Set(ByVal value As Boolean)
            Me._block = value
        End Set
    End Property

    Public Property bskip() As Boolean
        Get
            Return Me._bskip
        End Get
        Set(ByVal value As Boolean)
            Me._bskip = value
        End Set
    End Property

    Public Property audio_lang() As String
        Get
            Return Me._audio_lang
        End Get
        Set(ByVal value As String)
            Me._audio_lang = value
        End Set
    End Property

    Public Property audio_type() As Integer
        Get
            Return Me._audio_type
        End Get
        Set(ByVal value As Integer)
            Me._audio_type = value
        End Set
    End Property

    Public Property video_type() As Integer
        Get
            Return Me._video_type
        End Get
        Set(ByVal value As Integer)
            Me._video_type = value
        End Set
    End Property

    Public Property provider() As String
        Get
            Return Me._provider
        End Get
        Set(ByVal value As String)
            Me._provider = value
        End Set
    End Property
    Public Property encrypt() As String
        Get
            Return Me._encrypt
        End Get
        Set(ByVal value As String)
            Me._encrypt = value
        End Set
    End Property

    Public Property hd() As Boolean
        Get
            Return Me._hd
        End Get
        Set(ByVal value As Boolean)
            Me._hd = value
        End Set
    End Property

    Public Property name() As String
        Get
            Return Me._name
        End Get
        Set(ByVal value As String)
            Me._name = value
        End Set
    End Property
#End Region

End Class

#Region "Dreambox"
Public Class gi_SateInfo

#Region "Membri"

    Private _SateInfo_index As Integer = 0
    Private _Name As String = String.Empty
    Private _Longitude As Int64 = 0
    Private _Order As Integer = 0
    Private _AntennaIndex As Integer = 0
    Private _Reserved_a As Integer = 0
    Private _Band As Integer = 0
    Private _Reserved_b As Integer = 0
    Private _NomeTrasponder As String = String.Empty

#End Region

#Region "Proprieta"
    Public Property SateInfo_index() As Integer
        Get
            Return Me._SateInfo_index
        End Get
        Set(ByVal value As Integer)
            Me._SateInfo_index = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            Me._Name = value
        End Set
    End Property

    Public Property Longitude() As Int64
        Get
            Return Me._Longitude
        End Get
        Set(ByVal value As Int64)
            Me._Longitude = value
        End Set
    End Property

    Public Property Order() As Integer
        Get
            Return Me._Order
        End Get
        Set(ByVal value As Integer)
            Me._Order = value
        End Set
    End Property

    Public Property AntennaIndex() As Integer
        Get
            Return Me._AntennaIndex
        End Get
        Set(ByVal value As Integer)
            Me._AntennaIndex = value
        End Set
    End Property

    Public Property Reserved_a() As Integer
        Get
            Return Me._Reserved_a
        End Get
        Set(ByVal value As Integer)
            Me._Reserved_a = value
        End Set
    End Property

    Public Property Band() As Integer
        Get
            Return Me._Band
        End Get
        Set(ByVal value As Integer)
            Me._Band = value
        End Set
    End Property

    Public Property Reserved_b() As Integer
        Get
            Return Me._Reserved_b
        End Get
        Set(ByVal value As Integer)
            Me._Reserved_b = value
        End Set
    End Property

    Public Property NomeTrasponder() As String
        Get
            Return Me._NomeTrasponder
        End Get
        Set(ByVal value As String)
            Me._NomeTrasponder = value
        End Set
    End Property

#End Region

End Class
Public Class gi_AntennaConfig

#Region "Membri"


    Private _Antenna_Index As Integer = 0
    Private _SatelliteOrder As Integer = 0
    Private _LNBType As Integer = 0
    Private _LowFrequency As UInteger = 0
    Private _HighFrequency As UInteger = 0
    Private _K22Status As Integer = 0
    Private _LNBPowerStatus As Integer = 0
    Private _ToneburstStatus As Integer = 0
    Private _DiSEqC10Status As Integer = 0
    Private _DiSEqC11Status As Integer = 0
    Private _MotorStatus As Integer = 0
    Private _Reserved_a As Integer = 0
    Private _Reserved_b As Integer = 0
    Private _Reserved_c As Integer = 0

#End Region

#Region "Proprieta"

    Public Property Antenna_Index() As Integer
        Get
            Return Me._Antenna_Index
        End Get
        Set(ByVal value As Integer)
            Me._Antenna_Index = value
        End Set
    End Property

    Public Property SatelliteOrder() As Integer
        Get
            Return Me._SatelliteOrder
        End Get
        Set(ByVal value As Integer)
            Me._SatelliteOrder = value
        End Set
    End Property

    Public Property LNBType() As Integer
        Get
            Return Me._LNBType
        End Get
        Set(ByVal value As Integer)
            Me._LNBType = value
        End Set
    End Property

    Public Property LowFrequency() As UInteger
        Get
            Return Me._LowFrequency
        End Get
        Set(ByVal value As UInteger)
            Me._LowFrequency = value
        End Set
    End Property

    Public Property HighFrequency() As UInteger
        Get
            Return Me._HighFrequency
        End Get
        Set(ByVal value As UInteger)
            Me._HighFrequency = value
        End Set
    End Property

    Public Property K22Status() As Integer
        Get
            Return Me._K22Status
        End Get
        Set(ByVal value As Integer)
            Me._K22Status = value
        End Set
    End Property

    Public Property LNBPowerStatus() As Integer
        Get
            Return Me._LNBPowerStatus
        End Get
        Set(ByVal value As Integer)
            Me._LNBPowerStatus = value
        End Set
    End Property

    Public Property ToneburstStatus() As Integer
        Get
            Return Me._ToneburstStatus
        End Get
        Set(ByVal value As Integer)
            Me._ToneburstStatus = value
        End Set
    End Property

    Public Property DiSEqC10Status() As Integer
        Get
            Return Me._DiSEqC10Status
        End Get
        Set(ByVal value As Integer)
            Me._DiSEqC10Status = value
        End Set
    End Property

    Public Property DiSEqC11Status() As Integer
        Get
            Return Me._DiSEqC11Status
        End Get
        Set(ByVal value As Integer)
            Me._DiSEqC11Status = value
        End Set
    End Property

    Public Property MotorStatus() As Integer
        Get
            Return Me._MotorStatus
        End Get
        Set(ByVal value As Integer)
            Me._MotorStatus = value
        End Set
    End Property

    Public Property Reserved_a() As Integer
        Get
            Return Me._Reserved_a
        End Get
        Set(ByVal value As Integer)
            Me._Reserved_a = value
        End Set
    End Property

    Public Property Reserved_b() As Integer
        Get
            Return Me._Reserved_b
        End Get
        Set(ByVal value As Integer)
            Me._Reserved_b = value
        End Set
    End Property

    Public Property Reserved_c() As Integer
        Get
            Return Me._Reserved_c
        End Get
        Set(ByVal value As Integer)
            Me._Reserved_c = value
        End Set
    End Property

#End Region

End Class
#End Region
