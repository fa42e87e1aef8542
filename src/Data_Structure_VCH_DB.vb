''' <summary>
''' Plain property holders for provider, genre, country and favorite-group records, several channel
''' record shapes, and network and transponder entries. They have no methods, validation or shared
''' state, so any parsing order or consistency check is up to callers. Each Byte() property starts
''' as Nothing and has no fixed length. name_len is stored apart from name, and nothing keeps the
''' two in agreement. Here type is Byte (0 to 255), while the genre, country and favorite-group
''' classes use SByte (-128 to 127), so a value such as 200 fits here but not there.
''' </summary>
Public Class provider_info
    Public Property Sconosciuto As Byte()
    Public Property type As Byte
    Public Property id As Short
    Public Property name_len As Short
    Public Property name As String
End Class

''' <summary>
''' Same members as provider_info except that type is SByte, so converting a Byte value of 128 or
''' more with CSByte throws OverflowException.
''' </summary>
Public Class genre_info
    Public Property Sconosciuto As Byte()
    Public Property type As SByte
    Public Property id As Short
    Public Property name_len As Short
    Public Property name As String
End Class

''' <summary>
''' Identical member for member to genre_info, so a record copies across field by field with no
''' range change.
''' </summary>
Public Class country_info
    Public Property Sconosciuto As Byte()
    Public Property type As SByte
    Public Property id As Short
    Public Property name_len As Short
    Public Property name As String
End Class

Public Class favorite_group_info
    Public Property Sconosciuto As Byte()
    Public Property type As SByte
    Public Property id As Short
    Public Property name_len As Short
    Public Property name As String
    ''' <summary>
    ''' Nothing ties num_fav to how many favorite_vch entries carry this group's id, so callers must
    ''' keep the count in step.
    ''' </summary>
    Public Property num_fav As Short
End Class

''' <summary>
''' tv_vch and radio_vch repeat this exact shape. Channel numbers are signed Short, while service,
''' original network and transport ids are UInt16, so 40000 fits an id but not major_ch_num.
''' </summary>
Public Class original_vch
    Public Property idK1 As UInteger
    Public Property sconosciuto As Byte()

    Public Property tuner_id As SByte
    Public Property reserved As SByte

    Public Property major_ch_num As Short
    Public Property minor_ch_num As Short
    Public Property net_index As Byte

    Public Property frequency As UInteger
    Public Property polar As Byte

    Public Property sconosciuto2 As Byte()

    Public Property service_id As UInt16
    Public Property original_network_id As UInt16
    Public Property transport_id As UInt16

    Public Property sconosciuto3 As Byte()
End Class


Public Class tv_vch
    Public Property idK1 As UInteger
    Public Property sconosciuto As Byte()

    Public Property tuner_id As SByte
    Public Property reserved As SByte

    Public Property major_ch_num As Short
    Public Property minor_ch_num As Short
    Public Property net_index As Byte

    Public Property frequency As UInteger
    Public Property polar As Byte

    Public Property sconosciuto2 As Byte()

    Public Property service_id As UInt16
    Public Property original_network_id As UInt16
    Public Property transport_id As UInt16

    Public Property sconosciuto3 As Byte()
End Class

Public Class radio_vch
    Public Property idK1 As UInteger
    Public Property sconosciuto As Byte()

    Public Property tuner_id As SByte
    Public Property reserved As SByte

    Public Property major_ch_num As Short
    Public Property minor_ch_num As Short
    Public Property net_index As Byte

    Public Property frequency As UInteger
    Public Property polar As Byte

    Public Property sconosciuto2 As Byte()

    Public Property service_id As UInt16
    Public Property original_network_id As UInt16
    Public Property transport_id As UInt16

    Public Property sconosciuto3 As Byte()
End Class


''' <summary>
''' Has the user_vch layout plus idK1 and the two Short group fields.
''' </summary>
Public Class favorite_vch 'è un user_vch e in alcuni file c'è pure l' Id del gruppo e di ciò che contiene
    Public Property idK1 As UInteger
    Public Property id_fav As Short
    Public Property id_fav_num As Short
    Public Property sconosciuto As Byte()
    Public Property tuner_id As SByte
    ''' <summary>
    ''' Only here is reserved a Byte. A negative SByte reserved value from the other channel classes
    ''' must be converted before assignment, and putting 255 back into their SByte field overflows.
    ''' </summary>
    Public Property reserved As Byte
    Public Property major_ch_num As Short
    Public Property minor_ch_num As Short
    Public Property net_index As Byte
    Public Property frequency As UInteger
    Public Property polar As Byte
    Public Property sconosciuto2 As Byte()
    Public Property service_id As UInt16
    Public Property original_network_id As UInt16
    Public Property transport_id As UInt16
    Public Property sconosciuto3 As Byte()
End Class


''' <summary>
''' Has no idK1, unlike original_vch, tv_vch and radio_vch.
''' </summary>
Public Class user_vch
    Public Property sconosciuto As Byte()
    Public Property tuner_id As SByte
    Public Property reserved As SByte
    Public Property major_ch_num As Short
    Public Property minor_ch_num As Short
    Public Property net_index As Byte

    Public Property frequency As UInteger
    Public Property polar As Byte
    Public Property sconosciuto2 As Byte()

    Public Property service_id As UInt16
    Public Property original_network_id As UInt16
    Public Property transport_id As UInt16
    Public Property sconosciuto3 As Byte()
End Class

''' <summary>
''' Like user_vch but without sconosciuto3, so copying from a user_vch drops that array.
''' </summary>
Public Class promo_vch
    Public Property sconosciuto As Byte()
    Public Property tuner_id As SByte
    Public Property reserved As SByte
    Public Property major_ch_num As Short
    Public Property minor_ch_num As Short
    Public Property net_index As Byte

    Public Property frequency As UInteger
    Public Property polar As Byte
    Public Property sconosciuto2 As Byte()

    Public Property service_id As UInt16
    Public Property original_network_id As UInt16
    Public Property transport_id As UInt16
End Class

Public Class network_ch_st
    Public Property idK1 As UInteger
    Public Property index1 As Byte()
    Public Property net_index As Byte
    Public Property network_id As UInt16
    Public Property name As String
    ''' <summary>
    ''' tp_num is UInt16 while tp_ch_st.idK1 is UInteger, so a value widens without loss going there
    ''' but overflows above 65535 coming back.
    ''' </summary>
    Public Property tp_num As UInt16
End Class

Public Class tp_ch_st
    Public Property idK1 As UInteger 'è il tp_num
    Public Property idK2 As UInteger 'è l'id del primo canale del tp_ch
    Public Property index1 As Byte()
    Public Property index2 As Byte()
    Public Property id As UInt16
    Public Property transport_id As UInt16
    Public Property frequency As UInteger
    Public Property polarisation As Byte
    ''' <summary>
    ''' UInt16 caps rch_num at 65535.
    ''' </summary>
    Public Property rch_num As UInt16
End Class
