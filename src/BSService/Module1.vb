Imports System.ServiceModel

Namespace BSService
Public Module Module1
    ''' <summary>
    ''' One client shared by the whole program, built from the config endpoint when the module is
    ''' first used.
    ''' </summary>
    Public ws As ServiceReference1.KPWSDLFileClient = New ServiceReference1.KPWSDLFileClient()

End Module
End Namespace
