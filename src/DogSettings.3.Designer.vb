Imports BrightIdeasSoftware
Partial Class DogSettings
    Inherits System.Windows.Forms.Form

End Class
