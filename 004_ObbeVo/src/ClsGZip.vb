Imports System.IO
Imports System.IO.Compression
Imports Microsoft.VisualBasic

Public Class ClsGZip

    Sub New()

    End Sub

    'http://www.codeproject.com/Tips/306925/Easy-File-Compression-Decompression-Utility
    Public Shared Sub Compress(ByVal UncompressedPath As String, ByVal CompressedPath As String)

        Using UncompressedFile As FileStream = File.OpenRead(UncompressedPath)
            Using CompressedFile As FileStream = File.Create(CompressedPath)
                ' The nested Using blocks dispose the GZipStream first, which writes the gzip
                ' trailer into CompressedFile before that file is closed; File.Create replaces any
                ' existing output file.
                Using Stream As New GZipStream(CompressedFile, CompressionMode.Compress)

                    ' The VB upper bound is inclusive, so this buffer holds 4097 bytes and each
                    ' Read asks for that many.
                    Dim Buffer(4096) As Byte
                    Dim Readed As Integer
                    Readed = UncompressedFile.Read(Buffer, 0, Buffer.Length)

                    ' Read returns 0 only at end of file, and a shorter read writes just the
                    ' Readed bytes it got.
                    While Readed <> 0
                        Stream.Write(Buffer, 0, Readed)
                        Readed = UncompressedFile.Read(Buffer, 0, Buffer.Length)
                    End While

                End Using
            End Using
        End Using

    End Sub

End Class
