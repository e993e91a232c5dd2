' Declares the completion callbacks for asynchronous calls on generated web service proxies, with
' one delegate for each of the three SMS operations and each of the three BugZilla operations. It
' also declares an enumeration of SQL transaction commands mapped for XML serialization. Each
' delegate receives the sender and a completion-arguments object specific to its operation.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace de.quatero.ftp
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SMS_LoginCompletedEventHandler(ByVal sender As Object, ByVal e As SMS_LoginCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SMS_SendCompletedEventHandler(ByVal sender As Object, ByVal e As SMS_SendCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SMS_VerbindungsLogCompletedEventHandler(ByVal sender As Object, ByVal e As SMS_VerbindungsLogCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub BugZilla_GetPosCompletedEventHandler(ByVal sender As Object, ByVal e As BugZilla_GetPosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub BugZilla_SetStatusCompletedEventHandler(ByVal sender As Object, ByVal e As BugZilla_SetStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub BugZilla_SendCompletedEventHandler(ByVal sender As Object, ByVal e As BugZilla_SendCompletedEventArgs)
    
    ''' <summary>
    ''' AnonymousType marks this as an inline schema type without a name of its own in the
    ''' SqlTransaction SOAP types namespace. With no XmlEnum attributes, each member's name is
    ''' written as its XML text, so renaming a member changes the value on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlTransaction", AnonymousType:=true)>  _
    Public Enum SqlTransactionType
        
        '''<remarks/>
        Begin
        
        '''<remarks/>
        Commit
        
        '''<remarks/>
        Rollback
        
        '''<remarks/>
        EnlistDTC
        
        '''<remarks/>
        Defect
    End Enum
End Namespace
