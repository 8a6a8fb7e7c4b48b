Imports System.IO
Imports System.Xml.Serialization
Imports System.Text

Public Module XmlService

   Public Function XMLSerialize(ByVal obj As Object) As String
      ' The serializer is built from the runtime type, so a Nothing argument throws here rather
      ' than returning empty XML.
      Dim xmlSerializer As New XmlSerializer(obj.GetType)
      Dim xmlWritersettings As New System.Xml.XmlWriterSettings
      xmlWritersettings.Indent = False
      Dim memStream As New MemoryStream() ' StringBuilder's StringWriter has no encoding, so we use Stream
      Dim xmlWriter As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(memStream, xmlWritersettings)
      xmlSerializer.Serialize(xmlWriter, obj)

      Dim reader = New StreamReader(memStream)
      ' XmlSerializer leaves the stream positioned after the XML, so without rewinding
      ' ReadToEnd would return an empty string.
      reader.BaseStream.Seek(0, SeekOrigin.Begin)
      Return reader.ReadToEnd()

   End Function

   ''' <summary>
   ''' Deserialize an object from a string
   ''' </summary>
   ''' <typeparam name="t">oject type to deserialize</typeparam>
   ''' <param name="s">xml string</param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   Public Function XMLDeSerialize(Of t)(ByVal s As String) As Object

      Dim memStream As New MemoryStream() ' StringBuilder's StringWriter has no encoding, so we use Stream
      Dim writer As New StreamWriter(memStream)
      writer.BaseStream.Seek(0, SeekOrigin.End)
      writer.WriteLine(s)
      writer.Close()
      ' ToArray still works after Close, and the new stream starts at position 0, so
      ' Deserialize reads from the start.
      memStream = New MemoryStream(memStream.ToArray)
      Dim serializer As New XmlSerializer(GetType(t))
      ' Returns Object, so callers still cast the result to t.
      Dim response = serializer.Deserialize(memStream)
      memStream.Close()
      Return response

   End Function

   ''' <summary>
   ''' A list kept as one XML value in the registry, encrypted with the passphrase when one is given.
   ''' A missing or unreadable value gives an empty list; the failure is logged.
   ''' </summary>
   Friend Function LoadRegistryList(Of t)(key As String, name As String, Optional passphrase As String = Nothing) As List(Of t)
      Try
         Dim data = CStr(My.Computer.Registry.GetValue(key, name, String.Empty))
         If Not String.IsNullOrWhiteSpace(data) Then
            If passphrase IsNot Nothing Then data = EncryptionService.Decrypt(data, passphrase)
            Return CType(XMLDeSerialize(Of List(Of t))(data), List(Of t))
         End If
      Catch ex As Exception
         log4net.LogManager.GetLogger(GetType(XmlService)).Error("Exception", ex)
      End Try
      Return New List(Of t)
   End Function

   Friend Sub SaveRegistryList(Of t)(key As String, name As String, list As List(Of t), Optional passphrase As String = Nothing)
      Dim data = XMLSerialize(list)
      If passphrase IsNot Nothing Then data = EncryptionService.Encrypt(data, passphrase)
      My.Computer.Registry.SetValue(key, name, data, Microsoft.Win32.RegistryValueKind.String)
   End Sub

End Module
