Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ALVEMEX.ARM.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _1300278526_error_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1300278526_error_small", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _in() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("in", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bac2k() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bac2k", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property beginning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("beginning", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property binary() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("binary", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property binary_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("binary_", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property binary_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("binary_1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property binary_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("binary_2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property binary_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("binary_21", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property binary_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("binary_22", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property binary_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("binary_23", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property binary_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("binary_3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("comm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ecu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property established() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("established", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property extends() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("extends", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property if_f_zoom_in_128_307992() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("if_f-zoom-in_128_307992", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property if_next_7752() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("if_next_7752", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property if_previous_7769() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("if_previous_7769", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property in1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("in1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property injector() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("injector", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo134x257_inst2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logo134x257_inst2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property no_key() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("no key", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property password() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("password", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pohja() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pohja", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pointer() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("pointer", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property port() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("port", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property port1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("port1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rpm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rpm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rpm1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rpm1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("settings", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tausta_comm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tausta_comm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tausta2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tausta2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tausta21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tausta21", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tausta22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tausta22", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tausta23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tausta23", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tausta24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tausta24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tausta3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tausta3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tausta31() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tausta31", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tausta4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tausta4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tausta41() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tausta41", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tausta5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tausta5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property turbo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("turbo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
