''' <summary>
''' Sorts SFTP file entries with directories first and compares names with String.CompareTo within
''' each group, so a directory named zeta comes before a file named alpha.
''' </summary>
Class FileInfoComparer
    Implements IComparer
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Try
            Dim xInfo As SBSFTPCommon.TElSftpFileInfo = CType(x, SBSFTPCommon.TElSftpFileInfo)
            Dim yInfo As SBSFTPCommon.TElSftpFileInfo = CType(y, SBSFTPCommon.TElSftpFileInfo)

            If (xInfo.Attributes.Directory = yInfo.Attributes.Directory) Then
                Return xInfo.Name.CompareTo(yInfo.Name)
            Else
                ' return the directory as coming first
                If (xInfo.Attributes.Directory) Then Return -1
                Return 1
            End If
        Catch exc As Exception

            ' Any failure, such as a Nothing argument or one of another type, makes the pair
            ' compare as equal.
            Return 0
        End Try

    End Function
End Class
