''' <summary>
''' Holds one set of antenna and LNB settings as independent fields, behind read/write properties
''' that store and return values unchanged. Nothing here checks one value against another, so
''' lnb_frequency, lnb_ub_freq and the switch bytes can be set in any combination. The mix of Short,
''' UShort, UInt32 and Byte fields fixes the range each setting can hold, and callers must convert
''' to the exact type when assigning.
''' </summary>
Public Class antenna_st

    ''' <summary>
    ''' net_index is a signed Short here, while channel_list_st stores its net_index as a Byte, so
    ''' copying from this class to that one needs a conversion that throws OverflowException for
    ''' values below 0 or above 255.
    ''' </summary>
    Private _net_index As Short
    Private _nit_search As Short
    ''' <summary>
    ''' tsel, lnb_frequency and lnb_ub_freq are UInt32, so they hold 0 to 4,294,967,295 and cannot
    ''' take a negative value; converting a negative Integer with CUInt throws OverflowException.
    ''' </summary>
    Private _tsel As UInt32
    Private _lnb_type As UShort
    Private _lnb_reserved As UShort
    Private _lnb_frequency As UInt32
    ''' <summary>
    ''' lnb_power, lnb_22khz, lnb_12V and lnb_diseqc_10 are single Bytes from 0 to 255 with no
    ''' restriction to on/off values, so any byte is stored as given.
    ''' </summary>
    Private _lnb_power As Byte
    Private _lnb_22khz As Byte
    Private _lnb_12V As Byte
    Private _lnb_diseqc_10 As Byte

    Private _lnb_diseqc_motor_mode As Short
    Private _lnb_diseqc_12 As Short
    Private _lnb_ub_freq As UInt32
    Private _lnb_ub_id As Byte
    Private _lnb_flag As Byte
    ''' <summary>
    ''' lnb_sconosciuto is Nothing until assigned, and its getter returns the same array instance,
    ''' so callers must check for Nothing before reading its Length.
    ''' </summary>
    Private _lnb_sconosciuto() As Byte

    ' PLLO_MAL
    Private _lnb_diseqc_app As Byte
    ''' <summary>
    ''' lnb_motor is a Short while the neighbouring _app fields are Bytes; all start at 0 and are
    ''' set independently of lnb_diseqc_motor_mode.
    ''' </summary>
    Private _lnb_motor As Short
    Private _lnb_comm_app As Byte
    Private _lnb_switch1_app As Byte
    Private _lnb_switch2_app As Byte

    Public Property net_index As Short
        Get
            Return _net_index
        End Get
        Set(value As Short)
            _net_index = value
        End Set
    End Property
    Public Property nit_search As Short
        Get

            Return _nit_search

        End Get
        Set(value As Short)
            _nit_search = value
        End Set
    End Property
    Public Property tsel As UInt32
        Get

            Return _tsel

        End Get
        Set(value As UInt32)
            _tsel = value
        End Set
    End Property
    Public Property lnb_type As UShort
        Get

            Return _lnb_type

        End Get
        Set(value As UShort)
            _lnb_type = value
        End Set
    End Property
    Public Property lnb_reserved As UShort
        Get

            Return _lnb_reserved

        End Get
        Set(value As UShort)
            _lnb_reserved = value
        End Set
    End Property
    Public Property lnb_frequency As UInt32
        Get

            Return _lnb_frequency

        End Get
        Set(value As UInt32)
            _lnb_frequency = value
        End Set
    End Property
    Public Property lnb_power As Byte
        Get

            Return _lnb_power

        End Get
        Set(value As Byte)
            _lnb_power = value
        End Set
    End Property
    Public Property lnb_22khz As Byte
        Get

            Return _lnb_22khz

        End Get
        Set(value As Byte)
            _lnb_22khz = value
        End Set
    End Property
    Public Property lnb_12V As Byte
        Get

            Return _lnb_12V

        End Get
        Set(value As Byte)
            _lnb_12V = value
        End Set
    End Property
    Public Property lnb_diseqc_10 As Byte
        Get

            Return _lnb_diseqc_10

        End Get
        Set(value As Byte)
            _lnb_diseqc_10 = value
        End Set
    End Property

    Public Property lnb_diseqc_motor_mode As Short
        Get

            Return _lnb_diseqc_motor_mode

        End Get
        Set(value As Short)
            _lnb_diseqc_motor_mode = value
        End Set
    End Property
    Public Property lnb_diseqc_12 As Short
        Get

            Return _lnb_diseqc_12

        End Get
        Set(value As Short)
            _lnb_diseqc_12 = value
        End Set
    End Property
    Public Property lnb_ub_freq As UInt32
        Get

            Return _lnb_ub_freq

        End Get
        Set(value As UInt32)
            _lnb_ub_freq = value
        End Set
    End Property
    Public Property lnb_ub_id As Byte
        Get

            Return _lnb_ub_id

        End Get
        Set(value As Byte)
            _lnb_ub_id = value
        End Set
    End Property
    Public Property lnb_flag As Byte
        Get

            Return _lnb_flag

        End Get
        Set(value As Byte)
            _lnb_flag = value
        End Set
    End Property
    Public Property lnb_sconosciuto As Byte()
        Get

            Return _lnb_sconosciuto

        End Get
        Set(value As Byte())
            _lnb_sconosciuto = value
        End Set
    End Property

    Public Property lnb_diseqc_app As Byte
        Get

            Return _lnb_diseqc_app

        End Get
        Set(value As Byte)
            _lnb_diseqc_app = value
        End Set
    End Property

    Public Property lnb_motor As Short
        Get

            Return _lnb_motor

        End Get
        Set(value As Short)
            _lnb_motor = value
        End Set
    End Property

    Public Property lnb_comm_app As Byte
        Get

            Return _lnb_comm_app

        End Get
        Set(value As Byte)
            _lnb_comm_app = value
        End Set
    End Property

    Public Property lnb_switch1_app As Byte
        Get

            Return _lnb_switch1_app

        End Get
        Set(value As Byte)
            _lnb_switch1_app = value
        End Set
    End Property

    Public Property lnb_switch2_app As Byte
        Get

            Return _lnb_switch2_app

        End Get
        Set(value As Byte)
            _lnb_switch2_app = value
        End Set
    End Property

End Class
