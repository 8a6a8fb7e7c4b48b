Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Localization
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Xunit

Public Class LocalizationTests
    <Fact>
    Public Sub GetStringReturnsTheResourceText()
        ' Both texts are compared exactly, so any edit to these resource strings breaks this test.
        Assert.Equal("Speichern", LocalizationManager.GetString(ButtonEnum.Save))
        Assert.Equal("Es können nur PDF-Dateien verarbeitet werden.", LocalizationManager.GetString(ErrorEnum.NoPdfParameter))
    End Sub

    <Fact>
    Public Sub GetStringFallsBackToTheEnumNameWithoutAText()
        ' Placeholder has no text, so GetString returns the enum type name and member name joined
        ' by a dot.
        Assert.Equal("DataEnum.Placeholder", LocalizationManager.GetString(Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions.DataEnum.Placeholder))
    End Sub

    ''' <summary>
    ''' TelvoliaException takes its message from the Core.Definitions.ErrorEnum texts; the service
    ''' wraps unexpected faults as error 999.
    ''' </summary>
    <Fact>
    Public Sub TelvoliaExceptionMessageIsTheErrorText()
        Assert.Equal("Sie haben keinen Benutzernamen angegeben.", New TelvoliaException(Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions.ErrorEnum.UsernameIsMissing).Message)
        ' The exact match shows that the inner exception's own message does not enter Message. Any
        ' code-999 failure reads as the general error text.
        Assert.Equal("Es ist ein Fehler aufgetreten. Bitte versuchen Sie es später erneut.", New TelvoliaException(999, New Exception()).Message)
    End Sub
End Class
