' Stand-in for Syncfusion.Licensing.SyncfusionLicenseProvider: takes the key the caller passes and validates none.
Namespace Syncfusion.Licensing

    Public Class SyncfusionLicenseProvider

        Public Shared Sub RegisterLicense(licenseKey As String)
        End Sub

    End Class

End Namespace
