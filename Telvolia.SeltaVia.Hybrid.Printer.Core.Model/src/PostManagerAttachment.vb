''' <summary>
''' De details van de bijlage.
''' </summary>
Public Class PostManagerAttachment

    ''' <summary>
    ''' Het ID van de bijlage
    ''' </summary>
    Public Property Id As String = String.Empty

    ''' <summary>
    ''' De titel van de bijlage
    ''' </summary>
    Public Property Title As String = String.Empty

    ''' <summary>
    ''' Het type bijlage
    ''' </summary>
    Public Property Type As Integer = 0

    ''' <summary>
    ''' De beschrijving van de bijlage
    ''' </summary>
    Public Property Description As String = String.Empty

    ''' <summary>
    ''' De bestandsnaam van de bijlage
    ''' </summary>
    Public Property Filename As String = String.Empty

    ''' <summary>
    ''' Het aantal pagina's van de bijlage
    ''' </summary>
    Public Property Pages As Integer = 0

    ''' <summary>
    ''' Groep deze bijlage met de responsegroups
    ''' </summary>
    Public Property Groups As New List(Of String)

End Class
