' Placeholder: the dialog is written in its own change.
Public Class frmModificaCanaleGI
    Inherits Form
End Class
