''' <summary>
''' The class the manager and the daemon create for this plug-in (ProgId ixvolorfensaNia.comClass): the PDF
''' commands, each with its setup dialog (PropertiesTrial) and its run (ExecuteTrial). Modelled on the other
''' plug-ins' comClass, with only the members the hosts call.
''' </summary>
<System.Runtime.InteropServices.ProgId("ixvolorfensaNia.comClass")>
Public Class comClass

    Private lAuthor As String
    Private lInfo As String
    Private lModName() As String
    Private lIconsSmall As New ImageList
    Private lIconsLarge As New ImageList
    Private lCatIconsSmall As New ImageList
    Private lCatIconsLarge As New ImageList
    Private lSetupCanceled As Boolean = False

    '***ACR
    Public WriteOnly Property Popup() As ContextMenuStrip
        Set(ByVal Value As ContextMenuStrip)
            gCMmain = Value
        End Set
    End Property
    Public WriteOnly Property ACR() As Boolean
        Set(ByVal Value As Boolean)
            gACR = Value
        End Set
    End Property
    Public Sub SetACRlist(ByVal strVarlist As String)
        gACRlist = New Collection
        For Each strData As String In Split(strVarlist, "]|[", -1, CompareMethod.Text)
            If strData <> "" Then
                Dim strRow() As String = Split(strData, "]~[", -1, CompareMethod.Text)
                gACRlist.Add(New clsTrigger With {.varTrigger = strRow(0), .varDescription = strRow(1)})
            End If
        Next
    End Sub

    '***ERROR HANDLING
    Public ReadOnly Property ErrorCounter() As Integer
        Get
            Return gErrorCounter
        End Get
    End Property
    Public WriteOnly Property CollectErrors() As Boolean
        Set(ByVal Value As Boolean)
            gCollectErrors = Value
        End Set
    End Property
    Public ReadOnly Property ErrorList() As String
        Get
            Dim strList As String = ""
            For Each thisError As clsErrorList In gErrorList
                strList &= thisError.Command & "]|[" & thisError.ErrorID & "]|[" & thisError.ErrorMessage & "]|[" &
                    thisError.Logfile & "]|[" & thisError.Timestamp & "]|[" & thisError.WorkflowName & "}|{"
            Next
            Return strList
        End Get
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return gErrorMessage
        End Get
    End Property
    Public ReadOnly Property RunError() As Boolean
        Get
            Return gError
        End Get
    End Property

    '***LOGGING
    Public Property LastLogString() As String
        Get
            Return gLastLogString
        End Get
        Set(ByVal Value As String)
            gLastLogString = Value
        End Set
    End Property
    Public Property LastLogtime() As Integer
        Get
            Return gLogTime
        End Get
        Set(ByVal Value As Integer)
            gLogTime = Value
        End Set
    End Property
    Public WriteOnly Property LogAll() As Boolean
        Set(ByVal Value As Boolean)
            gLogAll = Value
        End Set
    End Property
    Public WriteOnly Property EnableLogging() As Boolean
        Set(ByVal Value As Boolean)
            gEnableLogging = Value
        End Set
    End Property
    Public WriteOnly Property LogDirectory() As String
        Set(ByVal Value As String)
            gLogDir = Value
        End Set
    End Property
    Public WriteOnly Property AutoLog() As Boolean
        Set(ByVal Value As Boolean)
            gAutoLog = Value
        End Set
    End Property
    Public WriteOnly Property WorkflowID() As String
        Set(ByVal Value As String)
            gWorkflowID = Value
        End Set
    End Property
    Public WriteOnly Property WorkflowName() As String
        Set(ByVal Value As String)
            gWorkflowName = Value
        End Set
    End Property
    Public WriteOnly Property Instance() As String
        Set(ByVal Value As String)
            gInstance = Value
        End Set
    End Property

    '***ICONS
    Public ReadOnly Property IconsSmall() As ImageList
        Get
            Return lIconsSmall
        End Get
    End Property
    Public ReadOnly Property IconsLarge() As ImageList
        Get
            Return lIconsLarge
        End Get
    End Property
    Public ReadOnly Property CatIconsSmall() As ImageList
        Get
            Return lCatIconsSmall
        End Get
    End Property
    Public ReadOnly Property CatIconsLarge() As ImageList
        Get
            Return lCatIconsLarge
        End Get
    End Property

    '***ABOUT INFO
    Public ReadOnly Property Version() As String
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Get
    End Property
    Public ReadOnly Property Info() As String
        Get
            Return lInfo
        End Get
    End Property
    Public ReadOnly Property Author() As String
        Get
            Return lAuthor
        End Get
    End Property

    '***MODULES (one-based)
    Public ReadOnly Property ModCount() As Int16
        Get
            Return CShort(lModName.Length - 1)
        End Get
    End Property
    Public ReadOnly Property ModName(ByVal Index As Integer) As String
        Get
            Return lModName(Index)
        End Get
    End Property
    Public ReadOnly Property ModCat(ByVal Index As Integer) As String
        Get
            Return gPluginName
        End Get
    End Property

    '***VARIABLES
    Public ReadOnly Property UserVarName() As String()
        Get
            Return gUserVarName
        End Get
    End Property
    Public ReadOnly Property UserVarData() As String()
        Get
            Return gUserVarData
        End Get
    End Property
    Public Sub SetVariables(ByVal strVarList As String)
        gVariables = ReadVariables(strVarList)
    End Sub
    Public Sub SetVariablesShared(ByVal strVarList As String)
        gVariablesShared = ReadVariables(strVarList)
    End Sub
    ' Rows "name]~[group", joined by "]|[".
    Private Function ReadVariables(ByVal strVarList As String) As Collection
        Dim list As New Collection
        For Each strData As String In Split(strVarList, "]|[", -1, CompareMethod.Text)
            If strData <> "" Then
                Dim strRow() As String = Split(strData, "]~[", -1, CompareMethod.Text)
                list.Add(New clsVariable With {.varName = strRow(0), .varGroup = strRow(1)})
            End If
        Next
        Return list
    End Function

    Public Sub Abort()
        gAbort = True
    End Sub

    '***INIT: every command's icons, keyed by its name
    Public Sub Init()
        lIconsSmall.ImageSize = New Size(16, 16)
        lIconsLarge.ImageSize = New Size(32, 32)
        lCatIconsSmall.ImageSize = New Size(16, 16)
        lCatIconsLarge.ImageSize = New Size(32, 32)
        For i As Integer = 1 To ModCount
            lIconsSmall.Images.Add(lModName(i), My.Resources.is_PDFtools)
            lIconsLarge.Images.Add(lModName(i), My.Resources.il_pdftools)
            lCatIconsSmall.Images.Add(lModName(i), My.Resources.is_PDFtools)
            lCatIconsLarge.Images.Add(lModName(i), My.Resources.is_PDFtools)
        Next
    End Sub

    Public Sub SetupInit()
        gVariables = New Collection
        gVariablesShared = New Collection
        ReDim gUserVarName(0)
        ReDim gUserVarData(0)
    End Sub

    '***SETUP: the command's dialog on the stored data; SetupData returns what it saved
    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            Return lSetupCanceled
        End Get
    End Property
    Public ReadOnly Property SetupData() As String
        Get
            Return String.Join("]|[", gData)
        End Get
    End Property

    Public Sub PropertiesTrial(ByVal PluginName As String, ByVal CommandData As String)
        Dim frmSetup As Form = Nothing

        gData = Split(CommandData, "]|[")
        ReDim Preserve gData(MAXDATA)
        lSetupCanceled = False
        Select Case PluginName.ToUpper
            Case "PDFADDBOOKMARKS" : frmSetup = New frmCommandPDFAddBookmarks
            Case "PDFADDWATERMARKTEXT" : frmSetup = New frmCommandPDFAddWatermarkText
            Case "PDFCOMPAREFILES" : frmSetup = New frmCommandPDFCompareFiles
            Case "PDFCOMPRESS" : frmSetup = New frmCommandPDFCompress
            Case "PDFCREATEPDFFROMTEXT" : frmSetup = New frmCommandPDFCreatePdfFromText
            Case "PDFDRAW1DBARCODE" : frmSetup = New frmCommandPDFDraw1Dbarcode
            Case "PDFDRAW2DBARCODE" : frmSetup = New frmCommandPDFDraw2Dbarcode
            Case "PDFEXTRACTPAGES" : frmSetup = New frmCommandPDFExtractPages
            Case "PDFEXTRACTTEXT" : frmSetup = New frmCommandPDFExtractText
            Case "PDFFILLACROFORM" : frmSetup = New frmCommandPDFFillAcroForm
            Case "PDFSPLITPAGES" : frmSetup = New frmCommandPDFSplitPages
            Case "PDFGETNUMPAGES" : frmSetup = New frmCommandPDFGetNumPages
            Case "PDFMERGEFILES" : frmSetup = New frmCommandPDFMergeFiles
            Case "PDFREMOVEPAGES" : frmSetup = New frmCommandPDFRemovePages
            Case Else : Exit Sub
        End Select
        Try
            ' Any result other than OK, closing the window included, counts as canceled.
            If frmSetup.ShowDialog <> DialogResult.OK Then lSetupCanceled = True
        Finally
            frmSetup.Dispose()
        End Try
    End Sub

    '***EXECUTE: Data holds the stored slots from index 1
    Public Sub ExecuteTrial(ByVal PluginName As String, ByVal Data() As String, ByVal DataOrg() As String)
        ReDim gUserVarName(0)
        ReDim gUserVarData(0)
        gCommandName = PluginName
        gError = False
        gErrorMessage = ""
        gErrorCounter = 0
        gErrorList = New Collection
        Try
            Select Case PluginName.ToUpper
                Case "PDFADDBOOKMARKS" : RunPDFAddBookmarks(Data, DataOrg)
                Case "PDFADDWATERMARKTEXT" : RunPDFAddWatermarkText(Data, DataOrg)
                Case "PDFCOMPAREFILES" : RunPDFCompareFiles(Data, DataOrg)
                Case "PDFCOMPRESS" : RunPDFCompress(Data, DataOrg)
                Case "PDFCREATEPDFFROMTEXT" : RunPDFCreatePdfFromText(Data, DataOrg)
                Case "PDFDRAW1DBARCODE" : RunPDFDraw1Dbarcode(Data, DataOrg)
                Case "PDFDRAW2DBARCODE" : RunPDFDraw2Dbarcode(Data, DataOrg)
                Case "PDFEXTRACTPAGES" : RunPDFExtractPages(Data, DataOrg)
                Case "PDFEXTRACTTEXT" : RunPDFExtractText(Data, DataOrg)
                Case "PDFFILLACROFORM" : RunPDFFillAcroForm(Data, DataOrg)
                Case "PDFSPLITPAGES" : RunPDFSplitPages(Data, DataOrg)
                Case "PDFGETNUMPAGES" : RunPDFGetNumPages(Data, DataOrg)
                Case "PDFMERGEFILES" : RunPDFMergeFiles(Data, DataOrg)
                Case "PDFREMOVEPAGES" : RunPDFRemovePages(Data, DataOrg)
                Case Else : LogMessage(">>> ERROR: " & PluginName & " is unknown!", LogMessageEnum.eError, gAutoLog)
            End Select
        Catch ex As Exception
            LogMessage(">>> ERROR in Execute: " & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    Public Sub New()
        gInfo = New ProductInfo
        gInfo.ApplicationID = "PDFtools"
        modBranoNix.PluginInit()
        gPluginName = "PDFtools"
        lAuthor = "Example Software Company"
        lInfo = "PDF Tools Plugin Pack:native"
        lModName = {Nothing, "PDFAddBookmarks", "PDFAddWatermarkText", "PDFCompareFiles", "PDFCompress", "PDFCreatePdfFromText",
            "PDFDraw1Dbarcode", "PDFDraw2Dbarcode", "PDFExtractPages", "PDFExtractText", "PDFFillAcroForm", "PDFSplitPages",
            "PDFGetNumPages", "PDFMergeFiles", "PDFRemovePages"}
    End Sub

End Class
