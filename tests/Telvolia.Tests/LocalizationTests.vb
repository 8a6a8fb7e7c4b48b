Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Localization
Imports Xunit

Public Class LocalizationTests
    <Fact>
    Public Sub GetStringFallsBackToTheEnumNameWithoutAText()
        Assert.Equal("ButtonEnum.Faq", LocalizationManager.GetString(ButtonEnum.Faq))
    End Sub
End Class
