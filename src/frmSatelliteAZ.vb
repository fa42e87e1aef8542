' Placeholder: the dialog is written in its own change.
Public Class frmSatelliteAZ
    Inherits Form
End Class
