''' <summary>
''' Serializable data-contract holder for one email address, exposed through a plain property with
''' no change notification.
''' </summary>
<Serializable()>
<Runtime.Serialization.DataContract()>
Public Class CopyEmailAddress

    Public Sub New()
    End Sub

    Public Sub New(ByVal email As String, ByVal active As Boolean)
        _Email = email
    End Sub

    ''' <summary>
    ''' Starts as an empty string, though the setter accepts Nothing.
    ''' </summary>
    Private _Email As String = String.Empty

    <Runtime.Serialization.DataMember()>
    Public Property Email As String
        Set(value As String)
            _Email = value
        End Set
        Get
            Return _Email
        End Get
    End Property

End Class
