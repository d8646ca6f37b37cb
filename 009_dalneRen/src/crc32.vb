' Computes the standard reflected CRC-32 (polynomial EDB88320) of a stream. The constructor builds
' the byte lookup table, and GetCrc32 folds each byte, from the stream's current position to its
' end, through that table.
Option Compare Binary

Imports System.IO

Public Class CRC32
    Private crc32Table() As Integer
    Const BUFFER_SIZE As Integer = &H400

    ''' <summary>
    ''' Starts from all ones and returns the inverted result. The masked divide emulates an unsigned
    ''' shift right by 8. For example, FFFFFFFF becomes -256, then -1, then 00FFFFFF.
    ''' </summary>
    Public Function GetCrc32(ByRef stream As Stream) As Integer
        Dim crc32Result As Integer = &HFFFFFFFF

        Dim buffer(BUFFER_SIZE) As Byte
        Dim readSize As Integer = BUFFER_SIZE

        Dim count As Integer = stream.Read(buffer, 0, readSize)
        Dim i As Integer
        Dim iLookup As Integer
        While (count > 0)
            For i = 0 To count - 1
                iLookup = (crc32Result And &HFF) Xor buffer(i)
                crc32Result = ((crc32Result And &HFFFFFF00) \ &H100) And &HFFFFFF
                ' nasty shr 8 with vb :/
                crc32Result = crc32Result Xor crc32Table(iLookup)
            Next i
            count = stream.Read(buffer, 0, readSize)
        End While
        Return Not (crc32Result)
    End Function

    Public Sub New()
        Dim i As Int32, j As Int32
        Dim crcValue As Int32
        Dim dwPolynomial As Int32 = &HEDB88320
        ReDim crc32Table(256)
        For i = 0 To 255
            crcValue = i
            For j = 8 To 1 Step -1
                If (crcValue And 1) <> 0 Then
                    ' Clearing bit 0 makes the divide exact, and the mask clears the sign bit,
                    ' giving a logical shift right by one.
                    crcValue = ((crcValue And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                    crcValue = crcValue Xor dwPolynomial
                Else
                    crcValue = ((crcValue And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                End If
            Next
            crc32Table(i) = crcValue
        Next
    End Sub
End Class
