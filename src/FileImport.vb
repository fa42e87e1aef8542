' Plain data record with no behaviour: the strings start empty, the tot integers at zero and
' Selezionato at False.
Imports System
Public Class FileImport


    Property Selezionato As Boolean
    Property NomeSat As String = ""
    Property id As String = ""
    Property PO As String = ""
    Property position As String = ""
    Property url As String = ""
    Property url2 As String = ""
    Property url3 As String = ""
    Property totTV As Integer = 0
    Property totRADIO As Integer = 0
    Property totDATI As Integer = 0
End Class
