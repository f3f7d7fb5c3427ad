Imports System.IO.Compression
Imports System.Text
Partial Public Class Tr


    ''' <summary>
    ''' Compresses the string through Zip, which encodes it as UTF-8 and then GZips it, and returns
    ''' the bytes as Base64 text; to reverse it, Base64-decode the text and pass the bytes to Unzip.
    ''' </summary>
    Public Shared Function CompactaBase64(str As String) As String

        Dim bytes As Byte() = Zip(str)
        Dim base64Str As String = Convert.ToBase64String(bytes)

        Return base64Str

    End Function

    Public Shared Function Zip(ByVal bytes() As Byte) As Byte()
        Using msi = New System.IO.MemoryStream(bytes), mso = New System.IO.MemoryStream()
            Using gs = New System.IO.Compression.GZipStream(mso, System.IO.Compression.CompressionMode.Compress)
                ' WriteTo copies the whole input buffer into the GZip stream in a single call.
                msi.WriteTo(gs)
            End Using

            ' ToArray runs only after the inner Using has disposed the GZip stream, because the
            ' stream writes its final block and footer on dispose; reading earlier would return
            ' incomplete data.
            Return mso.ToArray()
        End Using

    End Function

    Public Shared Function Zip(ByVal str As String) As Byte()
        ' The UTF-8 encoding here matches the UTF-8 decoding in Unzip and Unzip2, so a round trip
        ' gives back the same string.
        Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(str)

        Return Zip(bytes)
    End Function

    ''' <summary>
    ''' Decompresses GZip data and decodes it as UTF-8 text; input that is not valid GZip makes the
    ''' stream throw.
    ''' </summary>
    Public Shared Function Unzip(ByVal bytes() As Byte) As String
        Using msi = New System.IO.MemoryStream(bytes), mso = New System.IO.MemoryStream()

            Using gs = New System.IO.Compression.GZipStream(msi, System.IO.Compression.CompressionMode.Decompress)
                gs.CopyTo(mso)
            End Using

            Return System.Text.Encoding.UTF8.GetString(mso.ToArray())
        End Using

    End Function

    Public Shared Function Unzip2(ByVal bytes() As Byte) As String
        Using msi = New System.IO.MemoryStream(bytes), mso = New System.IO.MemoryStream()
            ' The read buffer has the length of the compressed input, so each Read returns at most
            ' that many decompressed bytes, and a return of 0 marks the end of the data.
            Dim serialBuffer(bytes.Length - 1) As Byte
            Dim serialOpen As Integer
            Using gs As New System.IO.Compression.GZipStream(msi, System.IO.Compression.CompressionMode.Decompress)
                Do
                    serialOpen = gs.Read(serialBuffer, 0, bytes.Length)
                    If serialOpen = 0 Then Exit Do
                    mso.Write(serialBuffer, 0, serialOpen)
                Loop
            End Using
            Return System.Text.Encoding.UTF8.GetString(mso.ToArray())
        End Using

    End Function

    Public Shared Function UnzipAsBytes(ByVal bytes() As Byte) As Byte()
        ' Nothing as input returns Nothing instead of reaching the MemoryStream constructor, which
        ' would throw.
        If bytes Is Nothing Then Return Nothing

        Using msi = New System.IO.MemoryStream(bytes), mso = New System.IO.MemoryStream()

            Using gs = New System.IO.Compression.GZipStream(msi, System.IO.Compression.CompressionMode.Decompress)
                gs.CopyTo(mso)
            End Using

            ' Returns the raw decompressed bytes without decoding them, for payloads that are not
            ' UTF-8 text.
            Return mso.ToArray

        End Using

    End Function

End Class
