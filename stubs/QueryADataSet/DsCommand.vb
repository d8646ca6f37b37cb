' Stand-in for the QueryADataSet library (namespace QueryADataSet / QueryADataset), which no registry serves.
' DsCommand runs SQL over the tables of an in-memory DataSet, for real, in the subset its callers send:
'   SELECT [DISTINCT] [TOP n] * | col | expr [AS alias] | COUNT/SUM/MIN/MAX/AVG(col|*) , ...
'          FROM table [WHERE cond] [GROUP BY cols] [ORDER BY cols [ASC|DESC]] [LIMIT n]
'   INSERT INTO table [(cols)] VALUES (values)[, (values)] | INSERT INTO table SET col = value, ...
'   UPDATE table SET col = value|expr, ... [WHERE cond]      DELETE FROM table [WHERE cond]
'   CREATE TABLE table (col type, ...)                        DROP TABLE [IF EXISTS] table
' Conditions and expressions are handed on to System.Data's expression engine (DataTable.Select,
' DataColumn.Expression): = <> != < > <= >= AND OR NOT LIKE IN IS [NOT] NULL BETWEEN, + - * / %.
' Joins and sub-queries are not supported. Every statement is announced through the Print event.
Namespace QueryADataSet

    Public Class PrintEventArgs
        Inherits EventArgs

        Private ReadOnly lStatement As String

        Public Sub New(ByVal statement As String)
            lStatement = statement
        End Sub

        Public ReadOnly Property Statement() As String
            Get
                Return lStatement
            End Get
        End Property
    End Class

    Public Delegate Sub PrintEventHandler(ByVal sender As Object, ByVal e As PrintEventArgs)

    ''' <summary>A query object; the callers declare variables of this type only.</summary>
    Public Interface iQuery
    End Interface

    Public NotInheritable Class DsCommand

        Private Sub New()
        End Sub

        ''' <summary>Raised for each statement before it runs.</summary>
        Public Shared Event Print As PrintEventHandler

        ''' <summary>Runs the statements; returns the number of rows inserted, updated or deleted
        ''' (-1 when the statements change no rows by nature, e.g. only SELECTs).</summary>
        Public Shared Function ExecuteNonQuery(ByVal sql As String, ByVal dataSet As DataSet) As Integer
            Dim lTotal As Integer = -1
            For Each lStatement As String In SplitStatements(sql)
                Dim lResult As DataTable = Nothing
                Dim lCount As Integer = Execute(lStatement, dataSet, lResult)
                If lCount >= 0 Then lTotal = Math.Max(lTotal, 0) + lCount
            Next
            Return lTotal
        End Function

        ''' <summary>Runs the statements; returns the result of the last SELECT (Nothing if none).</summary>
        Public Shared Function ExecuteToTable(ByVal sql As String, ByVal dataSet As DataSet) As DataTable
            Dim lTable As DataTable = Nothing
            For Each lStatement As String In SplitStatements(sql)
                Dim lResult As DataTable = Nothing
                Execute(lStatement, dataSet, lResult)
                If lResult IsNot Nothing Then lTable = lResult
            Next
            Return lTable
        End Function

        Private Shared Function SplitStatements(ByVal sql As String) As List(Of String)
            Dim lList As New List(Of String)
            Dim lStart As Integer = 0
            Dim lQuote As Char = Nothing
            For i As Integer = 0 To If(sql, "").Length - 1
                Dim c As Char = sql(i)
                If lQuote <> Nothing Then
                    If c = lQuote Then lQuote = Nothing
                ElseIf c = "'"c OrElse c = """"c OrElse c = "`"c Then
                    lQuote = c
                ElseIf c = "["c Then
                    lQuote = "]"c
                ElseIf c = ";"c Then
                    If sql.Substring(lStart, i - lStart).Trim() <> "" Then lList.Add(sql.Substring(lStart, i - lStart).Trim())
                    lStart = i + 1
                End If
            Next
            If sql IsNot Nothing AndAlso sql.Substring(lStart).Trim() <> "" Then lList.Add(sql.Substring(lStart).Trim())
            Return lList
        End Function

        Private Shared Function Execute(ByVal statement As String, ByVal dataSet As DataSet, ByRef result As DataTable) As Integer
            RaiseEvent Print(Nothing, New PrintEventArgs(statement))
            Dim q As New SqlReader(statement)
            Select Case q.NextWord().ToUpperInvariant()
                Case "SELECT"
                    result = RunSelect(q, dataSet)
                    Return -1
                Case "INSERT"
                    Return RunInsert(q, dataSet)
                Case "UPDATE"
                    Return RunUpdate(q, dataSet)
                Case "DELETE"
                    q.Expect("FROM")
                    Dim lTable As DataTable = FindTable(dataSet, q.NextName())
                    Dim lRows() As DataRow = lTable.Select(WhereFilter(q))
                    For Each r As DataRow In lRows
                        lTable.Rows.Remove(r)
                    Next
                    Return lRows.Length
                Case "CREATE"
                    q.Expect("TABLE")
                    Dim lName As String = q.NextName()
                    If dataSet.Tables.Contains(lName) Then Throw New InvalidOperationException("Table " & lName & " already exists.")
                    Dim lTable As New DataTable(lName)
                    For Each lDef As String In SplitTopLevel(q.Parenthesised())
                        Dim lParts() As String = lDef.Trim().Split(New Char() {" "c, ControlChars.Tab}, 2, StringSplitOptions.RemoveEmptyEntries)
                        lTable.Columns.Add(Unquote(lParts(0)), ColumnType(If(lParts.Length > 1, lParts(1), "")))
                    Next
                    dataSet.Tables.Add(lTable)
                    Return 0
                Case "DROP"
                    q.Expect("TABLE")
                    Dim lIfExists As Boolean = q.TryWord("IF")
                    If lIfExists Then q.Expect("EXISTS")
                    Dim lName As String = q.NextName()
                    If dataSet.Tables.Cast(Of DataTable).Any(Function(t) String.Equals(t.TableName, lName, StringComparison.OrdinalIgnoreCase)) Then
                        dataSet.Tables.Remove(FindTable(dataSet, lName))
                    ElseIf Not lIfExists Then
                        Throw New InvalidOperationException("Table " & lName & " does not exist.")
                    End If
                    Return 0
                Case Else
                    Throw New NotSupportedException("Statement not supported: " & statement)
            End Select
        End Function

        Private Shared Function FindTable(ByVal dataSet As DataSet, ByVal name As String) As DataTable
            For Each t As DataTable In dataSet.Tables
                If String.Equals(t.TableName, name, StringComparison.OrdinalIgnoreCase) Then Return t
            Next
            ' A "schema." or "database." prefix names no table of the data set.
            If name.Contains(".") Then
                For Each t As DataTable In dataSet.Tables
                    If String.Equals(t.TableName, name.Substring(name.LastIndexOf("."c) + 1), StringComparison.OrdinalIgnoreCase) Then Return t
                Next
            End If
            Throw New InvalidOperationException("Table " & name & " does not exist in the data set.")
        End Function

        Private Shared Function ColumnType(ByVal sqlType As String) As Type
            Dim t As String = sqlType.Trim().ToUpperInvariant()
            If t.StartsWith("INT") OrElse t.StartsWith("SMALLINT") OrElse t.StartsWith("TINYINT") Then Return GetType(Integer)
            If t.StartsWith("BIGINT") OrElse t.StartsWith("LONG") Then Return GetType(Long)
            If t.StartsWith("FLOAT") OrElse t.StartsWith("DOUBLE") OrElse t.StartsWith("REAL") Then Return GetType(Double)
            If t.StartsWith("DEC") OrElse t.StartsWith("NUMERIC") OrElse t.StartsWith("MONEY") OrElse t.StartsWith("CURRENCY") Then Return GetType(Decimal)
            If t.StartsWith("DATE") OrElse t.StartsWith("TIME") Then Return GetType(DateTime)
            If t.StartsWith("BIT") OrElse t.StartsWith("BOOL") Then Return GetType(Boolean)
            Return GetType(String)
        End Function

        ' ---- SELECT ----

        Private Class SelectItem
            Public Expression As String
            Public Name As String
            Public Aggregate As String
        End Class

        Private Shared Function RunSelect(ByVal q As SqlReader, ByVal dataSet As DataSet) As DataTable
            Dim lDistinct As Boolean = q.TryWord("DISTINCT")
            If Not lDistinct Then q.TryWord("ALL")
            Dim lTop As Integer = -1
            If q.TryWord("TOP") Then lTop = CInt(q.NextWord())
            Dim lItems As New List(Of SelectItem)
            For Each lText As String In SplitTopLevel(q.UpToWord("FROM"))
                lItems.Add(ParseItem(lText.Trim()))
            Next
            q.Expect("FROM")
            Dim lSource As DataTable = FindTable(dataSet, q.NextName())
            q.SkipAlias()
            If q.PeekWord().ToUpperInvariant() = "JOIN" OrElse q.PeekWord().ToUpperInvariant() = "INNER" OrElse q.PeekWord().ToUpperInvariant() = "LEFT" OrElse q.PeekWord() = "," Then
                Throw New NotSupportedException("Joins are not supported by the data set engine.")
            End If
            Dim lFilter As String = WhereFilter(q)
            Dim lGroup As New List(Of String)
            If q.TryWord("GROUP") Then
                q.Expect("BY")
                For Each g As String In SplitTopLevel(q.UpToWord("ORDER", "LIMIT", "HAVING"))
                    lGroup.Add(ColumnName(g))
                Next
            End If
            Dim lOrder As String = ""
            If q.TryWord("ORDER") Then
                q.Expect("BY")
                Dim lKeys As New List(Of String)
                For Each o As String In SplitTopLevel(q.UpToWord("LIMIT"))
                    Dim lKey As String = o.Trim()
                    Dim lDir As String = " ASC"
                    If lKey.ToUpperInvariant().EndsWith(" DESC") Then lDir = " DESC"
                    If lKey.ToUpperInvariant().EndsWith(" DESC") OrElse lKey.ToUpperInvariant().EndsWith(" ASC") Then lKey = lKey.Substring(0, lKey.LastIndexOf(" "c))
                    lKeys.Add("[" & ColumnName(lKey) & "]" & lDir)
                Next
                lOrder = String.Join(", ", lKeys)
            End If
            If q.TryWord("LIMIT") Then lTop = CInt(q.NextWord())
            If Not q.AtEnd Then Throw New NotSupportedException("Unexpected text in SELECT: " & q.Rest())

            Dim lResult As DataTable
            Dim lAggregated As Boolean = lGroup.Count > 0 OrElse lItems.Any(Function(i) i.Aggregate IsNot Nothing)
            If lAggregated Then
                lResult = Aggregate(lSource, lSource.Select(lFilter), lItems, lGroup)
                If lOrder <> "" Then lResult = New DataView(lResult, "", lOrder, DataViewRowState.CurrentRows).ToTable()
            Else
                Dim lView As New DataView(lSource, lFilter, If(lOrder <> "" AndAlso OrderOnSource(lSource, lItems, lOrder), lOrder, ""), DataViewRowState.CurrentRows)
                lResult = Project(lSource, lView, lItems)
                If lOrder <> "" AndAlso Not OrderOnSource(lSource, lItems, lOrder) Then lResult = New DataView(lResult, "", lOrder, DataViewRowState.CurrentRows).ToTable()
            End If
            If lDistinct Then lResult = lResult.DefaultView.ToTable(True, lResult.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
            If lTop >= 0 Then
                While lResult.Rows.Count > lTop
                    lResult.Rows.RemoveAt(lResult.Rows.Count - 1)
                End While
            End If
            lResult.TableName = lSource.TableName
            lResult.AcceptChanges()
            Return lResult
        End Function

        Private Shared Function ParseItem(ByVal text As String) As SelectItem
            Dim lItem As New SelectItem
            Dim lAs As Integer = LastTopLevelWord(text, "AS")
            If lAs > 0 Then
                lItem.Name = Unquote(text.Substring(lAs + 2).Trim())
                text = text.Substring(0, lAs).Trim()
            End If
            Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(text, "^(COUNT|SUM|MIN|MAX|AVG)\s*\((.*)\)$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            If m.Success Then
                lItem.Aggregate = m.Groups(1).Value.ToUpperInvariant()
                lItem.Expression = m.Groups(2).Value.Trim()
                If lItem.Name Is Nothing Then lItem.Name = m.Groups(1).Value & "(" & lItem.Expression.Replace(" ", "") & ")"
            Else
                lItem.Expression = text
                If lItem.Name Is Nothing Then lItem.Name = ColumnName(text)
            End If
            Return lItem
        End Function

        ' Orders on the source rows when every ORDER BY key is a source column.
        Private Shared Function OrderOnSource(ByVal source As DataTable, ByVal items As List(Of SelectItem), ByVal order As String) As Boolean
            For Each lKey As String In order.Split(","c)
                Dim lName As String = lKey.Trim()
                lName = lName.Substring(1, lName.LastIndexOf("]"c) - 1)
                If Not source.Columns.Contains(lName) Then Return False
            Next
            Return True
        End Function

        Private Shared Function Project(ByVal source As DataTable, ByVal view As DataView, ByVal items As List(Of SelectItem)) As DataTable
            Dim lResult As New DataTable()
            Dim lSources As New List(Of DataColumn)
            Dim lTemp As New List(Of DataColumn)
            Try
                For Each lItem As SelectItem In items
                    If lItem.Expression = "*" OrElse lItem.Expression.EndsWith(".*") Then
                        For Each c As DataColumn In source.Columns
                            lResult.Columns.Add(UniqueName(lResult, c.ColumnName), c.DataType)
                            lSources.Add(c)
                        Next
                    Else
                        Dim c As DataColumn = Nothing
                        If source.Columns.Contains(ColumnName(lItem.Expression)) Then
                            c = source.Columns(ColumnName(lItem.Expression))
                        Else
                            c = source.Columns.Add("~expr" & lTemp.Count.ToString(), GetType(Object), Translate(lItem.Expression))
                            lTemp.Add(c)
                        End If
                        lResult.Columns.Add(UniqueName(lResult, lItem.Name), If(lTemp.Contains(c), GetType(Object), c.DataType))
                        lSources.Add(c)
                    End If
                Next
                For Each rv As DataRowView In view
                    Dim lRow As DataRow = lResult.NewRow()
                    For i As Integer = 0 To lSources.Count - 1
                        lRow(i) = rv.Row(lSources(i))
                    Next
                    lResult.Rows.Add(lRow)
                Next
            Finally
                For Each c As DataColumn In lTemp
                    source.Columns.Remove(c)
                Next
            End Try
            Return lResult
        End Function

        Private Shared Function Aggregate(ByVal source As DataTable, ByVal rows() As DataRow, ByVal items As List(Of SelectItem), ByVal group As List(Of String)) As DataTable
            Dim lResult As New DataTable()
            For Each lItem As SelectItem In items
                Dim lType As Type = GetType(Object)
                If lItem.Aggregate = "COUNT" Then
                    lType = GetType(Integer)
                ElseIf lItem.Aggregate Is Nothing Then
                    If Not group.Any(Function(g) String.Equals(g, ColumnName(lItem.Expression), StringComparison.OrdinalIgnoreCase)) Then
                        Throw New NotSupportedException("Column " & lItem.Expression & " is neither aggregated nor grouped.")
                    End If
                    lType = source.Columns(ColumnName(lItem.Expression)).DataType
                End If
                lResult.Columns.Add(UniqueName(lResult, lItem.Name), lType)
            Next
            Dim lGroups As New List(Of List(Of DataRow))
            Dim lIndex As New Dictionary(Of String, List(Of DataRow))
            If group.Count = 0 Then lGroups.Add(rows.ToList())
            For Each r As DataRow In If(group.Count = 0, New DataRow() {}, rows)
                Dim lKey As String = String.Join(ChrW(1), group.Select(Function(g) Convert.ToString(r(g))))
                If Not lIndex.ContainsKey(lKey) Then
                    lIndex(lKey) = New List(Of DataRow)
                    lGroups.Add(lIndex(lKey))
                End If
                lIndex(lKey).Add(r)
            Next
            For Each g As List(Of DataRow) In lGroups
                Dim lRow As DataRow = lResult.NewRow()
                For i As Integer = 0 To items.Count - 1
                    lRow(i) = AggregateValue(items(i), g)
                Next
                lResult.Rows.Add(lRow)
            Next
            Return lResult
        End Function

        Private Shared Function AggregateValue(ByVal item As SelectItem, ByVal rows As List(Of DataRow)) As Object
            If item.Aggregate Is Nothing Then Return If(rows.Count > 0, rows(0)(ColumnName(item.Expression)), DBNull.Value)
            If item.Aggregate = "COUNT" AndAlso item.Expression = "*" Then Return rows.Count
            Dim lValues As List(Of Object) = rows.Select(Function(r) r(ColumnName(item.Expression))).Where(Function(v) Not IsDBNull(v)).ToList()
            Select Case item.Aggregate
                Case "COUNT" : Return lValues.Count
                Case "SUM" : Return If(lValues.Count = 0, CObj(DBNull.Value), lValues.Sum(Function(v) Convert.ToDecimal(v)))
                Case "AVG" : Return If(lValues.Count = 0, CObj(DBNull.Value), lValues.Average(Function(v) Convert.ToDecimal(v)))
                Case "MIN" : Return If(lValues.Count = 0, CObj(DBNull.Value), lValues.Min())
                Case Else : Return If(lValues.Count = 0, CObj(DBNull.Value), lValues.Max())
            End Select
        End Function

        ' ---- INSERT / UPDATE ----

        Private Shared Function RunInsert(ByVal q As SqlReader, ByVal dataSet As DataSet) As Integer
            q.Expect("INTO")
            Dim lTable As DataTable = FindTable(dataSet, q.NextName())
            If q.TryWord("SET") Then
                Dim lRow As DataRow = lTable.NewRow()
                For Each lAssign As KeyValuePair(Of String, String) In Assignments(q.Rest())
                    lRow(lAssign.Key) = Literal(lAssign.Value)
                Next
                lTable.Rows.Add(lRow)
                Return 1
            End If
            Dim lColumns As List(Of String) = Nothing
            If q.PeekWord() = "(" Then lColumns = SplitTopLevel(q.Parenthesised()).Select(Function(c) ColumnName(c)).ToList()
            q.Expect("VALUES")
            Dim lCount As Integer = 0
            Do
                Dim lValues As List(Of String) = SplitTopLevel(q.Parenthesised())
                Dim lRow As DataRow = lTable.NewRow()
                For i As Integer = 0 To lValues.Count - 1
                    If lColumns Is Nothing Then
                        lRow(i) = Literal(lValues(i))
                    Else
                        lRow(lColumns(i)) = Literal(lValues(i))
                    End If
                Next
                lTable.Rows.Add(lRow)
                lCount += 1
            Loop While q.TryWord(",")
            Return lCount
        End Function

        Private Shared Function RunUpdate(ByVal q As SqlReader, ByVal dataSet As DataSet) As Integer
            Dim lTable As DataTable = FindTable(dataSet, q.NextName())
            q.Expect("SET")
            Dim lSet As String = q.UpToWord("WHERE")
            Dim lRows() As DataRow = lTable.Select(WhereFilter(q))
            For Each lAssign As KeyValuePair(Of String, String) In Assignments(lSet)
                Dim lValue As Object = Nothing
                If IsLiteral(lAssign.Value) Then
                    lValue = Literal(lAssign.Value)
                    For Each r As DataRow In lRows
                        r(lAssign.Key) = lValue
                    Next
                Else
                    ' An expression over the row's columns: evaluated by a computed column.
                    Dim c As DataColumn = lTable.Columns.Add("~expr", GetType(Object), Translate(lAssign.Value))
                    Try
                        Dim lNew As List(Of Object) = lRows.Select(Function(r) r(c)).ToList()
                        lTable.Columns.Remove(c)
                        For i As Integer = 0 To lRows.Length - 1
                            lRows(i)(lAssign.Key) = lNew(i)
                        Next
                    Finally
                        If lTable.Columns.Contains("~expr") Then lTable.Columns.Remove("~expr")
                    End Try
                End If
            Next
            Return lRows.Length
        End Function

        Private Shared Function Assignments(ByVal text As String) As List(Of KeyValuePair(Of String, String))
            Dim lList As New List(Of KeyValuePair(Of String, String))
            For Each lPart As String In SplitTopLevel(text)
                Dim i As Integer = lPart.IndexOf("="c)
                If i < 0 Then Throw New NotSupportedException("Assignment expected: " & lPart)
                lList.Add(New KeyValuePair(Of String, String)(ColumnName(lPart.Substring(0, i)), lPart.Substring(i + 1).Trim()))
            Next
            Return lList
        End Function

        Private Shared Function IsLiteral(ByVal text As String) As Boolean
            Dim t As String = System.Text.RegularExpressions.Regex.Replace(text.Trim(), "^([-+])\s+", "$1")
            If t.Length >= 2 AndAlso t.StartsWith("'") AndAlso t.EndsWith("'") AndAlso Not t.Substring(1, t.Length - 2).Replace("''", "").Contains("'") Then Return True
            If t.ToUpperInvariant() = "NULL" Then Return True
            Dim d As Double
            Return Double.TryParse(t, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d)
        End Function

        Private Shared Function Literal(ByVal text As String) As Object
            Dim t As String = System.Text.RegularExpressions.Regex.Replace(text.Trim(), "^([-+])\s+", "$1")
            If t.ToUpperInvariant() = "NULL" Then Return DBNull.Value
            If t.Length >= 2 AndAlso t.StartsWith("'") AndAlso t.EndsWith("'") Then Return t.Substring(1, t.Length - 2).Replace("''", "'")
            Dim d As Decimal
            If Decimal.TryParse(t, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then Return d
            Throw New NotSupportedException("Value not supported: " & t)
        End Function

        ' ---- conditions and names ----

        Private Shared Function WhereFilter(ByVal q As SqlReader) As String
            If Not q.TryWord("WHERE") Then Return ""
            Return Translate(q.UpToWord("GROUP", "ORDER", "LIMIT"))
        End Function

        ''' <summary>Rewrites a SQL condition or expression in System.Data's expression syntax.</summary>
        Private Shared Function Translate(ByVal sqlText As String) As String
            Dim lTokens As List(Of String) = SqlReader.Tokenize(sqlText)
            Dim lOut As New List(Of String)
            Dim i As Integer = 0
            While i < lTokens.Count
                Dim t As String = lTokens(i)
                Dim u As String = t.ToUpperInvariant()
                If t = "." AndAlso lOut.Count > 0 AndAlso i + 1 < lTokens.Count Then
                    lOut(lOut.Count - 1) = Operand(lTokens(i + 1))
                    i += 1
                ElseIf t = "!=" Then
                    lOut.Add("<>")
                ElseIf u = "BETWEEN" AndAlso lOut.Count > 0 AndAlso i + 3 < lTokens.Count + 1 AndAlso i + 2 < lTokens.Count AndAlso lTokens(i + 2).ToUpperInvariant() = "AND" Then
                    Dim lLeft As String = lOut(lOut.Count - 1)
                    lOut(lOut.Count - 1) = "(" & lLeft & " >= " & Operand(lTokens(i + 1)) & " AND " & lLeft & " <= " & Operand(lTokens(i + 3)) & ")"
                    i += 3
                Else
                    Dim lNext As String = If(i + 1 < lTokens.Count, lTokens(i + 1), "")
                    lOut.Add(If(lNext = "(", t, Operand(t)))
                End If
                i += 1
            End While
            Return String.Join(" ", lOut)
        End Function

        Private Shared ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"AND", "OR", "NOT", "LIKE", "IN", "IS", "NULL", "TRUE", "FALSE"}

        Private Shared Function Operand(ByVal token As String) As String
            If token.Length = 0 Then Return token
            Dim c As Char = token(0)
            If c = "'"c Then Return token
            If Char.IsDigit(c) Then Return token
            If Char.IsLetter(c) OrElse c = "_"c OrElse c = "["c OrElse c = """"c OrElse c = "`"c OrElse c = "@"c OrElse c = "#"c Then
                If Keywords.Contains(token) Then Return token.ToUpperInvariant()
                Return "[" & ColumnName(token) & "]"
            End If
            Return token
        End Function

        ''' <summary>The column a name refers to: table prefix, brackets and quotes removed.</summary>
        Private Shared Function ColumnName(ByVal text As String) As String
            Dim t As String = text.Trim()
            Dim lDot As Integer = -1
            Dim lQuote As Char = Nothing
            For i As Integer = 0 To t.Length - 1
                If lQuote <> Nothing Then
                    If t(i) = lQuote Then lQuote = Nothing
                ElseIf t(i) = "["c Then
                    lQuote = "]"c
                ElseIf t(i) = """"c OrElse t(i) = "`"c Then
                    lQuote = t(i)
                ElseIf t(i) = "."c Then
                    lDot = i
                End If
            Next
            If lDot >= 0 AndAlso Not IsNumeric(t) Then t = t.Substring(lDot + 1)
            Return Unquote(t)
        End Function

        Private Shared Function Unquote(ByVal text As String) As String
            Dim t As String = text.Trim()
            If t.Length >= 2 AndAlso ((t.StartsWith("[") AndAlso t.EndsWith("]")) OrElse (t.StartsWith("""") AndAlso t.EndsWith("""")) OrElse (t.StartsWith("`") AndAlso t.EndsWith("`"))) Then
                Return t.Substring(1, t.Length - 2)
            End If
            Return t
        End Function

        Private Shared Function UniqueName(ByVal table As DataTable, ByVal name As String) As String
            Dim lName As String = name
            Dim n As Integer = 1
            While table.Columns.Contains(lName)
                lName = name & n.ToString()
                n += 1
            End While
            Return lName
        End Function

        ''' <summary>Splits at the commas that are outside quotes and parentheses.</summary>
        Private Shared Function SplitTopLevel(ByVal text As String) As List(Of String)
            Dim lList As New List(Of String)
            Dim lTokens As List(Of String) = SqlReader.Tokenize(text)
            Dim lDepth As Integer = 0
            Dim lCurrent As New List(Of String)
            For Each t As String In lTokens
                If t = "(" Then lDepth += 1
                If t = ")" Then lDepth -= 1
                If t = "," AndAlso lDepth = 0 Then
                    lList.Add(SqlReader.Join(lCurrent))
                    lCurrent.Clear()
                Else
                    lCurrent.Add(t)
                End If
            Next
            If lCurrent.Count > 0 Then lList.Add(SqlReader.Join(lCurrent))
            Return lList
        End Function

        Private Shared Function LastTopLevelWord(ByVal text As String, ByVal word As String) As Integer
            Dim m As System.Text.RegularExpressions.MatchCollection = System.Text.RegularExpressions.Regex.Matches(text, "\s" & word & "\s", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            If m.Count = 0 Then Return -1
            Return m(m.Count - 1).Index + 1
        End Function

    End Class

    ''' <summary>Reads one statement token by token.</summary>
    Friend Class SqlReader

        Private ReadOnly lTokens As List(Of String)
        Private lPos As Integer

        Public Sub New(ByVal statement As String)
            lTokens = Tokenize(statement)
        End Sub

        Public ReadOnly Property AtEnd() As Boolean
            Get
                Return lPos >= lTokens.Count
            End Get
        End Property

        Public Function PeekWord() As String
            Return If(AtEnd, "", lTokens(lPos))
        End Function

        Public Function NextWord() As String
            If AtEnd Then Throw New NotSupportedException("Incomplete SQL statement.")
            lPos += 1
            Return lTokens(lPos - 1)
        End Function

        ''' <summary>A table name, with its "schema." or "database." prefix if written.</summary>
        Public Function NextName() As String
            Dim lName As String = Unquote(NextWord())
            While PeekWord() = "."
                lPos += 1
                lName &= "." & Unquote(NextWord())
            End While
            Return lName
        End Function

        Private Shared Function Unquote(ByVal name As String) As String
            If name.Length >= 2 AndAlso "[""`".Contains(name(0)) Then Return name.Substring(1, name.Length - 2)
            Return name
        End Function

        Public Sub SkipAlias()
            If TryWord("AS") Then NextWord() : Return
            Dim p As String = PeekWord().ToUpperInvariant()
            If p <> "" AndAlso Char.IsLetter(p(0)) AndAlso Array.IndexOf(New String() {"WHERE", "GROUP", "ORDER", "LIMIT", "JOIN", "INNER", "LEFT", "RIGHT"}, p) < 0 Then lPos += 1
        End Sub

        Public Function TryWord(ByVal word As String) As Boolean
            If Not AtEnd AndAlso String.Equals(lTokens(lPos), word, StringComparison.OrdinalIgnoreCase) Then
                lPos += 1
                Return True
            End If
            Return False
        End Function

        Public Sub Expect(ByVal word As String)
            If Not TryWord(word) Then Throw New NotSupportedException(word & " expected at '" & PeekWord() & "'.")
        End Sub

        ''' <summary>The text up to (not including) the first of the words outside parentheses.</summary>
        Public Function UpToWord(ByVal ParamArray words() As String) As String
            Dim lStart As Integer = lPos
            Dim lDepth As Integer = 0
            While Not AtEnd
                Dim t As String = lTokens(lPos)
                If t = "(" Then lDepth += 1
                If t = ")" Then lDepth -= 1
                If lDepth = 0 AndAlso words.Any(Function(w) String.Equals(w, t, StringComparison.OrdinalIgnoreCase)) Then Exit While
                lPos += 1
            End While
            Return Join(lTokens.GetRange(lStart, lPos - lStart))
        End Function

        ''' <summary>The text between a "(" and its ")".</summary>
        Public Function Parenthesised() As String
            Expect("(")
            Dim lStart As Integer = lPos
            Dim lDepth As Integer = 1
            While Not AtEnd
                If lTokens(lPos) = "(" Then lDepth += 1
                If lTokens(lPos) = ")" Then lDepth -= 1
                If lDepth = 0 Then Exit While
                lPos += 1
            End While
            Dim lText As String = Join(lTokens.GetRange(lStart, lPos - lStart))
            Expect(")")
            Return lText
        End Function

        Public Function Rest() As String
            Dim lText As String = Join(lTokens.GetRange(lPos, lTokens.Count - lPos))
            lPos = lTokens.Count
            Return lText
        End Function

        Public Shared Function Join(ByVal tokens As List(Of String)) As String
            Return String.Join(" ", tokens)
        End Function

        Public Shared Function Tokenize(ByVal text As String) As List(Of String)
            Dim lList As New List(Of String)
            Dim i As Integer = 0
            Dim s As String = If(text, "")
            While i < s.Length
                Dim c As Char = s(i)
                If Char.IsWhiteSpace(c) Then
                    i += 1
                ElseIf c = "'"c Then
                    Dim j As Integer = i + 1
                    While j < s.Length
                        If s(j) = "'"c Then
                            If j + 1 < s.Length AndAlso s(j + 1) = "'"c Then
                                j += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        j += 1
                    End While
                    If j >= s.Length Then Throw New NotSupportedException("Unclosed quote in SQL statement.")
                    lList.Add(s.Substring(i, j - i + 1))
                    i = j + 1
                ElseIf c = "["c OrElse c = """"c OrElse c = "`"c Then
                    Dim j As Integer = s.IndexOf(If(c = "["c, "]"c, c), i + 1)
                    If j < 0 Then Throw New NotSupportedException("Unclosed name in SQL statement.")
                    lList.Add(s.Substring(i, j - i + 1))
                    i = j + 1
                ElseIf Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c OrElse c = "$"c Then
                    Dim j As Integer = i
                    While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".Contains(s(j)) OrElse (s(j) = "."c AndAlso Not Char.IsDigit(c) AndAlso j + 1 < s.Length AndAlso (Char.IsLetter(s(j + 1)) OrElse s(j + 1) = "_"c)) OrElse (s(j) = "."c AndAlso Char.IsDigit(c) AndAlso j + 1 < s.Length AndAlso Char.IsDigit(s(j + 1))))
                        j += 1
                    End While
                    lList.Add(s.Substring(i, j - i))
                    i = j
                ElseIf i + 1 < s.Length AndAlso (s.Substring(i, 2) = "<=" OrElse s.Substring(i, 2) = ">=" OrElse s.Substring(i, 2) = "<>" OrElse s.Substring(i, 2) = "!=") Then
                    lList.Add(s.Substring(i, 2))
                    i += 2
                Else
                    lList.Add(c.ToString())
                    i += 1
                End If
            End While
            Return lList
        End Function

    End Class

End Namespace
