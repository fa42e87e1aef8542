Option Explicit On

Partial Public Class DogSettings
    Inherits System.Windows.Forms.Form

End Class
