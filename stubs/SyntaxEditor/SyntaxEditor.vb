' Stand-in for ActiproSoftware.SyntaxEditor (SyntaxEditor, Document, EditorView, TextStream, ...).
' The editor is a multi-line TextBox: text, selection, focus and word wrap work; there is no syntax
' colouring. LoadLanguageFromXml reads no language: it keeps the file's name, and the document's
' text stream then holds the whole text as one "Default" token.
Namespace ActiproSoftware.SyntaxEditor

    Public Enum SyntaxEditorSplitType
        None
        DualHorizontal
        DualVertical
        FourWay
    End Enum

    Public Enum ScrollBarType
        None
        Horizontal
        Vertical
        Both
    End Enum

    Public Enum WordWrapType
        None
        Character
        Word
    End Enum

    Public Enum DocumentModificationType
        Custom = 0
        Typing = 1
        Delete = 11
    End Enum

    ''' <summary>A range of the document's text, by character offsets.</summary>
    Public Class TextRange
        Public Sub New(ByVal startOffset As Integer, ByVal endOffset As Integer)
            Me.StartOffset = startOffset
            Me.EndOffset = endOffset
        End Sub

        Public Property StartOffset As Integer
        Public Property EndOffset As Integer
    End Class

    Public Class Token
        Friend Sub New(ByVal key As String, ByVal range As TextRange)
            Me.Key = key
            Me.TextRange = range
        End Sub

        Public ReadOnly Property Key As String
        Public ReadOnly Property TextRange As TextRange
    End Class

    ''' <summary>Walks the tokens of a document.</summary>
    Public Class TextStream
        Private ReadOnly lTokens As New List(Of Token)
        Private lIndex As Integer

        Friend Sub New(ByVal document As Document, ByVal offset As Integer)
            Dim lLength As Integer = document.Text.Length
            If offset < lLength Then lTokens.Add(New Token("Default", New TextRange(offset, lLength)))
        End Sub

        Public ReadOnly Property IsAtDocumentEnd() As Boolean
            Get
                Return lIndex >= lTokens.Count
            End Get
        End Property

        Public ReadOnly Property Token() As Token
            Get
                Return lTokens(lIndex)
            End Get
        End Property

        Public Sub GoToNextToken()
            lIndex += 1
        End Sub
    End Class

    Public Class Document
        Private lText As String = ""
        Friend Editor As SyntaxEditor

        Public Property HeaderText As String
        Public Property FooterText As String

        ''' <summary>The name of the language file last loaded (no language is read).</summary>
        Public ReadOnly Property LanguageName As String = ""

        Public Property Text() As String
            Get
                If Editor IsNot Nothing Then Return Editor.Text
                Return lText
            End Get
            Set(ByVal value As String)
                lText = If(value, "")
                If Editor IsNot Nothing Then Editor.Text = lText
            End Set
        End Property

        Public Sub LoadLanguageFromXml(ByVal path As String, ByVal encryptionKey As Integer)
            _LanguageName = IO.Path.GetFileNameWithoutExtension(path)
        End Sub

        Public Function GetTextStream(ByVal offset As Integer) As TextStream
            Return New TextStream(Me, offset)
        End Function

        Public Function DeleteText(ByVal type As DocumentModificationType, ByVal range As TextRange) As Boolean
            Dim s As String = Text
            Text = s.Remove(range.StartOffset, range.EndOffset - range.StartOffset)
            Return True
        End Function
    End Class

    ''' <summary>A view of the editor; the TextBox is the only one.</summary>
    Public Class EditorView
        Private ReadOnly lEditor As SyntaxEditor

        Friend Sub New(ByVal editor As SyntaxEditor)
            lEditor = editor
        End Sub

        Public Property SelectedText() As String
            Get
                Return lEditor.SelectedText
            End Get
            Set(ByVal value As String)
                lEditor.SelectedText = value
            End Set
        End Property
    End Class

    <System.ComponentModel.DesignerCategory("Code")>
    Public Class SyntaxEditor
        Inherits TextBox

        Private lDocument As Document
        Private ReadOnly lViews As New List(Of EditorView)
        Private lScrollBarType As ScrollBarType = ScrollBarType.Both
        Private lWordWrap As WordWrapType = WordWrapType.None

        Public Sub New()
            Multiline = True
            AcceptsReturn = True
            AcceptsTab = True
            MyBase.WordWrap = False
            ScrollBars = ScrollBars.Both
            lViews.Add(New EditorView(Me))
            Document = New Document
        End Sub

        Public Property Document() As Document
            Get
                Return lDocument
            End Get
            Set(ByVal value As Document)
                Dim lText As String = If(value Is Nothing, "", value.Text)
                If lDocument IsNot Nothing Then lDocument.Editor = Nothing
                lDocument = If(value, New Document)
                lDocument.Editor = Me
                Text = lText
            End Set
        End Property

        Public ReadOnly Property Views() As List(Of EditorView)
            Get
                Return lViews
            End Get
        End Property

        Public Property ScrollBarType() As ScrollBarType
            Get
                Return lScrollBarType
            End Get
            Set(ByVal value As ScrollBarType)
                lScrollBarType = value
                ScrollBars = CType(value, ScrollBars)
            End Set
        End Property

        Public Shadows Property WordWrap() As WordWrapType
            Get
                Return lWordWrap
            End Get
            Set(ByVal value As WordWrapType)
                lWordWrap = value
                MyBase.WordWrap = value <> WordWrapType.None
            End Set
        End Property

        Public Property SplitType As SyntaxEditorSplitType
        Public Property IndicatorMarginVisible As Boolean
        Public Property LineNumberMarginVisible As Boolean
        Public Property LineNumberMarginWidth As Integer
        Public Property SelectionMarginWidth As Integer
        Public Property CurrentLineHighlightingVisible As Boolean
        Public Property IndentationGuidesVisible As Boolean
    End Class

End Namespace
