' Serves as the data-binding source for the register settings screen. The constructor loads the
' defaults, the register list, the closing remarks, the display and printer lists and the
' start-button definitions once, and exposes them as properties that raise change notification
' when replaced. Commands created on first access wrap the actions for adding and deleting a
' register, editing print templates, and clearing or assigning a start button. Deleting a register
' and the start-button actions work on the row whose index the view writes into Kassen_AktiveZeile
' or AktuelleZeile_Tasten, so those indexes must point at an existing row before a command runs.
Imports Quatero.Kasse.Daten
Imports Belletra.Basis.Variables
Imports Belletra.Adressen.Allgemein
Imports Quatero.Basis.WPF
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports System.Windows
Imports System.Windows.Input
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Public Class clsUIVorgaben
    Implements INotifyPropertyChanged

    Public Sub New()
        Init()
    End Sub



    ''' <summary>
    ''' Order matters: objVorgaben must exist before colDisplay and colInstalledPrinters are read
    ''' from it. Any exception shows its full text in a message box and skips the remaining steps,
    ''' so later properties such as objTasten or colInstalledPrinters can stay Nothing.
    ''' </summary>
    Private Sub Init()
        Try
            objVorgaben = New Vorgabewerte
            objKassen = New clsDaten_Kassen()
            objKassen.Get_AlleKassen()
            ' objBemerkungen is not assigned before this line, but its getter creates the instance
            ' on first access, so this call does not hit Nothing.
            objBemerkungen.Get_Bemerkungen()
            colDisplay = objVorgaben.GetDisplayCollection
            objTasten = New cls_Daten_Kasse_StartTasten_Vorgaben

            colInstalledPrinters = objVorgaben.getInstalledPrinters()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Public Property objTasten As cls_Daten_Kasse_StartTasten_Vorgaben
        Get
            Return m_objTasten
        End Get
        Set(value As cls_Daten_Kasse_StartTasten_Vorgaben)
            m_objTasten = value
            PropertyChanged("objTasten")
        End Set
    End Property
    Private m_objTasten As cls_Daten_Kasse_StartTasten_Vorgaben

    ''' <summary>
    ''' Runs the TSE query on the first read only and caches the DataView, so rows added to
    ''' Kasse_TSE_Kopf afterwards are not seen by this instance.
    ''' </summary>
    Public ReadOnly Property objTseInfos As DataView
        Get
            If m_objTseInfos Is Nothing Then
                m_objTseInfos = Vorgabewerte.SqlConnector.GetData("SELECT TseGuid, TseVersion, PIN, PUK FROM Kasse_TSE_Kopf").DefaultView
            End If

            Return m_objTseInfos
        End Get
    End Property
    Private m_objTseInfos As DataView

    ''' <summary>
    ''' These pass-through properties read the global defaults on every access and raise no change
    ''' notification, so the view sees new values only when it rebinds.
    ''' </summary>
    Public ReadOnly Property Hintergrund_Tabelle_NotSelected As String
        Get
            Return VorgabenVerwalten.globalVorgaben.Hintergrund_Tabelle_NotSelected
        End Get
    End Property

    Public ReadOnly Property Hintergrund_Tabelle_Selected As String
        Get
            Return VorgabenVerwalten.globalVorgaben.Hintergrund_Tabelle_Selected
        End Get
    End Property

    Public ReadOnly Property Hintergrund_Tabelle As String
        Get
            Return VorgabenVerwalten.globalVorgaben.Hintergrund_Tabelle
        End Get
    End Property

    Public ReadOnly Property TextGroesse_Positionen As Double
        Get
            Return VorgabenVerwalten.globalVorgaben.TextGroesse_Positionen
        End Get
    End Property

    Public ReadOnly Property TextGroesse_Positionen_MinusZwei As Double
        Get
            Return VorgabenVerwalten.globalVorgaben.TextGroesse_Positionen_MinusZwei
        End Get
    End Property

    Public ReadOnly Property TextGroesse_Positionen_Selected As Double
        Get
            Return VorgabenVerwalten.globalVorgaben.TextGroesse_Positionen_Selected
        End Get
    End Property

    Public Property colDisplay As Collection
        Get
            Return m_colDisplay
        End Get
        Set(value As Collection)
            m_colDisplay = value
            PropertyChanged("colDisplay")
        End Set
    End Property
    Private m_colDisplay As Collection

    Public Property colInstalledPrinters As Collection
        Get
            Return m_ColInstalledPrinters
        End Get
        Set(value As Collection)
            m_ColInstalledPrinters = value
            PropertyChanged("colInstalledPrinters")
        End Set
    End Property
    Private m_ColInstalledPrinters As Collection

    ''' <summary>
    ''' Always returns Visible, independent of any setting.
    ''' </summary>
    Public ReadOnly Property SichtBar_BelleTra As System.Windows.Visibility
        Get
            Dim BelleTra As Boolean = False
            Return Visibility.Visible
        End Get
    End Property

    ''' <summary>
    ''' Always returns Hidden.
    ''' </summary>
    Public ReadOnly Property SichtBar_Evrovan As System.Windows.Visibility
        Get
            Dim BelleTra As Boolean = False
            Return Visibility.Hidden
        End Get
    End Property


    ''' <summary>
    ''' The getter never returns Nothing: an empty field, including one left after assigning
    ''' Nothing, is replaced by a new instance.
    ''' </summary>
    Public Property objBemerkungen As clsDaten_Kasse_AbschlussBemerkung
        Get
            If m_objBemerkungen Is Nothing Then
                m_objBemerkungen = New clsDaten_Kasse_AbschlussBemerkung
            End If
            Return m_objBemerkungen
        End Get
        Set(value As clsDaten_Kasse_AbschlussBemerkung)
            m_objBemerkungen = value
            PropertyChanged("objBemerkungen")
        End Set
    End Property
    Private m_objBemerkungen As clsDaten_Kasse_AbschlussBemerkung

    Public Property objKassen As clsDaten_Kassen
        Get
            Return m_objKassen
        End Get
        Set(value As clsDaten_Kassen)
            m_objKassen = value
            PropertyChanged("objKassen")
        End Set
    End Property
    Private m_objKassen As clsDaten_Kassen

    Public Property objVorgaben As Vorgabewerte
        Get
            Return m_objVorgaben
        End Get
        Set(value As Vorgabewerte)
            m_objVorgaben = value
            PropertyChanged("objVorgaben")
        End Set
    End Property
    Private m_objVorgaben As Vorgabewerte

    ''' <summary>
    ''' Each command is built on first read and the same instance is returned afterwards, so the
    ''' binding keeps one stable command object.
    ''' </summary>
    Public ReadOnly Property doKasseDazu As ICommand
        Get
            If cmdKasseDazu Is Nothing Then
                cmdKasseDazu = New UiDelegateCommand(Sub() KasseDazu())
            End If
            Return cmdKasseDazu
        End Get
    End Property
    Private cmdKasseDazu As UiDelegateCommand

    Public ReadOnly Property doKasseLöschen As ICommand
        Get
            If cmdKasseLöschen Is Nothing Then
                cmdKasseLöschen = New UiDelegateCommand(Sub() KasseLöschen())
            End If
            Return cmdKasseLöschen
        End Get
    End Property
    Private cmdKasseLöschen As UiDelegateCommand

    ''' <summary>
    ''' Index of the selected row in objKassen.Rows, written by the view. KasseLöschen uses it
    ''' unchecked, so it must lie between 0 and Rows.Count - 1.
    ''' </summary>
    Public Property Kassen_AktiveZeile As Integer

    ''' <summary>
    ''' An empty or cancelled input ends the method without creating a register.
    ''' </summary>
    Public Sub KasseDazu()
        Dim KassenBezeichng As String
        KassenBezeichng = InputBox("Bitte geben Sie eine Bezeichnung für die neue Kasse ein.", "Kassenbezeichnung", "")
        If KassenBezeichng = "" Then Exit Sub

        Dim strPattern As String = "[A-Za-z0-9 '()+,-./:=?]*"
        Dim input As String = KassenBezeichng

        ' The pattern matches runs of allowed characters, which are letters, digits, space and a
        ' few punctuation marks. Replacing those runs with nothing leaves only the disallowed
        ' characters, so any leftover text rejects the name. For example, "Kasse 1" becomes empty
        ' and passes, while "Kasse #1" leaves "#" and is rejected.
        If System.Text.RegularExpressions.Regex.Replace(input, strPattern, "") <> "" Then
            EvrovanWpfMsgBox.Show("Kasse_Vorgaben", "Bezeichnung ungültig", "Kassenname darf keine Sonderzeichen enthalten!", "Bezeichnung ungültig", "OK")

            Exit Sub
        End If

        ' With KassenSichV active, a register is added only while the licensed count exceeds the
        ' existing client count, and a Nothing count from the adapter is treated as 0. With 3
        ' licences and 2 clients the add goes ahead; with 3 licences and 3 clients it is refused
        ' with a message.
        If VorgabenVerwalten.globalVorgaben.KassenSichV_Aktiv Then
            Dim _KassenAdapter As New KassenTableAdapters.KassenTableAdapter
            Dim _AnzahlTerminals As Integer? = _KassenAdapter.AnzahlKassenSichVClients
            If _AnzahlTerminals Is Nothing Then _AnzahlTerminals = 0
            _KassenAdapter = Nothing

            If GlobalVar.LiBraSRegistierung.KassenSichV_AnzahlKassen > _AnzahlTerminals Then
                Dim _kasse As Kassen.KassenRow = objKassen.KasseDazu(KassenBezeichng)
            Else
                EvrovanWpfMsgBox.Show("Kasse_Vorgaben", "Zu Viele Terminals", _
                                   "Sie können keine weitere Kasse anlegen da Ihre KassenSichV Lizenzen aufgebraucht sind. " & vbNewLine & _
                                   "Bitte melden Sie sich beim Support wenn Sie weitere Terminals benötigen", "Keine freien Lizenzen", "OK")

            End If
        Else
            ' Without KassenSichV, no licence limit is checked before adding.
            Dim _kasse As Kassen.KassenRow = objKassen.KasseDazu(KassenBezeichng)
        End If

    End Sub

    ''' <summary>
    ''' Nothing happens when objKassen is Nothing or has no rows.
    ''' </summary>
    Public Sub KasseLöschen()
        If objKassen IsNot Nothing Then
            If objKassen.Rows.Count > 0 Then
                ' Sets objKassen.KassenNr to the selected register before the receipt check and
                ' the deletion.
                objKassen.KassenNr = CType(objKassen.Rows(Kassen_AktiveZeile), clsDaten_Kassen_Row).KassenNr
                Dim _BelegeAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
                Dim _AnzahlBelege As Integer? = _BelegeAdapter.AnzahlBelegeInKasse(CType(objKassen.Rows(Kassen_AktiveZeile), clsDaten_Kassen_Row).KassenNr)
                ' A Nothing count from the adapter counts as no receipts.
                If _AnzahlBelege Is Nothing Then _AnzahlBelege = 0

                ' A register with any receipts is never deleted.
                If _AnzahlBelege > 0 Then
                    EvrovanWpfMsgBox.Show("Kasse_Einstellungen", "Kasse löschen", "Diese Kasse hat zugeordnete Belege und kann nicht gelöscht werden!", "Kasse löschen", "OK")
                    Exit Sub
                End If

                Select Case EvrovanWpfMsgBox.Show("Kasse_Einstellungen", "Kasse löschen", "Möchten Sie die Kasse " & CType(objKassen.Rows(Kassen_AktiveZeile), clsDaten_Kassen_Row).KassenNr.ToString & " löschen", "Kasse löschen", "Löschen", "Abbrechen")
                    ' Only a dialog result of 6 deletes the row. The list is then reloaded from
                    ' the database so that the view drops the removed register.
                    Case 6
                        CType(objKassen.Rows(Kassen_AktiveZeile), clsDaten_Kassen_Row).Löschen()
                        objKassen.Get_AlleKassen()
                    Case Else
                        'Nicht Löschen

                End Select

            End If

        End If

    End Sub

    ''' <summary>
    ''' Chooses the receipt layout from objVorgaben.DefaultBeleg and opens the matching form in the
    ''' print designer, after first passing in the connection string and the local and data paths.
    ''' </summary>
    Public Sub VorlageBearbeitenBon()
        Dim objDruckengineForm As New lorreZo.FormAusdrucke
        objDruckengineForm.ConnectString = Quatero.Kasse.Daten.Vorgabewerte.SqlConnector.ConnectionString
        objDruckengineForm.LokalerPfad = Quatero.Basis.App.ProgPfad.LokalerPfad
        objDruckengineForm.Datenpfad = Quatero.Basis.App.ProgPfad.DatenPfad
        Dim _DruckVorlage As lorreZo.KassenBelegeVorlage

        ' 4 selects A4, 2 selects EPSON_KÜHL, and any other value, including 0, falls back to
        ' THERMO_Bon.
        Select Case objVorgaben.DefaultBeleg
            Case 4
                _DruckVorlage = lorreZo.KassenBelegeVorlage.A4
            Case 2
                _DruckVorlage = lorreZo.KassenBelegeVorlage.EPSON_KÜHL
            Case Else
                _DruckVorlage = lorreZo.KassenBelegeVorlage.THERMO_Bon
        End Select

        Dim objFormularAusdruck As New lorreZo.clsKassenBelegDruck(1, 1, False, _DruckVorlage, True)

        Select Case _DruckVorlage
            Case lorreZo.KassenBelegeVorlage.A4
                objDruckengineForm.OpenDesign(lorreZo.RegistrierteDruckvorlagen.DruckFormnummern.Kassenbeleg_A4, _DruckVorlage)
            Case lorreZo.KassenBelegeVorlage.EPSON_KÜHL
                objDruckengineForm.OpenDesign(lorreZo.RegistrierteDruckvorlagen.DruckFormnummern.Kassenbeleg_EPSONKÜHL, _DruckVorlage)
            Case Else
                objDruckengineForm.OpenDesign(lorreZo.RegistrierteDruckvorlagen.DruckFormnummern.Kassenbeleg_THERMO, _DruckVorlage)
        End Select
    End Sub




    ''' <summary>
    ''' The entered text is upper-cased before comparison, so the input matches regardless of case.
    ''' Only a match opens the closing-report form in the designer; otherwise a message reports the
    ''' wrong password and nothing opens.
    ''' </summary>
    Public Sub VorlageBearbeitenAbschluss()
        Dim strMyAnswer As String = EvrovanEingabeBox.ShowPasswordEingabe("Passwort", "Authorisierung erforderlich", "").ToString.ToUpper

        If strMyAnswer = "PASSWORT_PLATZHALTER" Then
            Dim objDruckengineForm As New lorreZo.FormAusdrucke
            objDruckengineForm.ConnectString = Quatero.Kasse.Daten.Vorgabewerte.SqlConnector.ConnectionString
            objDruckengineForm.LokalerPfad = Quatero.Basis.App.ProgPfad.LokalerPfad
            objDruckengineForm.Datenpfad = Quatero.Basis.App.ProgPfad.DatenPfad

            objDruckengineForm.OpenDesign(lorreZo.RegistrierteDruckvorlagen.DruckFormnummern.Abschluss_Formular, 1)
        Else
            EvrovanMsgBox.Show("Password nicht korrekt, Aktion wird abgebrochen", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

    Public ReadOnly Property doVorlageBearbeitenBon As ICommand
        Get
            If cmdEditBon Is Nothing Then
                cmdEditBon = New UiDelegateCommand(Sub() VorlageBearbeitenBon())
            End If
            Return cmdEditBon
        End Get
    End Property
    Private cmdEditBon As UiDelegateCommand


    Public ReadOnly Property doVorlageBearbeitenAbschluss As ICommand
        Get
            If cmdEditAbschluss Is Nothing Then
                cmdEditAbschluss = New UiDelegateCommand(Sub() VorlageBearbeitenAbschluss())
            End If
            Return cmdEditAbschluss
        End Get
    End Property
    Private cmdEditAbschluss As UiDelegateCommand

    ''' <summary>
    ''' The event is private under its own name and implements
    ''' INotifyPropertyChanged.PropertyChanged, so the property setters raise it through the Friend
    ''' PropertyChanged method.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Clears the address number and initials of the start button at AktuelleZeile_Tasten, saves
    ''' that row and reloads objTasten so the view shows the cleared button.
    ''' </summary>
    Private Sub StartTasteLöschen()

        CType(objTasten.Rows(AktuelleZeile_Tasten), cls_Daten_Kasse_StartTasten_Row_Definition).AdrNummer = 0
        CType(objTasten.Rows(AktuelleZeile_Tasten), cls_Daten_Kasse_StartTasten_Row_Definition).Initialien = ""

        CType(objTasten.Rows(AktuelleZeile_Tasten), cls_Daten_Kasse_StartTasten_Row_Definition).Speichern()
        objTasten.GetTasten()
    End Sub

    Public ReadOnly Property doBtnTasteEntfernen As ICommand
        Get
            If cmdTasteEntfernen Is Nothing Then
                cmdTasteEntfernen = New UiDelegateCommand(Sub() StartTasteLöschen())
            End If
            Return cmdTasteEntfernen
        End Get
    End Property
    Private cmdTasteEntfernen As UiDelegateCommand

    ''' <summary>
    ''' Set by the view to the selected start-button row, and its setter raises no change
    ''' notification. StartTasteLöschen and AdresseSuchen index objTasten.Rows with it unchecked.
    ''' </summary>
    Public Property AktuelleZeile_Tasten As Integer
        Get
            Return m_AktuelleZeile_Tasten
        End Get
        Set(value As Integer)
            m_AktuelleZeile_Tasten = value
        End Set
    End Property
    Private m_AktuelleZeile_Tasten As Integer
    ''' <summary>
    ''' Opens an address search limited to the Personal group, and if it returns Nothing no row
    ''' changes. Otherwise only AdrNummer is assigned, the row is saved and objTasten is reloaded,
    ''' while Initialien keeps its previous value.
    ''' </summary>
    Private Sub AdresseSuchen()
        Dim objAdresse As Adresse
        objAdresse = Adresse.Suchen(AdrGruppe.Personal)
        If objAdresse IsNot Nothing Then
            CType(objTasten.Rows(AktuelleZeile_Tasten), cls_Daten_Kasse_StartTasten_Row_Definition).AdrNummer = objAdresse.Nummer


            CType(objTasten.Rows(AktuelleZeile_Tasten), cls_Daten_Kasse_StartTasten_Row_Definition).Speichern()
            objTasten.GetTasten()
        End If

    End Sub

    Public ReadOnly Property doAdresseSuchen As ICommand
        Get
            If cmdAdresseSuchen Is Nothing Then
                cmdAdresseSuchen = New UiDelegateCommand(Sub() AdresseSuchen())
            End If
            Return cmdAdresseSuchen
        End Get
    End Property
    Private cmdAdresseSuchen As UiDelegateCommand

End Class
