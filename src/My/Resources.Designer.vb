Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The program's images, read from My\Resources.resx. Each one is a blank placeholder.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TN_Editor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property arrow() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HeaderFooter() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HeaderFooter"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zendelia_help() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zendelia_help"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
