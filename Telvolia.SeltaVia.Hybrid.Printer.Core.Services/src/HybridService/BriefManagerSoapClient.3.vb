Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
    End Class
    
End Namespace
