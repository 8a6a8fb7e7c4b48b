''' <summary>
''' Associates a signer and a tag string with a page number; defaults are zero and empty strings.
''' </summary>
Public Class SignatureSigner
    Public Property Page As Integer = 0
    Public Property Signer As String = String.Empty
    Public Property Tag As String = String.Empty
End Class
