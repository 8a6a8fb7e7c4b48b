''' <summary>
''' Describes a collected file with its ids, name, settings, path, page count, byte size and
''' creator. SizeString scales Size by powers of 1024 and rounds to one decimal; for example, 1536
''' gives order 1 and "1.5 KB". FileString reduces File to its file name and passes blank paths
''' through unchanged.
''' </summary>
Public Class Collector
  Public Property Id As Guid
  Public Property SubId As Guid
  Public Property Name As String
  Public Property Settings As Settings
  Public Property File As String
  Public Property Pages As Integer
  Public Property Size As Integer

  Public Property CreatedAt As Date
  Public Property CreatedBy As String

  Public ReadOnly Property SizeString
    Get
      If Size = 0 Then
        Return "0 B"
      End If
      Dim sizes() As String = {"B", "KB", "MB", "GB", "TB", "PB"}
      Dim order As Integer = Convert.ToInt32(Math.Floor(Math.Log(Size, 1024)))
      Return (Math.Round(Size / Math.Pow(1024, order), 1)).ToString() & " " & sizes(order)
    End Get
  End Property

  Public ReadOnly Property FileString
    Get
      If String.IsNullOrWhiteSpace(File) Then
        Return File
      End If
      Dim f As New IO.FileInfo(File)
      Return f.Name
    End Get
  End Property
End Class
