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
