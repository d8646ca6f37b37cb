' Stand-in for the Acrobat automation server (AcroExch.App / AcroExch.AVDoc / AcroExch.PDDoc), which
' GetPDFPageCount (016 modSetVariable) creates by ProgId. Only the members that code calls; the
' document is opened and its pages counted with PdfPig.
Imports System.Runtime.InteropServices

Namespace Acrobat

    ''' <summary>The viewer application: nothing to start, so Exit only reports success.</summary>
    <ProgId("AcroExch.App")>
    Public Class AcroApp
        Public Function [Exit]() As Boolean
            Return True
        End Function
    End Class

    ''' <summary>A document view: Open loads the file, GetPDDoc hands out the document behind it.</summary>
    <ProgId("AcroExch.AVDoc")>
    Public Class AcroAVDoc
        Private lDoc As AcroPDDoc

        Public Function Open(ByVal szFullPath As String, ByVal szTempTitle As String) As Boolean
            Dim doc As New AcroPDDoc
            If Not doc.Open(szFullPath) Then Return False
            lDoc = doc
            Return True
        End Function

        Public Function GetPDDoc() As Object
            Return lDoc
        End Function

        Public Function Close(ByVal bNoSave As Boolean) As Boolean
            If lDoc Is Nothing Then Return False
            lDoc.Close()
            lDoc = Nothing
            Return True
        End Function
    End Class

    ''' <summary>The document itself: its page count read from the file's page tree.</summary>
    <ProgId("AcroExch.PDDoc")>
    Public Class AcroPDDoc
        Private lPages As Integer = -1

        Public Function Open(ByVal szFullPath As String) As Boolean
            ' A file that is missing or no PDF raises here, as the server reports a failed open.
            Using pdf As UglyToad.PdfPig.PdfDocument = UglyToad.PdfPig.PdfDocument.Open(szFullPath)
                lPages = pdf.NumberOfPages
            End Using
            Return True
        End Function

        Public Function GetNumPages() As Integer
            Return lPages
        End Function

        Public Function Close() As Boolean
            lPages = -1
            Return True
        End Function
    End Class

End Namespace
