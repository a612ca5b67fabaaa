' Defines a client proxy for a SOAP service with a single operation, AddData, which takes five
' strings and returns one string. KPWSDLFile is the service contract. AddDataRequest and
' AddDataResponse shape the message bodies. KPWSDLFileClient sends calls over a WCF channel.
' Callers can either fill in an AddDataRequest themselves or pass five strings to the convenience
' overload, which builds the request, sends it through the contract method, and returns only the
' reply's returnstr.
Option Strict On
Option Explicit On

Imports System.ServiceModel

Namespace ServiceReference1
    
    ''' <summary>
    ''' ConfigurationName is the key WCF uses to find this contract's endpoint in the application
    ''' configuration.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://www.example.org/KPWSDLFile/", ConfigurationName:="ServiceReference1.KPWSDLFile")>  _
    Public Interface KPWSDLFile
        
        ''' <summary>
        ''' A ReplyAction of "*" means the client accepts a reply regardless of the SOAP action
        ''' header it carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.example.org/KPWSDLFile/AddData", ReplyAction:="*")>  _
        Function AddData(ByVal request As Servicephp.ServiceReference1.AddDataRequest) As Servicephp.ServiceReference1.AddDataResponse
    End Interface
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AddDataRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)>  _
        Public bsmystr1 As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)>  _
        Public bsmystr2 As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=2)>  _
        Public bsmystr3 As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=3)>  _
        Public bsmystr4 As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=4)>  _
        Public bsmystr5 As String
        
        ''' <summary>
        ''' Leaves all five fields Nothing, so the caller must set them before sending.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order matches the Order values 0 to 4, which set the sequence of the elements
        ''' in the message body.
        ''' </summary>
        Public Sub New(ByVal bsmystr1 As String, ByVal bsmystr2 As String, ByVal bsmystr3 As String, ByVal bsmystr4 As String, ByVal bsmystr5 As String)
            MyBase.New
            Me.bsmystr1 = bsmystr1
            Me.bsmystr2 = bsmystr2
            Me.bsmystr3 = bsmystr3
            Me.bsmystr4 = bsmystr4
            Me.bsmystr5 = bsmystr5
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AddDataResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)>  _
        Public returnstr As String
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class KPWSDLFileClient
        Inherits System.ServiceModel.ClientBase(Of Servicephp.ServiceReference1.KPWSDLFile)
        Implements Servicephp.ServiceReference1.KPWSDLFile
        
        ''' <summary>
        ''' Uses the configured endpoint for this contract. ClientBase throws if configuration has
        ''' no matching endpoint, or has several and none is chosen by name.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address given here replaces the one in the named endpoint configuration, while that
        ''' entry's binding is still used.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, because both the binding and the address are supplied in
        ''' code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AddData(ByVal request As Servicephp.ServiceReference1.AddDataRequest) As Servicephp.ServiceReference1.AddDataResponse Implements Servicephp.ServiceReference1.KPWSDLFile.AddData
            ' ClientBase opens the channel on first use. Faults and communication errors from the
            ' service propagate to the caller.
            Return MyBase.Channel.AddData(request)
        End Function
        
        ''' <summary>
        ''' Takes five strings and returns the reply's single string. Nothing passed in any argument
        ''' is copied into the request unchanged.
        ''' </summary>
        Public Function AddData(ByVal bsmystr1 As String, ByVal bsmystr2 As String, ByVal bsmystr3 As String, ByVal bsmystr4 As String, ByVal bsmystr5 As String) As String
            Dim inValue As Servicephp.ServiceReference1.AddDataRequest = New Servicephp.ServiceReference1.AddDataRequest()
            inValue.bsmystr1 = bsmystr1
            inValue.bsmystr2 = bsmystr2
            inValue.bsmystr3 = bsmystr3
            inValue.bsmystr4 = bsmystr4
            inValue.bsmystr5 = bsmystr5
            ' Calling through the KPWSDLFile interface routes the request to the message-contract
            ' method above, which sends it over the channel.
            Dim retVal As Servicephp.ServiceReference1.AddDataResponse = CType(Me,Servicephp.ServiceReference1.KPWSDLFile).AddData(inValue)
            Return retVal.returnstr
        End Function
    End Class
End Namespace
