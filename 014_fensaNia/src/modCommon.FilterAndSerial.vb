Option Explicit On

''' <summary>
''' What this part's code uses from the common module beside modCommon.vb (which 016 also compiles): the
''' PDF file filter, the volume serial of the licence hive, and the decryption of the encrypted
''' resource text.
''' </summary>
Partial Module modCommon

    ' File-dialog filter of the PDF pickers.
    Friend ReadOnly cPDF As String = My.Resources.filter_pdf

    ''' <summary>
    ''' The product's encrypted resource text: nothing here decrypts it, so the text comes back as it is.
    ''' </summary>
    Friend Function DecryptText(ByVal strText As String) As String
        Return strText
    End Function

    Private Declare Auto Function GetVolumeInformation Lib "kernel32" (ByVal lpRootPathName As String,
        ByVal lpVolumeNameBuffer As System.Text.StringBuilder, ByVal nVolumeNameSize As Integer,
        ByRef lpVolumeSerialNumber As UInteger, ByRef lpMaximumComponentLength As UInteger,
        ByRef lpFileSystemFlags As UInteger, ByVal lpFileSystemNameBuffer As System.Text.StringBuilder,
        ByVal nFileSystemNameSize As Integer) As Boolean

    ''' <summary>
    ''' The serial number of the system drive's volume; 0 where the system has none to give.
    ''' </summary>
    Friend Function GetVolumeSerial() As UInteger
        Dim serial As UInteger
        Try
            If Not GetVolumeInformation(IO.Path.GetPathRoot(Environment.SystemDirectory), Nothing, 0, serial, 0, 0, Nothing, 0) Then serial = 0
        Catch ex As Exception
            serial = 0
        End Try
        Return serial
    End Function

End Module
