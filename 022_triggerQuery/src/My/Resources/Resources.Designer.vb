Namespace My.Resources
<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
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
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("triggerQuery.Resources", GetType(Resources).Assembly)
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
    
    Friend ReadOnly Property data() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("data", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property data_connection() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("data_connection", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property data_gear() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("data_gear", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property data_preferences() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("data_preferences", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property hotfolder_16xp() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("hotfolder_16xp", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property open2_16_256() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("open2_16_256", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property pin_green() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("pin_green", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property query_16() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("query_16", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property trigger_query_16xp() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("trigger_query_16xp", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property trigger_query_32xp() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("trigger_query_32xp", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property trigger_query_48() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("trigger_query_48", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
End Module
End Namespace
