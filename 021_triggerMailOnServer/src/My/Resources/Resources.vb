' Exposes the bitmaps embedded in the plugin's assembly as typed properties, all read through one
' ResourceManager that is created lazily on first use. Each lookup passes the Culture value, which
' callers may set to override the thread's UI culture.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Runtime.CompilerServices


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     DebuggerNonUserCodeAttribute(), _
     CompilerGeneratedAttribute(), _
     Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' The manager is built only once and then reused for every lookup.
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    ' The base name must match the embedded resource name in this assembly, or
                    ' every GetObject call finds nothing.
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("triggerMailOnServer.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                ' Nothing here makes ResourceManager fall back to the current thread's UI culture.
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property pin_green() As System.Drawing.Bitmap
            Get
                ' GetObject returns Nothing for a missing name, and CType passes Nothing through
                ' rather than throwing.
                Dim obj As Object = ResourceManager.GetObject("pin_green", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_mailonserver_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_mailonserver_16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_mailonserver_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_mailonserver_32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trigger_mailonserver_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trigger_mailonserver_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
