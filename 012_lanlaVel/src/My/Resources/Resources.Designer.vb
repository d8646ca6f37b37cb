Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("lanlaVel.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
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
        
        Friend ReadOnly Property firewall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("firewall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_GetURL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_GetURL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_ImapReceiveMail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ImapReceiveMail", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_rcp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_rcp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_REXEC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_REXEC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_RSH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_RSH", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_TFTPdownload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_TFTPdownload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_TFTPupload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_TFTPupload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_GetURL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_GetURL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_ImapReceiveMail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ImapReceiveMail", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_rcp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_rcp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_REXEC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_REXEC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_RSH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_RSH", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_TFTPdownload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_TFTPdownload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_TFTPupload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_TFTPupload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property open2_xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("open2_xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("open", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property pin_blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pin_blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property preferences() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("preferences", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
