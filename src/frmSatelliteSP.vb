' Placeholder: the dialog is written in its own change.
Public Class frmSatelliteSP
    Inherits Form
End Class
