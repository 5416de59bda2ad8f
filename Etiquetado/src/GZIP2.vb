''' <summary>
''' GZip compression of a byte array and back; DecompressByte(CompressByte(b)) gives b again.
''' Both take Nothing, which ASCIIE_Bytes gives for an empty text, as no bytes.
''' </summary>
Public Class GZIP2
    Public Function CompressByte(ByVal Datos() As Byte) As Byte()
        Using ms As New System.IO.MemoryStream
            Using gz As New System.IO.Compression.GZipStream(ms, System.IO.Compression.CompressionMode.Compress)
                If Datos IsNot Nothing Then gz.Write(Datos, 0, Datos.Length)
            End Using
            Return ms.ToArray()
        End Using
    End Function

    Public Function DecompressByte(ByVal Datos() As Byte) As Byte()
        Using gz As New System.IO.Compression.GZipStream(New System.IO.MemoryStream(If(Datos, New Byte() {})), System.IO.Compression.CompressionMode.Decompress), ms As New System.IO.MemoryStream
            gz.CopyTo(ms)
            Return ms.ToArray()
        End Using
    End Function
End Class
