' Holds conversion helpers for import: mapping comment colour codes, testing whether a variable
' name exists, rejoining split command data, and rescaling diagram coordinates. CleanupVariables
' works on the shared collections gVariables, gVariablesShared, gVarGroups and gWorkflows. It
' prunes variables before groups, so a group emptied by the variable passes is removed in the same
' call.
Partial Friend Module modImport

    ''' <summary>
    ''' Remaps the codes "0" to "4" onto 4, 0, 3, 2 and 1 respectively; for example "2" becomes 3.
    ''' </summary>
    Private Function ConvertCommentColor(ByVal strColor As String) As Short
        Select Case strColor
            Case "0" : Return 4
            Case "1" : Return 0
            Case "2" : Return 3
            Case "3" : Return 2
            Case "4" : Return 1
        End Select

    End Function

    ''' <summary>
    ''' A name counts as present when looking it up in gVariables succeeds; any exception from the
    ''' lookup yields False.
    ''' </summary>
    Private Function varExists(ByVal strName As String)
        Try
            Dim strDump As String = gVariables(strName).varName
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Friend Sub CleanupVariables()

        Dim clsDelVariable As clsVariable
        Dim objWorkflow As Object
        Dim intCounter As Integer
        Dim clsDelGroup As clsGroups
        Dim blnDelGroup As Boolean

        'first clean unused local variables
1:      For Each clsDelVariable In gVariables
            If clsDelVariable.varGroup <> "User Defined Variables" Then
                Dim blnDelete As Boolean = True


                For Each objWorkflow In gWorkflows
                    For intCounter = 1 To objWorkflow.CommandsCounter
                        If objWorkflow.Commands(intCounter).Data IsNot Nothing Then
                            If objWorkflow.Commands(intCounter).Data.Contains(clsDelVariable.varName) Then
                                blnDelete = False
                            End If

                        End If
                    Next
                Next

                If blnDelete = True Then
                    gVariables.Remove(clsDelVariable.varName)
                    ' Removing an item breaks the running For Each, so the scan restarts from the
                    ' start until one full pass removes nothing.
                    GoTo 1
                End If

            End If
        Next clsDelVariable

        'then clean unused shared variables
2:      For Each clsDelVariable In gVariablesShared
            If clsDelVariable.varGroup <> "Shared User Defined Variables" Then
                Dim blnDelete As Boolean = True

                For Each objWorkflow In gWorkflows
                    For intCounter = 1 To objWorkflow.CommandsCounter
                        If objWorkflow.Commands(intCounter).Data IsNot Nothing Then
                            If objWorkflow.Commands(intCounter).Data.Contains(clsDelVariable.varName) Then
                                blnDelete = False
                            End If

                        End If
                    Next
                Next

                If blnDelete = True Then
                    gVariablesShared.Remove(clsDelVariable.varName)
                    GoTo 2
                End If

            End If
        Next clsDelVariable

        'finally clean unused variable groups
3:      For Each clsDelGroup In gVarGroups
            ' The "Default" group is never removed, and a group survives while any local or shared
            ' variable still names it.
            If clsDelGroup.varName <> "Default" Then

                blnDelGroup = True

                For Each clsDelVariable In gVariables
                    If clsDelVariable.varGroup = clsDelGroup.varName Then blnDelGroup = False : Exit For
                Next clsDelVariable

                For Each clsDelVariable In gVariablesShared
                    If clsDelVariable.varGroup = clsDelGroup.varName Then blnDelGroup = False : Exit For
                Next clsDelVariable

                If blnDelGroup = True Then
                    ' gVarGroups is indexed from 1 here, and the matching entry is removed by its
                    ' position.
                    For intCounter = 1 To gVarGroups.Count
                        If gVarGroups(intCounter).varName = clsDelGroup.varName Then
                            gVarGroups.Remove(intCounter)
                            GoTo 3
                        End If
                    Next
                End If

            End If

        Next clsDelGroup

    End Sub

    Private Function InitNewCommands(ByVal strCommandData() As String) As String

        On Error Resume Next

        Dim strReturn As String = ""
        ' Index 0 is skipped and the remaining elements are joined with "]|[" after each one; for
        ' example {"X","B","C"} builds "B]|[C]|[", then the last three characters are cut to give
        ' "B]|[C".
        For intCounter As Integer = 1 To strCommandData.Length - 1
            strReturn &= strCommandData(intCounter) & "]|["
        Next

        Return strReturn.Substring(0, strReturn.Length - 3)

    End Function

    Private Function InitNewCommandsSub(ByVal strCommandData() As String) As String
        On Error Resume Next

        Dim strReturn As String = ""
        ' This works the same way as InitNewCommands but uses "}|{" as the separator.
        For intCounter As Integer = 1 To strCommandData.Length - 1
            strReturn &= strCommandData(intCounter) & "}|{"
        Next

        Return strReturn.Substring(0, strReturn.Length - 3)

    End Function

    Private Function ConvertDiagram(ByVal strDiagram As String) As String
        Dim strData As String
        Dim strDiagramData As String = ""

        ' Each non-empty ":"-separated entry "name#x#y" keeps its name and has x and y divided by
        ' 3.2 and floored; for example "N#330#50" becomes "N#103#15#:". Every entry, including the
        ' last, ends with "#:".
        For Each strData In strDiagram.Split(":")
            If strData <> "" Then
                strDiagramData &= strData.Split("#")(0) & "#" & Int(CInt(strData.Split("#")(1)) / 3.2).ToString & "#" & Int(CInt(strData.Split("#")(2)) / 3.2).ToString & "#:"
            End If
        Next

        Return strDiagramData

    End Function

End Module
