''' <summary>
''' Holds channel-list header values: a version, tuner and bouquet selectors, provider, genre,
''' country and favorite-group numbers, and a series of vnumber and ls_ counters. Every field is a
''' private value behind a read/write property that stores and returns it unchanged, so the class
''' enforces no relation between fields such as tv_vnumber and ls_tv_vch. Most fields are signed
''' Short, but selected_tuner, reserved and use_group_list are SByte, service_type and net_index are
''' Byte, and bouquet_id and network_num are UShort, and each type bounds what its field can hold.
''' </summary>
Public Class channel_list_st
    Private _version As Short
    ''' <summary>
    ''' SByte fields range from -128 to 127, so a value above 127 cannot be stored: CSByte(200)
    ''' throws OverflowException, and callers holding raw unsigned bytes must reinterpret them
    ''' rather than convert them.
    ''' </summary>
    Private _selected_tuner As SByte
    Private _reserved As SByte
    ''' <summary>
    ''' bouquet_id is UShort, from 0 to 65,535, while ImportExportBouquet keeps IDBouquet as an
    ''' Integer, so a copied value must fall in that range or the conversion throws
    ''' OverflowException.
    ''' </summary>
    Private _bouquet_id As UShort
    Private _use_group_list As SByte
    Private _service_type As Byte

    'USEREPG   SERVICE_TYPE
    'ITALIA    NET_INDEX
    'OASIS
    Private _net_index As Byte

    ''' <summary>
    ''' The number and vnumber counters are signed Shorts capped at 32,767, so incrementing one past
    ''' that limit throws OverflowException rather than wrapping, because Visual Basic checks
    ''' integer overflow by default.
    ''' </summary>
    Private _sub_group_id As Short
    Private _provider_number As Short
    Private _genre_number As Short
    Private _country_number As Short
    Private _favorite_group_number As Short
    Private _vch_type As Short
    Private _original_vnumber As Short
    Private _tv_vnumber As Short
    Private _radio_vnumber As Short
    Private _favorite_vnumber As Short
    Private _user_vnumber As Short
    Private _promo_vnumber As Short
    ''' <summary>
    ''' network_num is the only unsigned 16-bit counter in this group, so it can hold up to 65,535
    ''' but never a negative value.
    ''' </summary>
    Private _network_num As UShort

    'OASIS
    Private _ls_user_vch As Short
    ''' <summary>
    ''' The ls_ fields are stored separately from the matching vnumber fields above, so setting
    ''' ls_tv_vch does not change tv_vnumber or any other field.
    ''' </summary>
    Private _ls_favorite_vch As Short
    Private _ls_radio_vch As Short
    Private _ls_tv_vch As Short
    Private _ls_original_vch As Short

    Public Property version As Short
        Get

            Return _version

        End Get
        Set(value As Short)
            _version = value
        End Set
    End Property
    Public Property selected_tuner As SByte
        Get

            Return _selected_tuner

        End Get
        Set(value As SByte)
            _selected_tuner = value
        End Set
    End Property
    Public Property reserved As SByte
        Get

            Return _reserved

        End Get
        Set(value As SByte)
            _reserved = value
        End Set
    End Property
    Public Property bouquet_id As UShort
        Get

            Return _bouquet_id

        End Get
        Set(value As UShort)
            _bouquet_id = value
        End Set
    End Property
    Public Property use_group_list As SByte
        Get

            Return _use_group_list

        End Get
        Set(value As SByte)
            _use_group_list = value
        End Set
    End Property
    Public Property service_type As Byte
        Get

            Return _service_type

        End Get
        Set(value As Byte)
            _service_type = value
        End Set
    End Property

    ''' <summary>
    ''' net_index is a Byte here, unlike the Short net_index of antenna_st and network_st, so it
    ''' holds only 0 to 255.
    ''' </summary>
    Public Property net_index As Byte
        Get
            Return _net_index
        End Get
        Set(value As Byte)
            _net_index = value
        End Set
    End Property

    Public Property sub_group_id As Short
        Get

            Return _sub_group_id

        End Get
        Set(value As Short)
            _sub_group_id = value
        End Set
    End Property
    Public Property provider_number As Short
        Get

            Return _provider_number

        End Get
        Set(value As Short)
            _provider_number = value
        End Set
    End Property
    Public Property genre_number As Short
        Get

            Return _genre_number

        End Get
        Set(value As Short)
            _genre_number = value
        End Set
    End Property
    Public Property country_number As Short
        Get

            Return _country_number

        End Get
        Set(value As Short)
            _country_number = value
        End Set
    End Property


    Public Property favorite_group_number As Short
        Get

            Return _favorite_group_number

        End Get
        Set(value As Short)
            _favorite_group_number = value
        End Set
    End Property
    Public Property vch_type As Short
        Get

            Return _vch_type

        End Get
        Set(value As Short)
            _vch_type = value
        End Set
    End Property
    Public Property original_vnumber As Short
        Get

            Return _original_vnumber

        End Get
        Set(value As Short)
            _original_vnumber = value
        End Set
    End Property


    Public Property tv_vnumber As Short
        Get

            Return _tv_vnumber

        End Get
        Set(value As Short)
            _tv_vnumber = value
        End Set
    End Property

    Public Property radio_vnumber As Short
        Get

            Return _radio_vnumber

        End Get
        Set(value As Short)
            _radio_vnumber = value
        End Set
    End Property

    Public Property favorite_vnumber As Short
        Get

            Return _favorite_vnumber

        End Get
        Set(value As Short)
            _favorite_vnumber = value
        End Set
    End Property

    Public Property user_vnumber As Short
        Get

            Return _user_vnumber

        End Get
        Set(value As Short)
            _user_vnumber = value
        End Set
    End Property
    Public Property promo_vnumber As Short
        Get

            Return _promo_vnumber

        End Get
        Set(value As Short)
            _promo_vnumber = value
        End Set
    End Property
    Public Property network_num As UShort
        Get

            Return _network_num

        End Get
        Set(value As UShort)
            _network_num = value
        End Set
    End Property

    ''' <summary>
    ''' Like every property in this class, ls_user_vch has no side effects, so values can be
    ''' assigned in any order when filling an instance.
    ''' </summary>
    Public Property ls_user_vch As Short
        Get
            Return _ls_user_vch
        End Get
        Set(value As Short)
            _ls_user_vch = value
        End Set
    End Property

    Public Property ls_favorite_vch As Short
        Get
            Return _ls_favorite_vch
        End Get
        Set(value As Short)
            _ls_favorite_vch = value
        End Set
    End Property

    Public Property ls_radio_vch As Short
        Get
            Return _ls_radio_vch
        End Get
        Set(value As Short)
            _ls_radio_vch = value
        End Set
    End Property

    Public Property ls_tv_vch As Short
        Get
            Return _ls_tv_vch
        End Get
        Set(value As Short)
            _ls_tv_vch = value
        End Set
    End Property

    Public Property ls_original_vch As Short
        Get
            Return _ls_original_vch
        End Get
        Set(value As Short)
            _ls_original_vch = value
        End Set
    End Property
End Class
