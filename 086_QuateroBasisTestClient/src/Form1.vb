' A test form that runs library helpers from button and event handlers: date and holiday helpers,
' placeholder replacement over query results, parameterised and short SQL updates, defaults
' dialogs, document numbering, loading a form from a DLL by name, workbook export and a set of
' IBAN check-digit functions. The constructor assigns a settings sub form to SubFormHolder1, and
' the three defaults handlers cast it back to that type before opening their dialog. The IBAN code
' is a chain: create_Country_Code uppercases the country and turns it into digits plus "00", and
' calculate_IBAN expects those digits as strLand_Kennziffer, with convert_Banknumber_to_Number
' doing the letter-to-digit step for the bank code and account number.
Option Strict Off

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports Quatero.Test.TestClient

Public Class Form1
  ''' <summary>
  ''' One tooltip instance is kept for the whole form, so repeated hovers over TextBox3 reuse it
  ''' rather than creating a new one each time.
  ''' </summary>
  Private ctlTool As New ctlToolTip

#Region "Form"
  Public Sub New()
    ' This call is required by the (Windows Form Designer).
    InitializeComponent()
    Me.Debug_PrintControls = True

    Me.Name = "DasUltimativeTextForm"
    ' Routes mouse-down events to Control_MouseDown, which only reacts to the right button.
    Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Me.Control_MouseDown
    ' The three defaults handlers cast SubForm back to frmEinstellungen, so assigning a different
    ' type here makes those casts throw InvalidCastException.
    Me.SubFormHolder1.SubForm = New frmEinstellungen
    Dim s As String = UtilString.IncStringAlleZeichen("BBBB!")
  End Sub
#End Region

  Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Debug.Print(UtilSystem.GetBetriebsSystem.ToString)
    ' The three calls differ only in the start day of the range, so the debug output shows how the
    ' count changes as the start moves.
    Debug.Print(UtilDate.GetDaysInMonthOfRange(5, #06/05/2010#, #06/10/2010#, 5))
    Debug.Print(UtilDate.GetDaysInMonthOfRange(5, #06/07/2010#, #06/10/2010#, 5))
    Debug.Print(UtilDate.GetDaysInMonthOfRange(5, #06/08/2010#, #06/10/2010#, 5))

    Dim f As Feiertag = Feiertag.GetFeiertag(New DateRange(#9/19/2010#, #11/30/2010#))
    lblLokalerPfad.Text = App.ProgPfad.LokalerPfad
    lblDatenPfad.Text = App.ProgPfad.DatenPfad

  End Sub

  Private Sub MonthCalendar1_DateChanged(sender As Object, e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
    ' Holidays are computed for the year of the selection start only and rebuilt on every
    ' selection change.
    Dim dates As Date() = Feiertag.GetFeiertagListe(e.Start.Year)
    MonthCalendar1.BoldedDates = dates
  End Sub
  Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
    Dim def1 As String = "Rech. [RechNr] vom [RechDatum]"
    Dim def2 As String = "Lieferant [LiefNr]"

    ' The join matches invoices to bookings on both supplier number and invoice number, and the
    ' bracketed names in def1 and def2 are columns of this result that the Platzhalter built on it
    ' is asked to fill in.
    Dim dt As DataTable = _
    SqlConnect.GetData("SELECT * " & _
                       "FROM KrediVerw_Rechnungen " & _
                       "INNER JOIN KrediVerw_Buchungen " & _
                       " ON KrediVerw_Rechnungen.LiefNr=KrediVerw_Buchungen.LiefNr" & _
                       " AND " & _
                       " KrediVerw_Rechnungen.RechNr=KrediVerw_Buchungen.RechNr " & _
                       " WHERE KrediVerw_Rechnungen.LiefNr=" & 2 & _
                       " AND KrediVerw_Rechnungen.RechNr='R00'" & _
                       " AND (KontoEvrovan='Eingangsrechnung' OR KontoEvrovan='Gutschrift')")
    Dim replaceCl As New Platzhalter(dt)

    Dim r1 As String = replaceCl.PlatzhalterErsetzen(def1)
    Dim r2 As String = replaceCl.PlatzhalterErsetzen(def2)
  End Sub

  Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    ' The typed text is reformatted as a date with today as the reference, and the result replaces
    ' the box content.
    TextBox7.Text = UtilString.FormatAsDate(TextBox7.Text, Date.Today, True, True)

  End Sub


  Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
  End Sub

  Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
  End Sub

  Private Sub btnVorgabewerte_Click(sender As Object, e As EventArgs) Handles btnVorgabewerte.Click
    ' SetInit runs on the sub form before each defaults dialog opens; the three handlers differ
    ' only in the parent node and section name they pass.
    CType(Me.SubFormHolder1.SubForm, frmEinstellungen).SetInit()
    VorgabeApp.OpenVorgabewerte(VorgabeParentNode.None, False, False, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
  End Sub

  Private Sub btnVorgabwerteWordvorlagen_Click(sender As Object, e As EventArgs) Handles btnVorgabwerteWordvorlagen.Click
    CType(Me.SubFormHolder1.SubForm, frmEinstellungen).SetInit()
    VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Allgemein, "Serienbriefe", False, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
  End Sub

  Private Sub btnVorgabwerteVorgaben_Click(sender As Object, e As EventArgs) Handles btnVorgabwerteVorgaben.Click
    CType(Me.SubFormHolder1.SubForm, frmEinstellungen).SetInit()
    VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Allgemein, "Vorgaben", False, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
  End Sub

  Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
    Try
      Dim cmd As New SqlCommand
      cmd.Connection = SqlConnect.GetSqlCon()
      ' The value reaches the query through the @Feldname parameter instead of being pasted into
      ' the SQL text.
      cmd.CommandText = "SELECT Feldname, Wertttt FROM Vorgaben WHERE Feldname=@Feldname"
      cmd.Parameters.AddWithValue("@Feldname", "haahhdf")
      cmd.Parameters.AddWithValue("@Name", "lol")
      Dim dt As DataTable = SqlConnect.GetData(cmd)

      If dt.Rows.Count > 0 Then
      Else
      End If

    Catch ex As Exception
      ' Any failure, including connection errors from GetSqlCon, ends here and is shown with the
      ' exception text.
      MsgBox("Fehler" & ex.Message)
    End Try

  End Sub

  Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    MsgBox(e.KeyCode)

  End Sub

  Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs)
    MyBase.Close()
  End Sub

  Private Sub TextBox3_MouseHover(sender As Object, e As EventArgs) Handles TextBox3.MouseHover
    Debug.Print("TextBox3_MouseHover")

    ' Shows the cursor's screen coordinates, not coordinates relative to the text box.
    ctlTool.Show("X  " & Cursor.Position.X & vbCrLf & "Y  " & Cursor.Position.Y, Me, 1)

  End Sub

  Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
  End Sub

  Private Sub btnSqlShortUpdate_Click(sender As Object, e As EventArgs) Handles btnSqlShortUpdate.Click

    ' The row is chosen by the condition string "ID=3"; the fields added below are collected first
    ' and only written when Execute runs.
    Dim shortUpdate As New SqlShortUpdate("KassenbuchProfile", "ID=3")
    shortUpdate.AddFeldWithValue("Trennzeichen", "|")
    shortUpdate.AddFeldWithValue("Umschlusszeichen", "'")
    shortUpdate.Execute()

  End Sub

  Private Sub btnForm2_Click(sender As Object, e As EventArgs) Handles btnForm2.Click
    Dim f As New Form2
    f.Visible = True
  End Sub

  Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
    ' The loader is given an assembly name, a DLL path and a full type name, and GetInctance
    ' returns an instance of that type used here as a Form.
    Dim cl As New ClassLoader("Quatero.Adressen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=e56e5e938370b636", _
                            "C:\quatero.net\DLLs\Quatero.Adressen.dll", _
                            "Quatero.Adressen.frmAdressenMain")
    Dim f As Form = cl.GetInctance()
    f.Show()

  End Sub

  Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
    EvrovanMsgBox.Show("lsdfjsdlfjsdklfjsdlfjslfsdlfj", CType(30004, EvrovanMsgBoxStyle), "sdfsdf")
  End Sub


  Private Sub Control_MouseDown(sender As Object, e As MouseEventArgs)
    ' A new popup with three items sharing one click handler is built on every right click.
    If e.Button = System.Windows.Forms.MouseButtons.Right Then

      Dim p As New PopUp(Me)
      p.AddItem("Item 1", New EventHandler(AddressOf popUpItem_Click))
      p.AddItem("Item 2", New EventHandler(AddressOf popUpItem_Click))
      p.AddItem("Item 3", New EventHandler(AddressOf popUpItem_Click))
      p.Show()

    End If
  End Sub

  Protected Sub popClosedClick(ByVal sender As Object, ByVal e As EventArgs)
    Debug.Print("popClosedClick")
  End Sub
  Protected Sub popUpItem_Click(ByVal sender As Object, ByVal e As EventArgs)
  End Sub

  Private Sub Vondatum_DoubleClick(sender As Object, e As EventArgs) Handles Vondatum.DoubleClick
    Dim d As Date
    ' StringToDate reports success through its return value and puts the parsed date in d; with
    ' Option Strict Off the Date is turned into text for AufDatum in the current culture format.
    If UtilDate.StringToDate(Vondatum.Text, d) Then
      AufDatum.Text = d
    Else
      MsgBox("Fehler beim Konvertieren")
    End If
  End Sub

  Private Sub btnDatumAuswahl_Click(sender As Object, e As EventArgs) Handles btnDatumAuswahl.Click
    Dim form As New Basis.Forms.FormDatumAuswahl(Date.Today.AddDays(1))
    ' The chosen date is read only when the dialog closes with OK.
    If form.ShowDialog = Windows.Forms.DialogResult.OK Then
      MsgBox(form.EvrovanAuswahlDatum)
    End If
  End Sub

  Private Sub btnForm3_Click(sender As Object, e As EventArgs) Handles btnForm3.Click

  End Sub

  Private Sub btnNeueNummer_Click(sender As Object, e As EventArgs) Handles btnNeueNummer.Click

    ' One Nummernkreise object is reused for every document type, so Mandant, KassenNummer and the
    ' other flags set here stay in force for all NeueNummer calls below.
    Dim numm As New Nummernkreise
    numm.BelegArt = Nummernkreise.Beleg.Table_KassenVerw_Kassenbuch_Splits
    numm.MeldungAusgeben = False
    numm.NurVorschlag = False
    numm.Mandant = 1
    numm.KassenNummer = 1
    numm.NeueBelegNummer = ""
    numm.ManuelleNummer = False

    numm.BelegArt = Nummernkreise.Beleg.Table_DebiVerw_Mahnlauf
    numm.NeueNummer()
    ' Enum.GetName gives the document type's name for the message, and NZ covers the case where no
    ' number was produced.
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    ' Clearing NeueBelegNummer after each message keeps the next call from starting with the
    ' previous number; the same step follows every request.
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_DebiVerw_Rechnungen
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_KrediVerw_Buchungen
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_KrediVerw_Rechnungen
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_KrediVerw_Mahnlauf
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_KassenVerw_Kassenbuch
    ' KassenNummer is set again for the cash book, although it still holds 1 from the initial
    ' setup.
    numm.KassenNummer = 1
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_BankVerw_Buchungen
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_BankVerw_Abbuchungen
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_BankVerw_Buchungen_Splits
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_KassenVerw_Kassenschnitt
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_DebiVerw_Abbuchung
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_KrediVerw_Abbuchung
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_KassenVerw_Kassenbuch_Splits
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_base_Massnahmen
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))
    numm.NeueBelegNummer = ""

    numm.BelegArt = Nummernkreise.Beleg.Table_base_MassnahmenVorlagen
    numm.NeueNummer()
    MsgBox("Beleg " & System.Enum.GetName(GetType(Nummernkreise.Beleg), numm.BelegArt) & ":" & UtilString.NZ(numm.NeueBelegNummer))

  End Sub
  ''' <summary>
  ''' Reads only the first and last character, so a two-letter code such as "DE" is expected; for
  ''' "DE" the loop finds D at index 3 and E at index 4 and returns "131400".
  ''' </summary>
  Private Function convert_CountryCode_to_Number(strCountryCode As String) As String
    Dim strCharacter1, strCharacter2 As String
    strCharacter1 = UtilString.Left(strCountryCode, 1)
    strCharacter2 = UtilString.Right(strCountryCode, 1)

    Dim strZeichensatz As String()
    strZeichensatz = {"A-10", "B-11", "C-12", "D-13", "E-14", "F-15", "G-16", "H-17", "I-18", "J-19", "K-20", "L-21", _
                      "M-22", "N-23", "O-24", "P-25", "Q-26", "R-27", "S-28", "T-29", "U-30", "V-31", "W-32", "X-33", _
                      "Y-34", "Z-35"}
    Dim i As Integer
    ' Once strCharacter1 has become two digits it can no longer match a letter, so later passes
    ' compare only strCharacter2.
    For i = 0 To 25
      If strCharacter1 = UtilString.Left(strZeichensatz(i), 1) Then
        strCharacter1 = UtilString.Right(strZeichensatz(i), 2)
      ElseIf strCharacter2 = UtilString.Left(strZeichensatz(i), 1) Then
        strCharacter2 = UtilString.Right(strZeichensatz(i), 2)
      End If
    Next
    ' The two "00" digits stand in for the check digits while the remainder is computed.
    convert_CountryCode_to_Number = strCharacter1 & strCharacter2 & "00"
  End Function
  Private Function create_Country_Code(strLand As String) As String
    Dim strLandZ As String
    strLandZ = UCase(strLand)
    create_Country_Code = convert_CountryCode_to_Number(strLandZ)
  End Function

  ''' <summary>
  ''' Returns "noResult" when the bank code is not exactly 8 characters, when the account number is
  ''' longer than 10, or when either one cannot be turned into digits; otherwise it returns strLand,
  ''' two check digits, the bank code and the padded account number.
  ''' </summary>
  Private Function calculate_IBAN(strKontonummer As String, strBLZ As String, strLand As String, strLand_Kennziffer As String) As String
    Dim strPruefziffer, strSumTemp, strSumGes, _
        strCountry_Code As String
    Dim intCount As Integer
    Dim strHelp = ""
    strSumTemp = ""
    If Len(strBLZ) <> 8 Then Return "noResult"
    If Len(strKontonummer) <= 10 Then
      ' Left-pads the account number to 10 characters, for example "12345" gets five zeros and
      ' becomes "0000012345".
      For intCount = Len(strKontonummer) To 9
        strHelp = strHelp & "0"
      Next
      strKontonummer = strHelp & strKontonummer
      Dim lngKontoNumber, lngBLZNumber As String
      lngKontoNumber = convert_Banknumber_to_Number(strKontonummer)
      lngBLZNumber = convert_Banknumber_to_Number(strBLZ)
      If lngKontoNumber = "noResult" Or lngBLZNumber = "noResult" Then Return "noResult"
      ' Bank code, account number and then the numeric country part with "00" form the number
      ' whose remainder mod 97 is computed.
      strSumGes = lngBLZNumber & lngKontoNumber & strLand_Kennziffer
      ' Digits are added one at a time, and when 9 digits have built up they are replaced by their
      ' remainder mod 97, so the number never gets too long to convert; for example "123456789"
      ' becomes "39" and the following digits are appended to it.
      For intCount = 1 To Len(strSumGes)
        strSumTemp = strSumTemp & Mid(strSumGes, intCount, 1)
        If Len(strSumTemp) = 9 Then
          strPruefziffer = strSumTemp Mod 97
          strSumTemp = strPruefziffer
        End If
      Next 'arithmetic with shortend number
      strPruefziffer = strSumTemp Mod 97
      ' Mod binds tighter than subtraction, so this is 98 minus the remainder; a remainder of 96
      ' gives 2.
      strPruefziffer = 98 - strPruefziffer Mod 97
      ' Pads the check digits to two places, so 2 becomes "02".
      strPruefziffer = Format(CInt(strPruefziffer), "00")

      calculate_IBAN = strLand & strPruefziffer & strBLZ & strKontonummer

    Else
      Return "noResult"
    End If
  End Function


  ''' <summary>
  ''' Each letter is replaced by its two-digit value from the table (A is 10, Z is 35); for example
  ''' "AB1" becomes "10B1" and then "10111".
  ''' </summary>
  Private Function convert_Banknumber_to_Number(strZeichensatz As String) As String
    Dim strZeichen As String()
    ' conversion table
    strZeichen = {"A-10", "B-11", "C-12", "D-13", "E-14", "F-15", "G-16", "H-17", "I-18", "J-19", "K-20", "L-21", _
                  "M-22", "N-23", "O-24", "P-25", "Q-26", "R-27", "S-28", "T-29", "U-30", "V-31", "W-32", "X-33", _
                  "Y-34", "Z-35"}
    'variables
    Dim strZeichensatz_Help(strZeichensatz.Length) As String
    Dim intCount As Integer
    intCount = 1
    Do Until intCount > Len(strZeichensatz)
      ' Only uppercase letters appear in the table, so any other non-digit character stays in the
      ' string and the IsNumeric test after the loop returns "noResult".
      If Not IsNumeric(Mid(strZeichensatz, intCount, 1)) Then
        For intCount2 = 0 To 25
          If Mid(strZeichensatz, intCount, 1) = UtilString.Left(strZeichen(intCount2), 1) Then
            ' Replace changes every occurrence of that letter at once, so the string gets longer
            ' while the loop runs; the loop bound is read from Len again on each pass, and the
            ' counter then moves on into the inserted digits, which are already numeric.
            strZeichensatz = strZeichensatz.Replace(Mid(strZeichensatz, intCount, 1), UtilString.Right(strZeichen(intCount2), 2))
            Exit For
          End If
        Next
      End If
      intCount += 1
    Loop
    If Not IsNumeric(strZeichensatz) Then Return "noResult"
    Return strZeichensatz
  End Function

  Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
    ' The key is made from this form and passed to all four boxes, so they are grouped under the
    ' same form.
    Dim formKey As String = Quatero.Basis.Forms.EvrovanEingabeBoxStapel.CreateFormKey(Me)

    ' Opens four input boxes one after another with default texts ending in 0 to 3, and prints
    ' each result text.
    For i As Integer = 0 To 3
      Dim box As EvrovanEingabeBoxStapel.EvrovanEingabeBoxResult = _
        EvrovanEingabeBoxStapel.Show_ResultDetailed(formKey, _
                               "Eingabe", _
                               "Testtitel", "VorgabeText" & i)
      Debug.Print(box.ResultText)
    Next


  End Sub


  Private Sub btnProgLog_Click(sender As Object, e As EventArgs) Handles btnProgLog.Click
    Dim progLogViewer As New frmProgLogVorschau
    progLogViewer.Show()
  End Sub

  Private Sub btnTestLocks_Click(sender As Object, e As EventArgs) Handles btnTestLocks.Click
    ' Passes a list with one table name and the value 2000 to the lock check.
    SqlLocksProvider.CheckLocks(New String() {"pm_TeilaufgabenKundenVerknüpfung"}, 2000)
  End Sub

  Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
    MsgBox(UtilString.FlattenString("Monteurstunde Mustermann Name1 14.05.2014 08:00:00-14.05.2014 09:30:00", 40, vbCrLf, " "))
  End Sub

  Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
    Dim frm As New Kasse_Einstellungen
    frm.Show()
  End Sub

  Private Sub btnExcelTest_Click(sender As Object, e As EventArgs) Handles btnExcelTest.Click

    ' The column aliases match the names of the field formats registered below, so each exported
    ' column gets its format.
    Dim sql As String = "SELECT KdNr AS Nummer, '' AS SuchName, " & _
      "Datum AS AnlageDatum, Betrag" & _
      " FROM DebiVerw_Buchungen "
    Dim dt As DataTable = SqlConnect.GetData(sql)
    Dim FeldFormatColl = New ExcelConFeldFormatCollection
    Dim f As ExcelConFeldFormat
    Dim exelCon As New ExcelCon
    ' When CheckExcel fails, nothing is exported and no message is shown.
    If exelCon.CheckExcel Then
      f = New ExcelConFeldFormat("Nummer", "#0", UtilDatentyp.TypInteger)
      FeldFormatColl.Add(f)
      f = New ExcelConFeldFormat("SuchName", "", UtilDatentyp.TypString)
      FeldFormatColl.Add(f)
      f = New ExcelConFeldFormat("AnlageDatum", "dd.MM.yyyy", UtilDatentyp.TypDate)
      FeldFormatColl.Add(f)
      f = New ExcelConFeldFormat("Betrag", "#,##0.00", UtilDatentyp.TypDecimal)
      FeldFormatColl.Add(f)

      ' The formats must be assigned before Export, and NewWorkbook must be called before Export
      ' writes the table with its header row; Show comes last.
      exelCon.FeldFormatColl = FeldFormatColl
      exelCon.NewWorkbook(Nothing)
      exelCon.Export(dt, True)
      exelCon.Show()
    End If
  End Sub
End Class
