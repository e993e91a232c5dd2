' Builds and runs SQL Server DDL that creates or drops procedures, functions and views whose
' bodies live in a loaded assembly, converts enum codes between plain integers and the
' NotebookAbgleich SOAP enum types, and wraps two web service proxies. An evrovanRegisterAssembly
' is built with the assembly's external name and two procedure names, collects
' evrovanBASERegisterAssemblyElement objects through AddElement, and then sends one CREATE or DROP
' per element over a shared SqlConnection. Each element writes its own statement from ProcType,
' NameZiel, ParameterList and ReturnTyp. The module's Convert functions map each value through a
' Select Case. The two service classes call BrinoTec.ServiceInit in their constructors.
Imports System.Web
Imports System.IO.Compression
Imports System.Net.Sockets
Imports System.Data.SqlClient

Imports System.Web.Services


''' <summary>
''' Groups the elements of one assembly so that they can be created or dropped together in a single
''' pass, using either a fresh in-process connection or one supplied by the caller.
''' </summary>
Public Class evrovanRegisterAssembly

    ' Klasse zum, äh ja, Registrierung der Assembly

    Protected Property ExternalName As String
    'was ist die Assemblyname von BASE?

    Protected Property NameRegister As String
    ' unter welchem Namen sollen die Sub´s im Programm so zur Verfügung stehen?


    Protected Property NameUnregister As String

    ''' <summary>
    ''' Keeps elements in the order AddElement was called, and both the register and unregister
    ''' loops walk them in that order. The VB Collection accepts the same element more than once,
    ''' and a duplicate would be sent a second CREATE or DROP.
    ''' </summary>
    Private objCol As New Collection ' Hier Liste aller Elemente

    Public Sub AddElement(ByVal E As evrovanBASERegisterAssemblyElement)
        ' This overwrites any ExternalName set by the element's constructor.
        ' evrovanRegisterFunctionAssembly sets it to FunctionNameInAssembly.
        E.ExternalName = Me.ExternalName
        objCol.Add(E)
    End Sub
    ''' <summary>
    ''' Only stores the three names and touches no database. Nothing is created until
    ''' RegisterAssembly runs.
    ''' </summary>
    Public Sub New(AssemblyExternalName As String, NameStoredFürRegister As String, NameStoredFürUnregister As String)
        Me.ExternalName = AssemblyExternalName
        Me.NameRegister = NameStoredFürRegister
        Me.NameUnregister = NameStoredFürUnregister
    End Sub

    Public Sub RegisterAssembly()
        Dim objConn As New SqlConnection

        With objConn
            ' The context connection is the in-process connection of code already running inside
            ' SQL Server, so this overload only works when called from SQLCLR code.
            .ConnectionString = "context connection=true"
            .Open()
        End With
        RegisterAssembly(objConn)

    End Sub

    ''' <summary>
    ''' Every statement runs on Con, so Con must already be open.
    ''' </summary>
    Public Sub RegisterAssembly(Con As SqlConnection)
        ' Fügt die Assembly dem aktuellen SQL_SERVER hinzu
        Dim objSub As evrovanBASERegisterAssemblyElement = New evrovanRegisterSubAssembly(Me.NameUnregister, Me.NameUnregister, "")
        ' Before any element, a PROCEDURE named NameUnregister is created with an empty parameter
        ' list, for example "CREATE PROCEDURE [X]  AS EXTERNAL NAME Asm.[X]" for NameUnregister
        ' "X" and ExternalName "Asm". If that CREATE throws, no element is created.
        objSub.Register(Con, Me.ExternalName)
        ' objSub is reused as the loop variable. Each element gets the assembly's ExternalName as
        ' a parameter, and that parameter, not the element's own ExternalName property, goes into
        ' the statement.
        For Each objSub In objCol
            objSub.Register(Con, Me.ExternalName)
        Next

    End Sub


    Public Sub UnregisterAssembly()
        Dim objConn As New SqlConnection

        With objConn
            .ConnectionString = "context connection=true"
            .Open()
        End With
        UnregisterAssembly(objConn)

    End Sub
    ''' <summary>
    ''' Runs on the given connection, which must be open. The element loop stops on no error, so a
    ''' DROP failing for one element does not stop the DROPs for the rest.
    ''' </summary>
    Public Sub UnregisterAssembly(Con As SqlConnection)
        ' Löscht die Assembly vom aktuellen SQL-Server
        Dim objSub As evrovanBASERegisterAssemblyElement
        ' The helper is named by NameRegister, so unregistering drops the procedure stored under
        ' the register name.
        Dim z As New evrovanRegisterSubAssembly(Me.NameRegister, Me.NameRegister, "")
        Dim depex As Exception
        ' This DROP is outside any Try, so if the procedure does not exist the exception leaves
        ' the method and no element is dropped.
        z.Unregister(Con)
        For Each objSub In objCol
            ' Each failed DROP is caught and skipped, so the loop reaches every element even after
            ' some throw, and the caller gets no report of which drops failed.
            Try
                objSub.Unregister(Con)
            Catch depex
                'ignore
            End Try
        Next
    End Sub

End Class
''' <summary>
''' Holds what one SQL object needs to build its CREATE and DROP statements. Subclasses set ProcType
''' and the other fields in their constructors, and the two methods read them.
''' </summary>
Public Class evrovanBASERegisterAssemblyElement

    ''' <summary>
    ''' Written into the SQL as the object kind. The subclasses set "FUNCTION", "PROCEDURE" or
    ''' "VIEW".
    ''' </summary>
    Protected Property ProcType As String 'Procedure oder Function?
    Protected Property ParameterList As String ' Parameterliste
    Protected Property ReturnTyp As String
    Public Property ExternalName As String
    ''' <summary>
    ''' The object's name in SQL Server, also used as the method name after the assembly name in
    ''' EXTERNAL NAME.
    ''' </summary>
    Public Property NameZiel As String

    Public Sub Unregister(Con As SqlConnection)

        Dim objCom As New SqlCommand
        With objCom
            .CommandType = System.Data.CommandType.Text
            ' Doubling each "]" keeps the name one bracketed identifier, for example NameZiel
            ' "a]b" gives "DROP VIEW [a]]b]". The same escaping is used in every statement built
            ' here.
            .CommandText = "DROP " & Me.ProcType & " [" & Replace(Me.NameZiel, "]", "]]") & "]"
            .Connection = Con
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' The parameter ExternalName hides the property of the same name inside this method, so the
    ''' caller's value decides the assembly part of EXTERNAL NAME.
    ''' </summary>
    Public Overridable Sub Register(Con As SqlConnection, ExternalName As String)

        Dim objCom As New SqlCommand
        Dim hstr As String
        ' Die SQL Stmt zusammen sie aus der Schnittserver Code

        hstr = "CREATE " & Me.ProcType & " [" & Replace(Me.NameZiel, "]", "]]") & "] "

        ' The comparison is case-sensitive. Only the exact "FUNCTION" set by
        ' evrovanRegisterFunctionAssembly gets the parentheses and RETURNS. Procedures take
        ' ParameterList bare, e.g. "@a int" gives "[F] (@a int) RETURNS int" for a function.
        If Me.ProcType = "FUNCTION" Then
            hstr = hstr & " (" & Me.ParameterList & ") "
            ' Fügt den Vermerk ein wenn es sich um eine Function handelt
            hstr = hstr & " RETURNS " & Me.ReturnTyp
        Else
            ' es ist eine Procedure
            hstr = hstr & Me.ParameterList
        End If


        ' ExternalName is inserted without brackets or escaping. For a function with NameZiel "F",
        ' ParameterList "@a int", ReturnTyp "int" and ExternalName "Asm", the full text is "CREATE
        ' FUNCTION [F]  (@a int)  RETURNS int AS EXTERNAL NAME Asm.[F]".
        hstr = hstr & " AS EXTERNAL NAME " & ExternalName & ".[" & Replace(Me.NameZiel, "]", "]]") & "]"

        With objCom
            .CommandType = System.Data.CommandType.Text
            .CommandText = hstr
            .Connection = Con
            .ExecuteNonQuery()
        End With
    End Sub
End Class

''' <summary>
''' Element whose statement takes the function form with parentheses and RETURNS.
''' </summary>
Public Class evrovanRegisterFunctionAssembly
    Inherits evrovanBASERegisterAssemblyElement
    Public Sub New(FunctionNameInAssembly As String, NameZiel As String, ParameterList As String, ReturnTyp As String)
        Me.ProcType = "FUNCTION"
        Me.ExternalName = FunctionNameInAssembly
        Me.NameZiel = NameZiel
        Me.ParameterList = ParameterList
        Me.ReturnTyp = ReturnTyp
    End Sub
End Class

''' <summary>
''' Element whose statement takes the procedure form, with ParameterList appended without
''' parentheses.
''' </summary>
Public Class evrovanRegisterSubAssembly
    Inherits evrovanBASERegisterAssemblyElement
    Public Property AssemblyName As String
    ''' <summary>
    ''' SubNameInAssembly is not stored. Only NameZiel reaches the statement, both as the SQL name
    ''' and as the method name in EXTERNAL NAME.
    ''' </summary>
    Public Sub New(SubNameInAssembly As String, NameZiel As String, ParameterList As String)
        Me.ProcType = "PROCEDURE"
        Me.NameZiel = NameZiel
        Me.ParameterList = ParameterList
    End Sub
End Class
''' <summary>
''' Element for a view whose body is a SELECT statement, not assembly code. Unregister is inherited,
''' so it issues "DROP VIEW [name]".
''' </summary>
Public Class evrovanRegisterView
    Inherits evrovanBASERegisterAssemblyElement
    Private strSelect As String
    ''' <summary>
    ''' ViewSQLSelectCommand is stored unchanged and later appended after AS.
    ''' </summary>
    Public Sub New(ViewName As String, ViewSQLSelectCommand As String)
        ProcType = "VIEW"
        NameZiel = ViewName
        strSelect = ViewSQLSelectCommand
    End Sub

    ''' <summary>
    ''' The second argument is ignored because a view has no EXTERNAL NAME. For ViewName "V" and
    ''' select "SELECT 1 AS x", the statement is "CREATE VIEW [V] AS SELECT 1 AS x".
    ''' </summary>
    Public Overrides Sub Register(Con As SqlConnection, dummy As String)
        Dim objCom As New SqlCommand
        Dim hstr As String
        ' Die SQL Stmt zusammen sie aus der Schnittserver Code
        hstr = "CREATE " & Me.ProcType & " [" & Replace(Me.NameZiel, "]", "]]") & "] AS " & Me.strSelect

        With objCom
            .CommandType = System.Data.CommandType.Text
            .CommandText = hstr
            .Connection = Con
            .ExecuteNonQuery()
        End With
    End Sub
End Class

''' <summary>
''' Local enums hold the integer codes. Each Convert function maps one value between such a code and
''' the matching NotebookAbgleich enum with a Select Case, and inputs that no Case matches leave Ret
''' at its default zero value.
''' </summary>
Public Module NotebookAbgleichTypen
    ''' <summary>
    ''' Alle is -1 while AlleAktiven is 0, so a zero code means all active entries, not all entries.
    ''' </summary>
    Public Enum StatusTyp
        Alle = -1
        AlleAktiven = 0
        Neu = 1
        Gesehen = 2
        Bestaetigt = 3
        VomHandwerkerAbgelehnt = 4
        StorniertVomBuero = 5
        TeilErledigt = 6
        Zwischenbericht = 7
        LeistungErbracht = 8
        Erledigt = 9
        Archiviert = 10
    End Enum

    Public Enum AuftragsTyp
        Alle = 0
        Buero = 1
        Notebook = 2
        IPad = 3
        Cloud = 4
    End Enum

    Public Enum AttachmentTyp
        Alle = 0
        Sonstiges = 1
        Signatur = 2
        PDF = 3
        Bild = 4
        UGL = 5
    End Enum


    Public Enum StammdatenTyp
        Alle = 0
        Artikel = 1
        Adressen = 2
        Monteure = 3
        Textbausteine = 4
        iPadConfig = 5
        Logo = 6
        AGB = 7
    End Enum

    ''' <summary>
    ''' Members without an explicit value continue from the previous one: neuVomTablet is 2,
    ''' anstehendeUploads is 3 and Loading is 4. geladen jumps to 10.
    ''' </summary>
    Public Enum AttachmentStatusTyp
        undefiniert = 0
        neuVomBuero = 1
        neuVomTablet
        anstehendeUploads
        Loading
        geladen = 10
    End Enum

    ''' <summary>
    ''' SevenZip follows ungepackt and is 2. No member has the value 0, so ConvertPackTypFromSoap
    ''' returns 0 for an input that matches no Case.
    ''' </summary>
    Public Enum PackTyp
        ungepackt = 1
        SevenZip
    End Enum

    ''' <summary>
    ''' The result goes through the local enum and is returned as its integer, for example
    ''' NotebookAbgleich.AuftragsTyp.IPad gives 3.
    ''' </summary>
    Public Function ConvertAuftragsTypFromSoap(ByVal typ As NotebookAbgleich.AuftragsTyp) As Integer
        Dim Ret As AuftragsTyp

        Select Case typ
            Case NotebookAbgleich.AuftragsTyp.Alle
                Ret = AuftragsTyp.Alle
            Case NotebookAbgleich.AuftragsTyp.Buero
                Ret = AuftragsTyp.Buero
            Case NotebookAbgleich.AuftragsTyp.Notebook
                Ret = AuftragsTyp.Notebook
            Case NotebookAbgleich.AuftragsTyp.IPad
                Ret = AuftragsTyp.IPad
            Case NotebookAbgleich.AuftragsTyp.Cloud
                Ret = AuftragsTyp.Cloud
        End Select

        Return Ret
    End Function

    ''' <summary>
    ''' Codes outside 0 to 4 match no Case and return the SOAP enum's zero value.
    ''' </summary>
    Public Function ConvertAuftragsTyp2Soap(ByVal typ As Integer) As NotebookAbgleich.AuftragsTyp
        Dim Ret As NotebookAbgleich.AuftragsTyp

        Select Case typ
            Case 0
                Ret = NotebookAbgleich.AuftragsTyp.Alle
            Case 1
                Ret = NotebookAbgleich.AuftragsTyp.Buero
            Case 2
                Ret = NotebookAbgleich.AuftragsTyp.Notebook
            Case 3
                Ret = NotebookAbgleich.AuftragsTyp.IPad
            Case 4
                Ret = NotebookAbgleich.AuftragsTyp.Cloud
        End Select

        Return Ret
    End Function
    ''' <summary>
    ''' The local StatusTyp is converted to Integer on return, so NotebookAbgleich.StatusTyp.Alle
    ''' gives -1 and Archiviert gives 10.
    ''' </summary>
    Public Function ConvertStatusTypFromSoap(status As NotebookAbgleich.StatusTyp) As Integer
        Dim Ret As StatusTyp

        Select Case status
            Case NotebookAbgleich.StatusTyp.AlleAktiven
                Ret = StatusTyp.AlleAktiven
            Case NotebookAbgleich.StatusTyp.Alle
                Ret = StatusTyp.Alle
            Case NotebookAbgleich.StatusTyp.Neu
                Ret = StatusTyp.Neu
            Case NotebookAbgleich.StatusTyp.Gesehen
                Ret = StatusTyp.Gesehen
            Case NotebookAbgleich.StatusTyp.Bestaetigt
                Ret = StatusTyp.Bestaetigt
            Case NotebookAbgleich.StatusTyp.VomHandwerkerAbgelehnt
                Ret = StatusTyp.VomHandwerkerAbgelehnt
            Case NotebookAbgleich.StatusTyp.StorniertVomBuero
                Ret = StatusTyp.StorniertVomBuero
            Case NotebookAbgleich.StatusTyp.TeilErledigt
                Ret = StatusTyp.TeilErledigt
            Case NotebookAbgleich.StatusTyp.Zwischenbericht
                Ret = StatusTyp.Zwischenbericht
            Case NotebookAbgleich.StatusTyp.LeistungErbracht
                Ret = StatusTyp.LeistungErbracht
            Case NotebookAbgleich.StatusTyp.Erledigt
                Ret = StatusTyp.Erledigt
            Case NotebookAbgleich.StatusTyp.Archiviert
                Ret = StatusTyp.Archiviert
        End Select

        Return Ret

    End Function

    ''' <summary>
    ''' The Case values repeat the local StatusTyp numbers. If that enum changes, these literals
    ''' must change with it, because they are not taken from it.
    ''' </summary>
    Public Function ConvertStatusTyp2Soap(status As Integer) As NotebookAbgleich.StatusTyp
        Dim Ret As NotebookAbgleich.StatusTyp


        Select Case status
            Case 0 'StatusTyp.AlleAktiven
                Ret = NotebookAbgleich.StatusTyp.AlleAktiven

            Case -1 'StatusTyp.Alle
                Ret = NotebookAbgleich.StatusTyp.Alle

            Case 1 'StatusTyp.Neu
                Ret = NotebookAbgleich.StatusTyp.Neu

            Case 2 'StatusTyp.Gesehen
                Ret = NotebookAbgleich.StatusTyp.Gesehen

            Case 3 'StatusTyp.Bestaetigt
                Ret = NotebookAbgleich.StatusTyp.Bestaetigt

            Case 4 'StatusTyp.VomHandwerkerAbgelehnt
                Ret = NotebookAbgleich.StatusTyp.VomHandwerkerAbgelehnt

            Case 5 ' StatusTyp.StorniertVomBuero
                Ret = NotebookAbgleich.StatusTyp.StorniertVomBuero

            Case 6 'StatusTyp.TeilErledigt
                Ret = NotebookAbgleich.StatusTyp.TeilErledigt

            Case 7 'StatusTyp.Zwischenbericht
                Ret = NotebookAbgleich.StatusTyp.Zwischenbericht

            Case 8 'StatusTyp.LeistungErbracht
                Ret = NotebookAbgleich.StatusTyp.LeistungErbracht

            Case 9 ' StatusTyp.Erledigt
                Ret = NotebookAbgleich.StatusTyp.Erledigt

            Case 10 'StatusTyp.Archiviert
                Ret = NotebookAbgleich.StatusTyp.Archiviert

        End Select

        Return Ret
    End Function

    ''' <summary>
    ''' Maps codes 0 to 7 in StammdatenTyp order. Only this direction is defined here, with no
    ''' FromSoap counterpart for master data types.
    ''' </summary>
    Public Function ConvertStammdatenTyp2Soap(typ As Integer) As NotebookAbgleich.StammdatenTyp
        Dim Ret As NotebookAbgleich.StammdatenTyp

        Select Case typ
            Case 0
                Ret = NotebookAbgleich.StammdatenTyp.Alle
            Case 1
                Ret = NotebookAbgleich.StammdatenTyp.Artikel
            Case 2
                Ret = NotebookAbgleich.StammdatenTyp.Adressen
            Case 3
                Ret = NotebookAbgleich.StammdatenTyp.Monteure
            Case 4
                Ret = NotebookAbgleich.StammdatenTyp.Textbausteine
            Case 5
                Ret = NotebookAbgleich.StammdatenTyp.iPadConfig
            Case 6
                Ret = NotebookAbgleich.StammdatenTyp.Logo
            Case 7
                Ret = NotebookAbgleich.StammdatenTyp.AGB
        End Select

        Return Ret
    End Function

    ''' <summary>
    ''' Codes 0 to 5 follow the local AttachmentTyp order, for example 3 gives PDF.
    ''' </summary>
    Public Function ConvertAttachmentTyp2Soap(typ As Integer) As NotebookAbgleich.AttachmentTyp
        Dim Ret As NotebookAbgleich.AttachmentTyp

        Select Case typ
            Case 0
                Ret = NotebookAbgleich.AttachmentTyp.Alle
            Case 1
                Ret = NotebookAbgleich.AttachmentTyp.Sonstiges
            Case 2
                Ret = NotebookAbgleich.AttachmentTyp.Signatur
            Case 3
                Ret = NotebookAbgleich.AttachmentTyp.PDF
            Case 4
                Ret = NotebookAbgleich.AttachmentTyp.Bild
            Case 5
                Ret = NotebookAbgleich.AttachmentTyp.UGL
        End Select

        Return Ret
    End Function

    Public Function ConvertAttachmentTypFromSoap(typ As NotebookAbgleich.AttachmentTyp) As Integer
        Dim Ret As AttachmentTyp

        Select Case typ
            Case NotebookAbgleich.AttachmentTyp.Alle
                Ret = AttachmentTyp.Alle
            Case NotebookAbgleich.AttachmentTyp.Sonstiges
                Ret = AttachmentTyp.Sonstiges
            Case NotebookAbgleich.AttachmentTyp.Signatur
                Ret = AttachmentTyp.Signatur
            Case NotebookAbgleich.AttachmentTyp.PDF
                Ret = AttachmentTyp.PDF
            Case NotebookAbgleich.AttachmentTyp.Bild
                Ret = AttachmentTyp.Bild
            Case NotebookAbgleich.AttachmentTyp.UGL
                Ret = AttachmentTyp.UGL
        End Select

        Return Ret
    End Function

    ''' <summary>
    ''' The Case order differs from the enum order, but each literal matches the implicit values of
    ''' the local AttachmentStatusTyp, for example 4 gives Loading and 10 gives geladen.
    ''' </summary>
    Public Function ConvertAttachmentStatus2Soap(typ As Integer) As NotebookAbgleich.AttachmentStatusTyp
        Dim Ret As NotebookAbgleich.AttachmentStatusTyp

        Select Case typ
            Case 3
                Ret = NotebookAbgleich.AttachmentStatusTyp.anstehendeUploads
            Case 10
                Ret = NotebookAbgleich.AttachmentStatusTyp.geladen
            Case 4
                Ret = NotebookAbgleich.AttachmentStatusTyp.Loading
            Case 1
                Ret = NotebookAbgleich.AttachmentStatusTyp.neuVomBuero
            Case 2
                Ret = NotebookAbgleich.AttachmentStatusTyp.neuVomTablet
            Case 0
                Ret = NotebookAbgleich.AttachmentStatusTyp.undefiniert
        End Select

        Return Ret
    End Function

    ''' <summary>
    ''' Returns the local codes, so Loading becomes 4 and geladen becomes 10, which
    ''' ConvertAttachmentStatus2Soap maps back.
    ''' </summary>
    Public Function ConvertAttachmentStatusFromSoap(typ As NotebookAbgleich.AttachmentStatusTyp) As Integer
        Dim Ret As AttachmentStatusTyp

        Select Case typ
            Case NotebookAbgleich.AttachmentStatusTyp.anstehendeUploads
                Ret = AttachmentStatusTyp.anstehendeUploads
            Case NotebookAbgleich.AttachmentStatusTyp.geladen
                Ret = AttachmentStatusTyp.geladen
            Case NotebookAbgleich.AttachmentStatusTyp.Loading
                Ret = AttachmentStatusTyp.Loading
            Case NotebookAbgleich.AttachmentStatusTyp.neuVomBuero
                Ret = AttachmentStatusTyp.neuVomBuero
            Case NotebookAbgleich.AttachmentStatusTyp.neuVomTablet
                Ret = AttachmentStatusTyp.neuVomTablet
            Case NotebookAbgleich.AttachmentStatusTyp.undefiniert
                Ret = AttachmentStatusTyp.undefiniert
        End Select

        Return Ret
    End Function

    Public Function ConvertPackTypFromSoap(typ As NotebookAbgleich.PackTyp) As Integer
        Dim Ret As PackTyp

        Select Case typ
            Case NotebookAbgleich.PackTyp.ungepackt
                Ret = PackTyp.ungepackt
            Case NotebookAbgleich.PackTyp.SevenZip
                Ret = PackTyp.SevenZip
        End Select

        Return Ret
    End Function

    ''' <summary>
    ''' Code 2 maps to SevenZip. Code 0 and every other unmatched code return the SOAP enum's zero
    ''' value.
    ''' </summary>
    Public Function ConvertPackTyp2Soap(typ As Integer) As NotebookAbgleich.PackTyp
        Dim Ret As NotebookAbgleich.PackTyp

        Select Case typ
            Case 1
                Ret = NotebookAbgleich.PackTyp.ungepackt
            Case 2
                Ret = NotebookAbgleich.PackTyp.SevenZip
        End Select

        Return Ret
    End Function
End Module

''' <summary>
''' Proxy for the EvrovanConnect service, set up for one server number in the constructor.
''' </summary>
Public Class EvrovanConnectService
    Inherits EvrovanConnect.Service

    Public Sub New(Evrovan_ServerNr As Integer)

        MyBase.New()
        System.Diagnostics.Debug.WriteLine("EvrovanConnectService.New()")
        ' Called after the base constructor, so whatever ServiceInit sets on this instance
        ' replaces the generated proxy's defaults.
        BrinoTec.ServiceInit(Me, Evrovan_ServerNr, BrinoTec.UrlTyp.EvrovanConnect)
    End Sub
End Class
''' <summary>
''' Proxy for the NotebookAbgleich service, built like EvrovanConnectService but with its own
''' UrlTyp.
''' </summary>
Public Class NotebookAbgleichService
    Inherits NotebookAbgleich.NotebookAbgleich

    Public Sub New(Evrovan_ServerNr As Integer)


        MyBase.New()
        System.Diagnostics.Debug.WriteLine("NotebookAbgleichService.New()")
        ' Proxy is cleared before ServiceInit runs. EvrovanConnectService leaves its Proxy
        ' untouched.
        Proxy = Nothing
        ' The UrlTyp argument is the only value passed here that differs from the
        ' EvrovanConnectService call.
        BrinoTec.ServiceInit(Me, Evrovan_ServerNr, BrinoTec.UrlTyp.NotebookAbgleich)

    End Sub
End Class
