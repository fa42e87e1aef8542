''' <summary>
''' Holds one network record: an index, a band byte, two orbital position Integers with a Double
''' alongside, a position byte, an identifier byte, a name, an mp_num count, and several raw byte
''' arrays and reserved Integers. Every member is a plain backing field behind a read/write
''' property, so the class keeps no invariant between members and does no parsing or formatting.
''' </summary>
Public Class network_st

    Private _net_index As Short
    ''' <summary>
    ''' Reserved0, Reserved00, Reserved1 and Sconosciuto are byte arrays that start as Nothing and
    ''' are stored by reference without copying or length checks, so an array of any length, or
    ''' Nothing, is accepted.
    ''' </summary>
    Private _Reserved0() As Byte
    Private _band As Byte
    Private _Reserved00() As Byte
    ''' <summary>
    ''' Orbital_pos1, Orbital_pos2 and Gradi are set separately, and nothing here computes Gradi
    ''' from the two Integers or keeps the three in step.
    ''' </summary>
    Private _Orbital_pos1 As Integer
    Private _Orbital_pos2 As Integer
    Private _Gradi As Double
    Private _pos As Byte
    Private _Reserved1() As Byte
    Private _id_network_st As Byte
    ''' <summary>
    ''' Name starts as Nothing and has no length limit in this class.
    ''' </summary>
    Private _Name As String
    Private _unused As Short
    ''' <summary>
    ''' mp_num is a signed Short, up to 32,767, and is not checked against any other value.
    ''' </summary>
    Private _mp_num As Short
    Private _Sconosciuto() As Byte
    ''' <summary>
    ''' reserved2 and reserved3 are Integers that default to 0 and are stored as given.
    ''' </summary>
    Private _reserved2 As Integer
    Private _reserved3 As Integer

    Public Property net_index() As Short
        Get
            Return _net_index
        End Get
        Set(ByVal value As Short)
            _net_index = value
        End Set
    End Property

    Public Property Reserved0() As Byte()
        Get
            Return _Reserved0
        End Get
        Set(ByVal value As Byte())
            _Reserved0 = value
        End Set
    End Property

    Public Property band() As Byte
        Get
            Return _band
        End Get
        Set(ByVal value As Byte)
            _band = value
        End Set
    End Property

    Public Property Reserved00() As Byte()
        Get
            Return _Reserved00
        End Get
        Set(ByVal value As Byte())
            _Reserved00 = value
        End Set
    End Property

    Public Property Orbital_pos1() As Integer
        Get
            Return _Orbital_pos1
        End Get
        Set(ByVal value As Integer)
            _Orbital_pos1 = value
        End Set
    End Property

    Public Property Orbital_pos2() As Integer
        Get
            Return _Orbital_pos2
        End Get
        Set(ByVal value As Integer)
            _Orbital_pos2 = value
        End Set
    End Property

    Public Property Gradi() As Double
        Get
            Return _Gradi
        End Get
        Set(ByVal value As Double)
            _Gradi = value
        End Set
    End Property

    Public Property pos() As Byte
        Get
            Return _pos
        End Get
        Set(ByVal value As Byte)
            _pos = value
        End Set
    End Property

    Public Property Reserved1() As Byte()
        Get
            Return _Reserved1
        End Get
        Set(ByVal value As Byte())
            _Reserved1 = value
        End Set
    End Property

    Public Property id_network_st() As Byte
        Get
            Return _id_network_st
        End Get
        Set(ByVal value As Byte)
            _id_network_st = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Public Property unused() As Short
        Get
            Return _unused
        End Get
        Set(ByVal value As Short)
            _unused = value
        End Set
    End Property

    Public Property mp_num() As Short
        Get
            Return _mp_num
        End Get
        Set(ByVal value As Short)
            _mp_num = value
        End Set
    End Property

    Public Property Sconosciuto() As Byte()
        Get
            Return _Sconosciuto
        End Get
        Set(ByVal value As Byte())
            _Sconosciuto = value
        End Set
    End Property

    Public Property reserved2() As Integer
        Get
            Return _reserved2
        End Get
        Set(ByVal value As Integer)
            _reserved2 = value
        End Set
    End Property

    Public Property reserved3() As Integer
        Get
            Return _reserved3
        End Get
        Set(ByVal value As Integer)
            _reserved3 = value
        End Set
    End Property

End Class
