'------------------------------------------------------------------------------
' Ressources de l'application (My.Resources), lues dans Resources.resx
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend Property Culture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Fennedex.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Img(name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name, Culture), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property loading As Global.System.Drawing.Bitmap
            Get
                Return Img("loading")
            End Get
        End Property

        Friend ReadOnly Property CheckVert As Global.System.Drawing.Bitmap
            Get
                Return Img("CheckVert")
            End Get
        End Property

        Friend ReadOnly Property CheckRouge As Global.System.Drawing.Bitmap
            Get
                Return Img("CheckRouge")
            End Get
        End Property

        Friend ReadOnly Property man_icon As Global.System.Drawing.Bitmap
            Get
                Return Img("man_icon")
            End Get
        End Property

        Friend ReadOnly Property woman_con As Global.System.Drawing.Bitmap
            Get
                Return Img("woman_con")
            End Get
        End Property

        Friend ReadOnly Property before As Global.System.Drawing.Bitmap
            Get
                Return Img("before")
            End Get
        End Property

        Friend ReadOnly Property _Next As Global.System.Drawing.Bitmap
            Get
                Return Img("Next")
            End Get
        End Property
    End Module
End Namespace
