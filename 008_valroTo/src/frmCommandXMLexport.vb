' Designer half of a Krypton form that lets the user pick a data source: a navigator holds an ODBC
' page and a SQL Server page, the latter with server, catalog, user name and password fields. It
' also declares two ODBC32 entry points for listing data source names. SQLAllocEnv must supply the
' environment handle before SQLDataSources is called. Dispose releases the designer's component
' container.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System.Security
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Math
Imports ComponentFactory.Krypton

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCommandXMLexport
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdConfigCopy As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdConfigSwitch As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' Holds the two data-source pages, pageODBC and pageSQL, so only one set of fields shows at a
    ''' time.
    ''' </summary>
    Friend WithEvents navDataSource As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageODBC As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageSQL As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkSQLserverPersist As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSQLserverUseLogon As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblSQLpassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLpassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLpassword As System.Windows.Forms.PictureBox
    Friend WithEvents lblSQLusername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLusername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLusername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLcatalog As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLcatalog As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLserver As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLserver As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' SQL_SUCCESS is the ODBC return code for success; SQL_FETCH_NEXT as fDirection asks for the
    ''' entry after the previous one.
    ''' </summary>
    Private Const SQL_SUCCESS As Integer = 0
    Private Const SQL_FETCH_NEXT As Integer = 1

    ''' <summary>
    ''' The String buffers must already hold at least cbDSNMax and cbDescriptionMax characters;
    ''' pcbDSN and pcbDescription return the real lengths, used to trim each buffer.
    ''' </summary>
    Private Declare Function SQLDataSources Lib "ODBC32.DLL" (ByVal henv As IntPtr, ByVal fDirection As Short, _
    ByVal szDSN As String, ByVal cbDSNMax As Short, ByRef pcbDSN As Short, _
    ByVal szDescription As String, ByVal cbDescriptionMax As Short, _
    ByRef pcbDescription As Short) As Short

    ''' <summary>
    ''' Writes the new environment handle into env, which is then passed as henv.
    ''' </summary>
    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As IntPtr) As Short

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
