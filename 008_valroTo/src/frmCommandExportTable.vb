' Declares the designer part of a Krypton form, with its dispose logic and ODBC32 entry points for
' allocating an environment handle and walking the configured data sources one entry at a time.
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCommandExportTable
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit dispose, not when called from
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    ' ODBC Declarations'
    ' API Function prototypes'
    Private Const SQL_SUCCESS As Integer = 0

    Private Const SQL_FETCH_NEXT As Integer = 1
    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As IntPtr) As Int16

    ''' <summary>
    ''' VBByRefStr lets the native call write into the passed strings, so their lengths should cover
    ''' the max sizes given. The pcb arguments return the actual lengths.
    ''' </summary>
    Private Declare Function SQLDataSources Lib "ODBC32.DLL" ( _
    ByVal henv As IntPtr, _
    ByVal fDirection As Int16, _
    <MarshalAs(UnmanagedType.VBByRefStr)> ByRef szDSN As String, _
    ByVal cbDSNMax As Int16, ByRef pcbDSN As Int16, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef szDescription As String, _
    ByVal cbDescriptionMax As Int16, _
    ByRef pcbDescription As Int16) As Int16

End Class
