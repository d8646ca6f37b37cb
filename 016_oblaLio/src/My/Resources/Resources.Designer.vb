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
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("oblaLio.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property hotfolder_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hotfolder_16xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_InDesignAutomation() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_InDesignAutomation", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_JobTicket() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_JobTicket", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_killprocess() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_killprocess", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_logmessage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_logmessage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_RunProgram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_RunProgram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_RunVBscript() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_RunVBscript", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_SetVariable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_SetVariable", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_sleep() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_sleep", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_InDesignAutomation() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_InDesignAutomation", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_JobTicket() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_JobTicket", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_killprocess() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_killprocess", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_logmessage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_logmessage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_RunProgram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_RunProgram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_RunVBscript() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_RunVBscript", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_SetVariable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_SetVariable", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_sleep() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_sleep", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property open2_xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("open2_xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property pin_blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pin_blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property text_code() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("text_code", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property box_out() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("box_out", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property box_out1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("box_out1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_DecodeXML() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_DecodeXML", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_RunVBscriptVB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_RunVBscriptVB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property il_xml() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_xml", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_DecodeXML() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_DecodeXML", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_RunVBscriptVB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_RunVBscriptVB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property is_xml() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_xml", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
