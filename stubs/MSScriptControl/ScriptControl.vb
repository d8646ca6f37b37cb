' Stand-in for the Microsoft Script Control (namespace MSScriptControl) that 016 modRunVBscript
' compiles against. The VBScript engine is a Windows component and is not rebuilt: Eval raises that
' no engine is there, which the caller logs as the command's error.
Imports System.Runtime.InteropServices

Namespace MSScriptControl

    Public Interface IScriptError
        ReadOnly Property Description As String
    End Interface

    Public Interface IScriptControl
        Property Language As String
        Property AllowUI As Boolean
        Property Timeout As Integer
        ReadOnly Property [Error] As IScriptError
        Function Eval(ByVal Expression As String) As Object
    End Interface

    Public Interface DScriptControlSource_Event
        Event [Error]()
        Event Timeout()
    End Interface

    <ComImport(), Guid("0E59F1D3-1FBE-11D0-8FF2-00A0D10038BC"), CoClass(GetType(ScriptControlClass))>
    Public Interface ScriptControl
        Inherits IScriptControl, DScriptControlSource_Event
    End Interface

    Public Class ScriptControlClass
        Implements ScriptControl

        Private lError As New ScriptError

        Public Event [Error]() Implements DScriptControlSource_Event.Error
        Public Event Timeout() Implements DScriptControlSource_Event.Timeout

        Public Property Language As String Implements IScriptControl.Language
        Public Property AllowUI As Boolean Implements IScriptControl.AllowUI
        Public Property Timeout1 As Integer Implements IScriptControl.Timeout

        Public ReadOnly Property Error1 As IScriptError Implements IScriptControl.Error
            Get
                Return lError
            End Get
        End Property

        Public Function Eval(ByVal Expression As String) As Object Implements IScriptControl.Eval
            lError.lDescription = "No " & Language & " engine is installed on this machine"
            RaiseEvent [Error]()
            Throw New NotSupportedException(lError.lDescription)
        End Function
    End Class

    Public Class ScriptError
        Implements IScriptError
        Friend lDescription As String = ""
        Public ReadOnly Property Description As String Implements IScriptError.Description
            Get
                Return lDescription
            End Get
        End Property
    End Class

End Namespace
