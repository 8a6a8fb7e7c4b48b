' Stand-in for Syncfusion.Pdf (Syncfusion.Pdf.Base): PdfDocumentBase, PdfDocument and their small types, handing the work on to PDFsharp.
Imports PdfSharp.Pdf.IO

Namespace Syncfusion.Pdf

    Public MustInherit Class PdfDocumentBase
        Implements IDisposable

        Friend Inner As PdfSharp.Pdf.PdfDocument
        Private ReadOnly _fileStructure As New PdfFileStructure

        Public Property Compression As PdfCompressionLevel

        Public ReadOnly Property FileStructure As PdfFileStructure
            Get
                Return _fileStructure
            End Get
        End Property

        Friend MustOverride ReadOnly Property FormOrNothing As PdfForm

        ''' <summary>Appends every page of the given files to dest.</summary>
        Public Shared Function Merge(dest As PdfDocumentBase, ParamArray sourcePaths() As String) As PdfDocumentBase
            For Each sourcePath In sourcePaths
                Using source = Open(File.ReadAllBytes(sourcePath), PdfDocumentOpenMode.Import)
                    For Each page In source.Pages
                        dest.Inner.AddPage(page)
                    Next
                End Using
            Next
            Return dest
        End Function

        Public Sub Save(path As String)
            Using stream As New FileStream(path, FileMode.Create, FileAccess.Write)
                Save(stream)
            End Using
        End Sub

        Public Sub Save(stream As Stream)
            If Compression = PdfCompressionLevel.Best Then
                Inner.Options.CompressContentStreams = True
                Inner.Options.FlateEncodeMode = PdfSharp.Pdf.PdfFlateEncodeMode.BestCompression
            End If
            If FormOrNothing IsNot Nothing AndAlso FormOrNothing.Flatten AndAlso HasAcroForm Then
                Inner.Flatten()
            End If
            Dim bytes = ToBytes()
            stream.Write(bytes, 0, bytes.Length)
        End Sub

        Friend ReadOnly Property HasAcroForm As Boolean
            Get
                Return Inner.Internals.Catalog.Elements.ContainsKey("/AcroForm")
            End Get
        End Property

        ''' <summary>The document as it stands now, as PDF bytes. PDFsharp saves a document once only, so the
        ''' document carries on as a fresh copy of what was saved.</summary>
        Friend Function ToBytes() As Byte()
            Using stream As New MemoryStream()
                Inner.Save(stream, False)
                Inner.Dispose()
                Inner = Open(stream.ToArray(), PdfDocumentOpenMode.Modify)
                Return stream.ToArray()
            End Using
        End Function

        Public Sub Close()
            If Inner IsNot Nothing Then
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>Opens PDF bytes with PDFsharp; a document that asks for a password fails with PdfDocumentException.</summary>
        Friend Shared Function Open(bytes As Byte(), mode As PdfDocumentOpenMode) As PdfSharp.Pdf.PdfDocument
            Dim askedForPassword = False
            Dim doc As PdfSharp.Pdf.PdfDocument = Nothing
            Try
                doc = PdfReader.Open(New MemoryStream(bytes), mode, Sub(args As PdfPasswordProviderArgs)
                                                                       askedForPassword = True
                                                                       args.Abort = True
                                                                   End Sub)
            Catch ex As Exception When askedForPassword
            End Try
            If askedForPassword Then Throw New PdfDocumentException("Can't open an encrypted document. The password is invalid.")
            Return doc
        End Function

    End Class

    Public Class PdfDocument
        Inherits PdfDocumentBase

        Private ReadOnly _form As New PdfForm

        Public Sub New()
            Inner = New PdfSharp.Pdf.PdfDocument()
        End Sub

        Public ReadOnly Property Form As PdfForm
            Get
                Return _form
            End Get
        End Property

        Friend Overrides ReadOnly Property FormOrNothing As PdfForm
            Get
                Return _form
            End Get
        End Property

        ''' <summary>Appends page pageIndex (0-based) of ldDoc, as ldDoc stands now.</summary>
        Public Function ImportPage(ldDoc As Parsing.PdfLoadedDocument, pageIndex As Integer) As PdfPageBase
            Using source = Open(ldDoc.ToBytes(), PdfDocumentOpenMode.Import)
                Inner.AddPage(source.Pages(pageIndex))
            End Using
            Return New PdfPageBase(Me, Inner.PageCount - 1)
        End Function

    End Class

    Public Class PdfPageBase

        Private ReadOnly _owner As PdfDocumentBase
        Private ReadOnly _index As Integer

        Friend Sub New(owner As PdfDocumentBase, index As Integer)
            _owner = owner
            _index = index
        End Sub

        Public ReadOnly Property Graphics As Global.Syncfusion.Pdf.Graphics.PdfGraphics
            Get
                Return New Global.Syncfusion.Pdf.Graphics.PdfGraphics(_owner, _index)
            End Get
        End Property

        Public Property Rotation As PdfPageRotateAngle
            Get
                Return CType((((_owner.Inner.Pages(_index).Rotate \ 90) Mod 4) + 4) Mod 4, PdfPageRotateAngle)
            End Get
            Set(value As PdfPageRotateAngle)
                _owner.Inner.Pages(_index).Rotate = CInt(value) * 90
            End Set
        End Property

        ''' <summary>The page's text through PdfPig, line by line in content order, whatever layout says.</summary>
        Public Function ExtractText(layout As Boolean) As String
            Using doc = UglyToad.PdfPig.PdfDocument.Open(_owner.ToBytes())
                Return UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor.ContentOrderTextExtractor.GetText(doc.GetPage(_index + 1))
            End Using
        End Function

    End Class

    Public Class PdfForm
        ''' <summary>Fields are flattened when the document is saved.</summary>
        Public Property Flatten As Boolean
    End Class

    Public Class PdfFileStructure
        ''' <summary>PDFsharp always writes the whole file; the flag is kept only.</summary>
        Public Property IncrementalUpdate As Boolean = True
    End Class

    Public Class PdfCompressionOptions
        Public Property OptimizeFont As Boolean
    End Class

    ''' <summary>
    ''' Only None and Best exist here, and Save changes the output only for Best. Syncfusion's enum
    ''' also has the levels in between, such as Normal.
    ''' </summary>
    Public Enum PdfCompressionLevel
        None = 0
        Best = 9
    End Enum

    Public Enum PdfPageRotateAngle
        RotateAngle0 = 0
        RotateAngle90 = 1
        RotateAngle180 = 2
        RotateAngle270 = 3
    End Enum

    Public Class PdfDocumentException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>
    ''' This class is empty and holds no lines, so the TextLines that ExtractText hands back carries
    ''' nothing. Syncfusion's TextLines collects the extracted text line by line.
    ''' </summary>
    Public Class TextLines
    End Class

End Namespace
