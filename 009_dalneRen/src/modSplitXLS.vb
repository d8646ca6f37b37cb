''' <summary>
''' Runs the sheet-splitting command. It opens workbook Data(1) through clsExcel, then calls
''' SplitSheets for mode "SHEETS" or ExtractSheet with sheet Data(3) for mode "SHEET", passing
''' Data(4) and Data(5) on.
''' </summary>
Module modSplitXLS
    Friend Sub RunSplitXLS(ByVal Data() As String, ByVal orgData() As String)
        Dim excelA As New clsExcel
        Try
            excelA.OpenDocument(Data(1), "", False)
            ' Any other mode extracts nothing but still logs completion.
            Select Case Data(2)
                Case "SHEETS"
                    LogMessage("Extracting sheets from workbook " & Data(1) & ".", LogMessageEnum.eNormal, gAutoLog, False)
                    excelA.SplitSheets(Data(4), Data(5))
                Case "SHEET"
                    LogMessage("Extracting sheet " & Data(3) & " (" & Data(1) & ") to " & Data(4) & ".", LogMessageEnum.eNormal, gAutoLog, False)
                    excelA.ExtractSheet(Data(3), Data(4), Data(5))
            End Select
            LogMessage("Process complete.", LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            LogMessage("Error encountered in " & gCommandName & " command: " & ex.Message, LogMessageEnum.eError, True, False)
        Finally
            ' Runs even after an error, so the workbook is finalized on every path.
            excelA.FinalizeDocument()
            excelA = Nothing
        End Try
    End Sub
End Module
