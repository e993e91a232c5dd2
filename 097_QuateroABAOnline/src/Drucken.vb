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
        Dim engine As New evrovanDruckengine
        engine.AusgabeRegievorgang(RegieDaten.AllgemeineFunktionen.GetProgId(), m_Vorgang, Art, Modus, RegieFormNummer, DruckVorlage, If(m_Form Is Nothing, Nothing, New Unterschrift.Unterschriftenpad),
                                   TypPreviewAnzeigeOptionen.AlleMöglichkeiten, DruckSpezialVariablen, False, Not RechnungsAdresseDrucken)
    End Sub

End Class
