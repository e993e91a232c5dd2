' Declares the handler signature for the completion event of an asynchronous XkatCall on a
' generated web service proxy.
Option Strict On
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Xml.Serialization

Namespace BratavanWSDL
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub XkatCallCompletedEventHandler(ByVal sender As Object, ByVal e As XkatCallCompletedEventArgs)
    
End Namespace
