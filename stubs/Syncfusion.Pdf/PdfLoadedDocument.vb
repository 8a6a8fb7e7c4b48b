' Stand-in for Syncfusion.Pdf.Parsing (Syncfusion.Pdf.Base): PdfLoadedDocument and its pages, handing the work on to PDFsharp.
Imports PdfSharp.Pdf.IO

Namespace Syncfusion.Pdf.Parsing

    Public Class PdfLoadedDocument
        Inherits PdfDocumentBase

        Private ReadOnly _pages As PdfLoadedPageCollection
        Private ReadOnly _form As PdfLoadedForm

        Public Sub New(path As String)
            Me.New(File.ReadAllBytes(path))
        End Sub

        Public Sub New(stream As Stream)
            Me.New(ReadAll(stream))
        End Sub

        Public Sub New(bytes As Byte())
            Inner = Open(bytes, PdfDocumentOpenMode.Modify)
            _pages = New PdfLoadedPageCollection(Me)
            If HasAcroForm Then _form = New PdfLoadedForm
        End Sub

        Private Shared Function ReadAll(stream As Stream) As Byte()
            Using copy As New MemoryStream()
                stream.CopyTo(copy)
                Return copy.ToArray()
            End Using
        End Function

        Public ReadOnly Property Pages As PdfLoadedPageCollection
            Get
                Return _pages
            End Get
        End Property

        ''' <summary>Nothing when the document has no form.</summary>
        Public ReadOnly Property Form As PdfLoadedForm
            Get
                Return _form
            End Get
        End Property

        Friend Overrides ReadOnly Property FormOrNothing As PdfForm
            Get
                Return _form
            End Get
        End Property

        Public Property CompressionOptions As PdfCompressionOptions

    End Class

    Public Class PdfLoadedForm
        Inherits PdfForm
    End Class

    Public Class PdfLoadedPageCollection

        Private ReadOnly _doc As PdfLoadedDocument

        Friend Sub New(doc As PdfLoadedDocument)
            _doc = doc
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _doc.Inner.PageCount
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As PdfPageBase
            Get
                Return New PdfPageBase(_doc, index)
            End Get
        End Property

        ''' <summary>Inserts a new empty page at index (0-based).</summary>
        Public Function Insert(index As Integer) As PdfPageBase
            _doc.Inner.InsertPage(index)
            Return New PdfPageBase(_doc, index)
        End Function

        Public Sub RemoveAt(index As Integer)
            _doc.Inner.Pages.RemoveAt(index)
        End Sub

    End Class

End Namespace
