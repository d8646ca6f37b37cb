''' <summary>
''' What this part's code uses and no file of it holds: the host's delimiters, the values the table
''' export compares its settings with, the XML export's numbered texts and query placeholders, and
''' two small helpers of the setup forms.
''' </summary>
Partial Module modCommon

    ' The hosts join records with "]|[" and a name with its value with "]~[" (ACR list, variables,
    ' setup data).
    Friend Const ListSep As String = "]|["
    Friend Const StrFld As String = "]~["

    ' Options of the table export: a box of its dialog saved as "1" (append, native mode, disable
    ' logging, the table script, its table drop, the index script, its index drop); modes the dialog
    ' has no box for; the index kind the server reports.
    Friend Const langAppend As String = "1"
    Friend Const langNative As String = "1"
    Friend Const langBCPhalt As String = "1"
    Friend Const langIndexRename As String = "1"
    Friend Const langCluster As String = "1"
    Friend Const langClusterAndIndex As String = "1"
    Friend Const langOptimized As String = "OPTIMIZED"
    Friend Const langReview As String = "REVIEW"
    Friend Const langClusterAlways As String = "CLUSTER ALWAYS"
    Friend Const langClustered As String = "CLUSTERED"

    ' The XML export's numbered texts (hidden text, see stubs/StringTable).
    Friend gLangRes As New LanguageStrings

    ''' <summary>
    ''' A record's query may name fields of the records it stands in, as the text lines do: each
    ''' "id!field" between the line markers becomes that field's current value.
    ''' </summary>
    Friend Function QueryInterpreter(ByVal QueryString As String) As String
        Dim strStart As String = gLangRes.Strings(1802)
        Dim strEnd As String = gLangRes.Strings(1808)
        Dim posStart As Integer = QueryString.IndexOf(strStart)
        Do While posStart >= 0
            Dim posEnd As Integer = QueryString.IndexOf(strEnd, posStart + strStart.Length)
            If posEnd < 0 Then Exit Do
            Dim IDinf() As String = QueryString.Substring(posStart + strStart.Length, posEnd - posStart - strStart.Length).Split(CChar("!"))
            Dim strValue As String = xmlExternal.ReadIndex(CInt(IDinf(0))).Item(IDinf(1)).ToString().Trim()
            QueryString = QueryString.Substring(0, posStart) & strValue & QueryString.Substring(posEnd + strEnd.Length)
            posStart = QueryString.IndexOf(strStart, posStart + strValue.Length)
        Loop
        Return QueryString
    End Function

    Friend Sub SetComboBoxText(ByVal cmbBox As Control, ByVal strText As String)
        cmbBox.Text = strText
    End Sub

    ' The text a password or user box holds, as the connection takes it.
    Friend Function decrypt(ByVal txtBox As Control) As String
        Return txtBox.Text
    End Function

End Module
