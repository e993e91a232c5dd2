Option Strict On
Imports Quatero.Adressen.Allgemein
Imports System.Data
Imports System.Windows.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

''' <summary>
''' Enthälte alle Details zu einer KDAnlage
''' </summary>
Public Class KDAnlage

#Region "Properties"

    ''' <summary>
    ''' ID der KDAnlage
    ''' </summary>
    ''' <returns>ID der KDAnlage</returns>
    Public Property AnlageID() As Integer

    ''' <summary>
    ''' Bezeichnung der KDAnlage
    ''' </summary>
    ''' <returns>Bezeichnung der KDAnlage</returns>
    Public Property Bezeichnung() As String

    ''' <summary>
    ''' Backofficeprogramm zur Anlagenverwaltung 
    ''' </summary>
    ''' <returns>Backofficeprogramm zur Anlagenverwaltung </returns>
    Public Property MakroID() As Integer

    ''' <summary>
    ''' Markierung
    ''' </summary>
    ''' <returns>Markierung</returns>
    Public Property Markiert() As Boolean

    ''' <summary>
    ''' Gesperrt
    ''' </summary>
    ''' <returns>Gesperrt</returns>
    Public Property Gesperrt() As Boolean

    ''' <summary>
    ''' Anlagenadresse
    ''' </summary>
    ''' <returns>Anlagenadresse</returns>
    Public Property AnlageAdresse() As Adresse

#End Region 'Properties

#Region "Konstruktoren"

    ''' <summary>
    ''' Erzeugt eine leere KDAnlageInstanz 
    ''' </summary>
    Public Sub New()
        ' Ohne Implementierung

    End Sub

    ''' <summary>
    ''' Erzeugt eine neue KDAnlageInstanz mit der angegebenen AnlageID
    ''' </summary>
    Public Sub New(ByVal nAnlageID As Integer)
        AnlageID = nAnlageID
    End Sub

#End Region 'Konstruktoren

#Region "Methoden"

    ''' <summary>
    ''' Lade einen Datensatz
    ''' </summary>
    Public Sub Nachlesen()
        ' IDs of 0 or below have no row, so no query is sent.
        If AnlageID <= 0 Then Exit Sub
        ' If no row matches, the properties keep their current values and are not cleared, so
        ' reloading onto a reused instance can leave stale data.
        Dim tbl As System.Data.DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM KD_Anlagen WHERE AnlageID=" & AnlageID)

        If Not tbl Is Nothing AndAlso tbl.Rows.Count > 0 Then
            Bezeichnung = UtilString.NZ(tbl.Rows(0)("Bezeichnung"))
            MakroID = UtilInt.NZ(tbl.Rows(0)("MakroID"))
            Markiert = UtilBool.NZ(tbl.Rows(0)("Markiert"))
            Gesperrt = UtilBool.NZ(tbl.Rows(0)("Gesperrt"))

        End If
    End Sub

    ''' <summary>
    ''' Einfügen der Daten in die Datenbank (es wird die entsprechende Connection aus den QuateRo-Vorgaben gezogen)
    ''' </summary>
    ''' <returns>neue AnlageID</returns>
    Public Function Anlegen() As Integer
        Dim sqlInsert As New SqlShortInsert("KD_Anlagen")


        ' An AnlageID set before the call is inserted as it is. Only 0 or a negative ID gets a
        ' new one from GetNeueAnlageID.
        If AnlageID <= 0 Then AnlageID = GetNeueAnlageID

        sqlInsert.AddFeldWithValue("AnlageID", AnlageID)
        ' This uses the same length limit of 50 as Speichern, so insert and update store
        ' Bezeichnung alike.
        sqlInsert.AddFeldWithValue("Bezeichnung", UtilString.NZLeft(Bezeichnung, 50))
        sqlInsert.AddFeldWithValue("MakroID", MakroID)
        sqlInsert.AddFeldWithValue("Markiert", Markiert)
        sqlInsert.AddFeldWithValue("Gesperrt", Gesperrt)

        sqlInsert.Execute()


        Return AnlageID
    End Function

    ''' <summary>
    ''' Update der Daten (es wird die entsprechende Connection aus den QuateRo-Vorgaben gezogen)
    ''' </summary>
    Public Sub Speichern()
        Speichern(True)
    End Sub

    ''' <summary>
    ''' Update der Daten (es wird die entsprechende Connection aus den QuateRo-Vorgaben gezogen)
    ''' </summary>
    Public Sub Speichern(ByVal GesperrtSpeichern As Boolean)
        If AnlageID <= 0 Then Exit Sub
        ' MakroID is not written here, so it keeps the value from Anlegen. With
        ' GesperrtSpeichern False, the stored Gesperrt is left unchanged.
        Dim sqlUpdate As New SqlShortUpdate("KD_Anlagen", "AnlageID=" & AnlageID)

        sqlUpdate.AddFeldWithValue("Bezeichnung", UtilString.NZLeft(Bezeichnung, 50))
        sqlUpdate.AddFeldWithValue("Markiert", Markiert)
        If GesperrtSpeichern Then sqlUpdate.AddFeldWithValue("Gesperrt", Gesperrt)
        sqlUpdate.Execute()
    End Sub

    ''' <summary>
    ''' Löschen der KDAnlage
    ''' </summary>
    Public Sub Löschen()
        If AnlageID <= 0 Then Exit Sub

        Dim aSqlCommand As SqlCommand
        aSqlCommand = KDConnect.SqlConnector.CreateSqlCommand()
        aSqlCommand.CommandText = "DELETE FROM KD_Anlagen WHERE AnlageID=@AnlageID"
        aSqlCommand.Parameters.AddWithValue("@AnlageID", AnlageID)
        ' Only the KD_Anlagen row is removed. Rows in KD_Baum that point at this AnlageID are
        ' not touched here.
        aSqlCommand.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Bestimmt eine AnlageID für eine neue Anlage
    ''' </summary>
    ''' <returns>aktueller hoechster Key + 1</returns>
    Private Function GetNeueAnlageID() As Integer
        ' Example: a highest AnlageID of 41 gives 42. The maximum is read in a separate query
        ' before the insert runs.
        Return UtilInt.NZ(KDConnect.SqlConnector.DMax("AnlageID", "KD_Anlagen", "")) + 1
    End Function

    ''' <summary>
    ''' Setzt die Anlagenadressobjekts 
    ''' </summary>
    Public Sub LoadAnlageAdresse()
        ' This overwrites any earlier address, with Nothing if the tree has no parent address.
        Me.AnlageAdresse = GetAnlageAdresse()
    End Sub

    ''' <summary>
    ''' Liefert zu einer KDAnlage das Adressbjekt zurück
    ''' </summary>
    ''' <returns>Adresse</returns>
    Public Function GetAnlageAdresse() As Adresse

        Dim AdrNummer As Integer = GetAdrNummerZuAnlageID(AnlageID)
        ' Only a positive address number builds an Adresse. Anything else returns Nothing.
        If AdrNummer > 0 Then
            Dim TmpAdr As New Adresse(AdrNummer, AdrGruppe.Kunde)
            TmpAdr.Nachlesen()
            GetAnlageAdresse = TmpAdr
        Else
            GetAnlageAdresse = Nothing
        End If

    End Function

    ''' <summary>
    ''' Liefert zu einer KDAnlage die Anzahl der Kundendienst_Einsätze - Zeiten 
    ''' </summary>
    ''' <returns>Anzahl an Zeiteneinsätze</returns>
    Public Function GetAnzahlEinsätzeZeiten() As Integer

        Dim AbDatum As String
        ' #12/31/1899# is given as the fallback at each of the three conversion steps. The
        ' result is a string that is compared as a literal against BuchungsDatum.
        AbDatum = UtilDate.DateToSQLFormat(UtilDate.NZ(Vorgabe.GetVorgabewert("KD_EinsätzeZeitenAbDatum", CStr(#12/31/1899#)), #12/31/1899#), #12/31/1899#)
        ' ProjektNr is matched as text against the AnlageID. Example: AnlageID 42 counts rows
        ' with ProjektNr '42' and Art 'W' dated on or after AbDatum.
        Return KDConnect.SqlConnector.DCount("LfdNr", "Projekt_Kostenstellen", "Art='W' AND ProjektNr='" & AnlageID & "' " & _
                                                                   " AND BuchungsDatum>='" & AbDatum & "'")
    End Function

#End Region 'Methoden

#Region "Statische Methoden"

    ''' <summary>
    ''' Liefert zu einer AnlageID die Adressnummer 
    ''' </summary>
    ''' <param name="nAnlageID">AnlageID</param>
    ''' <returns>Adressnummer</returns>
    Public Shared Function GetAdrNummerZuAnlageID(ByVal nAnlageID As Integer) As Integer
        ' This returns the ObjektID of the parent node above the tree node of Typ=2 for this
        ' installation. Only one row is taken, even if the installation appears under more
        ' than one parent. No match is passed to UtilInt.NZ.
        Return UtilInt.NZ(KDConnect.SqlConnector.GetOneValue("SELECT TOP 1 BaumAdr.ObjektID" & _
                                                                " FROM KD_Baum As BaumAnlage " & _
                                                                " INNER JOIN KD_Baum As BaumAdr ON BaumAdr.BaumID=BaumAnlage.ParentID " & _
                                                                " WHERE BaumAnlage.ObjektID=" & nAnlageID & " AND BaumAnlage.Typ=2"))
    End Function


    ''' <summary>
    ''' Liefer zu einer Kundennummer das minimale Anlageid
    ''' </summary>
    ''' <param name="nAdressNr">Adressnummer des Kunden</param>
    ''' <returns>kleinstes Anlage</returns>
    Public Shared Function GetMinAnlageIdZuAdr(ByVal nAdressNr As Integer) As Integer
        ' This gives the smallest ObjektID among the Typ=2 children of the address node.
        ' Example: installations 7 and 12 under the address give 7.
        Return UtilInt.NZ(KDConnect.SqlConnector.GetOneValue("SELECT MIN(BaumAnlage.ObjektID) As AusstattungsNummer" & _
                                                               " FROM KD_Baum As BaumAnlage " & _
                                                               " INNER JOIN KD_Baum As BaumAdr ON BaumAdr.BaumID=BaumAnlage.ParentID " & _
                                                               " WHERE BaumAnlage.Typ=2 AND BaumAdr.ObjektID=" & nAdressNr))
    End Function

    ''' <summary>
    ''' Liefert zu einer Adresse die Anlagen
    ''' </summary>
    ''' <param name="nAdressNr">Adresse</param>
    ''' <returns>Liste mit zugewisenen Anlagen</returns>
    Public Shared Function GetAnlagenZuAdr(ByVal nAdressNr As Integer) As KDAnlageCollection
        Dim AnlList As New KDAnlageCollection
        Dim aSqlCommand As SqlCommand
        ' Unlike the other tree lookups, this one goes through AdrConnect. Each installation
        ' is then loaded through KDConnect by Nachlesen.
        aSqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        aSqlCommand.CommandText = "SELECT BaumAnlage.ObjektID As AusstattungsNummer " & _
                                   "  FROM KD_Baum As BaumAnlage " & _
                                   "  INNER JOIN KD_Baum As BaumAdr ON BaumAdr.BaumID=BaumAnlage.ParentID " & _
                                   "  WHERE BaumAnlage.Typ=2 AND BaumAdr.ObjektID=@AdressNr "
        aSqlCommand.Parameters.AddWithValue("@AdressNr", nAdressNr)

        Dim TmpTbl As DataTable = AdrConnect.SqlConnector.GetData(aSqlCommand)
        Dim TmpAnlage As KDAnlage

        If Not TmpTbl Is Nothing AndAlso TmpTbl.Rows.Count > 0 Then
            For Each TmpRow As DataRow In TmpTbl.Rows
                ' Each row triggers its own Nachlesen query, so n installations cost n+1
                ' reads. AnlageAdresse is not loaded here.
                TmpAnlage = New KDAnlage()
                TmpAnlage.AnlageID = UtilInt.NZ(TmpRow("AusstattungsNummer"))
                TmpAnlage.Nachlesen()

                AnlList.Add(TmpAnlage)
            Next
        End If
        ' The collection is always created, so callers get an empty list rather than Nothing
        ' when the address has no installations.
        Return AnlList
    End Function

    ''' <summary>
    ''' Suchen eines Datensatz
    ''' </summary>
    ''' <returns>Gefundendes Objekt</returns>
    Public Shared Function Suchen() As KDAnlage
        Return Suchen("")
    End Function

    ''' <summary>
    ''' Suchen eines Datensatz
    ''' </summary>
    ''' <param name="SuchWort">Vorgabewert für Suchmaske</param>
    ''' <returns>Gefundendes Objekt</returns>
    Public Shared Function Suchen(ByVal SuchWort As String) As KDAnlage
        Return Suchen(SuchWort, -1)
    End Function

    ''' <summary>
    ''' Suchen eines Datensatz
    ''' </summary>
    ''' <param name="SuchWort">Vorgabewert für Suchmaske</param>
    ''' <param name="UnterGruppe">Untergruppe, die selektiert werden kann, default = -1</param>
    ''' <returns>Gefundendes Objekt</returns>
    Public Shared Function Suchen(ByVal SuchWort As String, ByVal UnterGruppe As Integer) As KDAnlage
        Dim tbl As System.Data.DataTable
        Dim TmpAnlage As KDAnlage

        ' A direct hit skips the dialog only when the search word is not empty and exactly one
        ' row with AnlageID above 0 comes back. Every other case falls through to the dialog.
        If Not UtilString.IsStringLeer(SuchWort) Then
            tbl = KDConnect.DatenSuche(SuchWort, UnterGruppe, AdrConnect.AdrSuchFelderOption.NummerSuchnameUndName1)

            If tbl.Rows.Count = 1 AndAlso UtilInt.NZ(tbl.Rows(0)("AnlageID")) > 0 Then
                TmpAnlage = New KDAnlage(CType(tbl.Rows(0)("AnlageID"), Integer))
                TmpAnlage.Nachlesen()
                TmpAnlage.LoadAnlageAdresse()
                ' The address message is shown here, on the direct path, as well as after a
                ' dialog selection.
                If Not TmpAnlage.AnlageAdresse Is Nothing Then TmpAnlage.AnlageAdresse.MeldungAusgeben()
                Return TmpAnlage
            End If
        End If

        Return KdSuchenDialogÖffnen(SuchWort, UnterGruppe)
    End Function

    ''' <summary>
    ''' Suchen eines Datensatz
    ''' </summary>
    ''' <returns>Gefundendes Objekt</returns>
    Public Shared Function Suchen(ByVal AnlageAdressNummer As Integer) As KDAnlage
        ' An Integer argument resolves to this overload. It always opens the dialog with the
        ' number as text and UnterGruppe -1, with no direct hit path.
        Return KdSuchenDialogÖffnen(CStr(AnlageAdressNummer))
    End Function

    ''' <summary>
    ''' Suchdialog öffnen
    ''' </summary>
    ''' <returns>Gefundendes Objekt</returns>
    Private Shared Function KdSuchenDialogÖffnen(ByVal SuchWort As String) As KDAnlage
        Return KdSuchenDialogÖffnen(SuchWort, -1)
    End Function


    ''' <summary>
    ''' Suchdialog öffnen
    ''' </summary>
    ''' <param name="SuchWort">Vorgabewert für Suchmaske</param>
    ''' <param name="UnterGruppe">Untergruppe, die selektiert werden kann</param>
    ''' <returns>Gefundendes Objekt</returns>
    Private Shared Function KdSuchenDialogÖffnen(ByVal SuchWort As String, ByVal UnterGruppe As Integer) As KDAnlage
        Dim Suche As KDSuche

        Suche = New KDSuche(SuchWort, False, UnterGruppe)
        Suche.ShowDialog()

        ' The selection and its address may each be Nothing, so both are checked before the
        ' message is shown.
        If Not Suche.AuswahlKDAnlage Is Nothing AndAlso Not Suche.AuswahlKDAnlage.AnlageAdresse Is Nothing Then
            Suche.AuswahlKDAnlage.AnlageAdresse.MeldungAusgeben()
        End If

        Return Suche.AuswahlKDAnlage

    End Function

    ''' <summary>
    ''' Suchen eines Datensatz mit Mehrfachauswahl
    ''' </summary>
    ''' <returns>Gefundendes Objekt</returns>
    Public Shared Function SuchenMehrfachAuswahl() As KDAnlageCollection

        Dim Suche As New KDSuche(True)

        Suche.ShowDialog()
        Return CType(Suche.AuswahlKDAnlagen, KDAnlageCollection)

    End Function

#End Region 'Statische Methoden

End Class

''' <summary>
''' Auflistung von KDAnlagen
''' </summary>
Public Class KDAnlageCollection
    Inherits System.Collections.ObjectModel.Collection(Of KDAnlage)


    ''' <summary>
    ''' Erzeugt eine neue Collection 
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Erzeugt eine neue Collection und fügt ein Objekt hinzu
    ''' </summary>
    Public Sub New(ByVal nKDAnlage As KDAnlage)
        Add(nKDAnlage)
    End Sub

End Class

''' <summary>
''' Auflistung von KDAnlage mit Key
''' </summary>
Public Class KDAnlageKeyedCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of Integer, KDAnlage)

    ''' <summary>
    ''' Erzeugt eine neue Collection 
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Erzeugt eine neue Collection und fügt ein Objekt hinzu
    ''' </summary>
    Public Sub New(ByVal nKDAnlage As KDAnlage)
        ' Passing Nothing fails in GetKeyForItem, because the key is read from the item.
        Me.Add(nKDAnlage)
    End Sub

    ''' <summary>
    ''' Liefert den Schlüssel
    ''' </summary>
    Protected Overrides Function GetKeyForItem(ByVal item As KDAnlage) As Integer
        ' The key is AnlageID, so adding two items with the same ID throws. This includes two
        ' unsaved items that both have ID 0. If AnlageID changes after an item is added, the
        ' lookup still uses the old key.
        Return item.AnlageID
    End Function
End Class
