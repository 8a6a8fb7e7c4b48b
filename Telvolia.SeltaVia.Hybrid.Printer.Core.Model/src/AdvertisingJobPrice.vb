' Holds the recipient counts, the cost figures in net and VAT variants, and a credit balance
' (Contingent) for one job. All amounts and counts are set from outside; the class adds nothing
' up. Its only calculations are the three read-only members NotEnough, ContingentText and
' ChargeContingent, which compare ChargeFull with Contingent. Both the ChargeFull and the
' Contingent setters raise change events for all three, because each of them depends on both
' values. Every setter raises PropertyChanged for its own name after storing the value, without
' checking or comparing it.
Imports System.ComponentModel
Public Class AdvertisingJobPrice
    Implements INotifyPropertyChanged
#Region "Empfänger"
    ''' <summary>
    ''' Stored on its own, so it is never computed from RecipientsNational plus
    ''' RecipientsInternational; the caller has to keep the three counts consistent.
    ''' </summary>
    Private _recipients As Integer = 0
    ''' <summary>
    ''' Empfänger
    ''' </summary>
    Public Property Recipients As Integer
        Get
            Return _recipients
        End Get
        Set(value As Integer)
            _recipients = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Recipients"))
        End Set
    End Property
    Private _recipientsNational As Integer = 0
    ''' <summary>
    ''' Empfänger national
    ''' </summary>
    Public Property RecipientsNational As Integer
        Get
            Return _recipientsNational
        End Get
        Set(value As Integer)
            _recipientsNational = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("RecipientsNational"))
        End Set
    End Property
    Private _recipientsInternational As Integer = 0
    ''' <summary>
    ''' Empfänger international
    ''' </summary>
    Public Property RecipientsInternational As Integer
        Get
            Return _recipientsInternational
        End Get
        Set(value As Integer)
            _recipientsInternational = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("RecipientsInternational"))
        End Set
    End Property
#End Region
#Region "Kosten"
    ''' <summary>
    ''' The national and international postage are separate stored amounts. ChargeFull is not
    ''' derived from them or from the production cost.
    ''' </summary>
    Private _chargePortoNational As Double = 0
    ''' <summary>
    ''' Porto
    ''' </summary>
    Public Property ChargePortoNational As Double
        Get
            Return _chargePortoNational
        End Get
        Set(value As Double)
            _chargePortoNational = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargePortoNational"))
        End Set
    End Property
    Private _chargePortoInternational As Double = 0
    ''' <summary>
    ''' Porto
    ''' </summary>
    Public Property ChargePortoInternational As Double
        Get
            Return _chargePortoInternational
        End Get
        Set(value As Double)
            _chargePortoInternational = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargePortoInternational"))
        End Set
    End Property
    Private _chargeProduction As Double = 0
    ''' <summary>
    ''' Produktionskosten
    ''' </summary>
    Public Property ChargeProduction As Double
        Get
            Return _chargeProduction
        End Get
        Set(value As Double)
            _chargeProduction = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargeProduction"))
        End Set
    End Property
    ''' <summary>
    ''' Set by the caller as the total; it is the only cost value that the balance check reads.
    ''' </summary>
    Private _chargeFull As Double = 0
    ''' <summary>
    ''' Gesamtkosten
    ''' </summary>
    Public Property ChargeFull() As Double
        Get
            Return _chargeFull
        End Get
        Set(value As Double)
            _chargeFull = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargeFull"))
            ' NotEnough, ContingentText and ChargeContingent read ChargeFull, so bound views of
            ' them must be told to refresh here as well as in the Contingent setter.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ContingentText"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NotEnough"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargeContingent"))
        End Set
    End Property
    ''' <summary>
    ''' Process starts as True and Charge as False. Nothing here keeps the two flags exclusive, and
    ''' neither one feeds any value computed in this class.
    ''' </summary>
    Private _process As Boolean = True
    ''' <summary>
    ''' Wird innerhalb der Produktionskosten verrechnet
    ''' </summary>
    Public Property Process As Boolean
        Get
            Return _process
        End Get
        Set(value As Boolean)
            _process = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Process"))
        End Set
    End Property
    Private _charge As Boolean = False
    ''' <summary>
    ''' Wird zusätzlich verrechnet
    ''' </summary>
    Public Property Charge As Boolean
        Get
            Return _charge
        End Get
        Set(value As Boolean)
            _charge = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Charge"))
        End Set
    End Property
    Private _chargeTailoring As Double = 0
    ''' <summary>
    ''' Bearbeitungskosten
    ''' </summary>
    Public Property ChargeTailoring As Double
        Get
            Return _chargeTailoring
        End Get
        Set(value As Double)
            _chargeTailoring = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargeTailoring"))
        End Set
    End Property
    Private _chargeProcessingFee As Double = 0
    ''' <summary>
    ''' Gebühr
    ''' </summary>
    Public Property ChargeProcessingFee As Double
        Get
            Return _chargeProcessingFee
        End Get
        Set(value As Double)
            _chargeProcessingFee = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargeProcessingFee"))
        End Set
    End Property
    ''' <summary>
    ''' The VAT variants are stored separately and not derived from the net amounts, since no tax
    ''' rate exists in this class. Changing one raises only its own name.
    ''' </summary>
    Private _chargePortoNationalVAT As Double = 0
    ''' <summary>
    ''' Porto
    ''' </summary>
    Public Property ChargePortoNationalVAT As Double
        Get
            Return _chargePortoNationalVAT
        End Get
        Set(value As Double)
            _chargePortoNationalVAT = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargePortoNationalVAT"))
        End Set
    End Property
    Private _chargePortoInternationalVAT As Double = 0
    ''' <summary>
    ''' Porto
    ''' </summary>
    Public Property ChargePortoInternationalVAT As Double
        Get
            Return _chargePortoInternationalVAT
        End Get
        Set(value As Double)
            _chargePortoInternationalVAT = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargePortoInternationalVAT"))
        End Set
    End Property
    Private _chargeProductionVAT As Double = 0
    ''' <summary>
    ''' Produktionskosten
    ''' </summary>
    Public Property ChargeProductionVAT As Double
        Get
            Return _chargeProductionVAT
        End Get
        Set(value As Double)
            _chargeProductionVAT = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargeProductionVAT"))
        End Set
    End Property
    ''' <summary>
    ''' The balance check uses ChargeFull, not this value, so setting ChargeFullVAT raises no
    ''' balance-related events.
    ''' </summary>
    Private _chargeFullVAT As Double = 0
    ''' <summary>
    ''' Gesamtkosten
    ''' </summary>
    Public Property ChargeFullVAT As Double
        Get
            Return _chargeFullVAT
        End Get
        Set(value As Double)
            _chargeFullVAT = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargeFullVAT"))
        End Set
    End Property
    Private _chargeTailoringVAT As Double = 0
    ''' <summary>
    ''' Bearbeitungskosten
    ''' </summary>
    Public Property ChargeTailoringVAT As Double
        Get
            Return _chargeTailoringVAT
        End Get
        Set(value As Double)
            _chargeTailoringVAT = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargeTailoringVAT"))
        End Set
    End Property
    Private _chargeProcessingFeeVAT As Double = 0
    ''' <summary>
    ''' Gebühr
    ''' </summary>
    Public Property ChargeProcessingFeeVAT As Double
        Get
            Return _chargeProcessingFeeVAT
        End Get
        Set(value As Double)
            _chargeProcessingFeeVAT = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargeProcessingFeeVAT"))
        End Set
    End Property
    ''' <summary>
    ''' A separate copy of the enveloping choice with no text property; it does not follow
    ''' AdvertisingJob.Enveloping unless a caller copies it over.
    ''' </summary>
    Private _enveloping As Integer = 0
    Public Property Enveloping As Integer
        Get
            Return _enveloping
        End Get
        Set(value As Integer)
            _enveloping = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Enveloping"))
        End Set
    End Property
#End Region
#Region "Guthaben"
    Public ReadOnly Property NotEnough() As Boolean
        Get
            ' The comparison is strict. For example, with ChargeFull 120.5 and Contingent 100 the
            ' result is True, while with Contingent 120.5 it is False because an exact match
            ' counts as enough.
            Return ChargeFull > Contingent
        End Get
    End Property
    Public ReadOnly Property ContingentText() As String
        Get
            ' The text follows NotEnough, so it switches at the same strict boundary.
            If NotEnough Then
                Return "Ihr Guthaben weist einen Fehlbetrag zur Durchführung dieses Auftrages aus."
            Else
                Return "Ihr Guthaben weist zur Durchführung dieses Auftrages ein ausreichendes Guthaben aus."
            End If
        End Get
    End Property
    Public ReadOnly Property ChargeContingent() As Double
        Get
            ' Negative when the credit falls short. With ChargeFull 120.5 and Contingent 100 it
            ' gives -20.5, and with equal values it gives 0.
            Return Contingent - ChargeFull
        End Get
    End Property
    Private _contingent As Double = 0
    Public Property Contingent() As Double
        Get
            Return _contingent
        End Get
        Set(value As Double)
            _contingent = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Contingent"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ContingentText"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NotEnough"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ChargeContingent"))
        End Set
    End Property
    ''' <summary>
    ''' Not used by the balance check; only Contingent takes part in NotEnough and ChargeContingent.
    ''' </summary>
    Private _contingentVAT As Double = 0
    Public Property ContingentVAT() As Double
        Get
            Return _contingentVAT
        End Get
        Set(value As Double)
            _contingentVAT = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ContingentVAT"))
        End Set
    End Property
#End Region
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
