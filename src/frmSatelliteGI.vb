' Placeholder: the dialog is written in its own change.
Public Class frmSatelliteGI
    Inherits Form
End Class
