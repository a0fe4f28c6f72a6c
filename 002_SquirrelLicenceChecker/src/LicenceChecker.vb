' Declares a WCF service contract with two operations, Check and Register, each sending a key,
' name and email and returning a Boolean. VerifyClient is a client proxy for that contract. It
' inherits ClientBase, whose constructors set the endpoint either from application configuration
' or from a binding and address supplied in code. Each operation forwards its arguments unchanged
' to the base Channel.
Option Strict On
Option Explicit On


'''<summary>
'''IVerify
'''</summary>
<System.ServiceModel.ServiceContractAttribute(ConfigurationName:="LicenceChecker.IVerify"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Friend Interface IVerify
    
    ''' <summary>
    ''' The Action and ReplyAction URIs must match the service's SOAP actions, or messages will not
    ''' be dispatched.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IVerify/Check", ReplyAction:="http://tempuri.org/IVerify/CheckResponse")>  _
    Function Check(ByVal key As String, ByVal Name As String, ByVal Email As String) As Boolean
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IVerify/Register", ReplyAction:="http://tempuri.org/IVerify/RegisterResponse")>  _
    Function Register(ByVal Key As String, ByVal Name As String, ByVal Email As String) As Boolean
End Interface

<System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Friend Class VerifyClient
    Inherits System.ServiceModel.ClientBase(Of LicenceChecker.IVerify)
    Implements LicenceChecker.IVerify
    
    ''' <summary>
    ''' Takes the endpoint from configuration, which must define exactly one client endpoint for
    ''' this contract.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Needs no configuration file, since the binding and address come from the caller.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    Public Function Check(ByVal key As String, ByVal Name As String, ByVal Email As String) As Boolean Implements LicenceChecker.IVerify.Check
        ' Communication errors and service faults surface here as exceptions, not as a False
        ' result.
        Return MyBase.Channel.Check(key, Name, Email)
    End Function
    
    Public Function Register(ByVal Key As String, ByVal Name As String, ByVal Email As String) As Boolean Implements LicenceChecker.IVerify.Register
        Return MyBase.Channel.Register(Key, Name, Email)
    End Function
End Class
