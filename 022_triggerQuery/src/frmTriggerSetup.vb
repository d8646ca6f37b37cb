<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' ODBC return code meaning the call succeeded. Any other value from SQLDataSources, including
    ''' the end of the list, ends the enumeration.
    ''' </summary>
    Private Const SQL_SUCCESS As Integer = 0
    ''' <summary>
    ''' Fetch direction for SQLDataSources that continues from the previous entry, so repeated calls
    ''' step through the data source list.
    ''' </summary>
    Private Const SQL_FETCH_NEXT As Integer = 1

    ''' <summary>
    ''' Declare without Ansi or Unicode marshals the String arguments as ANSI. The driver manager
    ''' writes into szDSN and szDescription, so callers must pass strings already sized to at least
    ''' cbDSNMax and cbDescriptionMax characters. pcbDSN and pcbDescription receive the real
    ''' lengths, and the results must be cut to those lengths to drop padding. Call it with
    ''' SQL_FETCH_NEXT repeatedly until the result is no longer SQL_SUCCESS to walk every data
    ''' source name.
    ''' </summary>
    Private Declare Function SQLDataSources Lib "ODBC32.DLL" (ByVal henv As IntPtr, ByVal fDirection As Short, ByVal szDSN As String, ByVal cbDSNMax As Short, ByRef pcbDSN As Short, ByVal szDescription As String, ByVal cbDescriptionMax As Short, ByRef pcbDescription As Short) As Short
    ''' <summary>
    ''' SQLAllocEnv must succeed before SQLDataSources is called, because the handle it returns in
    ''' env is the henv that SQLDataSources takes. The handle is pointer-sized. Test its result against SQL_SUCCESS before using
    ''' that handle.
    ''' </summary>
    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As IntPtr) As Short

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        ' Only free managed components when disposing is True. On the finalizer path those objects
        ' may already have been finalized.
        If disposing Then
            ' components stays Nothing when the form holds no container-based components, so the
            ' check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, including during finalization, so the form's own resources
        ' are released on both paths.
        MyBase.Dispose(disposing)

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grSharePointList As System.Windows.Forms.DataGridView
    Friend WithEvents ColTitleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColGUIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' DataSet1 and tblRows are declared here as components of the form. They share its lifetime
    ''' and are not created per query.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents tblRows As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
End Class
