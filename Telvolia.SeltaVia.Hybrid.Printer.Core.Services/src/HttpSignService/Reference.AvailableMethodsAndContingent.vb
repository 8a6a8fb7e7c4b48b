Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization

Namespace HttpSignService

    ''' <summary>
    ''' The Name argument fixes the XML type name, so renaming this VB class leaves the wire format
    ''' alone. Editing Name or the Namespace string stops the type from matching the service's
    ''' schema. With DataContract present, DataContractSerializer follows the DataMember rules
    ''' below, and SerializableAttribute only matters for binary serialization of the private
    ''' fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Name:="AvailableSignMethod")>  _
    Public Class AvailableSignMethod
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Keeps elements this contract does not know, so they are written back on
        ''' re-serialization. NonSerialized keeps it out of the binary serialization enabled by
        ''' SerializableAttribute.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets binary deserialization accept streams that lack this field.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EnumField As String

        ''' <summary>
        ''' This field has no OptionalField mark, so binary deserialization expects it in every
        ''' stream, in line with its required status on the wire.
        ''' </summary>
        Private IntField As Integer

        ''' <summary>
        ''' OptionalField lets a binary stream without this field still load, leaving
        ''' DescriptionField Nothing. That matches its EmitDefaultValue false data member, which may
        ''' also be absent on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String

        ''' <summary>
        ''' Also marked OptionalField, so binary streams that lack it load with the field left at
        ''' its default, like the other members that may be omitted on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExtensionsField As ArrayOfString1

        ''' <summary>
        ''' Unlike the data members, this setter raises no PropertyChanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' DataContractSerializer assigns this object while reading and reads it back while
                ' writing, so elements this contract does not define survive a read-then-write
                ' round trip.
                Return Me.extensionDataField
            End Get
            Set
                ' The value is stored without a change check. Assigning Nothing discards any
                ' captured unknown elements, and a later serialization will not write them back.
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' EmitDefaultValue false omits the element when the string is Nothing. A Nothing value and
        ''' an absent element therefore read back the same.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property [Enum]() As String
            Get
                Return Me.EnumField
            End Get
            Set
                ' ReferenceEquals compares instances, not text. Assigning an equal string held in
                ' a different instance still raises PropertyChanged, and reassigning the same
                ' instance raises nothing.
                If (Object.ReferenceEquals(Me.EnumField, value) <> true) Then
                    Me.EnumField = value
                    ' The literal is the property name without brackets. Brackets only escape the
                    ' reserved word Enum in Visual Basic, and binding code compares against this
                    ' plain string.
                    Me.RaisePropertyChanged("Enum")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsRequired makes deserialization fail when the Int element is absent. EmitDefaultValue
        ''' is left on, so a value of 0 is still written out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property [Int]() As Integer
            Get
                ' A new instance reads 0 here until a value is set or deserialized. Because Int is
                ' always written, a stored 0 goes out as an explicit 0.
                Return Me.IntField
            End Get
            Set
                ' Int is compared by value, so reassigning the current number is silent.
                If (Me.IntField.Equals(value) <> true) Then
                    Me.IntField = value
                    ' Example: on a new instance, setting Int to 0 raises nothing because 0 equals
                    ' 0. Setting 5 raises one event, setting 5 again raises none, and then setting
                    ' 7 raises a second event.
                    Me.RaisePropertyChanged("Int")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Members without Order are written first, in alphabetical order, and then come those with
        ''' an Order, by their value. On the wire that gives Enum, Int, Description, Extensions.
        ''' Renaming Enum or Int can move them and break the sequence the service expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property

        ''' <summary>
        ''' This member has the highest Order and is written last. It is omitted entirely when
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Extensions() As ArrayOfString1
            Get
                ' The getter hands out the stored value itself. Changes made through the returned
                ' object never pass through this setter, so they raise no PropertyChanged on this
                ' instance.
                Return Me.ExtensionsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExtensionsField, value) <> true) Then
                    Me.ExtensionsField = value
                    Me.RaisePropertyChanged("Extensions")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Handlers run synchronously on the thread that calls a setter. An exception thrown by a
        ''' handler reaches that caller after the field already holds the new value, so the
        ''' assignment is not undone.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The event is raised synchronously after the field is assigned, so handlers read the new
        ''' value. With no handlers attached, RaiseEvent does nothing. The name passed must match
        ''' the property name exactly, so renaming a property means updating its string.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Protected, so a derived class can raise change notifications for members it adds.
            ' The same exact-name rule applies to those names.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Response for the transport-method listing: an optional Result followed by an optional array
    ''' of AvailableTransportMethod. Result has no Order and the array has Order 1, so Result is
    ''' written first and the array second.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Name:="GetAvailableTransportMethods_Response")>  _
    Public Class GetAvailableTransportMethods_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Binary serialization skips this field, so after a binary round trip ExtensionData is
        ''' Nothing. Unknown elements captured before that round trip are then not written by a
        ''' later DataContractSerializer pass.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a binary stream without Result still load, with ResultField left
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result

        ''' <summary>
        ''' When Nothing, the array is left out of the message, while an empty array is still
        ''' written as an empty element. Callers should handle both Nothing and zero length.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AvailableTransportMethodsField() As AvailableTransportMethod

        ''' <summary>
        ''' The unknown-element store is per instance, so the response and each
        ''' AvailableTransportMethod in its array each keep their own.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Result has no Order, so it precedes the list that has Order 1. A Nothing Result is left
        ''' out of the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Result() As Result
            Get
                ' A received response returns Nothing here whenever the element was missing,
                ' because Result is not marked IsRequired and no error is raised for its absence.
                Return Me.ResultField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property

        ''' <summary>
        ''' DataContractSerializer reads members in the declared sequence, so the message must carry
        ''' Result before this array for both to bind.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property AvailableTransportMethods() As AvailableTransportMethod()
            Get
                ' Returns the array itself, not a copy. A caller that writes into it changes this
                ' response directly, with no check and no event.
                Return Me.AvailableTransportMethodsField
            End Get
            Set
                ' Only a different array reference counts as a change. Replacing elements inside
                ' the current array raises no PropertyChanged, so listeners miss in-place edits.
                If (Object.ReferenceEquals(Me.AvailableTransportMethodsField, value) <> true) Then
                    Me.AvailableTransportMethodsField = value
                    Me.RaisePropertyChanged("AvailableTransportMethods")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' This type has the same layout as AvailableSignMethod but no Extensions member. Enum and Int
    ''' have no Order and go first alphabetically, then Description with Order 2, giving Enum, Int,
    ''' Description on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Name:="AvailableTransportMethod")>  _
    Public Class AvailableTransportMethod
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Kept out of binary serialization like the other extension stores, so unknown elements
        ''' from the service do not survive a binary round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField matches the Enum data member, which may be left out of the message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EnumField As String

        ''' <summary>
        ''' No OptionalField here, so a binary stream lacking IntField fails to load. That mirrors
        ''' IsRequired on the Int data member.
        ''' </summary>
        Private IntField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' EmitDefaultValue false omits only Nothing. An empty string is not the default, so it is
        ''' still written as an empty element and reads back as an empty string rather than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property [Enum]() As String
            Get
                Return Me.EnumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EnumField, value) <> true) Then
                    Me.EnumField = value
                    Me.RaisePropertyChanged("Enum")
                End If
            End Set
        End Property

        ''' <summary>
        ''' If any array entry lacks Int, the exception ends deserialization of the whole enclosing
        ''' response, not just that entry, because each element is read as part of its parent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property [Int]() As Integer
            Get
                Return Me.IntField
            End Get
            Set
                ' The same value comparison as in AvailableSignMethod: only a different number
                ' raises Int.
                If (Me.IntField.Equals(value) <> true) Then
                    Me.IntField = value
                    Me.RaisePropertyChanged("Int")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order values only sort the members and need not be consecutive. No member here uses
        ''' Order 1, so Description with Order 2 still follows Int directly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same event helper as in the other contract types, with the same rule that the string
        ''' must match the property name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Response for the feedback-method listing. It is built like the transport response: Result
    ''' first, then an array of AvailableFeedbackMethod with Order 1, both omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Name:="GetAvailableFeedbackMethods_Response")>  _
    Public Class GetAvailableFeedbackMethods_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets binary streams without Result load with it left Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result

        ''' <summary>
        ''' When Nothing, the array is left out of the message. An empty array is still written, so
        ''' readers must handle both Nothing and zero length.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AvailableFeedbackMethodsField() As AvailableFeedbackMethod

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when the service sent no Result element, since the member is optional.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The response must carry Result before this array, because members are read in order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property AvailableFeedbackMethods() As AvailableFeedbackMethod()
            Get
                ' Returns the live array. Edits to its elements bypass PropertyChanged on this
                ' response.
                Return Me.AvailableFeedbackMethodsField
            End Get
            Set
                ' A new array reference raises the event, while changes to the elements of the
                ' current array do not.
                If (Object.ReferenceEquals(Me.AvailableFeedbackMethodsField, value) <> true) Then
                    Me.AvailableFeedbackMethodsField = value
                    Me.RaisePropertyChanged("AvailableFeedbackMethods")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' A separate contract type whose members are identical to AvailableTransportMethod: Enum, Int,
    ''' Description in that wire order. Changing either class does not affect the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Name:="AvailableFeedbackMethod")>  _
    Public Class AvailableFeedbackMethod
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Optional for binary deserialization, in line with the Enum data member being omittable
        ''' on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EnumField As String

        ''' <summary>
        ''' Not OptionalField, so binary streams must contain it, matching the required Int on the
        ''' wire.
        ''' </summary>
        Private IntField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Only a Nothing value is omitted. An empty string is still written and reads back as
        ''' empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property [Enum]() As String
            Get
                Return Me.EnumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EnumField, value) <> true) Then
                    Me.EnumField = value
                    Me.RaisePropertyChanged("Enum")
                End If
            End Set
        End Property

        ''' <summary>
        ''' A missing Int in any feedback entry fails deserialization of the whole
        ''' GetAvailableFeedbackMethods_Response.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property [Int]() As Integer
            Get
                Return Me.IntField
            End Get
            Set
                ' Compared by value, so repeating the current number raises nothing.
                If (Me.IntField.Equals(value) <> true) Then
                    Me.IntField = value
                    Me.RaisePropertyChanged("Int")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 2 places Description after Enum and Int, which have no Order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Response to a contingent query: an optional Result followed by an optional
    ''' ContingentRemaining with Order 1. Either may deserialize as Nothing, and only the Remaining
    ''' value inside ContingentRemaining is required.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Name:="GetContingent_Response")>  _
    Public Class GetContingent_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a binary stream without Result still load.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContingentField As ContingentRemaining

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Result is not required, so a message without it deserializes with this property Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property

        ''' <summary>
        ''' A Nothing Contingent is omitted from the message. Callers must check for Nothing before
        ''' reading Remaining.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Contingent() As ContingentRemaining
            Get
                Return Me.ContingentField
            End Get
            Set
                ' Only replacing the ContingentRemaining instance raises Contingent here. Changing
                ' Remaining on the current instance raises that object's own Remaining event, not
                ' this one.
                If (Object.ReferenceEquals(Me.ContingentField, value) <> true) Then
                    Me.ContingentField = value
                    Me.RaisePropertyChanged("Contingent")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' A single required Double named Remaining, with no Order. If the service sends the contingent
    ''' element at all, it must include Remaining.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Name:="ContingentRemaining")>  _
    Public Class ContingentRemaining
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Without OptionalField, binary deserialization expects this field in every stream.
        ''' </summary>
        Private RemainingField As Double

        ''' <summary>
        ''' Unknown child elements of the contingent element are kept here and written back on
        ''' re-serialization.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' A missing Remaining element fails deserialization. A zero Remaining is still written, so
        ''' a zero allowance never arrives as an absent element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Remaining() As Double
            Get
                ' Double holds fractional values. A new instance reads 0.0 until a value is set or
                ' deserialized.
                Return Me.RemainingField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0, so neither of
                ' those switches raises PropertyChanged.
                If (Me.RemainingField.Equals(value) <> true) Then
                    Me.RemainingField = value
                    ' Example: on a new instance, setting 0.0 raises nothing. Setting 2.5 raises
                    ' once, and setting 2.5 again raises nothing.
                    Me.RaisePropertyChanged("Remaining")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Response to an authentication check, carrying only an optional Result. No member is
    ''' required, so a response element with no children deserializes without error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Name:="CheckAuth_Response")>  _
    Public Class CheckAuth_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets binary streams without Result load with it left Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' An absent Result deserializes as Nothing rather than failing, so callers must test for
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set
                ' The reference check means assigning the Result instance already held raises no
                ' event.
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raised only from the Result setter, since Result is the sole data member of this type.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
