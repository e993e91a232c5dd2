' Completes the partial Adresse class with the extra Adressen columns, settings-based defaults,
' free-number search, deletion, the document folder and the search dialog. Nachlesen and Speichern
' each run the base version first, then read or write the extra columns of the same row, keyed by
' Nummer and Gruppe. Commands come from AdrConnect.SqlConnector. GetFreieNummerSuchen keeps its
' last result per group in the registry, so the next search starts from there. Löschen wraps
' LöschenInFiliale and turns an exception into False.
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

''' <summary>
''' The rest of the book-trade address: the columns the screens read beside the base data, the
''' defaults of a new address, searching, deleting and the document folder.
''' </summary>
Partial Public Class Adresse

    Public Sub New(ByVal Nummer As Integer, ByVal Gruppe As AdrGruppe, ByVal Eingrenzung As EingrenzungSuche)
        MyBase.New(Nummer, Gruppe, Eingrenzung)
    End Sub

    ''' <summary>
    ''' All eight properties are filled by Nachlesen. Speichern writes back only Website,
    ''' Mitgliedsnummer and the two remarks, so changes to the others are not stored here.
    ''' </summary>
    Public Property Meldung As String
    Public Property Website As String
    Public Property Mitgliedsnummer As String
    ''' <summary>
    ''' This property is stored in the column Bemerkung.
    ''' </summary>
    Public Property InterneBemerkung As String
    Public Property ExterneBemerkung As String
    Public Property DSGVO_Vom As Date
    Public Property Bankeinzug As Boolean
    Public Property AnzahlRückgaben As Integer

#Region "Lesen/Speichern"
    Public Overrides Sub Nachlesen()
        MyBase.Nachlesen()
        ' The whole row is read again after the base data. If no row is found, every property
        ' keeps its earlier value.
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT * FROM Adressen WHERE Nummer=@Nummer AND Gruppe=@Gruppe"
        cmd.Parameters.AddWithValue("@Nummer", m_Nummer)
        cmd.Parameters.AddWithValue("@Gruppe", CInt(m_Gruppe))
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData(cmd)
        If dt.Rows.Count = 0 Then Return
        Dim r As DataRow = dt.Rows(0)
        ' For a column the result lacks, Feld hands DBNull to the NZ helpers instead of failing.
        ' This lets a database without, say, DSGVO_Vom still load.
        Dim Feld = Function(Name As String) If(dt.Columns.Contains(Name), r(Name), DBNull.Value)
        Meldung = UtilString.NZ(Feld("Meldung"))
        Website = UtilString.NZ(Feld("Website"))
        Mitgliedsnummer = UtilString.NZ(Feld("Mitgliedsnummer"))
        InterneBemerkung = UtilString.NZ(Feld("Bemerkung"))
        ExterneBemerkung = UtilString.NZ(Feld("ExterneBemerkung"))
        DSGVO_Vom = UtilDate.NZ(Feld("DSGVO_Vom"))
        ' The value is read from the column named Bankeinzung, as the name stands.
        Bankeinzug = UtilBool.NZ(Feld("Bankeinzung"))
        AnzahlRückgaben = UtilInt.NZ(Feld("AnzahlRückgaben"))
    End Sub

    ''' <summary>Writes the base data, then the web site, membership number and both remarks.</summary>
    Public Overrides Function Speichern() As Boolean
        ' If the base save fails, the extra columns are not written.
        If Not MyBase.Speichern() Then Return False
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "UPDATE Adressen SET Website=@Website, Mitgliedsnummer=@Mitgliedsnummer, Bemerkung=@Bemerkung, ExterneBemerkung=@ExterneBemerkung WHERE Nummer=@Nummer AND Gruppe=@Gruppe"
        ' A property that is Nothing is stored as NULL, while an empty string is stored as an
        ' empty string.
        cmd.Parameters.AddWithValue("@Website", If(CObj(Website), DBNull.Value))
        cmd.Parameters.AddWithValue("@Mitgliedsnummer", If(CObj(Mitgliedsnummer), DBNull.Value))
        cmd.Parameters.AddWithValue("@Bemerkung", If(CObj(InterneBemerkung), DBNull.Value))
        cmd.Parameters.AddWithValue("@ExterneBemerkung", If(CObj(ExterneBemerkung), DBNull.Value))
        cmd.Parameters.AddWithValue("@Nummer", m_Nummer)
        cmd.Parameters.AddWithValue("@Gruppe", CInt(m_Gruppe))
        ' The result is True only when exactly one row was updated. A missing row gives 0 rows and
        ' so False.
        Return cmd.ExecuteNonQuery() = 1
    End Function

    ''' <summary>An empty selection row (AdressenUserdef) for this address.</summary>
    Public Function AnlegenSelektionLeerSatz() As Boolean
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        ' Only the two key columns are given; every other column takes its table default. The
        ' result is True when one row was inserted.
        cmd.CommandText = "INSERT INTO AdressenUserdef (AdrGruppe, AdrNummer) VALUES (@Gruppe, @Nummer)"
        cmd.Parameters.AddWithValue("@Gruppe", CInt(m_Gruppe))
        cmd.Parameters.AddWithValue("@Nummer", m_Nummer)
        Return cmd.ExecuteNonQuery() = 1
    End Function

    Public Shared Function Exists(ByVal Nummer As Integer, ByVal Gruppe As AdrGruppe) As Boolean
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT COUNT(*) FROM Adressen WHERE Nummer=@Nummer AND Gruppe=@Gruppe"
        cmd.Parameters.AddWithValue("@Nummer", Nummer)
        cmd.Parameters.AddWithValue("@Gruppe", CInt(Gruppe))
        ' COUNT(*) of the matching rows, passed through NZ; any count above zero means the address
        ' exists.
        Return UtilInt.NZ(cmd.ExecuteScalar()) > 0
    End Function
#End Region

#Region "Vorgabewerte"
    Public Function GetDefaultLand() As String
        ' An empty stored value also falls back to "D".
        Dim Land As String = VorgabeStr.GetVorgabewert("KundeDefaultLand", "D")
        Return If(UtilString.IsStringLeer(Land), "D", Land)
    End Function
    Public Function GetDefaultPLZ() As String
        ' The PLZ, Ort, Skonto and Zahlungsfrist defaults below pass their settings through
        ' unchanged, with "" or 0 as the fallback value.
        Return VorgabeStr.GetVorgabewert("KundeDefaultPLZ", "")
    End Function
    Public Function GetDefaultOrt() As String
        Return VorgabeStr.GetVorgabewert("KundeDefaultOrt", "")
    End Function
    Public Function GetDefaultSkonto() As Double
        Return VorgabeDouble.GetVorgabewert("KundeDefaultSkonto", 0)
    End Function
    Public Function GetDefaultSkontoFrist() As Integer
        Return VorgabeInt.GetVorgabewert("KundeDefaultSkontofrist", 0)
    End Function
    Public Function GetDefaultZahlungsFrist() As Integer
        Return VorgabeInt.GetVorgabewert("KundeDefaultZahlungsfrist", 0)
    End Function

    ''' <summary>Customer number plus the FiBu offset setting: 1234 with 10000 gives "11234"; others get "".</summary>
    Public Function GetFiBuKontoNrMitOffSet() As String
        ' Only the Kunde group gets an account number.
        If m_Gruppe <> AdrGruppe.Kunde Then Return ""
        Dim FibuOffs As String = VorgabeStr.GetVorgabewert("KundeFibuOffset", "")
        ' A non-numeric offset, including an empty setting, gives "" because IsNumeric("") is
        ' False.
        If Not IsNumeric(FibuOffs) Then Return ""
        Dim NeueFibuNr As Integer = m_Nummer + UtilInt.NZ(FibuOffs)
        Return If(NeueFibuNr > 0, CStr(NeueFibuNr), "")
    End Function

    ''' <summary>Gives the address its FiBu account number (number plus offset) when it has none.</summary>
    Public Function FibuKontoNummerVergeben() As Boolean
        ' An existing account number is kept, and the method returns False without writing.
        If Not UtilString.IsStringLeer(FiBuKontonummer) Then Return False
        Dim Nr As String = GetFiBuKontoNrMitOffSet()
        If Nr = "" Then Return False
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "UPDATE Adressen SET FibuKontonummer=@Fibu WHERE Nummer=@Nummer AND Gruppe=@Gruppe"
        cmd.Parameters.AddWithValue("@Fibu", Nr)
        cmd.Parameters.AddWithValue("@Nummer", m_Nummer)
        cmd.Parameters.AddWithValue("@Gruppe", CInt(m_Gruppe))
        ' The number of rows affected is not checked; the property takes the new number in any
        ' case.
        cmd.ExecuteNonQuery()
        FiBuKontonummer = Nr
        Return True
    End Function
#End Region

#Region "Nummern"
    ''' <summary>The first number from Nummer (0: the last one found, kept per group) that the group does not use.</summary>
    Public Function GetFreieNummerSuchen(Optional ByVal Nummer As Integer = 0) As Integer
        ' With no starting number given, the search starts from the registry value kept under a
        ' key per group, defaulting to 1.
        If Nummer <= 0 Then Nummer = RegistryInt.GetSetting(RegistrySection.WERTE_ALLGEMEIN, "Nummer" & m_Gruppe, 1)
        ' For example, a start of 5 where 5 and 6 exist yields 7. The free number itself is saved,
        ' not the one after it, so a second call before that number is used returns 7 again.
        Do While Exists(Nummer, m_Gruppe)
            Nummer += 1
        Loop
        RegistryInt.SaveSetting(RegistrySection.WERTE_ALLGEMEIN, "Nummer" & m_Gruppe, Nummer)
        Return Nummer
    End Function

    ''' <summary>Gives a copy the next free number of its group; False for a group without numbers.</summary>
    Private Function SetNeueNummer() As Boolean
        ' The Alle group has no numbers of its own; m_Nummer stays unchanged and the method
        ' returns False.
        If m_Gruppe = AdrGruppe.Alle Then Return False
        m_Nummer = GetFreieNummerSuchen()
        Return True
    End Function
#End Region

#Region "Löschen"
    Public Function Löschen() As Boolean
        ' This overload shows a message when deletion fails.
        Return Löschen(True)
    End Function

    ''' <summary>Deletes the address row; with MeldungAusgeben a failure is shown.</summary>
    Public Function Löschen(ByVal MeldungAusgeben As Boolean) As Boolean
        Try
            ' A fresh command is passed in. Any exception gives False, but a row that does not
            ' exist raises none, so that case still returns True.
            LöschenInFiliale(AdrConnect.SqlConnector.CreateSqlCommand, MeldungAusgeben)
            Return True
        Catch ex As Exception
            If MeldungAusgeben Then MsgBox("Die Adresse " & m_Nummer & " konnte nicht gelöscht werden." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Löschen")
            Return False
        End Try
    End Function

    ''' <summary>Deletes the address row through the given command (and so its connection).</summary>
    Public Sub LöschenInFiliale(ByVal cmd As SqlCommand, ByVal MeldungAusgeben As Boolean)
        ' Parameters are cleared so that a reused command does not carry old ones. Only the
        ' Adressen row is deleted; no related table is touched here.
        cmd.Parameters.Clear()
        cmd.CommandText = "DELETE FROM Adressen WHERE Nummer=@Nummer AND Gruppe=@Gruppe"
        cmd.Parameters.AddWithValue("@Nummer", m_Nummer)
        cmd.Parameters.AddWithValue("@Gruppe", CInt(m_Gruppe))
        cmd.ExecuteNonQuery()
    End Sub
#End Region

#Region "Suchen/Anzeigen"
    ''' <summary>Data folder of the address: Adressen, Lieferanten or Personal, then its number.</summary>
    Public Function GetDokumentenPfad() As String
        ' For example, Lieferant 17 gives DatenPfad\Lieferanten\17\ with the trailing separator,
        ' while any group other than Lieferant or Personal uses Adressen.
        Dim Ordner As String = If(m_Gruppe = AdrGruppe.Lieferant, "Lieferanten", If(m_Gruppe = AdrGruppe.Personal, "Personal", "Adressen"))
        Return IO.Path.Combine(App.ProgPfad.DatenPfad, Ordner, CStr(m_Nummer)) & IO.Path.DirectorySeparatorChar
    End Function

    Public Sub KarteAnzeigen()
        ' Null parts become empty, giving "Strasse, PLZ Ort".
        Dim Anschrift As String = UtilString.NZ(Strasse) & ", " & UtilString.NZ(PLZ) & " " & UtilString.NZ(Ort)
        Try
            ' The address is escaped so commas and spaces survive in the query. Any failure to
            ' start the browser shows the message instead of throwing.
            Process.Start("http://maps.google.com/maps?hl=de&q=" & Uri.EscapeDataString(Anschrift))
        Catch ex As Exception
            MsgBox("Ungültige URL", MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>One address of the group picked in the search dialog; Nothing when none was picked.</summary>
    Public Shared Function Suchen(ByVal Gruppe As AdrGruppe, Optional ByVal SuchWort As String = "") As Adresse
        ' Single-choice mode, without creating a new address. The result is Nothing on cancel or
        ' when no row was selected.
        Dim Auswahl As AdresseCollection = SuchenMehrfachAuswahl(Gruppe, SuchWort, False, False)
        If Auswahl Is Nothing OrElse Auswahl.Count = 0 Then Return Nothing
        ' Only the first entry is used, rebuilt with the requested group.
        Return New Adresse(Auswahl(0).Nummer, Gruppe)
    End Function

    ''' <summary>
    ''' Lists the addresses of the group whose search name, name or place contains SuchWort and
    ''' returns the ones marked (Nothing on cancel).
    ''' </summary>
    Public Shared Function SuchenMehrfachAuswahl(ByVal Gruppe As AdrGruppe, ByVal SuchWort As String, ByVal AnlegenErlauben As Boolean, ByVal MehrfachAuswahl As Boolean) As AdresseCollection
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        ' A match in any one of the three columns is enough. A row whose SuchName, Name1 and Ort
        ' are all NULL is never found.
        cmd.CommandText = "SELECT Nummer, SuchName, Name1, Ort FROM Adressen WHERE Gruppe=@Gruppe AND (SuchName LIKE @Wort OR Name1 LIKE @Wort OR Ort LIKE @Wort) ORDER BY SuchName"
        cmd.Parameters.AddWithValue("@Gruppe", CInt(Gruppe))
        ' The word is wrapped in % on both sides. An empty word gives '%%', which matches every
        ' row with a non-null column, and % or _ inside the word act as wildcards.
        cmd.Parameters.AddWithValue("@Wort", "%" & UtilString.NZ(SuchWort) & "%")
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData(cmd)
        Using frm As New Form With {.Text = "Adresse suchen", .Size = New Size(560, 420), .StartPosition = FormStartPosition.CenterScreen}
            Dim grd As New DataGridView With {.Dock = DockStyle.Fill, .DataSource = dt, .ReadOnly = True, .AllowUserToAddRows = False,
                                              .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = MehrfachAuswahl}
            Dim btnOK As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
            ' Docking is laid out from the last added control backwards, so the button takes the
            ' bottom edge before the grid fills the rest. Reversing the order would let the grid
            ' cover the button.
            frm.Controls.AddRange({grd, btnOK})
            frm.AcceptButton = btnOK
            ' Setting DialogResult on a modal form closes it, so a double click behaves like OK.
            AddHandler grd.CellDoubleClick, Sub() frm.DialogResult = DialogResult.OK
            If frm.ShowDialog() <> DialogResult.OK Then Return Nothing
            Dim Ergebnis As New AdresseCollection
            ' With MultiSelect off, this yields at most one row. With none selected, the
            ' collection is empty.
            For Each Zeile As DataGridViewRow In grd.SelectedRows
                Ergebnis.Add(New Adresse(UtilInt.NZ(Zeile.Cells("Nummer").Value), Gruppe))
            Next
            Return Ergebnis
        End Using
    End Function
#End Region

End Class
