Imports System.IO

''' <summary>Files the tests hand to the program.</summary>
Friend Module TestData

    ''' <summary>A blank PDF of the given pages under a new name in the temp folder.</summary>
    Friend Function MakePdf(Optional pages As Integer = 1) As String
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
        Using doc As New PdfSharp.Pdf.PdfDocument()
            For i = 1 To pages
                doc.AddPage()
            Next
            doc.Save(file)
        End Using
        Return file
    End Function

End Module
