' Holds serializable signature settings: raw image and data bytes, an active flag, an ARGB color,
' zoom, type, mode, position, tag and signer. Every setter stores the value and raises
' PropertyChanged. All except Image and Data first raise the parameterless Changed event when the
' value differs from the stored field. The SignatureType and SignatureTag getters substitute
' defaults for unset values, so what a caller reads can differ from what was stored.
Imports System.Runtime.Serialization
Imports System.ComponentModel

<DataContract(), Serializable()>
Public Class Signature
    Implements INotifyPropertyChanged

    <NonSerialized()> Public Event Changed()

    Private _image As Byte() = Nothing
    Private _data As Byte() = Nothing
    Private _active As Boolean = False
    ''' <summary>
    ''' Packed ARGB, where a full alpha byte makes the integer negative, so negative colors are
    ''' ordinary values.
    ''' </summary>
    Private _color As Integer = -16777056  'Color.FromArgb(-16777056).ToArgb  Dark Blue
    Private _zoom As Integer = 0

    <DataMember()>
    Public Property Image As Byte()
        Set(value As Byte())
            ' Replacing the byte array raises no Changed; only PropertyChanged reports the new
            ' array.
            _Image = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Image)))
        End Set
        Get
            Return _Image
        End Get
    End Property

    <DataMember()>
    Public Property Data As Byte()
        Set(ByVal value As Byte())
            _Data = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Data)))
        End Set
        Get
            Return _Data
        End Get
    End Property

    <DataMember()>
    Public Property Active As Boolean
        Set(value As Boolean)
            ' Uses the same change test as the other setters: Changed is raised before storage, so
            ' a handler reading Active still sees the old value.
            If _Active <> value Then RaiseEvent Changed()
            _Active = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Active)))
        End Set
        Get
            Return _Active
        End Get
    End Property

    <DataMember()>
    Public Property Color As Integer
        Set(value As Integer)
            If _Color <> value Then RaiseEvent Changed()
            _Color = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Color)))
        End Set
        Get
            Return _Color
        End Get
    End Property

    <DataMember()>
    Public Property Zoom As Integer
        Set(value As Integer)
            If _Zoom <> value Then RaiseEvent Changed()
            _Zoom = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Zoom)))
        End Set
        Get
            Return _Zoom
        End Get
    End Property

    Private _signatureType As Integer = 0

    <DataMember()>
    Public Property SignatureType As Integer
        Set(value As Integer)
            ' Compares with the stored field, not the getter: on a new instance, setting 2 raises
            ' Changed although the getter already returned 2.
            If _SignatureType <> value Then RaiseEvent Changed()
            _SignatureType = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SignatureType)))
        End Set
        Get
            ' A stored 0 means unset and reads as 2, so setting 0 later also reads back as 2.
            If _SignatureType = 0 Then
                Return 2
            Else
                Return _SignatureType
            End If
        End Get
    End Property

    Private _signatureImage As String = String.Empty

    <DataMember()>
    Public Property SignatureImage As String
        Set(value As String)
            ' Nothing and "" compare equal here, so switching between them raises no Changed.
            If _SignatureImage <> value Then RaiseEvent Changed()
            _SignatureImage = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SignatureImage)))
        End Set
        Get
            Return _SignatureImage
        End Get
    End Property

    Private _signatureMode As Integer = 0

    <DataMember()>
    Public Property SignatureMode As Integer
        Set(value As Integer)
            If _SignatureMode <> value Then RaiseEvent Changed()
            _SignatureMode = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SignatureMode)))
        End Set
        Get
            Return _SignatureMode
        End Get
    End Property


    ''' <summary>
    ''' Three comma-separated numbers kept as one string; this class never parses it.
    ''' </summary>
    Private _signaturePosition As String = "0,0,0"
    <DataMember()>
    Public Property SignaturePosition As String
        Set(value As String)
            If _SignaturePosition <> value Then RaiseEvent Changed()
            _SignaturePosition = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SignaturePosition)))
        End Set
        Get
            Return _SignaturePosition
        End Get
    End Property

    Private _signatureTag As String = String.Empty
    <DataMember()>
    Public Property SignatureTag As String
        Set(value As String)
            If _SignatureTag <> value Then RaiseEvent Changed()
            _SignatureTag = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SignatureTag)))
        End Set
        Get
            ' Empty, Nothing or whitespace-only tags read as the placeholder. The setter compares
            ' against the raw field, so explicitly setting the placeholder text on a new instance
            ' still raises Changed.
            If String.IsNullOrWhiteSpace(_SignatureTag) Then Return "[Signature:Name]"
            Return _SignatureTag
        End Get
    End Property

    Private _signer As String = String.Empty

    <DataMember()>
    Public Property Signer As String
        Set(value As String)
            If _Signer <> value Then RaiseEvent Changed()
            _Signer = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Signer)))
        End Set
        Get
            Return _Signer
        End Get
    End Property

    ''' <summary>
    ''' NonSerialized keeps subscribers of this event out of binary serialization, matching the
    ''' Changed event above.
    ''' </summary>
    <NonSerialized()> Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

End Class
