Imports Quatero.Basis.Datentypen
Imports quatero.Druckengine
Imports quatero.Druckengine.Interfaces.Datentypen

''' <summary>
''' Prints a small order (KleinteilKopf) of the online orders through the print engine: on screen
''' (Vorschau) or to the printer. The customer service loads it by name as its IRegieDruckProvider;
''' an order printed from the online order form is signed in the preview on the signature pad.
''' </summary>
Public Class Drucken
    Implements RegieDaten.IRegieDruckProvider

    ''' <summary>The print engine's form type of the Regie order forms.</summary>
    Private Const RegieFormNummer As Integer = 100

    Private ReadOnly m_Vorgang As String
    Private ReadOnly m_Vorschau As Boolean
    Private ReadOnly m_Form As Form

    Public Property DruckVorlage As Integer = 1 Implements RegieDaten.IRegieDruckProvider.DruckVorlage
    Public Property GedruckteDrucken As Boolean Implements RegieDaten.IRegieDruckProvider.GedruckteDrucken
    Public Property MitBuchung As Boolean Implements RegieDaten.IRegieDruckProvider.MitBuchung
    Public Property PreiseAnzeigen As Boolean = True Implements RegieDaten.IRegieDruckProvider.PreiseAnzeigen
    Public Property RechnungsAdresseDrucken As Boolean = True Implements RegieDaten.IRegieDruckProvider.RechnungsAdresseDrucken
    Public Property DruckSpezialVariablen As Global.quatero.Druckengine.Interfaces.clsRegieSpezialDruckvariablen Implements RegieDaten.IRegieDruckProvider.DruckSpezialVariablen
    Public Property Standort As WebService.TelbeNia.NotebookAbgleich.AuftragsTyp

    Public Sub New(ByVal Vorgang As String, Optional ByVal Vorschau As Boolean = False, Optional ByVal Form As Form = Nothing)
        m_Vorgang = Vorgang
        m_Vorschau = Vorschau
        m_Form = Form
    End Sub

    ''' <summary>Hands the order to the print engine; the billing address is left out unless wanted.</summary>
    Public Sub KleinteileDrucken() Implements RegieDaten.IRegieDruckProvider.KleinteileDrucken
        If UtilString.IsStringLeer(m_Vorgang) Then Exit Sub
        Dim Art As Integer = UtilInt.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("Art", "KleinteilKopf", "Nummer='" & Replace(m_Vorgang, "'", "''") & "'"))
        Dim Modus = If(m_Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken)
        Dim ProgID As String = RegieDaten.AllgemeineFunktionen.GetProgId()
        DrucktabelleFuellen(ProgID)
        Dim engine As New evrovanDruckengine
        engine.AusgabeRegievorgang(ProgID, m_Vorgang, Art, Modus, RegieFormNummer, DruckVorlage, If(m_Form Is Nothing, Nothing, New Unterschrift.Unterschriftenpad),
                                   TypPreviewAnzeigeOptionen.AlleMöglichkeiten, DruckSpezialVariablen, False, Not RechnungsAdresseDrucken)
    End Sub

    ''' <summary>
    ''' The print table (tmpRegieDrucktabelle) of this program instance, which the engine prints: a
    ''' row per line of the order (LfdNr = its LaufendeNummer), its price valued as
    ''' Regie_ZuschlägeBerechnen does (Vk1 for KalkulationsArt "L", which an empty one means as in
    ''' Positionsdaten, else Vk2, with the discount), the print texts of quantity and prices as the
    ''' engine reads them (DruckMenge, DruckEP, DruckGP), the texts as Bez1 to Bez3.
    ''' </summary>
    Private Sub DrucktabelleFuellen(ByVal ProgID As String)
        Dim cn = RegieDaten.RegieAuftrag.SqlConnector.GetSqlCon
        Using cmd As New SqlClient.SqlCommand("DELETE FROM tmpRegieDrucktabelle WHERE ProgID=@ProgID AND VorgangNr=@Nr", cn)
            cmd.Parameters.AddWithValue("@ProgID", ProgID)
            cmd.Parameters.AddWithValue("@Nr", m_Vorgang)
            cmd.ExecuteNonQuery()
        End Using
        Dim Zeilen As New DataTable
        Using cmd As New SqlClient.SqlCommand("SELECT e.*, k.KalkulationsArt FROM KleinteilElemente e JOIN KleinteilKopf k ON k.Nummer=e.KopfNummer WHERE e.KopfNummer=@Nr ORDER BY e.LaufendeNummer", cn)
            cmd.Parameters.AddWithValue("@Nr", m_Vorgang)
            Zeilen.Load(cmd.ExecuteReader())
        End Using
        Dim SortID As Integer = 0
        For Each z As DataRow In Zeilen.Rows
            Dim Menge As Double = UtilDouble.NZ(z("Stueck"))
            Dim EP As Double = UtilDouble.NZ(If(UtilString.NZ(z("KalkulationsArt"), "L") = "L", z("Vk1"), z("Vk2"))) * (100 + UtilDouble.NZ(z("Rabatt"))) / 100
            Dim Texte = {z("Text1"), z("Text2"), z("Text3")}.Select(Function(t) UtilString.NZ(t)).Where(Function(t) Not UtilString.IsStringLeer(t))
            Dim Bezeichnung As String = If(Texte.Any(), String.Join(vbNewLine, Texte), UtilString.NZ(z("Bezeichnung")))
            SortID += 1
            Dim Zeile As New Quatero.Basis.Datenbank.SqlShortInsert("tmpRegieDrucktabelle")
            Zeile.AddFeldWithValue("ProgID", ProgID)
            Zeile.AddFeldWithValue("VorgangNr", m_Vorgang)
            Zeile.AddFeldWithValue("SortID", SortID)
            Zeile.AddFeldWithValue("LfdNr", z("LaufendeNummer"))
            Zeile.AddFeldWithValue("Zeilentyp", "0")
            Zeile.AddFeldWithValue("ControlString", "{}")
            Zeile.AddFeldWithValue("IsPaketPos", False)
            Zeile.AddFeldWithValue("IsUnterPos", False)
            Zeile.AddFeldWithValue("Position", UtilString.NZ(z("PositionsNummer")))
            Zeile.AddFeldWithValue("Bezeichnung", Bezeichnung)
            Zeile.AddFeldWithValue("Bez1", UtilString.NZ(z("Text1")))
            Zeile.AddFeldWithValue("Bez2", UtilString.NZ(z("Text2")))
            Zeile.AddFeldWithValue("Bez3", UtilString.NZ(z("Text3")))
            Zeile.AddFeldWithValue("Menge", Menge)
            Zeile.AddFeldWithValue("DruckMenge", Menge.ToString())
            Zeile.AddFeldWithValue("Einheit", UtilString.NZ(z("MengenEinheit")))
            Zeile.AddFeldWithValue("EP", EP)
            Zeile.AddFeldWithValue("GP", Menge * EP)
            Zeile.AddFeldWithValue("DruckEP", EP.ToString("0.00", Globalization.CultureInfo.InvariantCulture))
            Zeile.AddFeldWithValue("DruckGP", (Menge * EP).ToString("0.00", Globalization.CultureInfo.InvariantCulture))
            Zeile.AddFeldWithValue("ArtikelNummer", UtilString.NZ(z("ArtikelNummer")))
            Zeile.AddFeldWithValue("BestellNummer", UtilString.NZ(z("BestellNummer")))
            Zeile.Execute()
        Next
    End Sub

End Class
