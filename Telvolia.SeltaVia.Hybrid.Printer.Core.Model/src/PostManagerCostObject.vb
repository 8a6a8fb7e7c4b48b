''' <summary>
''' De details van het costobject
''' </summary>
Public Class PostManagerCostObject

    ''' <summary>
    ''' Het ID van het kostenobject (0001111)
    ''' </summary>
    Public Property Id As String = String.Empty

    ''' <summary>
    ''' De titel of omschrijving van het kostenobject
    ''' </summary>
    Public Property Title As String = String.Empty

    ''' <summary>
    ''' Het type kostenobject
    ''' </summary>
    Public Property Type As Integer = 0

    ''' <summary>
    ''' Groepeer dit kostenobject volgens de responsegroups
    ''' </summary>
    Public Property Groups As New List(Of String)

End Class
