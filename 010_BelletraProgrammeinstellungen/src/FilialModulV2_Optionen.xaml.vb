' Holds the options page for the V2 branch module: a code-behind class whose checkbox handler
' controls switching on interest synchronisation, a view model that builds the branch selection
' list, and a UI model for one branch's assignment and data-sharing flags. Switching
' synchronisation on reads three stored settings, may ask the user to clear the local interest
' tables, then saves the setting and requests the interest tree from a branch module loaded at
' runtime. Both module calls load that component by name and log, rather than rethrow, any
' failure. The UI model re-reads a branch's name whenever its internal address number changes.
Option Explicit On
Option Strict On

Imports System.Windows
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Vorgaben
Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Interaktionslogik für FilialModulV2_Optionen.xaml
''' </summary>
Partial Public Class FilialModulV2_Optionen
    Inherits VorgabeViewControl

#Region "Events"

''' <summary>
''' Runs when the checkbox is checked and decides whether the check may stand; every refused or
''' cancelled path resets IsChecked to False, so the box only stays ticked when the setting was
''' saved or this branch is itself the one setting the values.
''' </summary>
Private Sub InteressensabgleichAktivierenChkbox_Checked(sender As Object, e As RoutedEventArgs)
' A default of 0 means no branch that sets the values has been chosen yet, which the first check
' below relies on.
Dim intFiliale = VorgabeInt.GetVorgabewert("FILIALMOD2_FilialeBestimmtWgr", 0)
' The default of -1 for the own branch number can never equal the 0 default above, so an unset own
' number is never treated as the deciding branch. Example: own number 3 and deciding branch 3
' gives True.
Dim blnVorgGleichFilialeAktuell As Boolean = VorgabeInt.GetVorgabewert("FILIALMOD_FilialNr", -1) = intFiliale
Dim blnVorgInteressensabgleich As Boolean = VorgabeBool.GetVorgabewert("FILIALMOD2_InteressenAbgleich", False)

' IsChecked is a nullable Boolean, so a Nothing state counts as false here. Nothing happens when
' the setting is already True, so a tick that only reflects a stored True value raises no prompts.
If InteressensabgleichAktivierenChkbox.IsChecked And Not blnVorgInteressensabgleich Then
'check: wurde Filiale bereits festgelegt
If intFiliale = 0 Then
	' Enabling is refused until a deciding branch is chosen, and the tick is taken back.
	WPF.EvrovanWpfMsgBox.ShowSimple("Bitte zuerst die vorgebende Filaile festlegen.", "Interessensabgleich aktivieren", "OK")
	InteressensabgleichAktivierenChkbox.IsChecked = False
ElseIf blnVorgGleichFilialeAktuell Then
Else
	'check: existieren lokal bereits Interessen, die vor Filialsynchronisation noch bereinigt werden sollten
	Dim iDaten As Integer = SQLConnect.DCount("AdrNr", "[AdressenInteressen Neu]", " 1=1")
	If iDaten > 0 Then
		' Three buttons: Yes clears the tables, No keeps them after a second warning, and any
		' other result, including Abbrechen, unticks the box.
		Dim iResult As Integer = WPF.EvrovanWpfMsgBox.Show("ProgrammEinstellungen", "InteressenLoeschen",
															 "Aktuelle Interessensdaten löschen?" & vbNewLine &
															 "Es sind lokal bereits Interessenseinträge vorhanden." & vbNewLine &
															 "Diese sollten vor dem aktivieren gelöscht werden, da es sonst Filialweit zu falschen Einträgen kommen könnte!",
															 "Interessensabgleich aktivieren",
															 "Lokal vorhandene Interesseneinträge löschen", "Lokal vorhandene Interessebeinträge behalten", "Abbrechen", Nothing, "")

		If iResult.Equals(CInt(WPF.MsgBoxModel.EvrovanMsgBoxResult.EvrovanYes)) Then
			' If clearing fails, the setting is not saved and the tick is taken back.
			If Not AdressenInteressenLoeschen() Then
				InteressensabgleichAktivierenChkbox.IsChecked = False
			Else
				'Vorgabe anpassen
				VorgabeBool.SaveVorgabewert("FILIALMOD2_InteressenAbgleich", True)
				' The request below depends on the global module flags, not on the setting just
				' saved.
				Call InteressensbaumAnfordern()
			End If

		ElseIf iResult.Equals(CInt(WPF.MsgBoxModel.EvrovanMsgBoxResult.EvrovanNo)) Then
			' A second confirmation is needed because keeping old entries can spread mismatched
			' interests to all branches; only an explicit Yes saves the setting.
			Dim iWarnWahl As Integer = WPF.EvrovanWpfMsgBox.Show("ProgrammEinstellungen", "InteressenLoeschenWarnung",
															 "Möchten Sie wirklich die lokal gespeicherten Interessen beibehalten?" & vbNewLine &
															 "Wenn der Interessensbaum nicht kompatibel ist, kann dies in allen Filialen zu falschen Interessenseinträgen führen.",
															  "Warnung", "Ja, wirklich behalten", "Nein, abbrechen")
			If iWarnWahl = CInt(WPF.MsgBoxModel.EvrovanMsgBoxResult.EvrovanYes) Then
				' Keeping the entries despite the warning is logged before the setting is saved.
				Logging.Info(Logging.LibrasModul.Filialmodul, "Bentutzer hat trotz Warnung bestehende Interessen vor Aktivierung des Interessensabgleichs nicht gelöscht!")

				'Vorgabe anpassen
				VorgabeBool.SaveVorgabewert("FILIALMOD2_InteressenAbgleich", True)
				Call InteressensbaumAnfordern()
			Else
				InteressensabgleichAktivierenChkbox.IsChecked = False
			End If
		Else
			InteressensabgleichAktivierenChkbox.IsChecked = False
		End If

	End If
End If
End If
End Sub

Private Sub InteressensbaumAnfordern()
' Does nothing unless both global flags for module V2 and interest synchronisation are set.
If GlobalVar.Filialmodul_V2 AndAlso GlobalVar.blnFILIALMOD2_InteressenAbgleich Then
Try

	' Loads the events component by its assembly name at runtime; load or call errors land in the
	' Catch below.
	Dim classLoader As New Datentypen.ClassLoader("Belletra.Filialmodul2.Events, Version=1.0.0.0, Culture=neutral")

	' TryCast gives Nothing instead of throwing when the loaded object does not
	' implement IBelletraFilialmodul.
	Dim eventStarter As Belletra.Basis.Interfaces.IBelletraFilialmodul = TryCast(classLoader.GetInstanceByName("EventStarter"), Belletra.Basis.Interfaces.IBelletraFilialmodul)

	If eventStarter IsNot Nothing Then
		' Asks the branch module to request the interest tree data.
		eventStarter.InteressensbaumDatenAnfordern()
	Else
		Logging.Alert(Logging.LibrasModul.Filialmodul, "Fehler: DatenAnforderung Interessensbaum konnte nicht gesendet werden!")
	End If

Catch ex As Exception
	'Internen  Error-Handler für Filialmodul invoken
	Logging.Alert(Logging.LibrasModul.Filialmodul, "FilialmodulDLL dynamisch laden", ex)
End Try
End If
End Sub

''' <summary>
''' Uses the same guard and load-and-call pattern as InteressensbaumAnfordern, but tells the module
''' to send the local interest data.
''' </summary>
Public Sub InteressensbaumSenden()
If GlobalVar.Filialmodul_V2 AndAlso GlobalVar.blnFILIALMOD2_InteressenAbgleich Then
Try

	Dim classLoader As New Datentypen.ClassLoader("Belletra.Filialmodul2.Events, Version=1.0.0.0, Culture=neutral")

	Dim eventStarter As Belletra.Basis.Interfaces.IBelletraFilialmodul = TryCast(classLoader.GetInstanceByName("EventStarter"), Belletra.Basis.Interfaces.IBelletraFilialmodul)

	If eventStarter IsNot Nothing Then
		eventStarter.SendeInteressenDaten()
	Else
		Logging.Alert(Logging.LibrasModul.Filialmodul, "Fehler: DatenAnforderung Interessensbaum konnte nicht gesendet werden!")
	End If

Catch ex As Exception
	'Internen  Error-Handler für Filialmodul invoken
	Logging.Alert(Logging.LibrasModul.Filialmodul, "FilialmodulDLL dynamisch laden", ex)
End Try
End If
End Sub


''' <summary>
''' Empties the interest table and its log table, then returns True only if both statements and the
''' confirmation box finished without an exception. If the second TRUNCATE fails, the first table is
''' already empty and False is still returned.
''' </summary>
Private Function AdressenInteressenLoeschen() As Boolean
Dim blnDone As Boolean = False
Try
Dim sSql As String = "TRUNCATE TABLE [AdressenInteressen Neu]"
' Both statements run with a 30-second timeout.
SQLConnect.RunSql(sSql, True, True, 30)
sSql = "TRUNCATE TABLE AdressenInteressen_Neu_Log"
SQLConnect.RunSql(sSql, True, True, 30)
WPF.EvrovanWpfMsgBox.ShowSimple("AdressenInteressen bereinigt.", "AdressenInteressen bereinigen", "OK")
blnDone = True
Catch ex As Exception
Logging.Alert(Logging.LibrasModul.Filialmodul, "Fehler bei Tabellenbereinigung AdressenInteressen", ex)
WPF.EvrovanWpfMsgBox.ShowSimple("AdressenInteressen konnten nicht bereinigt werden!" & _
vbNewLine & "Bitte kontaktieren Sie den Musterfirma Support.", "AdressenInteressen bereinigen", "OK")
End Try
Return blnDone
End Function


#End Region


End Class

''' <summary>
''' View model for the branch selection; the constructor fills FilialenList once.
''' </summary>
Public Class FilialModulV2_OptionenViewModel
    Inherits WPF.ViewModelNotifyPropertyChanged

Public Sub New()
Call UpdateFilialList()
End Sub

Public Property FilialenList As List(Of Filiale) = New List(Of Filiale)


''' <summary>
''' Wert aus Vorgabe
''' </summary>
''' <returns></returns>
Public Property FilialenValue As Long
Set(ByVal value As Long)
' SetAndNotify stores the value and raises a change notice for the property named by the lambda.
SetAndNotify(_FilialenValue, value, Function() FilialenValue)
End Set
Get
Return _FilialenValue
End Get
End Property
Private _FilialenValue As Long

''' <summary>
''' Wert aus Tabelle, welche(Untergliederte) "Filiale" für eigene Filialdaten gewählt wurde
''' </summary>
''' <returns></returns>
Public Property FilialeBestimmtZusammenschlUndWarGr As Long
Set(ByVal value As Long)
' Holds which branch's data, as picked from the table, supplies this branch's own data.
SetAndNotify(_FilialeBestimmtZusammenschlUndWarGr, value, Function() FilialeBestimmtZusammenschlUndWarGr)
End Set
Get
Return _FilialeBestimmtZusammenschlUndWarGr
End Get
End Property
Private _FilialeBestimmtZusammenschlUndWarGr As Long


Private Sub UpdateFilialList()
Try

Dim m_lstFilialliste = New List(Of Filiale)
' Entry 0 comes first and stands for no branch chosen, matching the 0 default of the stored
' setting.
Dim emptyItem = New Filiale(0, "keine gewählt")
m_lstFilialliste.Add(emptyItem)
Dim blnWertEnthalten As Boolean = False
Using ta As New tbl_FilialModul2_FilialenTableAdapters.FilialModul2_FilialenTableAdapter
	Using dtFilialenRes As New tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable

		ta.Fill(dtFilialenRes)

		For Each itm As tbl_FilialModul2_Filialen.FilialModul2_FilialenRow In dtFilialenRes
			Dim neueFiliale = New Filiale(itm.AdressNrIntern, itm.Name)
			' Records whether the stored value matches a real branch row, so it is not added twice
			' below.
			If itm.AdressNrIntern = FilialenValue Then blnWertEnthalten = True
			m_lstFilialliste.Add(neueFiliale)
		Next
	End Using
End Using

' Keeps a stored number that has no row selectable. Example: value 4711 with no matching row adds
' an entry labelled with AdressNr 4711.
If Not blnWertEnthalten AndAlso FilialenValue > 0 Then
	Dim neueFiliale = New Filiale(FilialenValue, $"*Nicht als Filiale definiert: AdressNr {FilialenValue}")
	m_lstFilialliste.Add(neueFiliale)
End If


' The list is replaced only once it is fully built; if an exception occurs, the Catch swallows it
' and FilialenList keeps its previous contents.
FilialenList = m_lstFilialliste
Catch ex As Exception

End Try
End Sub

''' <summary>
''' Number-and-label pair shown in the branch selection list.
''' </summary>
Public Class Filiale
Public Property FilialNr As Long
Public Property Bezeichnung As String

Public Sub New(FilialNr As Long, Bezeichnung As String)
Me.FilialNr = FilialNr
Me.Bezeichnung = Bezeichnung
End Sub
End Class
End Class

''' <summary>
''' Typed observable collection holding one UI model per branch.
''' </summary>
Public Class FilialModulV2_FilialCollection
    Inherits WPF.EvrovanUIModelBaseObservableCollection(Of FilialModulV2_FilialenUIModel)

End Class
''' <summary>
''' Zusammenschlüsse Zuordnungen Filialen
''' </summary>
Public Class FilialModulV2_FilialenUIModel
    Inherits WPF.EvrovanUIModelBase

''' <summary>
''' FilialID is the primary key and may be neither null nor an empty string.
''' </summary>
<EvrovanUIModelAttribute(DataField:="FilialID", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
Public Property FilialID() As Integer
        Set(ByVal value As Integer)
            SetAndNotify(_FilialID, value, Function() FilialID)
        End Set
        Get
            Return _FilialID
        End Get
    End Property
Private _FilialID As Integer

''' <summary>
''' Name/Bezeichnung der Filiale aus Adressen
''' </summary>
''' <returns></returns>
<EvrovanUIModelAttribute(DataField:="Name", MaxStringLength:=150)>
Public Property Name As String
Set(value As String)
SetAndNotify(_Name, value, Function() Name)
End Set
Get
Return _Name
End Get
End Property
Private _Name As String


''' <summary>
''' Interne Adressnummer der Filiale
''' </summary>
''' <returns></returns>
<EvrovanUIModelAttribute(DataField:="AdressNrIntern")>
Public Property AdressNrIntern() As Integer
Set(ByVal value As Integer)
SetAndNotify(_AdressNrIntern, value, Function() AdressNrIntern)
' The name lookup runs after the new number is stored, so UpdateName reads the new value and
' overwrites Name.
Call UpdateName()
End Set
Get
Return _AdressNrIntern
End Get
End Property
Private _AdressNrIntern As Integer

''' <summary>
''' Name aktualisieren nach änderung Adressnummer
''' </summary>
Private Sub UpdateName()
Try
' Looks the number up as a customer address; if none exists, Name keeps its previous value.
Dim adr = New Adressen.Adresse(AdressNrIntern, Adressen.Allgemein.AdrGruppe.Kunde)
If adr.Exists(adr.Nummer, adr.Gruppe) Then
	adr.Nachlesen()
	Name = adr.SuchName
End If
Catch ex As Exception
' Lookup errors are only logged at Info level and leave Name unchanged.
Logging.Info(Logging.LibrasModul.Filialmodul, $"Name konnte nicht festgestellt werden für Adresse: {AdressNrIntern}, Gruppe {Adressen.Allgemein.AdrGruppe.Kunde}")
End Try
End Sub

''' <summary>
''' FilialverbundAdresse-ID  (HauptAdressNr) dieser Adresse im Filialverbund 
''' </summary>
''' <returns></returns>
<EvrovanUIModelAttribute(DataField:="FilialverbundAdressID")>
Public Property FilialverbundAdressID() As Integer
Set(ByVal value As Integer)
' Holds the main address number of this address within the branch group.
SetAndNotify(_FilialverbundAdressID, value, Function() FilialverbundAdressID)
End Set
Get
Return _FilialverbundAdressID
End Get
End Property
Private _FilialverbundAdressID As Integer


''' <summary>
''' Adressdaten Lieferanten senden/empfangen
''' </summary>
''' <returns></returns>
<EvrovanUIModelAttribute(DataField:="isAdressdatenLieferantenSenden")>
Public Property isAdressdatenLieferantenSenden() As Boolean
Set(ByVal value As Boolean)
SetAndNotify(_isAdressdatenLieferantenSenden, value, Function() isAdressdatenLieferantenSenden)
End Set
Get
Return _isAdressdatenLieferantenSenden
End Get
End Property
Private _isAdressdatenLieferantenSenden As Boolean


''' <summary>
''' Adressdaten Kunden senden/empfangen
''' </summary>
''' <returns></returns>
<EvrovanUIModelAttribute(DataField:="isAdressdatenKundenSenden")>
Public Property isAdressdatenKundenSenden() As Boolean
Set(ByVal value As Boolean)
SetAndNotify(_isAdressdatenKundenSenden, value, Function() isAdressdatenKundenSenden)
End Set
Get
Return _isAdressdatenKundenSenden
End Get
End Property
Private _isAdressdatenKundenSenden As Boolean


''' <summary>
''' Adressdaten Personal senden/empfangen
''' </summary>
''' <returns></returns>
<EvrovanUIModelAttribute(DataField:="isAdressdatenPersonalSenden")>
Public Property isAdressdatenPersonalSenden() As Boolean
Set(ByVal value As Boolean)
SetAndNotify(_isAdressdatenPersonalSenden, value, Function() isAdressdatenPersonalSenden)
End Set
Get
Return _isAdressdatenPersonalSenden
End Get
End Property
Private _isAdressdatenPersonalSenden As Boolean

''' <summary>
''' Artikeldaten senden/empfangen
''' </summary>
''' <returns></returns>
<EvrovanUIModelAttribute(DataField:="isArtikeldatenSenden")>
Public Property isArtikeldatenSenden() As Boolean
Set(ByVal value As Boolean)
SetAndNotify(_isArtikeldatenSenden, value, Function() isArtikeldatenSenden)
End Set
Get
Return _isArtikeldatenSenden
End Get
End Property
Private _isArtikeldatenSenden As Boolean

''' <summary>
''' Adresse beim Zusammenschl. anderer Filialen als Rechnungskunde verwenden
''' </summary>
''' <returns></returns>
<EvrovanUIModelAttribute(DataField:="isRechnungskunde")>
Public Property isRechnungskunde() As Boolean
Set(ByVal value As Boolean)
' Flags like this one and the data-sharing flags map one-to-one to the DataField columns given in
' their attributes.
SetAndNotify(_isRechnungskunde, value, Function() isRechnungskunde)
End Set
Get
Return _isRechnungskunde
End Get
End Property
Private _isRechnungskunde As Boolean

''' <summary>
''' Adresse beim Zusammenschl. anderer Filialen als Lieferkunde verwenden
''' </summary>
''' <returns></returns>
<EvrovanUIModelAttribute(DataField:="isLieferscheinkunde")>
Public Property isLieferscheinKunde() As Boolean
Set(ByVal value As Boolean)
SetAndNotify(_isLieferscheinkunde, value, Function() isLieferscheinKunde)
End Set
Get
Return _isLieferscheinkunde
End Get
End Property
Private _isLieferscheinkunde As Boolean

''' <summary>
''' Ist eigene Körperschaft bei Filialmodul 2.0
''' </summary>
''' <returns></returns>
<EvrovanUIModelAttribute(DataField:="isEigeneKoerperschaft")>
Public Property isEigeneKoerperschaft() As Boolean
Set(ByVal value As Boolean)
SetAndNotify(_isEigeneKoerperschaft, value, Function() isEigeneKoerperschaft)
End Set
Get
Return _isEigeneKoerperschaft
End Get
End Property
Private _isEigeneKoerperschaft As Boolean


End Class
