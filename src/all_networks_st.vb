''' <summary>
''' Holds a set of per-system network counters and a raw byte array, each behind a read/write
''' property with no validation. The counters are Bytes, so each ranges from 0 to 255. The number
''' field is stored separately from the five per-system counts, and nothing here keeps it equal to
''' their sum.
''' </summary>
Public Class all_networks_st
    Private _dvbs_number As Byte
    Private _dvbc_number As Byte
    Private _dvbt_number As Byte
    Private _isdbt_number As Byte
    Private _atsc_number As Byte
    Private _number As Byte
    ''' <summary>
    ''' Sconosciuto is Nothing until assigned, and the getter returns the stored array itself, so
    ''' changing elements through the returned reference changes this object's data.
    ''' </summary>
    Private _Sconosciuto() As Byte

    Public Property dvbs_number As Byte
        Get
            Return _dvbs_number

        End Get
        Set(value As Byte)
            _dvbs_number = value
        End Set
    End Property

    Public Property dvbc_number As Byte
        Get
            Return _dvbc_number

        End Get
        Set(value As Byte)
            _dvbc_number = value
        End Set
    End Property

    Public Property dvbt_number As Byte
        Get
            Return _dvbt_number

        End Get
        Set(value As Byte)
            _dvbt_number = value
        End Set
    End Property

    Public Property isdbt_number As Byte
        Get
            Return _isdbt_number

        End Get
        Set(value As Byte)
            _isdbt_number = value
        End Set
    End Property

    Public Property atsc_number As Byte
        Get
            Return _atsc_number

        End Get
        Set(value As Byte)
            _atsc_number = value
        End Set
    End Property

    Public Property number As Byte
        Get
            Return _number

        End Get
        Set(value As Byte)
            _number = value
        End Set
    End Property
    Public Property Sconosciuto As Byte()
        Get
            Return _Sconosciuto

        End Get
        Set(value As Byte())
            _Sconosciuto = value
        End Set
    End Property

End Class
