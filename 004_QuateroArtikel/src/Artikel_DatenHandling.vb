' Manages article data for one dealer code (HKZ). It copies an article with its dependent rows,
' moves articles to the recycle bin or deletes them through stored procedures, restores binned
' articles, deletes a dealer, and writes Datanorm-style and custom export files. Callers set the
' selection on the outer class through properties before calling a copy, delete or restore method:
' dealer code, order-number range, condition, cutoff date and deletion flags. The constructors
' fill defaults through Init. DatanormErzeugen buffers D, T/E and P records in fields and flushes
' them in a fixed order, so its private writers depend on call sequence. Option Compare Text makes
' every string comparison here case-insensitive, including the range checks.
Option Compare Text

Imports Quatero.Artikel.Utilities
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Sätze
Imports System.Text
Imports System.IO
Imports System.Data.SqlClient

''' <summary>
''' An instance holds one selection. The delete paths change m_GanzenHändlerLöschen,
''' NurArtikelEinesHändlersLöschen and m_LöschenVorDatum as they run, so an instance reused after a
''' delete keeps those changed values.
''' </summary>
Public Class Artikel_DatenHandling

    ''' <summary>
    ''' Dealer code that scopes every query and stored-procedure call of the outer class; in
    ''' ArtikelKopieren it names the source dealer.
    ''' </summary>
    Dim m_HKZ As String
    Dim m_Artikel_Nummer As Long
    ''' <summary>
    ''' Lower bound of the order-number range for restore and delete; in ArtikelKopieren it is the
    ''' single source order number and the default offered in the input box.
    ''' </summary>
    Dim m_VonBestellNummer As String
    Dim m_BisBestellNummer As String
    Dim m_Bedingung As String = ""
    Dim m_MitLagerLöschen As Boolean
    Dim m_GanzenHändlerLöschen As Boolean
    Dim m_PhysikalischLöschen As Boolean
    ''' <summary>
    ''' Cutoff date for restore and delete; Init gives it a fixed default, and the two-step path in
    ''' ArtikelLöschen overwrites it with one day after now.
    ''' </summary>
    Dim m_LöschenVorDatum As Date
    Dim m_VerwendeteArtikelNichtLöschen As Boolean
    Dim m_AlleArtikelLöschen As Boolean
    Public Property NurArtikelEinesHändlersLöschen As Boolean = True
    ''' <summary>
    ''' When True, ArtikelLöschenAufrufen skips the labour-minutes lookup and warning during a
    ''' whole-dealer delete.
    ''' </summary>
    Public Property KeineMeldung_Löschen_WennMinuten As Boolean = False
#Region " Properties"
    Public WriteOnly Property AlleArtikelLöschen As Boolean
        Set(value As Boolean)
            m_AlleArtikelLöschen = value
        End Set
    End Property

    Public WriteOnly Property VerwendeteArtikelNichtLöschen As Boolean
        Set(value As Boolean)
            m_VerwendeteArtikelNichtLöschen = value
        End Set
    End Property

    Public WriteOnly Property MitLagerLöschen As Boolean
        Set(value As Boolean)
            m_MitLagerLöschen = value
        End Set
    End Property
    Public WriteOnly Property GanzenHändlerLöschen As Boolean
        Set(value As Boolean)
            m_GanzenHändlerLöschen = value
        End Set
    End Property
    Public Property Hkz() As String
        Get
            Return m_HKZ
        End Get
        Set(ByVal Value As String)
            m_HKZ = Value
        End Set
    End Property


    Public WriteOnly Property LöschenVorDatum As Date
        Set(value As Date)
            m_LöschenVorDatum = value
        End Set
    End Property

    Public WriteOnly Property PhysikalischLöschen As Boolean
        Set(value As Boolean)
            m_PhysikalischLöschen = value
        End Set
    End Property

    Public Property Bedingung() As String
        Get
            Return m_Bedingung
        End Get
        Set(ByVal Value As String)
            m_Bedingung = Value
        End Set
    End Property


    Public Property VonBestellNummer() As String
        Get
            Return m_VonBestellNummer
        End Get
        Set(ByVal Value As String)
            m_VonBestellNummer = Value
        End Set
    End Property

    Public Property BisBestellNummer() As String
        Get
            Return m_BisBestellNummer
        End Get
        Set(ByVal Value As String)
            m_BisBestellNummer = Value
        End Set
    End Property

    Public Property Ident() As Long
        Get
            Return m_Artikel_Nummer
        End Get
        Set(ByVal Value As Long)
            m_Artikel_Nummer = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Clears slots 0 to 4 of all three arrays so key and auto columns set for one table do not
    ''' carry over to the next table copied; the arrays must therefore reach at least index 4.
    ''' </summary>
    Private Sub SchlüsselFelderInit(ByRef SchlüsselFelder() As String, ByRef AufSchlüsselWerte() As Object, ByRef AutoWerte() As String)
        Dim intCount As Int32
        For intCount = 0 To 4
            SchlüsselFelder(intCount) = ""
            AufSchlüsselWerte(intCount) = Nothing
            AutoWerte(intCount) = ""
        Next
    End Sub


    ''' <summary>
    ''' Copies the article given by Hkz and VonBestellNummer to dealer AufHKZ under a new order
    ''' number, then copies its dependent rows. Returns the new order number, or an empty string
    ''' when that number is already taken or the main copy reports failure.
    ''' </summary>
    Public Function ArtikelKopieren(ByVal AufHKZ As String, Optional ByVal AufBestellNr As String = "") As String
        '-Zurückgegeben wird die Neue Bestellnummer
        Dim AutoWerte(4) As String
        Dim SchlüsselFelder(4) As String
        Dim AufSchlüsselWerte(4) As Object
        Dim strBedingung As String
        Dim strNeueBestell As String
        Dim strNeueHKZ As String
        Dim strInput As String

        ArtikelKopieren = ""
        ' Zeitmarke and Nummer are passed as the auto-value columns for the main row, while HKZ
        ' and BestellNr are the key columns, paired by index with the values in AufSchlüsselWerte.
        AutoWerte(0) = "Zeitmarke"
        AutoWerte(1) = "Nummer"
        SchlüsselFelder(0) = "HKZ"
        SchlüsselFelder(1) = "BestellNr"
        '**************************************************************************************************
        '-Die neu Bestellnummer bestimmen
        '**************************************************************************************************
        If AufBestellNr = "" Then
            ' Without a given number the user is asked, with the source order number as default,
            ' and the answer is cut to 15 characters.
            strInput = CStr(EvrovanEingabeBox.Show("Neue Bestellnummer:", "Bitte neue Bestellnummer eingeben", UtilString.NZ(VonBestellNummer)))
            strNeueBestell = Mid(strInput, 1, 15)
        Else
            strNeueBestell = AufBestellNr
        End If
        strNeueHKZ = AufHKZ

        '**************************************************************************************************
        '--- Bei Bedarf die Neue Bestellnummer ändern
        '**************************************************************************************************
        If Not IsStringLeer(Artikel_GlobalVar.SqlConnector.DLookUp("BestellNr", "Artikel", "HKZ='" & Replace(strNeueHKZ, "'", "''") & "' AND BestellNr='" & Replace(strNeueBestell, "'", "''") & "'")) Then
            ' Leaving here returns the empty string set above, and nothing has been copied.
            EvrovanMsgBox.Show("Achtung - Diese Bestellnummer wurde bereits vergeben")
            Exit Function
        End If

        'Erst auf Hauptebene
        AufSchlüsselWerte(0) = "'" & Replace(AufHKZ, "'", "''") & "'"
        AufSchlüsselWerte(1) = "'" & Replace(strNeueBestell, "'", "''") & "'"
        strBedingung = "HKZ='" & Replace(m_HKZ, "'", "''") & "' AND Bestellnr='" & Replace(m_VonBestellNummer, "'", "''") & "'"
        ' Dependent tables are copied only when the main row copy succeeds; their own copy results
        ' are not checked.
        If UtilDatenOperationen.DatenSätzeKopieren("Artikel", SchlüsselFelder, AufSchlüsselWerte, strBedingung, AutoWerte) Then
            ArtikelKopieren = strNeueBestell

            ' The new row's Nummer is read back because several dependent tables link by number
            ' instead of by dealer code and order number; the old number selects the source's
            ' dependent rows.
            Dim strHauptNummer As Int64 = UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("Nummer", "Artikel", "Hkz='" & Replace(AufHKZ, "'", "''") & "' AND Bestellnr='" & Replace(strNeueBestell, "'", "''") & "'"))
            Dim strAlteHauptNummer As Int64 = UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("Nummer", "Artikel", "Hkz='" & Replace(m_HKZ, "'", "''") & "' AND Bestellnr='" & Replace(m_VonBestellNummer, "'", "''") & "'"))
            ' A new number of 0 means the copied row was not found; the copy stops there, but the
            ' new order number has already been set as the return value.
            If strHauptNummer = 0 Then
                Exit Function
            End If
            'Unterartikel
            SchlüsselFelderInit(SchlüsselFelder, AufSchlüsselWerte, AutoWerte)
            SchlüsselFelder(0) = "HauptHKZ"
            SchlüsselFelder(1) = "HauptBestellNr"
            AufSchlüsselWerte(0) = "'" & Replace(AufHKZ, "'", "''") & "'"
            AufSchlüsselWerte(1) = "'" & Replace(strNeueBestell, "'", "''") & "'"
            AutoWerte(0) = "ID"
            strBedingung = "HauptHKZ='" & Replace(m_HKZ, "'", "''") & "' AND HauptBestellnr='" & Replace(m_VonBestellNummer, "'", "''") & "'"
            UtilDatenOperationen.DatenSätzeKopieren("Artikel_UnterArtikel", SchlüsselFelder, AufSchlüsselWerte, strBedingung, AutoWerte)
            'ArtikelEigeneText
            SchlüsselFelderInit(SchlüsselFelder, AufSchlüsselWerte, AutoWerte)
            SchlüsselFelder(0) = "Nummer"
            SchlüsselFelder(1) = "BestellNummer"
            AufSchlüsselWerte(0) = strHauptNummer
            AufSchlüsselWerte(1) = "'" & Replace(strNeueBestell, "'", "''") & "'"
            strBedingung = "Nummer=" & strAlteHauptNummer & " AND Bestellnummer='" & Replace(m_VonBestellNummer, "'", "''") & "'"
            UtilDatenOperationen.DatenSätzeKopieren("ArtikelEigeneTexte", SchlüsselFelder, AufSchlüsselWerte, strBedingung, AutoWerte)

            'ArtikelPreisHistory
            SchlüsselFelderInit(SchlüsselFelder, AufSchlüsselWerte, AutoWerte)

            ' Sale-price history links only by ArtikelIdent, so a single key column gets the new
            ' number and PK is the auto column.
            AutoWerte(0) = "PK"
            SchlüsselFelder(0) = "ArtikelIdent"
            AufSchlüsselWerte(0) = strHauptNummer
            strBedingung = "ArtikelIdent=" & strAlteHauptNummer
            UtilDatenOperationen.DatenSätzeKopieren("ArtikelVkHistory", SchlüsselFelder, AufSchlüsselWerte, strBedingung, AutoWerte)

            'ArtikelDimensionen
            SchlüsselFelderInit(SchlüsselFelder, AufSchlüsselWerte, AutoWerte)
            ' Dimension texts use HKZ plus ArtikelNummer, and the condition compares ArtikelNummer
            ' with the order number, not with Nummer.
            SchlüsselFelder(0) = "HKZ"
            SchlüsselFelder(1) = "ArtikelNummer"
            AufSchlüsselWerte(0) = "'" & Replace(AufHKZ, "'", "''") & "'"
            AufSchlüsselWerte(1) = "'" & Replace(strNeueBestell, "'", "''") & "'"
            strBedingung = "HKZ='" & Replace(m_HKZ, "'", "''") & "' AND ArtikelNummer='" & Replace(m_VonBestellNummer, "'", "''") & "'"
            UtilDatenOperationen.DatenSätzeKopieren("ArtikelDimensionstexte", SchlüsselFelder, AufSchlüsselWerte, strBedingung, AutoWerte)

            'Artikel_HeatingLabel
            Dim HeatingVerarbeiten As New Artikel_HeatingLabel_Verarbeiten(m_HKZ, m_VonBestellNummer)
            HeatingVerarbeiten.Kopieren(strHauptNummer, AufHKZ, strNeueBestell)


            ' The attribute helper receives only the new main number.
            Dim MerkmaleVerarbeiten As New Artikel_Merkmale_Elemente_Verarbeiten
            MerkmaleVerarbeiten.Kopieren(strHauptNummer)

        End If
    End Function

    ''' <summary>
    ''' Deletes the dealer row for m_HKZ while a wait cursor shows on frm. When no Artikel,
    ''' Warengruppen or Rabattgruppen row is found, it asks once and deletes. Otherwise it offers to
    ''' delete everything, runs ArtikelLöschen in whole-dealer mode and, on success, calls the other
    ''' overload without asking. Any exception is shown in a message box.
    ''' </summary>
    Public Sub HändlerLöschen(ByRef frm As Basis.Forms.EvrovanForm)

        Try
            Dim Bedingung As Boolean
            Dim strSQL As String
            Dim nCur As System.Windows.Forms.Cursor

            nCur = Windows.Forms.Cursors.WaitCursor
            strSQL = "DELETE FROM Händler WHERE Nummer='" & Replace(m_HKZ, "'", "''") & "'"
            ' All three lookups must come back as 0 through UtilInt.NZ for the direct delete; a
            ' match in any table leads to the cascade question instead.
            Bedingung = (UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(m_HKZ, "'", "''") & "'"), 0) = 0) And
                        (UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("HKZ", "Warengruppen", "HKZ='" & Replace(m_HKZ, "'", "''") & "'"), 0) = 0) And
                        (UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("HKZ", "Rabattgruppen", "HKZ='" & Replace(m_HKZ, "'", "''") & "'"), 0) = 0)

            If Bedingung Then
                If EvrovanMsgBox.Show("Möchten Sie den Händler wirklich löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Abbrechen") = MsgBoxResult.Yes Then
                    frm.Cursor() = nCur
                    ' The cursor is switched only around the delete statement, after the user has
                    ' confirmed.
                    Artikel_GlobalVar.SqlConnector.RunSql(strSQL)
                    frm.Cursor() = Windows.Forms.Cursors.Default
                End If
            Else
                If EvrovanMsgBox.Show("Dem Händler sind noch Artikel / Warengruppen / Rabattgruppen zugeordnet. Beim Löschen des Händler werden diese (inkl. Lagerartikel) ebenfalls gelöscht", EvrovanMsgBoxStyle.ButtonYesNo, "Auch Artikel löschen", "Abbrechen") = MsgBoxResult.Yes Then
                    ' Whole-dealer mode passes @GanzenHändlerLöschen True and
                    ' @NurArtikelEinesHändlersLöschen False to the procedure, and it makes
                    ' ArtikelLöschen compress the database afterwards.
                    m_GanzenHändlerLöschen = True
                    NurArtikelEinesHändlersLöschen = False
                    frm.Cursor() = nCur
                    If ArtikelLöschen() Then
                        ' Calls the other overload with OhneFrage True, which checks the three
                        ' tables again and deletes the dealer row without a second question.
                        HändlerLöschen(True)
                    End If
                    frm.Cursor() = Windows.Forms.Cursors.Default
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the form overload, without cursor handling. OhneFrage True skips both
    ''' confirmations, so when data remains it goes straight to the whole-dealer delete.
    ''' </summary>
    Public Sub HändlerLöschen(Optional ByVal OhneFrage As Boolean = False)
        Try
            Dim Bedingung As Boolean
            Dim strSQL As String

            strSQL = "DELETE FROM Händler WHERE Nummer='" & Replace(m_HKZ, "'", "''") & "'"
            Bedingung = (UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(m_HKZ, "'", "''") & "'"), 0) = 0) And
                        (UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("HKZ", "Warengruppen", "HKZ='" & Replace(m_HKZ, "'", "''") & "'"), 0) = 0) And
                        (UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("HKZ", "Rabattgruppen", "HKZ='" & Replace(m_HKZ, "'", "''") & "'"), 0) = 0)

            If Bedingung Then
                If OhneFrage = False Then
                    If EvrovanMsgBox.Show("Möchten Sie den Händler wirklich löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Abbrechen") = MsgBoxResult.Yes Then
                        Artikel_GlobalVar.SqlConnector.RunSql(strSQL)
                    End If
                Else
                    Artikel_GlobalVar.SqlConnector.RunSql(strSQL)
                End If
            Else
                ' OrElse skips the question entirely when OhneFrage is True.
                If OhneFrage OrElse EvrovanMsgBox.Show("Dem Händler sind noch Artikel / Warengruppen / Rabattgruppen zugeordnet. Beim Löschen des Händler werden diese (inkl. Lagerartikel) ebenfalls gelöscht", EvrovanMsgBoxStyle.ButtonYesNo, "Auch Artikel löschen", "Abbrechen") = MsgBoxResult.Yes Then
                    m_GanzenHändlerLöschen = True
                    NurArtikelEinesHändlersLöschen = False
                    If ArtikelLöschen() Then
                        HändlerLöschen(True)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Takes articles of m_HKZ in the order-number range whose Löschdatum is on or before
    ''' m_LöschenVorDatum out of the recycle bin by clearing Gelöscht and Löschdatum. The date is
    ''' concatenated into the SQL text in its default string form.
    ''' </summary>
    Public Sub ArtikelGeLöschte_Wiederherstellen()
        Dim strSQL As String
        strSQL = "Update Artikel SET Gelöscht=0, Löschdatum=NULL  WHERE Artikel.HKZ='" & Replace(m_HKZ, "'", "''") & "' AND Artikel.BestellNr>='" & Replace(m_VonBestellNummer, "'", "''") & "' AND " & _
                "Artikel.BestellNr<='" & Replace(m_BisBestellNummer, "'", "''") & "' AND Löschdatum<='" & m_LöschenVorDatum & "'"

        Artikel_GlobalVar.SqlConnector.RunSql(strSQL)
        ' Stock headers are matched to articles through ArtikelIdent = Artikel.Nummer in an EXISTS
        ' subquery that repeats the dealer, range and date filter.
        strSQL = "Update LagerKopf SET Gelöscht=0, Löschdatum=NULL WHERE Exists (SELECT HKZ FROM Artikel WHERE " & _
                "(LagerKopf.ArtikelIdent = Artikel.Nummer) AND Artikel.HKZ='" & Replace(m_HKZ, "'", "''") & "' AND Artikel.BestellNr>='" & Replace(m_VonBestellNummer, "'", "''") & "' AND " & _
                "Artikel.BestellNr<='" & Replace(m_BisBestellNummer, "'", "''") & "' AND Löschdatum<='" & m_LöschenVorDatum & "')"
        Artikel_GlobalVar.SqlConnector.RunSql(strSQL)
    End Sub


    ''' <summary>
    ''' Asks for confirmation with text and button captions that depend on whether deletion is
    ''' physical or to the recycle bin, and returns True only for Yes.
    ''' </summary>
    Public Function LöschenOK() As Boolean
        Dim strText As String
        Dim strButton1 As String
        Dim strButton2 As String

        strText = "Achtung - Sie beabsichtigen einen Artikel "
        strButton1 = "Artikel"
        strButton2 = "nicht"

        ' Example: physical deletion gives the buttons "Artikel löschen" and "nicht löschen";
        ' otherwise the buttons are "Artikel in den Papierkorb" and " Abbrechen".
        If m_PhysikalischLöschen Then
            strText = strText & " zu löschen."
            strButton1 = strButton1 & " löschen"
            strButton2 = strButton2 & " löschen"
        Else
            strText = strText & " in den Papierkorb zu verschieben."
            strButton1 = strButton1 & " in den Papierkorb"
            strButton2 = " Abbrechen"
        End If
        If m_MitLagerLöschen Then
            strText = strText & " Dies betrifft auch Artikel mit Lagerbestand!"
        End If
        Return (EvrovanMsgBox.Show(strText, EvrovanMsgBoxStyle.ButtonYesNo, strButton1, strButton2, "Artikel_Löschen", "löschen", "Artikel löschen") = MsgBoxResult.Yes)
    End Function

    Private Function ArtikelLöschenAufrufen(ByVal EchtLöschen As Boolean, _
                                                 Optional ByVal MeldungUnterdrücken As Boolean = False) As Boolean
        Try
            ' The result starts as True so that a path without any question and without an error
            ' reports success.
            ArtikelLöschenAufrufen = True
            ' The labour-minutes check runs only for a whole-dealer delete and only when
            ' KeineMeldung_Löschen_WennMinuten is False.
            If m_GanzenHändlerLöschen AndAlso Not KeineMeldung_Löschen_WennMinuten Then
                Dim strFrage As String = "Achtung - Es befinden sich "
                Dim strButton1 As String = "Löschen"
                Dim strButton2 As String = "Abbrechen"
                Dim blnFrage As Boolean
                Dim blnFremdeGefunden As Boolean = False

                Dim strSql As String
                Dim CmdLohn As SqlClient.SqlCommand = Nothing
                Dim R_Artikel As DataTable

                ' One parameterised command serves both probes, and only CommandText changes
                ' between them; the timeout is 10800 seconds, which is three hours.
                CmdLohn = SqlConnect.CreateSqlCommand
                CmdLohn.CommandType = CommandType.Text
                CmdLohn.CommandTimeout = 10800
                CmdLohn.Parameters.AddWithValue("@HKZ", m_HKZ)
                ' TOP 1 with ISNULL(...,0) > 0 only tests whether any article of the dealer has
                ' non-zero external minutes.
                strSql = "SELECT Top 1 Lohnminuten From Artikel Where HKZ=@HKZ AND isnull(Lohnminuten,0) > 0"
                CmdLohn.CommandText = strSql

                R_Artikel = Artikel_SqlConnector.SqlConnector.GetData(CmdLohn)
                If R_Artikel.Rows.Count <> 0 Then
                    strFrage = strFrage & "Fremd"
                    blnFremdeGefunden = True
                End If
                strSql = "SELECT Top 1 EigeneLohnminuten From Artikel Where HKZ=@HKZ AND isnull(EigeneLohnminuten,0) > 0"
                CmdLohn.CommandText = strSql

                R_Artikel = Artikel_SqlConnector.SqlConnector.GetData(CmdLohn)
                ' The warning grows by case: external minutes only give "Fremd", own only give
                ' "Eigene", and both give "Fremd und Eigene", each followed by the Lohnminuten
                ' sentence. blnFremdeGefunden ends up meaning that any minutes were found.
                If R_Artikel.Rows.Count <> 0 Then
                    If blnFremdeGefunden Then
                        strFrage = strFrage & " und "
                    End If
                    strFrage = strFrage & "Eigene"
                    blnFremdeGefunden = True
                End If
                If blnFremdeGefunden Then
                    strFrage = strFrage & " - Lohnminuten in den zu löschenden Artikeln. Falls Sie diese noch benötigen, klicken Sie jetzt bitte auf Abbrechen"
                    ' Answering No returns False before the procedure runs, so nothing is deleted.
                    blnFrage = (EvrovanMsgBox.Show(strFrage, EvrovanMsgBoxStyle.ButtonYesNo, strButton1, strButton2, "Artikel_Löschen", "löschen", "Artikel löschen") = MsgBoxResult.Yes)
                    ArtikelLöschenAufrufen = blnFrage
                    If Not blnFrage Then
                        Exit Function
                    End If
                End If
            End If

            Dim CmdLoesche As New SqlCommand
            Dim MeinGlobalVar As New Basis.Globals
            Dim ProgID As String

            ProgID = MeinGlobalVar.ProgID
            CmdLoesche.CommandTimeout = 10800

            CmdLoesche.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon()
            CmdLoesche.CommandType = CommandType.StoredProcedure
            CmdLoesche.CommandText = "Artikel_Löschen"

            ' Every parameter comes from fields or properties, so callers must set the dealer,
            ' range, flags, condition and cutoff date before calling ArtikelLöschen.
            CmdLoesche.Parameters.AddWithValue("@HKZ", m_HKZ)
            CmdLoesche.Parameters.AddWithValue("@VonBestellnr", m_VonBestellNummer)
            CmdLoesche.Parameters.AddWithValue("@BisBestellNr", m_BisBestellNummer)
            CmdLoesche.Parameters.AddWithValue("@LagerLöschen", m_MitLagerLöschen)
            CmdLoesche.Parameters.AddWithValue("@GanzenHändlerLöschen", m_GanzenHändlerLöschen)
            CmdLoesche.Parameters.AddWithValue("@PhysikalischLöschen", EchtLöschen)
            CmdLoesche.Parameters.AddWithValue("@LöschenVorDatum", m_LöschenVorDatum)
            CmdLoesche.Parameters.AddWithValue("@VerwendeteNichtLöschen", m_VerwendeteArtikelNichtLöschen)
            CmdLoesche.Parameters.AddWithValue("@Bedingung", m_Bedingung)
            CmdLoesche.Parameters.AddWithValue("@AlleArtikelLöschen", m_AlleArtikelLöschen)
            CmdLoesche.Parameters.AddWithValue("@NurArtikelEinesHändlersLöschen", NurArtikelEinesHändlersLöschen)

            CmdLoesche.ExecuteNonQuery()

        Catch ex As Exception
            ' With MeldungUnterdrücken the error is swallowed, and only the False result reports
            ' it.
            If Not MeldungUnterdrücken Then
                MsgBox(ex.ToString)
            End If
            ArtikelLöschenAufrufen = False
        End Try
    End Function

    ''' <summary>
    ''' Chooses between a direct physical delete and a two-step delete. Physical deletion goes
    ''' straight through when PhysikalischLöschen is set together with a condition, whole-dealer
    ''' mode or all-articles mode, or when physikalischLöschenErzwingen is True. Otherwise the
    ''' articles first go to the recycle bin. A second, physical call follows only if that succeeded
    ''' and PhysikalischLöschen is set. Exceptions caught here are always shown, whatever
    ''' MeldungUnterdrücken says.
    ''' </summary>
    Public Function ArtikelLöschen(Optional ByVal MeldungUnterdrücken As Boolean = False, _
                                   Optional ByVal physikalischLöschenErzwingen As Boolean = False) As Boolean
        Try
            ' Example: PhysikalischLöschen True, empty Bedingung, neither whole-dealer nor
            ' all-articles mode, not forced: the Else path makes a recycle-bin call, then a
            ' physical call. The same flags with a non-empty Bedingung give a single physical
            ' call. And and Or evaluate all their operands.
            If (m_PhysikalischLöschen And (Not IsStringLeer(Bedingung) Or m_GanzenHändlerLöschen Or m_AlleArtikelLöschen)) _
                OrElse physikalischLöschenErzwingen Then
                ArtikelLöschen = ArtikelLöschenAufrufen(True, MeldungUnterdrücken)
            Else
                ArtikelLöschen = ArtikelLöschenAufrufen(False, MeldungUnterdrücken)
                If ArtikelLöschen AndAlso m_PhysikalischLöschen Then 'also der Artikel wurde ohne fehler gelöscht
                    ' Before the physical call the cutoff date becomes one day after now; the
                    ' field keeps this value for later calls on the same instance.
                    m_LöschenVorDatum = DateAdd(DateInterval.Day, 1, Now)
                    ArtikelLöschen = ArtikelLöschenAufrufen(True, MeldungUnterdrücken)
                End If
            End If

            ' In whole-dealer mode the database is compressed with argument 10 once the delete
            ' calls have returned.
            If m_GanzenHändlerLöschen Then
                SharedFunktionen.DatenbankKomprimieren(10, MeldungUnterdrücken)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function


    Public Function Artikel_DBVoll_Löschen(ByRef frm As Basis.Forms.EvrovanForm) As Boolean

        If EvrovanMsgBox.Show("ACHTUNG - alle Artikel diese Händlers: " & Me.Hkz & " wirklich löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Artikel Löschen", "Abbrechen") = MsgBoxResult.Yes Then
            Dim blnSuWoDa As Boolean = (EvrovanMsgBox.Show("Soll die Suchwortdatei nach dem Löschen aufgebaut werden", EvrovanMsgBoxStyle.ButtonYesNo, "JA -Suchwortdatei aufbauen", "Nein - ich muss noch mehr löschen") = MsgBoxResult.Yes)
            If EvrovanMsgBox.Show("ACHTUNG - Diese Aktion kann nicht rückgänging gemacht werden", EvrovanMsgBoxStyle.ButtonYesNo, "JA - Artikel Löschen", "Abbrechen") = MsgBoxResult.Yes Then
                frm.Cursor() = Windows.Forms.Cursors.WaitCursor
                Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Artikel, "Artikel löschen Händler:" & Me.Hkz & " durch geführt")
                Dim CmdLoesche As New SqlCommand

                ' Same three-hour timeout as the regular delete procedure.
                CmdLoesche.CommandTimeout = 10800
                CmdLoesche.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon()
                CmdLoesche.CommandType = CommandType.StoredProcedure
                CmdLoesche.CommandText = "Artikel_Löschen_Notfall"

                CmdLoesche.Parameters.AddWithValue("@HKZ", Me.Hkz)
                CmdLoesche.Parameters.AddWithValue("@SuchWortDateiAufbauen", blnSuWoDa)

                CmdLoesche.ExecuteNonQuery()
                frm.Cursor() = Windows.Forms.Cursors.Default
                MsgBox("Löschen abgeschlossen")
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Writes the selected articles as a Datanorm-style text file: a V header line, then per
    ''' article an A and a B line, followed by T long-text lines or D lines. Each record line is
    ''' built in strLine through AddValue, with fields separated by semicolons. T/E, D and P records
    ''' are buffered in fields and written by WriteTE, WriteD and WriteP; the B and C writers and
    ''' CloseFile call these to flush pending data first.
    ''' </summary>
    Public Class DatanormErzeugen
        Inherits DatenHandling_Tools
#Region " Private type definitions"
        ''' <summary>
        ''' One discount slot of a P entry: the discount kind as text and the formatted discount
        ''' value.
        ''' </summary>
        Public Structure P_RabattRecord

            Public Kennzeichen As String
            Public Rabatt As String

        End Structure
        ''' <summary>
        ''' One article entry of a P record; WriteP writes three of these per line, and each holds
        ''' three discount slots.
        ''' </summary>
        Public Structure P_Record

            Public ArtNr As String
            Public PKZ As Byte
            Public Preis As Double
            Public Rabatt() As P_RabattRecord

        End Structure
        ''' <summary>
        ''' Buffered P record: kind, mark and the article entries counted by intPCount.
        ''' </summary>
        Public Structure TypP_Satz

            Public Satzart As String
            Public Vkz As String
            Public Artikel() As P_Record

        End Structure
        Public Structure TE_Record

            Public ZeilenNr As Int32
            Public TextZeile As String

        End Structure
        ''' <summary>
        ''' Buffered T or E record: kind, mark, text number and its lines. New sizes TextFeld to 11
        ''' slots, of which WriteTE uses the first two.
        ''' </summary>
        Public Structure TypTE_Satz

            Public Satzart As String
            Public Vkz As String
            Public TextNr As String
            Public TextFeld() As TE_Record

        End Structure
#End Region

#Region " Private varible definitions"
        Private intFileNr As Int32
        Private strLine As String
        Private intInfoCount As Int32
        ''' <summary>
        ''' Number of text lines buffered in TE_Satz, from 0 to 2; storing a third line first writes
        ''' the two buffered ones.
        ''' </summary>
        Private intTECount As Byte
        ''' <summary>
        ''' Last line number given to a text line; Add_T_Satz and Add_E_Satz number the next line
        ''' one higher, and WriteTE(True) resets it to 0.
        ''' </summary>
        Private intLastZeilenNr As Byte
        Private TE_Satz As TypTE_Satz
        ''' <summary>
        ''' Entries buffered in P_Satz, from 0 to 3; WriteP writes them and resets the count to 0.
        ''' </summary>
        Private intPCount As Byte
        Private P_Satz As TypP_Satz
        ''' <summary>
        ''' Pending D data for one article: keys VKZ and Artikelnummer plus TextNr n, UKZ n and Text
        ''' n for each text n. It is Nothing when nothing is pending.
        ''' </summary>
        Private objDSatz As Collection
        ''' <summary>
        ''' Output writer opened by Create; it is declared without a type, so its calls are
        ''' late-bound.
        ''' </summary>
        Private fs
        Private m_VonHKZ As String
        Private m_BisHKZ As String
        Private m_VonBestellNummer As String
        Private m_BisBestellNummer As String
        Private m_VorlaufZeile1 As String
        Private m_VorlaufZeile2 As String
        Private m_VorlaufZeile3 As String
        Private m_Dateiname As String
        ''' <summary>
        ''' Set while DatanormDateiErzeugen loops over rows; a call that finds it True returns at
        ''' once.
        ''' </summary>
        Private m_blnBeimExport As Boolean
#End Region


#Region " Property definitions"
        Public WriteOnly Property Vorlaufzeile1() As String
            Set(ByVal Value As String)
                m_VorlaufZeile1 = Value
            End Set
        End Property

        Public WriteOnly Property Vorlaufzeile2() As String
            Set(ByVal Value As String)
                m_VorlaufZeile2 = Value
            End Set
        End Property

        Public WriteOnly Property Vorlaufzeile3() As String
            Set(ByVal Value As String)
                m_VorlaufZeile3 = Value
            End Set
        End Property

        Public WriteOnly Property BisBestellNummer() As String
            Set(ByVal Value As String)
                m_BisBestellNummer = Value
            End Set
        End Property

        Public WriteOnly Property VonBestellNummer() As String
            Set(ByVal Value As String)
                m_VonBestellNummer = Value
            End Set
        End Property

        Public WriteOnly Property VonHkz() As String
            Set(ByVal Value As String)
                m_VonHKZ = Value
            End Set
        End Property

        Public WriteOnly Property BisHkz() As String
            Set(ByVal Value As String)
                m_BisHKZ = Value
            End Set
        End Property

#End Region

#Region "  Private function definitions"
        ''' <summary>
        ''' Flushes pending D, T/E and P data in that order before closing the writer, so buffered
        ''' records reach the file.
        ''' </summary>
        Private Function CloseFile() As Boolean
            WriteD()
            WriteTE()
            WriteP()
            fs.Close()
            intFileNr = 0

        End Function

        ''' <summary>
        ''' Opens m_Dateiname for overwriting with code page 850 and clears the text-line counter.
        ''' </summary>
        Private Function Create() As Boolean

            Dim dateiEncoding As Encoding = Encoding.GetEncoding(850)
            fs = New StreamWriter(m_Dateiname, False, dateiEncoding)
            intTECount = 0

        End Function

        ''' <summary>
        ''' Writes the V header line without semicolons: "V ", the date as ddMMyy, and the three
        ''' texts left-aligned and padded to 40, 40 and 35 characters. Then come "04" and the
        ''' currency padded to 3. The padding never shortens a longer text.
        ''' </summary>
        Private Sub AddVorlauf(ByVal Datum As Date, ByVal strText1 As String, ByVal strText2 As String, ByVal strText3 As String, ByVal WKZ As String)

            '-Add Text to Datanormsatz

            strLine = "V " & Format(Datum, "ddMMyy") & _
             String.Format("{0,-40:G}", strText1) & String.Format("{0,-40:G}", strText2) & String.Format("{0,-35:G}", strText3) & "04" & _
             (String.Format("{0,-3:G}", WKZ))

            fs.WriteLine(strLine)
            strLine = ""

        End Sub

        ''' <summary>
        ''' Writes the A line for one article, cutting each field to the given width. The two text
        ''' flags form one two-digit field, for example 1 and 1 give "11". Nothing buffered is
        ''' flushed here.
        ''' </summary>
        Private Sub Add_A_Satz(ByVal Vkz As String, ByVal ArtNr As String, ByVal TextKZ1 As Byte, ByVal TextKZ2 As Byte, ByVal KurzText1 As String, ByVal KurzText2 As String, ByVal PreisKZ As Byte, _
            ByVal PreisEinheit As Byte, ByVal MengenEinh As String, ByVal Preis As Double, ByVal RabGruppe As String, ByVal HWarGruppe As String, ByVal LangTextSchlüssel As String)
            '-Add Text for Produktsatz
            strLine = ""
            AddValue("A", 100)
            AddValue(Vkz, 100)
            AddValue(ArtNr, 15)


            AddValue(Trim(Str(TextKZ1)) & Trim(Str(TextKZ2)), 2)
            AddValue(KurzText1, 40)
            AddValue(KurzText2, 40)

            AddValue(Trim(Str(PreisKZ)), 1)
            AddValue(Trim(Str(PreisEinheit)), 1)

            AddValue(MengenEinh, 4)
            ' The price is written in cents without decimals; for example 12.5 becomes "1250", and
            ' only the first 8 characters are kept.
            AddValue(Trim(Format((Preis * 100), "0")), 8)
            AddValue(RabGruppe, 4)
            AddValue(HWarGruppe, 3)
            AddValue(LangTextSchlüssel, 8)

            fs.WriteLine(strLine)
            strLine = ""
        End Sub
        ''' <summary>
        ''' Flushes pending D, T/E and P data first so those lines come before this B line.
        ''' </summary>
        Private Sub Add_B_Satz(ByVal Vkz As String, ByVal ArtNr As String, ByVal MatchCode As String, ByVal AltArtNr As String, ByVal KatalogSeite As String, ByVal Kupfer_GewMerker As Byte, ByVal Kupfer_Kennzahl As Int32, _
                               ByVal Kupfer_Gewicht As Double, ByVal EAN_Nummer As String, ByVal AnbindungNr As String, ByVal WarGr As String, ByVal KostenArt As Int32, ByVal VerpackMenge As Int32, ByVal Ref_Ersteller As String, ByVal Referenznummer As String)
            '-Add Text for Zusätzlicheinformation/Referenzsatz
            WriteD()
            WriteTE()
            WriteP()

            strLine = ""
            AddValue("B", 100)
            AddValue(Vkz, 100)
            AddValue(ArtNr, 15)

            AddValue(MatchCode, 15)
            AddValue(AltArtNr, 15)

            AddValue(KatalogSeite, 8)

            AddValue(Trim(Str(Kupfer_GewMerker)), 1)
            ' A zero copper code, copper weight, cost type or packing quantity is written as an
            ' empty field. A positive copper weight is written times 100, so 1.5 becomes "150".
            If Kupfer_Kennzahl > 0 Then
                AddValue(Trim(Format(Kupfer_Kennzahl, "0")), 3)
            Else
                AddValue("", 100)
            End If
            If Kupfer_Gewicht > 0 Then
                AddValue(Trim(Format((Kupfer_Gewicht * 100), "0")), 6)
            Else
                AddValue("", 100)
            End If

            AddValue(EAN_Nummer, 13)

            AddValue(AnbindungNr, 12)

            AddValue(WarGr, 10)


            If KostenArt > 0 Then
                AddValue(Trim(Format(KostenArt, "0")), 2)
            Else
                AddValue("", 100)
            End If

            If VerpackMenge > 0 Then
                AddValue(Trim(Format(VerpackMenge, "0")), 5)
            Else
                AddValue("", 100)
            End If
            AddValue(Ref_Ersteller, 4)

            AddValue(Referenznummer, 17)

            fs.WriteLine(strLine)
            strLine = ""
        End Sub
        ''' <summary>
        ''' Writes a C line with the fixed marker ARBEIT-1. The unit value is multiplied by 10 and
        ''' rounded, so 2.5 becomes "25". The flush uses WriteTE(True), so text-line numbering
        ''' restarts afterwards.
        ''' </summary>
        Private Sub Add_C_Satz_Arbeit(ByVal Vkz As String, ByVal ArtNr As String, ByVal Merker2 As Byte, ByVal Merker3 As Byte, ByVal EINHEIT As Double)
            '-Add Text for Sonderinformationenatz
            WriteD()
            WriteTE(True)
            WriteP()

            strLine = ""
            AddValue("C", 100)
            AddValue(Vkz, 100)
            AddValue("ARBEIT-1", 100)
            AddValue(ArtNr, 15)

            AddValue(Trim(Str(Merker2)), 100)
            AddValue(Trim(Str(Merker3)), 100)

            AddValue(Format(EINHEIT * 10, "0"), 100)


            fs.WriteLine(strLine)
            strLine = ""
        End Sub
        ''' <summary>
        ''' Collects D text entries per article instead of writing them. When the pending collection
        ''' belongs to another article number, it is written out together with T/E and P data, and a
        ''' new collection is started for ArtNr.
        ''' </summary>
        Private Sub Add_D_Satz(ByVal Vkz As String, ByVal ArtNr As String, ByVal TextKz As String, ByVal EinfügeTextNr As String, ByVal strText As String)

            ' TypeName returns "Nothing" for an unset object variable, which is how an empty
            ' buffer is detected here and in WriteD.
            If TypeName(objDSatz) <> "Nothing" Then
                If CStr(objDSatz("Artikelnummer")) <> ArtNr Then
                    WriteD()
                    WriteTE(True)
                    WriteP()
                    objDSatz = Nothing
                End If
            End If
            If TypeName(objDSatz) = "Nothing" Then
                objDSatz = New Collection
                objDSatz.Add(Vkz, "VKZ")
                objDSatz.Add(ArtNr, "Artikelnummer")
            End If

            ' Index of the next entry: two fixed items plus three per entry, so a Count of 2 gives
            ' 1 and a Count of 5 gives 2.
            Dim intCount As Int32 = 1 + (objDSatz.Count - 2) \ 3
            objDSatz.Add(EinfügeTextNr, "TextNr" & intCount)
            objDSatz.Add(TextKz, "UKZ" & intCount)
            objDSatz.Add(strText, "Text" & intCount)

        End Sub

        ''' <summary>
        ''' Buffers one price entry with up to three discounts; when three entries are buffered,
        ''' they are written as one P line before the new one is added. Vkz must be "A" or "P";
        ''' otherwise a message is shown and Stop breaks into the debugger.
        ''' </summary>
        Private Sub Add_P_Satz(ByVal Vkz As String, ByVal ArtNr As String, ByVal PKZ As Byte, ByVal Preis As Double, ByVal R_KZ1 As Byte, ByVal R1 As Object, ByVal R_KZ2 As Byte, ByVal R2 As Object, ByVal R_KZ3 As Byte, ByVal R3 As Object)
            If intPCount = 3 Then WriteP()

            P_Satz.Satzart = "P"
            If (Vkz <> "A") And (Vkz <> "P") Then
                MsgBox("P-Satz. Ungültiges Preiskennzeichen übergeben")
                Stop
            End If
            P_Satz.Vkz = Vkz
            intPCount += 1
            With P_Satz.Artikel(intPCount - 1)
                .ArtNr = ArtNr
                .PKZ = PKZ
                .Preis = Preis
                If R_KZ1 > 0 Then
                    .Rabatt(0).Kennzeichen = Format(R_KZ1, "0")
                    ' Kind 1 stores the value times -100 as four digits, so -0.25 gives "0025".
                    ' Kind 2 stores it times 1000, so 1.25 gives "1250". Kind 3 writes it rounded
                    ' to a whole number. A kind of 0 leaves the slot's mark empty.
                    Select Case R_KZ1
                        Case 0
                            .Rabatt(0).Rabatt = CStr(R1)
                        Case 1
                            .Rabatt(0).Rabatt = Format((CDbl(R1) * -100), "0000")
                        Case 2
                            .Rabatt(0).Rabatt = Format((CDbl(R1) * 1000), "0000")
                        Case 3
                            .Rabatt(0).Rabatt = Format(R1, "0")
                    End Select
                Else
                    .Rabatt(0).Kennzeichen = ""
                End If
                If R_KZ2 > 0 Then
                    .Rabatt(1).Kennzeichen = Format(R_KZ2, "0")
                    Select Case R_KZ2
                        Case 0
                            .Rabatt(1).Rabatt = CStr(R2)
                        Case 1
                            .Rabatt(1).Rabatt = Format((CDbl(R2) * -100), "0000")
                        Case 2
                            .Rabatt(1).Rabatt = Format((CDbl(R2) * 1000), "0000")
                        Case 3
                            .Rabatt(1).Rabatt = Format(R2, "0")
                    End Select
                Else
                    .Rabatt(1).Kennzeichen = ""
                End If
                If R_KZ3 > 0 Then
                    .Rabatt(2).Kennzeichen = Format(R_KZ3, "0")
                    Select Case R_KZ3
                        Case 0
                            .Rabatt(2).Rabatt = CStr(R3)
                        Case 1
                            .Rabatt(2).Rabatt = Format((CDbl(R3) * -100), "0000")
                        Case 2
                            .Rabatt(2).Rabatt = Format((CDbl(R3) * 1000), "0000")
                        Case 3
                            .Rabatt(2).Rabatt = Format(R3, "0")
                    End Select
                Else
                    .Rabatt(2).Kennzeichen = ""
                End If
            End With

        End Sub

        ''' <summary>
        ''' Writes one P line for all three slots and resets the count. Each slot has its article
        ''' number, then eight more fields: with PKZ above 0, the PKZ, the price in cents and three
        ''' kind/value pairs, using empty pairs for unset discounts; with PKZ 0, eight empty fields.
        ''' </summary>
        Private Sub WriteP()
            Dim intCount As Int32
            Dim intCount2 As Int32

            If intPCount > 0 Then
                AddValue("P", 100)
                AddValue(P_Satz.Vkz, 100)
                For intCount = 0 To 2
                    With P_Satz.Artikel(intCount)
                        AddValue(.ArtNr, 15)

                        If .PKZ > 0 Then
                            AddValue(Format(.PKZ, "0"), 100)
                            AddValue(Format((.Preis * 100), "0"), 8)

                            For intCount2 = 0 To 2
                                If .Rabatt(intCount2).Kennzeichen <> "" Then
                                    AddValue(.Rabatt(intCount2).Kennzeichen, 100)


                                    AddValue(.Rabatt(intCount2).Rabatt, 4)
                                Else
                                    AddValue("", 100)
                                    AddValue("", 100)
                                End If
                            Next intCount2
                        Else
                            For intCount2 = 1 To 8
                                AddValue("", 100)
                            Next
                        End If
                    End With
                Next intCount
                fs.WriteLine(strLine)
                strLine = ""
                intPCount = 0
            End If
        End Sub

        ''' <summary>
        ''' Appends a long-text line under text number LangTextNr, numbered one above the last line
        ''' number.
        ''' </summary>
        Private Sub Add_T_Satz(ByVal Vkz As String, ByVal LangTextNr As String, ByVal Text As String)

            Add_TE_Satz("T", Vkz, LangTextNr, intLastZeilenNr + 1, Text)
        End Sub
        Private Sub Add_E_Satz(ByVal Vkz As String, ByVal EinfügeTextNr As String, ByVal Text As String)

            Add_TE_Satz("E", Vkz, EinfügeTextNr, intLastZeilenNr + 1, Text)
        End Sub
        ''' <summary>
        ''' Buffers text lines two per record and writes pending P data first. A different text
        ''' number or kind writes the buffered record and restarts numbering at 1. A full buffer is
        ''' written before the new line is stored.
        ''' </summary>
        Private Sub Add_TE_Satz(ByVal Satzart As String, ByVal Vkz As String, ByVal TextNr As String, ByVal ZeilenNr As Int32, ByVal TextZeile As String)
            WriteP()
            strLine = ""

            If (intTECount > 0) And ((TextNr <> TE_Satz.TextNr) Or (Satzart <> TE_Satz.Satzart)) Then
                WriteTE()
                intLastZeilenNr = 1
            Else
                intLastZeilenNr = ZeilenNr
            End If

            If intTECount = 2 Then WriteTE()

            intTECount = intTECount + 1

            TE_Satz.Satzart = Satzart
            TE_Satz.Vkz = Vkz
            TE_Satz.TextNr = TextNr

            TE_Satz.TextFeld(intTECount - 1).TextZeile = TextZeile
            TE_Satz.TextFeld(intTECount - 1).ZeilenNr = intLastZeilenNr

        End Sub

        ''' <summary>
        ''' Writes pending D entries two per line, each entry as two-digit index, UKZ, text number
        ''' and text; after an odd last entry, four empty fields fill the line. Example: three
        ''' entries give two lines, and the second holds "03" and four empty fields. The collection
        ''' is dropped afterwards.
        ''' </summary>
        Private Sub WriteD()
            Dim intCount As Int32
            Dim I As Int32

            If TypeName(objDSatz) <> "Nothing" Then
                intCount = 1
                Do While intCount <= (objDSatz.Count - 2) \ 3
                    strLine = ""
                    AddValue("D", 100)
                    AddValue(objDSatz("VKZ"), 100)

                    AddValue(objDSatz("Artikelnummer"), 100)

                    AddValue(Format(intCount, "00"), 100)
                    AddValue(objDSatz("UKZ" & intCount), 100)
                    AddValue(objDSatz("TextNr" & intCount), 100)
                    AddValue(objDSatz("Text" & intCount), 100)
                    intCount = intCount + 1
                    If intCount <= (objDSatz.Count - 2) \ 3 Then
                        AddValue(Format(intCount, "00"), 100)
                        AddValue(objDSatz("UKZ" & intCount), 100)
                        AddValue(objDSatz("TextNr" & intCount), 100)
                        AddValue(objDSatz("Text" & intCount), 100)
                    Else
                        For I = 1 To 4
                            AddValue("", 100)
                        Next
                    End If
                    intCount = intCount + 1

                    fs.WriteLine(strLine)
                Loop
                objDSatz = Nothing
            End If

        End Sub

        ''' <summary>
        ''' Writes the buffered text record when it has lines and a text number: kind, mark, text
        ''' number, then for each line its number and its text cut to 40 characters. An unused
        ''' second line becomes three empty fields. A buffer without a text number is dropped
        ''' unwritten. ResetZeilenNr also restarts numbering for the next text.
        ''' </summary>
        Private Sub WriteTE(Optional ByVal ResetZeilenNr As Boolean = False)
            Dim I As Byte

            If intTECount > 0 Then
                If TE_Satz.TextNr <> "" Then
                    AddValue(TE_Satz.Satzart, 1)
                    AddValue(TE_Satz.Vkz, 1)
                    AddValue(Trim(TE_Satz.TextNr), 8)
                    AddValue("", 100)
                    AddValue(Trim(Str(TE_Satz.TextFeld(0).ZeilenNr)), 100)
                    AddValue("", 100)

                    AddValue(Trim(TE_Satz.TextFeld(0).TextZeile), 40)

                    If TE_Satz.TextFeld(1).ZeilenNr > 0 Then
                        AddValue(Trim(Str(TE_Satz.TextFeld(1).ZeilenNr)), 100)
                        AddValue("", 100)
                        AddValue(TE_Satz.TextFeld(1).TextZeile, 40)
                    Else
                        AddValue("", 100)
                        AddValue("", 100)
                        AddValue("", 100)
                    End If

                    fs.WriteLine(strLine)

                    ' Both line slots are cleared so a one-line record that follows does not carry
                    ' an old second line.
                    For I = 0 To 1
                        TE_Satz.TextFeld(I).ZeilenNr = 0
                        TE_Satz.TextFeld(I).TextZeile = ""
                    Next I
                    intTECount = 1

                    TE_Satz.TextNr = ""
                    If ResetZeilenNr Then
                        intLastZeilenNr = 0
                    End If
                    strLine = ""
                End If
                intTECount = 0
            End If
        End Sub

        ''' <summary>
        ''' Appends a field to strLine. It removes Chr(0) and turns ";" into ":" because ";"
        ''' separates fields, keeps at most MaxLen characters and adds ";". Example:
        ''' AddValue("12;345", 4) appends "12:3;". Callers pass 100 where no field width applies.
        ''' </summary>
        Private Sub AddValue(ByVal strValue As String, Optional ByVal MaxLen As Int32 = 100)
            Dim strAlterValue As String

            Do
                ' Remove unwanted characters
                strAlterValue = strValue
                strValue = Replace(strValue, Chr(0), "")      '-nullstring
                strValue = Replace(strValue, ";", ":")  '-Semikolon
            Loop While strValue <> strAlterValue

            ' An empty strLine marks a new line, so the field counter restarts.
            If strLine = "" Then intInfoCount = 0
            strLine = strLine & UtilString.Left(strValue, MaxLen) & ";"
            intInfoCount = intInfoCount + 1

        End Sub

        ''' <summary>
        ''' Builds the file for the dealer-code and order-number ranges. It checks the bounds, reads
        ''' matching articles sorted by HKZ and BestellNr, writes the header and the per-article
        ''' records, closes the file and offers to open its folder. Nothing is written when a range
        ''' is inverted, the file name is empty or no article matches.
        ''' </summary>
        Public Sub DatanormDateiErzeugen()

            Dim strBedingung(1) As String
            Dim strAlternativeArtikelNr As String
            Dim strBedingungAll As String
            Dim blnBedingung As Boolean
            Dim strText As String
            Dim MerkHändler As String
            Dim strLangTextNummern As String = ""
            Dim dblPreis As Double
            Dim bytPreisKZ As Byte
            Dim bytPreisEinheit As Byte
            Dim bytTextKZ1 As Byte
            Dim bytTextKZ2 As Byte
            Dim Artikel_Tabelle As DataTable
            Dim datVorlaufdatum As Date = Date.Today
            Dim NeueDatei As String
            Dim strNeueDatei As String
            Dim blnOk As Boolean = True

            If m_blnBeimExport Then
                Exit Sub
            End If
            ' A range with only one bound becomes a one-sided condition. With both bounds the
            ' lower one must not exceed the upper one, compared case-insensitively; otherwise
            ' blnOk stops the export. Example: Von "A" and Bis "C" give (HKZ >='A') AND (HKZ
            ' <='C').
            If (IsStringLeer(m_VonHKZ) And IsStringLeer(m_BisHKZ)) = False Then
                If IsStringLeer(m_VonHKZ) Then
                    strBedingung(0) = "HKZ <='" & Replace(m_BisHKZ, "'", "''") & "'"
                ElseIf IsStringLeer(m_BisHKZ) Then
                    strBedingung(0) = "HKZ >='" & Replace(m_VonHKZ, "'", "''") & "'"
                Else
                    If m_VonHKZ <= m_BisHKZ Then
                        strBedingung(0) = "(HKZ >='" & Replace(m_VonHKZ, "'", "''") & "') AND (HKZ <='" & Replace(m_BisHKZ, "'", "''") & "')"
                    Else
                        EvrovanMsgBox.Show("[Von HKZ] muß kleiner als [Bis HKZ] sein!")
                        blnOk = False
                    End If
                End If
            End If
            If (IsStringLeer(m_VonBestellNummer) And IsStringLeer(m_BisBestellNummer)) = False Then
                If IsStringLeer(m_VonBestellNummer) Then
                    strBedingung(1) = "BestellNr <='" & Replace(m_BisBestellNummer, "'", "''") & "'"
                ElseIf IsStringLeer(m_BisBestellNummer) Then
                    strBedingung(1) = "BestellNr >='" & Replace(m_VonBestellNummer, "'", "''") & "'"
                Else
                    If m_VonBestellNummer <= m_BisBestellNummer Then
                        strBedingung(1) = "(BestellNr >='" & Replace(m_VonBestellNummer, "'", "''") & "') AND (BestellNr <='" & Replace(m_BisBestellNummer, "'", "''") & "')"
                    Else
                        EvrovanMsgBox.Show("[Von BestellNr] muß kleiner als [Bis BestellNr] sein!")
                        blnOk = False
                    End If
                End If
            End If

            ' Joins both conditions with AND. With no bounds strBedingungAll stays Nothing, which
            ' concatenates as an empty string, so all articles are read.
            If (strBedingung(0) <> "") Or (strBedingung(1) <> "") Then
                If strBedingung(0) = "" Then
                    strBedingungAll = "WHERE " & strBedingung(1)
                ElseIf strBedingung(1) = "" Then
                    strBedingungAll = "WHERE " & strBedingung(0)
                Else
                    strBedingungAll = "WHERE " & strBedingung(0) & " AND " & strBedingung(1)
                End If
            End If

            If blnOk Then
                NeueDatei = m_Dateiname
                If NeueDatei <> "" Then
                    blnBedingung = False
                    Dim intRowCount As Int32 = 0
                    Dim IntLastrow As Int32
                    Artikel_Tabelle = Artikel_SqlConnector.SqlConnector.GetData("SELECT Artikel.* FROM Artikel " & strBedingungAll & " ORDER BY Artikel.HKZ, Artikel.BestellNr")
                    IntLastrow = Artikel_Tabelle.Rows.Count - 1
                    If IntLastrow >= 0 Then
                        With Artikel_Tabelle
                            ' The re-entry flag stays set only while the rows are processed.
                            m_blnBeimExport = True
                            strNeueDatei = "001"
                            MerkHändler = ""
                            Do While intRowCount <= IntLastrow


                                ' Create opens the file and AddVorlauf writes the header.
                                ' [HAENDLER] in each of the three header texts is replaced,
                                ' ignoring case, by the row's Hkz. The list of used long-text keys
                                ' restarts with the file.
                                If (Not blnBedingung And MerkHändler = "") Or (MerkHändler <> CStr(.Rows(intRowCount).Item("Hkz")) And blnBedingung) Then
                                    MerkHändler = MerkHändler <> .Rows(intRowCount).Item("Hkz")

                                    Create()
                                    AddVorlauf(datVorlaufdatum, Replace(UtilString.NZ(Me.m_VorlaufZeile1), "[HAENDLER]", CStr(.Rows(intRowCount).Item("Hkz")), 1, -1, CompareMethod.Text), Replace(UtilString.NZ(Me.m_VorlaufZeile2), "[HAENDLER]", CStr(.Rows(intRowCount).Item("Hkz")), 1, -1, CompareMethod.Text), Replace(UtilString.NZ(Me.m_VorlaufZeile3), "[HAENDLER]", CStr(.Rows(intRowCount).Item("Hkz")), 1, -1, CompareMethod.Text), "EUR")
                                    strLangTextNummern = ""
                                End If

                                Dim MatchCodeBis4Aktiv As Boolean = False

                                ' TabellenManagen here is the nested subclass; it is keyed by the
                                ' row's Nummer, Hkz and BestellNr to fetch the article text.
                                Dim Tabellen_Man As New TabellenManagen
                                Tabellen_Man.Ident = .Rows(intRowCount).Item("Nummer")
                                Tabellen_Man.Hkz = .Rows(intRowCount).Item("Hkz")
                                Tabellen_Man.BestellNr = .Rows(intRowCount).Item("BestellNr")

                                strText = Tabellen_Man.ArtikelText(TextArt_Artikel.ArtikelText, True)
                                Dim LangTextMerk As Boolean = Not IsStringLeer(strText)
                                ' Semicolons are replaced so they cannot split fields, and RTF is
                                ' turned into plain text through a rich text box. Line breaks are
                                ' then flattened, and the text goes to FlattenString with width 40
                                ' and vbCrLf as separator.
                                strText = Replace(strText, ";", ":")
                                If IsRTFText(strText) Then
                                    Dim RTBox As New Quatero.Controls.Evrovan_RichTextBox
                                    RTBox.Rtf = strText
                                    strText = UtilString.NZ(RTBox.Text)
                                End If
                                strText = Replace(strText, Chr(10), " ")
                                strText = Replace(strText, Chr(13), "")
                                '-Text
                                strText = FlattenString(strText, 40, vbCrLf, ",.;:-?!")
                                strAlternativeArtikelNr = ""

                                ' An article with long text or Text3 gets text flags 1 and 1 and a
                                ' long-text key from the first 8 characters of its order number.
                                ' The key is made unique within the file: while ";key;" is already
                                ' in strLangTextNummern, IncString advances it. Example:
                                ' "ABCDEFGH1" and "ABCDEFGH2" both start as "ABCDEFGH", so the
                                ' second article gets the IncString result.
                                If LangTextMerk Or Not IsStringLeer(.Rows(intRowCount).Item("Text3")) Then
                                    If Not MatchCodeBis4Aktiv Then
                                        bytTextKZ1 = 1
                                        bytTextKZ2 = 1
                                        strAlternativeArtikelNr = UtilString.Left(UtilString.NZ(.Rows(intRowCount).Item("BestellNr")), 8)
                                        Do While InStr(strLangTextNummern, ";" & strAlternativeArtikelNr & ";", CompareMethod.Text) > 0
                                            strAlternativeArtikelNr = IncString(strAlternativeArtikelNr)
                                        Loop
                                        strLangTextNummern = strLangTextNummern & ";" & strAlternativeArtikelNr & ";"
                                    Else
                                        If LangTextMerk Or Not IsStringLeer(.Rows(intRowCount).Item("Text3")) Then
                                            bytTextKZ1 = 3
                                            bytTextKZ2 = 0
                                        End If
                                    End If
                                Else
                                    bytTextKZ1 = 0
                                    bytTextKZ2 = 0
                                End If

                                '-Preis
                                bytPreisKZ = 0
                                dblPreis = 0

                                ' A non-zero Netto price is written with price flag 2; otherwise
                                ' Brutto is written with flag 1, and a missing Brutto counts as 0.
                                If UtilDouble.NZ(.Rows(intRowCount).Item("Netto")) <> 0 Then
                                    dblPreis = .Rows(intRowCount).Item("Netto")
                                    bytPreisKZ = 2
                                Else
                                    dblPreis = UtilDouble.NZ(.Rows(intRowCount).Item("Brutto"))
                                    bytPreisKZ = 1
                                End If

                                '-Preiseinheit
                                bytPreisEinheit = 0
                                ' PreisPer values 1, 10, 100 and 1000 map to price units 0 to 3;
                                ' any other value keeps 0.
                                If Not IsStringLeer(.Rows(intRowCount).Item("PreisPer")) Then
                                    Select Case UtilString.NZ(.Rows(intRowCount).Item("PreisPer"), 1)
                                        Case "1"
                                            bytPreisEinheit = 0
                                        Case "10"
                                            bytPreisEinheit = 1
                                        Case "100"
                                            bytPreisEinheit = 2
                                        Case "1000"
                                            bytPreisEinheit = 3
                                    End Select
                                End If

                                ' Both lines use mark "N"; the long-text key goes into the A line
                                ' so the T records written below can be matched to it.
                                Add_A_Satz("N", CStr(.Rows(intRowCount).Item("BestellNr")), bytTextKZ1, bytTextKZ2, UtilString.NZ(.Rows(intRowCount).Item("Text1")), UtilString.NZ(.Rows(intRowCount).Item("Text2")), bytPreisKZ, bytPreisEinheit, UtilString.NZ(.Rows(intRowCount).Item("MengenEinheit")), dblPreis, UtilString.NZ(.Rows(intRowCount).Item("RabattGr")), UtilString.NZ(.Rows(intRowCount).Item("HauptWarenGruppe")), strAlternativeArtikelNr)

                                Add_B_Satz("N", CStr(.Rows(intRowCount).Item("BestellNr")), UtilString.NZ(.Rows(intRowCount).Item("MatchCode")), UtilString.NZ(.Rows(intRowCount).Item("AlternativeArtikelNr")), UtilString.NZ(.Rows(intRowCount).Item("KatalogSeite")), CByte(UtilInt.NZ(.Rows(intRowCount).Item("CU"), 0)), UtilInt.NZ(.Rows(intRowCount).Item("CU_Kz")), UtilDouble.NZ(.Rows(intRowCount).Item("CU_Gewicht")), UtilString.NZ(.Rows(intRowCount).Item("EuroArtikelNr")), UtilString.NZ(.Rows(intRowCount).Item("AnbindungsNr")), UtilString.NZ(.Rows(intRowCount).Item("UnterWarenGruppe")), 0, 0, "", "")

                                ' With long text, the text is written line by line as T records
                                ' under the long-text key. The loop ends only when CutBeforeChar
                                ' has consumed strText, and WriteTE(True) then writes the rest and
                                ' restarts numbering. Without long text but with Text3, Text2 and
                                ' Text3 go out as two D entries of kind "F".
                                If LangTextMerk And Not MatchCodeBis4Aktiv Then
                                    Do While strText <> ""
                                        Add_T_Satz("N", strAlternativeArtikelNr, CutBeforeChar(strText, vbCrLf, "l"))
                                    Loop
                                    WriteTE(True)
                                Else
                                    If Not IsStringLeer(.Rows(intRowCount).Item("Text3")) Then
                                        Add_D_Satz("N", CStr(.Rows(intRowCount).Item("BestellNr")), "F", "", UtilString.NZ(.Rows(intRowCount).Item("Text2")))
                                        Add_D_Satz("N", CStr(.Rows(intRowCount).Item("BestellNr")), "F", "", UtilString.NZ(.Rows(intRowCount).Item("Text3")))
                                        WriteD()
                                    End If

                                End If
                                intRowCount += 1
                            Loop
                        End With
                        m_blnBeimExport = False

                        ' CloseFile writes whatever is still buffered; after that the user may
                        ' open the file's folder in Explorer.
                        CloseFile()
                        If EvrovanMsgBox.Show("Die Datei: " & m_Dateiname & " wurde erzeugt", EvrovanMsgBoxStyle.ButtonYesNo, "Ordner öffnen", "Ordner nicht öffnen", "Datanormdatei erzeugt") = MsgBoxResult.Yes Then
                            Shell("explorer """ & UtilString.GetPathName(m_Dateiname) & """", AppWinStyle.NormalFocus)
                        End If
                    End If

                End If
            End If
        End Sub


#End Region

        ''' <summary>
        ''' Stores the target file name and sizes the text-line buffer; all other state starts at
        ''' its default.
        ''' </summary>
        Public Sub New(ByVal Dateiname As String)

            m_Dateiname = Dateiname
            intFileNr = 0
            ReDim TE_Satz.TextFeld(10)

        End Sub

    End Class

    ''' <summary>
    ''' Writes article exports for one dealer to m_Dateiname: either a delimited file with the
    ''' columns of an export definition or a fixed-width labour-minutes file. Both methods first ask
    ''' SchonDaUndWeiter about the file and stop when it returns False.
    ''' </summary>
    Public Class Export
        Inherits DatenHandling_Tools

        Private m_HKZ As String
        Private m_VonBestellNummer As String
        Private m_BisBestellNummer As String
        Private m_Dateiname As String
        ''' <summary>
        ''' Multiplier for labour minutes; the constructor sets it to 1.
        ''' </summary>
        Private m_Faktor As Double
        ''' <summary>
        ''' Folder opened in Explorer after an export when the user agrees.
        ''' </summary>
        Private m_DateiOrdner As String

        ''' <summary>
        ''' Reads the flagged field names of export definition ExportNummer in ID order. It then
        ''' selects those columns for the dealer and order-number range and writes a header line
        ''' plus one line per article.
        ''' </summary>
        Public Sub ExportAllgemein(ByVal ExportNummer As Int64)
            Dim strFelder As String
            Dim R_Exportfelder As DataTable
            Dim R_Exportinhalt As DataRow
            Dim obDatenHandling_Tools As New Artikel.Daten.Datenhandling_Tools
            Dim strSql As String

            If obDatenHandling_Tools.SchonDaUndWeiter(m_Dateiname, False) Then
                'Felder Besorgen
                R_Exportfelder = Artikel_SqlConnector.SqlConnector.GetData("SELECT FELDNAME From Artikel_ExportFelder WHERE " & _
                                                                "ExportNummer=" & ExportNummer & " AND Exportieren<>0 Order By ID")

                Dim strTrennzeichen As String
                strTrennzeichen = Artikel_SqlConnector.SqlConnector.DLookUp("Trennzeichen", "Artikel_ExportKopf", "Nummer=" & ExportNummer)
                ' An empty separator in the export header falls back to ";".
                If IsStringLeer(strTrennzeichen) Then
                    strTrennzeichen = ";"
                End If

                ' With no flagged fields, no file is opened.
                If R_Exportfelder.Rows.Count > 0 Then
                    Dim sw As System.IO.StreamWriter = New System.IO.StreamWriter(m_Dateiname)
                    Dim strResultString As String = ""
                    Dim strAktuelleZeile As String
                    For Each R_Exportinhalt In R_Exportfelder.Rows
                        strResultString &= UtilString.NZ(R_Exportinhalt.Item("FeldName"), "") & ","
                    Next
                    R_Exportfelder.Clear()
                    Dim intCount As Int32
                    intCount = Len(strResultString)
                    ' The field list is joined with commas for the SELECT and the last comma is
                    ' cut off. Example: BestellNr and Text1 give "BestellNr,Text1". The header
                    ' line then reads "BestellNr;Text1", always with ";" whatever the separator
                    ' is.
                    strResultString = UtilString.Left(strResultString, intCount - 1) 'letztes Komma weg schnibbeln
                    strSql = "SELECT " & strResultString & " FROM Artikel WHERE HKZ='" & Replace(m_HKZ, "'", "''") & "'"
                    strSql &= " AND BestellNr>='" & Replace(m_VonBestellNummer, "'", "''") & "' AND Bestellnr <='" & Replace(m_BisBestellNummer, "'", "''") & "'"
                    R_Exportfelder = Artikel_SqlConnector.SqlConnector.GetData(strSql)

                    strResultString = Replace(strResultString, ",", ";")
                    sw.WriteLine(strResultString)

                    ' Each value, with null written as empty, is followed by the separator, and
                    ' the last separator is removed; with separator "|", a row could read
                    ' "A100|Schraube".
                    For Each R_Exportinhalt In R_Exportfelder.Rows
                        strAktuelleZeile = ""
                        For Each MyColumnName As DataColumn In R_Exportfelder.Columns
                            strAktuelleZeile &= UtilString.NZ(R_Exportinhalt.Item(MyColumnName.ColumnName), "") & strTrennzeichen
                        Next
                        intCount = Len(strAktuelleZeile)
                        strAktuelleZeile = UtilString.Left(strAktuelleZeile, intCount - 1)
                        sw.WriteLine(strAktuelleZeile)
                    Next
                    sw.Close()
                    If EvrovanMsgBox.Show("Export Datei: " & m_Dateiname & " wurde erzeugt. Möchten Sie den Ordner jetzt öffnen.", EvrovanMsgBoxStyle.ButtonYesNo, "Ordner anzeigen", "Beenden", "Lohnminutendatei erstellen") = MsgBoxResult.Yes Then
                        Shell("explorer """ & m_DateiOrdner & """", AppWinStyle.NormalFocus)
                    End If
                End If
            End If
        End Sub
        ''' <summary>
        ''' Writes the dealer's non-zero labour minutes, own or external depending on MinutenArt, as
        ''' fixed-width lines of up to six entries.
        ''' </summary>
        Public Sub LohnminutenDateiErstellen()
            Dim obDatenHandling_Tools As New Artikel.Daten.Datenhandling_Tools
            Dim strSql As String
            Dim Artikel_Tabelle As DataTable

            If obDatenHandling_Tools.SchonDaUndWeiter(m_Dateiname, False) Then
                ' MinutenArt Eigen reads EigeneLohnminuten; any other value, including the unset
                ' default 0, reads LohnMinuten.
                If Me.MinutenArt = eMinutenArt.Eigen Then
                    strSql = "SELECT DISTINCT HKZ, BestellNr, EigeneLohnminuten as LohnMin FROM Artikel WHERE HKZ=@HKZ AND isnull(EigeneLohnminuten,0)<>0"
                Else
                    strSql = "SELECT DISTINCT HKZ, BestellNr, LohnMinuten as LohnMin FROM Artikel WHERE HKZ=@HKZ AND isnull(LohnMinuten,0)<>0"
                End If

                Try
                    Dim SqlCmd As SqlClient.SqlCommand
                    SqlCmd = SqlConnect.CreateSqlCommand
                    SqlCmd.CommandType = CommandType.Text
                    SqlCmd.CommandTimeout = 7200
                    SqlCmd.CommandText = strSql
                    SqlCmd.Parameters.AddWithValue("@HKZ", m_HKZ)


                    Artikel_Tabelle = Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)
                    ' When NumLeer judges the row count empty, the user is told and no file is
                    ' written.
                    If Basis.Datentypen.UtilInt.NumLeer(Artikel_Tabelle.Rows.Count) Then
                        EvrovanMsgBox.Show("Es konnten bei dem ausgewählten Händler leider keine Lohnminuten gefunden werden")
                        Exit Sub
                    End If
                    Dim IntZeile As Int32
                    Dim Intmax As Int64

                    Dim strZeile As String
                    Dim strZeile2 As String
                    Dim Zeile As Int32 = 0
                    Dim LohnMinuten As Int32
                    Dim sw As System.IO.StreamWriter = New System.IO.StreamWriter(m_Dateiname)

                    Intmax = Artikel_Tabelle.Rows.Count
                    Do
                        strZeile = ""
                        strZeile2 = ""
                        For IntZeile = 0 To 5
                            ' Each entry is the order number padded to 15 characters, followed by
                            ' the minutes times 10 times Faktor, rounded by CInt and written as
                            ' five zero-padded digits. Example: 12 minutes with Faktor 1 give 120,
                            ' written "00120".
                            LohnMinuten = CInt(UtilInt.NZ(Artikel_Tabelle.Rows(Zeile).Item("LohnMin")) * 10 * m_Faktor)

                            strZeile2 &= String.Format("{0,-15:G}", Artikel_Tabelle.Rows(Zeile).Item("Bestellnr"))
                            strZeile2 &= String.Format("{0:00000}", (LohnMinuten))
                            Zeile += 1
                            ' Both loops stop after the last row, so 14 rows give lines of 6, 6
                            ' and 2 entries.
                            If Not Zeile < Intmax Then
                                Exit For
                            End If
                        Next
                        strZeile = strZeile & strZeile2
                        sw.WriteLine(strZeile)

                        If Not Zeile < Intmax Then
                            Exit Do
                        End If
                    Loop
                    sw.Close()
                    If EvrovanMsgBox.Show("Lohnminuten Datei: " & m_Dateiname & " wurde erzeugt. Möchten Sie den Ordner jetzt öffnen.", EvrovanMsgBoxStyle.ButtonYesNo, "Ordner anzeigen", "Beenden", "Lohnminutendatei erstellen") = MsgBoxResult.Yes Then
                        Shell("explorer """ & m_DateiOrdner & """", AppWinStyle.NormalFocus)
                    End If
                Catch ex As Exception
                    MsgBox("Fehler beim Lohnminuten erstellen:" & ex.ToString)
                End Try
            End If
        End Sub


        Public WriteOnly Property BisBestellNummer() As String
            Set(ByVal Value As String)
                m_BisBestellNummer = Value
            End Set
        End Property

        Public WriteOnly Property VonBestellNummer() As String
            Set(ByVal Value As String)
                m_VonBestellNummer = Value
            End Set
        End Property

        Public WriteOnly Property DateiOrdner() As String
            Set(ByVal Value As String)
                m_DateiOrdner = Value
            End Set
        End Property


        Public WriteOnly Property Dateiname() As String
            Set(ByVal Value As String)
                m_Dateiname = Value
            End Set
        End Property

        Public WriteOnly Property Faktor() As Double
            Set(ByVal Value As Double)
                m_Faktor = Value
            End Set
        End Property
        ''' <summary>
        ''' Selects which minutes column LohnminutenDateiErstellen reads.
        ''' </summary>
        Public Enum eMinutenArt
            Fremd = 1
            Eigen = 2
        End Enum

        Public Property MinutenArt As eMinutenArt

        Public WriteOnly Property HKZ() As String
            Set(ByVal Value As String)
                m_HKZ = Value
            End Set
        End Property


        ''' <summary>
        ''' Sets the dealer code and file name; Faktor starts at 1.
        ''' </summary>
        Public Sub New(ByVal HKZ As String, ByVal Dateiname As String)
            m_HKZ = HKZ
            m_Faktor = 1
            m_Dateiname = Dateiname
        End Sub
    End Class

    ''' <summary>
    ''' Adds nothing to its base class; inside Artikel_DatenHandling the name TabellenManagen refers
    ''' to this nested type.
    ''' </summary>
    Public Class TabellenManagen
        Inherits Quatero.Artikel.Daten.TabellenManagen

    End Class

    ''' <summary>
    ''' Runs procedure Artikel_EKRefArtikelInHauptArtikel with the number, purchase price, current
    ''' dealer code and reference number. It does so only when the global setting
    ''' Ref_EK_ÄnderungInHauptArtikelSchreiben is on; otherwise it does nothing.
    ''' </summary>
    Public Sub Artikel_EKRefArtikelInHauptArtikel(ByVal Nummer As Int32, _
                                                  ByVal Ek As Double, _
                                                   ByVal AktuelleHKZ As String, _
                                                  ByVal Refnummer As String)


        If VorgabenVerwalten.globalVorgaben.Ref_EK_ÄnderungInHauptArtikelSchreiben Then
            Dim CmdLoesche As New SqlCommand

            CmdLoesche.CommandTimeout = 10800
            CmdLoesche.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon()
            CmdLoesche.CommandType = CommandType.StoredProcedure
            CmdLoesche.CommandText = "Artikel_EKRefArtikelInHauptArtikel"

            CmdLoesche.Parameters.AddWithValue("@IN_Nummer", Nummer)
            CmdLoesche.Parameters.AddWithValue("@EK", Ek)
            CmdLoesche.Parameters.AddWithValue("@AktuelleHKZ", AktuelleHKZ)
            CmdLoesche.Parameters.AddWithValue("@RefNummer", Refnummer)


            CmdLoesche.ExecuteNonQuery()

        End If
    End Sub

    ''' <summary>
    ''' Sets the defaults: empty order-number range, stock articles included, no whole-dealer mode,
    ''' used articles kept, not all articles. Physical deletion is the opposite of the global
    ''' recycle-bin setting, and the cutoff date is parsed from a fixed string.
    ''' </summary>
    Private Sub Init()
        m_VonBestellNummer = ""
        m_BisBestellNummer = ""
        m_GanzenHändlerLöschen = False
        m_MitLagerLöschen = True
        m_PhysikalischLöschen = Not VorgabenVerwalten.globalVorgaben.ArtikelInPapierkorb
        Basis.Datentypen.UtilDate.StringToDate("01.01.2010", m_LöschenVorDatum)
        m_VerwendeteArtikelNichtLöschen = True
        m_AlleArtikelLöschen = False
    End Sub
    ''' <summary>
    ''' Both constructors set the dealer code before Init; the parameterless one uses an empty code.
    ''' </summary>
    Public Sub New()
        m_HKZ = ""
        Me.Init()
    End Sub
    Public Sub New(ByVal HKZ As String)
        m_HKZ = HKZ
        Me.Init()
    End Sub
End Class
