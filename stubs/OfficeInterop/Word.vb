' Stand-in for Microsoft.Office.Interop.Word. Word itself (the host program) is not rebuilt: there is no
' layout, printing or PDF export (ExportAsFixedFormat fails with a clear error). A document keeps its
' paragraphs in memory; Selection.TypeText/InsertBreak add to the active document, and SaveAs writes
' them as a .docx through DocumentFormat.OpenXml; Documents.Open reads the paragraphs of a .docx.
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace Microsoft.Office.Interop.Word

    Public Enum WdAlertLevel
        wdAlertsNone = 0
        wdAlertsMessageBox = -2
        wdAlertsAll = -1
    End Enum

    Public Enum WdOrientation
        wdOrientPortrait = 0
        wdOrientLandscape = 1
    End Enum

    Public Enum WdPaperSize
        wdPaper10x14 = 0
        wdPaper11x17 = 1
        wdPaperLetter = 2
        wdPaperLegal = 4
        wdPaperA3 = 6
        wdPaperA4 = 7
        wdPaperA5 = 9
        wdPaperB4 = 10
        wdPaperB5 = 11
        wdPaperExecutive = 5
    End Enum

    Public Enum WdExportFormat
        wdExportFormatPDF = 17
        wdExportFormatXPS = 18
    End Enum

    Public Enum WdExportRange
        wdExportAllDocument = 0
        wdExportSelection = 1
        wdExportCurrentPage = 2
        wdExportFromTo = 3
    End Enum

    Public Enum WdExportCreateBookmarks
        wdExportCreateNoBookmarks = 0
        wdExportCreateHeadingBookmarks = 1
        wdExportCreateWordBookmarks = 2
    End Enum

    Public Enum WdExportOptimizeFor
        wdExportOptimizeForPrint = 0
        wdExportOptimizeForOnScreen = 1
    End Enum

    Public Enum WdExportItem
        wdExportDocumentContent = 0
        wdExportDocumentWithMarkup = 7
    End Enum

    Public Class Application
        Private ReadOnly lDocuments As Documents
        Private ReadOnly lSelection As Selection

        Public Sub New()
            lDocuments = New Documents(Me)
            lSelection = New Selection(Me)
        End Sub

        Public Property Visible As Boolean
        Public Property DisplayAlerts As WdAlertLevel = WdAlertLevel.wdAlertsAll
        Friend Property ActiveDocument As Document

        Public ReadOnly Property Documents() As Documents
            Get
                Return lDocuments
            End Get
        End Property

        ''' <summary>The insertion point: the end of the active document.</summary>
        Public ReadOnly Property Selection() As Selection
            Get
                Return lSelection
            End Get
        End Property

        ''' <summary>Closes every open document without saving.</summary>
        Public Sub Quit(Optional ByVal saveChanges As Object = Nothing, Optional ByVal originalFormat As Object = Nothing, Optional ByVal routeDocument As Object = Nothing)
            For Each d As Document In lDocuments.ToList()
                d.Close(False)
            Next
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Documents
        Implements IEnumerable

        Private ReadOnly lApplication As Application
        Private ReadOnly lDocs As New List(Of Document)

        Friend Sub New(ByVal application As Application)
            lApplication = application
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return lDocs.Count
            End Get
        End Property

        Public Function Add(Optional ByVal template As Object = Nothing, Optional ByVal newTemplate As Object = Nothing, Optional ByVal documentType As Object = Nothing, Optional ByVal visible As Object = Nothing) As Document
            Return Track(New Document(lApplication, ""))
        End Function

        Public Function Open(ByVal fileName As Object, Optional ByVal confirmConversions As Object = Nothing, Optional ByVal [readOnly] As Object = Nothing, Optional ByVal addToRecentFiles As Object = Nothing) As Document
            Dim lName As String = CStr(fileName)
            If Not IO.File.Exists(lName) Then Throw New IO.FileNotFoundException("'" & lName & "' could not be found.", lName)
            Dim lDoc As New Document(lApplication, lName)
            Using lPackage As WordprocessingDocument = WordprocessingDocument.Open(lName, False)
                For Each p As W.Paragraph In lPackage.MainDocumentPart.Document.Body.Elements(Of W.Paragraph)()
                    lDoc.Paragraphs.Add(New Document.Paragraph With {.Text = p.InnerText})
                Next
            End Using
            Return Track(lDoc)
        End Function

        Friend Sub Forget(ByVal doc As Document)
            lDocs.Remove(doc)
            If lApplication.ActiveDocument Is doc Then lApplication.ActiveDocument = lDocs.LastOrDefault()
        End Sub

        Friend Function ToList() As List(Of Document)
            Return New List(Of Document)(lDocs)
        End Function

        Private Function Track(ByVal doc As Document) As Document
            lDocs.Add(doc)
            lApplication.ActiveDocument = doc
            Return doc
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lDocs.GetEnumerator()
        End Function
    End Class

    Public Class PageSetup
        Public Property Orientation As WdOrientation = WdOrientation.wdOrientPortrait
        Public Property PaperSize As WdPaperSize = WdPaperSize.wdPaperA4
    End Class

    Public Class Document
        Friend Class Paragraph
            Public Text As String = ""
            Public FontName As String = ""
            Public PageBreak As Boolean
        End Class

        Private ReadOnly lApplication As Application
        Private lFileName As String
        Friend ReadOnly Paragraphs As New List(Of Paragraph)

        Friend Sub New(ByVal application As Application, ByVal fileName As String)
            lApplication = application
            lFileName = fileName
        End Sub

        Public ReadOnly Property PageSetup As New PageSetup

        Public ReadOnly Property FullName() As String
            Get
                Return lFileName
            End Get
        End Property

        Public Sub Activate()
            lApplication.ActiveDocument = Me
        End Sub

        Public Sub Save()
            If lFileName = "" Then Throw New InvalidOperationException("The document has no file name yet.")
            SaveAs(lFileName)
        End Sub

        ''' <summary>Writes the paragraphs as a .docx file.</summary>
        Public Sub SaveAs(Optional ByVal fileName As Object = Nothing, Optional ByVal fileFormat As Object = Nothing)
            lFileName = CStr(fileName)
            Using lPackage As WordprocessingDocument = WordprocessingDocument.Create(lFileName, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
                Dim lBody As New W.Body()
                For Each p As Paragraph In Paragraphs
                    Dim lRun As New W.Run()
                    If p.FontName <> "" Then lRun.Append(New W.RunProperties(New W.RunFonts With {.Ascii = p.FontName, .HighAnsi = p.FontName}))
                    If p.PageBreak Then
                        lRun.Append(New W.Break With {.Type = W.BreakValues.Page})
                    Else
                        lRun.Append(New W.Text(p.Text) With {.Space = DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve})
                    End If
                    lBody.Append(New W.Paragraph(lRun))
                Next
                Dim lSize As New W.PageSize With {.Width = 11906, .Height = 16838}
                If PageSetup.Orientation = WdOrientation.wdOrientLandscape Then lSize = New W.PageSize With {.Width = 16838, .Height = 11906, .Orient = W.PageOrientationValues.Landscape}
                lBody.Append(New W.SectionProperties(lSize))
                lPackage.AddMainDocumentPart().Document = New W.Document(lBody)
            End Using
        End Sub

        Public Sub Close(Optional ByVal saveChanges As Object = Nothing, Optional ByVal originalFormat As Object = Nothing, Optional ByVal routeDocument As Object = Nothing)
            If saveChanges IsNot Nothing AndAlso Not TypeOf saveChanges Is System.Reflection.Missing AndAlso CBool(saveChanges) Then Save()
            lApplication.Documents.Forget(Me)
        End Sub

        Public Sub ExportAsFixedFormat(ByVal outputFileName As String, ByVal exportFormat As WdExportFormat, Optional ByVal openAfterExport As Boolean = False, Optional ByVal optimizeFor As WdExportOptimizeFor = WdExportOptimizeFor.wdExportOptimizeForPrint, Optional ByVal range As WdExportRange = WdExportRange.wdExportAllDocument, Optional ByVal [from] As Integer = 1, Optional ByVal [to] As Integer = 1, Optional ByVal item As WdExportItem = WdExportItem.wdExportDocumentContent, Optional ByVal includeDocProps As Boolean = True, Optional ByVal keepIRM As Boolean = True, Optional ByVal createBookmarks As WdExportCreateBookmarks = WdExportCreateBookmarks.wdExportCreateNoBookmarks, Optional ByVal docStructureTags As Boolean = True, Optional ByVal bitmapMissingFonts As Boolean = True, Optional ByVal useISO19005_1 As Boolean = False, Optional ByVal fixedFormatExtClassPtr As Object = Nothing)
            Throw New NotSupportedException("PDF/XPS export needs Word, which is not installed on this machine.")
        End Sub
    End Class

    Public Class Font
        Public Property Name As String = ""
    End Class

    ''' <summary>The insertion point at the end of the active document.</summary>
    Public Class Selection
        Private ReadOnly lApplication As Application

        Friend Sub New(ByVal application As Application)
            lApplication = application
        End Sub

        Public ReadOnly Property Font As New Font

        ''' <summary>Adds the text as a paragraph of the active document, in the selection's font.</summary>
        Public Sub TypeText(ByVal text As String)
            ActiveDocument().Paragraphs.Add(New Document.Paragraph With {.Text = text, .FontName = Font.Name})
        End Sub

        ''' <summary>Adds a page break.</summary>
        Public Sub InsertBreak(Optional ByVal type As Object = Nothing)
            ActiveDocument().Paragraphs.Add(New Document.Paragraph With {.PageBreak = True})
        End Sub

        Private Function ActiveDocument() As Document
            If lApplication.ActiveDocument Is Nothing Then Throw New InvalidOperationException("No document is open.")
            Return lApplication.ActiveDocument
        End Function
    End Class

End Namespace
