Option Strict On
Option Explicit On

Namespace My.Resources

    ' The program's pictures (Resources.resx): blank placeholders under the names the code uses.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ccViewer.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = Value
            End Set
        End Property

        Friend ReadOnly Property DownloadIcon_sm() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DownloadIcon_sm", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ernst() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ernst", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FirstPage() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FirstPage", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FitHeight() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FitHeight", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FitWidth() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FitWidth", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LastPage() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LastPage", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Nexsys_Logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Nexsys_Logo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NextPage() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NextPage", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PreviousPage() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PreviousPage", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RotateLeft() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RotateLeft", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RotateRight() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RotateRight", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SearchFolder11() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SearchFolder11", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StickyNote_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StickyNote_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZoomIn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZoomIn", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZoomOut() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZoomOut", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property csc_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("csc_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property down() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("down", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property emailicon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("emailicon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pdf() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pdf", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print_button() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print_button", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property up() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("up", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Forward() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Forward", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Reply() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Reply", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Resend() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Resend", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cc_time_keeper__1_() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cc_time_keeper__1_", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
