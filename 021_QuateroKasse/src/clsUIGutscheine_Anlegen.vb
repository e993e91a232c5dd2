' Acts as the view model behind a WPF form for creating vouchers at the cash register. It holds
' the amount, quantity, description and optional customer, and raises change notifications so the
' form can bind to them and to focus flags. The OK command checks the amount and creates as many
' vouchers as the quantity through clsDaten_Gutscheine. Each voucher with a valid number is added
' to the main form as a position and shown on the customer display. Every path that creates or
' cancels ends by clearing the customer data and switching the main form back to entry mode.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten
Imports Belletra.Basis.Variables

Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms
Imports Quatero.Kasse.Daten.Vorgabewerte
Imports Quatero.Basis.Datenbank

''' <summary>
''' Hilfsklasse für Gutscheine anlegen
''' </summary>
Public Class clsUIGutscheine_Anlegen
    Implements ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Main form set by the constructor; it supplies KassenNr and BelegNr for the data objects,
    ''' takes the new positions and is switched back to entry mode at the end.
    ''' </summary>
    Private m_HautpForm As clsUiKasseMain

#Region "Eigenschaften"
    'Das Betragsfeld im XAML
    Public Property GutscheinBetragFeldInForm As System.Windows.Controls.TextBox

    ''' <summary>
    ''' Overwritten on each pass of the OK loop, so after several vouchers it holds the number of
    ''' the last one.
    ''' </summary>
    Public Property GutschriftNummer() As Integer

#Region "Focus Konzept"
    Private m_BezeichnungFocusOK As Boolean
    Public Property BezeichnungFocusOK() As Boolean
        Get
            Return m_BezeichnungFocusOK
        End Get
        Set(ByVal value As Boolean)
            m_BezeichnungFocusOK = value
            PropertyChanged("BezeichnungFocusOK")
        End Set
    End Property

    Private m_btnKundenSucheFocusOK As Boolean
    Public Property btnKundenSucheFocusOK() As Boolean
        Get
            Return m_btnKundenSucheFocusOK
        End Get
        Set(ByVal value As Boolean)
            m_btnKundenSucheFocusOK = value
            PropertyChanged("btnKundenSucheFocusOK")
        End Set
    End Property

    Private m_MengeFocusOK As Boolean
    Public Property MengeFocusOK() As Boolean
        Get
            Return m_MengeFocusOK
        End Get
        Set(ByVal value As Boolean)
            m_MengeFocusOK = value
            PropertyChanged("MengeFocusOK")
        End Set
    End Property

    Private m_BetragFocusSetzen As Boolean
    Public Property BetragFocusSetzen() As Boolean
        Get
            Return m_BetragFocusSetzen
        End Get
        Set(ByVal value As Boolean)
            m_BetragFocusSetzen = value
            PropertyChanged("BetragFocusSetzen")
        End Set
    End Property
    ''' <summary>
    ''' Sets the flag to False and then to True, which raises two notifications. A binding that
    ''' reacts when the value becomes True therefore fires again even when the flag was already
    ''' True.
    ''' </summary>
    Public Sub BetragsFeldFocusSetzen()
        BetragFocusSetzen = False
        BetragFocusSetzen = True
    End Sub
#End Region

    Private m_Gutschein_Betrag As Double
    Public Property Gutschein_Betrag() As Double
        Get
            Return m_Gutschein_Betrag
        End Get
        Set(ByVal value As Double)
            ' A negative entry is reported and its sign is flipped, so -20 is stored as 20. Zero
            ' passes through here and is rejected by the OK command.
            If value < 0 Then
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "Ein Gutschein darf nicht negativ sein", "Betrag < 0", "OK")
                value *= -1
            End If
            m_Gutschein_Betrag = value
            PropertyChanged("Gutschein_Betrag")
        End Set
    End Property


    Private m_Gutschein_Menge As Integer
    Public Property Gutschein_Menge() As Integer
        Get
            Return m_Gutschein_Menge
        End Get
        Set(ByVal value As Integer)
            m_Gutschein_Menge = value
            PropertyChanged("Gutschein_Menge")
        End Set
    End Property


    Private m_Gutschein_Bezeichnung As String
    Public Property Gutschein_Bezeichnung() As String
        Get
            Return m_Gutschein_Bezeichnung
        End Get
        Set(ByVal value As String)
            m_Gutschein_Bezeichnung = value
            PropertyChanged("Gutschein_Bezeichnung")
        End Set
    End Property


    Public Property Gutschein_AdrNummer() As Integer
    Public Property Gutschein_AdrGruppe() As BelleTra.Adressen.Allgemein.AdrGruppe

    ''' <summary>
    ''' These address parts are not bindable. The customer search fills them, OK hands them to the
    ''' data object and KundenDatenInit clears them.
    ''' </summary>
    Private Gutschein_AdrStrasse As String
    Private Gutschein_AdrPLZ As String
    Private Gutschein_AdrOrt As String

    Private m_Gutschein_KundenName As String
    Public Property Gutschein_KundenName() As String
        Get
            Return m_Gutschein_KundenName
        End Get
        Set(ByVal value As String)
            m_Gutschein_KundenName = value
            PropertyChanged("Gutschein_KundenName")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Clears the customer and returns the main form to entry mode; the Abbruch argument is not
    ''' read.
    ''' </summary>
    Private Sub GutscheinAnlegenEnde(Optional ByVal Abbruch As Boolean = False)
        KundenDatenInit()

        m_HautpForm.KasseAufErfassenModusSetzen()
    End Sub

    ''' <summary>
    ''' Ends voucher entry without creating anything.
    ''' </summary>
    Public Sub GutscheinAnlageAbbrechen()
        KundenDatenInit()
        GutscheinAnlegenEnde()
    End Sub

    Public Sub GutscheinStorno()
        ' Builds a data object for the current register and receipt and cancels its vouchers by
        ' receipt number.
        Dim obj As New clsDaten_Gutscheine(m_HautpForm.KassenNr, m_HautpForm.BelegNr)
        obj.GutscheinStornoNachBelegNr(False)
    End Sub

    ''' <summary>
    ''' Remembers the last voucher number written to the display, so the same number is not written
    ''' twice in a row.
    ''' </summary>
    Private MerkeDisplayText As String = ""
    Private Function DisplayAnzeigen(ByVal GutschriftNr As String,
                                   ByVal Betrag As Double) As Boolean

        Try
            Dim strText As String
            ' A display type of zero or less means there is no display; this counts as success and
            ' nothing is written.
            If VorgabenVerwalten.globalVorgaben.DisplayTyp <= 0 Then Return True

            ' A repeated number returns False and leaves the display unchanged.
            If MerkeDisplayText <> GutschriftNr Then
                MerkeDisplayText = GutschriftNr
            Else
                Return False
            End If

            Display_Löschen()
            ' The first display line is cut to 20 characters.
            Display_Schreiben(UtilString.Left("Gutschein: " & GutschriftNr, 20), False)
            Display_Schreiben(vbCrLf, False)

            strText = Format$(Betrag, "standard")
            ' Right-aligns the formatted amount in eight characters, so "25.00" gets three leading
            ' spaces. An amount wider than eight characters gives Space a negative count; the
            ' error is caught and the function returns False.
            strText = Space(8 - Len(strText)) & strText
            Display_Schreiben("Betrag: " & strText & " " & GlobalVar.HausWährung, False)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Anlegen neuen Vorgang anhand der neuen Gutschrift
    ''' </summary>
    Private Sub KassenVorgangErzeugen(ByVal objGutscheine As clsDaten_Gutscheine)
        ' Builds the position that represents the voucher. The matchcode is either "Bemerkung: Nr"
        ' or "Gutschein: Nr", and the article number is the voucher number.
        Dim objArtikel As New ArtikelSatz_DORDEREL

        With objArtikel

            If Not IsStringLeer(objGutscheine.Bemerkung) Then
                .Matchcode = objGutscheine.Bemerkung & ": "
            Else
                .Matchcode = "Gutschein: "
            End If

            .Matchcode &= objGutscheine.GutschriftNr.ToString()
            .Menge = 1

            .ArtikelNummer = objGutscheine.GutschriftNr.ToString()
            ' In offline branch mode the position carries branch 0; otherwise it takes the branch
            ' number stored on the data object.
            If GlobalVar.Filialmodul_Gutschein_Offline Then
                .GutscheinVonFilialNr = 0
            Else
                .GutscheinVonFilialNr = objGutscheine.GutscheinVonFilialNr
            End If

            .MwstKz = Gutschein_Mwst
            ' A null amount becomes 0, and both sale prices get the same value.
            .Vk1 = UtilDouble.NZ(objGutscheine.Betrag, 0)
            .Vk2 = .Vk1

        End With

        ' Adds the position and tells the main form that a new voucher was inserted.
        m_HautpForm.objPositionen.NeuerVorgang_Gutschein(objArtikel)
        m_HautpForm.NeuerGutscheinWurdeEingefügt = True

        ' The display result is ignored; failures there do not affect the position.
        DisplayAnzeigen(objGutscheine.GutschriftNr.ToString(),
                  UtilDouble.NZ(objGutscheine.Betrag, 0))
    End Sub

#Region "Methode: Execute Gutscheine_OK button"
    Private Sub ExecCmdGutscheine_OK()

        Dim GutscheinAbfrage As EvrovanMsgBoxResult
        Dim obj As New clsDaten_Gutscheine(m_HautpForm.KassenNr, m_HautpForm.BelegNr)

        ' Yes focuses the amount field, if one has been captured, and leaves the form open.
        ' Abbrechen ends entry without creating a voucher.
        If (Gutschein_Betrag = 0) Then
            GutscheinAbfrage = EvrovanMsgBox.Show("Es kann keine Gutschein mit Betrag 0 angelegt werden", EvrovanMsgBoxStyle.ButtonYesNo, "Betrag korrigieren", "Abbrechen", "Gutscheinbetrag 0")
            If GutscheinAbfrage = EvrovanMsgBoxResult.EvrovanYes Then
                If GutscheinBetragFeldInForm IsNot Nothing Then VisualTools.Focus(GutscheinBetragFeldInForm)
                Exit Sub
            Else
                GutscheinAnlegenEnde(False)
            End If
        Else

            ' A single data object is filled once and reused for every voucher in the loop below.
            obj.AdrGruppe = Gutschein_AdrGruppe
            obj.AdrNummer = Gutschein_AdrNummer
            obj.AdrSuchName = Gutschein_KundenName
            obj.AdrStrasse = Gutschein_AdrStrasse
            obj.AdrPLZ = Gutschein_AdrPLZ
            obj.AdrOrt = Gutschein_AdrOrt
            ' The description is cut to 30 characters before it is stored.
            obj.Bemerkung = NZLeft(Gutschein_Bezeichnung, 30)
            obj.Betrag = Gutschein_Betrag
            obj.AusstellungsBetrag = Gutschein_Betrag

            ' With quantity 3 and amount 10, three vouchers of 10 each are created and three
            ' positions are added. A quantity of 0 or less creates none.
            For i = 1 To Gutschein_Menge
                ' A failed creation shows an error but the loop keeps going. Only a number other
                ' than -1 produces a position.
                If Not obj.NeuerGutschein() Then
                    EvrovanMsgBox.Show("Fehler bei der Gutscheinanlage", EvrovanMsgBoxStyle.PictureCritical)
                End If
                GutschriftNummer = obj.GutschriftNr

                'Bei Filialmodul ist GutscheinVonFilialNr auch Bestandteil des OTS !!!

                If Not (GlobalVar.Filialmodul_Gutschein_Offline) Then
                    ' The branch number is set after NeuerGutschein. The position built just below
                    ' therefore reads it, and so do the next vouchers made with the same object.
                    obj.GutscheinVonFilialNr = CInt(GlobalVar.Filialmodul_EigeneFilialNummer)
                Else
                    obj.GutscheinVonFilialNr = 0
                End If

                ' A number of -1 means no usable voucher exists, so no position is added.
                If obj.GutschriftNr <> -1 Then
                    KassenVorgangErzeugen(obj)
                End If
            Next
        End If

        GutscheinAnlegenEnde()

    End Sub

    Public ReadOnly Property doGutscheine_OK() As ICommand
        Get
            ' The command is created on first access, and the same instance is returned on every
            ' later access.
            If cmdGutscheine_OK Is Nothing Then
                cmdGutscheine_OK = New UiDelegateCommand(AddressOf ExecCmdGutscheine_OK)
            End If
            Return cmdGutscheine_OK
        End Get
    End Property
    Private cmdGutscheine_OK As UiDelegateCommand
#End Region

    ''' <summary>
    ''' Resets to an anonymous customer: group Kunde, number 0, empty name and address.
    ''' </summary>
    Private Sub KundenDatenInit()
        Gutschein_KundenName = String.Empty
        Gutschein_AdrGruppe = AdrGruppe.Kunde
        Gutschein_AdrNummer = 0

        Gutschein_AdrOrt = ""
        Gutschein_AdrPLZ = ""
        Gutschein_AdrStrasse = ""
    End Sub

    Private Sub ExecCmdKundeSuchen()
        Dim obj As Adresse

        ' If the search returns Nothing, any customer chosen earlier is cleared rather than kept.
        obj = Adresse.Suchen(AdrGruppe.Kunde)

        If obj IsNot Nothing Then
            Gutschein_KundenName = UtilString.NZ(obj.SuchName, "")
            Gutschein_AdrGruppe = obj.Gruppe
            Gutschein_AdrNummer = obj.Nummer
            Gutschein_AdrOrt = UtilString.NZ(obj.Ort, "")
            Gutschein_AdrPLZ = UtilString.NZ(obj.PLZ, "")
            Gutschein_AdrStrasse = UtilString.NZ(obj.Strasse, "")
        Else
            KundenDatenInit()
        End If
    End Sub

    Public ReadOnly Property doKundeSuchen() As ICommand
        Get
            If cmdKundeSuchen Is Nothing Then
                cmdKundeSuchen = New UiDelegateCommand(AddressOf ExecCmdKundeSuchen)
            End If
            Return cmdKundeSuchen
        End Get
    End Property
    Private cmdKundeSuchen As UiDelegateCommand

    ''' <summary>
    ''' Read from the global defaults on every access, so a changed setting applies to the next
    ''' voucher.
    ''' </summary>
    Public ReadOnly Property Gutschein_Mwst() As eMwsSatz
        Get
            Return VorgabenVerwalten.globalVorgaben.MwstGutschein
        End Get
    End Property

    ''' <summary>
    ''' Captures the amount TextBox from the first TextChanged event so OK can focus it. If the
    ''' sender is not a TextBox, TryCast gives Nothing and a later event tries again.
    ''' </summary>
    Public Sub tbx_Gutschein_Betrag_TextChanged(sender As Object, e As TextChangedEventArgs)
        If Me.GutscheinBetragFeldInForm Is Nothing Then
            Me.GutscheinBetragFeldInForm = TryCast(sender, TextBox)
        End If
    End Sub

    ''' <summary>
    ''' Loads the standard amount (null becomes 0), quantity 1 and the default description. Whether
    ''' the description field may take focus comes from the settings. Focus is requested on the
    ''' amount last.
    ''' </summary>
    Public Sub Init()
        Gutschein_Betrag = UtilDouble.NZ(VorgabenVerwalten.globalVorgaben.Kasse_Gutschein_StandardBetrag, 0)
        Gutschein_Menge = 1
        Gutschein_Bezeichnung = "Gutschein"
        BezeichnungFocusOK = VorgabenVerwalten.globalVorgaben.GS_Bez_BeiAnlageAendern
        MengeFocusOK = False
        btnKundenSucheFocusOK = False
        BetragsFeldFocusSetzen()
    End Sub

    Public Sub New(hauptForm As clsUiKasseMain)
        Me.m_HautpForm = hauptForm
        ' Init runs after the main form is stored and raises notifications before any binding
        ' exists.
        Init()
    End Sub


    ''' <summary>
    ''' The interface event is declared under a private name, so other code in the class raises it
    ''' through the PropertyChanged method.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

End Class
