''' <summary>
''' Stores two coordinates, two counts and two raw byte arrays through plain read/write properties
''' with no checks.
''' </summary>
Public Class antenna_list_st
    ''' <summary>
    ''' longitude and latitude are signed 16-bit values from -32,768 to 32,767, and the class
    ''' applies no scaling, so whatever unit callers use must fit that range.
    ''' </summary>
    Private _longitude As Short
    Private _latitude As Short
    Private _number As UShort
    ''' <summary>
    ''' Both byte arrays start as Nothing and are kept by reference, not copied, so a caller that
    ''' reuses an array after setting it also changes this object.
    ''' </summary>
    Private _sconosciuto1() As Byte
    Private _NumSAT As UShort
    Private _sconosciuto2() As Byte

    Public Property longitude As Short
        Get
            Return _longitude
        End Get
        Set(value As Short)
            _longitude = value
        End Set
    End Property
    Public Property latitude As Short
        Get

            Return _latitude

        End Get
        Set(value As Short)
            _latitude = value
        End Set
    End Property
    Public Property number As UShort
        Get

            Return _number

        End Get
        Set(value As UShort)
            _number = value
        End Set
    End Property

    Public Property sconosciuto1 As Byte()
        Get

            Return _sconosciuto1

        End Get
        Set(value As Byte())
            _sconosciuto1 = value
        End Set
    End Property
    Public Property NumSAT As UShort
        Get

            Return _NumSAT

        End Get
        Set(value As UShort)
            _NumSAT = value
        End Set
    End Property

    Public Property sconosciuto2 As Byte()
        Get

            Return _sconosciuto2

        End Get
        Set(value As Byte())
            _sconosciuto2 = value
        End Set
    End Property

End Class
