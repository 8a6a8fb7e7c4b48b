''' <summary>
''' Holds title, recipient, logo, text and an optional cover; the strings default to empty, not
''' Nothing.
''' </summary>
Public Class ConsolidatedConsignment
  Public Property Title As String = String.Empty
  Public Property Recipient As New AddressRecipient
  Public Property Logo As String = String.Empty
  Public Property Text As String = String.Empty
  Public Property UseCover As Boolean = False
  Public Property Cover As String = String.Empty
End Class
