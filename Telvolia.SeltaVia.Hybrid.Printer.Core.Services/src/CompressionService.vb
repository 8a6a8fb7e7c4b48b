' Packs a byte array into a single-entry zip archive held in memory, and unpacks one again,
' without touching the disk. Compress writes one named entry at a clamped level and records its
' size and CRC-32. DeCompress reads every entry, checks each entry's CRC when one is stored, and
' returns the bytes of the last entry it read. Library failures become plain exceptions with a
' short message.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Checksums

Public Class CompressionService

    'using ICSharpCode.SharpZipLib.Zip library: downloaded http://www.icsharpcode.net/OpenSource/SharpZipLib/ solution and use binary from /bin/2.0 folder 

    'small difference with the old: filename must be exact, first char = "\" is mandatory in old, not allowed in new version


    ''Provide a decompress of files
    Public Shared Function DeCompress(compressed As Byte()) As Byte()
        ' A null input returns Nothing instead of raising an exception. An archive with no entries
        ' also returns Nothing, because bytesDecompressed is only assigned inside the entry loop.
        If compressed Is Nothing Then
            Return Nothing
        End If
        Dim bytesDecompressed As Byte() = Nothing
        Dim zipEntry As ZipEntry

        Try
            Using msComp As New MemoryStream(compressed)
                Dim unZip As New ZipInputStream(msComp)
                ' New Byte(4096) creates 4097 elements, because VB takes the upper bound. The
                ' exact size does not matter, since reading repeats until zero bytes come back.
                Dim buffer As Byte() = New Byte(4096) {}

                Do
                    zipEntry = unZip.GetNextEntry()

                    If zipEntry Is Nothing Then
                        Exit Do
                    End If

                    Dim numBytes As Integer
                    ' Each entry gets a fresh stream, so bytesDecompressed is overwritten for
                    ' every entry and only the last entry's contents reach the Return.
                    Using msDecom As New MemoryStream()
                        Do
                            numBytes = unZip.Read(buffer, 0, buffer.Length)
                            msDecom.Write(buffer, 0, numBytes)
                        Loop While numBytes > 0

                        bytesDecompressed = msDecom.ToArray()

                        If zipEntry.HasCrc Then
                            Dim crc As New [Crc32]()
                            crc.Reset()
                            crc.Update(bytesDecompressed)

                            ' A mismatch raises ApplicationException, which the first Catch
                            ' rethrows unchanged, so a caller can tell a CRC failure apart from
                            ' the wrapped generic errors.
                            If zipEntry.Crc <> crc.Value Then
                                Throw New ApplicationException("file decompression crc failed")
                            End If
                        End If
                    End Using
                Loop

                unZip.Close()
                unZip.Dispose()
            End Using

        Catch aex As ApplicationException
            Throw

            'catch the rest of the errors
        Catch ex As Exception
            Throw New Exception(String.Format("file decompression failed => {0}", ex.Message))
        End Try


        Return bytesDecompressed
    End Function


    ''Provide a compress of files
    Public Shared Function Compress(bytes As Byte(), filename As String, level As Integer) As Byte()
        ' Levels are clamped to the 0 (store) to 9 (best) range: 12 becomes 9 and -3 becomes 0.
        If level > 9 Then
            level = 9
        End If
        If level < 0 Then
            level = 0
        End If

        Try
            Using ms As New MemoryStream()
                Dim zipStream As New ZipOutputStream(ms)
                zipStream.SetLevel(level)
                Dim zipEntry As ZipEntry

                Dim buffer As Byte() = New Byte(4096) {}
                Dim numBytes As Integer
                Dim crcComputed As New Crc32()

                zipEntry = New ZipEntry(filename)
                zipEntry.DateTime = DateTime.Now
                zipStream.PutNextEntry(zipEntry)

                Using strmSource As New MemoryStream(bytes)
                    Do
                        numBytes = strmSource.Read(buffer, 0, buffer.Length)
                        zipStream.Write(buffer, 0, numBytes)
                    Loop While numBytes > 0
                    zipEntry.Size = bytes.Length
                    crcComputed.Reset()
                    crcComputed.Update(bytes)
                    zipEntry.Crc = crcComputed.Value
                End Using

                ' Finish writes the zip central directory. MemoryStream.ToArray still works after
                ' the stream is closed.
                zipStream.Finish()
                zipStream.Close()

                Return ms.ToArray()
            End Using

        Catch
            ' The original exception and its message are dropped, so only this fixed text reaches
            ' the caller.
            Throw New Exception("file compression failed")
        End Try
    End Function
End Class
