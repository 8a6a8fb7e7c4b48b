' Holds a username and password pair that can be serialized, bound to a UI through
' INotifyPropertyChanged, and checked with Validate before use. Each setter raises the
' parameterless Changed event only when the new value differs, then stores it and raises
' PropertyChanged on every assignment. Listeners to Changed therefore see real edits, while
' binding sees every write.
Imports System.ComponentModel

<System.Serializable()>
<Runtime.Serialization.DataContract()>
Public Class Credential
    Implements INotifyPropertyChanged

    <NonSerialized()> Public Event Changed()

    Private _username As String = String.Empty
    Private _password As String = String.Empty

    Public Sub New()
    End Sub

    Public Sub New(ByVal username As String, ByVal password As String)
        _Username = username
        _Password = password
    End Sub

    <Runtime.Serialization.DataMember()>
    Public Property Username As String
        Set(value As String)
            ' Changed is raised before the field is assigned, so a handler still reads the old
            ' value. VB string comparison treats Nothing as equal to "", so replacing "" with
            ' Nothing raises no Changed.
            If value <> _Username Then RaiseEvent Changed()
            _Username = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Username)))
        End Set
        Get
            Return _Username
        End Get
    End Property

    <Runtime.Serialization.DataMember()>
    Public Property Password As String
        Set(value As String)
            If value <> _Password Then RaiseEvent Changed()
            _Password = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Password)))
        End Set
        Get
            Return _Password
        End Get
    End Property

    ''' <summary>
    ''' Checks the username before the password and returns on the first gap, so with both empty
    ''' only UsernameIsMissing is reported. A complete pair returns the result exactly as
    ''' ValidateResult constructs it.
    ''' </summary>
    Public Function Validate() As ValidateResult
        Dim _validateResult As New ValidateResult

        If String.IsNullOrEmpty(_Username) Then
            _validateResult.ErrorEnum = Definitions.ErrorEnum.UsernameIsMissing
            _validateResult.ErrorMessage = "Sie haben keinen Benutzernamen angegeben."
            Return _validateResult
        ElseIf String.IsNullOrEmpty(_Password) Then
            _validateResult.ErrorEnum = Definitions.ErrorEnum.PasswordIsMissing
            _validateResult.ErrorMessage = "Sie haben kein Kennwort angegeben."
            Return _validateResult
        End If

        Return _validateResult

    End Function

    <NonSerialized()> Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

End Class
