Option Strict On
Option Explicit On

Imports System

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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("JalraTec.Resources", GetType(Resources).Assembly)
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
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_view_16_256() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_view_16_256", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ftp_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ftp_16xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ftp_proxy_16_256() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ftp_proxy_16_256", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property hotfolder_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hotfolder_16xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property hourglass_24xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hourglass_24xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_DoWhile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_DoWhile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_ForkWorkflow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ForkWorkflow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_ForNext() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ForNext", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_IfThenElse() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_IfThenElse", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_OnCondition() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_OnCondition", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_ReadEventLog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ReadEventLog", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_Reschedule() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_Reschedule", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_SelectCase() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_SelectCase", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_XMLimport() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_XMLimport", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_ReadEventLog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ReadEventLog", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_RunStoredProcedure() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_RunStoredProcedure", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_XMLimport() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_XMLimport", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logviewer_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logviewer_16xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property open2_16_256() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("open2_16_256", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property open2_xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("open2_xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pin_blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pin_blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pin_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pin_green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property prefs_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("prefs_16xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property printer2_16_256() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("printer2_16_256", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property query_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("query_16xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property reload2_16_256() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reload2_16_256", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property reorder_lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reorder_lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property reorder_tb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reorder_tb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property save_16_256() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save_16_256", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property scheduled_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("scheduled_16xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property service_running() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("service_running", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property systemlog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("systemlog", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property userdefined_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("userdefined_16xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property workflow_add_16_256() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("workflow_add_16_256", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property workflows_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("workflows_16xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property fontFamily() As String
            Get
                Return ResourceManager.GetString("fontFamily", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property il_ReadRSS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ReadRSS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property il_trigger_workflow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_trigger_workflow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property is_ReadRSS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ReadRSS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property is_trigger_workflow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_trigger_workflow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_jobticket_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_jobticket_16xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_jobticket_32xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_jobticket_32xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_jobticket_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_jobticket_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_process_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_process_16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_process_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_process_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_process_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_process_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_syslog_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_syslog_16xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_syslog_32xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_syslog_32xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_syslog_481() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_syslog_481", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_workflow_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_workflow_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
