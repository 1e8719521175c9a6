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
                    resourceMan = New Global.System.Resources.ResourceManager("ccCplJackets.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property Refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
