Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing)  Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("renroNo.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property il_ADcreateGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ADcreateGroup",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_ADcreateUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ADcreateUser",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_ADdeleteGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ADdeleteGroup",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_ADdeleteUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ADdeleteUser",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_ADmodifyUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ADmodifyUser",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_ADcreateGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ADcreateGroup",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_ADcreateUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ADcreateUser",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_ADdeleteGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ADdeleteGroup",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_ADdeleteUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ADdeleteUser",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_ADmodifyUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ADmodifyUser",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property pin_blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pin_blue",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
