''' <summary>
''' "K3" 
''' </summary>
Public Class channel_st

#Region "Membri"

    Private _idK3 As UInteger
    Private _idK2 As UInteger
    Private _idK1 As UInteger

    Private _index1 As Byte()
    Private _index2 As Byte()

    Private _id_tp_ch As UShort
    Private _network_id As UShort
    Private _channel_cnt As Short
    Private _country_id As Short
    Private _genre_id As Short
    Private _provider_id As Short
    Private _net_index As Byte
    Private _freq As UInteger
    Private _type As UShort
    Private _ts_id As UShort

    Private _pat_version_number As Short
    Private _pmt_version_number As Short
    Private _original_network_id As UShort

    Private _service_id As UShort
    Private _polarisation As Byte
    Private _pmt_pid As UShort
    Private _pcr_pid As UShort

    Private _video_tag As Byte
    Private _video_pid As UShort
    Private _video_ecm_pid As UShort

    Private _audio_tag As Byte
    Private _audio_pid As UShort
    Private _audio_ecm_pid As UShort
    Private _audio_lang As Byte()

    Private _pdata_num As Short
    Private _ecm_pid As UShort
    Private _flag As Byte

    Private _use_num As Byte
    Private _text_info_table_type As Byte
    Private _text_info_len As Short
    Private _yn_adult As SByte
    Private _service_corp As UShort
    Private _c_menu As UShort
    Private _p_menu As UShort

#End Region

#Region "Proprieta"

    Public Property idK3() As UInteger
        Get
            Return Me._idK3
        End Get
        Set(ByVal value As UInteger)
            Me._idK3 = value
        End Set
    End Property

    Public Property idK2() As UInteger
        Get
            Return Me._idK2
        End Get
        Set(ByVal value As UInteger)
            Me._idK2 = value
        End Set
    End Property

    Public Property idK1() As UInteger
        Get
            Return Me._idK1
        End Get
        Set(ByVal value As UInteger)
            Me._idK1 = value
        End Set
    End Property

    Public Property index1() As Byte()
        Get
            Return Me._index1
        End Get
        Set(ByVal value As Byte())
            Me._index1 = value
        End Set
    End Property

    Public Property index2() As Byte()
        Get
            Return Me._index2
        End Get
        Set(ByVal value As Byte())
            Me._index2 = value
        End Set
    End Property

    Public Property id_tp_ch() As UShort
        Get
            Return Me._id_tp_ch
        End Get
        Set(ByVal value As UShort)
            Me._id_tp_ch = value
        End Set
    End Property

    Public Property network_id() As UShort
        Get
            Return Me._network_id
        End Get
        Set(ByVal value As UShort)
            Me._network_id = value
        End Set
    End Property

    Public Property channel_cnt() As Short
        Get
            Return Me._channel_cnt
        End Get
        Set(ByVal value As Short)
            Me._channel_cnt = value
        End Set
    End Property

    Public Property country_id() As Short
        Get
            Return Me._country_id
        End Get
        Set(ByVal value As Short)
            Me._country_id = value
        End Set
    End Property

    Public Property genre_id() As Short
        Get
            Return Me._genre_id
        End Get
        Set(ByVal value As Short)
            Me._genre_id = value
        End Set
    End Property

    Public Property provider_id() As Short
        Get
            Return Me._provider_id
        End Get
        Set(ByVal value As Short)
            Me._provider_id = value
        End Set
    End Property

    Public Property net_index() As Byte
        Get
            Return Me._net_index
        End Get
        Set(ByVal value As Byte)
            Me._net_index = value
        End Set
    End Property

    Public Property freq() As UInteger
        Get
            Return Me._freq
        End Get
        Set(ByVal value As UInteger)
            Me._freq = value
        End Set
    End Property

    Public Property type() As UShort
        Get
            Return Me._type
        End Get
        Set(ByVal value As UShort)
            Me._type = value
        End Set
    End Property

    Public Property ts_id() As UShort
        Get
            Return Me._ts_id
        End Get
        Set(ByVal value As UShort)
            Me._ts_id = value
        End Set
    End Property

    Public Property pat_version_number() As Short
        Get
            Return Me._pat_version_number
        End Get
        Set(ByVal value As Short)
            Me._pat_version_number = value
        End Set
    End Property

    Public Property pmt_version_number() As Short
        Get
            Return Me._pmt_version_number
        End Get
        Set(ByVal value As Short)
            Me._pmt_version_number = value
        End Set
    End Property

    Public Property original_network_id() As UShort
        Get
            Return Me._original_network_id
        End Get
        Set(ByVal value As UShort)
            Me._original_network_id = value
        End Set
    End Property

    Public Property service_id() As UShort
        Get
            Return Me._service_id
        End Get
        Set(ByVal value As UShort)
            Me._service_id = value
        End Set
    End Property

    Public Property polarisation() As Byte
        Get
            Return Me._polarisation
        End Get
        Set(ByVal value As Byte)
            Me._polarisation = value
        End Set
    End Property

    Public Property pmt_pid() As UShort
        Get
            Return Me._pmt_pid
        End Get
        Set(ByVal value As UShort)
            Me._pmt_pid = value
        End Set
    End Property

    Public Property pcr_pid() As UShort
        Get
            Return Me._pcr_pid
        End Get
        Set(ByVal value As UShort)
            Me._pcr_pid = value
        End Set
    End Property

    Public Property video_tag() As Byte
        Get
            Return Me._video_tag
        End Get
        Set(ByVal value As Byte)
            Me._video_tag = value
        End Set
    End Property

    Public Property video_pid() As UShort
        Get
            Return Me._video_pid
        End Get
        Set(ByVal value As UShort)
            Me._video_pid = value
        End Set
    End Property

    Public Property video_ecm_pid() As UShort
        Get
            Return Me._video_ecm_pid
        End Get
        Set(ByVal value As UShort)
            Me._video_ecm_pid = value
        End Set
    End Property

    Public Property audio_tag() As Byte
        Get
            Return Me._audio_tag
        End Get
        Set(ByVal value As Byte)
            Me._audio_tag = value
        End Set
    End Property

    Public Property audio_pid() As UShort
        Get
            Return Me._audio_pid
        End Get
        Set(ByVal value As UShort)
            Me._audio_pid = value
        End Set
    End Property

    Public Property audio_ecm_pid() As UShort
        Get
            Return Me._audio_ecm_pid
        End Get
        Set(ByVal value As UShort)
            Me._audio_ecm_pid = value
        End Set
    End Property

    Public Property audio_lang() As Byte()
        Get
            Return Me._audio_lang
        End Get
        Set(ByVal value As Byte())
            Me._audio_lang = value
        End Set
    End Property

    Public Property pdata_num() As Short
        Get
            Return Me._pdata_num
        End Get
        Set(ByVal value As Short)
            Me._pdata_num = value
        End Set
    End Property

    Public Property ecm_pid() As UShort
        Get
            Return Me._ecm_pid
        End Get
        Set(ByVal value As UShort)
            Me._ecm_pid = value
        End Set
    End Property

    Public Property flag() As Byte
        Get
            Return Me._flag
        End Get
        Set(ByVal value As Byte)
            Me._flag = value
        End Set
    End Property

    Public Property use_num() As Byte
        Get
            Return Me._use_num
        End Get
        Set(ByVal value As Byte)
            Me._use_num = value
        End Set
    End Property

    Public Property text_info_table_type() As Byte
        Get
            Return Me._text_info_table_type
        End Get
        Set(ByVal value As Byte)
            Me._text_info_table_type = value
        End Set
    End Property

    Public Property text_info_len() As Short
        Get
            Return Me._text_info_len
        End Get
        Set(ByVal value As Short)
            Me._text_info_len = value
        End Set
    End Property

    Public Property yn_adult() As SByte
        Get
            Return Me._yn_adult
        End Get
        Set(ByVal value As SByte)
            Me._yn_adult = value
        End Set
    End Property

    Public Property service_corp() As UShort
        Get
            Return Me._service_corp
        End Get
        Set(ByVal value As UShort)
            Me._service_corp = value
        End Set
    End Property

    Public Property c_menu() As UShort
        Get
            Return Me._c_menu
        End Get
        Set(ByVal value As UShort)
            Me._c_menu = value
        End Set
    End Property

    Public Property p_menu() As UShort
        Get
            Return Me._p_menu
        End Get
        Set(ByVal value As UShort)
            Me._p_menu = value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' "K2" 
''' </summary>
Public Class name_st

#Region "Membri"
    Private _idK3 As UInteger
    Private _type As Byte
    Private _data As String
    Private _len As Short
#End Region

#Region "Proprieta"

    Public Property idK3() As UInteger
        Get
            Return Me._idK3
        End Get
        Set(ByVal value As UInteger)
            Me._idK3 = value
        End Set
    End Property

    Public Property type() As Byte
        Get
            Return Me._type
        End Get
        Set(ByVal value As Byte)
            Me._type = value
        End Set
    End Property

    Public Property data() As String
        Get
            Return Me._data
        End Get
        Set(ByVal value As String)
            Me._data = value
        End Set
    End Property

    Public Property len() As Short
        Get
            Return Me._len
        End Get
        Set(ByVal value As Short)
            Me._len = value
        End Set
    End Property

#End Region
End Class

''' <summary>
''' "K1" 
''' </summary>
Public Class private_data_st

#Region "Membri"
    Private _idK3 As UInteger
    Private _tag As Byte
    Private _component_tag As Byte
    Private _pid As Short
    Private _ecm_pid As Short
#End Region

#Region "Proprieta"

    Public Property idK3() As UInteger
        Get
            Return Me._idK3
        End Get
        Set(ByVal value As UInteger)
            Me._idK3 = value
        End Set
    End Property

    Public Property tag() As Byte
        Get
            Return Me._tag
        End Get
        Set(ByVal value As Byte)
            Me._tag = value
        End Set
    End Property

    Public Property component_tag() As Byte
        Get
            Return Me._component_tag
        End Get
        Set(ByVal value As Byte)
            Me._component_tag = value
        End Set
    End Property

    Public Property pid() As Short
        Get
            Return Me._pid
        End Get
        Set(ByVal value As Short)
            Me._pid = value
        End Set
    End Property

    Public Property ecm_pid() As Short
        Get
            Return Me._ecm_pid
        End Get
        Set(ByVal value As Short)
            Me._ecm_pid = value
        End Set
    End Property

#End Region
End Class
