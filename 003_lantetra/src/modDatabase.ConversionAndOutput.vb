' Exports the current record set of a database handle, either as delimited lines written to the
' log or, depending on flags in the parameter array, to text, Word and Excel outputs. Log rows
' pass through a conversion table that is loaded from the INTERNAL database into the shared
' collection lConversionTable. DataTranslate then applies that table, so LoadConversionTable must
' run before any row is translated. A helper maps DataColumn types to SQL column type names for
' each driver. Both output routines first check the handle and its record set, and on a normal
' finish they move the cursor back to the first record.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Imports System
Imports System.IO

Partial Module modDatabase

#Region "Conversion class & functions"

    ''' <summary>
    ''' Rebuilds lConversionTable from the named table on the INTERNAL handle. The collection is
    ''' replaced before any check, so an empty, "[None]", rejected or unreadable name leaves it
    ''' empty. In that case DataTranslate performs only its special-token pass.
    ''' </summary>
    Private Sub LoadConversionTable(ByVal strTable As String)

        On Error GoTo ErrorHandler

        ' Fill a collection with conversion pairs

        lConversionTable = New Collection

        If strTable = "" _
            Or strTable = "[None]" Then

            Exit Sub

        End If

        ' only accept a plain table name

        If Not System.Text.RegularExpressions.Regex.IsMatch(strTable, "^[A-Za-z0-9_\.\[\]`]+$") Then

            ' The pattern allows letters, digits, underscore, dot, square brackets and backtick,
            ' so "dbo.[Conv_1]" passes while a name containing a space or semicolon is logged and
            ' ignored. This matters because the name is concatenated directly into the SQL text.
            LogMessage(">>> ERROR in LoadConversionTable: Invalid table name [" & strTable & "]", modCommonAll.LogMessageEnum.eError, True)

            Exit Sub

        End If

        If HandleUsed("INTERNAL") Then

            If Not gDatabase("INTERNAL").dbCON.isOpen Then

                ' A failed open is only logged. Control still reaches the query, whose failure is
                ' then logged again in the Else branch.
                If Not gDatabase("INTERNAL").dbCON.Open() Then

                    LogMessage(">>> ERROR in LoadConversionTable: " & _
                                gDatabase("INTERNAL").dbCON.ErrorMessage, _
                                modCommonAll.LogMessageEnum.eError, True)

                    ' registreer fout

                End If

            End If

            With gDatabase("INTERNAL").dbCON

                ' Only enabled rows are read, ordered by OrderID. The order matters because each
                ' pair works on the text produced by the pairs before it.
                If .Query("SELECT * FROM " & strTable & " WHERE Enabled ORDER BY OrderID") Then

                    While .Read.Read

                        Dim lCT As clsConversion

                        ' A row is skipped only when both columns are null. If only one side is
                        ' null, ToString on DBNull turns that side into an empty string.
                        If Not (IsDBNull(.Read("inString")) And IsDBNull(.Read("outString"))) Then

                            lCT = New clsConversion

                            lCT.strINstring = .Read("inString").ToString
                            lCT.strOUTstring = .Read("outString").ToString

                            ' add to conversion table

                            lConversionTable.Add(lCT)

                        End If

                    End While

                Else

                    LogMessage(">>> ERROR in LoadConversionTable: " & _
                                gDatabase("INTERNAL").dbCON.ErrorMessage, _
                                modCommonAll.LogMessageEnum.eError, True)

                End If

            End With

        Else

            LogMessage(">>> ERROR in LoadConversionTable: Unknown handle [INTERNAL]", modCommonAll.LogMessageEnum.eError, True)

        End If

        Exit Sub

ErrorHandler:
        LogMessage(">>> ERROR in LoadConversionTable: " & Err.Description, modCommonAll.LogMessageEnum.eError, True)

    End Sub

    ''' <summary>
    ''' Applies each pair in load order with String.Replace, so a later pair sees the output of
    ''' earlier ones. Both sides of a pair may contain the tokens [CrLf] and [Chr(n)], which are
    ''' expanded before replacing. For example, inString "[Chr(9)]" with outString ";" turns tabs
    ''' into semicolons.
    ''' </summary>
    Private Function DataTranslate(ByVal strData As String) As String

        Dim inString As String
        Dim outString As String
        Dim lCT As clsConversion
        Dim lCC As Integer

        For Each lCT In lConversionTable

            ' replace every occurence of Search with Replace

            inString = lCT.strINstring.Replace("[CrLf]", vbCrLf)

            ' process specials

            If inString.Contains("[Chr(") Then

                ' Every code from 1 to 255 is tried, so a token such as "[Chr(0)]" or "[Chr(300)]"
                ' stays literal text. Chr values above 127 follow the current ANSI code page.
                For lCC = 1 To 255

                    inString = inString.Replace("[Chr(" & lCC.ToString & ")]", Chr(lCC))

                Next

            End If

            outString = lCT.strOUTstring.Replace("[CrLf]", vbCrLf)

            ' process specials

            If outString.Contains("[Chr(") Then

                For lCC = 1 To 255

                    outString = outString.Replace("[Chr(" & lCC.ToString & ")]", Chr(lCC))

                Next

            End If

            ' Do translate

            strData = strData.Replace(inString, outString)

        Next

        ' process specials

        strData = strData.Replace("[CrLf]", vbCrLf)

        ' The same tokens are expanded in the data itself after all pairs have run, which catches
        ' tokens that were present in the row or formed by the replacements.
        If strData.Contains("[Chr(") Then

            For lCC = 1 To 255

                ' replace every occurence of Search with Replace

                strData = strData.Replace("[Chr(" & lCC.ToString & ")]", Chr(lCC))

            Next

        End If

        ' accept the data for now

        DataTranslate = strData

        Exit Function

    End Function

    ''' <summary>
    ''' Maps the .NET type name of a column to a SQL column type. Only Access gets different names:
    ''' memo for strings and byte for Byte. Any unlisted type, such as Decimal or Int16, is logged
    ''' as a warning and its .NET name is returned unchanged.
    ''' </summary>
    Private Function GetDataType(ByVal lColumn As DataColumn, _
                                 ByVal dbDriver As DatabaseDriver) As String

        Select Case lColumn.DataType.Name

            Case "String"

                ' be carefull with the length: text(50)

                If dbDriver = DatabaseDriver.dbAccess Then

                    Return "memo"

                Else

                    Return "text"

                End If

            Case "Double"

                Return "float"

            Case "Int32"

                Return "int"

            Case "Int64"

                Return "bigint"

            Case "Boolean"

                Return "bit"

            Case "DateTime"

                Return "date"

            Case "Byte"

                If dbDriver = DatabaseDriver.dbAccess Then

                    Return "byte"

                Else

                    Return "tinyint"

                End If

            Case Else

                LogMessage("DEBUG: Column Name: " & lColumn.ColumnName & _
                        ", Type: " & lColumn.DataType.Name, _
                        LogMessageEnum.eWarning, True)

                Return lColumn.DataType.Name

        End Select

    End Function

#End Region

    ' Output the recordset (all records) to a log file

    Friend Sub rsOutput2Log(ByVal Data() As String)

        ' v4.0.0.0 (dd. 22-05-2008)

        ' Date FROM DB to ..

        ' pad#1: handle
        ' pad#2: conversion table
        ' pad#3: seperator
        ' pad#4: Headerline [0=none, 1=show]
        ' pad#5: Show column- and rownumbers [0=hide, 1=show]

        On Error GoTo ErrorHandler

        Dim strValue As String
        Dim iRowCount As Integer

        ' check handle

        If Not HandleUsed(Data(1)) Then

            LogMessage(">>> ERROR in rsOutput2Log: Unknown handle [" & Data(1) & "]", LogMessageEnum.eError, True)

            Exit Sub

        End If

        If Not CheckRecordSet(Data(1)) Then

            Exit Sub

        End If

        ' Rewinding is needed because the row loop advances with MoveNext until isEOF.
        gDatabase(Data(1)).MoveFirst()

        ' Fixed Length class

        Dim lFL As New clsFixedLength
        Dim lColumn As DataColumn

        Dim lSeperatorLine As String

        lSeperatorLine = ""

        LogMessage("-- Displaying data from [" & Data(1) & "]...", modCommonAll.LogMessageEnum.eNormal, gAutoLog)

        ' load conversion table (if set)

        LoadConversionTable(Data(2))

        If lConversionTable.Count > 0 Then _
            LogMessage(" • using conversion table [" & Data(2) & "]", modCommonAll.LogMessageEnum.eNormal, gAutoLog)

        ' Get list of column names, etc..

        iRowCount = 1

        ' Show column headers

        If Data(4) = "1" Then

            ' Show headerline


            If Data(5) = "1" Then

                ' Show column- and rownumbers

                lSeperatorLine = lSeperatorLine & "0" & Data(3)

            End If

            ' With numbering on, the header starts with "0" as the title of the row-number column.
            ' For example, columns A and B with separator ";" give "0;A;B".
            For Each lColumn In gDatabase(Data(1)).rsTable1.Columns

                lSeperatorLine = lSeperatorLine & lColumn.ColumnName & Data(3)

            Next

            ' remove last seperator

            lSeperatorLine = lSeperatorLine.Substring(0, lSeperatorLine.Length - Data(3).Length)

            ' The header is logged without DataTranslate, whereas data rows go through it.
            LogMessage(lSeperatorLine, modCommonAll.LogMessageEnum.eNormal, gAutoLog)

        End If

        ' loop thru recordset

        While Not gDatabase(Data(1)).isEOF()

            ' Each row builds a fresh line. With numbering on, the first data row is prefixed "1;"
            ' to match the "0" header.
            lSeperatorLine = ""

            ' Show column- and rownumbers

            If Data(5) = "1" Then _
                lSeperatorLine = lSeperatorLine & iRowCount.ToString & Data(3)

            ' Process every column in the row

            For Each lColumn In gDatabase(Data(1)).rsTable1.Columns

                ' Values are read from rsTable1 at intCurrentRecord, the position that MoveNext
                ' advances. A null value becomes an empty string.
                If Not IsDBNull(gDatabase(Data(1)).rsTable1.Rows(gDatabase(Data(1)).intCurrentRecord).Item(lColumn.ColumnName)) Then

                    strValue = gDatabase(Data(1)).rsTable1.Rows(gDatabase(Data(1)).intCurrentRecord).Item(lColumn.ColumnName).ToString

                Else

                    strValue = ""

                End If


                ' Only spaces are trimmed, so "  x " becomes "x" while tabs are kept. The trailing
                ' separator is removed after the loop by cutting off Data(3).Length characters.
                lSeperatorLine = lSeperatorLine & strValue.Trim(" "c) & Data(3)

            Next

            ' remove last seperator

            lSeperatorLine = lSeperatorLine.Substring(0, lSeperatorLine.Length - Data(3).Length)

            ' write row to log

            LogMessage(DataTranslate(lSeperatorLine), modCommonAll.LogMessageEnum.eNormal, gAutoLog)

            ' Next Row

            iRowCount = iRowCount + 1

            ' load next record

            gDatabase(Data(1)).MoveNext()

        End While

        ' show total rows exported

        LogMessage(" • " & (iRowCount - 1).ToString & " row(s) of data displayed in log", LogMessageEnum.eNormal, gAutoLog)

        ' reset recordset

        gDatabase(Data(1)).MoveFirst()

        Exit Sub

ErrorHandler:

        ' On this path the record set is not moved back to the first record.
        LogMessage(">>> ERROR in rsOutput2Log: " & Err.Description, modCommonAll.LogMessageEnum.eError, True)

        Exit Sub

    End Sub

    ' Output the recordset (all records) to a file

    Friend Sub rsOutput2File(ByVal Data() As String)

        ' Date FROM DB to file(s)

        ' pad#1: handle

        On Error GoTo ErrorHandler

        ' check handle

        If Not HandleUsed(Data(1)) Then

            LogMessage(">>> ERROR in rsOutput2File: Unknown handle [" & Data(1) & "]", LogMessageEnum.eError, True)

            Exit Sub

        End If

        If Not CheckRecordSet(Data(1)) Then

            Exit Sub

        End If

        ' Output TEXT file

        If Data(10) = "1" Then

            ' The flags Data(10), Data(18) and Data(27) are independent, so one call can produce
            ' text, Word and Excel output in that order. Each routine receives the whole array.
            Output2Textfile(Data)

        End If

        ' Output WORD file

        If Data(18) = "1" Then

            Output2Wordfile(Data)

        End If

        ' Output EXCEL file

        If Data(27) = "1" Then

            Output2Excelfile(Data)

        End If

        ' Rewinds after all outputs so that a later command starts from the first record.
        gDatabase(Data(1)).MoveFirst()

        Exit Sub

ErrorHandler:

        LogMessage(">>> ERROR in rsOutput2File: " & Err.Description, modCommonAll.LogMessageEnum.eError, True)

    End Sub

End Module
