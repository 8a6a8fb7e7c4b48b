' Declares the client side of a request-reply WCF service that manages a remote print queue, its
' notifications and the server's settings. IBMService lists the operations and the message Action
' names they travel under. BMServiceClient implements it by handing every call straight to its
' ClientBase channel, so each call blocks until the server replies. Recipient and ServerSettings
' are data contracts carried over that channel; their setters raise PropertyChanged only when the
' stored value changes, and their ExtensionData keeps elements the local type does not declare.
' The enums fix the member names and numbers both sides must share, several of them as bit flags.
Option Strict On
Option Explicit On


Namespace PrintServer
    
    ''' <summary>
    ''' Address fields for one recipient. The serializer matches incoming XML by the contract Name
    ''' and Namespace together, so both must stay equal to the service's; this namespace differs
    ''' from the one ServerSettings uses. Serializable is applied as well, so binary-style
    ''' serialization works on the private Field members, while the data contract serializer works
    ''' on the DataMember properties.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Recipient", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Common.Wcr")>  _
    Public Class Recipient
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Left out of Serializable-style serialization. Only the data contract serializer fills
        ''' it, storing elements this type does not declare so they are written back unchanged when
        ''' the same instance is sent again.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets Serializable-style deserialization succeed when a stream lacks this
        ''' field, leaving it Nothing; the same holds for every Field below. For the data contract
        ''' serializer, the DataMember on City sets no IsRequired, so a missing element also leaves
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CountryField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZipField As String
        
        ''' <summary>
        ''' Browsable False hides this from designers and property grids; it is not a DataMember
        ''' itself, the serializer reaches it through IExtensibleDataObject.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Name is given, so the element is called City after the property; renaming the
        ''' property renames the element on the wire and the other side stops matching it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property City() As String
            Get
                Return Me.CityField
            End Get
            Set
                ' ReferenceEquals compares instances, not text: a new String built with the same
                ' characters as the current one passes this test, is stored and raises
                ' PropertyChanged. Assigning the very same instance, or Nothing while the field is
                ' already Nothing, changes nothing and raises no event.
                If (Object.ReferenceEquals(Me.CityField, value) <> true) Then
                    Me.CityField = value
                    ' The literal must equal the property name exactly, because listeners look the
                    ' property up by this string; renaming the property means changing both.
                    Me.RaisePropertyChanged("City")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Company() As String
            Get
                Return Me.CompanyField
            End Get
            Set
                ' Same reference test as City, so an equal but separate String still counts as a
                ' change.
                If (Object.ReferenceEquals(Me.CompanyField, value) <> true) Then
                    Me.CompanyField = value
                    Me.RaisePropertyChanged("Company")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Country() As String
            Get
                Return Me.CountryField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CountryField, value) <> true) Then
                    Me.CountryField = value
                    Me.RaisePropertyChanged("Country")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> true) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Name and FirstName are two independent elements; setting one never touches or notifies
        ''' the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Street() As String
            Get
                Return Me.StreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StreetField, value) <> true) Then
                    Me.StreetField = value
                    Me.RaisePropertyChanged("Street")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Zip() As String
            Get
                Return Me.ZipField
            End Get
            Set
                ' Zip is kept as text, so leading zeros and letters pass through unchanged; no
                ' format is checked here.
                If (Object.ReferenceEquals(Me.ZipField, value) <> true) Then
                    Me.ZipField = value
                    Me.RaisePropertyChanged("Zip")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB keeps the handler list in a hidden field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads below.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so a subclass can notify for its own properties; every setter above calls it
        ''' only after the field already holds the new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local first means that if another thread removes the
            ' last handler between the test and the call, the local still holds the old list and
            ' the call cannot hit Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the event is simply skipped, so setters work the same with or
            ' without a binding.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run on the setter's thread, one after another; an exception from a
                ' handler leaves the setter, but the new value stays stored.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Settings read with GetSettings and written with SaveSettings. To keep server elements
    ''' unknown to this type, change the instance GetSettings returned and send that one back; a
    ''' ServerSettings built with New has empty ExtensionData, so those elements are not sent.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ServerSettings", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core.Model")>  _
    Public Class ServerSettings
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as in Recipient: holds unknown elements from the last deserialization of this
        ''' instance.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Value-type fields fall back to False, 0 or Date.MinValue when the element is absent, so
        ''' a received 0 cannot be told apart from a missing one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AutoUpdateField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CleanCompleteField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CleanFailureField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HostnameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LoggingLevelField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LoggingPathField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MaxRetriesField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MaxThreadsField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotifyHideIntervalField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotifyIntervalField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PortField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrintIntervalField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowBallonTipsField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ToolTipTimeField As Integer
        
        ''' <summary>
        ''' Defaults to Date.MinValue; no check here relates WorkEnd to WorkStart, so any pair of
        ''' dates is accepted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WorkEndField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WorkStartField As Date
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AutoUpdate() As Boolean
            Get
                Return Me.AutoUpdateField
            End Get
            Set
                ' Boolean.Equals compares values, unlike the reference test on the string
                ' properties: setting True over True raises nothing, True over False raises once.
                If (Me.AutoUpdateField.Equals(value) <> true) Then
                    Me.AutoUpdateField = value
                    Me.RaisePropertyChanged("AutoUpdate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CleanComplete() As Integer
            Get
                Return Me.CleanCompleteField
            End Get
            Set
                ' Integer comparison by value; any Integer is accepted, including zero and
                ' negatives, since no range is checked here.
                If (Me.CleanCompleteField.Equals(value) <> true) Then
                    Me.CleanCompleteField = value
                    Me.RaisePropertyChanged("CleanComplete")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CleanFailure() As Integer
            Get
                Return Me.CleanFailureField
            End Get
            Set
                If (Me.CleanFailureField.Equals(value) <> true) Then
                    Me.CleanFailureField = value
                    Me.RaisePropertyChanged("CleanFailure")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Hostname() As String
            Get
                Return Me.HostnameField
            End Get
            Set
                ' Hostname and LoggingPath use the reference test, so assigning an equal but
                ' separate String raises PropertyChanged even though the text is the same.
                If (Object.ReferenceEquals(Me.HostnameField, value) <> true) Then
                    Me.HostnameField = value
                    Me.RaisePropertyChanged("Hostname")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LoggingLevel() As Integer
            Get
                Return Me.LoggingLevelField
            End Get
            Set
                If (Me.LoggingLevelField.Equals(value) <> true) Then
                    Me.LoggingLevelField = value
                    Me.RaisePropertyChanged("LoggingLevel")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LoggingPath() As String
            Get
                Return Me.LoggingPathField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LoggingPathField, value) <> true) Then
                    Me.LoggingPathField = value
                    Me.RaisePropertyChanged("LoggingPath")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MaxRetries() As Integer
            Get
                Return Me.MaxRetriesField
            End Get
            Set
                If (Me.MaxRetriesField.Equals(value) <> true) Then
                    Me.MaxRetriesField = value
                    Me.RaisePropertyChanged("MaxRetries")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MaxThreads() As Integer
            Get
                Return Me.MaxThreadsField
            End Get
            Set
                If (Me.MaxThreadsField.Equals(value) <> true) Then
                    Me.MaxThreadsField = value
                    Me.RaisePropertyChanged("MaxThreads")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NotifyHideInterval() As Integer
            Get
                Return Me.NotifyHideIntervalField
            End Get
            Set
                If (Me.NotifyHideIntervalField.Equals(value) <> true) Then
                    Me.NotifyHideIntervalField = value
                    Me.RaisePropertyChanged("NotifyHideInterval")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NotifyInterval() As Integer
            Get
                Return Me.NotifyIntervalField
            End Get
            Set
                If (Me.NotifyIntervalField.Equals(value) <> true) Then
                    Me.NotifyIntervalField = value
                    Me.RaisePropertyChanged("NotifyInterval")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Port() As Integer
            Get
                Return Me.PortField
            End Get
            Set
                ' Port is an Integer with no range check, so values outside 0 to 65535 are stored
                ' and sent unchanged.
                If (Me.PortField.Equals(value) <> true) Then
                    Me.PortField = value
                    Me.RaisePropertyChanged("Port")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PrintInterval() As Integer
            Get
                Return Me.PrintIntervalField
            End Get
            Set
                If (Me.PrintIntervalField.Equals(value) <> true) Then
                    Me.PrintIntervalField = value
                    Me.RaisePropertyChanged("PrintInterval")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowBallonTips() As Boolean
            Get
                Return Me.ShowBallonTipsField
            End Get
            Set
                If (Me.ShowBallonTipsField.Equals(value) <> true) Then
                    Me.ShowBallonTipsField = value
                    Me.RaisePropertyChanged("ShowBallonTips")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ToolTipTime() As Integer
            Get
                Return Me.ToolTipTimeField
            End Get
            Set
                If (Me.ToolTipTimeField.Equals(value) <> true) Then
                    Me.ToolTipTimeField = value
                    Me.RaisePropertyChanged("ToolTipTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WorkEnd() As Date
            Get
                Return Me.WorkEndField
            End Get
            Set
                ' Date.Equals compares ticks only and ignores Kind, so setting a value with the
                ' same ticks but Utc instead of Local stores nothing and raises nothing, and the
                ' old Kind stays.
                If (Me.WorkEndField.Equals(value) <> true) Then
                    Me.WorkEndField = value
                    Me.RaisePropertyChanged("WorkEnd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WorkStart() As Date
            Get
                Return Me.WorkStartField
            End Get
            Set
                ' Same tick comparison as WorkEnd.
                If (Me.WorkStartField.Equals(value) <> true) Then
                    Me.WorkStartField = value
                    Me.RaisePropertyChanged("WorkStart")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same mechanism as Recipient's; each class has its own event and handler list.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Each instance owns one channel from ClientBase, opened on the first call unless opened
    ''' earlier. After a communication failure the channel is faulted and every later call on that
    ''' instance throws, so a new client is needed; a faulted client should be aborted rather than
    ''' closed.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class BMServiceClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService
        
        ''' <summary>
        ''' Reads the endpoint from configuration whose contract equals the ConfigurationName on
        ''' IBMService; this fails if there is none, or more than one, such endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured endpoint by its name, which helps when several endpoints share the
        ''' contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Binding and behaviors still come from the named configuration entry; only the address is
        ''' replaced by this string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file at all; binding and address must both be supplied and must
        ''' match the server's.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Returns the array straight from the reply; nothing is copied, filtered or sorted on this
        ''' side.
        ''' </summary>
        Public Function GetNotifyEntries() As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.NotifyElement() Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.GetNotifyEntries
            Return MyBase.Channel.GetNotifyEntries
        End Function
        
        ''' <summary>
        ''' The username goes to the server as given; any matching or case handling happens there.
        ''' </summary>
        Public Function GetNotifyEntriesByUsername(ByVal username As String) As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.NotifyElement() Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.GetNotifyEntriesByUsername
            Return MyBase.Channel.GetNotifyEntriesByUsername(username)
        End Function
        
        ''' <summary>
        ''' The job is serialized while the call runs, so changes made to the object after this
        ''' returns are not seen by the server.
        ''' </summary>
        Public Function AddPrintJob(ByVal job As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.PrintJob) As Boolean Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.AddPrintJob
            Return MyBase.Channel.AddPrintJob(job)
        End Function
        
        ''' <summary>
        ''' Each call fetches a fresh array; two calls may differ because the server keeps changing
        ''' the queue.
        ''' </summary>
        Public Function GetPrintQueueEntries() As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.PrintJob() Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.GetPrintQueueEntries
            Return MyBase.Channel.GetPrintQueueEntries
        End Function
        
        Public Function GetPrintQueueEntriesByUsername(ByVal username As String) As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.PrintJob() Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.GetPrintQueueEntriesByUsername
            Return MyBase.Channel.GetPrintQueueEntriesByUsername(username)
        End Function
        
        ''' <summary>
        ''' A Sub, but still request-reply: the caller waits for the server's answer, and a server
        ''' fault arrives here as an exception.
        ''' </summary>
        Public Sub PauseSending() Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.PauseSending
            MyBase.Channel.PauseSending
        End Sub
        
        Public Sub ResumeSending() Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.ResumeSending
            MyBase.Channel.ResumeSending
        End Sub
        
        ''' <summary>
        ''' The answer reflects the server at reply time; another client's PauseSending or
        ''' ResumeSending can change it immediately afterwards.
        ''' </summary>
        Public Function IsSending() As Boolean Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.IsSending
            Return MyBase.Channel.IsSending
        End Function
        
        ''' <summary>
        ''' The Boolean is the server's answer passed through unchanged; the job id is an opaque
        ''' String here.
        ''' </summary>
        Public Function DeletePrintJob(ByVal jobId As String) As Boolean Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.DeletePrintJob
            Return MyBase.Channel.DeletePrintJob(jobId)
        End Function
        
        Public Function DisablePrintJob(ByVal jobId As String) As Boolean Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.DisablePrintJob
            Return MyBase.Channel.DisablePrintJob(jobId)
        End Function
        
        Public Function EnablePrintJob(ByVal jobId As String) As Boolean Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.EnablePrintJob
            Return MyBase.Channel.EnablePrintJob(jobId)
        End Function
        
        ''' <summary>
        ''' Like the other job operations, it only forwards the id and returns the server's Boolean.
        ''' </summary>
        Public Function ResetPrintJob(ByVal jobId As String) As Boolean Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.ResetPrintJob
            Return MyBase.Channel.ResetPrintJob(jobId)
        End Function
        
        ''' <summary>
        ''' Takes no data; what is saved, and where, is decided by the server.
        ''' </summary>
        Public Function SaveQueue() As Boolean Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.SaveQueue
            Return MyBase.Channel.SaveQueue
        End Function
        
        ''' <summary>
        ''' PriorityIncrease and PriorityDecrease each take a job id; repeated calls mean repeated
        ''' round trips with no batching.
        ''' </summary>
        Public Function PriorityIncrease(ByVal jobId As String) As Boolean Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.PriorityIncrease
            Return MyBase.Channel.PriorityIncrease(jobId)
        End Function
        
        Public Function PriorityDecrease(ByVal jobId As String) As Boolean Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.PriorityDecrease
            Return MyBase.Channel.PriorityDecrease(jobId)
        End Function
        
        ''' <summary>
        ''' Waits for the reply like PauseSending; the local ServerSettings objects are not
        ''' refreshed by it, so call GetSettings afterwards to see the reloaded values.
        ''' </summary>
        Public Sub ReloadSettings() Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.ReloadSettings
            MyBase.Channel.ReloadSettings
        End Sub
        
        ''' <summary>
        ''' Sends every DataMember of the object plus its ExtensionData; unset fields go out as
        ''' False, 0, Nothing or Date.MinValue and may overwrite server values.
        ''' </summary>
        Public Function SaveSettings(ByVal settings As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.ServerSettings) As Boolean Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.SaveSettings
            Return MyBase.Channel.SaveSettings(settings)
        End Function
        
        ''' <summary>
        ''' Each call deserializes a new instance, so handlers attached to an earlier instance's
        ''' PropertyChanged never see these values.
        ''' </summary>
        Public Function GetSettings() As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.ServerSettings Implements Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.IBMService.GetSettings
            Return MyBase.Channel.GetSettings
        End Function
    End Class
    
    ''' <summary>
    ''' The data contract serializer writes enums by member name, so the names and the contract Name
    ''' and Namespace must match the service; a value other than 0 or 1 cannot be serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DataEnum", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core"& _ 
        ".Definitions")>  _
    Public Enum DataEnum
        
        ''' <summary>
        ''' Input is 0, so it is the value of any DataEnum field that was never set.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Input = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Placeholder = 1
    End Enum
    
    ''' <summary>
    ''' Only the seven declared values, 0 to 6, can be serialized. Combinations are not allowed
    ''' because this enum is not marked Flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DraftModeEnum", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core"& _ 
        ".Definitions")>  _
    Public Enum DraftModeEnum
        
        ''' <summary>
        ''' FirstPageFront is 0, so it, not Never, is what an unset DraftModeEnum field holds.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FirstPageFront = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FirstPageBack = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        LastPageFront = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        LastPageBack = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EveryPageFront = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EveryPageBack = 5
        
        ''' <summary>
        ''' Never has the highest value, but no member is ordered by value in code that uses it;
        ''' only names travel on the wire.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Never = 6
    End Enum
    
    ''' <summary>
    ''' Flags enum in which each single member owns one bit and each name ending in All is the sum
    ''' of a group. Combined values go on the wire as a list of member names, so every set bit must
    ''' belong to a declared member; here all eighteen bits from 1 to 131072 are declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Flags(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FeedbackEnum", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core"& _ 
        ".Definitions")>  _
    Public Enum FeedbackEnum
        
        ''' <summary>
        ''' With Flags, (x And None) is always 0, so test for no bits with x = FeedbackEnum.None
        ''' instead.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        None = 0
        
        ''' <summary>
        ''' WebSettings is bit 1 and belongs to none of the All groups.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        WebSettings = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EMailReceived = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EMailFailure = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EMailCompleted = 8
        
        ''' <summary>
        ''' EMailAll is 2 + 4 + 8 = 14. (x And EMailAll) &lt;&gt; 0 means at least one e-mail flag
        ''' is set; (x And EMailAll) = EMailAll means all three are.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EMailAll = 14
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PostBackReceived = 16
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PostBackFailure = 32
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PostBackCompleted = 64
        
        ''' <summary>
        ''' PostBackAll is 16 + 32 + 64 = 112.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PostBackAll = 112
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SmsReceived = 128
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SmsFailure = 256
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SmsCompleted = 512
        
        ''' <summary>
        ''' SmsAll is 128 + 256 + 512 = 896.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SmsAll = 896
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FaxReceived = 1024
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FaxFailure = 2048
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FaxCompleted = 4096
        
        ''' <summary>
        ''' FaxAll is 1024 + 2048 + 4096 = 7168.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FaxAll = 7168
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        JobWaiting = 8192
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        JobApproved = 16384
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        JobCancelled = 32768
        
        ''' <summary>
        ''' ApproveAll is 8192 + 16384 + 32768 = 57344, the three Job bits declared before it.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ApproveAll = 57344
        
        ''' <summary>
        ''' JobDeleted and JobConverted are single bits outside every All group, so a test against
        ''' any group ignores them.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        JobDeleted = 65536
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        JobConverted = 131072
    End Enum
    
    ''' <summary>
    ''' Flags enum with aliases: several names share one value, so code comparing values cannot tell
    ''' aliases apart, and in a Select Case listing two aliases only the first case is reached. Bits
    ''' 32, 128 and 32768 are not declared, so a value containing them cannot be written as member
    ''' names and fails to serialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Flags(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PrintModeEnum", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core"& _ 
        ".Definitions")>  _
    Public Enum PrintModeEnum
        
        ''' <summary>
        ''' None and EasyPrint are both 0, so a bit test like (x And EasyPrint) &lt;&gt; 0 is always
        ''' False; compare with = 0 to detect this mode.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        None = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EasyPrint = 0
        
        ''' <summary>
        ''' Print, Hybridbrief and TRUNK_CHANNEL are three names for bit 1.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Print = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Hybridbrief = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        TRUNK_CHANNEL = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Fax = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EMail = 4
        
        ''' <summary>
        ''' ElectronigSignature and SIGNED_TRANSPORT share bit 8.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ElectronigSignature = 8
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SIGNED_TRANSPORT = 8
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EBRIEF = 16
        
        ''' <summary>
        ''' SignEPost is 24 = 8 Or 16, so it is set whenever bit 8 and EBRIEF are both set; (x And
        ''' SignEPost) = SignEPost checks for both bits.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SignEPost = 24
        
        ''' <summary>
        ''' PostDeliver is 64; bit 32 between EBRIEF and here has no member.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PostDeliver = 64
        
        ''' <summary>
        ''' SmsPremium shares 256 with the member after it, and bit 128 below has no member.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SmsPremium = 256
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        O2Sms = 256
        
        ''' <summary>
        ''' SmsStandard shares 512 with the next member.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SmsStandard = 512
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SipgateSms = 512
        
        ''' <summary>
        ''' DeMailSend and DeMailExtern share 1024, and the next pair shares 2048.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DeMailSend = 1024
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DeMailExtern = 1024
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DeMailConfirmedSend = 2048
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DeMailIntern = 2048
        
        ''' <summary>
        ''' DataSafe is the single bit 4096, and the next member is the single bit 8192.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DataSafe = 4096
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SwisscomSign = 8192
        
        ''' <summary>
        ''' CopyPrinter and COPY_PRINTER differ only in spelling and share 16384.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        CopyPrinter = 16384
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        COPY_PRINTER = 16384
        
        ''' <summary>
        ''' Circular is 65536; bit 32768 just below it is undeclared.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Circular = 65536
    End Enum
    
    ''' <summary>
    ''' Its contract namespace is the one the data contract serializer gives the Windows Forms
    ''' ToolTipIcon, so this enum matches that type on the wire with the same names and values 0 to
    ''' 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ToolTipIcon", [Namespace]:="http://schemas.datacontract.org/2004/07/System.Windows.Forms")>  _
    Public Enum ToolTipIcon
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        None = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Info = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Warning = 2
        
        ''' <summary>
        ''' Brackets are needed because Error is a VB keyword; the member name, and so the wire
        ''' name, is still Error.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        [Error] = 3
    End Enum
    
    ''' <summary>
    ''' ConfigurationName is the contract name endpoints in configuration must carry for
    ''' BMServiceClient's constructors to find them. No operation sets IsOneWay, so every one,
    ''' including the Subs, is request-reply and blocks the caller until the answer or a fault
    ''' arrives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="PrintServer.IBMService")>  _
    Public Interface IBMService
        
        ''' <summary>
        ''' Messages are dispatched by their Action, so each Action and ReplyAction must equal the
        ''' server's exactly; renaming the VB method alone keeps the wire unchanged because the
        ''' Action is given here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/GetNotifyEntries", ReplyAction:="http://tempuri.org/IBMService/GetNotifyEntriesResponse")>  _
        Function GetNotifyEntries() As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.NotifyElement()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/GetNotifyEntriesByUsername", ReplyAction:="http://tempuri.org/IBMService/GetNotifyEntriesByUsernameResponse")>  _
        Function GetNotifyEntriesByUsername(ByVal username As String) As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.NotifyElement()
        
        ''' <summary>
        ''' Takes one PrintJob and returns the server's Boolean; the client adds no checks of its
        ''' own.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/AddPrintJob", ReplyAction:="http://tempuri.org/IBMService/AddPrintJobResponse")>  _
        Function AddPrintJob(ByVal job As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.PrintJob) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/GetPrintQueueEntries", ReplyAction:="http://tempuri.org/IBMService/GetPrintQueueEntriesResponse")>  _
        Function GetPrintQueueEntries() As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.PrintJob()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/GetPrintQueueEntriesByUsername", ReplyAction:="http://tempuri.org/IBMService/GetPrintQueueEntriesByUsernameResponse")>  _
        Function GetPrintQueueEntriesByUsername(ByVal username As String) As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.PrintJob()
        
        ''' <summary>
        ''' Has a ReplyAction and no IsOneWay, so even this Sub waits for the server's empty reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/PauseSending", ReplyAction:="http://tempuri.org/IBMService/PauseSendingResponse")>  _
        Sub PauseSending()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/ResumeSending", ReplyAction:="http://tempuri.org/IBMService/ResumeSendingResponse")>  _
        Sub ResumeSending()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/IsSending", ReplyAction:="http://tempuri.org/IBMService/IsSendingResponse")>  _
        Function IsSending() As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/DeletePrintJob", ReplyAction:="http://tempuri.org/IBMService/DeletePrintJobResponse")>  _
        Function DeletePrintJob(ByVal jobId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/DisablePrintJob", ReplyAction:="http://tempuri.org/IBMService/DisablePrintJobResponse")>  _
        Function DisablePrintJob(ByVal jobId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/EnablePrintJob", ReplyAction:="http://tempuri.org/IBMService/EnablePrintJobResponse")>  _
        Function EnablePrintJob(ByVal jobId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/ResetPrintJob", ReplyAction:="http://tempuri.org/IBMService/ResetPrintJobResponse")>  _
        Function ResetPrintJob(ByVal jobId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/SaveQueue", ReplyAction:="http://tempuri.org/IBMService/SaveQueueResponse")>  _
        Function SaveQueue() As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/PriorityIncrease", ReplyAction:="http://tempuri.org/IBMService/PriorityIncreaseResponse")>  _
        Function PriorityIncrease(ByVal jobId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/PriorityDecrease", ReplyAction:="http://tempuri.org/IBMService/PriorityDecreaseResponse")>  _
        Function PriorityDecrease(ByVal jobId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/ReloadSettings", ReplyAction:="http://tempuri.org/IBMService/ReloadSettingsResponse")>  _
        Sub ReloadSettings()
        
        ''' <summary>
        ''' The argument is serialized in full, including ExtensionData from an instance GetSettings
        ''' returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/SaveSettings", ReplyAction:="http://tempuri.org/IBMService/SaveSettingsResponse")>  _
        Function SaveSettings(ByVal settings As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.ServerSettings) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/GetSettings", ReplyAction:="http://tempuri.org/IBMService/GetSettingsResponse")>  _
        Function GetSettings() As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.ServerSettings
    End Interface
End Namespace
