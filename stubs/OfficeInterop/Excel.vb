' Stand-in for Microsoft.Office.Interop.Excel. Excel itself (the host program) is not rebuilt: there are
' no macros, no printing and no PDF export (those calls fail with a clear error). Workbooks, worksheets
' and cell values are handed on to ClosedXML: a workbook is opened from and saved to an .xlsx file
' (whatever the extension or legacy format named), and a worksheet saves as CSV or tab-separated text.
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlFileFormat
        xlCSV = 6
        xlTextMSDOS = 21
        xlExcel5 = 39
        xlWorkbookNormal = -4143
        xlOpenXMLWorkbook = 51
    End Enum

    Public Enum XlFixedFormatType
        xlTypePDF = 0
        xlTypeXPS = 1
    End Enum

    Public Enum XlFixedFormatQuality
        xlQualityStandard = 0
        xlQualityMinimum = 1
    End Enum

    Public Enum XlPageOrientation
        xlPortrait = 1
        xlLandscape = 2
    End Enum

    Public Enum XlPaperSize
        xlPaperLetter = 1
        xlPaperLegal = 5
        xlPaperExecutive = 7
        xlPaperA3 = 8
        xlPaperA4 = 9
        xlPaperA5 = 11
        xlPaperB4 = 12
        xlPaperB5 = 13
        xlPaperTabloid = 3
        xlPaper11x17 = 17
    End Enum

    Public Class Application
        Private ReadOnly lWorkbooks As Workbooks

        Public Sub New()
            lWorkbooks = New Workbooks(Me)
        End Sub

        Public Property Visible As Boolean
        Public Property DisplayAlerts As Boolean = True
        Public Property AskToUpdateLinks As Boolean = True
        Public Property EnableEvents As Boolean = True

        Public ReadOnly Property Workbooks() As Workbooks
            Get
                Return lWorkbooks
            End Get
        End Property

        Public Function Run(ByVal macro As Object) As Object
            Throw New NotSupportedException("Excel macros cannot run: Excel is not installed on this machine.")
        End Function

        ''' <summary>Closes every open workbook without saving.</summary>
        Public Sub Quit()
            For Each b As Workbook In lWorkbooks.ToList()
                b.Close(False)
            Next
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Implements IEnumerable

        Private ReadOnly lApplication As Application
        Private ReadOnly lBooks As New List(Of Workbook)

        Friend Sub New(ByVal application As Application)
            lApplication = application
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return lBooks.Count
            End Get
        End Property

        ''' <summary>A new workbook with one sheet.</summary>
        Public Function Add(Optional ByVal template As Object = Nothing) As Workbook
            Dim lBook As New XLWorkbook()
            lBook.Worksheets.Add("Sheet1")
            Return Track(New Workbook(Me, lBook, ""))
        End Function

        Public Function Open(ByVal fileName As String, Optional ByVal updateLinks As Object = Nothing, Optional ByVal [readOnly] As Object = Nothing) As Workbook
            If Not IO.File.Exists(fileName) Then Throw New IO.FileNotFoundException("'" & fileName & "' could not be found.", fileName)
            ' Read from a stream: ClosedXML takes any extension that way (a legacy .xls name too).
            Return Track(New Workbook(Me, New XLWorkbook(New IO.MemoryStream(IO.File.ReadAllBytes(fileName))), fileName))
        End Function

        Friend Sub Forget(ByVal book As Workbook)
            lBooks.Remove(book)
        End Sub

        Friend Function ToList() As List(Of Workbook)
            Return New List(Of Workbook)(lBooks)
        End Function

        Private Function Track(ByVal book As Workbook) As Workbook
            lBooks.Add(book)
            Return book
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lBooks.GetEnumerator()
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly lOwner As Workbooks
        Private ReadOnly lBook As XLWorkbook
        Private lFileName As String
        Private lActive As IXLWorksheet
        Private ReadOnly lSheets As Sheets

        Friend Sub New(ByVal owner As Workbooks, ByVal book As XLWorkbook, ByVal fileName As String)
            lOwner = owner
            lBook = book
            lFileName = fileName
            lActive = book.Worksheets.First()
            lSheets = New Sheets(Me)
        End Sub

        Friend ReadOnly Property Book() As XLWorkbook
            Get
                Return lBook
            End Get
        End Property

        Friend Sub Activate(ByVal sheet As IXLWorksheet)
            lActive = sheet
        End Sub

        Public ReadOnly Property FullName() As String
            Get
                Return lFileName
            End Get
        End Property

        Public ReadOnly Property ActiveSheet() As Worksheet
            Get
                Return New Worksheet(Me, lActive)
            End Get
        End Property

        Public ReadOnly Property Sheets() As Sheets
            Get
                Return lSheets
            End Get
        End Property

        Public ReadOnly Property Worksheets() As Sheets
            Get
                Return lSheets
            End Get
        End Property

        Public Sub Save()
            If lFileName = "" Then Throw New InvalidOperationException("The workbook has no file name yet.")
            ' Written through a new stream each time: ClosedXML takes any extension that way.
            Dim lStream As New IO.MemoryStream()
            lBook.SaveAs(lStream)
            IO.File.WriteAllBytes(lFileName, lStream.ToArray())
        End Sub

        Public Sub SaveAs(ByVal fileName As Object, Optional ByVal fileFormat As Object = Nothing)
            lFileName = CStr(fileName)
            Save()
        End Sub

        Public Sub Close(Optional ByVal saveChanges As Object = Nothing, Optional ByVal fileName As Object = Nothing, Optional ByVal routeWorkbook As Object = Nothing)
            If saveChanges IsNot Nothing AndAlso Not TypeOf saveChanges Is System.Reflection.Missing AndAlso CBool(saveChanges) Then
                If fileName IsNot Nothing AndAlso Not TypeOf fileName Is System.Reflection.Missing Then lFileName = CStr(fileName)
                Save()
            End If
            lOwner.Forget(Me)
            lBook.Dispose()
        End Sub

        Public Sub ExportAsFixedFormat(ByVal type As XlFixedFormatType, Optional ByVal fileName As Object = Nothing, Optional ByVal quality As Object = Nothing, Optional ByVal includeDocProperties As Object = Nothing, Optional ByVal ignorePrintAreas As Object = Nothing, Optional ByVal [from] As Object = Nothing, Optional ByVal [to] As Object = Nothing, Optional ByVal openAfterPublish As Object = Nothing, Optional ByVal fixedFormatExtClassPtr As Object = Nothing)
            Throw New NotSupportedException("PDF/XPS export needs Excel, which is not installed on this machine.")
        End Sub
    End Class

    ''' <summary>The worksheets of a workbook, by 1-based index or by name.</summary>
    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly lBook As Workbook

        Friend Sub New(ByVal book As Workbook)
            lBook = book
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return lBook.Book.Worksheets.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Object) As Worksheet
            Get
                If TypeOf index Is String Then Return New Worksheet(lBook, lBook.Book.Worksheet(CStr(index)))
                Return New Worksheet(lBook, lBook.Book.Worksheet(CInt(index)))
            End Get
        End Property

        ''' <summary>A new worksheet, placed before the active one and made active.</summary>
        Public Function Add(Optional ByVal before As Object = Nothing, Optional ByVal after As Object = Nothing, Optional ByVal count As Object = Nothing, Optional ByVal type As Object = Nothing) As Worksheet
            Dim n As Integer = lBook.Book.Worksheets.Count + 1
            While lBook.Book.Worksheets.Contains("Sheet" & n.ToString())
                n += 1
            End While
            Dim lSheet As IXLWorksheet = lBook.Book.Worksheets.Add("Sheet" & n.ToString(), lBook.ActiveSheet.Sheet.Position)
            lBook.Activate(lSheet)
            Return New Worksheet(lBook, lSheet)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lBook.Book.Worksheets.Select(Function(s) New Worksheet(lBook, s)).ToList().GetEnumerator()
        End Function
    End Class

    Public Class PageSetup
        Public Property Orientation As XlPageOrientation = XlPageOrientation.xlPortrait
        Public Property PaperSize As XlPaperSize = XlPaperSize.xlPaperA4
        Public Property FitToPagesWide As Object = 1
        Public Property FitToPagesTall As Object = 1
        Public Property Zoom As Object = 100
    End Class

    Public Class Worksheet
        Private ReadOnly lBook As Workbook
        Private ReadOnly lSheet As IXLWorksheet

        Friend Sub New(ByVal book As Workbook, ByVal sheet As IXLWorksheet)
            lBook = book
            lSheet = sheet
        End Sub

        Friend ReadOnly Property Sheet() As IXLWorksheet
            Get
                Return lSheet
            End Get
        End Property

        Public Property Name() As String
            Get
                Return lSheet.Name
            End Get
            Set(ByVal value As String)
                lSheet.Name = value
            End Set
        End Property

        Public ReadOnly Property PageSetup As New PageSetup

        ''' <summary>A range by address, e.g. "A1" or "A1:C3".</summary>
        Public ReadOnly Property Range(ByVal address As Object) As Range
            Get
                Return New Range(lSheet.Range(CStr(address)))
            End Get
        End Property

        ''' <summary>All cells; Cells(row, column) is one cell.</summary>
        Public ReadOnly Property Cells() As Range
            Get
                Return New Range(lSheet.Range(1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber))
            End Get
        End Property

        Public Sub [Select](Optional ByVal replace As Object = Nothing)
            lBook.Activate(lSheet)
        End Sub

        Public Sub Activate()
            lBook.Activate(lSheet)
        End Sub

        Public Sub Delete()
            Dim lWorkbook As XLWorkbook = lSheet.Workbook
            lSheet.Delete()
            If lBook.ActiveSheet.Sheet Is lSheet Then lBook.Activate(lWorkbook.Worksheets.First())
        End Sub

        ''' <summary>Copies the sheet into the workbook of the sheet given, before it.</summary>
        Public Sub Copy(Optional ByVal before As Object = Nothing, Optional ByVal after As Object = Nothing)
            Dim lTarget As Worksheet = CType(If(before, after), Worksheet)
            Dim lName As String = lSheet.Name
            If lTarget.lSheet.Workbook.Worksheets.Contains(lName) Then lName = Left(lName, 27) & " (2)"
            lSheet.CopyTo(lTarget.lSheet.Workbook, lName, lTarget.lSheet.Position)
        End Sub

        ''' <summary>Saves the sheet: as CSV (xlCSV), tab-separated text (xlTextMSDOS), else as a workbook.</summary>
        Public Sub SaveAs(ByVal fileName As String, Optional ByVal fileFormat As Object = Nothing)
            If fileFormat Is Nothing OrElse TypeOf fileFormat Is System.Reflection.Missing OrElse (CInt(fileFormat) <> XlFileFormat.xlCSV AndAlso CInt(fileFormat) <> XlFileFormat.xlTextMSDOS) Then
                lBook.SaveAs(fileName)
                Return
            End If
            Dim lSeparator As String = If(CInt(fileFormat) = XlFileFormat.xlCSV, ",", vbTab)
            Dim lUsed As IXLRange = lSheet.RangeUsed()
            Using w As New IO.StreamWriter(fileName, False, Text.Encoding.Default)
                If lUsed Is Nothing Then Return
                For Each r As IXLRangeRow In lUsed.Rows()
                    w.WriteLine(String.Join(lSeparator, r.Cells().Select(Function(c) Field(c.GetFormattedString(), lSeparator))))
                Next
            End Using
        End Sub

        Private Shared Function Field(ByVal value As String, ByVal separator As String) As String
            If separator = "," AndAlso (value.Contains(",") OrElse value.Contains("""") OrElse value.Contains(vbLf)) Then Return """" & value.Replace("""", """""") & """"
            Return value
        End Function
    End Class

    Public Class Range
        Private ReadOnly lRange As IXLRange

        Friend Sub New(ByVal range As IXLRange)
            lRange = range
        End Sub

        ''' <summary>One cell of the range, by 1-based row and column; setting it sets the cell's value.</summary>
        Default Public Property Item(ByVal row As Object, Optional ByVal column As Object = Nothing) As Object
            Get
                Return New Range(lRange.Cell(CInt(row), CInt(If(column, 1))).AsRange())
            End Get
            Set(ByVal value As Object)
                SetCell(lRange.Cell(CInt(row), CInt(If(column, 1))), value)
            End Set
        End Property

        ''' <summary>The value of the first cell.</summary>
        Public Property Value() As Object
            Get
                Return lRange.FirstCell().Value
            End Get
            Set(ByVal value As Object)
                For Each c As IXLCell In lRange.Cells()
                    SetCell(c, value)
                Next
            End Set
        End Property

        ''' <summary>The first cell's value as shown.</summary>
        Public ReadOnly Property Text() As String
            Get
                Return lRange.FirstCell().GetFormattedString()
            End Get
        End Property

        Public Sub ClearContents()
            lRange.Clear(XLClearOptions.Contents)
        End Sub

        Public Overrides Function ToString() As String
            Return Text
        End Function

        Private Shared Sub SetCell(ByVal cell As IXLCell, ByVal value As Object)
            If TypeOf value Is Range Then value = CType(value, Range).Value
            cell.Value = If(value, "")
        End Sub
    End Class

End Namespace
