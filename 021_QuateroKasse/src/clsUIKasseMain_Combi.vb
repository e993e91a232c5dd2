' Routes cashier input on the register screen: a typed or scanned search term is dispatched by its
' prefix to voucher, delivery note, school-book or reservation handling, and otherwise falls back
' to an article search. Discounts are entered in two steps: F9 or F10 opens the input field and
' sets its caption and unit, then Enter or Tab calls NachlassBerechnen, which reads that unit
' caption to choose between a percentage and a new price. Every changed position row is saved on
' its own and the receipt total is refreshed afterwards. Function keys and employee shortcut keys
' are mapped here to register actions, and several TextChanged handlers keep the sending TextBox
' for later use.
Imports Quatero.Kasse.Daten
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Plugin
Imports System.ComponentModel
Imports Quatero.Kasse.Sonstige_Klassen
Imports Quatero.Kasse.Daten.VorgabeWerte
Imports Quatero.Basis.WPF
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Partial Public Class clsUiKasseMain
    Implements INotifyPropertyChanged

    Private Sub ArtikelDatenSuchen(Optional AusKassenVorgang As Boolean = True)

        ' Customer-card checks come before everything else; if either returns True, the term is
        ' cleared and focus goes back without searching. Because Or does not short-circuit, both
        ' checks are always called.
        If KundenKartePruefen() Or TELNOREN_KundenKartePruefen() Then
            SuchBegriff = ""
            DoSuchbegriffFocusSetzen(False)
            Exit Sub
        End If

        ' Runs before every prefix test below.
        MengenKennzeichenAuswerten()
        ' Prefix tests use the trimmed, upper-cased term, so lower case also matches. Example: "
        ' g:4711 " trims to "g:4711" and matches "G:", and Substring(2) leaves "4711" in
        ' SuchBegriff for the voucher redemption.
        If Left(Trim(SuchBegriff).ToUpper, 2) = "G:" Then
            SuchBegriff = Trim(SuchBegriff).Substring(2)
            ExecDoGutscheinEinlösen()
            SuchBegriff = ""
            Exit Sub
        End If

        If Left(Trim(SuchBegriff).ToUpper, 3) = "LS_" Then
            ' The term is passed exactly as typed, prefix and surrounding spaces included.
            ExecHoleLieferscheinPOs(SuchBegriff)
            SuchBegriff = ""
            Exit Sub
        End If

        If Left(Trim(SuchBegriff).ToUpper, 2) = "R:" Then
            SuchBegriff = Trim(SuchBegriff).Substring(2)

            SuchBegriff = ""
            Exit Sub
        End If

        If Left(Trim(SuchBegriff).ToUpper, 2) = "L:" Then
            SuchBegriff = Trim(SuchBegriff).Substring(2)

            SuchBegriff = ""
            Exit Sub
        End If

        ' The "S0" test is S followed by zero. The whole trimmed term, prefix included, stays in
        ' SuchBegriff for SchulbuchVorgangEinfügen.
        If Left(Trim(SuchBegriff).ToUpper, 2) = "S0" Then
            SuchBegriff = Trim(SuchBegriff)
            SchulbuchVorgangEinfügen()
            SuchBegriff = ""
            Exit Sub
        End If

        ' Terms without a known prefix are classified by WhichKey. Only the reservation-card type
        ' is handled separately; every other result goes to the three-argument ArtikelDatenSuchen
        ' overload.
        Select Case BelleTraSpezial.WhichKey(Trim(SuchBegriff), False)
            Case BelleTraSpezial.eKeysSatzTyp.ReservierungsKundenKarte
                KundenReservierungEinfügen(False)
                SuchBegriff = ""
            Case Else
                ArtikelDatenSuchen("", "", False)
        End Select

    End Sub

#Region "Fremdgutschein Dopppelt - Click"

    Public Sub dogrdFremdGutschein_MouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)

        objGutscheinGefunden.FremdGSInVorgang()

    End Sub

#End Region


#Region "Eigene Vorgänge - Click"

    Sub doGeparkteBelege_MouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)

        BelegAusParken()

    End Sub

#End Region

    ''' <summary>
    ''' The sender must be a Lieferscheine_SuchAnzeige_Klein. The "Vorgang" value of the first
    ''' selected cell's item becomes VorgangNr, or "0" when it is null, before the matching delivery
    ''' notes are shown. Any exception ends the handler without a message.
    ''' </summary>
    Public Sub doLieferscheinSchnell_MouseClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)

        Try


            Dim Anz = TryCast(sender, Lieferscheine_SuchAnzeige_Klein)
            If Anz IsNot Nothing Then


                If Anz.grdLieferschein.SelectedCells.Count > 0 Then
                    objLieferscheinGefunden.VorgangNr = UtilString.NZ(Anz.grdLieferschein.SelectedCells(0).Item("Vorgang"), "0")
                    objLieferscheinGefunden.GefundeneLieferscheineAnzeigen_Vorgänge()
                End If
            End If
        Catch ex As Exception
        End Try


    End Sub
    Public Sub doLieferscheinSchnell_MouseDouble(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
    End Sub

    Public Sub doRechnungSchnell_MouseDouble(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
    End Sub

    ''' <summary>
    ''' Same flow as the delivery-note click, applied to the invoice grid and objRechnungGefunden.
    ''' </summary>
    Public Sub doRechnungSchnell_MouseClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)

        Try
            Dim Anz = TryCast(sender, Rechnungen_SuchAnzeige_Klein)


            If Anz IsNot Nothing Then


                If Anz.grdRechnung.SelectedCells.Count > 0 Then

                    objRechnungGefunden.VorgangNr = UtilString.NZ(Anz.grdRechnung.SelectedCells(0).Item("Vorgang"), "0")
                    objRechnungGefunden.GefundeneRechnungenAnzeigen_Vorgänge()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub doGutscheinSchnell_MouseClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)

        Try

            objGutscheinGefunden.GefundeneGutscheinAnzeigen_Vorgänge()


        Catch ex As Exception
        End Try
    End Sub
    Public Sub doGutscheinSchnell_MouseDouble(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)

        ' After the voucher is booked into the transaction, focus goes back to the search field.
        objGutscheinGefunden.GutscheinInKassenVorgangBuchen()


        DoSuchbegriffFocusSetzen(False)

    End Sub

    ''' <summary>
    ''' Runs only when not in creation mode, when positions exist, when a row is selected and when
    ''' the details view exists. The current-article fields are filled first and ArtikelSuchen is
    ''' called afterwards.
    ''' </summary>
    Private Sub ArtikelInfosAnzeigen()

        Try
            If Not BeimAnlegen Then
                If PositionenVorhanden() Then
                    If objPositionen.PositionSelektiert() Then
                        If objArtikel_DetailsAnzeigen IsNot Nothing Then
                            AktHKZ = objPositionen.SelektierteZeile.HKZ
                            AktBestellnr = objPositionen.SelektierteZeile.BestellNr
                            ' Typed DataRow properties throw StrongTypingException when the column
                            ' holds DBNull, so a row without an article ident falls back to 0.
                            Try
                                AktArtikelIdent = objPositionen.SelektierteZeile.ArtikelIdent
                            Catch ex As StrongTypingException
                                AktArtikelIdent = 0
                            End Try
                            objArtikel_DetailsAnzeigen.ArtikelSuchen()
                        End If
                    End If


                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Percent mode depends only on the unit caption. Nachlass_ProzentAnzeigen sets it to "%",
    ''' Nachlass_NeuerBetragAnzeigen sets it to "€", and a null caption becomes "" and counts as not
    ''' percent.
    ''' </summary>
    Private Function NachlassIstProzent() As Boolean
        Return Quatero.Basis.Datentypen.UtilString.NZ(lblNachlassEinheit_Caption, "") = "%"

    End Function

    ''' <summary>
    ''' Used to prefill the percent input. Returns 0 when there are no positions, when no row is
    ''' selected, or when Rabatt is null.
    ''' </summary>
    Private Function GetRabattAktPosition() As Double

        If PositionenVorhanden() Then
            If objPositionen.PositionSelektiert() Then
                Return UtilDouble.NZ(objPositionen.SelektierteZeile.Rabatt, 0)
            End If
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Applies the current Nachlass percentage to one row. If the row belongs to a bundle, every
    ''' position with the same BundleArtikel is updated instead. Bundle rows multiply by Menge,
    ''' while single rows multiply by EingabeMenge.
    ''' </summary>
    Private Sub ProzenteInRowsSetzen(ByRef r As clsDaten_Vorgänge_Row)
        ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Position. Rabatt manuell geändert:" & r.KassenNr.ToString & "," & r.BelegNr.ToString & ";" & r.LfdNummer.ToString, ProgLog.Wichtigkeit.unkritisch)

        ' And does not short-circuit, so IstRabattierbar is called even for rows that are not
        ' sales. Rows failing either test are left untouched.
        If r.VorgangsArt = Daten.clsDaten_Vorgänge_Row.eVorgangsart.Verkauf And DiverseFunktionen.IstRabattierbar(r.ArtikelIdent) Then
            ' A discount of 0 restores the price: VK goes back to Vk2 (two decimals), Rabatt is
            ' cleared and Gesamt is recalculated.
            If UtilDouble.NZ(Nachlass, 0) = 0 Then


                If UtilString.IsStringLeer(r.BundleArtikel) Then
                    r.VK = UtilDouble.SetNachkomma(r.Vk2, 2)
                    r.Rabatt = 0
                    r.Gesamt = UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ(r.VK, 0) * UtilDouble.NZ(r.EingabeMenge, 0), 2)
                    r.Speichern()
                Else 'bundle kann wieder voll bepreist werden
                    For Each posBundle In objPositionen.Rows.Rows
                        If posBundle.BundleArtikel = r.BundleArtikel Then
                            posBundle.VK = UtilDouble.SetNachkomma(posBundle.Vk2, 2)
                            posBundle.Rabatt = 0
                            posBundle.Gesamt = UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ(posBundle.VK, 0) * UtilDouble.NZ(posBundle.Menge, 0), 2)
                            posBundle.Speichern()
                        End If
                    Next
                End If
            Else
                If UtilString.IsStringLeer(r.BundleArtikel) Then
                    r.VK = UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ((r.Vk2 * (1 - (Nachlass / 100))), 0), 2)
                    r.Rabatt = Nachlass
                    ' When the setting allows it and an original price exists, the display text
                    ' becomes the first 25 characters of MatchCode plus the original-price note,
                    ' which is also cut to 25 characters. The "#.00" format always shows two
                    ' decimals and drops a leading zero, so 0.5 appears as ".50".
                    If Not VorgabenVerwalten.globalVorgaben.NeuerPreisOhneOrgPreisAngabe Then
                        If r.Vk2 = 0 Then
                            'kein eztra text hinzufügen
                        Else
                            r.EingabeMatchCode = UtilString.Left(r.MatchCode, 25) & UtilString.Left(", org. Preis: " & Format(r.Vk2, "#.00") & " €", 25)
                        End If
                    End If
                    r.Gesamt = UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ(r.VK, 0) * UtilDouble.NZ(r.EingabeMenge, 0), 2)
                    r.Speichern()
                Else
                    ' Same calculation for every row of the bundle, using Menge for Gesamt.
                    For Each posBundle In objPositionen.Rows.Rows
                        If posBundle.BundleArtikel = r.BundleArtikel Then
                            posBundle.VK = UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ((posBundle.Vk2 * (1 - (Nachlass / 100))), 0), 2)
                            posBundle.Rabatt = Nachlass
                            If Not VorgabenVerwalten.globalVorgaben.NeuerPreisOhneOrgPreisAngabe Then
                                If posBundle.Vk2 = 0 Then
                                    'kein eztra text hinzufügen
                                Else
                                    posBundle.EingabeMatchCode = UtilString.Left(posBundle.MatchCode, 25) & UtilString.Left(", org. Preis: " & Format(posBundle.Vk2, "#.00") & " €", 25)
                                End If
                            End If
                            posBundle.Gesamt = UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ(posBundle.VK, 0) * UtilDouble.NZ(posBundle.Menge, 0), 2)
                            posBundle.Speichern()
                        End If
                    Next
                End If


            End If
        End If

    End Sub
    ''' <summary>
    ''' Only sale rows are changed. VK is divided by the VAT factor for the row's rate: with a
    ''' factor of 1.19, VK 11.90 becomes 10.00, and Gesamt becomes 10.00 × EingabeMenge. The row is
    ''' then marked as having no VAT, with rate 0.
    ''' </summary>
    Private Sub BertragOhneMwstInRowsSetzen(ByRef r As clsDaten_Vorgänge_Row)
        ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Position. Mwst aus Preis rechnen:" & r.KassenNr.ToString & "," & r.BelegNr.ToString & ";" & r.LfdNummer.ToString, ProgLog.Wichtigkeit.unkritisch)
        If r.VorgangsArt = Daten.clsDaten_Vorgänge_Row.eVorgangsart.Verkauf Then
            r.VK = UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ(r.VK / (VorgabenVerwalten.globalVorgaben.GetMwstFaktor(Quatero.Basis.Datentypen.UtilString.NZ(r.MWSt), True, False)), 0), 2)
            r.Gesamt = UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ(r.VK, 0) * UtilDouble.NZ(r.EingabeMenge, 0), 2)
            r.MWSt = eMwsSatz.ohnwemwst
            r.MwstSatz = 0
            r.Speichern()
        End If
    End Sub
    ''' <summary>
    ''' Conversion runs only when the dialog returns 6, the value of MsgBoxResult.Yes.
    ''' </summary>
    Private Sub MwstAusPositionenRechnen()

        If PositionenVorhanden() Then
            If EvrovanWpfMsgBox.Show("KAsse", "MwstRaus", "Artikel um MWST reduzieren", "Mwst wird aus Artikel gerechnet", "Mwst rausrechnen", "Abbrechen", EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit, EvrovanWpfMsgBox.FocusedButton.Button2) = 6 Then
                For Each r In objPositionen.Rows.Rows
                    ' Each row has its own Try, so a failing row is reported and logged as
                    ' critical while the loop goes on. Rows converted before the failure stay
                    ' converted.
                    Try

                        BertragOhneMwstInRowsSetzen(r)

                    Catch ex As Exception

                        MsgBox("Fehler beim rausrechnen der Mehrwertsteuer für Position " & r.LfdNummer.ToString & ". Bitte wiederholen Sie den Vorgang!")
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Position. Mwst aus Preis rechnen:" & r.KassenNr.ToString & "," & r.BelegNr.ToString & ";" & r.LfdNummer.ToString & " - FEHLER:" & ex.Message, ProgLog.Wichtigkeit.sehr_kritisch)
                    End Try
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Applies the value from the discount input, either as a percentage (one row or all rows) or
    ''' as a new price for the selected row. Afterwards it refreshes the receipt total and hides the
    ''' input.
    ''' </summary>
    Sub NachlassBerechnen(Optional WertIstProzent As Boolean = False)

        Try

            KassenTitelSetzen("ZeileSelektiert =" & objPositionen.PositionSelektiert().ToString, False)

            'auch geparkt wenn gleich nachlass für 2. pos gewährt wird
            If objPositionen.PositionSelektiert_MerkenGesetzt() Then
                ' If the selection was lost, for example by parking, the row remembered at index 1
                ' of m_SelectedItemList_Merken becomes the selected row again.
                If Not objPositionen.PositionSelektiert() Then
                    objPositionen.SelektierteZeile = TryCast(objPositionen.m_SelectedItemList_Merken(1), clsDaten_Vorgänge_Row)
                End If
            End If

            ' Nothing is applied unless positions exist and there is either a selected row or a
            ' pending whole-receipt discount.
            If PositionenVorhanden() AndAlso (objPositionen.SelektierteZeile IsNot Nothing Or IsGesamtRabatt) Then

                If NachlassIstProzent() OrElse WertIstProzent Then      '% =  erlassen
                    If IsGesamtRabatt Then
                        ' The whole-receipt flag is cleared before the loop, so the next percent
                        ' entry applies to one position unless the flag is set again.
                        IsGesamtRabatt = False
                        For Each r In objPositionen.Rows.Rows
                            ProzenteInRowsSetzen(r)
                        Next
                    Else
                        Dim zeile = objPositionen.SelektierteZeile
                        ProzenteInRowsSetzen(zeile)
                    End If
                Else


                    'preis setzen
                    If objPositionen.PositionSelektiert() AndAlso (DiverseFunktionen.IstRabattierbar(objPositionen.SelektierteZeile.ArtikelIdent) OrElse objPositionen.SelektierteZeile.Vk2 = 0) Then
                        ' The price path needs a selected row whose article is discountable or
                        ' whose Vk2 is 0. Any earlier Rabatt on that row is reset.
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Position. Preis manuell geändert:" & objPositionen.SelektierteZeile.KassenNr.ToString & "," & objPositionen.SelektierteZeile.BelegNr.ToString & ";" & objPositionen.SelektierteZeile.LfdNummer.ToString, ProgLog.Wichtigkeit.unkritisch)
                        objPositionen.SelektierteZeile.Rabatt = 0

                        'vk muß bei fremdgutschein irgenwie reduziert werden
                        If objGutscheinGefunden IsNot Nothing AndAlso objGutscheinGefunden.FremdGSWurdeVerrechnet Then
                            ' When a foreign voucher has been offset, the entered amount is made
                            ' negative (20 becomes -20), and the flag is cleared so this happens
                            ' only once.
                            If Nachlass > 0 Then Nachlass = Nachlass * -1
                            objGutscheinGefunden.FremdGSWurdeVerrechnet = False
                        End If

                        ' The original-price note is built here, before Vk2 is overwritten below,
                        ' so it shows the old price.
                        If Not VorgabenVerwalten.globalVorgaben.NeuerPreisOhneOrgPreisAngabe Then
                            If objPositionen.SelektierteZeile.Vk2 = 0 Then
                                'kein eztra text hinzufügen
                            Else
                                objPositionen.SelektierteZeile.EingabeMatchCode = UtilString.Left(objPositionen.SelektierteZeile.MatchCode, 25) & UtilString.Left(", org. Preis: " & Format(objPositionen.SelektierteZeile.Vk2, "#.00").ToString & " €", 25)
                            End If
                        End If

                        ' If the row already has a Vk2, the entered amount replaces it directly.
                        ' Otherwise Vk2 is derived by VK2FeldSetzen from the amount and the row's
                        ' VAT rate.
                        If objPositionen.SelektierteZeile.Vk2 <> 0 Then objPositionen.SelektierteZeile.Vk2 = Nachlass Else objPositionen.SelektierteZeile.Vk2 = Daten.Vorgabewerte.VK2FeldSetzen(Nachlass, CType(objPositionen.SelektierteZeile.MWSt, eMwsSatz))
                        ' A customer discount is applied on top of the new price: Vk2 25.00 with
                        ' KundenRabatt 10 gives 25.00 - 2.50 = 22.50. Math.Round uses banker's
                        ' rounding by default.
                        If KundenRabatt > 0 Then
                            objPositionen.SelektierteZeile.VK = Math.Round(objPositionen.SelektierteZeile.Vk2 - ((objPositionen.SelektierteZeile.Vk2 * (KundenRabatt / 100))), 2)
                        Else
                            objPositionen.SelektierteZeile.VK = objPositionen.SelektierteZeile.Vk2
                        End If


                        ' Gesamt is the plain product of VK and EingabeMenge, for example 22.50 ×
                        ' 2 = 45.00.
                        objPositionen.SelektierteZeile.Gesamt = UtilDouble.NZ(objPositionen.SelektierteZeile.VK, 0) * UtilDouble.NZ(objPositionen.SelektierteZeile.EingabeMenge, 0)
                        objPositionen.SelektierteZeile.Speichern()
                    End If
                End If
                objPositionen.AnzeigeBelegSummeAktualisieren()
            End If


            NachlassVisibility = AnzeigeAusblenden

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

#Region "Match-Code Änderung - Change"

    Public Sub doMatchCodeAendern(sender As Object, e As System.Windows.Input.KeyEventArgs)
        ' Handled stops Enter and Tab from doing their default work, such as moving focus, before
        ' the match-code change is committed.
        If e.Key = Key.Enter Or e.Key = Key.Tab Then
            e.Handled = True
            objF_Tasten_Verarbeiten.EXECMatchCodeÄndern(True)
        End If
    End Sub

#End Region


#Region "Rabatt - Change"


    ''' <summary>
    ''' Computes the discount, then returns focus to the search field.
    ''' </summary>
    Public Sub NachlassMitEnterBestätigt()
        NachlassBerechnen()
        DoSuchbegriffFocusSetzen(False)
        NachlassVisibility = AnzeigeAusblenden
    End Sub

    Public Sub doNachlass_Key(sender As Object, e As System.Windows.Input.KeyEventArgs)
        If e.Key = Key.Enter Or e.Key = Key.Tab Then
            e.Handled = True
            NachlassMitEnterBestätigt()
        ElseIf e.Key = Key.Add Or e.Key = Key.OemPlus Then
            e.Handled = True
            Nachlass = Nachlass + 5
            Exit Sub
        ElseIf e.Key = Key.Subtract Or e.Key = Key.OemMinus Then
            Exit Sub
        ElseIf e.Key = Key.Escape Then
            e.Handled = True
            Nachlass = 0
            NachlassVisibility = AnzeigeAusblenden
            DoSuchbegriffFocusSetzen(False)
        End If
    End Sub

#End Region

#Region "Match-Code Änderung - Change"

    Public Sub tbx_ManArtikel_VK_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)
        ' Keeps the first TextBox that raises this event. If the sender is not a TextBox, TryCast
        ' returns Nothing and the next event tries again.
        If ManArtikel_VKFeldInForm Is Nothing Then
            ManArtikel_VKFeldInForm = TryCast(sender, TextBox)
        End If
    End Sub

    Public Sub tbx_ManArtikel_MatchCode_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)

        ' Same capture-once rule as for the VK field.
        If ManArtikel_MatchCodeFeldInForm Is Nothing Then
            ManArtikel_MatchCodeFeldInForm = TryCast(sender, TextBox)
        End If


    End Sub

#End Region


#Region "Subs & Functions"

    Public Sub tbxMatchCodeAendernTextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)
        ' Same capture-once rule, for the match-code input.
        If MatchCodeFeldInForm Is Nothing Then
            MatchCodeFeldInForm = TryCast(sender, TextBox)
        End If

    End Sub

    Public Sub tbxNachlassTextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)

    End Sub

    ''' <summary>
    ''' A percentage discount needs existing positions and permission to grant discounts.
    ''' </summary>
    Private Function NachlassOK() As Boolean


        NachlassOK = PositionenVorhanden() AndAlso AktionZugelassen(AktionenBeimErfassen.RabattGewaehren)
    End Function
    Private Function Nachlass_NeuerBetragOK() As Boolean


        ' After a foreign voucher has been offset, a new price may be entered even without
        ' permission to change prices.
        If objGutscheinGefunden IsNot Nothing AndAlso objGutscheinGefunden.FremdGSWurdeVerrechnet = True Then
            Nachlass_NeuerBetragOK = PositionenVorhanden()
        Else
            Nachlass_NeuerBetragOK = PositionenVorhanden() AndAlso AktionZugelassen(AktionenBeimErfassen.PreisAendern)
        End If
    End Function

    Public Sub Nachlass_NeuerBetragAnzeigen()

        ' The input is prefilled with the selected row's VK. The "€" unit caption makes
        ' NachlassIstProzent return False, so Enter takes the price path.
        If Nachlass_NeuerBetragOK() Then
            NachlassVisibility = Visibility.Visible
            Nachlass = 1
            If objPositionen IsNot Nothing Then Nachlass = UtilDouble.NZ(objPositionen.SelektierteZeile.VK, 0)
            lblNachlass_Caption = "Neuer Preis"
            lblNachlassEinheit_Caption = "€"
            NachlassGrpText = "Betrag eingeben - ESC = Abbruch"
            DoTbxNachlassFocusSetzen()
        End If
    End Sub

    ''' <summary>
    ''' When True, the next percent commit applies to every row. NachlassBerechnen clears it after
    ''' use, and Nachlass_ProzentAnzeigen uses it to choose the prompt text.
    ''' </summary>
    Public Property IsGesamtRabatt As Boolean

    Private Sub Nachlass_ProzentAnzeigen()

        ' The percent input is prefilled with the selected row's current Rabatt, or 0 if there is
        ' none.
        If NachlassOK() Then
            lblNachlass_Caption = "Rabatt"
            lblNachlassEinheit_Caption = "%"

            NachlassVisibility = Visibility.Visible
            Nachlass = 1
            Nachlass = GetRabattAktPosition()

            If IsGesamtRabatt Then
                NachlassGrpText = "Prozente (für alle Pos) eingeben - ESC = Abbruch"
            Else
                NachlassGrpText = "Prozente (aktuelle Pos) eingeben - ESC = Abbruch"
            End If
            DoTbxNachlassFocusSetzen()
        End If
    End Sub


#End Region

    Public Sub doZahlungsvorgang()

        ' The receipt total is refreshed before payment starts. With no positions, only a message
        ' is shown.
        If PositionenVorhanden() Then
            objPositionen.AnzeigeBelegSummeAktualisieren()
            objKassieren.KassierenStarten()
        Else
            EvrovanWpfMsgBox.Show("Kasse", "Kassieren_Starten", "Keine Positionen vorhanden", "Keine Artikel im Beleg", "OK")
        End If
    End Sub

#Region "F-Tasten"
    Public Sub MauelleArtikelAnlageAbbrechen()
        objF_Tasten_Verarbeiten.MauelleArtikelAnlageAbbrechen()
    End Sub

    Public Sub doF_Tasten_Form(sender As Object, e As System.Windows.Input.KeyEventArgs)

        ' Function keys are mapped only in capture mode. In any other mode, a key press moves
        ' focus to the new-transaction button when that button is visible.
        If KassenModus = eModus.Erfassen Then


            If e.Key = Key.F1 Then
                e.Handled = True
                ExecRückgabeBuchen()
                e.Handled = True
            ElseIf e.Key = Key.F4 Then
                objF_Tasten_Verarbeiten.EXECMatchCodeÄndern_Anzeigen()
                e.Handled = True
            ElseIf e.Key = Key.F5 Then
                objF_Tasten_Verarbeiten.EXECManuellerArtikel_Anzeigen()
                e.Handled = True
            ElseIf e.Key = Key.F7 Then
                objF_Tasten_Verarbeiten.EXECEinparken()
                e.Handled = True
            ElseIf e.Key = Key.F8 Then
                DoSuchbegriffFocusSetzen(True)
                ' Focus moves to the search field before payment starts.
                objF_Tasten_Verarbeiten.EXECKassieren()
                e.Handled = True
            ElseIf e.Key = Key.Delete Then
                objF_Tasten_Verarbeiten.EXECAktPositionLoeschen()
                e.Handled = True
            ElseIf e.Key = Key.F10 Or e.SystemKey = Key.F10 Then
                e.Handled = True
                Nachlass_ProzentAnzeigen()
            ElseIf e.Key = Key.F9 Then
                e.Handled = True
                Nachlass_NeuerBetragAnzeigen()
            ElseIf e.Key = Key.F12 Then
                Dim F12 = True
                e.Handled = True
                ' Net calculation runs only when it is enabled in the settings; otherwise a notice
                ' is shown.
                If VorgabenVerwalten.globalVorgaben.F12_NettoBerechnungAktiviert Then
                    MwstAusPositionenRechnen()
                Else
                    EvrovanWpfMsgBox.Show("Kasse", "Netto_Meldung", "Die Nettoberechnung wurde in den Einstellungen (Weitere Einstellungen) der Kasse deaktiviert", "Funktion deaktiv", "OK", Nothing, EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AlleArbeitsplätze, EvrovanWpfMsgBox.FocusedButton.Button1)
                End If
            End If

        Else
            If btnNeuerVorgangVisibility = Visibility.Visible Then
                DobtnNeuerVorgangFocusSetzen()
                Debug.Print("Button Neuervorgang focus über form gesetzt")
            End If
        End If

    End Sub
#End Region


    ''' <summary>
    ''' Set to True when a transaction is started with an employee key, and reset on every key press
    ''' on the new-transaction button.
    ''' </summary>
    Private Property VorgangePerKurzTasteGestartet As Boolean

    ''' <summary>
    ''' Looks up the initials for the key. If initials are found, the cashier number is taken from
    ''' daki.AdrNummer (only when objBelegeDaten has rows) and a new transaction starts.
    ''' </summary>
    Private Sub LoginTaste_Verarbeiten(Taste As String)
        Dim daki = New Daten.cls_Daten_Kasse_StartTasten
        Initialien = daki.GetInitialien(Taste)

        If Not InitialenSindLeer Then
            If objBelegeDaten IsNot Nothing AndAlso objBelegeDaten.Rows.Count > 0 Then
                KassiererNr = UtilInt.NZ(daki.AdrNummer, 0)
            End If
            VorgangePerKurzTasteGestartet = True
            ExecNeuerVorgang()

        End If
    End Sub

    Sub NeuenVorgang_ÜberMitarbeitertasten(Taste As String)
        LoginTaste_Verarbeiten(Taste)
    End Sub
    Public Sub btnNeuerVorgang_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        ' The key name's last character is used as the shortcut: Key.D3 gives "3", Key.NumPad5
        ' gives "5", and Key.A gives "A".
        Debug.Print(Quatero.Basis.Datentypen.UtilString.Right(e.Key.ToString, 1))
        VorgangePerKurzTasteGestartet = False
        ' Only with initials enabled and instant new receipts disabled. Otherwise the key is left
        ' unhandled for the button's default behaviour.
        If VorgabenVerwalten.globalVorgaben.MitInitialien AndAlso Not VorgabenVerwalten.globalVorgaben.SofortNeuerBeleg Then
            LoginTaste_Verarbeiten(Quatero.Basis.Datentypen.UtilString.Right(e.Key.ToString, 1))
            e.Handled = True
        End If
    End Sub

End Class
