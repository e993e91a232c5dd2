' A dialog that books loyalty-card points for one address, either adding them (Einzahlen) or
' redeeming them (Einloesen). The constructor stores the address, the current balance and the
' mode. Loading then fills the display fields, reading the search name and card number from the
' Adressen table, and sets the captions for the mode. The button validates the input and passes a
' signed amount to KundenKartenPunkte.PunkteEintragen. The dialog closes only when that call
' returns True; otherwise it stays open.
Imports BelleTra.Adressen.Allgemein.AdrConnect
Imports Quatero.Basis
Imports Quatero.Basis.Forms

Public Class AdrDetailsKundenkartenPunkteEinloesen
    '########################################################################################################################
    '##### Klassenmodule 
    '########################################################################################################################

    Public Sub New(ByVal nAdresse As Adresse, _
                   ByVal PunkteStand As Double, _
                   ByVal BuchungsModus As KundenkartenPunkteBuchungModus, _
                   ByVal nMainForm As AdrMain)

        MyBase.New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Adresse = nAdresse
        m_MainForm = nMainForm
        m_PunkteStand = PunkteStand
        m_BuchungModus = BuchungsModus
    End Sub

    '########################################################################################################################
    '##### Variablen  
    '########################################################################################################################
    Private m_Adresse As Adresse
    Private m_MainForm As AdrMain
    ''' <summary>
    ''' Balance passed in by the caller. It is shown read-only and later read back from
    ''' txtPunktestand for the redemption check.
    ''' </summary>
    Private m_PunkteStand As Double = 0#
    Private m_BuchungModus As KundenkartenPunkteBuchungModus
    ''' <summary>
    ''' The mode chooses both the captions and the sign of the booked amount.
    ''' </summary>
    Public Enum KundenkartenPunkteBuchungModus
        Einzahlen = 0
        Einloesen = 1
    End Enum
    '########################################################################################################################
    '##### Prozeduren  
    '########################################################################################################################

    '************************************************************************************************************************
    '*** Formularladeprozedur
    '************************************************************************************************************************
    Private Sub AdrDetailsKundenkartenPunkteEinloesen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtNummer.Text = m_Adresse.Nummer
        ' Both lookups filter the Adressen row by Nummer and Gruppe, joining the values into the
        ' condition without quotes.
        txtSuchName.Text = SqlConnector.DLookUp("SuchName", "Adressen", "Nummer = " & m_Adresse.Nummer & " AND Gruppe = " & m_Adresse.Gruppe)
        txtKartenNr.Text = SqlConnector.DLookUp("KundenKartenNr", "Adressen", "Nummer = " & m_Adresse.Nummer & " AND Gruppe = " & m_Adresse.Gruppe)
        txtPunktestand.Text = m_PunkteStand
        ' The booking amount starts at zero, so the user must enter a value before booking.
        txtPunkteBuchen.Text = 0

        ' Captions are chosen here only. If the mode is neither value, the designer captions stay.
        If m_BuchungModus = KundenkartenPunkteBuchungModus.Einloesen Then
            grpBuchung.Text = "Punkte einlösen"
            cmd_PunkteBuchen.Text = "Punkte einlösen"
        ElseIf m_BuchungModus = KundenkartenPunkteBuchungModus.Einzahlen Then
            grpBuchung.Text = "Punkte einzahlen"
            cmd_PunkteBuchen.Text = "Punkte einzahlen"
        End If
    End Sub

    '************************************************************************************************************************
    '*** Formularbuttonclick - Punkte Buchen
    '************************************************************************************************************************
    Private Sub cmd_PunkteBuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_PunkteBuchen.Click

        ' Without a card number no booking can be made, because the card number is the key passed
        ' to PunkteEintragen.
        If Not (txtKartenNr.Text = "") Then
            ' The check turns commas into points, but the conversion below turns points into
            ' commas before CDbl. Both "2,5" and "2.5" pass the check in that form.
            If IsNumeric(txtPunkteBuchen.Text.Replace(",", ".")) Then

                If m_BuchungModus = KundenkartenPunkteBuchungModus.Einzahlen Then
                    ' Math.Abs drops any sign the user typed, so "-5" deposits 5 points. The text
                    ' becomes "Manuelle Punkteeinzahlung - <remark> - <current time>".
                    If KundenKartenPunkte.PunkteEintragen(txtKartenNr.Text, Math.Abs(CDbl(txtPunkteBuchen.Text.Replace(".", ","))), 0, 0, "Manuelle Punkteeinzahlung - " & txtBemerkung.Text & " - " & Now.ToString) Then
                        Me.Close()
                    End If
                ElseIf m_BuchungModus = KundenkartenPunkteBuchungModus.Einloesen Then
                    ' The balance is taken from the form field rather than m_PunkteStand, with the
                    ' same point-to-comma conversion.
                    Dim Punkte As Double = Math.Abs(CDbl(txtPunktestand.Text.Replace(".", ",")))
                    Dim PunkteNeu As Double = Math.Abs(CDbl(txtPunkteBuchen.Text.Replace(".", ",")))

                    ' Prüfen, ob überhaupt nutzbares Guthaben vorhanden ist
                    If Punkte < PunkteNeu Then
                        EvrovanMsgBox.Show("Sie können nicht mehr Punkte einlösen, als dem Kunden aktuell gutgeschrieben sind. Aktion wird abgebrochen.", EvrovanMsgBoxStyle.DefaultButtonYes + EvrovanMsgBoxStyle.ButtonOKOnly)
                        Exit Sub
                    End If

                    ' A redemption is booked as a negative amount. For example, an input of 30
                    ' becomes -30. The other arguments match the deposit call.
                    If KundenKartenPunkte.PunkteEintragen(txtKartenNr.Text, PunkteNeu * -1, 0, 0, "Punkte eingelöst - " & txtBemerkung.Text & " - " & Now.ToString) Then
                        Me.Close()
                    End If
                End If

            Else
                EvrovanMsgBox.Show("Ungültige Punkteeingabe, Aktion wird abgebrochen.", EvrovanMsgBoxStyle.PictureCritical)
                Exit Sub
            End If

        Else
            EvrovanMsgBox.Show("Es wurde noch keine Kundenkartennummer hinterlegt. Aktion kann nicht fortgesetzt werden.", EvrovanMsgBoxStyle.PictureCritical)
            Exit Sub
        End If

    End Sub

End Class
