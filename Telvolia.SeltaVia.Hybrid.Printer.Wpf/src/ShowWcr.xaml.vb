Imports System.ComponentModel
Imports System.Windows

''' <summary>
''' Read-only window listing the processing instructions of one Wcr result as German text. The text
''' is rebuilt on every read of Result.
''' </summary>
Public Class ShowWcr
    Inherits Window
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Holds the result shown by the window. Only Init assigns it, so it stays Nothing until Init
    ''' runs, and GetResultText reads it again on every read of Result.
    ''' </summary>
    Private _result As Common.Wcr.Result

    ''' <summary>
    ''' Copies the WcrResult reference out of the given settings. A Nothing settings argument throws
    ''' a NullReferenceException on the member access. Calling Init again swaps in the new result
    ''' and raises the notification again, so the window can be reused for another result.
    ''' </summary>
    Public Sub Init(settings As Core.Model.Settings)
        ' A settings object whose WcrResult is Nothing is accepted here. GetResultText then shows
        ' its notice text instead of the instruction list.
        _result = settings.WcrResult
        ' Result has no setter, so this notification is the only way the OneWay binding re-reads
        ' it. Without it, text the binding read before Init would stay on screen.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Result"))
    End Sub
    ''' <summary>
    ''' The string "Result" passed in Init must match this property's name exactly. If the property
    ''' is renamed and the string is not, the binding gets no notification and keeps the old text
    ''' without any error.
    ''' </summary>
    Public ReadOnly Property Result As String
        Get
            ' Nothing is cached, so each binding read reflects the current _result.
            Return GetResultText()
        End Get
    End Property

    ''' <summary>
    ''' Maps True to "Ja" and False to "Nein". For example, Approve = True produces the line
    ''' "Benötigt Freigabe: Ja".
    ''' </summary>
    Private Function BooleanToText(value As Boolean) As String
        If value Then
            Return "Ja"
        End If
        Return "Nein"
    End Function
    ''' <summary>
    ''' Only 1 maps to the drop-in variant. Any other value, including 0 or negative numbers, shows
    ''' "nein".
    ''' </summary>
    Private Function IntegerToCertifiedText(value As Integer) As String
        ' Traced example: a DeliverMethod of 1 yields "Einschreiben: Einwurf", while a
        ' DeliverMethod of 2 yields "Einschreiben: nein".
        Select Case value
            Case 1
                Return "Einwurf"
            Case Else
                Return "nein"
        End Select
    End Function
    ''' <summary>
    ''' Only 20 shows C4. Every other value, including 0, falls back to the DIN long label.
    ''' </summary>
    Private Function IntegerToEnvelopeText(value As Integer) As String
        ' Traced example: an Enveloping of 20 yields "Kuvert: C4", while an Enveloping of 10
        ' yields "Kuvert: C5/6 (DINlang)".
        Select Case value
            Case 20
                Return "C4"
            Case Else
                Return "C5/6 (DINlang)"
        End Select
    End Function
    ''' <summary>
    ''' Builds the text as lines in a fixed order: the four top-level flags first, then the sections
    ''' from PRINTING through ATTACHMENTS. Most sections appear only when their Active flag is True,
    ''' and they open with a "-- NAME --" header line followed by their non-empty fields.
    ''' COPYEMAILADDRESSES, POSTMANAGER and ATTACHMENTS have no Active flag; they depend on a list
    ''' count or on a group name instead.
    ''' </summary>
    Private Function GetResultText() As String
        ' Reached before Init or when the settings carry no result. The user sees this notice
        ' instead of an empty box.
        If _result Is Nothing Then
            Return "Es wurde kein gültiger Weißtext erkannt!"
        End If

        ' From here on, every section object and both lists are read without a Nothing check. A
        ' result whose Printing, Sign or Attachments member is Nothing would throw here, not show
        ' text.
        Dim builder As New Text.StringBuilder

        ' Each flag is tri-state. Nothing means not specified and adds no line; only an explicit
        ' True or False is shown.
        If _result.Approve IsNot Nothing Then
            ' Value is only read after the IsNot Nothing test, because reading Value on an empty
            ' Nullable throws an InvalidOperationException.
            builder.AppendLine("Benötigt Freigabe: " & BooleanToText(_result.Approve.Value))
        End If
        If _result.IgnoreConsolidatedConsignment IsNot Nothing Then
            builder.AppendLine("Sammelsendung ignorieren: " & BooleanToText(_result.IgnoreConsolidatedConsignment.Value))
        End If
        If _result.Testmode IsNot Nothing Then
            builder.AppendLine("Testmodus: " & BooleanToText(_result.Testmode.Value))
        End If
        If _result.TackAttachments IsNot Nothing Then
            builder.AppendLine("Anlagen heften: " & BooleanToText(_result.TackAttachments.Value))
        End If

        ' section printing
        If _result.Printing.Active IsNot Nothing Then
            ' Only True shows the section. False leaves out the header and every field, even when
            ' fields hold values.
            If _result.Printing.Active Then
                ' The outer test rules out Nothing, and the inner If needs True. The same two-step
                ' pattern gates every section that has an Active flag.
                builder.AppendLine("-- PRINTING --")
                If _result.Printing.Color IsNot Nothing Then
                    builder.AppendLine("Farbe: " & BooleanToText(_result.Printing.Color.Value))
                End If
                If _result.Printing.DeliverAt IsNot Nothing Then
                    ' Unlike the Boolean fields, this value is not mapped. It is joined with & and
                    ' so appears in its default string form.
                    builder.AppendLine("Auslieferung am: " & _result.Printing.DeliverAt.Value)
                End If
                If _result.Printing.DeliverMethod IsNot Nothing Then
                    ' The label says Einschreiben, but the text comes from IntegerToCertifiedText.
                    ' Only the value 1 shows a delivery variant.
                    builder.AppendLine("Einschreiben: " & IntegerToCertifiedText(_result.Printing.DeliverMethod.Value))
                End If
                If _result.Printing.Duplex IsNot Nothing Then
                    builder.AppendLine("Duplex: " & BooleanToText(_result.Printing.Duplex.Value))
                End If
                If _result.Printing.Enveloping IsNot Nothing Then
                    ' Enveloping is a number here. IntegerToEnvelopeText turns it into one of two
                    ' envelope labels.
                    builder.AppendLine("Kuvert: " & IntegerToEnvelopeText(_result.Printing.Enveloping.Value))
                End If
                If _result.Printing.PaymentForm IsNot Nothing Then
                    builder.AppendLine("Überweisungsträger: " & BooleanToText(_result.Printing.PaymentForm.Value))
                End If
                ' This line appears only inside the PRINTING block, so it is hidden whenever
                ' printing is not active.
                If _result.Duplicate.Active IsNot Nothing Then
                    builder.AppendLine("Gleiche Empfänger zusammenführen: " & BooleanToText(_result.Duplicate.Active.Value))
                End If
            End If
        End If

        'sign 
        If _result.Sign.Active IsNot Nothing Then
            ' The SIGN fields are printed raw under English labels, with no German mapping.
            If _result.Sign.Active Then
                builder.AppendLine("-- SIGN --")
                If _result.Sign.DocumentType IsNot Nothing Then
                    builder.AppendLine("DocumentType: " & _result.Sign.DocumentType.Value)
                End If
                If _result.Sign.SignMethod IsNot Nothing Then
                    builder.AppendLine("SignMethod: " & _result.Sign.SignMethod.Value)
                End If
                If _result.Sign.Transport IsNot Nothing Then
                    builder.AppendLine("Transport: " & _result.Sign.Transport.Value)
                End If
            End If
        End If

        ' signature
        If _result.Signature.Active IsNot Nothing Then
            If _result.Signature.Active Then
                builder.AppendLine("-- SIGNATURE --")
                If _result.Signature.Color IsNot Nothing Then
                    ' Signature.Color is appended as is. Printing.Color, by contrast, goes through
                    ' BooleanToText.
                    builder.AppendLine("Farbe: " & _result.Signature.Color.Value)
                End If
                ' String fields use IsNullOrWhiteSpace, so a blank or whitespace value is dropped
                ' just like Nothing.
                If Not String.IsNullOrWhiteSpace(_result.Signature.SignatureImage) Then
                    ' The image value is shown verbatim, whatever length it has.
                    builder.AppendLine("SignatureImage: " & _result.Signature.SignatureImage)
                End If
                If _result.Signature.SignatureMode IsNot Nothing Then
                    builder.AppendLine("SignatureMode: " & _result.Signature.SignatureMode.Value)
                End If
                If Not String.IsNullOrWhiteSpace(_result.Signature.SignaturePosition) Then
                    builder.AppendLine("SignaturePosition: " & _result.Signature.SignaturePosition)
                End If
                If Not String.IsNullOrWhiteSpace(_result.Signature.SignatureTag) Then
                    builder.AppendLine("SignatureTag: " & _result.Signature.SignatureTag)
                End If
                If _result.Signature.SignatureType IsNot Nothing Then
                    builder.AppendLine("SignatureType: " & _result.Signature.SignatureType.Value)
                End If
                If Not String.IsNullOrWhiteSpace(_result.Signature.Signer) Then
                    builder.AppendLine("Signer: " & _result.Signature.Signer)
                End If
                If _result.Signature.Zoom IsNot Nothing Then
                    builder.AppendLine("Zoom: " & _result.Signature.Zoom.Value)
                End If
            End If
        End If

        ' printcopy
        If _result.PrintCopy.Active IsNot Nothing Then
            If _result.PrintCopy.Active Then
                builder.AppendLine("-- PRINTCOPY --")
                If _result.PrintCopy.Copies IsNot Nothing Then
                    ' Copies is joined raw. For example, a value of 2 gives "Kopien: 2".
                    builder.AppendLine("Kopien: " & _result.PrintCopy.Copies.Value)
                End If
                If Not String.IsNullOrWhiteSpace(_result.PrintCopy.Printer) Then
                    builder.AppendLine("Drucker: " & _result.PrintCopy.Printer)
                End If
                If _result.PrintCopy.ProofOfDelivery IsNot Nothing Then
                    ' This uses the same German label as the FILING line further down. Only the
                    ' section header above each one tells the two apart.
                    builder.AppendLine("Versandnachweis: " & BooleanToText(_result.PrintCopy.ProofOfDelivery.Value))
                End If
            End If
        End If

        ' circular
        If _result.Circular.Active IsNot Nothing Then
            If _result.Circular.Active Then
                builder.AppendLine("-- CIRCULAR --")
                If _result.Circular.Attachments IsNot Nothing Then
                    builder.AppendLine("Anhänge: " & BooleanToText(_result.Circular.Attachments.Value))
                End If
                If _result.Circular.PageCount IsNot Nothing Then
                    ' PageCount is shown as a number under the label "Seitentrenner".
                    builder.AppendLine("Seitentrenner: " & _result.Circular.PageCount.Value)
                End If
                If Not String.IsNullOrWhiteSpace(_result.Circular.PageMark) Then
                    builder.AppendLine("Weißtextfeld: " & _result.Circular.PageMark)
                End If
            End If
        End If

        ' filing
        If _result.Filing.Active IsNot Nothing Then
            If _result.Filing.Active Then
                ' The FILING fields mix two kinds of check: a string check for Path and Nothing
                ' checks for the two Boolean flags.
                builder.AppendLine("-- FILING --")
                If Not String.IsNullOrWhiteSpace(_result.Filing.Path) Then
                    builder.AppendLine("Ordner: " & _result.Filing.Path)
                End If
                If _result.Filing.PdfA IsNot Nothing Then
                    builder.AppendLine("Pdf/A: " & BooleanToText(_result.Filing.PdfA.Value))
                End If
                If _result.Filing.ProofOfDelivery IsNot Nothing Then
                    builder.AppendLine("Versandnachweis: " & BooleanToText(_result.Filing.ProofOfDelivery.Value))
                End If
            End If
        End If

        ' copies
        If _result.Copies.Active IsNot Nothing Then
            If _result.Copies.Active Then
                ' These four lines have no per-field check. In VB, & turns Nothing into an empty
                ' string, so a missing value shows only the label.
                builder.AppendLine("-- COPIES --")
                ' For example, a Count of 3 gives "Anzahl: 3". A missing Count gives just "Anzahl:
                ' ".
                builder.AppendLine("Anzahl: " & _result.Copies.Count)
                builder.AppendLine("Wasserzeichen: " & _result.Copies.Text)
                builder.AppendLine("Schriftgröße: " & _result.Copies.FontSize)
                builder.AppendLine("Schreitfarbe: " & _result.Copies.Color)
            End If
        End If

        ' email
        If _result.Email.Active IsNot Nothing Then
            If _result.Email.Active Then
                ' The header is written even when every EMAIL field below is blank. In that case
                ' the section consists of the header line alone.
                builder.AppendLine("-- EMAIL --")
                ' Only the presence of each body is reported, never its content.
                If Not String.IsNullOrWhiteSpace(_result.Email.BodyHtml) Then
                    builder.AppendLine("Html: vorhanden")
                End If
                If Not String.IsNullOrWhiteSpace(_result.Email.BodyText) Then
                    builder.AppendLine("Plain: vorhanden")
                End If
                If Not String.IsNullOrWhiteSpace(_result.Email.Recipient) Then
                    builder.AppendLine("Empfänger: " & _result.Email.Recipient)
                End If
                If Not String.IsNullOrWhiteSpace(_result.Email.Sender) Then
                    builder.AppendLine("Absender: " & _result.Email.Sender)
                End If
                If Not String.IsNullOrWhiteSpace(_result.Email.Subject) Then
                    builder.AppendLine("Betreff: " & _result.Email.Subject)
                End If
            End If
        End If

        ' copy email addresses
        If _result.CopyEmailAddresses.Count > 0 Then
            ' This block does not depend on EMAIL being active, so copy addresses are listed even
            ' when the EMAIL section is hidden. For example, two entries produce the header
            ' followed by two "Empfänger: " lines.
            builder.AppendLine("-- COPYEMAILADDRESSES --")
            For Each email As String In _result.CopyEmailAddresses
                ' Entries are not checked for blanks. An empty string in the list still produces a
                ' bare "Empfänger: " line.
                builder.AppendLine("Empfänger: " & email)
            Next
        End If

        ' fax
        If _result.Fax.Active IsNot Nothing Then
            If _result.Fax.Active Then
                ' Only Recipient and Sender are listed for FAX, and each is dropped when it is
                ' blank.
                builder.AppendLine("-- FAX --")
                If Not String.IsNullOrWhiteSpace(_result.Fax.Recipient) Then
                    builder.AppendLine("Empfänger: " & _result.Fax.Recipient)
                End If
                If Not String.IsNullOrWhiteSpace(_result.Fax.Sender) Then
                    builder.AppendLine("Absender: " & _result.Fax.Sender)
                End If
            End If
        End If

        ' sms
        If _result.Sms.Active IsNot Nothing Then
            If _result.Sms.Active Then
                builder.AppendLine("-- SMS --")
                If Not String.IsNullOrWhiteSpace(_result.Sms.Message) Then
                    ' As with the EMAIL bodies, only the presence of the message is reported,
                    ' never its text.
                    builder.AppendLine("Nachricht: vorhanden")
                End If
                If Not String.IsNullOrWhiteSpace(_result.Sms.Recipient) Then
                    builder.AppendLine("Empfänger: " & _result.Sms.Recipient)
                End If
                If Not String.IsNullOrWhiteSpace(_result.Sms.Sender) Then
                    builder.AppendLine("Absender: " & _result.Sms.Sender)
                End If
                If _result.Sms.Type IsNot Nothing Then
                    ' Type is shown as a raw value, without any mapping.
                    builder.AppendLine("Typ: " & _result.Sms.Type.Value)
                End If
            End If
        End If

        ' postmanager
        If Not String.IsNullOrWhiteSpace(_result.PostManager.Group) Then
            ' A blank Group hides the whole POSTMANAGER section, including cost object and paper
            ' fields that do hold values.
            builder.AppendLine("-- POSTMANAGER --")
            If Not String.IsNullOrWhiteSpace(_result.PostManager.Group) Then
                ' Inside this block Group is already known to be non-blank, so the Gruppe line is
                ' always the first line after the header.
                builder.AppendLine("Gruppe: " & _result.PostManager.Group)
            End If
            If Not String.IsNullOrWhiteSpace(_result.PostManager.CostObjectType0) Then
                builder.AppendLine("Kostenstelle: " & _result.PostManager.CostObjectType0)
            End If
            If Not String.IsNullOrWhiteSpace(_result.PostManager.CostObjectType1) Then
                builder.AppendLine("Kostenträger: " & _result.PostManager.CostObjectType1)
            End If
            If Not String.IsNullOrWhiteSpace(_result.PostManager.PaperFirstPage) Then
                builder.AppendLine("eBriefPapier 1.Seite: " & _result.PostManager.PaperFirstPage)
            End If
            If Not String.IsNullOrWhiteSpace(_result.PostManager.PaperAllOtherPages) Then
                builder.AppendLine("eBriefPapier Folgeseiten: " & _result.PostManager.PaperAllOtherPages)
            End If
        End If

        ' attachments
        If _result.Attachments.Count > 0 Then
            ' This section needs only a non-empty list and has no Active flag.
            builder.AppendLine("-- ATTACHMENTS --")
            For Each attachment As Common.Wcr.Attachment In _result.Attachments
                ' Each line has the form file plus copy count in parentheses. For example, File
                ' "a.pdf" with Copies 2 gives "Anhang: a.pdf (2)".
                builder.AppendLine("Anhang: " & attachment.File & " (" & attachment.Copies & ")")
            Next
        End If

        ' Every section ends in a line break, so the text always ends with one unless no line was
        ' added.
        Return builder.ToString()
    End Function

    ''' <summary>
    ''' Raised only by Init, and always with the property name "Result".
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' If the icon resource cannot be read, the exception is swallowed and the window keeps its
    ''' default icon.
    ''' </summary>
    Private Sub ShowWcr_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            ' The pack URI names the component assembly and the image path. If either does not
            ' resolve, GetResourceStream or the call after it throws, and the Catch below handles
            ' it.
            Using stream = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                ' OnLoad makes BitmapFrame read the whole image when it is created. The icon
                ' therefore still works after the Using block closes the stream.
                Icon = System.Windows.Media.Imaging.BitmapFrame.Create(stream, System.Windows.Media.Imaging.BitmapCreateOptions.IgnoreColorProfile, System.Windows.Media.Imaging.BitmapCacheOption.OnLoad)
                stream.Dispose()
            End Using
        Catch ex As Exception
            Return
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only where the XAML attaches it to a
    ''' control's Click event.
    ''' </summary>
    Private Sub Button_Click_1(sender As Object, e As RoutedEventArgs)
        Close()
    End Sub
End Class
