''' <summary>
''' Holds one flat record that combines bouquet and favorites fields with per-service tuning and
''' stream parameters, so one object can describe a channel entry together with the group it belongs
''' to. Every member is a private backing field behind a public read/write property with no
''' validation, conversion or side effects, so each value is stored exactly as assigned and read
''' back unchanged. Nothing links the fields to each other: setting IDBouquet does not touch
''' BouquetName, and setting frequency does not check SymRate or Polarization. Numeric fields that
''' were never assigned read as 0, Boolean ones as False and String ones as Nothing.
''' </summary>
Public Class ImportExportBouquet
    ''' <summary>
    ''' Integer fields default to 0, so a record that was never given a bouquet or favorites ID
    ''' reads the same as one assigned 0, and this class alone cannot tell the two apart.
    ''' </summary>
    Private _IDBouquet As Integer
    Private _IDPreferiti As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string, so calling Length or Trim on
    ''' BouquetName, NomeCanale or NomeSatellite before they are assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Private _BouquetName As String
    Private _TypeBouquet As Integer
    Private _ServiceType As Integer
    Private _FavoriteType As Integer
    Private _NomeCanale As String
    Private _NomeSatellite As String


    ''' <summary>
    ''' _id is the only unsigned field in the class and ranges from 0 to 4,294,967,295, so copying
    ''' it into any of the Integer fields overflows above 2,147,483,647; for example,
    ''' CInt(3000000000UI) throws OverflowException, because Visual Basic checks integer overflow by
    ''' default.
    ''' </summary>
    Private _id As UInt32
    ''' <summary>
    ''' _key, _NameSpaces and _Provider are free strings, and nothing here parses them or keeps them
    ''' consistent with the numeric TID, NID and SID values.
    ''' </summary>
    Private _key As String
    Private _NameSpaces As String
    Private _Provider As String
    Private _TID As Integer
    Private _NID As Integer
    Private _SID As Integer
    ''' <summary>
    ''' _frequency and _SymRate are signed Integers, unlike the unsigned frequency and
    ''' dvb_s_symbol_rate in multiplex_st, so moving a value between the two classes needs an
    ''' explicit conversion that throws OverflowException for a negative value going to UInt32 or
    ''' for a value above 2,147,483,647 coming back.
    ''' </summary>
    Private _frequency As Integer
    Private _SymRate As Integer
    Private _Polarization As Integer
    Private _FEC As Integer
    Private _satPos As Integer
    Private _Inversion As Integer
    Private _Flag As Integer
    Private _System As Integer
    Private _Modulation As Integer
    Private _pilot As Integer
    Private _RollOff As Integer
    ''' <summary>
    ''' The PID and delay fields are plain Integers with no range check, so any Integer, including a
    ''' negative one, is accepted and returned unchanged.
    ''' </summary>
    Private _VPID As Integer
    Private _APID As Integer
    Private _TPID As Integer
    Private _PCRPID As Integer
    Private _AC3PID As Integer
    Private _VType As Integer
    Private _AudioChannel As Integer
    Private _AC3Delay As Integer
    Private _PCMDelay As Integer
    Private _SubtitlePD As Integer
    Private _SFlags As Integer
    ''' <summary>
    ''' The four Boolean flags default to False, so bNoSDT, bskip, bNoPMT and lock are all cleared
    ''' on a new record until a caller sets them.
    ''' </summary>
    Private _bNoSDT As Boolean
    Private _bskip As Boolean
    Private _bNoPMT As Boolean
    Private _lock As Boolean
    Private _ServiceIndex As Integer
    Private _type As Integer
    ''' <summary>
    ''' The az_ fields are two Integers and two Strings stored independently of the service fields
    ''' above, and az_Genere and az_Nazione stay Nothing until assigned.
    ''' </summary>
    Private _az_Type As Integer
    Private _az_Flag As Integer
    Private _az_Genere As String
    Private _az_Nazione As String


    Public Property IDBouquet As Integer
        Get
            Return _IDBouquet
        End Get
        Set(value As Integer)
            _IDBouquet = value
        End Set
    End Property

    Public Property IDPreferiti As Integer
        Get
            Return _IDPreferiti
        End Get
        Set(value As Integer)
            _IDPreferiti = value
        End Set
    End Property
    Public Property BouquetName As String
        Get
            Return _BouquetName
        End Get
        Set(value As String)
            _BouquetName = value
        End Set
    End Property
    Public Property TypeBouquet As Integer
        Get
            Return _TypeBouquet
        End Get
        Set(value As Integer)
            _TypeBouquet = value
        End Set
    End Property

    Public Property ServiceType As Integer
        Get
            Return _ServiceType
        End Get
        Set(value As Integer)
            _ServiceType = value
        End Set
    End Property

    Public Property FavoriteType As Integer
        Get
            Return _FavoriteType
        End Get
        Set(value As Integer)
            _FavoriteType = value
        End Set
    End Property

    Public Property NomeCanale As String
        Get
            Return _NomeCanale
        End Get
        Set(value As String)
            _NomeCanale = value
        End Set
    End Property

    Public Property NomeSatellite As String
        Get
            Return _NomeSatellite
        End Get
        Set(value As String)
            _NomeSatellite = value
        End Set
    End Property

    ''' <summary>
    ''' The property takes the same UInt32 type as its field, so a caller passing an Integer must
    ''' convert it first, and a negative Integer fails that conversion with OverflowException.
    ''' </summary>
    Public Property id As UInt32
        Get
            Return _id
        End Get
        Set(value As UInt32)
            _id = value
        End Set
    End Property

    Public Property key As String
        Get
            Return _key
        End Get
        Set(value As String)
            _key = value
        End Set
    End Property

    Public Property NameSpaces As String
        Get
            Return _NameSpaces
        End Get
        Set(value As String)
            _NameSpaces = value
        End Set
    End Property

    Public Property Provider As String
        Get
            Return _Provider
        End Get
        Set(value As String)
            _Provider = value
        End Set
    End Property

    ''' <summary>
    ''' TID, NID and SID are signed Integers with no range limit, unlike the UShort
    ''' original_network_id and transport_stream_id in multiplex_st, so a value such as 70,000 is
    ''' accepted here but fails CUShort when it is copied there.
    ''' </summary>
    Public Property TID As Integer
        Get
            Return _TID
        End Get
        Set(value As Integer)
            _TID = value
        End Set
    End Property

    Public Property NID As Integer
        Get
            Return _NID
        End Get
        Set(value As Integer)
            _NID = value
        End Set
    End Property

    Public Property SID As Integer
        Get
            Return _SID
        End Get
        Set(value As Integer)
            _SID = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the field directly, so reading frequency before any assignment yields 0,
    ''' the same as a stored frequency of 0.
    ''' </summary>
    Public Property frequency() As Integer
        Get
            Return _frequency
        End Get
        Set(ByVal value As Integer)
            _frequency = value
        End Set
    End Property

    'SymRate
    Public Property SymRate() As Integer
        Get
            Return _SymRate
        End Get
        Set(ByVal value As Integer)
            _SymRate = value
        End Set
    End Property

    'Polarization
    Public Property Polarization() As Integer
        Get
            Return _Polarization
        End Get
        Set(ByVal value As Integer)
            _Polarization = value
        End Set
    End Property

    'SatPos
    Public Property satPos() As Integer
        Get
            Return _satPos
        End Get
        Set(ByVal value As Integer)
            _satPos = value
        End Set
    End Property


    Public Property FEC() As Integer
        Get
            Return _FEC
        End Get
        Set(ByVal value As Integer)
            _FEC = value
        End Set
    End Property


    Public Property Inversion() As Integer
        Get
            Return _Inversion
        End Get
        Set(ByVal value As Integer)
            _Inversion = value
        End Set
    End Property


    Public Property Flag() As Integer
        Get
            Return _Flag
        End Get
        Set(ByVal value As Integer)
            _Flag = value
        End Set
    End Property

    ''' <summary>
    ''' System, Modulation, pilot and RollOff are stored as plain Integers, so any meaning of their
    ''' numeric codes comes from the callers that fill and read them, not from this class.
    ''' </summary>
    Public Property System() As Integer
        Get
            Return _System
        End Get
        Set(ByVal value As Integer)
            _System = value
        End Set
    End Property

    'Modulation
    Public Property Modulation() As Integer
        Get
            Return _Modulation
        End Get
        Set(ByVal value As Integer)
            _Modulation = value
        End Set
    End Property

    'Pilot
    Public Property pilot() As Integer
        Get
            Return _pilot
        End Get
        Set(ByVal value As Integer)
            _pilot = value
        End Set
    End Property

    'rolloff
    Public Property RollOff() As Integer
        Get
            Return _RollOff
        End Get
        Set(ByVal value As Integer)
            _RollOff = value
        End Set
    End Property

    Public Property VPID() As Integer
        Get
            Return _VPID
        End Get
        Set(ByVal value As Integer)
            _VPID = value
        End Set
    End Property

    Public Property APID() As Integer
        Get
            Return _APID
        End Get
        Set(ByVal value As Integer)
            _APID = value
        End Set
    End Property

    Public Property TPID() As Integer
        Get
            Return _TPID
        End Get
        Set(ByVal value As Integer)
            _TPID = value
        End Set
    End Property

    Public Property PCRPID() As Integer
        Get
            Return _PCRPID
        End Get
        Set(ByVal value As Integer)
            _PCRPID = value
        End Set
    End Property

    Public Property AC3PID() As Integer
        Get
            Return _AC3PID
        End Get
        Set(ByVal value As Integer)
            _AC3PID = value
        End Set
    End Property

    Public Property VType() As Integer
        Get
            Return _VType
        End Get
        Set(ByVal value As Integer)
            _VType = value
        End Set
    End Property

    Public Property AudioChannel() As Integer
        Get
            Return _AudioChannel
        End Get
        Set(ByVal value As Integer)
            _AudioChannel = value
        End Set
    End Property

    Public Property AC3Delay() As Integer
        Get
            Return _AC3Delay
        End Get
        Set(ByVal value As Integer)
            _AC3Delay = value
        End Set
    End Property

    Public Property PCMDelay() As Integer
        Get
            Return _PCMDelay
        End Get
        Set(ByVal value As Integer)
            _PCMDelay = value
        End Set
    End Property

    Public Property SubtitlePD() As Integer
        Get
            Return _SubtitlePD
        End Get
        Set(ByVal value As Integer)
            _SubtitlePD = value
        End Set
    End Property

    Public Property SFlags() As Integer
        Get
            Return _SFlags
        End Get
        Set(ByVal value As Integer)
            _SFlags = value
        End Set
    End Property

    Public Property bNoSDT() As Boolean
        Get
            Return _bNoSDT
        End Get
        Set(ByVal value As Boolean)
            _bNoSDT = value
        End Set
    End Property

    Public Property bskip() As Boolean
        Get
            Return _bskip
        End Get
        Set(ByVal value As Boolean)
            _bskip = value
        End Set
    End Property

    Public Property bNoPMT() As Boolean
        Get
            Return _bNoPMT
        End Get
        Set(ByVal value As Boolean)
            _bNoPMT = value
        End Set
    End Property

    Public Property lock() As Boolean
        Get
            Return _lock
        End Get
        Set(ByVal value As Boolean)
            _lock = value
        End Set
    End Property

    ''' <summary>
    ''' ServiceIndex and type are independent Integers, and nothing in the class keeps ServiceIndex
    ''' unique across records or ties it to ServiceType.
    ''' </summary>
    Public Property ServiceIndex As Integer
        Get
            Return _ServiceIndex
        End Get
        Set(value As Integer)
            _ServiceIndex = value
        End Set
    End Property

    Public Property type As Integer
        Get
            Return _type
        End Get
        Set(value As Integer)
            _type = value
        End Set
    End Property


    Public Property az_Type As Integer
        Get
            Return _az_Type
        End Get
        Set(value As Integer)
            _az_Type = value
        End Set
    End Property

    Public Property az_Flag As Integer
        Get
            Return _az_Flag
        End Get
        Set(value As Integer)
            _az_Flag = value
        End Set
    End Property

    Public Property az_Genere As String
        Get
            Return _az_Genere
        End Get
        Set(value As String)
            _az_Genere = value
        End Set
    End Property

    Public Property az_Nazione As String
        Get
            Return _az_Nazione
        End Get
        Set(value As String)
            _az_Nazione = value
        End Set
    End Property
End Class
