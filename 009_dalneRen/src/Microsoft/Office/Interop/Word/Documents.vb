' Declares the part of Word's Documents collection that the program calls through COM: getting an
' open document by index, creating a new document and opening a file, each returning a Document.
' The interface holds no code. At run time it is bound to Word's own Documents object through its
' GUID, and each call is routed by its DispId. Every parameter is a VARIANT passed by reference,
' which matches the COM signature, and all parameters except the file name of Open can be left
' out.
Imports dalneRen
Namespace Global.Microsoft.Office.Interop.Word

    ''' <summary>
    ''' ComImport together with TypeIdentifier makes this interface a local equivalent of Word's
    ''' interface. The GUID must equal Word's Documents interface ID, or casting the object Word
    ''' returns to this type will fail. Inheriting IEnumerable lets For Each walk the open documents
    ''' through the COM enumerator.
    ''' </summary>
    <System.Runtime.InteropServices.ComImport(), _
     System.Runtime.InteropServices.Guid("0002096C-0000-0000-C000-000000000046"), _
     System.Runtime.InteropServices.TypeIdentifier()> _
    Public Interface Documents
        Inherits System.Collections.IEnumerable

        ''' <summary>
        ''' DispId 0 makes Item the default member, so docs(1) or docs("name") both reach it. Index
        ''' is marshalled as a VARIANT (UnmanagedType.Struct on an Object), so it can carry either
        ''' an integer position or a document name.
        ''' </summary>
        <System.Runtime.InteropServices.DispId(0)> _
        Default ReadOnly Property Item(<System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef Index As Object) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> Microsoft.Office.Interop.Word.Document

        ''' <summary>
        ''' Creates a document and returns it. Template, NewTemplate, DocumentType and Visible are
        ''' optional, and any argument left out reaches Word as not supplied, so Word applies its
        ''' own default. DispId 14 must stay as it is, because it ties this member to Word's
        ''' implementation.
        ''' </summary>
        <System.Runtime.InteropServices.DispId(14)> _
        Function Add(<System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef Template As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef NewTemplate As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef DocumentType As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef Visible As Object) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> Microsoft.Office.Interop.Word.Document

        ''' <summary>
        ''' Opens a file into the collection and returns the new Document. FileName is the only
        ''' required argument, and the fifteen after it are optional and positional. A caller who
        ''' sets only Visible can name it (Visible:=True) or leave the earlier positions empty.
        ''' [ReadOnly] is bracketed only because ReadOnly is a Visual Basic keyword, and callers
        ''' name it as ReadOnly:=.
        ''' </summary>
        <System.Runtime.InteropServices.DispId(19)> _
        Function Open(<System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef FileName As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef ConfirmConversions As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef [ReadOnly] As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef AddToRecentFiles As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef PasswordDocument As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef PasswordTemplate As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef Revert As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef WritePasswordDocument As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef WritePasswordTemplate As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef Format As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef Encoding As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef Visible As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef OpenAndRepair As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef DocumentDirection As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef NoEncodingDialog As Object, _
            <System.Runtime.InteropServices.In(), _
            System.Runtime.InteropServices.Optional(), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef XMLTransform As Object) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> Microsoft.Office.Interop.Word.Document

    End Interface

End Namespace
