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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("obnoRio.Resources", GetType(Resources).Assembly)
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
        
        Friend ReadOnly Property hotfolder_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hotfolder_16xp",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_BackupEventLog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_BackupEventLog",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_ClearEventlog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ClearEventlog",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_copyfile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_copyfile",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_DeleteFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_DeleteFile",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_logmessage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_logmessage",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_OpenURL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_OpenURL",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_Reboot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_Reboot",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_RunProgram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_RunProgram",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_Shell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_Shell",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_sleep() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_sleep",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_Write2File() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_Write2File",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_BackupEventLog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_BackupEventLog",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_ClearEventlog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ClearEventlog",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_copyfile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_copyfile",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_DeleteFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_DeleteFile",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_logmessage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_logmessage",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_OpenURL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_OpenURL",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_Reboot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_Reboot",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_RunProgram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_RunProgram",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_Shell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_Shell",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_sleep() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_sleep",resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_Write2File() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_Write2File",resourceCulture)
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
