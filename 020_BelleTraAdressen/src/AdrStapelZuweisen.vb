' Assigns one value to a chosen field for a batch of addresses, and also offers two batch
' operations that renumber customer addresses. SetAnsicht stores the batch option and fills the
' field combobox. Choosing a field shows the text box, checkbox or date picker that fits its SQL
' data type. On assignment, GetWert reads the visible control and GetWertSQLConform turns it into
' an SQL literal, and CheckFeldName maps the shown name to a column name before
' AdrConnect.FelderStapelZuweisen does the update. Several methods look up the combobox's
' DataTable row by SelectedIndex, so the row order of that table is shared state.
Imports System.Windows.Forms
Imports System.Text.RegularExpressions
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports BelleTra.Adressen.Allgemein.AdrConnect
Imports Quatero.Controls
Imports BelleTra.Adressen.Allgemein.Adresse

Public Class AdrStapelZuweisen
    Inherits Forms.EvrovanForm
    Implements IAdrStapelForm

    ''' <summary>
    ''' Member names equal the DATA_TYPE strings from INFORMATION_SCHEMA, so ToString of a member,
    ''' e.g. "smallint", can be compared directly with the DataType column in GetWertSQLConform.
    ''' </summary>
    Private Enum SQLDataType
        tinyint
        int
        varchar
        bit
        smallint
        float
        datetime
        text
    End Enum

    ''' <summary>
    ''' Selects which one of the three input controls SetZuweisFeldAnsicht makes visible.
    ''' </summary>
    Private Enum ZuweisFeldAnsichtOption
        TextFeld
        BooleanFeld
        DatumFeld
    End Enum

    ''' <summary>
    ''' Set by SetAnsicht or the AdrStapelOption property; btnZuweisen_Click reads its
    ''' FormStapelParent and Gruppe, so it must be set before that button is used.
    ''' </summary>
    Private m_AdrStapelOption As AdrStapelOption

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' The date picker starts on today, so a date field offers today's date unless the user
        ' changes it.
        dtpZuweisen.Value = Date.Today
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Entry point from the caller: stores the option and then builds the field list, so the form
    ''' has no fields to pick until this has run.
    ''' </summary>
    Public Sub SetAnsicht(nAdrStapelOption As AdrStapelOption) Implements IAdrStapelForm.SetAnsicht
        m_AdrStapelOption = nAdrStapelOption
        LoadFormular()
    End Sub

    Private Sub LoadFormular()
        ' Row 0 is a blank entry with empty DataType, followed by every view column except
        ' UnterGruppe (UserDefNummer -1), then UserDef 1 to 10 as varchar and UserDef 11 and 12 as
        ' datetime. Row positions match combobox indices, which GetUserDefNummer and
        ' GetWertSQLConform rely on.
        cmbFeld.DataSource = AdrConnect.SqlConnector.GetData("SELECT '' As Feldname, -1 As UserDefNummer, '' As DataType" & _
            " UNION ALL " & _
            " SELECT COLUMN_NAME As Feldname, -1 As UserDefNummer, DATA_TYPE As DataType FROM INFORMATION_SCHEMA.COLUMNS " & _
            " WHERE TABLE_NAME='AdrAuswahlView' AND COLUMN_NAME<>'UnterGruppe'" & _
            " UNION ALL " & _
            " SELECT 'UserDef 1' As Feldname, 1 As UserDefNummer, 'varchar' As DataType" & _
            " UNION ALL " & _
            " SELECT 'UserDef 2' As Feldname, 2 As UserDefNummer, 'varchar' As DataType" & _
            " UNION ALL " & _
            " SELECT 'UserDef 3' As Feldname, 3 As UserDefNummer, 'varchar' As DataType" & _
            " UNION ALL " & _
            " SELECT 'UserDef 4' As Feldname, 4 As UserDefNummer, 'varchar' As DataType" & _
            " UNION ALL " & _
            " SELECT 'UserDef 5' As Feldname, 5 As UserDefNummer, 'varchar' As DataType" & _
            " UNION ALL " & _
            " SELECT 'UserDef 6' As Feldname, 6 As UserDefNummer, 'varchar' As DataType" & _
            " UNION ALL " & _
            " SELECT 'UserDef 7' As Feldname, 7 As UserDefNummer, 'varchar' As DataType" & _
            " UNION ALL " & _
            " SELECT 'UserDef 8' As Feldname, 8 As UserDefNummer, 'varchar' As DataType" & _
            " UNION ALL " & _
            " SELECT 'UserDef 9' As Feldname, 9 As UserDefNummer, 'varchar' As DataType" & _
            " UNION ALL " & _
            " SELECT 'UserDef 10' As Feldname, 10 As UserDefNummer, 'varchar' As DataType" & _
            " UNION ALL " & _
            " SELECT 'UserDef 11' As Feldname, 11 As UserDefNummer, 'datetime' As DataType" & _
            " UNION ALL " & _
            " SELECT 'UserDef 12' As Feldname, 12 As UserDefNummer, 'datetime' As DataType " _
            , False)
        cmbFeld.DisplayMember = "Feldname"
        ' ValueMember and DisplayMember are both Feldname, so cmbFeld.Text is the shown name,
        ' which CheckFeldName later maps to the real column.
        cmbFeld.ValueMember = "Feldname"
        cmbFeld.DropDownHeight = 250
    End Sub

    Private Sub cmbFeld_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFeld.SelectionChangeCommitted
        ' Uses the selected index to read DataType from the same row of the bound table; for
        ' example a bit column shows the checkbox, while the blank first row with DataType ''
        ' falls to Case Else and shows the text box.
        Dim m_Table As DataTable = TryCast(cmbFeld.DataSource, DataTable)

        If m_Table IsNot Nothing AndAlso m_Table.Rows.Count > cmbFeld.SelectedIndex Then
            Dim nDataType As String = UtilString.NZ(m_Table.Rows(cmbFeld.SelectedIndex).Item("DataType"))

            Select Case nDataType
                Case "bit"
                    SetZuweisFeldAnsicht(ZuweisFeldAnsichtOption.BooleanFeld)
                Case "datetime"
                    SetZuweisFeldAnsicht(ZuweisFeldAnsichtOption.DatumFeld)
                Case Else
                    SetZuweisFeldAnsicht(ZuweisFeldAnsichtOption.TextFeld)
            End Select
        End If

    End Sub

    Private Sub btnZuweisen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZuweisen.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Runs before the field check and before the confirmation, so it happens even when the
            ' user is stopped or cancels.
            m_AdrStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()
            ' A blank field selection ends here; the Finally block still restores the cursor.
            If UtilString.IsStringLeer(cmbFeld.Text) Then
                MsgBox("Sie müssen ein Feld auswählen.", MsgBoxStyle.Exclamation, "Hinweis")
                Return
            End If

            ' The confirmation shows GetWert's raw value with apostrophes already doubled, not the
            ' quoted SQL literal used later.
            If EvrovanMsgBox.Show("Bei allen ausgewählten Adressen dem Feld '" & cmbFeld.Text & "' den Wert '" & GetWert() & "' zuweisen?" _
                , Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Zuweisen", "Nicht zuweisen") <> Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                Return
            End If

            Dim nFeldName As String = UtilString.NZ(cmbFeld.Text)

            ' The number field is refused by its shown name, checked before CheckFeldName maps
            ' names.
            If nFeldName = "Nummer" Then
                EvrovanMsgBox.Show("Sie können das Nummernfeld nicht ändern", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)
                Return
            End If

            nFeldName = CheckFeldName(nFeldName)
            
            ' Both the literal and the UserDef number are read from the row at the current
            ' SelectedIndex, so they match the field named in the confirmation.
            Dim nWert As String = GetWertSQLConform()
            Dim nUserDefNummer As Integer = GetUserDefNummer()

            ' The returned count is only used in the message below.
            Dim nCount As Integer = AdrConnect.FelderStapelZuweisen(nFeldName, nWert, nUserDefNummer)

            ' The message says Personal or Adresse(n) depending on the group, and shows nWert as
            ' built for SQL, quotes included.
            EvrovanMsgBox.Show("Bei " & nCount & " " & IIf(m_AdrStapelOption.Gruppe = AdrGruppe.Personal, "Personal", "Adresse(n)") & _
                " wurde dem Feld '" & cmbFeld.Text & "' " & _
                "der Wert " & nWert & " zugewiesen.", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "Benachrichtigung")
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Turns a name shown in the combobox into the column name; any name not listed comes back
    ''' unchanged, e.g. "mobil" gives "Handy" while "Ort" stays "Ort".
    ''' </summary>
    Private Function CheckFeldName(ByVal nFeldName As String) As String
        If nFeldName = "Gruppe" Then
            Return "UnterGruppe"
        ElseIf nFeldName = "Bankeinzug" Then
            Return "Bankeinzung"
        ElseIf nFeldName = "interne Bemerkung" Then
            Return "Bemerkung"
        ElseIf nFeldName = "externe Bemerkung" Then
            Return "SonderBemerkung"
        ElseIf nFeldName = "Projekt Skontosatz" Then
            Return "Skonto"
        ElseIf nFeldName = "Projekt Skontoziel" Then
            Return "Skontofrist"
        ElseIf nFeldName = "Projekt Zahlungsziel" Then
            Return "ZahlungsFrist"
        ElseIf nFeldName = "Regie Skontosatz" Then
            Return "Regie_Skonto"
        ElseIf nFeldName = "Regie Skontoziel" Then
            Return "Regie_Skontofrist"
        ElseIf nFeldName = "Regie Zahlungsziel" Then
            Return "Regie_Zahlungsfrist"
        ElseIf nFeldName = "mobil" Then
            Return "Handy"
        End If

        Return nFeldName
    End Function

    ''' <summary>
    ''' Gives 1 to 12 for the UserDef entries and -1 for view columns, the blank row, or when no
    ''' table is bound.
    ''' </summary>
    Private Function GetUserDefNummer() As Integer
        Dim nDataTable As DataTable = TryCast(cmbFeld.DataSource, DataTable)
        If nDataTable IsNot Nothing AndAlso nDataTable.Rows.Count > cmbFeld.SelectedIndex Then
            Return UtilInt.NZ(nDataTable.Rows(cmbFeld.SelectedIndex).Item("UserDefNummer"))
        End If

        Return -1
    End Function

    ''' <summary>
    ''' Reads the visible control, with a later check overriding an earlier one if more than one
    ''' were visible; a checkbox gives "1" or "0" and a date goes through UtilDate.DateToSQLFormat.
    ''' </summary>
    Private Function GetWert() As String
        Dim Rueckgabe As String = ""
        If txtZuweisen.Visible Then
            Rueckgabe = UtilString.NZ(txtZuweisen.Text)
        End If
        If chkZuweisen.Visible Then
            Rueckgabe = IIf(chkZuweisen.Checked, "1", "0")
        End If
        If dtpZuweisen.Visible Then
            Rueckgabe = UtilDate.DateToSQLFormat(dtpZuweisen.Value)
        End If

        ' Doubling apostrophes keeps the value intact inside a single-quoted SQL literal, e.g.
        ' O'Neil becomes O''Neil.
        Rueckgabe = Rueckgabe.Replace("'", "''")

        Return Rueckgabe
    End Function

    ''' <summary>
    ''' Builds the SQL literal by data type: bit stays bare as 1 or 0, datetime and all other types
    ''' are quoted, float passes through UtilString.ReplaceKomma, and whole-number types go to the
    ''' numeric check. For example varchar Berlin gives 'Berlin', int 42 gives 42 and int abc gives
    ''' 'abc'. Returns Nothing when no table is bound.
    ''' </summary>
    Private Function GetWertSQLConform() As String
        Dim nDataTable As DataTable = TryCast(cmbFeld.DataSource, DataTable)

        If nDataTable IsNot Nothing AndAlso nDataTable.Rows.Count > cmbFeld.SelectedIndex Then
            Select Case UtilString.NZ(nDataTable.Rows(cmbFeld.SelectedIndex).Item("DataType"))
                Case SQLDataType.bit.ToString
                    Return GetWert()
                Case SQLDataType.datetime.ToString
                    Return "'" & GetWert() & "'"
                Case SQLDataType.float.ToString
                    Return GetZahlSQLConform(UtilString.ReplaceKomma(GetWert()))
                Case SQLDataType.int.ToString, SQLDataType.smallint.ToString, SQLDataType.tinyint.ToString
                    Return GetZahlSQLConform(GetWert())
                Case Else
                    Return "'" & GetWert() & "'"
            End Select
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The pattern allows surrounding spaces, an optional sign, digits with at most one point, and
    ''' an optional exponent, so "3.5" and "1e3" stay bare and anything else is quoted. Because
    ''' every part is optional, an empty or blank string also matches and is returned as is.
    ''' </summary>
    Private Function GetZahlSQLConform(ByVal nWert As String) As String
        If nWert Is Nothing OrElse Regex.IsMatch(nWert, "^\s*[-+]?[0-9]*\.?[0-9]*([eE][-+]?[0-9]+)?\s*$") Then
            Return nWert
        End If

        Return "'" & nWert & "'"
    End Function

    ''' <summary>
    ''' Hides all three controls first, so after the call only the chosen one is visible, which
    ''' keeps GetWert reading a single source.
    ''' </summary>
    Private Sub SetZuweisFeldAnsicht(ByVal nAnsicht As ZuweisFeldAnsichtOption)
        txtZuweisen.Visible = False
        chkZuweisen.Visible = False
        dtpZuweisen.Visible = False

        Select Case nAnsicht
            Case ZuweisFeldAnsichtOption.TextFeld
                txtZuweisen.Visible = True
            Case ZuweisFeldAnsichtOption.BooleanFeld
                chkZuweisen.Visible = True
            Case ZuweisFeldAnsichtOption.DatumFeld
                dtpZuweisen.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Unlike SetAnsicht, setting this does not reload the field list.
    ''' </summary>
    Public Property AdrStapelOption() As AdrStapelOption
        Get
            Return m_AdrStapelOption
        End Get
        Set(ByVal value As AdrStapelOption)
            m_AdrStapelOption = value
        End Set
    End Property

    ''' <summary>
    ''' Renumbers customer addresses in a range upward from a start number. UtilLong.NZ gives 0 or
    ''' -1 for input it cannot turn into a number, so such input is rejected by the checks that
    ''' follow.
    ''' </summary>
    Private Sub btnNummernÄndernStapel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnNummernÄndernStapel.Click
        Dim nGrenze As Long = UtilLong.NZ(InputBox("Bitte geben Sie die Startnummer mit der die Adress-Nummern starten sollen", "Startnummer", "1"), 0)

        If nGrenze <= 0 Then
            MsgBox("Keine gültige Start-Nummer!", MsgBoxStyle.Exclamation, "Hinweis")
            Return
        End If

        Dim nSuchBegin As Long = UtilLong.NZ(InputBox("Suchkriterium: Adress-Nummer größer als...", "Adressen größer als", "10000"), -1)
        If nSuchBegin < 0 Then
            MsgBox("Suchkriterium 'größer als' ungültig!", MsgBoxStyle.Exclamation, "Hinweis")
            Return
        End If

        Dim nSuchEnde As Long = UtilLong.NZ(InputBox("Suchkriterium: Adress-Nummer kleiner als...", "Adressen kleiner als", "80000"), -1)
        If nSuchEnde < 0 Then
            MsgBox("Suchkriterium 'kleiner als' ungültig!", MsgBoxStyle.Exclamation, "Hinweis")
            Return
        End If

        ' Both bounds are exclusive, so 10000 and 80000 select 10001 to 79999; ascending order
        ' lets each new number build on the one before.
        Dim nTable As DataTable = SQLConnect.GetData("SELECT Nummer FROM Adressen WHERE Nummer>" & nSuchBegin & " AND Nummer< " & nSuchEnde & " And Gruppe=1 ORDER BY NUMMER ASC", False)

        If EvrovanMsgBox.Show(String.Format("Es wurden {0} Adressen gefunden.", nTable.Rows.Count.ToString) & " Sollen die Adress-Nummern nun angepasst werden?" & vbNewLine & _
            "Diese Aktion kann nicht Rückgängig gemacht werden!", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, _
            "Adressnummern jetzt ändern", "Abbrechen", "Adress-Nummern im Stapel ändern") <> Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            Return
        End If

        ' A second, typed confirmation; anything but the exact phrase, including Cancel, stops
        ' before the backup.
        If InputBox("Bitte geben Sie 'Nummern ändern' ein um die Nummern-Änderung zu starten.") <> "Nummern ändern" Then
            Return
        End If

        Logging.Warn(Logging.LibrasModul.AdrAuswahl, "Benutzer hat die Funktion ""Adressnummern ändern"" gestartet.")

        Dim FA As New Basis.FortschrittAnzeige("Datensicherung wird erzeugt, bitte warten...", False)
        FA.MaxValue = nTable.Rows.Count
        FA.StartPosition = FormStartPosition.CenterScreen
        FA.Show()
        FA.UpdateUI()

        ' The backup runs before any number is changed, after the progress window is shown so it
        ' can display the waiting text.
        Quatero.Basis.Datenbank.SQLConnect.DoSqlUtilBackup()

        ' Carried across the loop so each search for a free number starts from the last number
        ' assigned.
        Dim nNewNummer As Long = nGrenze

        Dim i As Integer = 0

        FA.setAktText("Adressnummern werden geändert, bitte warten")

        For Each R As DataRow In nTable.Rows
            i += 1
            FA.CurrentValue = i

            Dim nAdressNummer As Integer = R.Item("Nummer")
            ' Each row is loaded as AdrGruppe.Kunde and then read with Nachlesen, so its stored
            ' group is used for the target below.
            Dim nNewAdr As New Adresse(nAdressNummer, Allgemein.AdrGruppe.Kunde)
            nNewAdr.Nachlesen()

            ' The number found becomes both this address's new number and the start for the next
            ' address.
            nNewNummer = nNewAdr.GetFreieNummerSuchen(nNewNummer)

            Dim nAdr As New Adresse(nNewNummer, nNewAdr.Gruppe)

            ' The target address is passed first and the loaded existing address second, the same
            ' order used in the shift operation below.
            Adresse.NummerÄndern(Adresse.NummerÄndernOption.AdressNummerÄndern, nAdr, nNewAdr, True)
        Next

        FA.Close()
    End Sub

    ''' <summary>
    ''' Shifts every customer number in a range by a fixed amount, refused while Filialmodul_V2 is
    ''' active. A first pass checks all targets and only a clean check leads to the second pass that
    ''' changes numbers.
    ''' </summary>
    Private Sub BelletraButton1_Click(sender As System.Object, e As System.EventArgs) Handles BelletraButton1.Click
        If Belletra.Basis.Variables.GlobalVar.Filialmodul_V2 Then
            MsgBox("Bei aktivem Filialmodul können keine Adressnummern geändert werden!", MsgBoxStyle.Exclamation, "Hinweis")
            Return
        End If

        Dim nSummandNummer As Long = UtilLong.NZ(InputBox("Bitte geben Sie die Nummer ein um die die Adress-Nummern aufaddiert werden sollen", "Startnummer", "1"), 0)

        If nSummandNummer <= 0 Then
            MsgBox("Keine gültige Start-Nummer!", MsgBoxStyle.Exclamation, "Hinweis")
            Return
        End If

        Dim nSuchBegin As Long = UtilLong.NZ(InputBox("Suchkriterium: Adress-Nummer größer als...", "Adressen größer als", "10000"), -1)
        If nSuchBegin < 0 Then
            MsgBox("Suchkriterium 'größer als' ungültig!", MsgBoxStyle.Exclamation, "Hinweis")
            Return
        End If

        Dim nSuchEnde As Long = UtilLong.NZ(InputBox("Suchkriterium: Adress-Nummer kleiner als...", "Adressen kleiner als", "80000"), -1)
        If nSuchEnde < 0 Then
            MsgBox("Suchkriterium 'kleiner als' ungültig!", MsgBoxStyle.Exclamation, "Hinweis")
            Return
        End If

        Dim nTable As DataTable = SQLConnect.GetData("SELECT Nummer FROM Adressen WHERE Nummer>" & nSuchBegin & " AND Nummer< " & nSuchEnde & " And Gruppe=1 ORDER BY NUMMER ASC", False)

        If EvrovanMsgBox.Show(String.Format("Es wurden {0} Adressen gefunden.", nTable.Rows.Count.ToString) & " Sollen die Adress-Nummern nun angepasst werden?" & vbNewLine & _
                        "Diese Aktion kann nicht Rückgängig gemacht werden!", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, _
                        "Adressnummern jetzt ändern", "Abbrechen", "Adress-Nummern im Stapel ändern") <> Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            Return
        End If

        If InputBox("Bitte geben Sie 'Nummern ändern' ein um die Nummern-Änderung zu starten.") <> "Nummern ändern" Then
            Return
        End If

        Logging.Warn(Logging.LibrasModul.AdrAuswahl, "Benutzer hat die Funktion ""Adressnummern ändern"" gestartet.")

        Dim FA As New Basis.FortschrittAnzeige("Datensicherung wird erzeugt, bitte warten...", False)
        FA.MaxValue = nTable.Rows.Count
        FA.StartPosition = FormStartPosition.CenterScreen
        FA.Show()
        FA.UpdateUI()

        Quatero.Basis.Datenbank.SQLConnect.DoSqlUtilBackup()

        Dim i As Integer = 0

        FA.setAktText("Adressnummern werden geprüft, bitte warten")

        Dim nNichtOk = New List(Of Integer)
        Dim nOk = New List(Of Integer)

        For Each R As DataRow In nTable.Rows
            i += 1
            FA.CurrentValue = i

            Dim nAdressNummer As Integer = R.Item("Nummer")
            Dim nCheck As New Adresse(nAdressNummer, AdrGruppe.Kunde)
            nCheck.Nachlesen()

            ' For example a summand of 100 turns 10005 into 10105; Exists checks current data, so
            ' a target held by another address in the same range counts as a conflict even if that
            ' address would move too.
            Dim nNewNummer As Long = nCheck.Nummer + nSummandNummer
            If Adresse.Exists(nNewNummer, nCheck.Gruppe) Then
                nNichtOk.Add(nNewNummer)
            Else
                nOk.Add(nNewNummer)
            End If
        Next

        Dim nText As New Text.StringBuilder

        nText.AppendLine(String.Format("Zu ändern sind: {0} Adressen", nTable.Rows.Count.ToString))
        nText.AppendLine()
        nText.AppendLine(String.Format("Neue Nummern nach der Aktualisieren OK: {0}", nOk.Count.ToString))
        nText.AppendLine()
        nText.AppendLine(String.Format("Neue Nummer nicht ok: {0}", nNichtOk.Count.ToString))

        If nNichtOk.Count > 0 Then
            nText.AppendLine("Es folgt eine Liste der ersten 10 Nummern die nach der Aktualisierung schon vorhanden wären")
            ' At most the first ten conflicting numbers are listed, fewer when there are fewer
            ' conflicts.
            For x As Integer = 0 To Math.Min(nNichtOk.Count, 10) - 1
                nText.AppendLine(nNichtOk(x).ToString)
            Next

        End If

        MsgBox(nText.ToString)

        ' Any conflict ends the operation before any number is changed, though the backup has
        ' already been made.
        If nNichtOk.Count > 0 Then
            FA.Close()
            Return
        End If
        FA.setAktText("Adressnummern werden geändert, bitte warten")

        For Each R As DataRow In nTable.Rows
            i += 1
            FA.CurrentValue = i

            Dim nAdressNummer As Integer = R.Item("Nummer")
            Dim nAdrOriginal As New Adresse(nAdressNummer, AdrGruppe.Kunde)
            nAdrOriginal.Nachlesen()

            Dim nNewNummer As Long = nAdrOriginal.Nummer + nSummandNummer
            Dim nNewAdr As New Adresse(nNewNummer, nAdrOriginal.Gruppe)

            ' New address first, original second, matching the call in the renumbering handler
            ' above.
            Adresse.NummerÄndern(Adresse.NummerÄndernOption.AdressNummerÄndern, nNewAdr, nAdrOriginal, True)
        Next

        FA.Close()
    End Sub
End Class
