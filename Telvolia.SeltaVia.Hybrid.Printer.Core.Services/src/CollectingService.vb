Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

''' <summary>
''' The user's document collections. The collections live in StorageService's [Collecting]
''' table; this service hands every call on to StorageService's collection functions.
''' </summary>
Public Class CollectingService

    Private Shared _instance As New Lazy(Of CollectingService)(Function() New CollectingService())

    Public Shared ReadOnly Property Instance As CollectingService
        Get
            Return _instance.Value
        End Get
    End Property

    Public Sub Create(name As String, settings As Settings, file As String)
        StorageService.Instance.CreateCollection(name, settings, file)
    End Sub

    Public Sub Append(collection As Collector, settings As Settings, file As String)
        StorageService.Instance.AppendCollection(collection, settings, file)
    End Sub

    Public Sub Remove(collection As Collector)
        StorageService.Instance.RemoveCollection(collection)
    End Sub

    Public Function GetCollections(user As String) As List(Of Collector)
        Return StorageService.Instance.GetCollections(user)
    End Function

End Class
