' Exposes an XML file through a database-like interface. Open loads the file into an XPath
' document and registers namespace prefixes it finds by scanning the file's text. Query then runs
' an XPath expression and flattens the selected nodes into a DataTable inside a DataSet that
' ReadDataset hands back. Query needs a successful Open first, because it selects through the
' navigator and namespace manager that Open builds. Results come in two layouts chosen by
' lHorizontal: vertical gives one row per element and attribute, and horizontal gives one row per
' selected node with a label_ column for each name met in its subtree. getChildren and
' getAttributes recurse from Query and share lTreeInfo, lHorizontal and lErrorMessage with it.
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports fensaNia.modCommon

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseXML

  Private xDOC As XPathDocument
  Private xNAV As XPathNavigator
  Private xITT As XPathNodeIterator
  Private xMAN As XmlNamespaceManager
  ''' <summary>
  ''' Dotted position of the node being written, e.g. "3.2" for the second child of the third
  ''' selected node; set by Query and getChildren, read by getAttributes for attribute rows.
  ''' </summary>
  Private lTreeInfo As String
  Private dbConnectTimeout As Integer
  Private dbQueryTimeout As Integer
  Private lXMLfile As String
  ''' <summary>
  ''' Replaced by a new DataSet on each XPath query; a layout directive passed to Query leaves it as
  ''' it was.
  ''' </summary>
  Private dbDataset As DataSet
  Private lOpen As Boolean
  Private lErrorMessage As String
  Private lAffectedRecords As Integer
  Private lIsNonquery As Boolean
  Private lLastTimeDuration As Integer
  Private lTransaction As Boolean
  ''' <summary>
  ''' Layout flag set by HorizontalOutput or by a /xmlns:...={...} directive given to Query; it
  ''' stays in force for later queries.
  ''' </summary>
  Private lHorizontal As Boolean

  Public WriteOnly Property HorizontalOutput As Boolean
    Set(value As Boolean)
      lHorizontal = value
    End Set
  End Property

  Public ReadOnly Property LastDuration As Integer
    Get
      Return lLastTimeDuration
    End Get
  End Property

  Public ReadOnly Property isNonQuery As Boolean
    Get
      Return lIsNonquery
    End Get
  End Property

  Public ReadOnly Property AffectedRecords As Integer
    Get
      Return lAffectedRecords
    End Get
  End Property

  Public ReadOnly Property ErrorMessage As String
    Get
      Return lErrorMessage
    End Get
  End Property

  Public ReadOnly Property SchemaTables() As DataTable
    Get
      Dim retVal As New DataTable

      Return retVal

    End Get
  End Property


  Public ReadOnly Property SchemaColumns(Optional tableName As String = "") As DataTable
    Get
      Dim retVal As New DataTable

      Return retVal

    End Get
  End Property

  Public WriteOnly Property XMLfile As String
    Set(value As String)
      lXMLfile = value
    End Set
  End Property

  Public ReadOnly Property isOpen As Boolean
    Get
      Return lOpen
    End Get
  End Property

  Public WriteOnly Property ConnectionTimeout As Integer
    Set(value As Integer)
      dbConnectTimeout = value
    End Set
  End Property

  Public WriteOnly Property QueryTimeout As Integer
    Set(value As Integer)
      dbQueryTimeout = value
    End Set
  End Property

  ''' <summary>
  ''' Only marks a transaction as begun; nothing is written to the file, CommitTransaction and
  ''' RollbackTransaction just clear the mark, and Open resets it.
  ''' </summary>
  Public Sub BeginTransaction()
    Try

      lTransaction = True

    Catch ex As Exception
      lErrorMessage = ex.Message
      lTransaction = False
    End Try
  End Sub

  Public Sub CommitTransaction()
    Try

    Catch ex As Exception
      lErrorMessage = ex.Message
    End Try
    lTransaction = False
  End Sub

  Public Sub RollbackTransaction()
    Try

    Catch ex As Exception
      lErrorMessage = ex.Message
    End Try
    lTransaction = False
  End Sub

  ''' <summary>
  ''' On failure returns False with ErrorMessage set, and isOpen turns False. The file
  ''' is read twice: as a document for XPath, and as text lines to find namespace declarations.
  ''' </summary>
  Public Function Open(Optional bSilent As Boolean = False) As Boolean

    Try
      Dim dtStart As DateTime
      Dim xDBtoTable As String
      Dim xDBfromTable As String
      Dim lLine As String
      Dim Lines As String()
      Dim li As Integer
      Dim dtSince As TimeSpan

      lTransaction = False

      lLastTimeDuration = 0
      dtStart = Now

      'Open the XML file in memory
      xDOC = New XPathDocument(lXMLfile)
      xNAV = xDOC.CreateNavigator
      ' The manager shares the document's name table, so the prefixes added below resolve in
      ' Query's XPath.
      xMAN = New XmlNamespaceManager(xNAV.NameTable)

      ' Second pass over the same file as plain text; a declaration is registered only if it and
      ' its quoted value sit on one line.
      Lines = File.ReadAllLines(lXMLfile)

      For li = 0 To Lines.Length - 1
        lLine = Lines(li)

        If Regex.IsMatch(lLine, "<[^\>]*xmlns:([\w]*)=", RegexOptions.IgnoreCase) Then
          'found a line with namespace
          'add to the xml name space
          Dim nsMatch As Match = Regex.Match(lLine, "xmlns:([\w]*)=[""']([^""']*)[""']", RegexOptions.IgnoreCase)
          ' Regex.Match keeps only the first quoted declaration on the line. Example: <r
          ' xmlns:a="urn:x"> registers prefix a for urn:x.
          xMAN.AddNamespace(nsMatch.Groups(1).Value, nsMatch.Groups(2).Value)
          ' Logs the declared value up to the next whitespace, quotes included; with no whitespace
          ' after it the pattern fails and the whole line is logged.
          If Not bSilent Then LogMessage("Namespace:" & Regex.Replace(lLine, "^<[^\>]*xmlns:([\w]*)=(.*?)\s.*", "$2"), LogMessageEnum.eNormal, gAutoLog, False)
          ' Removes the declaration so that only the rest of the line is checked for the marker
          ' below.
          lLine = Regex.Replace(lLine, "^(<[^\>]*)(xmlns[\w:]*)=(.*?)(\s.*|>)$", "$1$4")

        End If

        ' This test is case-sensitive for the upper-case marker, while the patterns inside ignore
        ' case.
        If lLine.Contains("<DBTO>") Then
          'found a line with a commented database
          While lLine.Contains("<DBTO>")
            ' Only marker lines that open with <! followed by the dbto tag are handled; any other
            ' line carrying the marker ends the loop.
            If Regex.IsMatch(lLine, "^\<\![\s]*\<dbto\>", RegexOptions.IgnoreCase) Then

              'found a line with a commented out database
              xDBfromTable = Regex.Replace(lLine, "^\<\![\s]*\<dbto\>(.*)\<\/dbto\>.*$", "$1", RegexOptions.IgnoreCase)
              ' The prefix is everything between the first dbto open tag and the last dbto close
              ' tag. The URI is the text before the dbfrom tag, an empty easy tag, the text after
              ' the dbfrom close tag and a closing easy tag. If this pattern does not match,
              ' Regex.Replace returns the whole line as the URI.
              xDBtoTable = Regex.Replace(lLine, "^\<\![\s]*\<dbto\>(.*)\<dbfrom\>(.*)\<\/dbfrom\>(.*)\<\/dbto\>.*$", "$1<easy />$3</easy>", RegexOptions.IgnoreCase)
              xMAN.AddNamespace(xDBfromTable, xDBtoTable)

              If Not bSilent Then
                LogMessage("Namespace:" & xDBfromTable & " " & xDBtoTable, LogMessageEnum.eNormal, gAutoLog, False)
              End If
              'added db namespace line
              'removing a line with a commented database
              Dim lMarkerLine As String = lLine
              ' A full match empties the line, so the While test fails and the loop ends.
              lLine = Regex.Replace(lLine, "^(\<\![\s]*\<dbto\>.*\<\/dbto.*\>)$", "", RegexOptions.IgnoreCase)
              ' A marker line that does not end in its closing tag stays as it is, so the loop stops.
              If lLine = lMarkerLine Then Exit While
            Else
              Exit While
            End If
          End While

        End If

      Next
      dtSince = Now.Subtract(dtStart)
      ' Example: 2 min 3.004 s gives 123004. Whole hours are added too.
      lLastTimeDuration = CInt(dtSince.TotalMilliseconds)

    Catch ex As Exception
      lErrorMessage = "Open Error: " & ex.Message
      ' Any failure, such as a missing file or malformed XML, leaves isOpen False; xNAV and xMAN
      ' may already hold the new document if the text pass was the step that failed.
      lOpen = False
      Return False

    End Try

    ' ErrorMessage is not cleared on success, so it can still hold text from an earlier failure.
    lOpen = True
    Return True

  End Function


  Public Function Query(ByVal sqlQuery As String) As Boolean
    Dim dtStart As DateTime
    Dim mytable As DataTable
    Dim li As Integer
    Dim lRow As DataRow
    Dim dtSince As TimeSpan
    Dim lOutput As String

    Try

      ' A query of the form /xmlns:name={mode} is a layout directive, not XPath: it sets
      ' lHorizontal and returns True without touching the dataset, timing or affected records.
      If Regex.IsMatch(sqlQuery, "^\/xmlns:.*=\{.*\}") Then
        ' The greedy capture runs from the last ={ to the last }; e.g. /xmlns:out={/SQL} gives
        ' /sql.
        lOutput = Regex.Replace(sqlQuery, "^\/xmlns:.*=\{(.*)\}", "$1").ToLower

        ' Only /sql and /xsql choose horizontal; /xml, /xmldoc and any other value choose
        ' vertical.
        If lOutput = "/sql" OrElse lOutput = "/xsql" Then
          lHorizontal = True
        ElseIf lOutput = "/xml" OrElse lOutput = "/xmldoc" Then
          lHorizontal = False
        Else
          lHorizontal = False
        End If
        LogMessage("Query Horizontal:" & lHorizontal.ToString, LogMessageEnum.eNormal, gAutoLog, False)

      Else
        ' Needs a successful Open: with xNAV still Nothing, the Select throws and Query returns
        ' False with a Query Error message.
        lLastTimeDuration = 0
        dtStart = Now

        lIsNonquery = False
        lAffectedRecords = 0
        ' 1-based index of the selected node, which forms the first level of TreeInfo.
        li = 1

        'Execute query
        xITT = xNAV.Select(sqlQuery, xMAN)

        ' If a later step fails, ReadDataset returns this set with no table in it.
        dbDataset = New DataSet

        'creating a datatable
        mytable = New DataTable("myTable")

        ' Vertical uses fixed columns; horizontal starts with none and gains a label_ column for
        ' each node name met.
        If Not lHorizontal Then
          mytable.Columns.Add(New DataColumn("Name"))
          mytable.Columns.Add(New DataColumn("Value"))
          mytable.Columns.Add(New DataColumn("TreeInfo"))
          mytable.Columns.Add(New DataColumn("OuterXML"))
          mytable.Columns.Add(New DataColumn("BaseURI"))
          mytable.Columns.Add(New DataColumn("namespaceURI"))
          mytable.Columns.Add(New DataColumn("localName"))
          mytable.Columns.Add(New DataColumn("prefix"))
          mytable.Columns.Add(New DataColumn("innerText"))
          mytable.Columns.Add(New DataColumn("innerXml"))
        End If

        While xITT.MoveNext
          lTreeInfo = li.ToString
          lRow = mytable.NewRow

          If Not lHorizontal Then
            'vertical
            lRow("Name") = "element"
            lRow("TreeInfo") = lTreeInfo
            ' An element's Value is the concatenated text of all its descendants.
            lRow("Value") = xITT.Current.Value
            lRow("OuterXML") = xITT.Current.Name
            lRow("localName") = xITT.Current.LocalName
            lRow("prefix") = xITT.Current.Prefix
            lRow("innerXml") = xITT.Current.InnerXml
            ' Overwrites the name written above, so OuterXML ends up holding the markup.
            lRow("OuterXML") = xITT.Current.OuterXml
            lRow("BaseURI") = xITT.Current.BaseURI
            lRow("namespaceURI") = xITT.Current.NamespaceURI
          Else
            'horizontal
            If mytable.Columns.IndexOf("label_" & xITT.Current.Name) < 0 Then
              'not found
              'creating colums in table
              mytable.Columns.Add(New DataColumn("label_" & xITT.Current.Name))
            End If
            ' Same-named nodes under one selected node share a column, so later values overwrite
            ' earlier ones. Example: <p><n>1</n><n>2</n></p> gives label_p "12" and label_n "2".
            lRow("label_" & xITT.Current.Name) = xITT.Current.Value
          End If

          ' Adding the row before recursing puts each element ahead of its attribute and
          ' descendant rows.
          If Not lHorizontal Then
            'vertical
            mytable.Rows.Add(lRow)
          End If

          If xITT.Current.HasAttributes Then
            If Not getAttributes(xITT, mytable, lRow) Then
              Return False
            End If
          End If

          If xITT.Current.HasChildren Then
            If Not getChildren(xITT, mytable, lTreeInfo, lRow) Then
              Return False
            End If
          End If

          ' The row is added only after the whole subtree has filled it; earlier rows read DBNull
          ' in columns that were added later.
          If lHorizontal Then
            mytable.Rows.Add(lRow)
          End If

          li += 1
        End While

        'adding mytable to dataset
        dbDataset.Tables.Add(mytable)

        ' In vertical mode this counts element and attribute rows; in horizontal mode it counts
        ' selected nodes.
        lAffectedRecords = mytable.Rows.Count
        If lAffectedRecords < 0 Then
          lAffectedRecords = 0
        End If

        dtSince = Now.Subtract(dtStart)
        lLastTimeDuration = CInt(dtSince.TotalMilliseconds)

      End If

      Return True

    Catch ex As Exception
      lErrorMessage = "Query Error: " & ex.Message
      Return False
    End Try

  End Function


  Public Function XMLoutput(XMLfile As String) As Boolean

    lErrorMessage = "XML output does not support XMLoutput"

    Return False

  End Function

  ''' <summary>
  ''' Walks the children depth first, numbering each child strTreeInfo.n. Nameless nodes such as
  ''' text still take a number but write no row: with &lt;a&gt;x&lt;b/&gt;&lt;/a&gt; selected first,
  ''' b gets TreeInfo 1.2.
  ''' </summary>
  Private Function getChildren(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, strTreeInfo As String, ByRef lRow As DataRow) As Boolean
    Dim tempitt As XPathNodeIterator
    Dim li As Integer
    Dim lNewRow As DataRow
    Try

      ' SelectChildren(All) returns text, comment and processing-instruction nodes as well as
      ' elements, but not attributes, which getAttributes handles.
      tempitt = myItt.Current.SelectChildren(XPathNodeType.All)

      li = 1
      While tempitt.MoveNext
        ' Reset on each pass because the recursive call below overwrites the shared field.
        lTreeInfo = strTreeInfo & "." & li.ToString

        If Not (tempitt.Current.Name = "") Then

          'horizontal
          If lHorizontal Then
            'only output a label for the first table
            If lDataTable.Columns.IndexOf("label_" & tempitt.Current.Name) < 0 Then
              'not found
              'creating colums in table
              lDataTable.Columns.Add(New DataColumn("label_" & tempitt.Current.Name))
            End If
            lRow("label_" & tempitt.Current.Name) = tempitt.Current.Value
          Else

            'vertical
            lNewRow = lDataTable.NewRow
            lNewRow("Name") = "element"
            lNewRow("TreeInfo") = lTreeInfo
            lNewRow("Value") = tempitt.Current.Value
            lNewRow("OuterXML") = tempitt.Current.Name
            lNewRow("localName") = tempitt.Current.LocalName

            lNewRow("prefix") = tempitt.Current.Prefix

            lNewRow("innerXml") = tempitt.Current.InnerXml
            lNewRow("OuterXML") = tempitt.Current.OuterXml
            lNewRow("BaseURI") = tempitt.Current.BaseURI
            lNewRow("namespaceURI") = tempitt.Current.NamespaceURI
            lDataTable.Rows.Add(lNewRow)
          End If

        End If

        ' In vertical mode a child's attribute rows follow the child's own row.
        If tempitt.Current.HasAttributes Then
          If Not getAttributes(tempitt, lDataTable, lRow) Then
            Return False
          End If
        End If


        If tempitt.Current.HasChildren Then
          ' Passes lRow on, so in horizontal mode every descendant lands in the selected node's
          ' single row.
          If Not getChildren(tempitt, lDataTable, lTreeInfo, lRow) Then
            Return False
          End If
        End If

        li += 1
      End While

    Catch ex As Exception
      lErrorMessage = "getChildren Error: " & ex.Message
      Return False
    End Try

    Return True

  End Function


  ''' <summary>
  ''' Writes the current node's attributes, either as label_ cells on lRow or as vertical rows named
  ''' attribute that carry the owner's TreeInfo.
  ''' </summary>
  Private Function getAttributes(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
    Dim tempitt As XPathNodeIterator
    Dim onAttribute As Boolean
    Dim lNewRow As DataRow
    Try

      ' Works on a clone so that moving to the attributes leaves the caller's iterator on its
      ' element.
      tempitt = myItt.Clone

      ' False when the node has no attributes, so the loop body never runs.
      onAttribute = tempitt.Current.MoveToFirstAttribute

      While (onAttribute)
        'horizontal
        If lHorizontal Then
          'only output a label for the first table
          If lDataTable.Columns.IndexOf("label_" & tempitt.Current.Name) < 0 Then
            'not found
            'creating colums in table
            lDataTable.Columns.Add(New DataColumn("label_" & tempitt.Current.Name))
          End If
          lRow("label_" & tempitt.Current.Name) = tempitt.Current.Value

        Else
          'vertical
          'create a new row
          lNewRow = lDataTable.NewRow
          lNewRow("Name") = "attribute"
          lNewRow("TreeInfo") = lTreeInfo
          lNewRow("Value") = tempitt.Current.Value
          lNewRow("OuterXML") = tempitt.Current.Name
          lNewRow("localName") = tempitt.Current.LocalName
          lNewRow("prefix") = tempitt.Current.Prefix

          lNewRow("innerXml") = tempitt.Current.InnerXml
          lNewRow("OuterXML") = tempitt.Current.OuterXml
          lNewRow("BaseURI") = tempitt.Current.BaseURI
          lNewRow("namespaceURI") = tempitt.Current.NamespaceURI

          lDataTable.Rows.Add(lNewRow)
        End If
        ' Returns False after the last attribute, which ends the loop.
        onAttribute = tempitt.Current.MoveToNextAttribute
      End While

    Catch ex As Exception
      lErrorMessage = "getAttributes Error: " & ex.Message
      Return False
    End Try

    Return True

  End Function

  Public Function ReadDataset() As DataSet
    ' Nothing until an XPath query has run, since directives do not create a DataSet.
    Return dbDataset
  End Function

  ''' <summary>
  ''' Always fails with this message; no procedure is run.
  ''' </summary>
  Public Function RunStoredProcedure(colSPname As String, colName() As String, colType() As String, colSize() As String, colValue() As String, colDirection() As String, colVariable() As String) As Boolean
    lErrorMessage = "XML output does not support stored procedures"

    Return False

  End Function

End Class
