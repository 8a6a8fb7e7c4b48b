' Exception identified by an ErrorEnum value, whose Message is looked up on every read through
' Common.Resx.EnumResourceManager.GetString using that value.
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Common.Resx

Public Class TelvoliaException
    Inherits Exception

    Public Property ErrorEnum As ErrorEnum = Nothing
    Public Sub New(ByVal errorEnum As ErrorEnum)
        MyBase.New()
        Me.ErrorEnum = errorEnum
    End Sub

    Public Sub New(ByVal errorEnum As ErrorEnum, ByVal innerEx As Exception)
        ' The empty base message is never shown, because Message is overridden.
        MyBase.New(String.Empty, innerEx)
        Me.ErrorEnum = errorEnum
    End Sub

    Public Overrides ReadOnly Property Message As String
        Get
            Return Common.Resx.EnumResourceManager.GetString(Me.ErrorEnum)
        End Get
    End Property

End Class
