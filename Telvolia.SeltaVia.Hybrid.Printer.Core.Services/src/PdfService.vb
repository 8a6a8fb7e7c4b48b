Imports System.IO
Imports System.Text.RegularExpressions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports log4net
Imports Syncfusion.Licensing
Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Parsing
Imports Syncfusion.Windows.PdfViewer

Public Class PdfService

    ''' <summary>
    ''' License key registered with the Syncfusion license provider at the start of most methods,
    ''' before any PDF object is created.
    ''' </summary>
    Private Const SFKEY As String = "<SYNCFUSION_LICENSE_KEY>"

    ''' <summary>
    ''' Shared logger. Most methods log exceptions here and return Nothing, 0 or False instead of
    ''' throwing.
    ''' </summary>
    Private Shared _logger As ILog = LogManager.GetLogger(GetType(PdfService))


    ''' <summary>
    ''' Scans the pages in order and returns the first "[Signature:...]" marker found, with its
    ''' 1-based page number. It returns Nothing when no page has a marker or when loading or
    ''' extraction fails.
    ''' </summary>
    Public Shared Function GetSignerPosition(ByVal pdf As String, ByVal tag As String) As SignatureSigner
        Dim viewer As PdfDocumentView = Nothing
        Try
            Dim sig As SignatureSigner = Nothing
            SyncfusionLicenseProvider.RegisterLicense(SFKEY)

            viewer = New PdfDocumentView

            viewer.Load(pdf)

            Dim l As TextLines
            Dim pageText As String

            ' The viewer's pages are counted from 1 here, so i is stored directly as the signer's
            ' page.
            For i As Integer = 1 To viewer.PageCount

                l = New TextLines
                pageText = viewer.ExtractText(i, l)

                ' The leading (?:[^>]|^) requires the marker to be at the start of the text or
                ' preceded by any character other than '>'. For example, "Sign [Signature:Buyer]"
                ' matches, while ">[Signature:Buyer]" at that position does not. Group 1 is the
                ' whole bracketed marker and group 2 the text after the colon.
                Dim reg As New Regex("(?:[^>]|^)(\[Signature:([^\]]+)\])")
                Dim m As Match = reg.Match(pageText)
                If m.Success Then
                    sig = New SignatureSigner
                    sig.Page = i
                    ' On a match, group 2 becomes the signer, e.g. "Buyer", and group 1 the tag,
                    ' e.g. "[Signature:Buyer]". The loop stops at the first matching page, so
                    ' later markers are ignored.
                    If m.Groups.Count = 3 Then
                        sig.Signer = m.Groups(2).Value
                        sig.Tag = m.Groups(1).Value
                        Exit For
                    End If

                    sig.Signer = "<unbekannt>"
                    Exit For
                End If

            Next
            ' The viewer is unloaded on success and then cleared so the Finally block does not
            ' unload it a second time. On an exception, Finally does the unloading instead.
            viewer.Unload(True)
            viewer = Nothing
            Return sig
        Catch ex As Exception
            _logger.Error("Exception", ex)
        Finally
            If viewer IsNot Nothing Then
                viewer.Unload(True)
            End If
        End Try
        ' Reached only after an exception has been logged.
        Return Nothing
    End Function

    Public Shared Event MergeProgress(ByVal pages As Integer, ByVal page As Integer, ByRef cancel As Boolean)

    ''' <summary>
    ''' Writes a copy with best compression and flattened form fields to the temp folder and returns
    ''' its path, leaving the source file untouched. It returns Nothing on failure.
    ''' </summary>
    Public Shared Function OptimizePdf(ByVal file As String) As String
        Dim info As New FileInfo(file)
        Dim tempFile = Path.Combine(Path.GetTempPath, info.Name)
        ' If the source already lies in the temp folder under the same name, a random name with
        ' the same extension is used instead, so that saving does not overwrite the document being
        ' read.
        If String.Equals(Path.GetFullPath(tempFile), info.FullName, StringComparison.OrdinalIgnoreCase) Then
            tempFile = Path.Combine(Path.GetTempPath, Path.GetRandomFileName() & info.Extension)
        End If
        ' A leftover file with the target name from an earlier call is removed before the new copy
        ' is written.
        If IO.File.Exists(tempFile) Then
            IO.File.Delete(tempFile)
        End If

        Try
            SyncfusionLicenseProvider.RegisterLicense(SFKEY)
            Using doc As PdfLoadedDocument = New PdfLoadedDocument(file)
                ' With incremental update off, Save writes the full file structure instead of
                ' appending changes to the original bytes.
                doc.FileStructure.IncrementalUpdate = False
                'Set the compression level for image quality.
                Dim compressionOptions As PdfCompressionOptions = New PdfCompressionOptions()
                ' Fonts are left as they are; only the compression level is applied.
                compressionOptions.OptimizeFont = False
                doc.Compression = PdfCompressionLevel.Best
                doc.CompressionOptions = compressionOptions
                'Flattens all fields.
                If doc.Form IsNot Nothing Then
                    ' Flattening turns field values into fixed page content, so they print and can
                    ' no longer be edited.
                    doc.Form.Flatten = True
                End If

                doc.Save(tempFile)
                doc.Close()
                Return tempFile
            End Using
        Catch ex As Exception
            _logger.Error("Exception while optimizing pdf", ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Merges original followed by append_pdf into a new in-memory document and returns its bytes,
    ''' or Nothing on a merge error. A null argument throws before the Try, so that exception
    ''' reaches the caller.
    ''' </summary>
    Public Shared Function Merge(ByVal original As String, ByVal append_pdf As String) As Byte()
        If (original Is Nothing OrElse append_pdf Is Nothing) Then
            Throw New NullReferenceException("one file is empty")
        End If

        ' The order in this list is the page order in the result.
        Dim files = New List(Of String) From {original, append_pdf}

        Try
            'Register the license.
            SyncfusionLicenseProvider.RegisterLicense(SFKEY)

            'This will be used to save the merged PDF.
            Using stream As MemoryStream = New MemoryStream()
                'A new document is created.
                Using document As PdfDocument = New PdfDocument()
                    PdfDocumentBase.Merge(document, files.ToArray())
                    'Saving the document to the MemoryStream.
                    document.Save(stream)

                    'Closing the document.
                    document.Close()
                    Return stream.ToArray()
                End Using
            End Using
        Catch ex As Exception
            _logger.Error("Exception", ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Inserts a blank page at index page and replaces the file on disk via a temp file. Because
    ''' the original is deleted only after Save succeeds, a failed load or save leaves it unchanged.
    ''' </summary>
    Public Shared Sub AddEmptyPage(ByVal pdf As String, ByVal page As Integer)
        Dim dest = Path.Combine(Path.GetTempPath, "empty.pdf")
        Try
            If (File.Exists(dest)) Then
                File.Delete(dest)
            End If

            SyncfusionLicenseProvider.RegisterLicense(SFKEY)

            Using document As PdfLoadedDocument = New PdfLoadedDocument(pdf)
                'Insert new PDF page.
                document.Pages.Insert(page)
                'Save and close the PDF document.
                document.Save(dest)
                document.Close()
            End Using
            ' The replacement runs only after Save succeeded: the original is deleted, then the
            ' temp file is moved into its place.
            File.Delete(pdf)
            File.Move(dest, pdf)
        Catch ex As Exception
            _logger.Error("Exception", ex)
        Finally
            ' After a successful Move the temp file no longer exists. File.Delete does not throw
            ' for a missing file, so this cleanup is harmless either way.
            File.Delete(dest)
        End Try
    End Sub

    ''' <summary>
    ''' Stamps the time of sending and the provider's job id onto every page, as proof of
    ''' delivery for the copy printer and the archive copy. The stamped document replaces pdf.
    ''' </summary>
    Public Shared Sub StampFile(ByRef pdf As Byte(), ByVal jobId As String)
        SyncfusionLicenseProvider.RegisterLicense(SFKEY)
        ' Uses local time in day.month.year hours:minutes format, followed by the given job id.
        Dim text = String.Format("Versendet am {0} Uhr - Auftrags-ID: {1}", DateTime.Now.ToString("dd.MM.yyyy HH:mm"), jobId)
        Using document As PdfLoadedDocument = New PdfLoadedDocument(pdf)
            Dim font As New Graphics.PdfStandardFont(Graphics.PdfFontFamily.Helvetica, 8)
            For i As Integer = 0 To document.Pages.Count - 1
                ' Drawn 20 points from the left and 10 from the top of each page in 8-point black
                ' Helvetica, on top of the existing content.
                document.Pages(i).Graphics.DrawString(text, font, Graphics.PdfBrushes.Black, New System.Drawing.PointF(20, 10))
            Next
            Using stream As New MemoryStream()
                document.Save(stream)
                document.Close()
                ' The caller's array is replaced only after a successful save. Exceptions here are
                ' not caught, so they reach the caller and pdf keeps its old value.
                pdf = stream.ToArray()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Adds 90 degrees to the rotation of one 1-based page, wrapping 270 back to 0, and rewrites
    ''' the file via a temp file. A page number above the page count leaves the file unchanged.
    ''' </summary>
    Public Shared Sub RotatePage(ByVal pdf As String, ByVal page As Integer)
        Dim tmp = Path.Combine(Path.GetTempPath, "empty.pdf")
        If (File.Exists(tmp)) Then
            File.Delete(tmp)
        End If
        Try
            SyncfusionLicenseProvider.RegisterLicense(SFKEY)
            Using document As PdfLoadedDocument = New PdfLoadedDocument(pdf)
                ' Returning here skips the file swap. Finally still runs and deletes the temp
                ' file, which was never written.
                If (page > document.Pages.Count) Then
                    Return
                End If

                Dim pageItem = document.Pages.Item(page - 1)

                ' Each case moves to the next angle, e.g. a page at 180 becomes 270 and one at 270
                ' becomes 0.
                Select Case pageItem.Rotation
                    Case PdfPageRotateAngle.RotateAngle0
                        pageItem.Rotation = PdfPageRotateAngle.RotateAngle90
                    Case PdfPageRotateAngle.RotateAngle90
                        pageItem.Rotation = PdfPageRotateAngle.RotateAngle180
                    Case PdfPageRotateAngle.RotateAngle180
                        pageItem.Rotation = PdfPageRotateAngle.RotateAngle270
                    Case PdfPageRotateAngle.RotateAngle270
                        pageItem.Rotation = PdfPageRotateAngle.RotateAngle0
                End Select

                'Saving the PDF to the disk.
                document.Save(tmp)
                document.Close()
            End Using
            File.Delete(pdf)
            File.Move(tmp, pdf)
        Catch ex As Exception
            _logger.Error("Exception", ex)
        Finally
            File.Delete(tmp)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes one 1-based page and rewrites the file the same way RotatePage does. An out-of-range
    ''' page number returns without changing the file.
    ''' </summary>
    Public Shared Sub RemovePage(ByVal pdf As String, ByVal page As Integer)
        Dim tmp = Path.Combine(Path.GetTempPath, "empty.pdf")
        If (File.Exists(tmp)) Then
            File.Delete(tmp)
        End If
        Try
            Using document As PdfLoadedDocument = New PdfLoadedDocument(pdf)
                If (page > document.Pages.Count) Then
                    Return
                End If

                'Remove the PDF page.
                document.Pages.RemoveAt(page - 1)
                'Save the document
                document.Save(tmp)
                document.Close()
            End Using
            File.Delete(pdf)
            File.Move(tmp, pdf)
        Catch ex As Exception
            _logger.Error("Exception", ex)
        Finally
            File.Delete(tmp)
        End Try
    End Sub

    ''' <summary>
    ''' Copies only the first page into a new document and returns its bytes. Unlike the other
    ''' methods, it logs at Fatal level and rethrows.
    ''' </summary>
    Public Shared Function GetFirstPage(ByVal pdf As String) As Byte()
        Dim sw As Stopwatch = New Stopwatch()
        sw.Start()

        Try
            'This will be used to save the first page.
            Using insertPage As MemoryStream = New MemoryStream()
                Using document As PdfLoadedDocument = New PdfLoadedDocument(pdf)
                    If (document.Form IsNot Nothing) Then
                        ' Flatten is set on the source form as well as on the new document's form,
                        ' if either has one.
                        document.Form.Flatten = True
                    End If

                    Using newDoc As PdfDocument = New PdfDocument()
                        ' Import the first page of an existing document.
                        newDoc.ImportPage(document, 0)

                        'Set flatten as true for all fields.
                        If (newDoc.Form IsNot Nothing) Then
                            newDoc.Form.Flatten = True
                        End If

                        'Save the document to the MemoryStream.
                        newDoc.Save(insertPage)
                        'Dispose/unload the document.
                        newDoc.Close()
                    End Using

                    document.Close()
                End Using

                Return insertPage.ToArray()
            End Using
        Catch ex As Exception
            _logger.Fatal("Exception", ex)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns the page count of the file at this path. Both a blank path and any load failure give
    ''' 0, so callers cannot tell an unreadable file from an empty one.
    ''' </summary>
    Public Shared Function PageCount(ByVal pdf As String) As Integer
        If (String.IsNullOrWhiteSpace(pdf)) Then
            Return 0
        End If

        Try
            Using document As PdfLoadedDocument = New PdfLoadedDocument(pdf)
                Dim c = document.Pages.Count
                document.Close()
                Return c
            End Using
        Catch ex As Exception
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Same as the path overload, but for a document held in memory. A null array gives 0.
    ''' </summary>
    Public Shared Function PageCount(ByVal pdf As Byte()) As Integer
        If (pdf Is Nothing) Then
            Return 0
        End If

        Try
            Using document As PdfLoadedDocument = New PdfLoadedDocument(pdf)
                Dim c = document.Pages.Count
                document.Close()
                Return c
            End Using
        Catch ex As Exception
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' True only when the file loads and has at least one page; any exception or a blank path gives
    ''' False.
    ''' </summary>
    Public Shared Function IsPdf(ByVal pdf As String) As Boolean
        If (String.IsNullOrWhiteSpace(pdf)) Then
            Return False
        End If

        Try
            Using document As PdfLoadedDocument = New PdfLoadedDocument(pdf)
                Dim d = document.Pages.Count > 0
                document.Close()
                Return d
            End Using
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' An instance method, unlike the shared ones, so it needs a PdfService object. Any
    ''' PdfDocumentException during loading counts as password protection, while other exceptions
    ''' give False.
    ''' </summary>
    Public Function PdfFileIsPasswordProtected(ByVal pdf As String) As Boolean
        Try
            Using document As PdfLoadedDocument = New PdfLoadedDocument(pdf)
                document.Close()
            End Using
            Return False
        Catch ex As PdfDocumentException
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
End Class
