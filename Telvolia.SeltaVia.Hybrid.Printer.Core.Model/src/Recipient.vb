''' <summary>
''' Recipient of a DeliveryPostEntry. The code reads none of its members.
''' </summary>
Public Class Recipient
End Class
