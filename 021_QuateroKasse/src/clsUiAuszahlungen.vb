Option Explicit On

Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Input
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Kasse.Daten

Public Class clsUiAuszahlungen

    Implements INotifyPropertyChanged

    Private _ZahlungAktiv As Boolean = False
    Private cmdGegeben_Nullen As Basis.WPF.UiDelegateCommand

    Private m_colAusgabenText As Collection
    Private m_Kassierer As Integer = 0
    Private m_KassiererName As String
    Private _PersonalFocusSetzen As Boolean
    Private m_Grund As String
    Private Property Fibu_Konto As String
    Private m_GrundTyp As Ausgaben_Texte_Felder

    ''' <summary>
    ''' Default VAT choice until a reason with a MwstKz sets another.
    ''' </summary>
    Private intMwstAuswahl As Vorgabewerte.eMwsSatz = Vorgabewerte.eMwsSatz.Satz2
    Private dblFeldKundeBetrag As Double
    Private m_Hauptform As clsUiKasseMain
    Private cmdZahlungOK, cmdZahlungZurück As Basis.WPF.UiDelegateCommand
    ''' <summary>
    ''' Receipt number of the last booked payout, read by Drucken and handed to the main form as
    ''' LetzteBelegNr.
    ''' </summary>
    Private BelegNr As Integer = 0
    Private m_ErsteEingabe As Boolean

    Public ReadOnly Property doGegebenNullen As ICommand
        Get
            If (cmdGegeben_Nullen Is Nothing) Then
                cmdGegeben_Nullen = New Basis.WPF.UiDelegateCommand(AddressOf GegebenNullen)
            End If
            Return cmdGegeben_Nullen
        End Get
    End Property

    Public Property colAusgabenText As Collection
        Get
            Return m_colAusgabenText
        End Get
        Set(ByVal value As Collection)
            m_colAusgabenText = value
            PropertyChanged("colAusgabenText")
        End Set
    End Property

    ''' <summary>
    ''' Reads all reason texts sorted by Bezeichnung and appends them to colAusgabenText, which must
    ''' already exist; each field goes through UtilString.NZ with "" as the fallback.
    ''' </summary>
    Private Sub AusgabenTexteCollectionFüllen()
        Dim dt As DataTable
        Dim dr As DataRow
        Dim conn As New SqlConnector
        Dim obj As Ausgaben_Texte_Felder

        dt = conn.GetData("SELECT Bezeichnung, Fibu_Konto, MwstKz From Ausgaben_Texte Order By Bezeichnung")

        For Each dr In dt.Rows
            obj = New Ausgaben_Texte_Felder
            obj.Bezeichnung = UtilString.NZ(dr("Bezeichnung"), "")
            obj.Fibu_Konto = UtilString.NZ(dr("Fibu_konto"), "")
            obj.MwstKz = UtilString.NZ(dr("MwstKz"), "")

            Me.colAusgabenText.Add(obj)
        Next
    End Sub

    Public Property Kassierer As Integer
        Get
            Return m_Kassierer
        End Get
        Set(value As Integer)
            m_Kassierer = value
            PropertyChanged("Kassierer")
        End Set
    End Property

    Public Property KassiererName As String
        Get
            Return m_KassiererName
        End Get
        Set(value As String)
            m_KassiererName = value
            PropertyChanged("KassiererName")
        End Set
    End Property

    ''' <summary>
    ''' Writes False before the new value and always raises the change event, also when the value is
    ''' unchanged.
    ''' </summary>
    Public Property PersonalFocusSetzen As Boolean
        Get
            Return _PersonalFocusSetzen
        End Get
        Set(value As Boolean)
            _PersonalFocusSetzen = False
            _PersonalFocusSetzen = value
            PropertyChanged("PersonalFocusSetzen")
        End Set
    End Property

    Public Property Grund As String
        Get
            Return m_Grund
        End Get
        Set(value As String)
            m_Grund = value
            PropertyChanged("Grund")
        End Set
    End Property

    ''' <summary>
    ''' Nothing is stored but changes no other field and raises no event. An empty Bezeichnung
    ''' leaves Grund as it was, an empty Fibu_Konto clears the account, and an empty MwstKz keeps
    ''' the previous VAT choice.
    ''' </summary>
    Public Property GrundTyp As Ausgaben_Texte_Felder
        Get
            Return m_GrundTyp
        End Get
        Set(value As Ausgaben_Texte_Felder)
            m_GrundTyp = value

            If Not (m_GrundTyp Is Nothing) Then
                If IsStringLeer(m_GrundTyp.Bezeichnung) = False Then
                    Me.Grund = m_GrundTyp.Bezeichnung
                End If
                If IsStringLeer(m_GrundTyp.Fibu_Konto) = False Then
                    Me.Fibu_Konto = m_GrundTyp.Fibu_Konto
                Else
                    Me.Fibu_Konto = ""
                End If
                ' MwstKz is matched first against 0, then against the VAT factors of rate 1 and
                ' rate 2, taken from both the current and the non-temporary settings and converted
                ' with UtilInt.NZ. A code that matches none is cast directly to the enum; for
                ' example a code of "0" selects Satz0.
                If IsStringLeer(m_GrundTyp.MwstKz) = False Then

                    If UtilInt.NZ(m_GrundTyp.MwstKz) = 0 Then
                        Me.FeldMwstAuswahl = Vorgabewerte.eMwsSatz.Satz0
                    ElseIf UtilInt.NZ(m_GrundTyp.MwstKz) = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GetMwstFaktor(1, False, True), 0) Then
                        Me.FeldMwstAuswahl = Vorgabewerte.eMwsSatz.Satz1
                    ElseIf UtilInt.NZ(m_GrundTyp.MwstKz) = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GetMwstFaktor_NotTemp(1, False, True), 0) Then
                        Me.FeldMwstAuswahl = Vorgabewerte.eMwsSatz.Satz1
                    ElseIf UtilInt.NZ(m_GrundTyp.MwstKz) = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GetMwstFaktor(2, False, True), 0) Then
                        Me.FeldMwstAuswahl = Vorgabewerte.eMwsSatz.Satz2
                    ElseIf UtilInt.NZ(m_GrundTyp.MwstKz) = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GetMwstFaktor_NotTemp(2, False, True), 0) Then
                        Me.FeldMwstAuswahl = Vorgabewerte.eMwsSatz.Satz2
                    Else
                        Me.FeldMwstAuswahl = UtilInt.NZ(m_GrundTyp.MwstKz)
                    End If
                End If

                PropertyChanged("GrundTyp")
            End If
        End Set
    End Property

    Public Property FeldMwstAuswahl As Vorgabewerte.eMwsSatz
        Get
            Return intMwstAuswahl
        End Get
        Set(value As Vorgabewerte.eMwsSatz)
            intMwstAuswahl = value
            PropertyChanged("FeldMwstAuswahl")
            Debug.Print("Mwst: " & value.ToString)
        End Set
    End Property


    ''' <summary>
    ''' Starts from the register's AnfangsBestand. If Get_BelegDatumOhneAbschluss_Min reports True,
    ''' that starting stock is discarded and replaced by KassenBestand_Bar of the closing data, for
    ''' the span from the date variable handed to that call up to now.
    ''' </summary>
    Private Function GetBarBestand() As Double
        Dim dblBestand As Double
        Dim intKasse As Integer
        Dim rowsKasse As clsDaten_Kassen
        Dim tabBelege As clsDaten_Belege
        Dim intLetzterAbschlussBeleg As Integer
        Dim datLetzterAbschlussDatum As Date
        Dim objAbschlussDaten As clsDaten_AbschlussDaten

        intKasse = m_Hauptform.KassenNr
        rowsKasse = New clsDaten_Kassen(intKasse)


        rowsKasse.Get_Kasse()

        dblBestand = rowsKasse.Rows(0).AnfangsBestand

        tabBelege = New clsDaten_Belege(intKasse, 0)
        intLetzterAbschlussBeleg = 0
        datLetzterAbschlussDatum = Nothing

        If tabBelege.Get_BelegDatumOhneAbschluss_Min(intKasse, intLetzterAbschlussBeleg, datLetzterAbschlussDatum, False) = True Then

            objAbschlussDaten = New clsDaten_AbschlussDaten

            objAbschlussDaten.KassenNr = intKasse
            objAbschlussDaten.VonDatum = datLetzterAbschlussDatum
            objAbschlussDaten.BisDatum = Now
            dblBestand = 0

            dblBestand = dblBestand + objAbschlussDaten.KassenBestand_Bar

        End If

        Return dblBestand

    End Function

    Public Property KundeBetrag As Double
        Get
            Return dblFeldKundeBetrag
        End Get
        Set(value As Double)
            dblFeldKundeBetrag = value
            PropertyChanged("KundeBetrag")
        End Set
    End Property

    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    Public Property ErsteEingabe As Boolean
        Get
            Return m_ErsteEingabe
        End Get
        Set(value As Boolean)
            m_ErsteEingabe = value
            PropertyChanged("ErsteEingabe")
        End Set
    End Property

    ''' <summary>
    ''' Resets the entered amount to 0 and marks the next input as first input.
    ''' </summary>
    Public Sub GegebenNullen()
        KundeBetrag = 0
        ErsteEingabe = True
    End Sub


    Public Function toDoKassierenFertig(Optional Abbruch As Boolean = False) As Boolean
        ' den aktuellen Beleg endgültig speichern
        ' und alle Formulare auf Anfang stellen
        ' Rückgabe=True, wenn erfolgreich

        Dim dblKasseBestand As Double
        Dim objBeleg As clsDaten_Belege
        Dim clsStartTasten As cls_Daten_Kasse_StartTasten
        Dim objVorgang As ArtikelSatz_Evrovan
        Dim tabVorgänge As clsDaten_Vorgänge
        Dim tabZahlungen As clsDaten_Zahlungen

        ' Only a real booking needs a cashier; returning False keeps the dialog open and moves
        ' focus to the cashier selection.
        If Abbruch = False AndAlso UtilInt.NumLeer(Kassierer) Then
            Basis.WPF.EvrovanWpfMsgBox.Show("Kasse", "Auszahlung", "Bitte wählen Sie den Kassierer", "Kassierer fehlt", "OK")
            Me.PersonalFocusSetzen = True
            Return False
        End If

        ' Calls arriving while the flag is set return True at once without booking or resetting.
        If _ZahlungAktiv Then
            Return True
        End If
        _ZahlungAktiv = True
        toDoKassierenFertig = True

        ' A cancel or an amount of 0 books nothing and goes straight to the register reset,
        ' returning True.
        If (Abbruch = True) Or UtilDouble.NZ(dblFeldKundeBetrag, 0) = 0 Then
        Else
            dblKasseBestand = GetBarBestand()
            ' Example: with 50 in cash and 80 requested, the amount is lowered to 50, the guard is
            ' cleared and False is returned, so the cashier confirms again with the reduced sum.
            If dblKasseBestand < Me.KundeBetrag Then
                ' Maximalbetrag übernehmen
                Basis.WPF.EvrovanWpfMsgBox.Show("", "", "Der Auszahlungsbetrag überschreitet den Barbestand. Betrag wird auf die maximale Höhe gesetzt", "Betrag zu hoch", "OK")
                Me.KundeBetrag = dblKasseBestand
                _ZahlungAktiv = False
                Return False

            End If


            objBeleg = New clsDaten_Belege
            ' Belegnummer als Kopfdaten-Setzen und speichern
            objBeleg.KassenNr = m_Hauptform.KassenNr
            objBeleg.Kassierer = Kassierer
            BelegNr = objBeleg.Neu(Now, clsDaten_Vorgänge.eVorgangsArt.Auszahlung, 0)

            ' A receipt number of 0 means no receipt was created; the register is reset with False
            ' and True is returned, with the guard left set.
            If BelegNr = 0 Then
                m_Hauptform.KassenInitialisieren(False)
                Return True
            End If

            DiverseFunktionen.KassenSchubladeÖffnen()

            clsStartTasten = New cls_Daten_Kasse_StartTasten
            ' Initials come from the start keys for the cashier's personnel number; if none are
            ' found, the displayed cashier name is used instead.
            objBeleg.Rows(0).Initialien = UtilString.NZ(clsStartTasten.GetInitialien_ByPersonalNr(Kassierer), "")
            If IsStringLeer(objBeleg.Rows(0).Initialien) Then
                ' Festnetzkasse
                objBeleg.Rows(0).Initialien = KassiererName
            End If

            objVorgang = New ArtikelSatz_Evrovan
            objVorgang.Text1 = "Auszahlung: " & UtilString.NZ(Grund)
            objVorgang.Menge = 1
            objVorgang.MwstKz = Me.FeldMwstAuswahl
            ' Payouts are stored as negative values, so 80 becomes -80. Because the setter writes
            ' dblFeldKundeBetrag, the payment row below also receives -80.
            If Me.KundeBetrag > 0 Then
                Me.KundeBetrag *= -1
            End If
            objVorgang.ListenVk = UtilDouble.NZ(Me.KundeBetrag, 0)

            objVorgang.ZuschlagVk = UtilDouble.NZ(Me.KundeBetrag, 0)

            tabVorgänge = New clsDaten_Vorgänge(m_Hauptform.KassenNr, BelegNr)

            tabVorgänge.NeuerVorgang_Auszahlung(objVorgang, Fibu_Konto)

            ' One payment row is written with the negative amount as both payment and handed-over
            ' amount and no change. It is saved against the receipt before the GOBD data are
            ' written.
            tabZahlungen = New clsDaten_Zahlungen(m_Hauptform.KassenNr, BelegNr)
            tabZahlungen.NeueZahlung(Date.MinValue, False)
            tabZahlungen.Rows(0).ZahlungsBetrag = dblFeldKundeBetrag
            tabZahlungen.Rows(0).RückgabeBetrag = 0
            tabZahlungen.Rows(0).ÜbergabeBetrag = dblFeldKundeBetrag

            tabZahlungen.Rows(0).Speichern(objBeleg, False)
            objBeleg.GOBD_Daten_Schreiben(0, False)

            ' Beleg ausdrucken
            Drucken()

            ' Letzte BelegNr Umsatz zum Drucken
            m_Hauptform.LetzteBelegNr = BelegNr

        End If
        ' Reached after a booking and after a cancel or zero amount; the function result stays
        ' True from the earlier assignment.
        m_Hauptform.KassenInitialisieren(True)


    End Function

    Private Sub Drucken()
        Try
            Dim objBon As Bon = New Bon(m_Hauptform.KassenNr, BelegNr, False, False, False)
            objBon.Drucken(Bon.DruckArt.Drucken, Nothing, "")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ZahlungAbbrechen()
        toDoKassierenFertig(True)
    End Sub

    Sub ExeccmdZahlungZurück()
        ZahlungAbbrechen()
    End Sub

    Sub ExeccmdZahlungOK()
        toDoKassierenFertig()
    End Sub

    Public ReadOnly Property doZahlungOK As ICommand
        Get
            If (cmdZahlungOK Is Nothing) Then
                cmdZahlungOK = New Basis.WPF.UiDelegateCommand(AddressOf ExeccmdZahlungOK)
            End If
            Return cmdZahlungOK
        End Get
    End Property

    Public ReadOnly Property doZahlungZurück As ICommand
        Get
            If (cmdZahlungZurück Is Nothing) Then
                cmdZahlungZurück = New Basis.WPF.UiDelegateCommand(AddressOf ExeccmdZahlungZurück)
            End If
            Return cmdZahlungZurück
        End Get
    End Property

    Sub KundeBetrag_KeyDown(frm As Auszahlung, sender As Object, e As System.Windows.Input.KeyEventArgs)


        If e.Key = Windows.Input.Key.Escape Then
            ZahlungAbbrechen()
            frm.Close()
        ElseIf (e.Key = Windows.Input.Key.Enter) Or (e.Key = Windows.Input.Key.Tab) Then
            ' Buchen
            If Basis.Forms.EvrovanMsgBox.Show("Auszahlung", Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Buchen", "Abbrechen", "Auszahlung in Kasse") = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then


                frm.cboInitialien.Focus()
                If toDoKassierenFertig() Then
                    frm.Close()
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' The collection is created before it is filled because the fill adds to colAusgabenText
    ''' directly. Setting PersonalFocusSetzen to False and then True raises two change events and
    ''' leaves the flag True.
    ''' </summary>
    Public Sub New(Hauptform As clsUiKasseMain)
        m_Hauptform = Hauptform

        colAusgabenText = New Collection

        AusgabenTexteCollectionFüllen()
        PersonalFocusSetzen = False
        PersonalFocusSetzen = True

    End Sub

End Class
