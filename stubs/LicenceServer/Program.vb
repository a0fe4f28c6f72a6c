' Stand-in for the licence server, which is not to be had. It serves the contract the program's
' VerifyClient calls (IVerify over basicHttpBinding) and always refuses: Check and Register
' return False. Each request is printed on one line.
Option Strict On
Option Explicit On

Imports System.Configuration
Imports System.ServiceModel

''' <summary>
''' The contract as the client sees it: name IVerify in http://tempuri.org/. The parameter names
''' are part of the messages, so they are spelled as in the client.
''' </summary>
<ServiceContract(Name:="IVerify", Namespace:="http://tempuri.org/")>
Public Interface IVerify
    <OperationContract(Action:="http://tempuri.org/IVerify/Check", ReplyAction:="http://tempuri.org/IVerify/CheckResponse")>
    Function Check(ByVal key As String, ByVal Name As String, ByVal Email As String) As Boolean

    <OperationContract(Action:="http://tempuri.org/IVerify/Register", ReplyAction:="http://tempuri.org/IVerify/RegisterResponse")>
    Function Register(ByVal Key As String, ByVal Name As String, ByVal Email As String) As Boolean
End Interface

''' <summary>
''' Refuses every request and prints it.
''' </summary>
Public Class Verify
    Implements IVerify

    Public Function Check(ByVal key As String, ByVal Name As String, ByVal Email As String) As Boolean Implements IVerify.Check
        Console.WriteLine("Check: name={0}, email={1}, key={2} -> refused", Name, Email, key)
        Return False
    End Function

    Public Function Register(ByVal Key As String, ByVal Name As String, ByVal Email As String) As Boolean Implements IVerify.Register
        Console.WriteLine("Register: name={0}, email={1}, key={2} -> refused", Name, Email, Key)
        Return False
    End Function
End Class

Module Program
    Private Const DefaultAddress As String = "http://localhost:8733/LicenceChecker/Verify"

    ''' <summary>
    ''' Listens at the first argument, else at appSettings "Address", else at DefaultAddress, until
    ''' Enter is pressed. With no console input (stdin closed) it runs until it is killed.
    ''' </summary>
    Sub Main(ByVal args As String())
        Dim address As String = If(args.Length > 0, args(0), ConfigurationManager.AppSettings("Address"))
        If String.IsNullOrEmpty(address) Then
            address = DefaultAddress
        End If

        Dim host As New ServiceHost(GetType(Verify), New Uri(address))
        host.AddServiceEndpoint(GetType(IVerify), New BasicHttpBinding(), "")
        host.Open()
        Console.WriteLine("listening on {0}", address)

        If Console.ReadLine() Is Nothing Then
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End If
        host.Close()
    End Sub
End Module
