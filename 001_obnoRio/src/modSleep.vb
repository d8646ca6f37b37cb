Option Strict Off
Option Explicit On
Imports System.Threading
Module modSleep

#Region "Commands...."

    Friend Sub RunSleep(ByVal Data As String(), ByVal DataOrg As String())

        On Error GoTo ErrHandler

        Dim iToSleep As Double
        ' Example: 1000 and 3 give 3000 ms.
        iToSleep = Val(Data(2)) * Val(Data(1))
        Call LogMessage("Sleeping for " & iToSleep.ToString & " ms.....", LogMessageEnum.eNormal, gAutoLog)
        ' Non-numeric or overflowing values throw here, skipping the sleep and logging the error.
        System.Threading.Thread.Sleep(CInt(Data(1)) * CInt(Data(2)))
        Call LogMessage("Sleep done.", LogMessageEnum.eNormal, gAutoLog)

        Exit Sub
ErrHandler:
        Call LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)

    End Sub

#End Region

End Module
