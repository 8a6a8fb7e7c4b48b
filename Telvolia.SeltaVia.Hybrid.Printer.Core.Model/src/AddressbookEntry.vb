''' <summary>
''' An address-book contact. Fax and mobile numbers are kept as country, area code and number;
''' FaxFull and MobilFull join them. Clone returns a shallow copy to edit.
''' </summary>
Public Class AddressbookEntry
    Implements ICloneable

    Public Property Id As Guid = Guid.NewGuid
    Public Property GroupId As Guid = Guid.Empty
    Public Property Name As String = String.Empty
    Public Property Company As String = String.Empty
    Public Property Email As String = String.Empty
    Public Property DeMail As String = String.Empty
    Public Property FaxCountry As String = String.Empty
    Public Property FaxCode As String = String.Empty
    Public Property Fax As String = String.Empty
    Public Property MobilCountry As String = String.Empty
    Public Property MobilCode As String = String.Empty
    Public Property Mobil As String = String.Empty

    Public ReadOnly Property FaxFull As String
        Get
            Return FaxCountry & FaxCode & Fax
        End Get
    End Property

    Public ReadOnly Property MobilFull As String
        Get
            Return MobilCountry & MobilCode & Mobil
        End Get
    End Property

    ''' <summary>
    ''' The name, followed by the company in brackets when there is one.
    ''' </summary>
    Public ReadOnly Property FullDisplayName As String
        Get
            If String.IsNullOrWhiteSpace(Company) Then Return Name
            Return String.Format("{0} ({1})", Name, Company)
        End Get
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
