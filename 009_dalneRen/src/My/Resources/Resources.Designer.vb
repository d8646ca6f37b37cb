Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("dalneRen.Resources", GetType(Resources).Assembly)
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

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property hotfolder_16xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hotfolder_16xp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_AppendFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_AppendFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_CompressFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_CompressFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_copyfile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_copyfile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_createdirectory() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_createdirectory", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_DecompressFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_DecompressFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_DeleteFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_DeleteFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_DOC2PDF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_DOC2PDF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_ExportXLS2CSV() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ExportXLS2CSV", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_ExportXLS2PDF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ExportXLS2PDF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_FileDistributor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_FileDistributor", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_FilterLog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_FilterLog", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_LimitFileSize() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_LimitFileSize", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_MoveDirectory() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_MoveDirectory", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_movefile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_movefile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_PrintFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_PrintFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_PrintPDF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_PrintPDF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_PS2PDF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_PS2PDF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_PurgeFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_PurgeFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_removedirectory() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_removedirectory", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_ReplaceText() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_ReplaceText", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_SetFileAttribute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_SetFileAttribute", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_SplitXLS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_SplitXLS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_SyncDirectories() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_SyncDirectories", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property il_Write2File() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("il_Write2File", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_AppendFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_AppendFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_CompressFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_CompressFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_copyfile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_copyfile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_createdirectory() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_createdirectory", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_DecompressFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_DecompressFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_DeleteFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_DeleteFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_DOC2PDF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_DOC2PDF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_ExportXLS2CSV() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ExportXLS2CSV", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_ExportXLS2PDF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ExportXLS2PDF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_FileDistributor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_FileDistributor", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_FilterLog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_FilterLog", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_LimitFileSize() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_LimitFileSize", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_MoveDirectory() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_MoveDirectory", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_movefile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_movefile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_PrintFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_PrintFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_PrintPDF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_PrintPDF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_PS2PDF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_PS2PDF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_PurgeFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_PurgeFile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_removedirectory() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_removedirectory", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_ReplaceText() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_ReplaceText", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_SetFileAttribute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_SetFileAttribute", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_SplitXLS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_SplitXLS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_SyncDirectories() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_SyncDirectories", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property is_Write2File() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("is_Write2File", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property open2_xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("open2_xp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pin_blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pin_blue", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
