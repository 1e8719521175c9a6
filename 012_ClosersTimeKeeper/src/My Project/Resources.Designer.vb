Option Strict On
Option Explicit On

Namespace My.Resources

    ' The program's pictures (Resources.resx): blank placeholders under the names the forms use.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Closers_Time_Keeper.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property EditPencil() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("EditPencil", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property report() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("report", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cog() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cog", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property About() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("About", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stop_playing_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Stop_playing_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Start1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Start1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SearchFolder11() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SearchFolder11", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cc_time_keeper__1_() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cc_time_keeper__1_", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SearchFolder1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SearchFolder1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
