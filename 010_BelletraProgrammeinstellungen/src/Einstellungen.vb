Imports System.Data.SqlClient
Imports System.Data
Imports Quatero.Basis

Public Class Einstellungen
#Region "ZahlungsziElTage"
    'Sur Sàauvegarder la bdd Rechnungscondition
    ' Le module Belletra.Programmeinstellungen.Einstellung n'ont pas acces au base de données de adresse
    ' donc impleement interface ici. (ca veut dire créer dans ce dossier, module "Import Interface") 
    Private comElSchnittstelle As New ELSSchnittstelle
    ''' <summary>
    ''' Entspricht dem Zahlungzieleltage im Faktura
    ''' </summary>
    Public Function Zahlungszieleltage_in_bdd(ByVal anzahlTagenStr As String) As Boolean
        Dim sqlEinstellungen As String
        Dim anzahlTagen As String
        Dim tage As Integer
        ' Text that is not an Integer returns False before any SQL is built. The digits come from
        ' the parsed value, so " 14 " is stored as 14.
        If Not Integer.TryParse(anzahlTagenStr, tage) Then
            Return False
        End If
        anzahlTagen = CStr(tage) 'anzahlTagen parsed (chiffres)

        ' There is no WHERE clause, so every row of Stammdaten gets the same number of days.
        sqlEinstellungen = " UPDATE Stammdaten SET  "
        sqlEinstellungen += " Zahlungszieleltage = " + anzahlTagen

        ' The result simply passes on what KommandoAusfuehrenString returns.
        If Not (comElSchnittstelle.KommandoAusfuehrenString(sqlEinstellungen)) Then
            Zahlungszieleltage_in_bdd = False
        Else
            Zahlungszieleltage_in_bdd = True
        End If

    End Function

#End Region

#Region "Texte ## transferee de interface - method Einstellungen ## bds.Vortexte insert dataset - dataversion"

    ''' <summary>
    ''' insert les textes des parametres Einstellung à la DB dans Texte - "Vortexte" tabelle
    ''' </summary>
    Public Function VorTexteInsert(ByVal bezeichnung As String, ByVal textid As Integer) As Boolean
        'txtid ist Verbindung zwischen Vortextbezeichnungen(Texte) & Vortexte (empfängt Texte)
        Dim txt As String
        ' Doubling single quotes keeps the name a single SQL string literal. A new row starts with
        ' empty Text and Aktiv = 1.
        txt = "INSERT INTO Vortexte ([Vortextbezeichnungen],[Text],[Aktiv]) VALUES ('" + Replace(bezeichnung, "'", "''") + "', '', 1)"

        If Not (comElSchnittstelle.KommandoAusfuehrenString(txt)) Then
            VorTexteInsert = False
        Else
            VorTexteInsert = True
        End If

    End Function 'Methode - Texte

    ''' <summary>
    ''' Aktualisiert den Text eines Vortextes in der DB.
    ''' </summary>
    Public Function VorTextelUpdate(ByVal newText As String, ByVal id As Integer) As Boolean
        Dim txt As String
        ' Only rows with kassenartikel = 0 change. The id comes from an Integer, so only digits
        ' and a sign reach the statement.
        txt = "UPDATE Vortexte SET [Text]='" + Replace(newText, "'", "''") + "' WHERE kassenartikel=0 AND ID=" + CStr(id)

        If Not (comElSchnittstelle.KommandoAusfuehrenString(txt)) Then
            VorTextelUpdate = False
        Else
            VorTextelUpdate = True
        End If

    End Function 'Vortexte

#End Region


End Class
