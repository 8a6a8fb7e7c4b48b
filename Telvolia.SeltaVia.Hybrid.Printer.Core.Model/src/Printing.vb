' Holds the print options for one correspondence and reports edits through two events:
' PropertyChanged for data binding, and Changed, whose Boolean argument is False only when
' DeliverAt changes and True for every other property. The setters follow two patterns.
' PaymentForm, Color, Duplex, Enveloping and TackAttachments store the value first and notify only
' on a real change. The rest raise Changed before storing and raise PropertyChanged on every
' assignment. The class can be written by binary serialization and as a data contract, and each
' public property is a contract member.
Imports System.Runtime.Serialization
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions

''' <summary>
''' Settings for how to print a correspondence
''' </summary>
<DataContract()>
<Serializable()> _
Public Class Printing
    Implements ComponentModel.INotifyPropertyChanged

#Region "Events"
    ''' <summary>
    ''' Marking the events NonSerialized keeps their subscribers out of binary serialization, so a
    ''' copy made that way starts with no listeners. Neither event is a DataMember, so data
    ''' contracts leave them out as well.
    ''' </summary>
    <NonSerialized()> _
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Changed fires only when a value actually differs. Every setter passes True except DeliverAt,
    ''' which passes False.
    ''' </summary>
    <NonSerialized()> Public Event Changed(ByVal price As Boolean)
#End Region

    ''' <summary>
    ''' Field initializers run on construction, but DataContractSerializer creates objects without
    ''' running them. A member missing from incoming data is therefore left at its type default; for
    ''' example, Active becomes False rather than True.
    ''' </summary>
    Private _active As Boolean = True
    Private _paymentForm As Boolean = False
    Private _borderless As Boolean = False
    Private _heavyPaper As Boolean = False
    Private _color As Boolean = False
    Private _duplex As Boolean = False
    Private _enveloping As Integer = 0
    Private _deliverBy As Integer = 0
    Private _deliverMethod As Integer = 0
    Private _notePaperWeight As Integer = 0
    Private _notePaperName As String = String.Empty
    Private _paper As Integer = 0
    ''' <summary>
    ''' Nothing for a DateTime is DateTime.MinValue, so an unset delivery time compares equal to
    ''' MinValue rather than being empty.
    ''' </summary>
    Private _deliverAt As DateTime = Nothing
    Private _tackAttachments As Boolean = False

    ''' <summary>
    ''' Hybridservice should run printjob
    ''' </summary>
    <DataMember()> _
    Public Property Active() As Boolean
        Get
            Return _active
        End Get
        Set(ByVal Value As Boolean)
            ' Changed is raised before the field is written, so a Changed handler that reads
            ' Active still sees the old value. PropertyChanged then follows on every set, even
            ' when the new value equals the old one.
            If _active <> Value Then
                RaiseEvent Changed(True)
            End If
            _active = Value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Active"))
        End Set
    End Property
    ''' <summary>
    ''' Print enclosing sheet with giro slip
    ''' </summary>
    <DataMember()> _
    Public Property PaymentForm() As Boolean
        Get
            Return _paymentForm
        End Get
        Set(ByVal Value As Boolean)
            ' The comparison is taken before storing so that the field can be written first and
            ' both events can fire afterwards, only on a real change. Handlers therefore read the
            ' new value.
            Dim changed As Boolean = False
            If _paymentForm <> Value Then
                changed = True
            End If
            _paymentForm = Value
            If changed = True Then
                RaiseEvent Changed(True)
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("PaymentForm"))

            End If
        End Set
    End Property
    ''' <summary>
    ''' No borders on paper
    ''' </summary>
    <DataMember()> _
    Public Property Borderless() As Boolean
        Get
            Return _borderless
        End Get
        Set(ByVal Value As Boolean)
            If _borderless <> Value Then
                RaiseEvent Changed(True)

            End If
            _borderless = Value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Borderless"))
        End Set
    End Property
    ''' <summary>
    ''' Use premium/heavy paper
    ''' </summary>
    <DataMember()> _
    Public Property HeavyPaper() As Boolean
        Get
            Return _heavyPaper
        End Get
        Set(ByVal Value As Boolean)
            If _heavyPaper <> Value Then
                RaiseEvent Changed(True)

            End If
            _heavyPaper = Value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("HeavyPaper"))
        End Set
    End Property
    ''' <summary>
    ''' Print in color
    ''' </summary>
    <DataMember()> _
    Public Property Color() As Boolean
        Get
            Return _color
        End Get
        Set(ByVal Value As Boolean)
            Dim changed As Boolean = False
            If _color <> Value Then
                changed = True

            End If
            _color = Value
            If changed = True Then
                RaiseEvent Changed(True)
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Color"))
            End If
        End Set
    End Property
    ''' <summary>
    ''' Print double sided
    ''' </summary>
    <DataMember()> _
    Public Property Duplex() As Boolean
        Get
            Return _duplex
        End Get
        Set(ByVal Value As Boolean)
            ' Duplex and Enveloping skip the whole block when the value is equal, so assigning the
            ' current value writes nothing and raises no event.
            If _duplex <> Value Then
                _duplex = Value
                RaiseEvent Changed(True)
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Duplex"))
            End If
        End Set
    End Property
    ''' <summary>
    ''' How should document be enveloped?
    ''' </summary>
    <DataMember()> _
    Public Property Enveloping() As Integer
        Get
            Return _enveloping
        End Get
        Set(ByVal Value As Integer)
            If _enveloping <> Value Then
                _enveloping = Value
                RaiseEvent Changed(True)
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Enveloping"))

            End If
        End Set
    End Property
    ''' <summary>
    ''' By which company will the printjob be delivered
    ''' </summary>
    <DataMember()> _
    Public Property DeliverBy() As Integer
        Get
            Return _deliverBy
        End Get
        Set(ByVal Value As Integer)
            If _deliverBy <> Value Then
                RaiseEvent Changed(True)

            End If
            _deliverBy = Value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("DeliverBy"))
        End Set
    End Property
    ''' <summary>
    ''' Delivery method
    ''' </summary>
    <DataMember()> _
    Public Property DeliverMethod() As Integer
        Get
            Return _deliverMethod
        End Get
        Set(ByVal Value As Integer)
            If _deliverMethod <> Value Then
                RaiseEvent Changed(True)

            End If
            _deliverMethod = Value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("DeliverMethod"))
        End Set
    End Property
    ''' <summary>
    ''' Type of notepaper
    ''' </summary>
    <DataMember()> _
    Public Property NotePaperWeight() As Integer
        Get
            Return _notePaperWeight
        End Get
        Set(ByVal Value As Integer)
            If _notePaperWeight <> Value Then
                RaiseEvent Changed(True)

            End If
            _notePaperWeight = Value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("NotePaperWeight"))
        End Set
    End Property
    ''' <summary>
    ''' Name of notepaper
    ''' </summary>
    <DataMember()> _
    Public Property NotePaperName() As String
        Get
            Return _notePaperName
        End Get
        Set(ByVal Value As String)
            ' Visual Basic string equality treats Nothing and an empty string as equal. Setting
            ' Nothing over the initial empty name therefore raises no Changed, yet the field then
            ' holds Nothing and PropertyChanged still fires.
            If Not _notePaperName = Value Then
                RaiseEvent Changed(True)
            End If
            _notePaperName = Value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("NotePaperName"))
        End Set
    End Property


    ''' <summary>
    ''' Paper type in Nox
    ''' </summary>
    <DataMember()> _
    Public Property Paper() As Integer
        Get
            Return _paper
        End Get
        Set(ByVal Value As Integer)
            If _paper <> Value Then
                RaiseEvent Changed(True)

            End If
            _paper = Value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Paper"))
        End Set
    End Property

    ''' <summary>
    ''' At what time should the document be delivered
    ''' </summary>
    <DataMember()> _
    Public Property DeliverAt() As DateTime
        Get
            Return _deliverAt
        End Get
        Set(ByVal Value As DateTime)
            ' This is the only setter that passes False to Changed. Like Active, it raises the
            ' event before storing, so a handler sees the previous time.
            If _deliverAt <> Value Then
                RaiseEvent Changed(False)
            End If
            _deliverAt = Value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("DeliverAt"))
        End Set
    End Property
    ''' <summary>
    ''' Follows the store-then-notify-on-change pattern of PaymentForm, so assigning the same value
    ''' again raises neither event.
    ''' </summary>
    <DataMember()> _
    Public Property TackAttachments() As Boolean
        Get
            Return _tackAttachments
        End Get
        Set(ByVal Value As Boolean)
            Dim changed As Boolean = False
            If _tackAttachments <> Value Then
                changed = True

            End If
            _tackAttachments = Value
            If changed = True Then
                RaiseEvent Changed(True)
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("TackAttachments"))

            End If

        End Set
    End Property
End Class
