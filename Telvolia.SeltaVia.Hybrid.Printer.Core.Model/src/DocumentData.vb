' Serializable bag of five document identifiers, all kept as strings that start empty. Setters
' store whatever they receive, including Nothing, without validation or change events, so this
' type only carries data between layers.
Imports System.Runtime.Serialization

<Serializable(), DataContract()>
Public Class DocumentData

    Private _DocumentId As String = String.Empty
    ''' <summary>
    ''' Kept as text: nothing here parses the date or checks its format, so producers and consumers
    ''' must agree on one.
    ''' </summary>
    Private _DocumentDate As String = String.Empty
    Private _BatchId As String = String.Empty
    Private _CreditorId As String = String.Empty
    Private _CustomerId As String = String.Empty

    <DataMember()>
    Public Property DocumentId As String
        Set(value As String)
            _DocumentId = value

        End Set
        Get
            Return _DocumentId
        End Get
    End Property

    <DataMember()>
    Public Property DocumentDate As String
        Set(value As String)
            _DocumentDate = value

        End Set
        Get
            Return _DocumentDate
        End Get
    End Property

    <DataMember()>
    Public Property BatchId As String
        Set(value As String)
            _BatchId = value

        End Set
        Get
            Return _BatchId
        End Get
    End Property
    <DataMember()>
    Public Property CreditorId As String
        Set(value As String)
            _CreditorId = value

        End Set
        Get
            Return _CreditorId
        End Get
    End Property

    <DataMember()>
    Public Property CustomerId As String
        Set(value As String)
            _CustomerId = value

        End Set
        Get
            Return _CustomerId
        End Get
    End Property

End Class
