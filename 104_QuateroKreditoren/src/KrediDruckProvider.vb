' Prints the creditors' lists and transfer forms. The four list methods pass their form type and
' title to ListeDrucken, which reads the selected rows sorted by group, date and invoice and
' builds the header text. The two transfer methods read their rows through Zahlungen instead. Both
' paths end in Drucken, which wraps the header text and the rows in two data sets, makes sure the
' form type has a template and hands both to the print engine. The selection table must already be
' filled for this computer, or the print gets no rows.
Imports System.Text.RegularExpressions
Imports quatero.Druckengine
Imports quatero.Druckengine.clsLLDruckDatenEmpfänger
Imports Quatero.Basis.Datentypen

''' <summary>
''' The creditors' print lists: each reads this computer's selected rows (RechnerId, Auswahl=1) of
''' the selection that the list window or the payment window filled, and hands a header set and a
''' detail set to the print engine under its form type.
''' </summary>
Public Class KrediDruckProvider

    ''' <summary>
    ''' Each value is the form type given to the print engine and is part of the template file name:
    ''' Rechnungseingangsliste gives Kredi_6020.LST.
    ''' </summary>
    Enum FormularTyp
        Rechnungseingangsliste = 6020
        Detailbuchungsliste = 6021
        Zahlvorschlagsliste = 6022
        Statistik = 6023
        Überweisungsträger = 6024
        Überweisungsliste = 6025
    End Enum

    ''' <summary>
    ''' The four list methods differ only in form type and title; Filter becomes the restriction
    ''' text that follows Spezifizierung in the header.
    ''' </summary>
    Function Drucken_Rechnungseingangsliste(ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer, ByVal Sortierrichtung As String, ByVal GruppierungsTyp As String, Optional ByVal Spezifizierung As String = "", Optional ByVal Filter As String = "") As Boolean
        Return ListeDrucken(FormularTyp.Rechnungseingangsliste, "Kreditoren Rechnungseingangsliste", Vorschau, DruckVorlage, Sortierrichtung, GruppierungsTyp, Spezifizierung, Filter)
    End Function

    Function Drucken_Detailbuchungsliste(ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer, ByVal Sortierrichtung As String, ByVal GruppierungsTyp As String, Optional ByVal Spezifizierung As String = "", Optional ByVal Filter As String = "") As Boolean
        Return ListeDrucken(FormularTyp.Detailbuchungsliste, "Kreditoren Detailbuchungsliste", Vorschau, DruckVorlage, Sortierrichtung, GruppierungsTyp, Spezifizierung, Filter)
    End Function

    Function Drucken_Zahlvorschlagsliste(ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer, ByVal Sortierrichtung As String, ByVal GruppierungsTyp As String, Optional ByVal Spezifizierung As String = "", Optional ByVal Filter As String = "") As Boolean
        Return ListeDrucken(FormularTyp.Zahlvorschlagsliste, "Kreditoren Zahlvorschlagsliste", Vorschau, DruckVorlage, Sortierrichtung, GruppierungsTyp, Spezifizierung, Filter)
    End Function

    Function Drucken_Statistik(ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer, ByVal Sortierrichtung As String, ByVal GruppierungsTyp As String, Optional ByVal Spezifizierung As String = "", Optional ByVal Filter As String = "") As Boolean
        Return ListeDrucken(FormularTyp.Statistik, "Kreditoren Statistik", Vorschau, DruckVorlage, Sortierrichtung, GruppierungsTyp, Spezifizierung, Filter)
    End Function

    ''' <summary>The transfer forms of the invoices selected in the payment list.</summary>
    Public Sub Drucken_Überweisung(ByVal Vorlage As Integer)
        ' Transfer forms always go to preview, whatever the caller wants, and carry an empty
        ' header text.
        Drucken(FormularTyp.Überweisungsträger, "Kreditoren Überweisung", True, Vorlage, "", Zahlungen())
    End Sub

    ''' <summary>The list of the transfers selected in the payment list.</summary>
    Public Sub Drucken_Überweisungsliste(ByVal Vorschau As Boolean)
        ' DruckVorlage -1 reaches the data provider unchanged, while the template check in Drucken
        ' uses Math.Max(-1, 1) = 1.
        Drucken(FormularTyp.Überweisungsliste, "Kreditoren Überweisungsliste", Vorschau, -1, "", Zahlungen())
    End Sub

    ''' <summary>
    ''' Takes every row with a nonzero Auswahl, unlike the lists' Auswahl=1. Rows are ordered by
    ''' supplier and invoice, so one supplier's forms follow each other.
    ''' </summary>
    Private Function Zahlungen() As DataTable
        Dim cmd As SqlClient.SqlCommand = KrediConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT * FROM KrediVerw_Temp_RechnungAuswahlErweitert WHERE RechnerId=@RechnerID AND Auswahl<>0 ORDER BY LiefNr, RechNr"
        cmd.Parameters.AddWithValue("@RechnerID", KrediConnect.SqlConnector.GetSqlComputerId())
        Return KrediConnect.SqlConnector.GetData(cmd)
    End Function

    Private Function ListeDrucken(ByVal Typ As FormularTyp, ByVal Name As String, ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer, ByVal Sortierrichtung As String,
                                  ByVal GruppierungsTyp As String, ByVal Spezifizierung As String, ByVal EingrenzText As String) As Boolean
        ' CONVERT makes the group column sort by the given type. With INT, groups 9 and 10 come in
        ' that order, whereas as text 10 would come before 9.
        Dim cmd As SqlClient.SqlCommand = KrediConnect.SqlConnector.CreateSqlCommand()
        ' The grouping type and direction are spliced into ORDER BY, so only a plain SQL type and
        ' ASC/DESC get through.
        cmd.CommandText = "SELECT * FROM KrediVerw_Temp_RechnungAuswahlErweitert WHERE RechnerId=@RechnerID AND Auswahl=1" &
            " ORDER BY CONVERT(" & PruefeDatentyp(GruppierungsTyp) & ", Gruppierung) " & PruefeSortierrichtung(Sortierrichtung) & ", RechDatum, RechNr"
        cmd.Parameters.AddWithValue("@RechnerID", KrediConnect.SqlConnector.GetSqlComputerId())
        ' The header text joins Spezifizierung and the restriction text with two spaces, so
        ' "Gruppe A" and "offen" give "Gruppe A  offen"; an empty restriction leaves
        ' Spezifizierung alone.
        Return Drucken(Typ, Name, Vorschau, DruckVorlage, Spezifizierung & If(UtilString.IsStringLeer(EingrenzText), "", "  " & EingrenzText), KrediConnect.SqlConnector.GetData(cmd))
    End Function

    ''' <summary>
    ''' The header set holds one table with a single EingrenzText row, and the rows go in as the
    ''' detail set. Returns True once the document has been added; errors come out as exceptions.
    ''' </summary>
    Private Function Drucken(ByVal Typ As FormularTyp, ByVal Name As String, ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer, ByVal Kopftext As String, ByVal Daten As DataTable) As Boolean
        Dim Kopf As New DataTable
        Kopf.Columns.Add("EingrenzText", GetType(String))
        Kopf.Rows.Add(Kopftext)
        Dim KopfDs As New DataSet
        KopfDs.Tables.Add(Kopf)
        Dim DatenDs As New DataSet
        DatenDs.Tables.Add(Daten)
        ' The list's form type and template, where none stands yet (as 047's lists create theirs).
        clsCreateFormulartyp.CreateFormulartyp_TabellenPruefen(Typ, Name, Math.Max(DruckVorlage, 1), "1.Vorlage", "Kredi_" & CInt(Typ) & ".LST")
        ' Vorschau chooses the engine's preview or print mode, passed as its integer value
        ' together with the data path and the local path.
        Dim LLDruck As New clsDruckAllgemein(CInt(IIf(Vorschau, evrovanDruckAusgabeModus.Vorschau, evrovanDruckAusgabeModus.Drucken)),
                                             Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)
        LLDruck.AddDocument(New clsAllgemeinerLLDatenProvider(Typ, DruckVorlage, KopfDs, DatenDs, Name), Name)
        Return True
    End Function

    ''' <summary>
    ''' Accepts a type name with an optional length or precision, such as INT, NVARCHAR(MAX) or
    ''' DECIMAL(10, 2). Anything else, or Nothing, throws ArgumentException before the query is
    ''' built.
    ''' </summary>
    Private Shared Function PruefeDatentyp(ByVal Typ As String) As String
        If Typ Is Nothing OrElse Not Regex.IsMatch(Typ, "^\s*[A-Za-z_][A-Za-z0-9_]*(\s*\(\s*(\d+|MAX)\s*(,\s*\d+\s*)?\))?\s*$", RegexOptions.IgnoreCase) Then
            Throw New ArgumentException("Ungültiger Datentyp für die Gruppierung.", "GruppierungsTyp")
        End If
        Return Typ
    End Function

    ''' <summary>
    ''' Blank or Nothing gives an empty string, which leaves the server's default ascending order; "
    ''' desc " becomes DESC, and any other word throws.
    ''' </summary>
    Private Shared Function PruefeSortierrichtung(ByVal Richtung As String) As String
        If Richtung Is Nothing OrElse Richtung.Trim().Length = 0 Then Return ""
        Dim r As String = Richtung.Trim().ToUpperInvariant()
        If r <> "ASC" AndAlso r <> "DESC" Then Throw New ArgumentException("Ungültige Sortierrichtung.", "Sortierrichtung")
        Return r
    End Function

End Class
