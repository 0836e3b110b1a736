Namespace My.Resources

    'A strongly-typed resource class for looking up the pictures, archives and texts in Resources.resx.
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SATURN_FPKG.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property builddate() As String
            Get
                Return ResourceManager.GetString("builddate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emus() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("emus", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property icon0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kofi_button_dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kofi_button_dark", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pic1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pic1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property saturn_backport_files() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("saturn_backport_files", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property test2idk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("test2idk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Texture_nooptions() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Texture_nooptions", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property
    End Module
End Namespace
