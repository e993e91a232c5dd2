' Lets the user edit tooltip and navigation text templates for three kinds of map entries:
' Termine, Parkplatz and Fälligkeiten. On load, the tooltip boxes are filled through the shared
' tooltip getters. On close, if saving is enabled, SaveGoogleText splits each tooltip into
' 200-character parts and stores them under three keys, which the getters join back together. The
' placeholder buttons open a FormData picker of field names and append the chosen name in square
' brackets. The shared GeneratePlatzhalterDataTable functions build a one-row table whose column
' names match the names offered in each picker.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

''' <summary>
''' Settings page built on VorgabeForm. The inherited VorgabeFormSaveValues flag decides whether
''' edits are persisted when the form closes.
''' </summary>
Public Class tpVorgabeGoogleMaps
   Inherits VorgabeForm

#Region "Declaration"
   ''' <summary>
   ''' Default navigation text for Termine: the customer name, a line break, then the begin
   ''' placeholder. The constructor, GetVorgabeGoogleMapsNavigation_Termine and
   ''' btnStandardTermine_Click all read this constant, so changing it here changes all three.
   ''' </summary>
   Public Const VORGABE_DEFAULT_VALUE_NAVIGATION_TERMINE As String = "[KundenName]" & vbCrLf & "[Beginn]"
   ''' <summary>
   ''' Holds the same text that the Parkplatz navigation code writes as a literal in the
   ''' constructor, GetVorgabeGoogleMapsNavigation_Parkplatz and btnStandardParkplatz_Click.
   ''' </summary>
   Public Const VORGABE_DEFAULT_VALUE_NAVIGATION_PARKPLATZ As String = "[KundenName], [KundenOrt]"
   ''' <summary>
   ''' Holds the same text that the Fälligkeiten navigation code writes as a literal in the
   ''' constructor, GetVorgabeGoogleMapsNavigation_Fälligkeiten and btnStandardFälligkeiten_Click.
   ''' </summary>
   Public Const VORGABE_DEFAULT_VALUE_NAVIGATION_FÄLLIGKEITEN As String = "[KundenName], [KundenOrt]"
#End Region

#Region "Constructor"
   ''' <summary>
   ''' InitializeComponent must run first, because the navigation text boxes configured below are
   ''' created there; touching them earlier would fail with a null reference.
   ''' </summary>
   Public Sub New()
      ' This call is required by the Windows Form Designer.
     InitializeComponent()
     ' Gives the navigation box the same default that GetVorgabeGoogleMapsNavigation_Termine
     ' passes when reading the stored value.
     txtNavigationTermine.VorgabeDefaultValue = VORGABE_DEFAULT_VALUE_NAVIGATION_TERMINE
    ' The literal must stay identical to the one in GetVorgabeGoogleMapsNavigation_Parkplatz and
    ' btnStandardParkplatz_Click.
    txtNavigationParkplatz.VorgabeDefaultValue = "[KundenName], [KundenOrt]"
    ' The literal must stay identical to the one in GetVorgabeGoogleMapsNavigation_Fälligkeiten
    ' and btnStandardFälligkeiten_Click.
    txtNavigationFälligkeiten.VorgabeDefaultValue = "[KundenName], [KundenOrt]"

   End Sub
#End Region

#Region "Default GoogleString"
   ''' <summary>
   ''' Fills only the three tooltip boxes; the navigation boxes are neither loaded nor saved by the
   ''' methods in this class.
   ''' </summary>
   Private Sub tpVorgabeGoogleMaps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      LoadGoogleText()
   End Sub

   ''' <summary>
   ''' When VorgabeFormSaveValues is False, any edits to the tooltip boxes are simply dropped on
   ''' close.
   ''' </summary>
   Private Sub tpVorgabeGoogleMaps_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
      If VorgabeFormSaveValues Then
         SaveGoogleText()
      End If
   End Sub

   ''' <summary>
   ''' Uses the same shared getters that other callers use, so the form shows exactly the joined
   ''' text that those callers receive, including the default template when nothing is stored yet.
   ''' </summary>
   Private Sub LoadGoogleText()
    txtTooltipTermine.Text = GetVorgabeGoogleMapsToolTip_Termine()
    txtTooltipParkplatz.Text = GetVorgabeGoogleMapsToolTip_Parkplatz()
    txtTooltipFälligkeiten.Text = GetVorgabeGoogleMapsToolTip_Fälligkeiten()
   End Sub

   ''' <summary>
   ''' Default tooltip template for Termine. It is used as the fallback for the first stored part
   ''' and by btnStandardTermine_Click. Placeholders are field names in square brackets, matching
   ''' the columns of GeneratePlatzhalterDataTableTermine.
   ''' </summary>
   Public Shared Function GetVorgabeGoogleMapsTermineDefaultValue() As String

    ' Lines are joined with vbCrLf. The lines holding a single space act as visual separators
    ' between the address, billing and appointment sections.
    Return "[KundenStraße], [KundenLand]-[KundenPLZ] [KundenOrt]" & vbCrLf &
           "Tel: [KundenTelefon]" & vbCrLf &
           "Mobil: [KundenMobil]" & vbCrLf &
           " " & vbCrLf &
           "--Rechnungsadresse--" & vbCrLf &
           "Nummer: [RechKundenNr]" & vbCrLf &
           "Name1: [RechKundenName]" & vbCrLf &
           " " & vbCrLf &
           "--Termin--" & vbCrLf &
           "Beginn: [Beginn]" & vbCrLf &
           "Ende: [Ende]" & vbCrLf &
           "Beschreibung: [Beschreibung]"


   End Function

   ''' <summary>
   ''' Default tooltip template for Parkplatz: the address and phone block plus the description,
   ''' with no billing section.
   ''' </summary>
   Public Shared Function GetVorgabeGoogleMapsParkplatzDefaultValue() As String

      ' The bracketed names must exist as columns in GeneratePlatzhalterDataTableParkplatz; for
      ' example, Beschreibung is present there.
      Return "[KundenStraße], [KundenLand]-[KundenPLZ] [KundenOrt]" & vbCrLf &
             "Tel: [KundenTelefon]" & vbCrLf &
             "Mobil: [KundenMobil]" & vbCrLf &
             " " & vbCrLf &
             "--Termin--" & vbCrLf &
             "Beschreibung: [Beschreibung]"
   End Function

   ''' <summary>
   ''' Default tooltip template for Fälligkeiten: the address and phone block plus the billing
   ''' section, with no appointment section.
   ''' </summary>
   Public Shared Function GetVorgabeGoogleMapsFälligkeitenDefaultValue() As String

      Return "[KundenStraße], [KundenLand]-[KundenPLZ] [KundenOrt]" & vbCrLf &
             "Tel: [KundenTelefon]" & vbCrLf &
             "Mobil: [KundenMobil]" & vbCrLf &
             " " & vbCrLf &
             "--Rechnungsadresse--" & vbCrLf &
             "Nummer: [RechKundenNr]" & vbCrLf &
             "Name1: [RechKundenName]"

   End Function
#End Region

#Region "Navigation"
   ''' <summary>
   ''' Reads the stored Termine navigation text under its own key, passing the shared constant as
   ''' the default value.
   ''' </summary>
   Public Shared Function GetVorgabeGoogleMapsNavigation_Termine() As String
      Return VorgabeStr.GetVorgabewert("tpGoogleMapsTermineNavigationText", VORGABE_DEFAULT_VALUE_NAVIGATION_TERMINE)


   End Function

   ''' <summary>
   ''' Reads the stored Parkplatz navigation text, passing the literal default that the constructor
   ''' also assigns.
   ''' </summary>
   Public Shared Function GetVorgabeGoogleMapsNavigation_Parkplatz() As String
    Return VorgabeStr.GetVorgabewert("tpGoogleMapsParkplatzNavigationText", "[KundenName], [KundenOrt]")


   End Function

   ''' <summary>
   ''' Reads the stored Fälligkeiten navigation text, passing the literal default that the
   ''' constructor also assigns.
   ''' </summary>
   Public Shared Function GetVorgabeGoogleMapsNavigation_Fälligkeiten() As String
    Return VorgabeStr.GetVorgabewert("tpGoogleMapsFälligkeitenNavigationText", "[KundenName], [KundenOrt]")


   End Function
#End Region

#Region "Tooltip"
   ''' <summary>
   ''' Rebuilds the Termine tooltip by appending the three parts that SaveGoogleText writes. Only
   ''' part 1 is given a default, the built-in template, while parts 2 and 3 are read without one.
   ''' For example, a saved 450-character text comes back as 200 + 200 + 50 characters, giving the
   ''' original 450.
   ''' </summary>
   Public Shared Function GetVorgabeGoogleMapsToolTip_Termine() As String
      Dim GoogleText As String

      ' Part 1 supplies the start of the text, or the default template when the fallback applies.
      GoogleText = VorgabeStr.GetVorgabewert("tpGoogleMapsTermineText_1", GetVorgabeGoogleMapsTermineDefaultValue())
      ' Parts 2 and 3 are appended without any separator; SaveGoogleText cut the text at exact
      ' character positions, so plain concatenation restores it.
      GoogleText &= VorgabeStr.GetVorgabewert("tpGoogleMapsTermineText_2")
      GoogleText &= VorgabeStr.GetVorgabewert("tpGoogleMapsTermineText_3")
      Return GoogleText

   End Function

   ''' <summary>
   ''' Same three-part join as the Termine tooltip, using the Parkplatz keys and the Parkplatz
   ''' template as the default for part 1.
   ''' </summary>
   Public Shared Function GetVorgabeGoogleMapsToolTip_Parkplatz() As String
      Dim GoogleText As String

      GoogleText = VorgabeStr.GetVorgabewert("tpGoogleMapsParkplatzText_1", GetVorgabeGoogleMapsParkplatzDefaultValue())
      GoogleText &= VorgabeStr.GetVorgabewert("tpGoogleMapsParkplatzText_2")
      GoogleText &= VorgabeStr.GetVorgabewert("tpGoogleMapsParkplatzText_3")
      Return GoogleText

   End Function

   ''' <summary>
   ''' Same three-part join as the Termine tooltip, using the Fälligkeiten keys and the Fälligkeiten
   ''' template as the default for part 1.
   ''' </summary>
   Public Shared Function GetVorgabeGoogleMapsToolTip_Fälligkeiten() As String
      Dim GoogleText As String

      GoogleText = VorgabeStr.GetVorgabewert("tpGoogleMapsFälligkeitenText_1", GetVorgabeGoogleMapsFälligkeitenDefaultValue())
      GoogleText &= VorgabeStr.GetVorgabewert("tpGoogleMapsFälligkeitenText_2")
      GoogleText &= VorgabeStr.GetVorgabewert("tpGoogleMapsFälligkeitenText_3")
      Return GoogleText

   End Function
#End Region

#Region "Save"
   ''' <summary>
   ''' Splits each tooltip box into 200-character parts stored under the _1, _2 and _3 keys, the
   ''' layout the tooltip getters read back. The third part takes the whole remainder, so any text
   ''' past 600 characters also ends up in _3. The three blocks repeat the same logic per entry type
   ''' and must be changed together.
   ''' </summary>
   Private Sub SaveGoogleText()
      'Termine
      If txtTooltipTermine.Text.Length <= 200 Then
         ' Case of 200 characters or fewer, exactly 200 included: everything goes into part 1.
         ' Parts 2 and 3 are written as empty strings so that leftovers from an earlier, longer
         ' save are not appended on the next load.
         VorgabeStr.SaveVorgabewert("tpGoogleMapsTermineText_1", txtTooltipTermine.Text)
         VorgabeStr.SaveVorgabewert("tpGoogleMapsTermineText_2", "")
         VorgabeStr.SaveVorgabewert("tpGoogleMapsTermineText_3", "")

      ElseIf txtTooltipTermine.Text.Length <= 400 Then
         ' Case of 201 to 400 characters: for example, 250 characters gives part 1 = characters
         ' 0–199 and part 2 = characters 200–249 (50 characters).
         VorgabeStr.SaveVorgabewert("tpGoogleMapsTermineText_1", txtTooltipTermine.Text.Substring(0, 200))
         VorgabeStr.SaveVorgabewert("tpGoogleMapsTermineText_2", txtTooltipTermine.Text.Substring(200, txtTooltipTermine.Text.Length - 200))
         ' Part 3 is cleared for the same reason as in the short case.
         VorgabeStr.SaveVorgabewert("tpGoogleMapsTermineText_3", "")

      Else
         ' Case of more than 400 characters: for example, 450 gives part 1 = 0–199, part 2 =
         ' 200–399 and part 3 = 400–449 (50 characters). A 700-character text would put 300
         ' characters into part 3.
         VorgabeStr.SaveVorgabewert("tpGoogleMapsTermineText_1", txtTooltipTermine.Text.Substring(0, 200))
         VorgabeStr.SaveVorgabewert("tpGoogleMapsTermineText_2", txtTooltipTermine.Text.Substring(200, 200))
         VorgabeStr.SaveVorgabewert("tpGoogleMapsTermineText_3", txtTooltipTermine.Text.Substring(400, txtTooltipTermine.Text.Length - 400))

      End If

      'Parkplatz
      If txtTooltipParkplatz.Text.Length <= 200 Then
         ' Parkplatz uses the same 200/400 thresholds and the same clearing of unused parts as
         ' Termine.
         VorgabeStr.SaveVorgabewert("tpGoogleMapsParkplatzText_1", txtTooltipParkplatz.Text)
         VorgabeStr.SaveVorgabewert("tpGoogleMapsParkplatzText_2", "")
         VorgabeStr.SaveVorgabewert("tpGoogleMapsParkplatzText_3", "")

      ElseIf txtTooltipParkplatz.Text.Length <= 400 Then
         VorgabeStr.SaveVorgabewert("tpGoogleMapsParkplatzText_1", txtTooltipParkplatz.Text.Substring(0, 200))
         VorgabeStr.SaveVorgabewert("tpGoogleMapsParkplatzText_2", txtTooltipParkplatz.Text.Substring(200, txtTooltipParkplatz.Text.Length - 200))
         VorgabeStr.SaveVorgabewert("tpGoogleMapsParkplatzText_3", "")

      Else
         VorgabeStr.SaveVorgabewert("tpGoogleMapsParkplatzText_1", txtTooltipParkplatz.Text.Substring(0, 200))
         VorgabeStr.SaveVorgabewert("tpGoogleMapsParkplatzText_2", txtTooltipParkplatz.Text.Substring(200, 200))
         VorgabeStr.SaveVorgabewert("tpGoogleMapsParkplatzText_3", txtTooltipParkplatz.Text.Substring(400, txtTooltipParkplatz.Text.Length - 400))

      End If

      'Fälligkeiten
      If txtTooltipFälligkeiten.Text.Length <= 200 Then
         ' Fälligkeiten uses the same 200/400 thresholds and the same clearing of unused parts as
         ' Termine.
         VorgabeStr.SaveVorgabewert("tpGoogleMapsFälligkeitenText_1", txtTooltipFälligkeiten.Text)
         VorgabeStr.SaveVorgabewert("tpGoogleMapsFälligkeitenText_2", "")
         VorgabeStr.SaveVorgabewert("tpGoogleMapsFälligkeitenText_3", "")

      ElseIf txtTooltipFälligkeiten.Text.Length <= 400 Then
         VorgabeStr.SaveVorgabewert("tpGoogleMapsFälligkeitenText_1", txtTooltipFälligkeiten.Text.Substring(0, 200))
         VorgabeStr.SaveVorgabewert("tpGoogleMapsFälligkeitenText_2", txtTooltipFälligkeiten.Text.Substring(200, txtTooltipFälligkeiten.Text.Length - 200))
         VorgabeStr.SaveVorgabewert("tpGoogleMapsFälligkeitenText_3", "")

      Else
         VorgabeStr.SaveVorgabewert("tpGoogleMapsFälligkeitenText_1", txtTooltipFälligkeiten.Text.Substring(0, 200))
         VorgabeStr.SaveVorgabewert("tpGoogleMapsFälligkeitenText_2", txtTooltipFälligkeiten.Text.Substring(200, 200))
         VorgabeStr.SaveVorgabewert("tpGoogleMapsFälligkeitenText_3", txtTooltipFälligkeiten.Text.Substring(400, txtTooltipFälligkeiten.Text.Length - 400))

      End If

   End Sub

#End Region

#Region "onClick"

   ''' <summary>
   ''' The navigation box and the tooltip box of one entry type share the same placeholder list;
   ''' only the target box differs.
   ''' </summary>
   Private Sub btnPlatzhalterNavigationTermine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterNavigationTermine.Click
      PlatzhalterTermine(txtNavigationTermine)
   End Sub

   Private Sub btnPlatzhalterTooltipTermine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterTooltipTermine.Click
      PlatzhalterTermine(txtTooltipTermine)
   End Sub

   ''' <summary>
   ''' Both Parkplatz boxes use the Parkplatz field list.
   ''' </summary>
   Private Sub btnPlatzhalterNavigationParkplatz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterNavigationParkplatz.Click
      PlatzhalterParkplatz(txtNavigationParkplatz)
   End Sub

   Private Sub btnPlatzhalterTooltipParkplatz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterTooltipParkplatz.Click
      PlatzhalterParkplatz(txtTooltipParkplatz)
   End Sub

    ''' <summary>
    ''' Both Fälligkeiten boxes use the Fälligkeiten field list.
    ''' </summary>
    Private Sub btnPlatzhalterNavigationFälligkeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterNavigationFälligkeiten.Click
        PlatzhalterFälligkeiten(txtNavigationFälligkeiten)
    End Sub

    Private Sub btnPlatzhalterTooltipFälligkeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterTooltipFälligkeiten.Click
        PlatzhalterFälligkeiten(txtTooltipFälligkeiten)
    End Sub

   'Generiert eine Dataroow und fügt sie einem Datatable hinzu.
   Private Sub FeldHinzufügen(ByVal dt As DataTable, ByVal FeldName As String)
      Dim dr As DataRow

      ' The table must already have a column named Felder; the pickers create it before calling
      ' this, and read the chosen value back from that column.
      dr = dt.NewRow()
      dr("Felder") = FeldName
      dt.Rows.Add(dr)
   End Sub

#End Region

#Region "Standard"
    ''' <summary>
    ''' Resets both Termine boxes to their defaults in the form only. Nothing is stored until the
    ''' form closes with saving enabled, and then SaveGoogleText persists the tooltip box.
    ''' </summary>
    Private Sub btnStandardTermine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandardTermine.Click
        'Tooltip
        txtTooltipTermine.Text = GetVorgabeGoogleMapsTermineDefaultValue()

        'Navigation
        txtNavigationTermine.Text = VORGABE_DEFAULT_VALUE_NAVIGATION_TERMINE
    End Sub

    ''' <summary>
    ''' Resets both Parkplatz boxes; the navigation literal matches the one in the constructor and
    ''' in the navigation getter.
    ''' </summary>
    Private Sub btnStandardParkplatz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandardParkplatz.Click
        'Tooltip
        txtTooltipParkplatz.Text = GetVorgabeGoogleMapsParkplatzDefaultValue()

        'Navigation
        txtNavigationParkplatz.Text = "[KundenName], [KundenOrt]"
    End Sub

    ''' <summary>
    ''' Resets both Fälligkeiten boxes; the navigation literal matches the one in the constructor
    ''' and in the navigation getter.
    ''' </summary>
    Private Sub btnStandardFälligkeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandardFälligkeiten.Click
        'Tooltip
        txtTooltipFälligkeiten.Text = GetVorgabeGoogleMapsFälligkeitenDefaultValue()

        'Navigation
        txtNavigationFälligkeiten.Text = "[KundenName], [KundenOrt]"
    End Sub

#End Region

#Region "Placeholder"

   ''' <summary>
   ''' Value holder for every Termine placeholder. Each property name equals a column added by
   ''' GeneratePlatzhalterDataTableTermine and an entry listed by PlatzhalterTermine, so adding a
   ''' field means updating all three.
   ''' </summary>
   Public Class FelderTermine

      Public Property PersonalArbeitsmittel As String
      Public Property Beschreibung As String
      Public Property Beginn As String
      Public Property Ende As String
      Public Property KundenNr As String
      Public Property KundenName As String
      Public Property KundenName2 As String
      Public Property KundenStraße As String
      Public Property KundenLand As String
      Public Property KundenPLZ As String
      Public Property KundenOrt As String
      Public Property KundenTelefon As String
      Public Property KundenMobil As String
      Public Property RechKundenNr As String
      Public Property RechKundenName As String
      Public Property RechKundenName2 As String
      Public Property RechKundenStraße As String
      Public Property RechKundenLand As String
      Public Property RechKundenPLZ As String
      Public Property RechKundenOrt As String
      Public Property RechKundenTelefon As String
      Public Property RechKundenMobil As String
      Public Property Terminart As String
      Public Property VorgangsNr As String
      Public Property AbANummer As String
      Public Property WatNummer As String
      Public Property ProjektNr As String
      Public Property Sachbearbeiter As String

   End Class

   ''' <summary>
   ''' Value holder for the Parkplatz placeholders. It has its own set of names, such as Herkunft,
   ''' Zuständiger, Gewerk and Status, and no billing fields.
   ''' </summary>
   Public Class FelderParkplatz

      Public Property Herkunft As String
      Public Property Beschreibung As String
      Public Property Beginn As String
      Public Property Ende As String
      Public Property KundenNr As String
      Public Property KundenName As String
      Public Property KundenName2 As String
      Public Property KundenStraße As String
      Public Property KundenLand As String
      Public Property KundenPLZ As String
      Public Property KundenOrt As String
      Public Property KundenTelefon As String
      Public Property KundenMobil As String
      Public Property PersonalArbeitsmittel As String
      Public Property Terminart As String
      Public Property ProjektNr As String
      Public Property Sachbearbeiter As String
      Public Property Zuständiger As String
      Public Property Gewerk As String
      Public Property Status As String

   End Class

   ''' <summary>
   ''' Value holder for the Fälligkeiten placeholders, including the billing fields and the
   ''' Fälligkeiten-specific ones such as Intervall and PlanDauer.
   ''' </summary>
   Public Class FelderFälligkeiten

      Public Property Ausstattung As String
      Public Property Beschreibung As String
      Public Property Fälligkeit As String
      Public Property Intervall As String
      Public Property Neue_Fälligkeit As String
      Public Property FälligkeitsBezeichnung As String
      Public Property KundenNr As String
      Public Property KundenName As String
      Public Property KundenName2 As String
      Public Property KundenStraße As String
      Public Property KundenLand As String
      Public Property KundenPLZ As String
      Public Property KundenOrt As String
      Public Property KundenTelefon As String
      Public Property KundenMobil As String
      Public Property KundenZuHänden As String
      Public Property KundenExtBemerkung As String
      Public Property RechKundenNr As String
      Public Property RechKundenName As String
      Public Property RechKundenName2 As String
      Public Property RechKundenStraße As String
      Public Property RechKundenLand As String
      Public Property RechKundenPLZ As String
      Public Property RechKundenOrt As String
      Public Property RechKundenTelefon As String
      Public Property RechKundenMobil As String
      Public Property Monteur As String
      Public Property Sachbearbeiter As String
      Public Property Vertreten As String
      Public Property PlanDauer As String

   End Class

   ''' <summary>
   ''' Turns a FelderTermine instance into a table with one String column per placeholder name and
   ''' exactly one row of values. Felder must not be Nothing, because every assignment below reads
   ''' one of its properties.
   ''' </summary>
   Public Shared Function GeneratePlatzhalterDataTableTermine(ByVal Felder As FelderTermine) As DataTable
      Dim dt As DataTable
      Dim dr As DataRow

      dt = New DataTable
      ' The column names are the placeholder names without brackets and must match the names
      ' offered in PlatzhalterTermine.
      dt.Columns.Add("PersonalArbeitsmittel", GetType(String))
      dt.Columns.Add("Beschreibung", GetType(String))
      dt.Columns.Add("Beginn", GetType(String))
      dt.Columns.Add("Ende", GetType(String))
      dt.Columns.Add("KundenNr", GetType(String))
      dt.Columns.Add("KundenName", GetType(String))
      dt.Columns.Add("KundenName2", GetType(String))
      dt.Columns.Add("KundenStraße", GetType(String))
      dt.Columns.Add("KundenLand", GetType(String))
      dt.Columns.Add("KundenPLZ", GetType(String))
      dt.Columns.Add("KundenOrt", GetType(String))
      dt.Columns.Add("KundenTelefon", GetType(String))
      dt.Columns.Add("KundenMobil", GetType(String))
      dt.Columns.Add("RechKundenNr", GetType(String))
      dt.Columns.Add("RechKundenName", GetType(String))
      dt.Columns.Add("RechKundenName2", GetType(String))
      dt.Columns.Add("RechKundenStraße", GetType(String))
      dt.Columns.Add("RechKundenLand", GetType(String))
      dt.Columns.Add("RechKundenPLZ", GetType(String))
      dt.Columns.Add("RechKundenOrt", GetType(String))
      dt.Columns.Add("RechKundenTelefon", GetType(String))
      dt.Columns.Add("RechKundenMobil", GetType(String))
      dt.Columns.Add("Terminart", GetType(String))
      dt.Columns.Add("VorgangsNr", GetType(String))
      dt.Columns.Add("AbANummer", GetType(String))
      dt.Columns.Add("WatNummer", GetType(String))
      dt.Columns.Add("ProjektNr", GetType(String))
      dt.Columns.Add("Sachbearbeiter", GetType(String))

      ' A single row is filled column by column by name, so the order of the assignments does not
      ' have to follow the column order.
      dr = dt.NewRow()
      dr("PersonalArbeitsmittel") = Felder.PersonalArbeitsmittel
      dr("Beschreibung") = Felder.Beschreibung
      dr("Beginn") = Felder.Beginn
      dr("Ende") = Felder.Ende
      dr("KundenNr") = Felder.KundenNr
      dr("KundenName") = Felder.KundenName
      dr("KundenName2") = Felder.KundenName2
      dr("KundenStraße") = Felder.KundenStraße
      dr("KundenLand") = Felder.KundenLand
      dr("KundenPLZ") = Felder.KundenPLZ
      dr("KundenOrt") = Felder.KundenOrt
      dr("KundenTelefon") = Felder.KundenTelefon
      dr("KundenMobil") = Felder.KundenMobil
      dr("RechKundenNr") = Felder.RechKundenNr
      dr("RechKundenName") = Felder.RechKundenName
      dr("RechKundenName2") = Felder.RechKundenName2
      dr("RechKundenStraße") = Felder.RechKundenStraße
      dr("RechKundenLand") = Felder.RechKundenLand
      dr("RechKundenPLZ") = Felder.RechKundenPLZ
      dr("RechKundenOrt") = Felder.RechKundenOrt
      dr("RechKundenTelefon") = Felder.RechKundenTelefon
      dr("RechKundenMobil") = Felder.RechKundenMobil
      dr("Terminart") = Felder.Terminart
      dr("VorgangsNr") = Felder.VorgangsNr
      dr("AbANummer") = Felder.AbANummer
      dr("WatNummer") = Felder.WatNummer
      dr("ProjektNr") = Felder.ProjektNr
      dr("Sachbearbeiter") = Felder.Sachbearbeiter
      ' Only the one row is added; callers receive a table with Rows.Count equal to 1.
      dt.Rows.Add(dr)

      Return dt
   End Function

    ''' <summary>
    ''' Lets the user pick one Termine field name from a grid dialog and appends it as a
    ''' placeholder. For example, a box holding "[KundenName]" plus the pick KundenOrt becomes
    ''' "[KundenName] [KundenOrt]". The text is appended at the end of the box, not at the cursor.
    ''' </summary>
    Private Sub PlatzhalterTermine(ByVal txtToAdd As TextBox)
        Dim FeldDatatable As DataTable
        Dim FeldForm As FormData

        FeldDatatable = New DataTable
        ' The picker shows this single column; its name must match the Cells("Felder") lookup
        ' after the dialog closes.
        FeldDatatable.Columns.Add("Felder")

      ' This list must stay in step with FelderTermine and with the columns of
      ' GeneratePlatzhalterDataTableTermine.
      FeldHinzufügen(FeldDatatable, "PersonalArbeitsmittel")
      FeldHinzufügen(FeldDatatable, "Beschreibung")
      FeldHinzufügen(FeldDatatable, "Beginn")
      FeldHinzufügen(FeldDatatable, "Ende")
      FeldHinzufügen(FeldDatatable, "KundenNr")
      FeldHinzufügen(FeldDatatable, "KundenName")
      FeldHinzufügen(FeldDatatable, "KundenName2")
      FeldHinzufügen(FeldDatatable, "KundenStraße")
      FeldHinzufügen(FeldDatatable, "KundenLand")
      FeldHinzufügen(FeldDatatable, "KundenPLZ")
      FeldHinzufügen(FeldDatatable, "KundenOrt")
      FeldHinzufügen(FeldDatatable, "KundenTelefon")
      FeldHinzufügen(FeldDatatable, "KundenMobil")
      FeldHinzufügen(FeldDatatable, "RechKundenNr")
      FeldHinzufügen(FeldDatatable, "RechKundenName")
      FeldHinzufügen(FeldDatatable, "RechKundenName2")
      FeldHinzufügen(FeldDatatable, "RechKundenStraße")
      FeldHinzufügen(FeldDatatable, "RechKundenLand")
      FeldHinzufügen(FeldDatatable, "RechKundenPLZ")
      FeldHinzufügen(FeldDatatable, "RechKundenOrt")
      FeldHinzufügen(FeldDatatable, "RechKundenTelefon")
      FeldHinzufügen(FeldDatatable, "RechKundenMobil")
      FeldHinzufügen(FeldDatatable, "Terminart")
      FeldHinzufügen(FeldDatatable, "VorgangsNr")
      FeldHinzufügen(FeldDatatable, "AbANummer")
      FeldHinzufügen(FeldDatatable, "WatNummer")
      FeldHinzufügen(FeldDatatable, "ProjektNr")
      FeldHinzufügen(FeldDatatable, "Sachbearbeiter")

      ' The caption identifies the list; the dialog size is fixed at 250 wide and 500 high.
      FeldForm = New FormData(FeldDatatable, False, "Termine Platzhalter")
      FeldForm.Height = 500
      FeldForm.Width = 250
      FeldForm.SelectDatenSatzMode = True

      ' The text is left unchanged when the dialog is not confirmed with OK, or when no row is
      ' selected.
      If FeldForm.ShowDialog = Windows.Forms.DialogResult.OK Then
         If FeldForm.DataGridView.SelectedRows.Count > 0 Then
            With txtToAdd
                ' Only the first selected row is used. A leading space is always added, so an
                ' empty box ends up starting with a space.
                .Text &= " [" & FeldForm.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End With
        End If
      End If

    End Sub

   ''' <summary>
   ''' Parkplatz counterpart of GeneratePlatzhalterDataTableTermine: one String column per name in
   ''' FelderParkplatz and a single row of values. Felder must not be Nothing.
   ''' </summary>
   Public Shared Function GeneratePlatzhalterDataTableParkplatz(ByVal Felder As FelderParkplatz) As DataTable
      Dim dt As DataTable
      Dim dr As DataRow

      dt = New DataTable
      dt.Columns.Add("Herkunft", GetType(String))
      dt.Columns.Add("Beschreibung", GetType(String))
      dt.Columns.Add("Beginn", GetType(String))
      dt.Columns.Add("Ende", GetType(String))
      dt.Columns.Add("KundenNr", GetType(String))
      dt.Columns.Add("KundenName", GetType(String))
      dt.Columns.Add("KundenName2", GetType(String))
      dt.Columns.Add("KundenStraße", GetType(String))
      dt.Columns.Add("KundenLand", GetType(String))
      dt.Columns.Add("KundenPLZ", GetType(String))
      dt.Columns.Add("KundenOrt", GetType(String))
      dt.Columns.Add("KundenTelefon", GetType(String))
      dt.Columns.Add("KundenMobil", GetType(String))
      dt.Columns.Add("PersonalArbeitsmittel", GetType(String))
      dt.Columns.Add("Terminart", GetType(String))
      dt.Columns.Add("ProjektNr", GetType(String))
      dt.Columns.Add("Sachbearbeiter", GetType(String))
      dt.Columns.Add("Zuständiger", GetType(String))
      dt.Columns.Add("Gewerk", GetType(String))
      dt.Columns.Add("Status", GetType(String))

      ' The row is filled by column name; its column set must match the PlatzhalterParkplatz list.
      dr = dt.NewRow()
      dr("Herkunft") = Felder.Herkunft
      dr("Beschreibung") = Felder.Beschreibung
      dr("Beginn") = Felder.Beginn
      dr("Ende") = Felder.Ende
      dr("KundenNr") = Felder.KundenNr
      dr("KundenName") = Felder.KundenName
      dr("KundenName2") = Felder.KundenName2
      dr("KundenStraße") = Felder.KundenStraße
      dr("KundenLand") = Felder.KundenLand
      dr("KundenPLZ") = Felder.KundenPLZ
      dr("KundenOrt") = Felder.KundenOrt
      dr("KundenTelefon") = Felder.KundenTelefon
      dr("KundenMobil") = Felder.KundenMobil
      dr("PersonalArbeitsmittel") = Felder.PersonalArbeitsmittel
      dr("Terminart") = Felder.Terminart
      dr("ProjektNr") = Felder.ProjektNr
      dr("Sachbearbeiter") = Felder.Sachbearbeiter
      dr("Zuständiger") = Felder.Zuständiger
      dr("Gewerk") = Felder.Gewerk
      dr("Status") = Felder.Status
      dt.Rows.Add(dr)
      Return dt
   End Function

    ''' <summary>
    ''' Same pick-and-append flow as PlatzhalterTermine, using the Parkplatz field names and
    ''' caption.
    ''' </summary>
    Private Sub PlatzhalterParkplatz(ByVal txtToAdd As TextBox)
        Dim FeldDatatable As DataTable
        Dim FeldForm As FormData

        FeldDatatable = New DataTable
        FeldDatatable.Columns.Add("Felder")

      ' This list must stay in step with FelderParkplatz and
      ' GeneratePlatzhalterDataTableParkplatz.
      FeldHinzufügen(FeldDatatable, "Herkunft")
      FeldHinzufügen(FeldDatatable, "Beschreibung")
      FeldHinzufügen(FeldDatatable, "Beginn")
      FeldHinzufügen(FeldDatatable, "Ende")
      FeldHinzufügen(FeldDatatable, "KundenNr")
      FeldHinzufügen(FeldDatatable, "KundenName")
      FeldHinzufügen(FeldDatatable, "KundenName2")
      FeldHinzufügen(FeldDatatable, "KundenStraße")
      FeldHinzufügen(FeldDatatable, "KundenLand")
      FeldHinzufügen(FeldDatatable, "KundenPLZ")
      FeldHinzufügen(FeldDatatable, "KundenOrt")
      FeldHinzufügen(FeldDatatable, "KundenTelefon")
      FeldHinzufügen(FeldDatatable, "KundenMobil")
      FeldHinzufügen(FeldDatatable, "PersonalArbeitsmittel")
      FeldHinzufügen(FeldDatatable, "Terminart")
      FeldHinzufügen(FeldDatatable, "ProjektNr")
      FeldHinzufügen(FeldDatatable, "Sachbearbeiter")
      FeldHinzufügen(FeldDatatable, "Zuständiger")
      FeldHinzufügen(FeldDatatable, "Gewerk")
      FeldHinzufügen(FeldDatatable, "Status")

      FeldForm = New FormData(FeldDatatable, False, "Parkplatz Platzhalter")
      FeldForm.Height = 500
      FeldForm.Width = 250
      FeldForm.SelectDatenSatzMode = True

      ' The box changes only on OK with a selected row; the first selected row's name is appended
      ' with a leading space.
      If FeldForm.ShowDialog = Windows.Forms.DialogResult.OK Then
         If FeldForm.DataGridView.SelectedRows.Count > 0 Then
            With txtToAdd
                .Text &= " [" & FeldForm.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End With
        End If
      End If

    End Sub

   ''' <summary>
   ''' Fälligkeiten counterpart: thirty String columns named as in FelderFälligkeiten and one row of
   ''' values. Felder must not be Nothing.
   ''' </summary>
   Public Shared Function GeneratePlatzhalterDataTableFälligkeiten(ByVal Felder As FelderFälligkeiten) As DataTable
      Dim dt As DataTable
      Dim dr As DataRow

      dt = New DataTable
      dt.Columns.Add("Ausstattung", GetType(String))
      dt.Columns.Add("Beschreibung", GetType(String))
      dt.Columns.Add("Fälligkeit", GetType(String))
      dt.Columns.Add("Intervall", GetType(String))
      dt.Columns.Add("Neue_Fälligkeit", GetType(String))
      dt.Columns.Add("FälligkeitsBezeichnung", GetType(String))
      dt.Columns.Add("KundenNr", GetType(String))
      dt.Columns.Add("KundenName", GetType(String))
      dt.Columns.Add("KundenName2", GetType(String))
      dt.Columns.Add("KundenStraße", GetType(String))
      dt.Columns.Add("KundenLand", GetType(String))
      dt.Columns.Add("KundenPLZ", GetType(String))
      dt.Columns.Add("KundenOrt", GetType(String))
      dt.Columns.Add("KundenTelefon", GetType(String))
      dt.Columns.Add("KundenMobil", GetType(String))
      dt.Columns.Add("KundenZuHänden", GetType(String))
      dt.Columns.Add("KundenExtBemerkung", GetType(String))
      dt.Columns.Add("RechKundenNr", GetType(String))
      dt.Columns.Add("RechKundenName", GetType(String))
      dt.Columns.Add("RechKundenName2", GetType(String))
      dt.Columns.Add("RechKundenStraße", GetType(String))
      dt.Columns.Add("RechKundenLand", GetType(String))
      dt.Columns.Add("RechKundenPLZ", GetType(String))
      dt.Columns.Add("RechKundenOrt", GetType(String))
      dt.Columns.Add("RechKundenTelefon", GetType(String))
      dt.Columns.Add("RechKundenMobil", GetType(String))
      dt.Columns.Add("Monteur", GetType(String))
      dt.Columns.Add("Sachbearbeiter", GetType(String))
      dt.Columns.Add("Vertreten", GetType(String))
      dt.Columns.Add("PlanDauer", GetType(String))

      ' Intervall is assigned before Fälligkeit, which is the reverse of the column order; this is
      ' harmless because cells are addressed by name.
      dr = dt.NewRow()
      dr("Ausstattung") = Felder.Ausstattung
      dr("Beschreibung") = Felder.Beschreibung
      dr("Intervall") = Felder.Intervall
      dr("Fälligkeit") = Felder.Fälligkeit
      dr("Neue_Fälligkeit") = Felder.Neue_Fälligkeit
      dr("FälligkeitsBezeichnung") = Felder.FälligkeitsBezeichnung
      dr("KundenNr") = Felder.KundenNr
      dr("KundenName") = Felder.KundenName
      dr("KundenName2") = Felder.KundenName2
      dr("KundenStraße") = Felder.KundenStraße
      dr("KundenLand") = Felder.KundenLand
      dr("KundenPLZ") = Felder.KundenPLZ
      dr("KundenOrt") = Felder.KundenOrt
      dr("KundenTelefon") = Felder.KundenTelefon
      dr("KundenMobil") = Felder.KundenMobil
      dr("KundenZuHänden") = Felder.KundenZuHänden
      dr("KundenExtBemerkung") = Felder.KundenExtBemerkung
      dr("RechKundenNr") = Felder.RechKundenNr
      dr("RechKundenName") = Felder.RechKundenName
      dr("RechKundenName2") = Felder.RechKundenName2
      dr("RechKundenStraße") = Felder.RechKundenStraße
      dr("RechKundenLand") = Felder.RechKundenLand
      dr("RechKundenPLZ") = Felder.RechKundenPLZ
      dr("RechKundenOrt") = Felder.RechKundenOrt
      dr("RechKundenTelefon") = Felder.RechKundenTelefon
      dr("RechKundenMobil") = Felder.RechKundenMobil
      dr("Monteur") = Felder.Monteur
      dr("Sachbearbeiter") = Felder.Sachbearbeiter
      dr("Vertreten") = Felder.Vertreten
      dr("PlanDauer") = Felder.PlanDauer


      ' The single filled row is added only after all cells are set; the returned table holds that
      ' one row.
      dt.Rows.Add(dr)
      Return dt
   End Function

    ''' <summary>
    ''' Same pick-and-append flow as PlatzhalterTermine, using the Fälligkeiten field names and
    ''' caption.
    ''' </summary>
    Private Sub PlatzhalterFälligkeiten(ByVal txtToAdd As TextBox)
        Dim FeldDatatable As DataTable
        Dim FeldForm As FormData

        FeldDatatable = New DataTable
        FeldDatatable.Columns.Add("Felder")

        ' This list must stay in step with FelderFälligkeiten and
        ' GeneratePlatzhalterDataTableFälligkeiten.
        FeldHinzufügen(FeldDatatable, "Ausstattung")
        FeldHinzufügen(FeldDatatable, "Beschreibung")
        FeldHinzufügen(FeldDatatable, "Fälligkeit")
        FeldHinzufügen(FeldDatatable, "Intervall")
        FeldHinzufügen(FeldDatatable, "Neue_Fälligkeit")
        FeldHinzufügen(FeldDatatable, "FälligkeitsBezeichnung")
        FeldHinzufügen(FeldDatatable, "KundenNr")
        FeldHinzufügen(FeldDatatable, "KundenName")
        FeldHinzufügen(FeldDatatable, "KundenName2")
        FeldHinzufügen(FeldDatatable, "KundenStraße")
        FeldHinzufügen(FeldDatatable, "KundenLand")
        FeldHinzufügen(FeldDatatable, "KundenPLZ")
        FeldHinzufügen(FeldDatatable, "KundenOrt")
        FeldHinzufügen(FeldDatatable, "KundenTelefon")
        FeldHinzufügen(FeldDatatable, "KundenMobil")
        FeldHinzufügen(FeldDatatable, "KundenZuHänden")
        FeldHinzufügen(FeldDatatable, "KundenExtBemerkung")
        FeldHinzufügen(FeldDatatable, "RechKundenNr")
        FeldHinzufügen(FeldDatatable, "RechKundenName")
        FeldHinzufügen(FeldDatatable, "RechKundenName2")
        FeldHinzufügen(FeldDatatable, "RechKundenStraße")
        FeldHinzufügen(FeldDatatable, "RechKundenLand")
        FeldHinzufügen(FeldDatatable, "RechKundenPLZ")
        FeldHinzufügen(FeldDatatable, "RechKundenOrt")
        FeldHinzufügen(FeldDatatable, "RechKundenTelefon")
        FeldHinzufügen(FeldDatatable, "RechKundenMobil")
        FeldHinzufügen(FeldDatatable, "Monteur")
        FeldHinzufügen(FeldDatatable, "Sachbearbeiter")
        FeldHinzufügen(FeldDatatable, "Vertreten")
        FeldHinzufügen(FeldDatatable, "PlanDauer")


        FeldForm = New FormData(FeldDatatable, False, "Fälligkeiten Platzhalter")
        FeldForm.Height = 500
        FeldForm.Width = 250
        FeldForm.SelectDatenSatzMode = True


        ' The box changes only on OK with a selected row; the first selected row's name is
        ' appended with a leading space.
        If FeldForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            If FeldForm.DataGridView.SelectedRows.Count > 0 Then
                With txtToAdd
                    .Text &= " [" & FeldForm.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
                End With
            End If
        End If

    End Sub

#End Region

End Class
