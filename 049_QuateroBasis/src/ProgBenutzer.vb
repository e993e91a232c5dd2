' Represents a program user row of pm_Ressourcen, loaded by RessourceID, and handles its password
' check, password change and access-right setup. A RessourceID of -1 marks an object with no user;
' Nachlesen and Speichern then do nothing, and the access-right methods return False. Nachlesen
' must run before CheckPasswort or ChangePasswort, because both compare against the Passwort value
' it reads from the PersonalNr column. ChangePasswort then writes the new value back through
' Speichern. The shared helpers query the same table, limited to rows with IstProgBenutzer=1.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datenbank.Oledb


Public Class ProgBenutzer

    Public Property RessourceID As Integer
    Public Property Bezeichnung As String
    Public Property AngestelltenNr As Integer
    Public Property Passwort As String
    Public Property Mandant As Integer
    Public Property IstVerwaltung As Boolean
    Public Property IstSupport As Boolean


    Public Sub New()
        RessourceID = -1
    End Sub

    ''' <summary>
    ''' The -1 is overwritten at once, so the object takes whatever ID is passed, including -1.
    ''' </summary>
    Public Sub New(ByVal nRessourceID As Integer)
        RessourceID = -1
        Me.RessourceID = nRessourceID
    End Sub

    Public Sub Nachlesen()
        If RessourceID = -1 Then
            Exit Sub
        End If

        ' Only rows flagged IstProgBenutzer=1 are loaded; for any other ID the properties keep
        ' their previous values. The password value comes from the PersonalNr column.
        Dim tbl As DataTable = DbConnect.SqlConnector.GetData("SELECT RessourceID, Bezeichnung, AngestelltenNr, PersonalNr, Mandant, " &
                                     "IstVerwaltung, IstSupport " &
                                     "FROM pm_Ressourcen  WHERE IstProgBenutzer=1 AND RessourceID=" & RessourceID)
        If Not tbl Is Nothing AndAlso tbl.Rows.Count > 0 Then
            Bezeichnung = Quatero.Basis.Datentypen.UtilString.NZ(tbl.Rows(0)("Bezeichnung"))
            AngestelltenNr = Quatero.Basis.Datentypen.UtilInt.NZ(tbl.Rows(0)("AngestelltenNr"))
            Passwort = Quatero.Basis.Datentypen.UtilString.NZ(tbl.Rows(0)("PersonalNr"))
            Mandant = Quatero.Basis.Datentypen.UtilInt.NZ(tbl.Rows(0)("Mandant"))
            IstVerwaltung = Quatero.Basis.Datentypen.UtilBool.Convert(tbl.Rows(0)("IstVerwaltung"))
            IstSupport = Quatero.Basis.Datentypen.UtilBool.Convert(tbl.Rows(0)("IstSupport"))
        End If
    End Sub

    ''' <summary>
    ''' Updates only PersonalNr, cut to 15 characters, so a longer value is stored truncated.
    ''' </summary>
    Private Sub Speichern()
        If RessourceID = -1 Then
            Exit Sub
        End If

        Dim su As New Datenbank.SqlShortUpdate("pm_Ressourcen", "RessourceID=" & RessourceID)
        su.AddFeldWithValue("PersonalNr", Datentypen.UtilString.NZLeft(Passwort, 15))
        su.Execute()
    End Sub

    Public Function AddZugriffsRechteFürBenutzer() As Boolean
        If RessourceID = -1 Then
            Return False
        End If
        ' Returns True as soon as the call is made; the outcome inside ZugriffRecht is not
        ' reflected.
        ZugriffRecht.AddZugriffsRechteFürBenutzer(RessourceID)
        Return True
    End Function

    Public Function DeleteZugriffsRechteFürBenutzer() As Boolean
        If RessourceID = -1 Then
            Return False
        End If
        ZugriffRecht.DeleteZugriffsRechteFürBenutzer(RessourceID)
        Return True
    End Function

    ''' <summary>
    ''' Falls leeres Passwort in Access erfasst wurde und im Programm leer, dann zurück
    ''' </summary>
    Public Function CheckPasswort(ByVal nPasswort As String) As Boolean
        ' Two empty values count as a match, while a stored empty password with a non-empty input
        ' such as "abc" falls through to False.
        If UtilString.IsStringLeer(Passwort) AndAlso UtilString.IsStringLeer(nPasswort) Then
            Return True
        End If
        If Not UtilString.IsStringLeer(Passwort) AndAlso Not UtilString.IsStringLeer(nPasswort) Then
            ' The stored value is compared with the encoded input, so Passwort holds the value in
            ' its encoded form.
            If Passwort = Datentypen.UtilString.Incode(nPasswort) Then
                Return True
            End If
        End If

        Return False
    End Function

    Public Shared Function CheckPasswort(ByVal nRessourceID As Integer, ByVal nPasswort As String) As Boolean
        ' Loads a fresh instance so the check uses the current database value for that ID.
        Dim BA As New ProgBenutzer(nRessourceID)
        BA.Nachlesen()
        Return BA.CheckPasswort(nPasswort)
    End Function

    Public Structure ChangePasswortResult
        Public Property Erfolgreich As Boolean
        Public Property Meldungstext As String
    End Structure

    Public Function ChangePasswort(ByVal nAltesPasswort As String, ByVal nNeuesPasswort As String, ByVal nNeuesPasswortBestätigung As String) As ChangePasswortResult
        Dim result As New ChangePasswortResult
        ' Unlike CheckPasswort there is no special case for empty values: the old password must
        ' encode to exactly the stored value.
        If Passwort = Datentypen.UtilString.Incode(nAltesPasswort) Then
            ' Both entries are compared in encoded form; on success the encoded new value replaces
            ' Passwort in memory before Speichern persists it.
            If Datentypen.UtilString.Incode(nNeuesPasswort) = Datentypen.UtilString.Incode(nNeuesPasswortBestätigung) Then
                Passwort = Datentypen.UtilString.Incode(nNeuesPasswort)
                Speichern()
                result.Erfolgreich = True
                result.Meldungstext = "Passwort erfolgreich geändert!"
                Return result
            Else
                result.Erfolgreich = False
                result.Meldungstext = "Passwort ungleich Passwortbestätigung!"
                Return result
            End If
        Else
            result.Erfolgreich = False
            result.Meldungstext = "Falsches Passwort!"
            Return result
        End If
    End Function

    Public Shared Function IsBenutzernameVergeben(ByVal Benutzername As String) As Boolean
        ' Doubling single quotes keeps the name inside the SQL string literal, so a'b becomes
        ' a''b; any matching program user counts as taken.
        If DbConnect.SqlConnector.DCount("RessourceID", "pm_Ressourcen", "Bezeichnung='" & Replace(Benutzername, "'", "''") & "' AND IstProgBenutzer=1") > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function GetAdministratorRessID() As Integer
        ' Finds the account by the fixed name Administrator among program users and converts the
        ' lookup result with CInt.
        Return CInt(DbConnect.SqlConnector.DLookUpResultObject("RessourceID", "pm_Ressourcen", "Bezeichnung='Administrator' AND IstProgBenutzer=1"))
    End Function

End Class
