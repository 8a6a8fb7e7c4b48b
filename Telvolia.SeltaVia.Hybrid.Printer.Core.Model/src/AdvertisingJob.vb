' Holds the settings of one print job: the document file, the CSV file, two attachments, the print
' options, the own-paper choice and a nested price object. Each setter stores its value and then
' raises PropertyChanged with the property's name, so bound views can refresh. The setters of
' Color, Duplex and Enveloping also raise the event for their matching text property, because
' those texts are computed from the field and have no setter of their own. No setter checks its
' input or compares it with the old value.
Imports System.ComponentModel
Public Class AdvertisingJob
    Implements INotifyPropertyChanged
    Private _file As String
    ''' <summary>
    ''' Pfad zur Datei
    ''' </summary>
    Public Property File() As String
        Get
            Return _file
        End Get
        Set(value As String)
            _file = value
            ' Raised on every assignment, even when the new path equals the old one; the same
            ' holds for every setter in this class.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("File"))
        End Set
    End Property
    Private _csv As String
    ''' <summary>
    ''' Pfad zur CSV Datei
    ''' </summary>
    Public Property CSV() As String
        Get
            Return _csv
        End Get
        Set(value As String)
            _csv = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CSV"))
        End Set
    End Property
    Private _attachment1 As String
    ''' <summary>
    ''' Pfad zum 1. Anhang
    ''' </summary>
    Public Property Attachment1() As String
        Get
            Return _attachment1
        End Get
        Set(value As String)
            _attachment1 = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Attachment1"))
        End Set
    End Property
    Private _attachment2 As String
    ''' <summary>
    ''' Pfad zum 2. Anhang
    ''' </summary>
    Public Property Attachment2() As String
        Get
            Return _attachment2
        End Get
        Set(value As String)
            _attachment2 = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Attachment2"))
        End Set
    End Property
    ''' <summary>
    ''' Defaults to False, so a new job reads as black and white until Color is set.
    ''' </summary>
    Private _color As Boolean = False
    ''' <summary>
    ''' Farbe
    ''' </summary>
    Public Property Color As Boolean
        Get
            Return _color
        End Get
        Set(value As Boolean)
            _color = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Color"))
            ' ColorText has no field or setter, so without this second event a bound ColorText
            ' would keep showing the old text after Color changes.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ColorText"))
        End Set
    End Property
    Private _duplex As Boolean = False
    ''' <summary>
    ''' Duplex
    ''' </summary>
    Public Property Duplex As Boolean
        Get
            Return _duplex
        End Get
        Set(value As Boolean)
            _duplex = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Duplex"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DuplexText"))
        End Set
    End Property
    ''' <summary>
    ''' Only the value 0 is told apart by EnvelopingText, and any other Integer is treated as the C4
    ''' choice; the setter stores whatever it gets.
    ''' </summary>
    Private _enveloping As Integer = 0
    ''' <summary>
    ''' Kuvertieren
    ''' </summary>
    Public Property Enveloping As Integer
        Get
            Return _enveloping
        End Get
        Set(value As Integer)
            _enveloping = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Enveloping"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("EnvelopingText"))
        End Set
    End Property
    ''' <summary>
    ''' HeavyPaper and Borderless have no text property, so their setters raise only their own name.
    ''' </summary>
    Private _heavyPaper As Boolean = False
    ''' <summary>
    ''' Papier schwerer
    ''' </summary>
    Public Property HeavyPaper As Boolean
        Get
            Return _heavyPaper
        End Get
        Set(value As Boolean)
            _heavyPaper = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("HeavyPaper"))
        End Set
    End Property
    Private _borderless As Boolean = False
    ''' <summary>
    ''' Randlos drucken
    ''' </summary>
    Public Property Borderless As Boolean
        Get
            Return _borderless
        End Get
        Set(value As Boolean)
            _borderless = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Borderless"))
        End Set
    End Property
    ''' <summary>
    ''' The setter does not check the range given in the summary below; any Integer, including 3 or
    ''' -1, is stored and announced.
    ''' </summary>
    Private _notePaper As Integer = 0
    ''' <summary>
    ''' 0 = nach der ersten, 1 = vor der letzten, 2 kein
    ''' </summary>
    Public Property NotePaper As Integer
        Get
            Return _notePaper
        End Get
        Set(value As Integer)
            _notePaper = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NotePaper"))
        End Set
    End Property
    Private _notePaperFirstPage As String
    ''' <summary>
    ''' Pfad zur Notepapier erste Seite
    ''' </summary>
    Public Property NotePaperFirstPage() As String
        Get
            Return _notePaperFirstPage
        End Get
        Set(value As String)
            _notePaperFirstPage = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NotePaperFirstPage"))
        End Set
    End Property
    Private _ownPaper As String
    ''' <summary>
    ''' Choosing Paper letter bleached or sun
    ''' </summary>
    Public Property OwnPaper() As String
        Get
            Return _ownPaper
        End Get
        Set(value As String)
            _ownPaper = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("OwnPaper"))
        End Set
    End Property
    ''' <summary>
    ''' Starts at 80, so a job that never sets a weight still reports 80.
    ''' </summary>
    Private _ownPaperWeight As Integer = 80
    ''' <summary>
    ''' Choosing Weight
    ''' </summary>
    Public Property OwnPaperWeight() As Integer
        Get
            Return _ownPaperWeight
        End Get
        Set(value As Integer)
            _ownPaperWeight = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("OwnPaperWeight"))
        End Set
    End Property
    ''' <summary>
    ''' Created with the job, so Price is not Nothing unless a caller assigns Nothing.
    ''' </summary>
    Private _price As New AdvertisingJobPrice
    ''' <summary>
    ''' Preis
    ''' </summary>
    Public Property Price() As AdvertisingJobPrice
        Get
            Return _price
        End Get
        Set(value As AdvertisingJobPrice)
            ' Replacing the price object raises only "Price" here; changes made inside the price
            ' object are raised on that object's own PropertyChanged, not on this job's.
            _price = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Price"))
        End Set
    End Property
    ''' <summary>
    ''' Farbangabe als Text
    ''' </summary>
    Public ReadOnly Property ColorText As String
        Get
            If Me.Color Then
                Return "Farbe"
            Else
                Return "Schwarz / Weiß"
            End If
        End Get
    End Property
    Public ReadOnly Property DuplexText As String
        Get
            If Me.Duplex Then
                Return "Duplex (zweiseitig)"
            Else
                Return "Simplex (einseitig)"
            End If
        End Get
    End Property
    Public ReadOnly Property EnvelopingText As String
        Get
            ' For example, Enveloping = 0 gives "C5/6 (DINlang)", while 1, 2 or -1 all give "C4
            ' (ab 10 Blatt auto.)".
            If Me.Enveloping = 0 Then
                Return "C5/6 (DINlang)"
            Else
                Return "C4 (ab 10 Blatt auto.)"
            End If
        End Get
    End Property
    Private _showUSt As Boolean = False
    ''' <summary>
    ''' A plain flag with no summary; nothing in this class reads it, and it affects none of the
    ''' computed texts.
    ''' </summary>
    Public Property ShowUSt() As Boolean
        Get
            Return _showUSt
        End Get
        Set(value As Boolean)
            _showUSt = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ShowUSt"))
        End Set
    End Property
    ''' <summary>
    ''' VB's RaiseEvent does nothing when there are no handlers, so the setters work on a job that
    ''' nothing is bound to.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
