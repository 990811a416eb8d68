Option Strict On
Option Explicit On

Namespace My.Resources

    ' Strongly typed access to Resources.resx (16 px images of the forms). The .resx is compiled by
    ' Mono's resgen in the build (welvidor.vbproj) and embedded as welvidor.Resources.resources.
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("welvidor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _20130706111915387_easyicon_net_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_20130706111915387_easyicon_net_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _20130611094253376_easyicon_net_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_20130611094253376_easyicon_net_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mouse_select() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mouse_select", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _20130302073924179_easyicon_cn_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_20130302073924179_easyicon_cn_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _201307060242547_easyicon_net_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_201307060242547_easyicon_net_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _20130302073924179_easyicon_cn_161() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_20130302073924179_easyicon_cn_161", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
