Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Handlers with this signature receive the outcome once an asynchronous VerificaLicenza call
''' finishes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.8.9037.0")>
Public Delegate Sub VerificaLicenzaCompletedEventHandler(ByVal sender As Object, ByVal e As VerificaLicenzaCompletedEventArgs)

<WebServiceBinding()>
Public Class ServizioAttivazioni
    Inherits SoapHttpClientProtocol

    Public Event VerificaLicenzaCompleted As VerificaLicenzaCompletedEventHandler

    <SoapDocumentMethod()>
    Public Function VerificaLicenza(ByVal Licenza As String) As Boolean
        ' Invoke blocks until the SOAP reply arrives and returns the reply values as an array,
        ' where element 0 holds the service's return value.
        Return CBool(Invoke("VerificaLicenza", New Object() {Licenza})(0))
    End Function

    Public Sub VerificaLicenzaAsync(ByVal Licenza As String)
        ' Returns at once, and OnVerificaLicenzaCompleted is called back when the reply arrives.
        InvokeAsync("VerificaLicenza", New Object() {Licenza}, AddressOf OnVerificaLicenzaCompleted)
    End Sub

    Private Sub OnVerificaLicenzaCompleted(ByVal arg As Object)
        ' Option Strict Off lets arg, typed Object, convert implicitly to InvokeCompletedEventArgs
        ' for the constructor.
        RaiseEvent VerificaLicenzaCompleted(Me, New VerificaLicenzaCompletedEventArgs(arg))
    End Sub
End Class

Public Class VerificaLicenzaCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal Chiamata As InvokeCompletedEventArgs)
        MyBase.New(Chiamata.Error, Chiamata.Cancelled, Chiamata.UserState)
        ' Keeps the raw reply array so that Result can read it later.
        results = Chiamata.Results
    End Sub

    Public ReadOnly Property Result As Boolean
        Get
            ' Throws if the call failed or was cancelled, so results is read only after a
            ' successful reply.
            RaiseExceptionIfNecessary()
            Return CBool(results(0))
        End Get
    End Property
End Class
