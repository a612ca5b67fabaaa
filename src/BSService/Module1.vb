Imports System.ServiceModel

Namespace BSService
Public Module Module1
    ''' <summary>
    ''' One client shared by the whole program, built from the config endpoint when the module is
    ''' first used.
    ''' </summary>
    Public ws As ServiceReference1.KPWSDLFileClient = New ServiceReference1.KPWSDLFileClient()

    ''' <summary>
    ''' Sends the five texts on the command line to the service and prints its reply.
    ''' </summary>
    Sub Main(ByVal args As String())
        Console.WriteLine(ws.AddData(args(0), args(1), args(2), args(3), args(4)))
    End Sub

End Module
End Namespace
