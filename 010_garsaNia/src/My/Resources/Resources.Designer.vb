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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("garsaNia.Resources", GetType(Resources).Assembly)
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
        
        Friend ReadOnly Property blueviolet_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("blueviolet_small",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property hotfolder_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hotfolder_16xp",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_FTPcommand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_FTPcommand",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_FTPdelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_FTPdelete",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_FTPdownload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_FTPdownload",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_ftprename() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ftprename",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_FTPupload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_FTPupload",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_SecureFTPdownload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_SecureFTPdownload",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_SecureFTPupload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_SecureFTPupload",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_FTPcommand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_FTPcommand",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_FTPdelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_FTPdelete",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_FTPdownload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_FTPdownload",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_ftprename() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ftprename",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_FTPupload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_FTPupload",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_SecureFTPdownload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_SecureFTPdownload",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_SecureFTPupload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_SecureFTPupload",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property media_play_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("media_play_green",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property msgNone() As String
            Get
                Return ResourceManager.GetString("msgNone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property msgOther() As String
            Get
                Return ResourceManager.GetString("msgOther", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property msgRequired() As String
            Get
                Return ResourceManager.GetString("msgRequired", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property msgSITE() As String
            Get
                Return ResourceManager.GetString("msgSITE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property msgUSER() As String
            Get
                Return ResourceManager.GetString("msgUSER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property msgWWW() As String
            Get
                Return ResourceManager.GetString("msgWWW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property open2_xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("open2_xp",resourceCulture)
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
