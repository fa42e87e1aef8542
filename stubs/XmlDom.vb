' Stand-in for the MSXML "Microsoft.XMLDOM" COM object, which does not exist here. CreateObject
' finds this class by its ProgId. It is written over System.Xml with only the members that
' CercaTraduzione calls: async, Load, selectSingleNode and the node's text.
Imports System.Runtime.InteropServices
Imports System.Xml

<ProgId("Microsoft.XMLDOM")>
Public Class XmlDomDocument

    Private ReadOnly _doc As New XmlDocument

    ''' <summary>Kept only: Load always reads the whole file before it returns.</summary>
    Public Property [async] As Boolean

    ''' <summary>Reads the XML file; False when it is missing or not well formed.</summary>
    Public Function Load(path As String) As Boolean
        Try
            _doc.Load(path)
            Return True
        Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is XmlException OrElse TypeOf ex Is UnauthorizedAccessException
            Return False
        End Try
    End Function

    ''' <summary>The first node that the XPath expression selects, or Nothing.</summary>
    Public Function selectSingleNode(xpath As String) As XmlDomNode
        Dim node = _doc.SelectSingleNode(xpath)
        Return If(node Is Nothing, Nothing, New XmlDomNode(node))
    End Function
End Class

Public Class XmlDomNode
    Private ReadOnly _node As XmlNode

    Friend Sub New(node As XmlNode)
        _node = node
    End Sub

    Public ReadOnly Property text As String
        Get
            Return _node.InnerText
        End Get
    End Property
End Class
