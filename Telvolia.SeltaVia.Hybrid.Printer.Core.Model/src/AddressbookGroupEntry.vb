''' <summary>
''' A group of the address book. Clone returns a shallow copy to edit.
''' </summary>
Public Class AddressbookGroupEntry
    Implements ICloneable

    Public Property Id As Guid = Guid.NewGuid
    Public Property Name As String = String.Empty

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
