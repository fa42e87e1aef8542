Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' Le risorse del programma (immagini dei menu Esporta/Importa e di frmInfo), lette da
    ''' Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DogSettings.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property dvbMedia() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dvbMedia"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property export() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("export"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property export_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("export_48"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property import() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("import"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
