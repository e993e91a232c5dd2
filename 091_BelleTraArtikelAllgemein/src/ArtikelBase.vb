' Holds one article record from the Artikel table together with the work built around it: loading
' and saving its fields, searching and picking articles, prices, bundle components, stock and
' order figures, supplier assignment by ISBN prefix, online catalogue queries and cover images.
' Most instance members work from ArtikelIdent; Nachlesen fills the fields from the database once
' and marks the object as read, and many methods call it first so they can run on an object
' created with only an ident. Shared overloads usually build a temporary instance from an ident
' and delegate to the instance method. Records are written by Speichern, which saves every field
' and then calls Notify_BestellbuchArtikelChanged; new records come from AnlegenLeerSatz, which
' inserts a row with a free number before saving. Existence and completeness are reported through
' the nested ArtikelExistResponse structure, and sales price groups are loaded lazily into the
' nested Preisgruppen class.
Imports Quatero.Basis

Public Class ArtikelBase
    Implements Basis.Interfaces.IBelletraArtikelAllgArtikelBase
    ''' <summary>
    ''' Cache for VK_Preisgruppen, where Nothing means not loaded yet. Nachlesen and Reload do not
    ''' reset it, so it keeps the values from the first access for the lifetime of the object.
    ''' </summary>
    Private m_VK_Preisgruppen As Preisgruppen
    ''' <summary>
    ''' Loads on first access only. The result is never Nothing afterwards, because LoadPreisGruppen
    ''' always assigns an object, with five zeros when no row exists.
    ''' </summary>
    Public ReadOnly Property VK_Preisgruppen As Preisgruppen
        Get
            If m_VK_Preisgruppen Is Nothing Then
                LoadPreisGruppen()
            End If
            Return m_VK_Preisgruppen
        End Get
    End Property
    ''' <summary>
    ''' Lade die Artikelpreisgruppen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadPreisGruppen()
        Dim dtPrisGruppen As DataTable
        ' Uses m_ArtikelIdent as it stands, so the ident must be set before VK_Preisgruppen is
        ' first read. An ident without a row in Artikel_Preisgruppen leaves all five groups at 0.
        dtPrisGruppen = ArtikelConnect.SqlConnector.GetData("SELECT * FROM Artikel_Preisgruppen WHERE ArtikelIdent=" & m_ArtikelIdent)
        If dtPrisGruppen.Rows.Count > 0 Then
            ' Only the first row is used. Null columns become 0 through UtilDouble.NZ, so
            ' Preisgruppen.Vorhanden stays False unless at least one group is above 0.
            m_VK_Preisgruppen = New Preisgruppen(Datentypen.UtilDouble.NZ(dtPrisGruppen.Rows(0)("VK_Gruppe1")), _
                                                 Datentypen.UtilDouble.NZ(dtPrisGruppen.Rows(0)("VK_Gruppe2")), _
                                                 Datentypen.UtilDouble.NZ(dtPrisGruppen.Rows(0)("VK_Gruppe3")), _
                                                 Datentypen.UtilDouble.NZ(dtPrisGruppen.Rows(0)("VK_Gruppe4")), _
                                                 Datentypen.UtilDouble.NZ(dtPrisGruppen.Rows(0)("VK_Gruppe5")))
        Else
            m_VK_Preisgruppen = New Preisgruppen(0, 0, 0, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Answers whether selling this article requires a down payment: either the article itself is
    ''' flagged as AnzahlungsArtikel or its Warengruppe has a non-zero Anzahlung column. Reads the
    ''' record first if that has not happened yet.
    ''' </summary>
    Public Function ArtikelBenötigtAnzahlung() As Boolean
        ' Nachlesen(False) only queries when the object has not been read; otherwise it works from
        ' the cached fields.
        If Not DatenGelesen Then Nachlesen(False)
        If Not DatenGelesen Then Return False

        ' The article flag decides without any database query.
        If AnzahlungsArtikel Then Return True

        If Not Datentypen.UtilString.IsStringLeer(Warengruppe) Then
            ' Single quotes in the group name are doubled before the name is inlined into the SQL
            ' text, so a group O'Neil is queried as 'O''Neil'. Any matching row with Anzahlung<>0
            ' is enough.
            Dim dtWG As DataTable = Quatero.Basis.Datenbank.SQLConnect.GetData("SELECT * FROM Warengruppen WHERE Warengruppe='" & Warengruppe.Replace("'", "''") & "' AND Anzahlung<>0")
            If dtWG.Rows.Count > 0 Then Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Records AufAdrNummer as the preferred supplier for the ISBN prefix that covers ISBN, in the
    ''' Artikel_Verlagszuweisung table. Existing prefix rows that match and whose address has the
    ''' same TypID as the target are reassigned. When none is reassigned and the target address is
    ''' not flagged isBarsortiment, a new prefix row is inserted. Every path, including errors,
    ''' returns 0.
    ''' </summary>
    Public Shared Function SetWunschLieferant(ISBN As String, _
                                VonAdrNummer As Integer, AufAdrNummer As Integer, Optional Rabatt As Double = 0) As Integer
        Try
            Dim TypIDAuf As Integer
            Dim isbnBarsortiment As String
            Dim dtVerlagOrAs As DataTable
            Dim drVerlagOrA As DataRow
            Dim VerlagszuweisungLesbar As String
            Dim rowVorh As Boolean
            Dim intMinLength As Integer

            ' Nothing happens unless the VerlagsZusammenschlussVerwenden setting is on.
            If Quatero.Basis.Datentypen.UtilBool.NZ(Vorgaben.VorgabeBool.GetVorgabewert("VerlagsZusammenschlussVerwenden", False)) Then
                ' Three lookups on the target address in address group 3: its isBarsortiment flag,
                ' its TypID and its SuchName, which becomes the stored display name.
                isbnBarsortiment = ArtikelConnect.SqlConnector.DLookUp("isBarsortiment", "Adressen", "Gruppe=" & 3 & " AND Nummer=" & AufAdrNummer)
                TypIDAuf = ArtikelConnect.SqlConnector.DLookUp("TypID", "Adressen", "Gruppe=" & 3 & " AND Nummer=" & AufAdrNummer)
                VerlagszuweisungLesbar = ArtikelConnect.SqlConnector.DLookUp("SuchName", "Adressen", "Gruppe=" & 3 & " AND Nummer=" & AufAdrNummer)
                rowVorh = False
                ' The shortest prefix length in the table. It bounds the LIKE filter, so only rows
                ' sharing that many leading characters are loaded.
                intMinLength = MinLängeErmitteln()
                ' Prefixes are compared without hyphens on both sides, so a hyphenated ISBN and a
                ' plain one find the same rows.
                ISBN = ISBN.Replace("-", "")
                ' Skips all work when no prefix length is known or when the target address is an
                ' isBarsortiment address. CBool needs the looked-up value to be convertible to
                ' Boolean.
                If Not Datentypen.UtilInt.NumLeer(intMinLength) AndAlso Not CBool(isbnBarsortiment) Then
                    ' Example: with ISBN 9783161484100 and a minimum length of 3 the filter is
                    ' LIKE '978%'. The exact match is decided in the loop, because the LIKE only
                    ' narrows by the shortest prefix length; rows arrive in descending text order.
                    dtVerlagOrAs = ArtikelConnect.SqlConnector.GetData("SELECT * FROM Artikel_Verlagszuweisung WHERE ISBNPräfix LIKE '" & Left(ISBN, intMinLength).Replace("'", "''") & "%'  ORDER BY Artikel_Verlagszuweisung.ISBNPräfix DESC")
                    If dtVerlagOrAs.Rows.Count > 0 Then
                        Dim ISBNTeilDT As String
                        Dim TypIDAussVerlagOrA As Integer
                        For Each drVerlagOrA In dtVerlagOrAs.Rows
                            If Not Datentypen.UtilString.IsStringLeer(drVerlagOrA.Item("ISBNPräfix")) Then
                                ISBNTeilDT = Replace(drVerlagOrA.Item("ISBNPräfix"), "-", "")

                                ' A row matches when its hyphen-free prefix equals the same number
                                ' of leading ISBN characters. For example, prefix 978-3-16 becomes
                                ' 978316 and matches 9783161484100.
                                If ISBNTeilDT = Left(ISBN, Len(ISBNTeilDT)) Then
                                    ' TypID of the address currently assigned to this prefix row.
                                    ' The row is only reassigned when this equals the TypID of the
                                    ' target.
                                    TypIDAussVerlagOrA = ArtikelConnect.SqlConnector.DLookUp("TypID", "Adressen", "Gruppe=" & 3 & " AND Nummer=" & Datentypen.UtilInt.NZ(drVerlagOrA.Item("AdressNummer")))
                                    Dim Verlagszuweisungsaktualisieren As String
                                    ' Base SET clause: moves the row to the target address and
                                    ' sets changed=1.
                                    Verlagszuweisungsaktualisieren = "AdressNummer=" & AufAdrNummer & ", changed=1"
                                    If TypIDAuf = TypIDAussVerlagOrA Then
                                        ' For TypID 1 the SuchName of the target goes into
                                        ' VerlagzusammenschlussBezeichnung, and for TypID 2 it
                                        ' goes into Bezeichnung. Other TypIDs get no name column.
                                        If (TypIDAuf = 1) Then
                                            Verlagszuweisungsaktualisieren = Verlagszuweisungsaktualisieren & ", VerlagzusammenschlussBezeichnung='" & Datentypen.UtilString.NZ(VerlagszuweisungLesbar).Replace("'", "''") & "'"
                                        End If
                                        If (TypIDAuf = 2) Then
                                            Verlagszuweisungsaktualisieren = Verlagszuweisungsaktualisieren & ", Bezeichnung='" & Datentypen.UtilString.NZ(VerlagszuweisungLesbar).Replace("'", "''") & "'"
                                        End If

                                        ' A discount of 0 leaves the stored Rabatt untouched.
                                        ' ReplaceKomma is applied before the number goes into the
                                        ' SQL text.
                                        If Not Rabatt = 0 Then Verlagszuweisungsaktualisieren = Verlagszuweisungsaktualisieren & ", Rabatt=" & Datentypen.UtilString.ReplaceKomma(Rabatt)
                                        ' Every matching row with an equal TypID is updated, not
                                        ' only the first, because the loop continues after a hit.
                                        ArtikelConnect.SqlConnector.RunSql("Update Artikel_Verlagszuweisung SET " & Verlagszuweisungsaktualisieren & " WHERE ID=" & drVerlagOrA("ID"))
                                        rowVorh = True
                                    End If
                                End If
                            End If
                        Next
                        ' Insert path, reached only when no row was reassigned. The isBarsortiment
                        ' condition repeats the outer check.
                        If Not rowVorh AndAlso Not CBool(isbnBarsortiment) Then
                            '--> Barsortiment-Einstellung beachten!
                            Dim strToolsLib As String
                            Dim c As New LiBraSBiblio.clsEAN

                            ' An error while reformatting the ISBN is swallowed, so the insert
                            ' still runs with the value ISBN had before this assignment.
                            Try
                                ISBN = Mid$(InStr(3, c.FormatISBN(ISBN), "-"), ISBN)
                            Catch ex As Exception

                            End Try

                            ' The first three values are the target address, group 3 and the
                            ' quoted ISBN. The six further values, Bezeichnung through
                            ' ZusammenSchluss_AdrNummer, are appended only for TypID 1 or 2.
                            strToolsLib = AufAdrNummer & "," & 3 & ",'" & ISBN.Replace("'", "''") & "'"
                            ' TypID 1 stores an empty Bezeichnung, the name as
                            ' VerlagzusammenschlussBezeichnung, changed=1, the target as
                            ' Auslieferung_AdrNummer and 0 as ZusammenSchluss_AdrNummer.
                            If TypIDAuf = 1 Then strToolsLib = strToolsLib & ", ''," & Datentypen.UtilString.ReplaceKomma(Rabatt) & ",'" & Datentypen.UtilString.NZ(VerlagszuweisungLesbar).Replace("'", "''") & "',1," & AufAdrNummer & ",0"
                            ' TypID 2 mirrors this: the name goes to Bezeichnung, the target goes
                            ' to ZusammenSchluss_AdrNummer, and 0 goes to Auslieferung_AdrNummer.
                            If TypIDAuf = 2 Then strToolsLib = strToolsLib & ", '" & Datentypen.UtilString.NZ(VerlagszuweisungLesbar).Replace("'", "''") & "'," & Datentypen.UtilString.ReplaceKomma(Rabatt) & ",'',1,0," & AufAdrNummer

                            ArtikelConnect.SqlConnector.RunSql("INSERT INTO Artikel_Verlagszuweisung(AdressNummer,AdressGruppe, ISBNPräfix,Bezeichnung,Rabatt, VerlagzusammenschlussBezeichnung, changed, Auslieferung_AdrNummer,ZusammenSchluss_AdrNummer) Values(" & strToolsLib & ")")
                        End If
                    End If
                    dtVerlagOrAs = Nothing
                    drVerlagOrA = Nothing
                End If
            End If
            Return 0
        Catch ex As Exception
            ' Database and conversion errors end here, so the return value does not show whether
            ' an assignment was written.
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns the length of the shortest ISBNPräfix in Artikel_Verlagszuweisung, or 0 when there
    ''' is none. Before measuring, it deletes every row with a zero-length prefix, so such rows
    ''' cannot pull the minimum down to 0.
    ''' </summary>
    Private Shared Function MinLängeErmitteln() As Integer
        Dim dtMinLength As DataTable
        ' This first query only decides whether the table answered with a row. Its value is not
        ' used; the minimum is measured again after the cleanup.
        dtMinLength = ArtikelConnect.SqlConnector.GetData("Select MIN(LEN(ISBNPräfix)) As MinLaenge FROM Artikel_Verlagszuweisung")
        Dim intMinLength As Integer = 0
        If dtMinLength.Rows.Count > 0 Then
            ' This branch runs on every call because intMinLength is still 0 at this point, so the
            ' cleanup DELETE executes each time the minimum is needed.
            If intMinLength = 0 Then
                'Sonderlocke, um mögliche Fehler in bestehenden Datenbanken auszugleichen...
                ArtikelConnect.SqlConnector.RunSql("DELETE FROM Artikel_Verlagszuweisung where LEN(ISBNPräfix) = 0")
                dtMinLength = ArtikelConnect.SqlConnector.GetData("Select MIN(LEN(ISBNPräfix)) As MinLaenge FROM Artikel_Verlagszuweisung")
                ' MIN over an empty table yields a null, which NZ turns into 0.
                If dtMinLength.Rows.Count > 0 Then intMinLength = Datentypen.UtilInt.NZ(dtMinLength.Rows(0)("MinLaenge"))
            End If
        End If
        Return intMinLength
    End Function

    ''' <summary>
    ''' Returns the LieferantNr of the main supplier row from Artikel_Einkauf. The result is 0 when
    ''' there is no such row or when the adapter returns more than one, because Nothing converts to
    ''' 0 for a Long.
    ''' </summary>
    Public Shared Function GetArtikelEinkaufHauptLieferant(Artikelident As Long) As Long
        Using adp As New LiBraS.Artikel.Datenzugriff.tblArtikel_EinkaufTableAdapters.Artikel_EinkaufTableAdapter

            ' The ident is narrowed with CInt, so it must fit in an Integer; a larger value throws
            ' an OverflowException.
            Using tbl As LiBraS.Artikel.Datenzugriff.tblArtikel_Einkauf.Artikel_EinkaufDataTable = adp.GetHauptlieferantByArtikelident(CInt(Artikelident))
                If tbl Is Nothing Then Return Nothing
                If tbl.Rows.Count = 1 Then Return DirectCast(tbl.Rows(0), LiBraS.Artikel.Datenzugriff.tblArtikel_Einkauf.Artikel_EinkaufRow).LieferantNr

                Return Nothing
            End Using
        End Using
    End Function
    ''' <summary>
    ''' ISBN overload: resolves the article through Suchen in inventory mode without a search
    ''' window, then reuses the ident overload. Gives 0 when no single article is found.
    ''' </summary>
    Public Shared Function GetArtikelEinkaufHauptLieferant(ByVal ISBN As String) As Long

        Dim objA As ArtikelBase = Suchen(ISBN, EingrenzungSuche.InventurModus, False)
        If objA Is Nothing Then Return Nothing
        Return GetArtikelEinkaufHauptLieferant(objA.ArtikelIdent)
    End Function

    ''' <summary>
    ''' Determines the supplier address number for an ISBN and fills the ByRef Rabatt with the
    ''' discount to use. When the global setting asks for it, the main supplier from Artikel_Einkauf
    ''' is preferred. Otherwise, if the publisher grouping setting is on, the prefix table decides.
    ''' When nothing is found, the address configured as unknown publisher is returned. Errors are
    ''' shown in a message box and give 0.
    ''' </summary>
    Public Shared Function GetWunschLieferant(ISBN As String, Optional ByRef Rabatt As Double = 0) As Integer
        ' Nothing on an Integer is 0, which is the value returned when an exception occurs before
        ' the final assignment.
        Dim _Result As Integer = Nothing
        Dim result2 As Integer = Nothing
        Try


            ' With this setting a main supplier above 0 ends the search at once, and Rabatt keeps
            ' the value the caller passed.
            If Basis.Variables.GlobalVar.Adressen_HauptlieferantAlsWunschlieferantNehmen Then
                result2 = GetArtikelEinkaufHauptLieferant(ISBN)
                If result2 > 0 Then Return result2
            End If

            If Quatero.Basis.Datentypen.UtilBool.NZ(Vorgaben.VorgabeBool.GetVorgabewert("VerlagsZusammenschlussVerwenden", False)) Then
                Dim drVerlagOrA As DataRow
                Dim dtVerlagOrAs As DataTable
                Dim intMinLength As Integer = MinLängeErmitteln()
                ISBN = ISBN.Replace("-", "")
                If Not Datentypen.UtilInt.NumLeer(intMinLength) Then
                    ' The LEFT JOIN keeps prefix rows whose address no longer exists in group 3.
                    ' For such a row AdrNummer is null and becomes 0 below; if that row is the
                    ' last match, the unknown-publisher default applies.
                    dtVerlagOrAs = ArtikelConnect.SqlConnector.GetData(String.Format("Select av.*, a.Nummer as AdrNummer FROM Artikel_Verlagszuweisung av Left JOIN Adressen a on a.Gruppe = 3 and a.Nummer = av.AdressNummer  WHERE av.ISBNPräfix Like '{0}%'  ORDER BY av.ISBNPräfix DESC", Left(ISBN, intMinLength).Replace("'", "''")))
                    If dtVerlagOrAs.Rows.Count > 0 Then
                        Dim ISBNTeilDT As String

                        ' There is no exit on a match: each matching row overwrites result2 and
                        ' Rabatt, so the match processed last in descending text order is
                        ' returned. Example: for 9783161484100 with rows 978316 and 97831, both
                        ' match, and 97831 comes last.
                        For Each drVerlagOrA In dtVerlagOrAs.Rows
                            If Not Datentypen.UtilString.IsStringLeer(drVerlagOrA.Item("ISBNPräfix")) Then
                                ISBNTeilDT = Replace(drVerlagOrA.Item("ISBNPräfix"), "-", "")

                                If ISBNTeilDT = Left(ISBN, Len(ISBNTeilDT)) Then
                                    result2 = Datentypen.UtilInt.NZ(drVerlagOrA.Item("AdrNummer"))
                                    ' The row's own discount is taken first. A 0 there falls back
                                    ' to the Rabatt of the address itself, looked up in group 3.
                                    Rabatt = Datentypen.UtilDouble.NZ(drVerlagOrA.Item("Rabatt"), 0)
                                    If Rabatt = 0 And result2 > 0 Then
                                        Rabatt = Datentypen.UtilDouble.NZ(ArtikelConnect.SqlConnector.DLookUp("Rabatt", "Adressen", "Gruppe=" & 3 & " And Nummer=" & result2))
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
                dtVerlagOrAs = Nothing
                drVerlagOrA = Nothing
            End If
            ' AdrNr_UnbekannterVerlag is the fallback both when no rule applies and when the
            ' grouping setting is off.
            If result2 = 0 Then result2 = Basis.Variables.GlobalVar.AdrNr_UnbekannterVerlag
            _Result = result2
        Catch ex As Exception
            ' The exception text is shown to the user, and _Result keeps its initial 0.
            MsgBox(ex.ToString)
        End Try
        Return _Result
    End Function

    ''' <summary>
    ''' Shared form: loads the article by ident and delegates to the instance check. Return Nothing
    ''' in a Boolean function gives False.
    ''' </summary>
    Public Shared Function ArtikelBenötigtAnzahlung(ByVal Artikelident As Long) As Boolean
        Dim objA As New ArtikelBase(Artikelident)
        objA.Nachlesen()
        If objA.DatenGelesen Then
            Return objA.ArtikelBenötigtAnzahlung()
        Else
            Return Nothing
        End If

    End Function
    ''' <summary>
    ''' True once Nachlesen has run for this object, whether or not a row was found. Nachlesen skips
    ''' its query while this is set, and ForceRead clears it.
    ''' </summary>
    Public Property DatenGelesen() As Boolean
        Get
            Return m_DatenGelesen
        End Get
        Set(ByVal Value As Boolean)
            m_DatenGelesen = Value
        End Set
    End Property

    Private m_DatenGelesen As Boolean
    Private _DatenVorhanden As Boolean
    ''' <summary>
    ''' Only Nachlesen sets this, and only to True after it found the row. Unlike DatenGelesen, it
    ''' tells whether the article exists.
    ''' </summary>
    Public Property DatenVorhanden() As Boolean
        Get
            Return _DatenVorhanden
        End Get
        Set(ByVal Value As Boolean)
            _DatenVorhanden = Value
        End Set
    End Property

    ''' <summary>
    ''' Primary key of the Artikel row, used as the filter by the queries of this class. Nachlesen
    ''' treats a negative value as a bundle component ident and replaces it with the head article.
    ''' </summary>
    Protected m_ArtikelIdent As Long
    Protected m_Eingrenzung As EingrenzungSuche
    ''' <summary>
    ''' EAN of a packaging unit given to the constructor. Nachlesen uses it after loading to fill
    ''' VE_Daten.
    ''' </summary>
    Protected m_VE_EAN_Suchwort As String

    Public Property ArtikelIdent() As Long
        Get
            Return m_ArtikelIdent
        End Get
        Set(ByVal Value As Long)
            m_ArtikelIdent = Value
        End Set
    End Property

    Protected m_ArtikelArt As Integer
    Public Property ArtikelArt() As Integer
        Get
            Return m_ArtikelArt
        End Get
        Set(ByVal value As Integer)
            m_ArtikelArt = value
        End Set
    End Property


    Protected m_ISBN As String
    Protected m_EigeneArtikelNummer As String
    Protected m_Artikelnummer As String

    ''' <summary>
    ''' Setting ISBN also rebuilds ISBN_Text: a value that clsEAN accepts as an ISBN is stored
    ''' formatted, and anything else is copied as typed. Nachlesen writes m_ISBN directly and reads
    ''' ISBN_Text from its own column, so loading does not run this formatting.
    ''' </summary>
    Public Property ISBN() As String
        Get
            Return m_ISBN
        End Get
        Set(ByVal value As String)
            m_ISBN = value
            Dim c As New LiBraSBiblio.clsEAN
            c.Value = value
            If c.ISBN_Ok(value) Then
                m_ISBN_Text = c.FormatISBN(value)
            Else
                m_ISBN_Text = value
            End If
        End Set
    End Property

    Public Property EigeneArtikelNummer() As String
        Get
            Return m_EigeneArtikelNummer
        End Get
        Set(ByVal value As String)
            m_EigeneArtikelNummer = value
        End Set
    End Property

    Public Property Artikelnummer() As String
        Get
            Return m_Artikelnummer
        End Get
        Set(ByVal value As String)
            m_Artikelnummer = value
        End Set
    End Property


    Private m_VerlagStammNr As String
    Public Property VerlagStammNr() As String
        Get
            Return m_VerlagStammNr
        End Get
        Set(ByVal value As String)
            m_VerlagStammNr = value
        End Set
    End Property

    Protected m_Warengruppe As String
    Public Property Warengruppe() As String
        Get
            Return m_Warengruppe
        End Get
        Set(ByVal value As String)
            m_Warengruppe = value
        End Set
    End Property


    Protected m_Matchcode As String
    Public Property Matchcode() As String
        Get
            Return m_Matchcode
        End Get
        Set(ByVal value As String)
            m_Matchcode = value
        End Set
    End Property


    Protected m_Bezeichnung As String
    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal value As String)
            m_Bezeichnung = value
        End Set
    End Property


    Protected m_EK As Decimal
    Public Property EK() As Decimal
        Get
            Return m_EK
        End Get
        Set(ByVal value As Decimal)
            m_EK = value
        End Set
    End Property


    Protected m_LetzterEK As Decimal
    Public Property LetzterEK() As Decimal
        Get
            Return m_LetzterEK
        End Get
        Set(ByVal value As Decimal)
            m_LetzterEK = value
        End Set
    End Property


    Protected m_AustauschEK As Decimal
    Public Property AustauschEK() As Decimal
        Get
            Return m_AustauschEK
        End Get
        Set(ByVal value As Decimal)
            m_AustauschEK = value
        End Set
    End Property


    Protected m_Aktiv As Boolean
    Public Property Aktiv() As Boolean
        Get
            Return m_Aktiv
        End Get
        Set(ByVal value As Boolean)
            m_Aktiv = value
        End Set
    End Property


    Protected m_Bestellen As Boolean
    Public Property Bestellen() As Boolean
        Get
            Return m_Bestellen
        End Get
        Set(ByVal value As Boolean)
            m_Bestellen = value
        End Set
    End Property

    Protected m_Mwst As TypMwstArt
    Public Property Mwst() As TypMwstArt
        Get
            Return m_Mwst
        End Get
        Set(ByVal value As TypMwstArt)
            m_Mwst = value
        End Set
    End Property

    Protected m_Verkauft As Integer
    Public Property Verkauft() As Integer
        Get
            Return m_Verkauft
        End Get
        Set(ByVal value As Integer)
            m_Verkauft = value
        End Set
    End Property

    Protected m_MinBestand As Integer
    Public Property MinBestand() As Integer
        Get
            Return m_MinBestand
        End Get
        Set(ByVal value As Integer)
            m_MinBestand = value
        End Set
    End Property

    Protected m_MaxBestand As Integer
    Public Property MaxBestand() As Integer
        Get
            Return m_MaxBestand
        End Get
        Set(ByVal value As Integer)
            m_MaxBestand = value
        End Set
    End Property

    Protected m_OptBestand As Integer
    Public Property OptBestand() As Integer
        Get
            Return m_OptBestand
        End Get
        Set(ByVal value As Integer)
            m_OptBestand = value
        End Set
    End Property


    Protected m_VK As Decimal
    Public Property VK() As Decimal
        Get
            Return m_VK
        End Get
        Set(ByVal value As Decimal)
            m_VK = value
        End Set
    End Property

    Protected m_PreisZusatzInfoText As String
    Public Property PreisZusatzInfoText() As String
        Get
            Return m_PreisZusatzInfoText
        End Get
        Set(ByVal value As String)
            m_PreisZusatzInfoText = value
        End Set
    End Property


    ''' <summary>
    ''' Stock as loaded by Nachlesen. The property is read-only, and within this class only
    ''' Nachlesen assigns it.
    ''' </summary>
    Protected m_Bestand As Double = 0.0
    Public ReadOnly Property Bestand() As Double
        Get
            Return m_Bestand
        End Get
    End Property


    Protected m_GesZugang As Integer
    Public Property GesZugang() As Integer
        Get
            Return m_GesZugang
        End Get
        Set(ByVal value As Integer)
            m_GesZugang = value
        End Set
    End Property

    Protected m_GesAbgang As Integer
    Public Property GesAbgang() As Integer
        Get
            Return m_GesAbgang
        End Get
        Set(ByVal value As Integer)
            m_GesAbgang = value
        End Set
    End Property

    Protected m_Lieferzeit As Integer
    Public Property Lieferzeit() As Integer
        Get
            Return m_Lieferzeit
        End Get
        Set(ByVal value As Integer)
            m_Lieferzeit = value
        End Set
    End Property

    Protected m_EinheitText As String
    Public Property EinheitText() As String
        Get
            Return m_EinheitText
        End Get
        Set(ByVal value As String)
            m_EinheitText = value
        End Set
    End Property

    Protected m_VerpackEinh As Integer
    Public Property VerpackEinh() As Integer
        Get
            Return m_VerpackEinh
        End Get
        Set(ByVal value As Integer)
            m_VerpackEinh = value
        End Set
    End Property

    Protected m_LetztEKDatum As Date
    Public Property LetztEKDatum() As Date
        Get
            Return m_LetztEKDatum
        End Get
        Set(ByVal value As Date)
            m_LetztEKDatum = value
        End Set
    End Property

    Protected m_LetztVKDatum As Date
    Public Property LetztVKDatum() As Date
        Get
            Return m_LetztVKDatum
        End Get
        Set(ByVal value As Date)
            m_LetztVKDatum = value
        End Set
    End Property

    Protected m_Autor As String
    Public Property Autor() As String
        Get
            Return m_Autor
        End Get
        Set(ByVal value As String)
            m_Autor = value
        End Set
    End Property

    Protected m_Untertitel As String
    Public Property Untertitel() As String
        Get
            Return m_Untertitel
        End Get
        Set(ByVal value As String)
            m_Untertitel = value
        End Set
    End Property

    Protected m_Verlag As String
    Public Property Verlag() As String
        Get
            Return m_Verlag
        End Get
        Set(ByVal value As String)
            m_Verlag = value
        End Set
    End Property

    Protected m_VerlagzusammenschlussBezeichnung As String
    Public Property VerlagzusammenschlussBezeichnung() As String
        Get
            Return m_VerlagzusammenschlussBezeichnung
        End Get
        Set(ByVal value As String)
            m_VerlagzusammenschlussBezeichnung = value
        End Set
    End Property


    Protected m_Auflage As String
    Public Property Auflage() As String
        Get
            Return m_Auflage
        End Get
        Set(ByVal value As String)
            m_Auflage = value
        End Set
    End Property

    Protected m_Reihe As String
    Public Property Reihe() As String
        Get
            Return m_Reihe
        End Get
        Set(ByVal value As String)
            m_Reihe = value
        End Set
    End Property

    Protected m_Einband As String
    Public Property Einband() As String
        Get
            Return m_Einband
        End Get
        Set(ByVal value As String)
            m_Einband = value
        End Set
    End Property

    Protected m_Bemerkung As String
    Public Property Bemerkung() As String
        Get
            Return m_Bemerkung
        End Get
        Set(ByVal value As String)
            m_Bemerkung = value
        End Set
    End Property

    Protected m_BandNr As String
    Public Property BandNr() As String
        Get
            Return m_BandNr
        End Get
        Set(ByVal value As String)
            m_BandNr = value
        End Set
    End Property

    Protected m_TBA_Kürzel As String
    Public Property TBA_Kürzel() As String
        Get
            Return m_TBA_Kürzel
        End Get
        Set(ByVal value As String)
            m_TBA_Kürzel = value
        End Set
    End Property

    Protected m_ErschJahr As String
    Public Property ErschJahr() As String
        Get
            Return m_ErschJahr
        End Get
        Set(ByVal value As String)
            m_ErschJahr = value
        End Set
    End Property

    Protected m_Lagerfach As String
    Public Property Lagerfach() As String
        Get
            Return m_Lagerfach
        End Get
        Set(ByVal value As String)
            m_Lagerfach = value
        End Set
    End Property

    Protected m_Gewicht As Integer
    Public Property Gewicht() As Integer
        Get
            Return m_Gewicht
        End Get
        Set(ByVal value As Integer)
            m_Gewicht = value
        End Set
    End Property

    Protected m_Höhe As Integer
    Public Property Höhe() As Integer
        Get
            Return m_Höhe
        End Get
        Set(ByVal value As Integer)
            m_Höhe = value
        End Set
    End Property

    Protected m_Breite As Integer
    Public Property Breite() As Integer
        Get
            Return m_Breite
        End Get
        Set(ByVal value As Integer)
            m_Breite = value
        End Set
    End Property

    Protected m_Tiefe As Integer
    Public Property Tiefe() As Integer
        Get
            Return m_Tiefe
        End Get
        Set(ByVal value As Integer)
            m_Tiefe = value
        End Set
    End Property

    Protected m_Konto As String
    Public Property Konto() As String
        Get
            Return m_Konto
        End Get
        Set(ByVal value As String)
            m_Konto = value
        End Set
    End Property

    Protected m_VK_Empfohlen As Decimal
    Public Property VK_Empfohlen() As Decimal
        Get
            Return m_VK_Empfohlen
        End Get
        Set(ByVal value As Decimal)
            m_VK_Empfohlen = value
        End Set
    End Property

    Protected m_EindeutigeZuweisung As Boolean
    Public Property EindeutigeZuweisung() As Boolean
        Get
            Return m_EindeutigeZuweisung
        End Get
        Set(ByVal value As Boolean)
            m_EindeutigeZuweisung = value
        End Set
    End Property

    Protected m_Lohn As Boolean
    Public Property Lohn() As Boolean
        Get
            Return m_Lohn
        End Get
        Set(ByVal value As Boolean)
            m_Lohn = value
        End Set
    End Property


    Protected m_AE As Integer
    Public Property AE() As Integer
        Get
            Return m_AE
        End Get
        Set(ByVal value As Integer)
            m_AE = value
        End Set
    End Property

    Protected m_BauteilIdent As Long
    Public Property BauteilIdent() As Long
        Get
            Return m_BauteilIdent
        End Get
        Set(ByVal value As Long)
            m_BauteilIdent = value
        End Set
    End Property

    Protected m_BildNr As String
    Public Property BildNr() As String
        Get
            Return m_BildNr
        End Get
        Set(ByVal value As String)
            m_BildNr = value
        End Set
    End Property

    Protected m_WarGrIndex As String
    Public Property WarGrIndex() As String
        Get
            Return m_WarGrIndex
        End Get
        Set(ByVal value As String)
            m_WarGrIndex = value
        End Set
    End Property

    Protected m_ISBN_Text As String
    Public Property ISBN_Text() As String
        Get
            Return m_ISBN_Text
        End Get
        Set(ByVal value As String)
            m_ISBN_Text = value
        End Set
    End Property

    Protected m_EAN_Doppelt As String
    Public Property EAN_Doppelt() As String
        Get
            Return m_EAN_Doppelt
        End Get
        Set(ByVal value As String)
            m_EAN_Doppelt = value
        End Set
    End Property

    Protected m_LastUpdate As Date
    Public Property LastUpdate() As Date
        Get
            Return m_LastUpdate
        End Get
        Set(ByVal value As Date)
            m_LastUpdate = value
        End Set
    End Property

    Protected m_Seiten As Integer
    Public Property Seiten() As Integer
        Get
            Return m_Seiten
        End Get
        Set(ByVal value As Integer)
            m_Seiten = value
        End Set
    End Property

    Protected m_SeitenText As String
    Public Property SeitenText() As String
        Get
            Return m_SeitenText
        End Get
        Set(ByVal value As String)
            m_SeitenText = value
        End Set
    End Property

    Protected m_Barsortiment As String
    Public Property Barsortiment() As String
        Get
            Return m_Barsortiment
        End Get
        Set(ByVal value As String)
            m_Barsortiment = value
        End Set
    End Property


    Private m_PushArtikel As Boolean
    Public Property PushArtikel() As Boolean
        Get
            Return m_PushArtikel
        End Get
        Set(ByVal value As Boolean)
            m_PushArtikel = value
        End Set
    End Property

    Protected m_VK_EUR As Integer
    Public Property VK_EUR() As Integer
        Get
            Return m_VK_EUR
        End Get
        Set(ByVal value As Integer)
            m_VK_EUR = value
        End Set
    End Property

    Protected m_VK_blockieren As Boolean
    Public Property VK_blockieren() As Boolean
        Get
            Return m_VK_blockieren
        End Get
        Set(ByVal value As Boolean)
            m_VK_blockieren = value
        End Set
    End Property

    Protected m_Artikel_Blockieren As Boolean
    Public Property Artikel_Blockieren() As Boolean
        Get
            Return m_Artikel_Blockieren
        End Get
        Set(ByVal value As Boolean)
            m_Artikel_Blockieren = value
        End Set
    End Property


    Protected m_Verleihartikel As Boolean
    Public Property Verleihartikel() As Boolean
        Get
            Return m_Verleihartikel
        End Get
        Set(ByVal value As Boolean)
            m_Verleihartikel = value
        End Set
    End Property

    Protected m_VerleihPreisGruppe As Integer
    Public Property VerleihPreisGruppe() As Integer
        Get
            Return m_VerleihPreisGruppe
        End Get
        Set(ByVal value As Integer)
            m_VerleihPreisGruppe = value
        End Set
    End Property

    Protected m_Im_Verleih_Vorhanden As Boolean
    Public Property Im_Verleih_Vorhanden() As Boolean
        Get
            Return m_Im_Verleih_Vorhanden
        End Get
        Set(ByVal value As Boolean)
            m_Im_Verleih_Vorhanden = value
        End Set
    End Property

    Protected m_SkontoFähig As Boolean
    Public Property SkontoFähig() As Boolean
        Get
            Return m_SkontoFähig
        End Get
        Set(ByVal value As Boolean)
            m_SkontoFähig = value
        End Set
    End Property

    Protected m_BundleAktiv As Boolean
    ''' <summary>
    ''' Reads as True whenever the article has bundle components, even if the stored flag was set to
    ''' False. Setting False therefore has no visible effect on a bundle article.
    ''' </summary>
    Public Property BundleAktiv() As Boolean
        Get
            Return m_BundleAktiv Or isBundleArtikel
        End Get
        Set(ByVal value As Boolean)
            m_BundleAktiv = value
        End Set
    End Property


    Protected m_KatalogArtikelNummer As String
    Public Property KatalogArtikelNummer() As String
        Get
            Return m_KatalogArtikelNummer
        End Get
        Set(ByVal value As String)
            m_KatalogArtikelNummer = value
        End Set
    End Property

    Protected m_Groesse As String
    Public Property Groesse() As String
        Get
            Return m_Groesse
        End Get
        Set(ByVal value As String)
            m_Groesse = value
        End Set
    End Property

    Protected m_Preisbindung As Boolean
    Public Property Preisbindung() As Boolean
        Get
            Return m_Preisbindung
        End Get
        Set(ByVal value As Boolean)
            m_Preisbindung = value
        End Set
    End Property

    ''' <summary>
    ''' Nachlesen stores the negated database column here, and Speichern negates it again. The
    ''' column Rabattierbar therefore holds the opposite of this property, and IstRabattierbar
    ''' applies the same inversion.
    ''' </summary>
    Protected m_Rabattierbar As Boolean = True '!! Standard TRUE
    Public Property Rabattierbar() As Boolean
        Get
            Return m_Rabattierbar
        End Get
        Set(ByVal value As Boolean)
            m_Rabattierbar = value
        End Set
    End Property

    Protected m_AlterPreis As Decimal
    Public Property AlterPreis() As Decimal
        Get
            Return m_AlterPreis
        End Get
        Set(ByVal value As Decimal)
            m_AlterPreis = value
        End Set
    End Property

    Protected m_Warengruppe_Blockieren As Boolean
    Public Property Warengruppe_Blockieren() As Boolean
        Get
            Return m_Warengruppe_Blockieren
        End Get
        Set(ByVal value As Boolean)
            m_Warengruppe_Blockieren = value
        End Set
    End Property

    Protected m_Verlag_Blockieren As Boolean
    Public Property Verlag_Blockieren() As Boolean
        Get
            Return m_Verlag_Blockieren
        End Get
        Set(ByVal value As Boolean)
            m_Verlag_Blockieren = value
        End Set
    End Property

    Protected m_Bundle_Blockieren As Boolean
    Public Property Bundle_Blockieren() As Boolean
        Get
            Return m_Bundle_Blockieren
        End Get
        Set(ByVal value As Boolean)
            m_Bundle_Blockieren = value
        End Set
    End Property


    Protected m_Matchcode_Blockieren As Boolean
    Public Property Matchcode_Blockieren() As Boolean
        Get
            Return m_Matchcode_Blockieren
        End Get
        Set(ByVal value As Boolean)
            m_Matchcode_Blockieren = value
        End Set
    End Property

    Protected m_Artikel_Deaktiv As Boolean
    Public Property Artikel_Deaktiv() As Boolean
        Get
            Return m_Artikel_Deaktiv
        End Get
        Set(ByVal value As Boolean)
            m_Artikel_Deaktiv = value
        End Set
    End Property

    Protected m_Zeitmarke As Byte
    Public Property Zeitmarke() As Byte
        Get
            Return m_Zeitmarke
        End Get
        Set(ByVal value As Byte)
            m_Zeitmarke = value
        End Set
    End Property

    Protected m_WarengruppeGeliefert As String
    Public Property WarengruppeGeliefert() As String
        Get
            Return m_WarengruppeGeliefert
        End Get
        Set(ByVal value As String)
            m_WarengruppeGeliefert = value
        End Set
    End Property

    Protected m_VerlagGeliefert As String
    Public Property VerlagGeliefert() As String
        Get
            Return m_VerlagGeliefert
        End Get
        Set(ByVal value As String)
            m_VerlagGeliefert = value
        End Set
    End Property

    Protected m_Artikel_AutoBest As Date
    Public Property Artikel_AutoBest() As Date
        Get
            Return m_Artikel_AutoBest
        End Get
        Set(ByVal value As Date)
            m_Artikel_AutoBest = value
        End Set
    End Property

    Protected m_AutoBestBestand As Boolean
    Public Property AutoBestBestand() As Boolean
        Get
            Return m_AutoBestBestand
        End Get
        Set(ByVal value As Boolean)
            m_AutoBestBestand = value
        End Set
    End Property

    Protected m_AnzahlungsArtikel As Boolean
    Public Property AnzahlungsArtikel() As Boolean
        Get
            Return m_AnzahlungsArtikel
        End Get
        Set(ByVal value As Boolean)
            m_AnzahlungsArtikel = value
        End Set
    End Property

    Protected m_Kommissionsware As Boolean
    Public Property Kommissionsware() As Boolean
        Get
            Return m_Kommissionsware
        End Get
        Set(ByVal value As Boolean)
            m_Kommissionsware = value
        End Set
    End Property
    Protected m_Verlag_Org As String
    Public Property Verlag_Org() As String
        Get
            Return m_Verlag_Org
        End Get
        Set(ByVal value As String)
            m_Verlag_Org = value
        End Set
    End Property

    Protected m_HauptlesemotivCode As String
    Public Property HauptlesemotivCode() As String
        Get
            Return m_HauptlesemotivCode
        End Get
        Set(ByVal value As String)
            m_HauptlesemotivCode = value
        End Set
    End Property

    Protected m_NebenlesemotivCode As String
    Public Property NebenlesemotivCode() As String
        Get
            Return m_NebenlesemotivCode
        End Get
        Set(ByVal value As String)
            m_NebenlesemotivCode = value
        End Set
    End Property

    Protected m_KasseAnz As Boolean
    Public Property KasseAnz() As Boolean
        Get
            Return m_KasseAnz
        End Get
        Set(ByVal value As Boolean)
            m_KasseAnz = value
        End Set
    End Property


    Protected m_BratavanRegal As Boolean
    Public Property BratavanRegal() As Boolean
        Get
            Return m_BratavanRegal
        End Get
        Set(ByVal value As Boolean)
            m_BratavanRegal = value
        End Set
    End Property


    Protected m_ReservierungAktiv As Boolean
    Public Property ReservierungAktiv() As Boolean
        Get
            Return m_ReservierungAktiv
        End Get
        Set(ByVal value As Boolean)
            m_ReservierungAktiv = value
        End Set
    End Property


    Protected m_BestellungAktiv As Boolean
    Public Property BestellungAktiv() As Boolean
        Get
            Return m_BestellungAktiv
        End Get
        Set(ByVal value As Boolean)
            m_BestellungAktiv = value
        End Set
    End Property

    Protected m_KasseAktiv As Boolean
    Public Property KasseAktiv() As Boolean
        Get
            Return m_KasseAktiv
        End Get
        Set(ByVal value As Boolean)
            m_KasseAktiv = value
        End Set
    End Property


    Protected m_RechnungAktiv As Boolean
    Public Property RechnungAktiv() As Boolean
        Get
            Return m_RechnungAktiv
        End Get
        Set(ByVal value As Boolean)
            m_RechnungAktiv = value
        End Set
    End Property


    Protected m_AbosAktiv As Boolean
    Public Property AbosAktiv() As Boolean
        Get
            Return m_AbosAktiv
        End Get
        Set(ByVal value As Boolean)
            m_AbosAktiv = value
        End Set
    End Property

    Protected m_SchulbuchAktiv As Boolean
    Public Property SchulbuchAktiv() As Boolean
        Get
            Return m_SchulbuchAktiv
        End Get
        Set(ByVal value As Boolean)
            m_SchulbuchAktiv = value
        End Set
    End Property


    Protected m_isEbook As Boolean
    Public Property IsEbook() As Boolean
        Get
            Return m_isEbook
        End Get
        Set(ByVal value As Boolean)
            m_isEbook = value
        End Set
    End Property

    Protected m_EbookFormat As String
    Public Property EbookFormat() As String
        Get
            Return m_EbookFormat
        End Get
        Set(ByVal value As String)
            m_EbookFormat = value
        End Set
    End Property

    Protected m_ListenEK As Double
    Public Property ListenEK() As Double
        Get
            Return m_ListenEK
        End Get
        Set(ByVal value As Double)
            m_ListenEK = value
        End Set
    End Property


    Private m_Dispo_Bemerkung As String
    Public Property Dispo_Bemerkung() As String
        Get
            Return m_Dispo_Bemerkung
        End Get
        Set(ByVal value As String)
            m_Dispo_Bemerkung = value
        End Set
    End Property

    Protected m_OnlineShopArtikelNummer As String
    Public Property OnlineShopArtikelNummer() As String
        Get
            Return m_OnlineShopArtikelNummer
        End Get
        Set(ByVal value As String)
            m_OnlineShopArtikelNummer = value
        End Set
    End Property


    Protected m_VE_Handling_Aktiv As Boolean
    Public Property VE_Handling_Aktiv() As Boolean
        Get
            Return m_VE_Handling_Aktiv
        End Get
        Set(ByVal value As Boolean)
            m_VE_Handling_Aktiv = value
        End Set
    End Property

    Private _VeAufHauptArtikelBuchen As Boolean
    Public Property VeAufHauptArtikelBuchen() As Boolean
        Get
            Return _VeAufHauptArtikelBuchen
        End Get
        Set(ByVal value As Boolean)
            _VeAufHauptArtikelBuchen = value
        End Set
    End Property

    Private _MengenEinheit As String
    Public Property MengenEinheit() As String
        Get
            Return _MengenEinheit
        End Get
        Set(ByVal value As String)
            _MengenEinheit = value
        End Set
    End Property

    Private m_isBundleArtikel As Boolean
    Public Property isBundleArtikel() As Boolean
        Get
            Return m_isBundleArtikel
        End Get
        Set(ByVal value As Boolean)
            m_isBundleArtikel = value
        End Set
    End Property

    ''' <summary>
    ''' Components of a bundle article, highest VK first. Every Nachlesen replaces it with a fresh
    ''' list, and ToBibArtikel reads it.
    ''' </summary>
    Private m_BundleDaten As New List(Of ArtikelBundleDaten)

    Public Property BundleDaten() As List(Of ArtikelBundleDaten)
        Get
            Return m_BundleDaten
        End Get
        Set(ByVal value As List(Of ArtikelBundleDaten))
            m_BundleDaten = value
        End Set
    End Property

    Private m_KeinEtikett As Boolean
    Public Property KeinEtikett() As Boolean
        Get
            Return m_KeinEtikett
        End Get
        Set(ByVal value As Boolean)
            m_KeinEtikett = value
        End Set
    End Property


    ''' <summary>
    ''' Creates an object with ArtikelIdent 0. Set ArtikelIdent before calling Nachlesen, as
    ''' getArtikelObject does.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Calls with one argument bind to this overload rather than to the one with optional
    ''' parameters, so no packaging-unit EAN is set.
    ''' </summary>
    Public Sub New(ByVal ArtikelIdent As Long)
        m_ArtikelIdent = ArtikelIdent
        m_Eingrenzung = EingrenzungSuche.Keine
    End Sub

    ''' <summary>
    ''' A non-empty VE_EAN is kept so that Nachlesen can look up the packaging unit once
    ''' VE_Handling_Aktiv is known.
    ''' </summary>
    Public Sub New(ByVal ArtikelIdent As Long, Optional ByVal Eingrenzung As EingrenzungSuche = EingrenzungSuche.Keine, Optional VE_EAN As String = "")
        m_ArtikelIdent = ArtikelIdent
        m_Eingrenzung = Eingrenzung
        If Not Datentypen.UtilString.IsStringLeer(VE_EAN) Then
            m_VE_EAN_Suchwort = VE_EAN
        End If
    End Sub

    Public Function HasBestandsbuchungen() As Boolean
        Return HasBestandsbuchungen(ArtikelIdent)
    End Function
    ''' <summary>
    ''' Counts the rows in Artikel_BestandBuchungen for the ident; any row means the article has
    ''' stock bookings.
    ''' </summary>
    Public Shared Function HasBestandsbuchungen(ByVal Artikelident As Long) As Boolean
        Dim i As Long
        i = Quatero.Basis.Datenbank.SQLConnect.DCount("Artikelident", "Artikel_BestandBuchungen", String.Format("Artikelident={0}", Artikelident.ToString))
        Return (i > 0)
    End Function

    ''' <summary>
    ''' Uses the loaded Bestand, so a value changed in the database after the first read is only
    ''' seen after Reload.
    ''' </summary>
    Public Function HasBestand() As Boolean
        If Not DatenGelesen Then Nachlesen()
        Return (Bestand > 0)
    End Function

    ''' <summary>
    ''' Reads the Bestand column directly instead of the loaded fields and does not use this
    ''' object's ident. The value passes through UtilInt.NZ with default 0 before the comparison.
    ''' </summary>
    Public Function HasBestand(ByVal Artikelident As Long) As Boolean
        Dim i As Integer
        i = Datentypen.UtilInt.NZ(Quatero.Basis.Datenbank.SQLConnect.DLookUp("Bestand", "Artikel", String.Format("Artikelident={0}", Artikelident.ToString)), 0)
        Return (i > 0)
    End Function

    Public Function HasWareneingänge() As Boolean
        Return HasWareneingänge(ArtikelIdent)
    End Function

    ''' <summary>
    ''' Counts supplier order detail lines that had a quantity assigned (MengeZugewiesen &gt; 0).
    ''' The parameter is untyped and goes into the filter through ToString.
    ''' </summary>
    Public Shared Function HasWareneingänge(Artikelident) As Boolean
        Dim i As Long
        i = Quatero.Basis.Datenbank.SQLConnect.DCount("VorgangNr", "Artikel_LieferantBestellungen_Details", String.Format("Artikelident={0} AND MengeZugewiesen > 0", Artikelident.ToString))
        Return (i > 0)
    End Function

    ''' <summary>
    ''' Reads the Bearbeiter value from the install section of the registry; the result does not
    ''' depend on the article.
    ''' </summary>
    Public Function GetDefaultBearbeiter() As String
        Return Quatero.Basis.Registry.RegistryStr.GetSetting(Quatero.Basis.Registry.RegistrySection.LibrasInstall, "Bearbeiter")
    End Function

    ''' <summary>
    ''' Opens the search window with no search word and suppresses deactivated articles.
    ''' </summary>
    Public Shared Function Suchen() As ArtikelBase
        Return Suchen("", EingrenzungSuche.Keine, True, False, True, False)
    End Function
    ''' <summary>
    ''' Finds one article for a search word. A non-empty word is searched through
    ''' ArtikelConnect.DatenSuche, and exactly one hit is loaded and returned. Any other count falls
    ''' back to the search window, or to Nothing when no window is wanted.
    ''' </summary>
    Public Shared Function Suchen(ByVal SuchWort As String, _
                  Optional ByVal Eingrenzung As EingrenzungSuche = EingrenzungSuche.Keine, Optional ByVal SuchFensterAnzeigen As Boolean = True, Optional VolltextSuche As Boolean = False, Optional DeaktiveArtikelUnterdrücken As Boolean = True, Optional ForceOnlineSuche As Boolean = False) As ArtikelBase

        If Not Datentypen.UtilString.IsStringLeer(SuchWort) Then
            Dim dt As DataTable
            ' Inventory mode searches first without forcing online search. Only when that returns
            ' no table at all does it repeat with online search forced; an empty table does not
            ' trigger the retry.
            If Eingrenzung = EingrenzungSuche.InventurModus Then
                dt = ArtikelConnect.DatenSuche(SuchWort, False, Eingrenzung, ForceOnlineSuche, VolltextSuche, DeaktiveArtikelUnterdrücken)
                If dt Is Nothing AndAlso ForceOnlineSuche = False Then
                    ForceOnlineSuche = True
                    dt = ArtikelConnect.DatenSuche(SuchWort, False, Eingrenzung, ForceOnlineSuche, VolltextSuche, DeaktiveArtikelUnterdrücken)
                End If
            Else

                ' Outside inventory mode, online search is also forced when the register is
                ' configured to refresh articles on scanning.
                dt = ArtikelConnect.DatenSuche(SuchWort, False, Eingrenzung, ForceOnlineSuche Or Basis.Variables.GlobalVar.Kasse_ArtikelBeimScannenAktualisieren, _
                                               VolltextSuche, DeaktiveArtikelUnterdrücken)
            End If

            ' A missing table is treated like zero hits, so the window fallback applies.
            If dt Is Nothing Then
                dt = New DataTable
            End If

            ' Two or more hits are not resolved here; like zero hits, they go to the window.
            If dt.Rows.Count = 1 Then
                Dim ObjArtikel As New ArtikelBase(dt.Rows(0).Item("ArtikelIdent"))
                ObjArtikel.Nachlesen()
                ' Called after Nachlesen because VE_Nachlesen needs the loaded VE_Handling_Aktiv
                ' flag. This fills VE_Daten when the search word is a packaging-unit EAN of the
                ' article.
                ObjArtikel.VE_Nachlesen(SuchWort)
                Return ObjArtikel
            End If
        End If

        If SuchFensterAnzeigen Then
            ' The window starts with the same search word, and the article selected there is
            ' returned through AuswahlArtikelEinzel.
            Dim ArtikelSuchForm As New ArtikelSuche(SuchWort, True)
            ArtikelSuchForm.ShowDialog()
            Return ArtikelSuchForm.AuswahlArtikelEinzel
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Reverses getBundleInternalIdent by dropping the sign and the two trailing counter digits.
    ''' Example: -12301 becomes 12301, then 123. Zero and positive input return 0. A negative value
    ''' with fewer than three digits leaves nothing to convert and throws.
    ''' </summary>
    Public Shared Function getArtikelidentFromInternalIdent(InternalIdent As Long) As Long
        If InternalIdent < 0 Then
            Dim strGetArtikelid As String = Math.Abs(InternalIdent).ToString
            Dim artikelIdent As Long = Left(strGetArtikelid, strGetArtikelid.Length - 2)
            Return artikelIdent
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Loads the head article for a bundle component ident. For an ident that does not decode to a
    ''' positive number, the result is a blank ArtikelBase or Nothing, as returnDefaultObject
    ''' selects.
    ''' </summary>
    Public Shared Function getArtikelViaBundleInternalIdent(InternalIdent As Long, returnDefaultObject As Boolean) As ArtikelBase
        Dim ArtikelIdent As Long = getArtikelidentFromInternalIdent(InternalIdent)
        If ArtikelIdent > 0 Then
            Dim objA As New ArtikelBase(ArtikelIdent)
            objA.Nachlesen()
            If objA.DatenGelesen Then
                Return objA
            End If
        End If

        If returnDefaultObject Then
            Return New ArtikelBase
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Convenience overload that only passes the article's ident on.
    ''' </summary>
    Public Function GetArtikelBundleDaten(mArtikel As ArtikelBase, RabattBestellPos As Double, Optional MengeBestellPos As Double = 1) As ArtikelBundleWerte
        Return GetArtikelBundleDaten(mArtikel.ArtikelIdent, RabattBestellPos, MengeBestellPos)
    End Function


    ''' <summary>
    ''' Sums the Artikel_Bundle components of the given head article for an order line of
    ''' MengeBestellPos units with discount RabattBestellPos, given as a fraction such as 0.25. VK
    ''' values in the table are treated as gross. Net values divide by the VK factor of each row's
    ''' MWST, EK values apply (1 - discount), and the per-rate totals are indexed by the MWST code.
    ''' Example with a rate giving factor 1.19: Anzahl 1, VK 11.90, Menge 2 and discount 0.25 give
    ''' VK gross 23.80, VK net 20.00, EK gross 17.85 and EK net 15.00.
    ''' </summary>
    Public Function GetArtikelBundleDaten(Artikelident As Long, RabattBestellPos As Double, Optional MengeBestellPos As Double = 1) As ArtikelBundleWerte
        Dim objResult As New ArtikelBundleWerte

        'Brutto Beträge
        Dim dtBundleDet As DataTable = ArtikelConnect.SqlConnector.GetData("SELECT * FROM Artikel_Bundle WHERE KopfArtikelident=" & Artikelident)
        ' Without component rows, the returned object keeps its initial values.
        If dtBundleDet.Rows.Count > 0 Then
            Dim Ust As Double()
            ReDim Ust(2)
            Dim iCount As Integer
            For iCount = 0 To 2
                Ust(iCount) = 0
            Next
            Dim i As Integer
            For i = 0 To dtBundleDet.Rows.Count - 1
                With dtBundleDet.Rows(i)
                    ' Each row adds Menge × Anzahl × VK to the gross VK sum, and the same amount
                    ' divided by the VK factor of its MWST to the net sum.
                    objResult.SumVKNetto += (MengeBestellPos * .Item("Anzahl") * .Item("VK")) / (ArtikelBase.GetMwStFaktorFürVKBerechnung(CInt(.Item("Mwst"))))
                    objResult.SumVKBrutto += (MengeBestellPos * .Item("Anzahl") * .Item("VK"))

                    objResult.SumEKBrutto += MengeBestellPos * .Item("Anzahl") * .Item("VK") * (1 - RabattBestellPos)
                    objResult.SumEKNetto += (MengeBestellPos * .Item("Anzahl") * .Item("VK") * (1 - RabattBestellPos)) / (ArtikelBase.GetMwStFaktorFürVKBerechnung(CInt(.Item("Mwst"))))

                    ' The per-rate arrays are indexed directly with the row's MWST code, so they
                    ' need a slot for every code stored in the bundle table.
                    objResult.VKAnteileNetto(.Item("Mwst")) += (MengeBestellPos * .Item("Anzahl") * .Item("VK")) / (ArtikelBase.GetMwStFaktorFürVKBerechnung(CInt(.Item("Mwst"))))
                    objResult.VKAnteileBrutto(.Item("Mwst")) += MengeBestellPos * .Item("Anzahl") * .Item("VK")

                    objResult.EKAnteileNetto(.Item("Mwst")) += (MengeBestellPos * .Item("Anzahl") * .Item("VK") * (1 - RabattBestellPos)) / (ArtikelBase.GetMwStFaktorFürVKBerechnung(CInt(.Item("Mwst"))))
                    objResult.EKAnteileBrutto(.Item("Mwst")) += MengeBestellPos * .Item("Anzahl") * .Item("VK") * (1 - RabattBestellPos)

                    Ust(.Item("Mwst")) += MengeBestellPos * .Item("Anzahl") * .Item("VK") * (1 - RabattBestellPos)
                End With
            Next

            ' Anteilsbeträge der Ust-Sätze runden
            Ust(1) = System.Math.Round(Ust(1), 2)
            Ust(2) = System.Math.Round(Ust(2), 2)

            'Schnitt Umsatzsteuersatz
            If Not objResult.SumVKNetto = 0 Then
                ' The average rate is gross over net minus 1. Example: one row of 10.70 at factor
                ' 1.07 and one of 11.90 at factor 1.19 give 22.60 / 20.00 - 1 = 0.13.
                objResult.MWSTSatzSchnitt = (objResult.SumVKBrutto / objResult.SumVKNetto) - 1
            Else
                ' With no net amount, for example when all VK values are zero, the average rate is
                ' set to 0 instead of a NaN or infinite quotient.
                objResult.MWSTSatzSchnitt = 0
            End If

            Return objResult

        End If
        Return objResult
    End Function

    ''' <summary>
    ''' Net VK of one bundle with no discount.
    ''' </summary>
    Public Function GetArtikelBundle_NettoVK(Artikelident As Long) As Double
        Dim objBundleRes As ArtikelBundleWerte

        objBundleRes = GetArtikelBundleDaten(Artikelident, 0, 1)
        Return objBundleRes.SumVKNetto
    End Function

    ''' <summary>
    ''' Weighted average rate of the bundle, as computed in GetArtikelBundleDaten for quantity 1 and
    ''' no discount.
    ''' </summary>
    Public Function GetArtikelBundle_SchnittMWSTSatz(Artikelident As Long) As Double
        Dim objBundleRes As ArtikelBundleWerte

        objBundleRes = GetArtikelBundleDaten(Artikelident, 0, 1)
        Return objBundleRes.MWSTSatzSchnitt
    End Function

    ''' <summary>
    ''' Opens the multi-select search window without a search word and returns the articles chosen
    ''' once it closes.
    ''' </summary>
    Public Shared Function SuchenMehrfachAuswahl(ByVal AnlegenErlauben As Boolean, DeaktivierteArtikelUnterdrücken As Boolean) As ArtikelCollection
        Dim ArtikelSuchForm As New ArtikelSuche(True, DeaktivierteArtikelUnterdrücken)
        ArtikelSuchForm.AnlegenErlauben = AnlegenErlauben
        ArtikelSuchForm.ShowDialog()
        Return ArtikelSuchForm.AuswahlArtikelCollection
    End Function

    ''' <summary>
    ''' Same with a search word and an owner form. The two debug lines log the owner's hash code and
    ''' the thread id before and after the modal dialog, so the pair can be matched in the log.
    ''' </summary>
    Public Shared Function SuchenMehrfachAuswahl(ByVal SuchWort As String, ByVal AnlegenErlauben As Boolean, DeaktivierteArtikelUnterdrücken As Boolean, mainForm As Object) As ArtikelCollection
        Dim ArtikelSuchForm As New ArtikelSuche(SuchWort, True, DeaktivierteArtikelUnterdrücken)
        ArtikelSuchForm.AnlegenErlauben = AnlegenErlauben
        ArtikelSuchForm.mainform = mainForm
        Logging.Debug(Logging.LibrasModul.ArtikelStamm, $"ArtikelSuche [{mainForm.GetHashCode}] Thread={Threading.Thread.CurrentThread.ManagedThreadId}: ArtikelSuche neues Formular-Objekt erstellt. ShowDialog wird gestartet")
        ArtikelSuchForm.ShowDialog()
        Logging.Debug(Logging.LibrasModul.ArtikelStamm, $"ArtikelSuche [{mainForm.GetHashCode}] Thread={Threading.Thread.CurrentThread.ManagedThreadId}: ArtikelSuche ShowDialog beendet")
        Return ArtikelSuchForm.AuswahlArtikelCollection
    End Function

    ''' <summary>
    ''' Opens the window modeless with Show, which returns at once, so the collection is read right
    ''' after the window opens.
    ''' </summary>
    Public Shared Function SuchenMehrfachAuswahl(ByVal AnlegenErlauben As Boolean, DeaktivierteArtikelUnterdrücken As Boolean, mainForm As Object) As ArtikelCollection
        Dim ArtikelSuchForm As New ArtikelSuche(True, DeaktivierteArtikelUnterdrücken)
        ArtikelSuchForm.mainform = mainForm
        ArtikelSuchForm.AnlegenErlauben = AnlegenErlauben
        ArtikelSuchForm.Show()
        Return ArtikelSuchForm.AuswahlArtikelCollection
    End Function

    ''' <summary>
    ''' Variant with a search word and no owner form, shown modally.
    ''' </summary>
    Public Shared Function SuchenMehrfachAuswahl(ByVal SuchWort As String, ByVal AnlegenErlauben As Boolean, DeaktivierteArtikelUnterdrücken As Boolean) As ArtikelCollection
        Dim ArtikelSuchForm As New ArtikelSuche(SuchWort, True, DeaktivierteArtikelUnterdrücken)
        ArtikelSuchForm.AnlegenErlauben = AnlegenErlauben
        ArtikelSuchForm.ShowDialog()
        Return ArtikelSuchForm.AuswahlArtikelCollection
    End Function

    ''' <summary>
    ''' Returns the ident of the article that Suchen finds, or 0 when none is found, since Nothing
    ''' converts to 0 for a Long. By default no search window opens.
    ''' </summary>
    Public Shared Function SuchenIdent(ByVal SuchWort As String, _
    Optional ByVal Eingrenzung As EingrenzungSuche = EingrenzungSuche.Keine, _
        Optional ByVal SuchFensterAnzeigen As Boolean = False, Optional VollTextSuche As Boolean = False, Optional DeaktiveArtikelUnterdrücken As Boolean = True, Optional ForceOnlineSuche As Boolean = False) As Long

        Dim ObjArtikel As ArtikelBase = Suchen(SuchWort, Eingrenzung, SuchFensterAnzeigen, VollTextSuche, DeaktiveArtikelUnterdrücken, ForceOnlineSuche)
        If Not ObjArtikel Is Nothing Then Return ObjArtikel.ArtikelIdent

        Return Nothing
    End Function

    ''' <summary>
    ''' Loads by ident and returns the object even when the row does not exist; check DatenVorhanden
    ''' or the status from Nachlesen to tell.
    ''' </summary>
    Public Shared Function getArtikelObject(Ident As Long) As ArtikelBase
        Dim objArtikel As New ArtikelBase
        objArtikel.ArtikelIdent = Ident
        objArtikel.Nachlesen()
        Return objArtikel
    End Function

    ''' <summary>
    ''' Returns the Artikelnummer of the found article. With no hit, the Integer 0 converts to the
    ''' string "0".
    ''' </summary>
    Public Shared Function SuchenArtikelNummer(ByVal Suchwort As String, _
            Optional ByVal SuchFensterAnzeigen As Boolean = True) As String
        Dim ObjArtikel As ArtikelBase = Suchen(Suchwort, EingrenzungSuche.Keine, SuchFensterAnzeigen)
        If Not ObjArtikel Is Nothing Then
            Return ObjArtikel.Artikelnummer
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Shared check that does not load the full record.
    ''' </summary>
    Public Shared Function Exists(nArtikelIdent As Long) As ArtikelExistResponse
        Dim obj As New ArtikelBase(nArtikelIdent)
        Return obj.Exists()
    End Function

    ''' <summary>
    ''' Checks in a fixed order: ident 0, missing row, empty Artikelnummer, empty ISBN. A row with
    ''' both fields empty therefore reports the Artikelnummer case. Only the two columns are
    ''' queried, and the object's fields are not touched.
    ''' </summary>
    Public Function Exists() As ArtikelExistResponse

        ' A negative ident passes this check and is queried as is.
        If Datentypen.UtilInt.NZ(m_ArtikelIdent) = 0 Then
            'Keine gültige Artikelident übergeben
            Return New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.NoArtikelidentProvided)
        End If

        Dim dt As DataTable = ArtikelConnect.SqlConnector.GetData(String.Format("SELECT Artikelnummer, ISBN FROM Artikel WHERE ArtikelIdent={0}", m_ArtikelIdent))

        If (dt Is Nothing) OrElse dt.Rows.Count = 0 Then
            dt = Nothing
            Return New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.DoesNotExist)
        End If

        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(dt.Rows(0).Item("Artikelnummer")) Then
            Return New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.ExistsButArtikelnummerEmpty)

        ElseIf Quatero.Basis.Datentypen.UtilString.IsStringLeer(dt.Rows(0).Item("ISBN")) Then
            Return New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.ExistsButEanEmpty)

        Else
            Return New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.ExistsAndOk)

        End If
    End Function


    ''' <summary>
    ''' Value-type result of Exists and Nachlesen. A default-initialized instance has status
    ''' DoesNotExist, because that member is 0.
    ''' </summary>
    Public Structure ArtikelExistResponse
        ''' <summary>
        ''' German message for each status; a numeric value outside the enum gives the last text.
        ''' </summary>
        Public ReadOnly Property StatusText() As String
            Get
                Select Case _Status
                    Case eExistsStatus.NoArtikelidentProvided
                        Return "Artikelident ist 0"
                    Case eExistsStatus.DoesNotExist
                        Return "Artikel nicht gefunden"
                    Case eExistsStatus.ExistsAndOk
                        Return "OK"
                    Case eExistsStatus.ExistsButArtikelnummerEmpty
                        Return "Artikel ist vorhanden aber Pflichtfeld Artikelnummer ist leer"
                    Case eExistsStatus.ExistsButEanEmpty
                        Return "Artikel ist vorhanden aber ISBN/EAN/GTIN ist leer"
                    Case Else
                        Return "unzulässiger Zustand"
                End Select
            End Get
        End Property

        ''' <summary>
        ''' True for ExistsAndOk and for both incomplete-record states, since the row exists in all
        ''' three.
        ''' </summary>
        Public ReadOnly Property IstVorhanden As Boolean
            Get
                Select Case _Status
                    Case eExistsStatus.NoArtikelidentProvided,
                         eExistsStatus.DoesNotExist
                        Return False
                    Case Else
                        Return True
                End Select
            End Get
        End Property

        ''' <summary>
        ''' True for every status except ExistsAndOk, so an existing record with a missing field is
        ''' both IstVorhanden and HasErrors.
        ''' </summary>
        Public ReadOnly Property HasErrors As Boolean
            Get
                Select Case _Status
                    Case eExistsStatus.DoesNotExist,
                         eExistsStatus.ExistsButArtikelnummerEmpty,
                         eExistsStatus.ExistsButEanEmpty,
                         eExistsStatus.NoArtikelidentProvided
                        Return True
                    Case Else
                        Return False
                End Select
            End Get
        End Property

        Private _Status As eExistsStatus
        Public Property Status As eExistsStatus
            Get
                Return _Status
            End Get
            Set(value As eExistsStatus)
                _Status = value
            End Set
        End Property

        Public Sub New(Status As eExistsStatus)
            Me.Status = Status
        End Sub

        Public Enum eExistsStatus
            DoesNotExist = 0
            ExistsAndOk = 1
            NoArtikelidentProvided = 2
            ExistsButArtikelnummerEmpty = 3
            ExistsButEanEmpty = 4
        End Enum

    End Structure

    ''' <summary>
    ''' Delegates to VE_Nachlesen, so a positive answer also replaces VE_Daten.
    ''' </summary>
    Public Function HasVeEan(SuchEAN As String) As Boolean
        Return VE_Nachlesen(SuchEAN)
    End Function

    ''' <summary>
    ''' Packaging-unit data found for a scanned EAN. It stays Nothing until a lookup succeeds, and a
    ''' later failed lookup does not clear it.
    ''' </summary>
    Private _VE_Daten As Artikel_VE_Daten = Nothing
    Public Property VE_Daten() As Artikel_VE_Daten
        Get
            Return _VE_Daten
        End Get
        Set(value As Artikel_VE_Daten)
            _VE_Daten = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up SuchEAN in Artikel_EAN for this article. It runs only when packaging-unit handling
    ''' is on for the article, the search word has 8 or 13 characters and is numeric, and the ident
    ''' is positive, so VE_Handling_Aktiv must be loaded first. The first matching row becomes
    ''' VE_Daten.
    ''' </summary>
    Public Overridable Function VE_Nachlesen(SuchEAN As String) As Boolean
        If VE_Handling_Aktiv = True Then
            ' 8 and 13 are the lengths of EAN-8 and EAN-13 codes.
            If (Datentypen.UtilString.NZ(SuchEAN).Length = 13 Or Datentypen.UtilString.NZ(SuchEAN).Length = 8) AndAlso IsNumeric(SuchEAN) AndAlso ArtikelIdent > 0 Then
                With New Basis.tblArtikel_EANTableAdapters.Artikel_EANTableAdapter
                    Dim objr As Basis.tblArtikel_EAN.Artikel_EANRow = .GetDataByArtikelident_EAN(ArtikelIdent, SuchEAN).FirstOrDefault
                    If Not objr Is Nothing Then
                        VE_Daten = New Artikel_VE_Daten(objr)
                        Return True
                    End If
                    Return False
                End With
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Re-reads the record even when it was already loaded.
    ''' </summary>
    Public Overridable Function Reload() As ArtikelExistResponse
        Return Nachlesen(True)
    End Function
    ''' <summary>
    ''' Loads the Artikel row for m_ArtikelIdent into the fields and returns its status. Once
    ''' DatenGelesen is set, later calls skip the database unless ForceRead is True, and derive the
    ''' status from the loaded fields alone, so that path never returns DoesNotExist. After loading,
    ''' it also reads the bundle components and, when the constructor received a packaging-unit EAN,
    ''' VE_Daten.
    ''' </summary>
    Public Overridable Function Nachlesen(Optional ByVal ForceRead As Boolean = False) As ArtikelExistResponse
        Dim rslt As ArtikelExistResponse
        ' Clearing the flag first is what makes ForceRead re-query.
        If ForceRead Then DatenGelesen = False

        If DatenGelesen Then
            If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Artikelnummer) Then
                Return New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.ExistsButArtikelnummerEmpty)

            ElseIf Quatero.Basis.Datentypen.UtilString.IsStringLeer(ISBN) Then
                Return New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.ExistsButEanEmpty)

            Else
                Return New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.ExistsAndOk)

            End If
        End If

        ' Negative idents come from getBundleInternalIdent, and the component row's
        ' KopfArtikelident replaces them. If no such row exists, the negative ident is kept and
        ' the query below finds no article.
        If m_ArtikelIdent < 0 Then
            'Ganz eigene Bundle Artikelident übergeben.. so nicht möglich.. aber vielleicht hat man uns keine saubere Identifikation übergeben -> ArtikelIdent ermitteln!
            Dim ArtikelIdent As Long = Datentypen.UtilInt.NZ(ArtikelConnect.SqlConnector.DLookUp("KopfArtikelident", "Artikel_Bundle", "Internalident=" & m_ArtikelIdent), 0)
            If ArtikelIdent > 0 Then m_ArtikelIdent = ArtikelIdent
        End If

        Dim sb As New System.Text.StringBuilder
        ' Timings of the loading phases are collected in sb and written to the debug log after the
        ' bundle data is read.
        Dim sw As Stopwatch = Stopwatch.StartNew
        Dim dt As DataTable = ArtikelConnect.SqlConnector.GetData("SELECT * FROM Artikel WHERE ArtikelIdent=" & m_ArtikelIdent)
        sb.AppendLine($"GetData Artikel dauerte {sw.ElapsedMilliseconds.ToString}")
        sw.Restart()
        If dt.Rows.Count > 0 Then
            ' DatenVorhanden is only ever set to True here, so a failed reload on the same object
            ' leaves an earlier True in place.
            DatenVorhanden = True
            'Lesedaten in das Objekt

            m_ArtikelIdent = Datentypen.UtilInt.NZ(dt.Rows(0).Item("ArtikelIdent"))
            ' Null columns are replaced by the defaults of the NZ helpers, so every field holds a
            ' value rather than a null after a successful read.
            m_ArtikelArt = Datentypen.UtilInt.NZ(dt.Rows(0).Item("ArtikelArt"))
            m_ISBN = Datentypen.UtilString.NZ(dt.Rows(0).Item("ISBN"))
            m_EigeneArtikelNummer = Datentypen.UtilString.NZ(dt.Rows(0).Item("EigeneArtikelNummer"))
            m_Artikelnummer = Datentypen.UtilString.NZ(dt.Rows(0).Item("Artikelnummer"))
            m_VerlagStammNr = Datentypen.UtilString.NZ(dt.Rows(0).Item("VerlagStammNr"))
            m_Warengruppe = Datentypen.UtilString.NZ(dt.Rows(0).Item("Warengruppe"))
            m_Matchcode = Datentypen.UtilString.NZ(dt.Rows(0).Item("Matchcode"))
            m_Bezeichnung = Datentypen.UtilString.NZ(dt.Rows(0).Item("Bezeichnung"))
            m_EK = Datentypen.UtilDouble.NZ(dt.Rows(0).Item("EK"))
            ' Column names containing spaces, such as Letzter EK, must match the table exactly;
            ' Speichern writes the same names.
            m_LetzterEK = Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Letzter EK"))
            m_AustauschEK = Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Austausch EK"))
            m_Aktiv = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Aktiv"))
            m_Bestellen = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Bestellen"))
            ' A null MWST defaults to 2, which is TypMwstArt.halb and the same code
            ' AnlegenLeerSatz sets for new records.
            m_Mwst = Datentypen.UtilInt.NZ(dt.Rows(0).Item("MWST"), 2)
            m_Verkauft = Datentypen.UtilInt.NZ(dt.Rows(0).Item("Verkauft"))
            m_MinBestand = Datentypen.UtilInt.NZ(dt.Rows(0).Item("MIN Bestand"))
            m_MaxBestand = Datentypen.UtilInt.NZ(dt.Rows(0).Item("Max Bestand"))
            m_OptBestand = Datentypen.UtilInt.NZ(dt.Rows(0).Item("Opt Bestand"))
            m_VK = Datentypen.UtilDouble.NZ(dt.Rows(0).Item("VK"))
            m_PreisZusatzInfoText = Datentypen.UtilString.NZ(dt.Rows(0).Item("Preisinfo"))
            ' Bestand is set only here, which is why the read-only Bestand property reflects the
            ' state at the last load.
            m_Bestand = Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Bestand"))

            m_GesZugang = Datentypen.UtilInt.NZ(dt.Rows(0).Item("GesZugang"))
            m_GesAbgang = Datentypen.UtilInt.NZ(dt.Rows(0).Item("GesAbgang"))
            m_Lieferzeit = Datentypen.UtilInt.NZ(dt.Rows(0).Item("Lieferzeit"))
            m_EinheitText = Datentypen.UtilString.NZ(dt.Rows(0).Item("EinheitText"))
            m_VerpackEinh = Datentypen.UtilInt.NZ(dt.Rows(0).Item("VerpackEinh"))
            m_LetztEKDatum = Datentypen.UtilDate.NZ(dt.Rows(0).Item("LetztEKDatum"))
            m_LetztVKDatum = Datentypen.UtilDate.NZ(dt.Rows(0).Item("LetztVKDatum"))
            m_Autor = Datentypen.UtilString.NZ(dt.Rows(0).Item("Autor"))
            m_Untertitel = Datentypen.UtilString.NZ(dt.Rows(0).Item("Untertitel"))
            m_Verlag = Datentypen.UtilString.NZ(dt.Rows(0).Item("Verlag"))
            m_VerlagzusammenschlussBezeichnung = Datentypen.UtilString.NZ(dt.Rows(0).Item("VerlagzusammenschlussBezeichnung"))
            m_Auflage = Datentypen.UtilString.NZ(dt.Rows(0).Item("Auflage"))
            m_Reihe = Datentypen.UtilString.NZ(dt.Rows(0).Item("Reihe"))
            m_Einband = Datentypen.UtilString.NZ(dt.Rows(0).Item("Einband"))
            m_Bemerkung = Datentypen.UtilString.NZ(dt.Rows(0).Item("Bemerkung"))
            m_BandNr = Datentypen.UtilString.NZ(dt.Rows(0).Item("BandNr"))
            m_TBA_Kürzel = Datentypen.UtilString.NZ(dt.Rows(0).Item("TBA_Kürzel"))
            m_ErschJahr = Datentypen.UtilString.NZ(dt.Rows(0).Item("ErschJahr"))
            m_Lagerfach = Datentypen.UtilString.NZ(dt.Rows(0).Item("LagerFach"))
            m_Gewicht = Datentypen.UtilInt.NZ(dt.Rows(0).Item("Gewicht"))
            m_Höhe = Datentypen.UtilInt.NZ(dt.Rows(0).Item("Höhe"))
            m_Breite = Datentypen.UtilInt.NZ(dt.Rows(0).Item("breite"))
            m_Tiefe = Datentypen.UtilInt.NZ(dt.Rows(0).Item("Tiefe"))
            m_Konto = Datentypen.UtilString.NZ(dt.Rows(0).Item("Konto"))
            m_VK_Empfohlen = Datentypen.UtilDouble.NZ(dt.Rows(0).Item("VK_Empfohlen"))
            m_EindeutigeZuweisung = Datentypen.UtilBool.NZ(dt.Rows(0).Item("EindeutigeZuweisung"))
            m_Lohn = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Lohn"))
            m_AE = Datentypen.UtilInt.NZ(dt.Rows(0).Item("AE"))
            m_BauteilIdent = Datentypen.UtilInt.NZ(dt.Rows(0).Item("BauteilIdent"))
            m_BildNr = Datentypen.UtilString.NZ(dt.Rows(0).Item("BildNr"))
            m_WarGrIndex = Datentypen.UtilString.NZ(dt.Rows(0).Item("WarGrIndex"))
            ' ISBN_Text comes from its own column, not from formatting ISBN; only the ISBN setter
            ' reformats.
            m_ISBN_Text = Datentypen.UtilString.NZ(dt.Rows(0).Item("ISBN_Text"))
            m_EAN_Doppelt = Datentypen.UtilString.NZ(dt.Rows(0).Item("EAN_Doppelt"))
            m_LastUpdate = Datentypen.UtilDate.NZ(dt.Rows(0).Item("LastUpdate"))
            m_Seiten = Datentypen.UtilInt.NZ(dt.Rows(0).Item("Seiten"))
            m_SeitenText = Datentypen.UtilString.NZ(dt.Rows(0).Item("SeitenText"))
            m_Barsortiment = Datentypen.UtilString.NZ(dt.Rows(0).Item("Barsortiment"))
            m_VK_EUR = Datentypen.UtilInt.NZ(dt.Rows(0).Item("VK_EUR"))
            m_VK_blockieren = Datentypen.UtilBool.NZ(dt.Rows(0).Item("VK_blockieren"))
            m_Artikel_Blockieren = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Artikel_blockieren"))
            m_Verleihartikel = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Verleihartikel"))
            m_VerleihPreisGruppe = Datentypen.UtilInt.NZ(dt.Rows(0).Item("VerleihPreisGruppe"))
            m_Im_Verleih_Vorhanden = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Im_Verleih_Vorhanden"))
            m_SkontoFähig = Datentypen.UtilBool.NZ(dt.Rows(0).Item("SkontoFähig"))
            m_KatalogArtikelNummer = Datentypen.UtilString.NZ(dt.Rows(0).Item("KatalogArtikelNummer"))
            m_Groesse = Datentypen.UtilString.NZ(dt.Rows(0).Item("Groesse"))
            m_Preisbindung = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Preisbindung"))
            ' The column holds the inverse of the property (see m_Rabattierbar), so a null column
            ' reads as rabattierbar.
            m_Rabattierbar = Not Datentypen.UtilBool.NZ(dt.Rows(0).Item("Rabattierbar"))
            m_AlterPreis = Datentypen.UtilDouble.NZ(dt.Rows(0).Item("AlterPreis"))
            m_Warengruppe_Blockieren = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Warengruppe_Blockieren"))
            m_Verlag_Blockieren = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Verlag_Blockieren"))
            m_Matchcode_Blockieren = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Matchcode_Blockieren"))
            m_Bundle_Blockieren = Datentypen.UtilBool.NZ(dt.Rows(0).Item("BundleBlockieren"))
            m_Artikel_Deaktiv = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Artikel_deaktiv"))
            m_Zeitmarke = Datentypen.UtilByte.NZ(dt.Rows(0).Item("Zeitmarke"))
            m_WarengruppeGeliefert = Datentypen.UtilString.NZ(dt.Rows(0).Item("WarengruppeGeliefert"))
            m_VerlagGeliefert = Datentypen.UtilString.NZ(dt.Rows(0).Item("VerlagGeliefert"))
            m_Artikel_AutoBest = Datentypen.UtilDate.NZ(dt.Rows(0).Item("Artikel_AutoBest"))
            m_AutoBestBestand = Datentypen.UtilBool.NZ(dt.Rows(0).Item("AutoBestBestand"))
            m_Verlag_Org = Datentypen.UtilString.NZ(dt.Rows(0).Item("Verlag_Org"))
            m_KasseAnz = Datentypen.UtilBool.NZ(dt.Rows(0).Item("KasseAnz"))
            m_BratavanRegal = Datentypen.UtilBool.NZ(dt.Rows(0).Item("BratavanRegal"))
            m_AnzahlungsArtikel = Datentypen.UtilBool.NZ(dt.Rows(0).Item("AnzahlungsArtikel"))
            m_Kommissionsware = Datentypen.UtilBool.NZ(dt.Rows(0).Item("Kommissionsware"))
            m_isEbook = Datentypen.UtilBool.NZ(dt.Rows(0).Item("isEBook"))
            m_EbookFormat = Datentypen.UtilString.NZ(dt.Rows(0).Item("EbookFormat"))
            m_ListenEK = Datentypen.UtilDouble.NZ(dt.Rows(0).Item("ListenEK"))
            m_PushArtikel = Datentypen.UtilBool.NZ(dt.Rows(0).Item("PushArtikel"))

            m_HauptlesemotivCode = (Datentypen.UtilString.NZ(dt.Rows(0).Item("HauptlesemotivCode")))
            m_NebenlesemotivCode = (Datentypen.UtilString.NZ(dt.Rows(0).Item("NebenlesemotivCode")))
            m_Dispo_Bemerkung = Datentypen.UtilString.NZ(dt.Rows(0).Item("Dispo_Bemerkung"))

            m_OnlineShopArtikelNummer = Datentypen.UtilString.NZ(dt.Rows(0).Item("OnlineShopArtikelNummer"))
            m_VE_Handling_Aktiv = Datentypen.UtilBool.NZ(dt.Rows(0).Item("VE_Handling_Aktiv"))
            _VeAufHauptArtikelBuchen = Datentypen.UtilBool.NZ(dt.Rows(0).Item("VeAufHauptArtikelBuchen"))
            _MengenEinheit = Datentypen.UtilString.NZ(dt.Rows(0).Item("MengenEinheit"))

            ' Bundle status is not stored as a column: an article counts as a bundle when
            ' Artikel_Bundle has at least one row with it as head, and BundleAktiv starts from
            ' that.
            m_isBundleArtikel = (ArtikelConnect.SqlConnector.DCount("KopfArtikelident", "Artikel_Bundle", "KopfArtikelident=" & m_ArtikelIdent) > 0)
            m_BundleAktiv = m_isBundleArtikel
            m_KeinEtikett = Datentypen.UtilBool.NZ(dt.Rows(0).Item("KeinEtikett"))
            sb.AppendLine($"Auslesen Artikel dauerte {sw.ElapsedMilliseconds.ToString}")
            sw.Restart()

            ' Replaced on each read, so components deleted in the database disappear from
            ' BundleDaten after Reload.
            m_BundleDaten = getBundleDaten()
            sb.AppendLine($"Auslesen+Laden Artikel Bundle dauerte {sw.ElapsedMilliseconds.ToString}")
            sw.Restart()
            Logging.Debug(Logging.LibrasModul.ArtikelStamm, sb.ToString)

            ' The status order matches Exists: empty Artikelnummer is checked before empty ISBN.
            If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Artikelnummer) Then
                rslt = New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.ExistsButArtikelnummerEmpty)

            ElseIf Quatero.Basis.Datentypen.UtilString.IsStringLeer(ISBN) Then
                rslt = New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.ExistsButEanEmpty)

            Else
                rslt = New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.ExistsAndOk)

            End If

        Else
            rslt = New ArtikelExistResponse(ArtikelExistResponse.eExistsStatus.DoesNotExist)
        End If
        ' Set also when no row was found, so a later call without ForceRead does not query again.
        DatenGelesen = True
        sw = Nothing
        ' Runs after the fields are loaded, because VE_Nachlesen checks VE_Handling_Aktiv and
        ' ArtikelIdent.
        If Not Datentypen.UtilString.IsStringLeer(m_VE_EAN_Suchwort) Then
            VE_Nachlesen(m_VE_EAN_Suchwort)
        End If
        Return rslt
    End Function

    ''' <summary>
    ''' Reads the components of this head article, highest VK first, into ArtikelBundleDaten
    ''' objects, and marks the first row as the main position. A null MWST defaults to halb and a
    ''' null Leistungsart to Dienstleitung. Rows without a stored InternalIdent get one computed
    ''' from their position.
    ''' </summary>
    Private Function getBundleDaten() As List(Of ArtikelBundleDaten)

        'Bundledaten nachlesen..mit exportierten Datentransferfeldern.
        Dim sw As Stopwatch = Stopwatch.StartNew
        Dim lstData As New List(Of ArtikelBundleDaten)
        Dim dtBundleDet As DataTable = ArtikelConnect.SqlConnector.GetData($"SELECT * FROM Artikel_Bundle WHERE KopfArtikelIdent={m_ArtikelIdent} ORDER BY VK DESC")
        If dtBundleDet.Rows.Count > 0 Then
            For i As Integer = 0 To dtBundleDet.Rows.Count - 1
                Dim objBundle As New ArtikelBundleDaten
                If i = 0 Then objBundle.IsHauptPos = True
                ' KopfArtikelident and Internalident are assigned without NZ, so these columns are
                ' expected to be non-null.
                objBundle.KopfArtikelident = dtBundleDet.Rows(i).Item("KopfArtikelident")
                objBundle.EAN = dtBundleDet.Rows(i).Item("EAN").ToString
                objBundle.MWST = Datentypen.UtilInt.NZ(dtBundleDet.Rows(i).Item("MWST"), ArtikelBase.TypMwstArt.halb)
                objBundle.VK = Datentypen.UtilDouble.NZ(dtBundleDet.Rows(i).Item("VK"))
                objBundle.Anzahl = Datentypen.UtilDouble.NZ(dtBundleDet.Rows(i).Item("Anzahl"))
                objBundle.Bezeichnung = Datentypen.UtilString.NZ(dtBundleDet.Rows(i).Item("Bezeichnung"))
                objBundle.Zollwarennummer = Datentypen.UtilString.NZ(dtBundleDet.Rows(i).Item("ZollWarennummer"))
                objBundle.Leistungsart = Datentypen.UtilInt.NZ(dtBundleDet.Rows(i).Item("Leistungsart"), BundleLeistungsArt.Dienstleitung)
                objBundle.InternalIdent = dtBundleDet.Rows(i).Item("Internalident")

                If objBundle.InternalIdent = 0 Then
                    ' The position is passed as the counter, so the first row gets 00: for head
                    ' article 123 the rows get -12300, -12301 and so on, which
                    ' getArtikelidentFromInternalIdent maps back to 123.
                    objBundle.InternalIdent = getBundleInternalIdent(i)
                End If
                lstData.Add(objBundle)

            Next
        End If

        Return lstData

    End Function

    ''' <summary>
    ''' Builds a text key from the ident and the current time of day; for example, 123 at 14:05:09
    ''' gives 12314:05:09. Two calls for the same ident within the same second give the same key.
    ''' </summary>
    Public Shared Function CreateBundleKennung(Artikelident As Long) As String
        Return Datentypen.UtilInt.NZ(Artikelident, 0) & Format(Now(), "HH:mm:ss")
    End Function

    ''' <summary>
    ''' Instance form using this article's ident.
    ''' </summary>
    Public Function CreateBundleKennung() As String
        Return Datentypen.UtilInt.NZ(ArtikelIdent, 0) & Format(Now(), "HH:mm:ss")
    End Function

#Region "Umsatzsteuer"
    ''' <summary>
    ''' Codes stored in the MWST column. GetMwstFaktor maps voll and halb to the configured rates
    ''' and every other code to 0.
    ''' </summary>
    Public Enum TypMwstArt
        nichtDefiniert = 0
        voll = 1
        halb = 2
        ohne = 3
        bundle = 10
    End Enum


#End Region

    ''' <summary>
    ''' Asks the database function Artikel_GetArtikelVK for the effective sales price, passing the
    ''' loaded VK and the options. Booleans are passed as 0 or 1: CInt(True) is -1 in Visual Basic,
    ''' and Math.Abs turns it into 1. VK has its comma replaced by a dot, so 12,50 is written as
    ''' 12.50.
    ''' </summary>
    Public Function GetArtikelVK(Optional CalcSonderpreis As Boolean = False, Optional NettoPreisBerechnen As Boolean = False, Optional VkFürOrganschaft As Boolean = False, Optional FürKundeNr As Long = Nothing, Optional PreisFürAnzahlArtikel As Double = 0, Optional isReservierungsModus As Boolean = False, Optional FürRechnung As Boolean = False, Optional LieferantNr_Preisbasis As Long = 0) As Double
        ' Reads the record only if that has not happened yet, so VK is the value from the first
        ' load.
        Nachlesen()
        Return Quatero.Basis.Datentypen.UtilDouble.NZ(Datenbank.SQLConnect.GetOneValue($"SELECT dbo.Artikel_GetArtikelVK({VK.ToString.Replace(",", ".")},{ArtikelIdent},{Math.Abs(CInt(CalcSonderpreis))},{Math.Abs(CInt(NettoPreisBerechnen))},'HW',{Math.Abs(CInt(VkFürOrganschaft))},{FürKundeNr.ToString},{PreisFürAnzahlArtikel},{Math.Abs(CInt(isReservierungsModus))},{Math.Abs(CInt(FürRechnung))},{LieferantNr_Preisbasis})"))
    End Function

    ''' <summary>
    ''' Builds an unloaded instance; the instance method loads it before pricing.
    ''' </summary>
    Public Shared Function GetArtikelVK(ByVal Ident As Long, Optional CalcSonderpreis As Boolean = False, Optional NettoPreisBerechnen As Boolean = False, Optional VkFürOrganschaft As Boolean = False, Optional FürKundeNr As Long = Nothing, Optional PreisFürAnzahlArtikel As Double = 0, Optional isReservierungsModus As Boolean = False, Optional FürRechnung As Boolean = False, Optional LieferantNr_Preisbasis As Long = 0) As Double
        Dim objA As New ArtikelBase(Ident)

        Return objA.GetArtikelVK(CalcSonderpreis, NettoPreisBerechnen, VkFürOrganschaft, FürKundeNr, PreisFürAnzahlArtikel, isReservierungsModus, FürRechnung, LieferantNr_Preisbasis)

    End Function

    ''' <summary>
    ''' Without the VKKalkulieren licence flag, this returns the stored EK, a net price. With the
    ''' flag, the database function Artikel_GetArtikelEK_Kalkuliert computes the value from the
    ''' ident.
    ''' </summary>
    Public Function GetArtikel_EK_Kalkuliert(Optional Preisgruppe As String = Nothing) As Double
        ' An empty group falls back to the default calculation group.
        If Preisgruppe Is Nothing OrElse Preisgruppe = "" Then Preisgruppe = Basis.Variables.GlobalVar.Artikel_DefaultKalkGruppe
        ' Only this branch loads the record; the calculated branch needs nothing but ArtikelIdent.
        If Not Basis.Variables.GlobalVar.LiBraSRegistierung.VKKalkulieren Then
            Nachlesen()
            Return EK ' Hier immer Nettopreis, ob wohl MWST definiert ist   

        End If
        'Kalkuliert!
        Return Datentypen.UtilDouble.NZ(Datenbank.SQLConnect.GetOneValue($"SELECT dbo.Artikel_GetArtikelEK_Kalkuliert({ArtikelIdent},{Math.Abs(CInt(Basis.Variables.GlobalVar.LiBraSRegistierung.VKKalkulieren))},'HW')"))

    End Function

    ''' <summary>
    ''' Works on an unloaded instance; the instance method decides whether to load.
    ''' </summary>
    Public Shared Function GetArtikel_EK_Kalkuliert(ByVal Artikelident As Long, Optional Preisgruppe As String = Nothing) As Double

        Dim objA As New ArtikelBase(Artikelident)

        Return objA.GetArtikel_EK_Kalkuliert(Preisgruppe)

    End Function

    ''' <summary>
    ''' Without the VKKalkulieren flag, this returns GetArtikelVK for one unit, with no customer and
    ''' no supplier basis. Otherwise Artikel_GetArtikelVK_Kalkuliert computes the price for the
    ''' given group, which defaults to the configured calculation group.
    ''' </summary>
    Public Function GetArtikel_VK_Kalkuliert(Optional Preisgruppe As String = Nothing, Optional CalcSonderpreis As Boolean = False, Optional CalcFürAngebot As Boolean = False, Optional NettoPreisBerechnen As Boolean = False) As Double
        If Preisgruppe Is Nothing OrElse Preisgruppe = "" Then Preisgruppe = Basis.Variables.GlobalVar.Artikel_DefaultKalkGruppe
        If Not Basis.Variables.GlobalVar.LiBraSRegistierung.VKKalkulieren Then Return GetArtikelVK(CalcSonderpreis, NettoPreisBerechnen, False, 0, 1, False, False, 0)

        Return Datentypen.UtilDouble.NZ(Datenbank.SQLConnect.GetOneValue($"SELECT dbo.Artikel_GetArtikelVK_Kalkuliert({ArtikelIdent},{Math.Abs(CInt(Basis.Variables.GlobalVar.LiBraSRegistierung.VKKalkulieren))},{Preisgruppe},{Math.Abs(CInt(CalcSonderpreis))},{Math.Abs(CInt(CalcFürAngebot))},{Math.Abs(CInt(NettoPreisBerechnen))},'HW')"))
    End Function
    Public Shared Function GetArtikel_VK_Kalkuliert(ByVal Artikelident As Long, Optional Preisgruppe As String = Nothing, Optional CalcSonderpreis As Boolean = False, Optional CalcFürAngebot As Boolean = False, Optional NettoPreisBerechnen As Boolean = False) As Double
        Dim objA As New ArtikelBase(Artikelident)

        Return objA.GetArtikel_VK_Kalkuliert(Preisgruppe, CalcSonderpreis, CalcFürAngebot, NettoPreisBerechnen)

    End Function

    ''' <summary>
    ''' Sum of ordered quantities over supplier orders with status AO or BE. Unlike
    ''' GetAnzahlBestellungen, it ignores Partie and status AA. The result is 0 without a positive
    ''' ident, and a SUM over no rows is null, which NZ turns into 0.
    ''' </summary>
    Public Function getBestellmengeAOundBE() As Double
        If (ArtikelIdent > 0) Then
            Dim dt As DataTable = ArtikelConnect.SqlConnector.GetData("SELECT SUM(d.Menge) as MengeGesamt FROM Artikel_LieferantBestellungen_Details as d INNER JOIN Artikel_LieferantBestellungen as k on d.VorgangNr=k.VorgangNr WHERE Artikelident=" & ArtikelIdent & " AND (Status='AO' OR Status='BE')")
            If Not dt Is Nothing AndAlso dt.Rows.Count = 1 Then
                Return Datentypen.UtilDouble.NZ(dt.Rows(0).Item("MengeGesamt"), 0)
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Stock the supplier reports as deliverable, obtained through GetOnlineBibArtikelObjekt with a
    ''' stock query; 0 when no object comes back.
    ''' </summary>
    Public Function GetBestandLieferant(LieferantNr As Long) As Double
        Dim obj As LiBraSBiblio.clsBaseLiBraSArtikel = GetOnlineBibArtikelObjekt(LieferantNr, True)
        If Not obj Is Nothing Then

            Return obj.MengeLieferbar
        End If

        Return 0
    End Function

    ''' <summary>
    ''' True when the cover file exists at getCoverPath. With an empty ISBN the path is empty, and
    ''' File.Exists returns False for it.
    ''' </summary>
    Public Function HasCoverbild() As Boolean
        Dim sCover As String = getCoverPath()
        Return IO.File.Exists(sCover)
    End Function

    ''' <summary>
    ''' Builds the path DatenPfad + Bilder\ + the ISBN without hyphens + .jpg; for example,
    ''' 978-3-16-148410-0 gives Bilder\9783161484100.jpg. The return type is untyped, so callers
    ''' receive an Object holding a String.
    ''' </summary>
    Public Function getCoverPath()
        Dim sResult As String = ""

        If Not Datentypen.UtilString.IsStringLeer(Me.ISBN) Then

            sResult = App.ProgPfad.DatenPfad & "Bilder\" & Me.ISBN.Replace("-", "") & ".jpg"
        End If

        Return sResult
    End Function

    ''' <summary>
    ''' Asks the configured catalogue providers in turn for the article with image download. The
    ''' result is True when the last provider asked returned an article; that does not prove the
    ''' image file exists, which HasCoverbild tells.
    ''' </summary>
    Public Function DownloadCover() As Boolean
        Dim bkoeresult As LiBraSBiblio.clsBaseLiBraSArtikel = Nothing
        ' The first provider object can be one of two API classes, and each is cast to its
        ' concrete type to call getArtikelViaResult.
        Dim baseKoe As LiBraSBiblio.clsBaseLiBraSArtikelImport = GlobalVar.OnlineSuche.getKoeBratavanObject(False)

        If Not baseKoe Is Nothing AndAlso baseKoe.DBAktiv Then
            If TypeOf baseKoe Is LiBraSBiblio.clsLIBRIKOEAPI Then
                bkoeresult = DirectCast(baseKoe, LiBraSBiblio.clsLIBRIKOEAPI).getArtikelViaResult(Me.ISBN, True, True)
            ElseIf TypeOf baseKoe Is LiBraSBiblio.clsLIBRIKOEAPI_V2 Then
                bkoeresult = DirectCast(baseKoe, LiBraSBiblio.clsLIBRIKOEAPI_V2).getArtikelViaResult(Me.ISBN, True, True)
            End If
        End If

        ' Each further provider is tried only while there is no result or the cover file is still
        ' missing. The order is Koe/Bratavan, Umbreit, Zeitfracht, VLB.
        If bkoeresult Is Nothing OrElse Not HasCoverbild() Then
            Dim baseUmb As LiBraSBiblio.clsUmbreitAPI = GlobalVar.OnlineSuche.getUmbreitObject()

            If Not baseUmb Is Nothing AndAlso baseUmb.DBAktiv Then
                bkoeresult = baseUmb.getArtikelViaResult(Me.ISBN, False, True)
            End If
        End If

        If bkoeresult Is Nothing OrElse Not HasCoverbild() Then
            Dim baseknv As LiBraSBiblio.clsZeitfrachtAPI = GlobalVar.OnlineSuche.getKNVObject()

            If Not baseknv Is Nothing AndAlso baseknv.DBAktiv Then
                bkoeresult = baseknv.getArtikelViaISBN(Me.ISBN, False, True)
            End If
        End If

        If bkoeresult Is Nothing OrElse Not HasCoverbild() Then
            Dim basevlb As LiBraSBiblio.clsVLBAPI = GlobalVar.OnlineSuche.getVlbObject()

            If Not basevlb Is Nothing AndAlso basevlb.DBAktiv Then
                bkoeresult = basevlb.getArtikelViaISBN(Me.ISBN, True)
            End If
        End If

        Return Not bkoeresult Is Nothing
    End Function

    ''' <summary>
    ''' Builds an availability and catalogue object for this article from supplier LieferantNr. It
    ''' first rejects articles without a usable ISBN, then picks a provider by the supplier's
    ''' address number, then by the supplier's assortment profile, and finally falls back to a copy
    ''' of the local data. When the web stock query is enabled and stock was requested, a final web
    ''' query can replace or enrich the result. Errors inside the provider calls are logged and do
    ''' not stop the fallbacks.
    ''' </summary>
    Public Function GetOnlineBibArtikelObjekt(LieferantNr As Long, MitBestandsAbfrage As Boolean, _
                                      Optional MitBild As Boolean = False) As LiBraSBiblio.clsBaseLiBraSArtikel

        'Ergebnis Liste!
        Dim OlinelinfoBestellartikel As LiBraSBiblio.clsBaseLiBraSArtikel = Nothing
        Dim obj_Bestelladr As BelleTra.Adressen.Allgemein.Adresse = Nothing
        ' Set when the provider that the final web query also uses has already answered, so that
        ' query is not repeated.
        Dim bAlreadyChecked As Boolean = False

        Dim UmbreitGenutzt As Boolean = False


        ' Without an ISBN no provider is asked; the local data come back with message code 400 and
        ' a deliverable quantity of 0.
        If Datentypen.UtilString.IsStringLeer(Datentypen.UtilString.NZ(Me.ISBN).Trim()) Then


            OlinelinfoBestellartikel = ToBibArtikel()
            With OlinelinfoBestellartikel
                .Meldenummer = "400"
                .Meldeschlüssel = "400"
                .Meldetext = "Bad Request - Artikel hat keine ISBN, OLA nicht möglich"
                .MengeLieferbar = "0"
            End With

            Return OlinelinfoBestellartikel
        End If

        ' The length is measured on the stored text including hyphens, so any ISBN shorter than 12
        ' characters, such as a ten-digit one without hyphens, is refused the same way.
        If Me.ISBN.Length < 12 Then
            OlinelinfoBestellartikel = ToBibArtikel()
            With OlinelinfoBestellartikel
                .Meldenummer = "400"
                .Meldeschlüssel = "400"
                .Meldetext = "Bad Request - keine gültige ISBN, Ola nicht möglich"
                .MengeLieferbar = "0"
            End With

            Return OlinelinfoBestellartikel
        End If
        Try

            ' First choice by the address number itself, compared with the numbers configured
            ' globally for each provider.
            Select Case LieferantNr
                Case Basis.Variables.GlobalVar.KNV_AdressNr
                    Dim oBaseArtikel As LiBraSBiblio.clsZeitfrachtAPI = GlobalVar.OnlineSuche.getKNVObject()
                    If Not oBaseArtikel Is Nothing AndAlso oBaseArtikel.DBAktiv Then
                        OlinelinfoBestellartikel = oBaseArtikel.getArtikelViaISBN(Me.ISBN, MitBestandsAbfrage, MitBild)
                    End If

                Case Basis.Variables.GlobalVar.Bratavan_AdressNr, Basis.Variables.GlobalVar.Anabel_AdressNr, Basis.Variables.GlobalVar.KOE_AdressNr
                    ' The Boolean argument is True for only one of the three supplier numbers in
                    ' this case, and it is passed to the provider factory.
                    Dim objBaseKoe As LiBraSBiblio.clsBaseLiBraSArtikelImport = GlobalVar.OnlineSuche.getKoeBratavanObject(LieferantNr = Basis.Variables.GlobalVar.KOE_AdressNr)
                    If Not objBaseKoe Is Nothing AndAlso objBaseKoe.DBAktiv Then
                        'Nun muss nach Bratavan Koe Preis und Bestand geholt werden
                        If TypeOf objBaseKoe Is LiBraSBiblio.clsLIBRIKOEAPI Then
                            OlinelinfoBestellartikel = DirectCast(objBaseKoe, LiBraSBiblio.clsLIBRIKOEAPI).getArtikelViaResult(Me.ISBN, True, MitBild)
                        ElseIf TypeOf objBaseKoe Is LiBraSBiblio.clsLIBRIKOEAPI_V2 Then
                            OlinelinfoBestellartikel = DirectCast(objBaseKoe, LiBraSBiblio.clsLIBRIKOEAPI_V2).getArtikelViaResult(Me.ISBN, True, MitBild)
                        End If
                    End If

                    ' When the Bratavan phone API is active and stock is requested, its stock and
                    ' message replace the values from the catalogue query. Values are replaced
                    ' only on an ok answer.
                    If Not OlinelinfoBestellartikel Is Nothing AndAlso Basis.Variables.GlobalVar.Bratavan_SofortbestellungAPI_Aktiv And MitBestandsAbfrage Then
                        ' API - Anruf für Bestandsabfrage!
                        Dim oBratavanPhone As New ApiConnector.BratavanPhoneApi.BratavanPhoneCall
                        'Bratavan Bestand 
                        Dim BestandAntwort As ApiConnector.BaseBratavanOlaResponse = oBratavanPhone.GetBratavanBestandSimple(OlinelinfoBestellartikel)
                        If BestandAntwort.ok Then
                            OlinelinfoBestellartikel.MengeLieferbar = BestandAntwort.Bestand
                            OlinelinfoBestellartikel.Meldenummer = BestandAntwort.Meldenummer
                            OlinelinfoBestellartikel.Meldetext = BestandAntwort.MeldeText
                        End If
                        oBratavanPhone = Nothing
                    End If

                Case Basis.Variables.GlobalVar.Umbreit_AdressNr
                    UmbreitGenutzt = True
                    Dim oBaseArtikel As LiBraSBiblio.clsUmbreitAPI = GlobalVar.OnlineSuche.getUmbreitObject()
                    If Not oBaseArtikel Is Nothing AndAlso oBaseArtikel.DBAktiv Then
                        OlinelinfoBestellartikel = oBaseArtikel.getArtikelViaResult(Me.ISBN, MitBestandsAbfrage, MitBild)
                    End If

                    If Not OlinelinfoBestellartikel Is Nothing Then
                        ' Marks the final web stock check as done, because this provider has
                        ' already answered.
                        bAlreadyChecked = True
                    End If

                Case Basis.Variables.GlobalVar.Buchbutler_AdressNr
                    Dim oBaseArtikel As LiBraSBiblio.clsBuchButlerAPI = GlobalVar.OnlineSuche.getBuchbutlerObject()
                    If Not oBaseArtikel Is Nothing AndAlso oBaseArtikel.DBAktiv Then
                        OlinelinfoBestellartikel = oBaseArtikel.getArtikelViaResult(Me.ISBN, True, MitBild)
                    End If

            End Select

            ' Second choice: when no provider matched by number, the supplier's address record
            ' decides through its assortment profile.
            If OlinelinfoBestellartikel Is Nothing And LieferantNr > 0 Then

                obj_Bestelladr = New BelleTra.Adressen.Allgemein.Adresse(LieferantNr, BelleTra.Adressen.Allgemein.AdrGruppe.Lieferant, BelleTra.Adressen.Allgemein.EingrenzungSuche.Keine)
                ' Loads the supplier address; Datengeladen tells whether it was found.
                obj_Bestelladr.Nachlesen()

                ' Only a found address is examined. Its profile selects the same kinds of
                ' providers as the number-based choice, plus the internal stock case.
                If obj_Bestelladr.Datengeladen Then
                    'Barsortiment ?
                    Select Case obj_Bestelladr.BarsortimentProfilEnum
                        Case Basis.AdressEnums.eBarsortimentProfil.Koehler,
                             Basis.AdressEnums.eBarsortimentProfil.BratavanPhoneBestellung,
                             Basis.AdressEnums.eBarsortimentProfil.Bratavan_
                            ' Same handling as the number-based case above, including the stock
                            ' override from the phone API.
                            Dim objBaseKoe As LiBraSBiblio.clsBaseLiBraSArtikelImport = GlobalVar.OnlineSuche.getKoeBratavanObject(LieferantNr = Basis.Variables.GlobalVar.KOE_AdressNr)
                            If Not objBaseKoe Is Nothing AndAlso objBaseKoe.DBAktiv Then
                                'Nun muss nach Bratavan Koe Preis und Bestand geholt werden
                                If TypeOf objBaseKoe Is LiBraSBiblio.clsLIBRIKOEAPI Then
                                    OlinelinfoBestellartikel = DirectCast(objBaseKoe, LiBraSBiblio.clsLIBRIKOEAPI).getArtikelViaResult(Me.ISBN, True, MitBild)
                                ElseIf TypeOf objBaseKoe Is LiBraSBiblio.clsLIBRIKOEAPI_V2 Then
                                    OlinelinfoBestellartikel = DirectCast(objBaseKoe, LiBraSBiblio.clsLIBRIKOEAPI_V2).getArtikelViaResult(Me.ISBN, True, MitBild)
                                End If
                            End If

                            If Not OlinelinfoBestellartikel Is Nothing AndAlso Basis.Variables.GlobalVar.Bratavan_SofortbestellungAPI_Aktiv And MitBestandsAbfrage Then
                                ' API - Anruf für Bestandsabfrage!
                                Dim oBratavanPhone As New ApiConnector.BratavanPhoneApi.BratavanPhoneCall
                                'Bratavan Bestand 
                                Dim BestandAntwort As ApiConnector.BaseBratavanOlaResponse = oBratavanPhone.GetBratavanBestandSimple(OlinelinfoBestellartikel)
                                If BestandAntwort.ok Then
                                    OlinelinfoBestellartikel.MengeLieferbar = BestandAntwort.Bestand
                                    OlinelinfoBestellartikel.Meldenummer = BestandAntwort.Meldenummer
                                    OlinelinfoBestellartikel.Meldetext = BestandAntwort.MeldeText
                                End If
                                oBratavanPhone = Nothing
                            End If


                        Case Basis.AdressEnums.eBarsortimentProfil.Umbreit
                            UmbreitGenutzt = True
                            Dim oBaseArtikel As LiBraSBiblio.clsUmbreitAPI = GlobalVar.OnlineSuche.getUmbreitObject()
                            If Not oBaseArtikel Is Nothing AndAlso oBaseArtikel.DBAktiv Then
                                OlinelinfoBestellartikel = oBaseArtikel.getArtikelViaResult(Me.ISBN, MitBestandsAbfrage, MitBild)
                            End If

                            If Not OlinelinfoBestellartikel Is Nothing Then
                                bAlreadyChecked = True
                            End If

                        Case Basis.AdressEnums.eBarsortimentProfil.Zeitfracht
                            Dim oBaseArtikel As LiBraSBiblio.clsZeitfrachtAPI = GlobalVar.OnlineSuche.getKNVObject()
                            If Not oBaseArtikel Is Nothing AndAlso oBaseArtikel.DBAktiv Then
                                OlinelinfoBestellartikel = oBaseArtikel.getArtikelViaISBN(Me.ISBN, MitBestandsAbfrage, MitBild)
                            End If

                        Case Basis.AdressEnums.eBarsortimentProfil.BuchButlerAPI
                            Dim oBaseArtikel As LiBraSBiblio.clsBuchButlerAPI = GlobalVar.OnlineSuche.getBuchbutlerObject()
                            If Not oBaseArtikel Is Nothing AndAlso oBaseArtikel.DBAktiv Then
                                OlinelinfoBestellartikel = oBaseArtikel.getArtikelViaResult(Me.ISBN, True, MitBild)
                            End If

                        ' Internal stock: the supplier number is used as the branch number, and
                        ' the deliverable quantity is that branch's Bestand in
                        ' Artikel_FilialBestände for this ISBN. A failing lookup gives 0.
                        Case Basis.AdressEnums.eBarsortimentProfil.InternesLager

                            ' The ISBN text is converted implicitly to the Long ident parameter. A
                            ' value that does not convert, such as one with hyphens, throws, and
                            ' the outer handler logs it.
                            Dim objLokalArtikel As New ArtikelBase(ISBN)
                            objLokalArtikel.Nachlesen()
                            If objLokalArtikel.DatenGelesen Then
                                ' The returned object is built from this article, not from
                                ' objLokalArtikel, which only serves as an existence check.
                                OlinelinfoBestellartikel = ToBibArtikel()
                                If Not OlinelinfoBestellartikel Is Nothing Then
                                    OlinelinfoBestellartikel.Meldetext = ""
                                    Try
                                        OlinelinfoBestellartikel.MengeLieferbar = Datentypen.UtilDouble.NZ(Quatero.Basis.Datenbank.SQLConnect.DLookUp("Bestand", "Artikel_FilialBestände", String.Format("ISBN='{0}' AND FilialNr = {1}", ISBN.Replace("'", "''"), LieferantNr)), 0)
                                    Catch ex As Exception
                                        OlinelinfoBestellartikel.MengeLieferbar = "0"
                                    End Try
                                    OlinelinfoBestellartikel.Meldeschlüssel = ""
                                End If
                            End If
                    End Select

                End If

            End If

        Catch ex As Exception
            ' Errors are logged as alerts with the supplier number and ISBN, and processing
            ' continues with the fallbacks below.
            Logging.Alert(Logging.LibrasModul.ArtikelStamm, $"Fehler GetOnlineBibArtikelObjekt für LieferantNr {LieferantNr} und ISBN {ISBN}", ex)

        End Try

        ' Fallback: an article that exists locally is returned as its own data. For the supplier
        ' named in the following condition, matched either by its global address number or by the
        ' same assortment profile, it is marked with message 17 and a deliverable quantity of 0.
        If OlinelinfoBestellartikel Is Nothing AndAlso DatenVorhanden Then
            OlinelinfoBestellartikel = ToBibArtikel()
            If LieferantNr = Basis.Variables.GlobalVar.Zeitfracht_AdressNr Or Not obj_Bestelladr Is Nothing AndAlso obj_Bestelladr.BarsortimentProfilEnum = Basis.AdressEnums.eBarsortimentProfil.Zeitfracht Then
                OlinelinfoBestellartikel.Meldenummer = "17"
                OlinelinfoBestellartikel.Meldeschlüssel = "17"
                OlinelinfoBestellartikel.Meldetext = "Führen wir nicht"
                OlinelinfoBestellartikel.MengeLieferbar = "0"
            End If
        End If

        ' The final web query runs only when the global web availability check is active and stock
        ' was requested; otherwise the result so far is returned.
        If Not LiBraSBiblio.clsUmbreitAPI.UmbreitLibrasOlaAktiv() Or Not MitBestandsAbfrage Then
            ' Online Abfrage ist deaktiviert!
            Return OlinelinfoBestellartikel
        End If

        If Not bAlreadyChecked Then
            Using baseUmbreit As New LiBraSBiblio.clsUmbreitAPI()
                Dim objReq As LiBraSBiblio.BaseUmbreitOlaResponse = baseUmbreit.StartWebOlaLiBraS(ISBN, 99)
                ' An error answer changes nothing. On success an empty result object is created if
                ' needed, so the discount fields below always have a target.
                If (objReq.isError = False) Then
                    If OlinelinfoBestellartikel Is Nothing Then
                        OlinelinfoBestellartikel = New LiBraSBiblio.clsBaseLiBraSArtikel
                    End If

                    ' The answer replaces the whole object only when the current result did not
                    ' already come from the same source and the supplier's profile belongs to that
                    ' web query. The new object carries only quantity, message and price.
                    If Not OlinelinfoBestellartikel.AbgerufenVon = LiBraSBiblio.clsBaseLiBraSArtikel.eAbgerufenVonType._Umbreit Then

                        If obj_Bestelladr Is Nothing Then
                            obj_Bestelladr = New BelleTra.Adressen.Allgemein.Adresse(LieferantNr, BelleTra.Adressen.Allgemein.AdrGruppe.Lieferant, BelleTra.Adressen.Allgemein.EingrenzungSuche.Keine)
                            obj_Bestelladr.Nachlesen()
                        End If

                        If obj_Bestelladr.Datengeladen AndAlso obj_Bestelladr.BarsortimentProfilEnum = Basis.AdressEnums.eBarsortimentProfil.Umbreit Then

                            OlinelinfoBestellartikel = New LiBraSBiblio.clsBaseLiBraSArtikel
                            OlinelinfoBestellartikel.MengeLieferbar = objReq.response.liefermenge
                            OlinelinfoBestellartikel.Meldenummer = objReq.response.meldenummer
                            OlinelinfoBestellartikel.Meldeschlüssel = objReq.response.meldenummer
                            OlinelinfoBestellartikel.Meldetext = objReq.response.MeldeText
                            OlinelinfoBestellartikel.VK = objReq.response.preis

                        End If

                    End If

                    ' These two fields are written on every successful answer, including onto a
                    ' result that came from another source.
                    OlinelinfoBestellartikel.UmbreitZentrallagerRabatt = objReq.response.zlrabatt
                    OlinelinfoBestellartikel.isUmbreitZentrallagerArtikel = objReq.response.zltitel
                End If
            End Using
        End If
        Return OlinelinfoBestellartikel

    End Function

    ''' <summary>
    ''' Refreshes the local article from the online search by its ISBN, then reloads it. Returns the
    ''' search result. When the object had no ident, one is looked up by ISBN, so a record created
    ''' by the search is loaded afterwards.
    ''' </summary>
    Public Function UpdateArtikelViaOnlineBib() As Boolean
        Dim result As Boolean = False

        ' Loads the record only when no ISBN is set yet, so an object created with only an ident
        ' gets its ISBN first.
        If Datentypen.UtilString.IsStringLeer(Me.ISBN) Then
            If Not DatenGelesen Then Nachlesen()
        End If

        If Not Datentypen.UtilString.IsStringLeer(Me.ISBN) Then
            Dim keytype As LiBraSBiblio.WhichKeyType = LiBraSBiblio.modArtikel.WhichKey(Me.ISBN.Replace("-", ""))

            ' Only ISBN, ISBN13 and EAN keys are searched; other key types leave result False.
            Select Case keytype
                Case LiBraSBiblio.WhichKeyType.ISBN,
                     LiBraSBiblio.WhichKeyType.ISBN13,
                     LiBraSBiblio.WhichKeyType.EAN
                    result = GlobalVar.OnlineSuche.SEARCH_ISBN(Me.ISBN.Replace("-", ""), False, True, False, False)

            End Select

        End If

        If result AndAlso Me.ArtikelIdent = 0 Then
            ' The lookup uses the ISBN as held by the object, including any hyphens, so it must
            ' match the stored form.
            ArtikelIdent = Quatero.Basis.Datenbank.SQLConnect.DLookUp("Artikelident", "Artikel", String.Format("ISBN = '{0}'", Me.ISBN.Replace("'", "''")))
        End If

        ' Reload runs whether or not the search succeeded; with ident 0 it finds nothing.
        Reload()
        Return result

    End Function

    ''' <summary>
    ''' Copies the article fields into a catalogue object marked as coming from local data. Verlag
    ''' is taken from Verlag_Org, and EKNetto from EK. Any exception is logged as a warning and
    ''' gives Nothing, which callers such as GetOnlineBibArtikelObjekt check for.
    ''' </summary>
    Public Function ToBibArtikel() As LiBraSBiblio.clsBaseLiBraSArtikel
        Dim BInfo As New LiBraSBiblio.clsBaseLiBraSArtikel()

        Try
            With BInfo
                .AbgerufenVon = LiBraSBiblio.clsBaseLiBraSArtikel.eAbgerufenVonType._LiBra
                .Artikelident = ArtikelIdent
                .Auflage = Auflage
                .Autor = Autor
                .BandNr = BandNr
                .Barsortiment = Barsortiment


                ' Each component is mapped to a clsBundleArtikel: its EAN becomes Artikelnummer,
                ' and its VK becomes a price in the house currency with the component's MWST code.
                If isBundleArtikel Then

                    .ContainedBundleArtikel = New LiBraSBiblio.clsBundleCollection
                    Dim c As LiBraSBiblio.clsBundleArtikel
                    For Each r As ArtikelBundleDaten In BundleDaten
                        c = New LiBraSBiblio.clsBundleArtikel
                        c.Anzahl = r.Anzahl
                        c.Artikelnummer = r.EAN
                        c.Leistungsart = r.Leistungsart
                        c.Preise.AddArtikelPreis(New LiBraSBiblio.clsArtikelPreis(r.VK, Basis.Variables.GlobalVar.HausWährung, r.MWST))
                        c.Titel = r.Bezeichnung
                        c.Zolltarifnummer = r.Zollwarennummer
                    Next

                End If

                .EAN = New LiBraSBiblio.clsEAN
                .EAN.Value = Me.ISBN
                .EbookFormat = Me.EbookFormat
                .Einband = Me.Einband
                .EKNetto = Me.EK
                .Erscheinung = Me.ErschJahr
                .Gewicht = Me.Gewicht
                .HauptLesemotivCode = Me.HauptlesemotivCode
                .isBundleArtikel = Me.isBundleArtikel
                .isEbook = Me.IsEbook
                .Matchcode = Matchcode
                .MWST = Mwst
                .NebenlesemotivCode = Me.NebenlesemotivCode
                .Preisbindung = Me.Preisbindung
                .Reihe = Me.Reihe
                .SkontoFähig = Me.SkontoFähig
                .Titel = Me.Bezeichnung
                .Verlag = Me.Verlag_Org 

                .VK = Me.VK
                .Warengruppe = Me.Warengruppe
                .WarGrIndex = Me.WarGrIndex
                .WKZ = Basis.Variables.GlobalVar.HausWährung
            End With

        Catch ex As Exception
            BInfo = Nothing
            Logging.Warn(Logging.LibrasModul.ArtikelStamm, $"Fehler beim Konvertieren von ArtikelBase in BiblioArtikel für Artikelident {Me.ArtikelIdent}", ex)

        End Try

        Return BInfo
    End Function

    ''' <summary>
    ''' Assigns a free article number to the field only; nothing is saved until Speichern runs.
    ''' Always returns True.
    ''' </summary>
    Public Function SetNeueNummer() As Boolean

        Me.m_Artikelnummer = GetFreieNummerSuchen()
        Return True
    End Function


    ''' <summary>
    ''' Creates a new Artikel record: reserves a free number, sets defaults, inserts a row holding
    ''' only the number, reads back the generated ident by that number, and then saves all fields.
    ''' The number must be unique for the lookup to find the new row.
    ''' </summary>
    Public Overridable Function AnlegenLeerSatz() As Boolean

        m_Artikelnummer = GetFreieNummerSuchen()

        ' Defaults for a new record: index 0, MWST code 2 (halb), and 1900-01-01 as the "no date"
        ' value that Speichern also uses.
        m_WarGrIndex = 0
        m_Mwst = 2
        m_LetztVKDatum = #1/1/1900#
        m_LetztEKDatum = #1/1/1900#

        ' Set explicitly because Speichern writes the inverted value, so the new row stores False
        ' in the Rabattierbar column.
        Me.Rabattierbar = True

        Dim oInsert As New Quatero.Basis.Datenbank.SqlShortInsert("Artikel")
        oInsert.AddFeldWithValue("ArtikelNummer", m_Artikelnummer)
        oInsert.Execute()
        ' Reads the ident back by the new number. Speichern depends on it, because it updates by
        ' ArtikelIdent.
        ArtikelIdent = ArtikelConnect.SqlConnector.DLookUp("Artikelident", "Artikel", "Artikelnummer='" & Datentypen.UtilString.NZ(m_Artikelnummer).Replace("'", "''") & "'")

        Speichern()
        Return True

    End Function


    ''' <summary>
    ''' Writes every field of the object back to its Artikel row by ArtikelIdent, then notifies
    ''' through Notify_BestellbuchArtikelChanged. Strings are cut with NZLeft before writing, for
    ''' example Warengruppe to 6 and Artikelnummer to 13 characters, so longer values are stored
    ''' shortened. Always returns True.
    ''' </summary>
    Public Overridable Function Speichern() As Boolean

        Dim oUpdate As New Quatero.Basis.Datenbank.SqlShortUpdate("Artikel", "ArtikelIdent=" & m_ArtikelIdent)
        oUpdate.AddFeldWithValue("ArtikelArt", Datentypen.UtilInt.NZ(m_ArtikelArt))
        oUpdate.AddFeldWithValue("ISBN", Datentypen.UtilString.NZLeft(m_ISBN, 20))
        oUpdate.AddFeldWithValue("EigeneArtikelNummer", Datentypen.UtilString.NZLeft(m_EigeneArtikelNummer, 15))
        oUpdate.AddFeldWithValue("Artikelnummer", Datentypen.UtilString.NZLeft(m_Artikelnummer, 13))
        oUpdate.AddFeldWithValue("VerlagStammNr", Datentypen.UtilString.NZLeft(m_VerlagStammNr, 8))
        oUpdate.AddFeldWithValue("Warengruppe", Datentypen.UtilString.NZLeft(m_Warengruppe, 6))
        oUpdate.AddFeldWithValue("Matchcode", Datentypen.UtilString.NZLeft(m_Matchcode, 100))
        oUpdate.AddFeldWithValue("Bezeichnung", Datentypen.UtilString.NZ(m_Bezeichnung))
        oUpdate.AddFeldWithValue("EK", Datentypen.UtilDouble.NZ(m_EK))
        oUpdate.AddFeldWithValue("Letzter EK", Datentypen.UtilDouble.NZ(m_LetzterEK))
        oUpdate.AddFeldWithValue("Austausch EK", Datentypen.UtilDouble.NZ(m_AustauschEK))
        oUpdate.AddFeldWithValue("Aktiv", Datentypen.UtilBool.NZ(m_Aktiv))
        oUpdate.AddFeldWithValue("Bestellen", Datentypen.UtilBool.NZ(m_Bestellen))
        oUpdate.AddFeldWithValue("MWST", Datentypen.UtilString.NZLeft(m_Mwst, 1))
        oUpdate.AddFeldWithValue("Verkauft", Datentypen.UtilDouble.NZ(m_Verkauft))
        oUpdate.AddFeldWithValue("MIN Bestand", Datentypen.UtilDouble.NZ(m_MinBestand))
        oUpdate.AddFeldWithValue("Max Bestand", Datentypen.UtilDouble.NZ(m_MaxBestand))
        oUpdate.AddFeldWithValue("Opt Bestand", Datentypen.UtilDouble.NZ(m_OptBestand))
        oUpdate.AddFeldWithValue("VK", Datentypen.UtilDouble.NZ(m_VK))
        oUpdate.AddFeldWithValue("Preisinfo", Datentypen.UtilString.NZLeft(m_PreisZusatzInfoText, 50))

        oUpdate.AddFeldWithValue("GesZugang", Datentypen.UtilDouble.NZ(m_GesZugang))
        oUpdate.AddFeldWithValue("GesAbgang", Datentypen.UtilDouble.NZ(m_GesAbgang))
        oUpdate.AddFeldWithValue("Lieferzeit", Datentypen.UtilInt.NZ(m_Lieferzeit))
        oUpdate.AddFeldWithValue("EinheitText", Datentypen.UtilString.NZLeft(m_EinheitText, 10))
        oUpdate.AddFeldWithValue("VerpackEinh", Datentypen.UtilDouble.NZ(m_VerpackEinh))

        ' Dates before 1900 are raised to 1900-01-01 in the object as well as in the update, so
        ' the field matches what is stored.
        If Datentypen.UtilDate.NZ(m_LetztEKDatum).Year < 1900 Then m_LetztEKDatum = New Date(1900, 1, 1)
        If Datentypen.UtilDate.NZ(m_LetztVKDatum).Year < 1900 Then m_LetztVKDatum = New Date(1900, 1, 1)
        oUpdate.AddFeldWithValue("LetztEKDatum", Datentypen.UtilDate.NZ(m_LetztEKDatum, New Date(1900, 1, 1)))
        oUpdate.AddFeldWithValue("LetztVKDatum", Datentypen.UtilDate.NZ(m_LetztVKDatum, New Date(1900, 1, 1)))

        oUpdate.AddFeldWithValue("Autor", Datentypen.UtilString.NZLeft(m_Autor, 60))
        oUpdate.AddFeldWithValue("Untertitel", Datentypen.UtilString.NZ(m_Untertitel))
        oUpdate.AddFeldWithValue("Verlag", Datentypen.UtilString.NZLeft(m_Verlag, 50))
        oUpdate.AddFeldWithValue("Auflage", Datentypen.UtilString.NZLeft(m_Auflage, 50))
        oUpdate.AddFeldWithValue("Reihe", Datentypen.UtilString.NZLeft(m_Reihe, 50))
        oUpdate.AddFeldWithValue("Einband", Datentypen.UtilString.NZLeft(m_Einband, 5))
        oUpdate.AddFeldWithValue("Bemerkung", Datentypen.UtilString.NZ(m_Bemerkung))
        oUpdate.AddFeldWithValue("BandNr", Datentypen.UtilString.NZLeft(m_BandNr, 25))
        oUpdate.AddFeldWithValue("TBA_Kürzel", Datentypen.UtilString.NZLeft(m_TBA_Kürzel, 50))
        oUpdate.AddFeldWithValue("ErschJahr", Datentypen.UtilString.NZLeft(m_ErschJahr, 30))
        oUpdate.AddFeldWithValue("LagerFach", Datentypen.UtilString.NZLeft(m_Lagerfach, 15))
        oUpdate.AddFeldWithValue("Gewicht", Datentypen.UtilDouble.NZ(m_Gewicht))
        oUpdate.AddFeldWithValue("Höhe", Datentypen.UtilDouble.NZ(m_Höhe))
        oUpdate.AddFeldWithValue("breite", Datentypen.UtilDouble.NZ(m_Breite))
        oUpdate.AddFeldWithValue("Tiefe", Datentypen.UtilDouble.NZ(m_Tiefe))
        oUpdate.AddFeldWithValue("Konto", Datentypen.UtilString.NZLeft(m_Konto, 10))
        oUpdate.AddFeldWithValue("VK_Empfohlen", Datentypen.UtilDouble.NZ(m_VK_Empfohlen))
        oUpdate.AddFeldWithValue("EindeutigeZuweisung", Datentypen.UtilBool.NZ(m_EindeutigeZuweisung))
        oUpdate.AddFeldWithValue("Lohn", Datentypen.UtilBool.NZ(m_Lohn))
        oUpdate.AddFeldWithValue("AE", Datentypen.UtilDouble.NZ(m_AE))


        oUpdate.AddFeldWithValue("BauteilIdent", Datentypen.UtilInt.NZ(m_BauteilIdent))


        oUpdate.AddFeldWithValue("BildNr", Datentypen.UtilString.NZLeft(m_BildNr, 9))
        oUpdate.AddFeldWithValue("WarGrIndex", Datentypen.UtilString.NZLeft(m_WarGrIndex, 1))
        oUpdate.AddFeldWithValue("ISBN_Text", Datentypen.UtilString.NZLeft(m_ISBN_Text, 20))
        oUpdate.AddFeldWithValue("EAN_Doppelt", Datentypen.UtilString.NZLeft(m_EAN_Doppelt, 20))
        oUpdate.AddFeldWithValue("Seiten", Datentypen.UtilInt.NZ(m_Seiten))
        oUpdate.AddFeldWithValue("SeitenText", Datentypen.UtilString.NZLeft(m_SeitenText, 20))
        oUpdate.AddFeldWithValue("Barsortiment", Datentypen.UtilString.NZLeft(m_Barsortiment, 20))
        oUpdate.AddFeldWithValue("VK_EUR", Datentypen.UtilDouble.NZ(m_VK_EUR))
        oUpdate.AddFeldWithValue("VK_blockieren", Datentypen.UtilBool.NZ(m_VK_blockieren))

        oUpdate.AddFeldWithValue("Artikel_blockieren", Datentypen.UtilBool.NZ(m_Artikel_Blockieren))

        oUpdate.AddFeldWithValue("Verleihartikel", Datentypen.UtilBool.NZ(m_Verleihartikel))
        oUpdate.AddFeldWithValue("VerleihPreisGruppe", Datentypen.UtilInt.NZ(m_VerleihPreisGruppe))
        oUpdate.AddFeldWithValue("Im_Verleih_Vorhanden", Datentypen.UtilBool.NZ(m_Im_Verleih_Vorhanden))
        oUpdate.AddFeldWithValue("SkontoFähig", Datentypen.UtilBool.NZ(m_SkontoFähig))
        oUpdate.AddFeldWithValue("KatalogArtikelNummer", Datentypen.UtilString.NZLeft(m_KatalogArtikelNummer, 15))
        oUpdate.AddFeldWithValue("Groesse", Datentypen.UtilString.NZLeft(m_Groesse, 4))
        oUpdate.AddFeldWithValue("Preisbindung", Datentypen.UtilBool.NZ(m_Preisbindung))

        ' Inverted as in Nachlesen; see m_Rabattierbar.
        oUpdate.AddFeldWithValue("Rabattierbar", Not Datentypen.UtilBool.NZ(m_Rabattierbar))

        oUpdate.AddFeldWithValue("AlterPreis", Datentypen.UtilDouble.NZ(m_AlterPreis))
        oUpdate.AddFeldWithValue("Verlag_Blockieren", Datentypen.UtilBool.NZ(m_Verlag_Blockieren))
        oUpdate.AddFeldWithValue("Warengruppe_Blockieren", Datentypen.UtilBool.NZ(m_Warengruppe_Blockieren))
        oUpdate.AddFeldWithValue("Matchcode_Blockieren", Datentypen.UtilBool.NZ(m_Matchcode_Blockieren))
        oUpdate.AddFeldWithValue("Artikel_deaktiv", Datentypen.UtilBool.NZ(m_Artikel_Deaktiv))
        oUpdate.AddFeldWithValue("WarengruppeGeliefert", Datentypen.UtilString.NZLeft(m_WarengruppeGeliefert, 10))
        oUpdate.AddFeldWithValue("VerlagGeliefert", Datentypen.UtilString.NZLeft(m_VerlagGeliefert, 50))
        If Datentypen.UtilDate.NZ(m_Artikel_AutoBest).Year < 1900 Then m_Artikel_AutoBest = New Date(1900, 1, 1)
        oUpdate.AddFeldWithValue("Artikel_AutoBest", Datentypen.UtilDate.NZ(m_Artikel_AutoBest, New Date(1900, 1, 1)))
        oUpdate.AddFeldWithValue("AutoBestBestand", Datentypen.UtilBool.NZ(m_AutoBestBestand))
        oUpdate.AddFeldWithValue("Verlag_Org", Datentypen.UtilString.NZLeft(m_Verlag_Org, 50))
        oUpdate.AddFeldWithValue("KasseAnz", Datentypen.UtilBool.NZ(m_KasseAnz))
        oUpdate.AddFeldWithValue("BratavanRegal", Datentypen.UtilBool.NZ(m_BratavanRegal))
        oUpdate.AddFeldWithValue("AnzahlungsArtikel", Datentypen.UtilBool.NZ(m_AnzahlungsArtikel))
        oUpdate.AddFeldWithValue("Kommissionsware", Datentypen.UtilBool.NZ(m_Kommissionsware))
        oUpdate.AddFeldWithValue("isEbook", Datentypen.UtilBool.NZ(m_isEbook))
        oUpdate.AddFeldWithValue("EbookFormat", Datentypen.UtilString.NZ(m_EbookFormat))
        oUpdate.AddFeldWithValue("ListenEK", Datentypen.UtilString.NZ(m_ListenEK))
        oUpdate.AddFeldWithValue("PushArtikel", Datentypen.UtilBool.NZ(m_PushArtikel))
        oUpdate.AddFeldWithValue("HauptlesemotivCode", Datentypen.UtilString.NZ(m_HauptlesemotivCode))
        oUpdate.AddFeldWithValue("NebenlesemotivCode", Datentypen.UtilString.NZ(m_NebenlesemotivCode))
        oUpdate.AddFeldWithValue("Dispo_Bemerkung", Datentypen.UtilString.NZ(m_Dispo_Bemerkung))

        oUpdate.AddFeldWithValue("OnlineShopArtikelNummer", Datentypen.UtilString.NZ(m_OnlineShopArtikelNummer))
        oUpdate.AddFeldWithValue("VE_Handling_Aktiv", Datentypen.UtilBool.NZ(m_VE_Handling_Aktiv))
        oUpdate.AddFeldWithValue("VeAufHauptArtikelBuchen", Datentypen.UtilBool.NZ(_VeAufHauptArtikelBuchen))
        oUpdate.AddFeldWithValue("MengenEinheit", Datentypen.UtilString.NZ(_MengenEinheit))

        oUpdate.AddFeldWithValue("KeinEtikett", Datentypen.UtilBool.NZ(m_KeinEtikett))
        oUpdate.Execute()

        ' Runs after the update, so the notified component sees the saved values.
        Notify_BestellbuchArtikelChanged()

        Return True
    End Function

    ''' <summary>
    ''' Deletes through ArtikelConnect with messages shown, and returns only whether the deletion
    ''' worked.
    ''' </summary>
    Public Function Löschen() As Boolean
        Return ArtikelConnect.ArtikelLöschen(m_ArtikelIdent, True).Gelöscht
    End Function
    ''' <summary>
    ''' Löscht einen Artikel <br></br>
    ''' ACHTUNG: Artikel kann nur gelöscht werden, wenn keine Bestandsbuchungen oder Warenzugänge vorhanden sind.
    ''' </summary>
    ''' <param name="MeldungAusgeben">Ausgabe bei Fehler oder Erfolg einer Meldung im Interface</param>
    ''' <returns>Objekt der ArtikelLöschenResult Klasse mit Result- und Errormeldungen und Erfolg</returns>
    ''' <remarks></remarks>
    Public Function Löschen(ByVal MeldungAusgeben As Boolean) As ArtikelConnect.ArtikelLöschenResult
        Return ArtikelConnect.ArtikelLöschen(m_ArtikelIdent, MeldungAusgeben)
    End Function

    ''' <summary>
    ''' Asks ArtikelConnect for a free number, passing this article's ident.
    ''' </summary>
    Public Function GetFreieNummerSuchen() As String
        Dim strNr As String
        strNr = ArtikelConnect.ArtikelFreieNummerSuchen(ArtikelIdent)
        GetFreieNummerSuchen = strNr
    End Function

    ''' <summary>
    ''' Reads fresh stock from the database rather than using Bestand. Without a positive ident, the
    ''' function returns its default of 0.
    ''' </summary>
    Public Function GetLagerbestand() As Double
        If ArtikelIdent > 0 Then
            GetLagerbestand = Datentypen.UtilDouble.NZ(ArtikelConnect.SqlConnector.DLookUp("Bestand", "Artikel", "Artikelident=" & ArtikelIdent), 0)
        End If

    End Function

    ''' <summary>
    ''' True when Artikel_AboPreise has at least one row for the ident; any exception is answered
    ''' with False.
    ''' </summary>
    Public Shared Function isAboArtikel(ArtikelIdent As Long) As Boolean
        'es kann sein, dass tabelle, field nicht vorhanden ist.

        Try
            Return (ArtikelConnect.SqlConnector.DCount("Artikelident", "Artikel_AboPreise", " Artikelident= " & ArtikelIdent) > 0)
        Catch ex As Exception
            Return False

        End Try

    End Function
    Public Function isAboArtikel() As Boolean
        Return isAboArtikel(ArtikelIdent)

    End Function

    ''' <summary>
    ''' Reads the flag from the database instead of the loaded field; a null value or an error gives
    ''' False.
    ''' </summary>
    Public Function isArtikelDeaktiv() As Boolean
        'es kann sein, dass tabelle, field nicht vorhanden ist.

        Try
            Return Datentypen.UtilBool.NZ(ArtikelConnect.SqlConnector.DLookUp("Artikel_Deaktiv", "Artikel", " Artikelident= " & ArtikelIdent), False)
        Catch ex As Exception
            Return False


        End Try
    End Function


    ''' <summary>
    ''' True when Artikel_Verknüpfung links the given article to at least one other.
    ''' </summary>
    Public Function ExistVergleichArtikel(ByVal AktArtikelIdent As Long) As Boolean
        'es kann sein, dass tabelle, field nicht vorhanden ist.

        Try
            Return (ArtikelConnect.SqlConnector.DCount("VerknüpftArtikelident", "Artikel_Verknüpfung", "Artikelident=" & AktArtikelIdent) > 0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function ExistVergleichArtikel() As Boolean
        Return ExistVergleichArtikel(ArtikelIdent)
    End Function
    ''' <summary>
    ''' Loads each linked article. Entries are added whether or not their own row exists, unlike in
    ''' GetVerpackEinheitÜbergeordneteArtikel.
    ''' </summary>
    Public Function GetVergleichArtikel(ByVal AktArtikelIdent As Long) As List(Of ArtikelBase)
        Dim Liste As New List(Of ArtikelBase)
        Dim dt As DataTable = ArtikelConnect.SqlConnector.GetData($"SELECT VerknüpftArtikelident FROM Artikel_Verknüpfung WHERE Artikelident={AktArtikelIdent}")
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim objA As New ArtikelBase(dt.Rows(i).Item("VerknüpftArtikelident"))
                objA.Nachlesen()
                Liste.Add(objA)
            Next
        End If
        Return Liste
    End Function

    Public Function GetVergleichArtikel() As List(Of ArtikelBase)
        Return GetVergleichArtikel(ArtikelIdent)
    End Function

    ''' <summary>
    ''' Lists the base articles for which this article is a packaging unit with more than one piece.
    ''' Grouping by base and supplier lists the same base once per supplier. Only existing base
    ''' articles are added, and an error returns the list built so far.
    ''' </summary>
    Public Function GetVerpackEinheitÜbergeordneteArtikel() As List(Of ArtikelBase)
        Dim Liste As New List(Of ArtikelBase)
        Try
            Dim dt As DataTable = ArtikelConnect.SqlConnector.GetData($"SELECT Artikelident_Basis, LieferantNr FROM Artikel_VerpackEinh_Artikel WHERE Artikelident_Verpack={ArtikelIdent} And VerpackEinh > 1 GROUP BY Artikelident_Basis, LieferantNr")
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                For Each r As DataRow In dt.Rows
                    Dim objA As New ArtikelBase(r.Item("Artikelident_Basis"))
                    objA.Nachlesen()
                    If objA.DatenVorhanden Then
                        Liste.Add(objA)
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
        Return Liste

    End Function

    ''' <summary>
    ''' Returns the adapter's table of all rows where this article is the packaging unit; the
    ''' adapter is disposed after the fill.
    ''' </summary>
    Public Function GetVerpackEinheitMengeFromArtikel_VerpackEinh_Artikel() As LiBraS.Artikel.Datenzugriff.tblArtikel_VerpackEinh_Artikel.Artikel_VerpackEinh_ArtikelDataTable
        Using Adp As New LiBraS.Artikel.Datenzugriff.tblArtikel_VerpackEinh_ArtikelTableAdapters.Artikel_VerpackEinh_ArtikelTableAdapter
            Return Adp.GetDataByArtikelident_Verpack(ArtikelIdent)
        End Using

    End Function

    ''' <summary>
    ''' Base article for one supplier. Exactly one grouped row is required; any other count, or an
    ''' error, gives Nothing.
    ''' </summary>
    Public Function GetVerpackEinheitÜbergeordneterArtikel(LieferantNr As Long) As ArtikelBase
        Try
            Dim dt As DataTable = ArtikelConnect.SqlConnector.GetData($"SELECT Artikelident_Basis, LieferantNr FROM Artikel_VerpackEinh_Artikel WHERE Artikelident_Verpack={ArtikelIdent} And VerpackEinh > 1 And LieferantNr={LieferantNr} GROUP BY Artikelident_Basis, LieferantNr")
            If Not dt Is Nothing AndAlso dt.Rows.Count = 1 Then
                Dim objA As New ArtikelBase(dt.Rows(0).Item("Artikelident_Basis"))
                objA.Nachlesen()
                If objA.DatenVorhanden Then
                    Return objA
                End If
            End If
        Catch ex As Exception

        End Try
        Return Nothing

    End Function


    ''' <summary>
    ''' Total ordered quantity across statuses AO, AA and BE.
    ''' </summary>
    Public Function GetAnzahlBestellungen() As Double
        Dim AnteilAo As Double = 0
        Dim AnteilBE As Double = 0

        Return GetAnzahlBestellungen(AnteilAo, AnteilBE)
    End Function

    ''' <summary>
    ''' Same total, also reporting the AO part and the rest through ByRef. The values are added to
    ''' the counters, so pass 0.
    ''' </summary>
    Public Function getAnzahlBestellungenSplitted(ByRef AnteilAo As Double, ByRef AnteilBE As Double) As Double
        Return GetAnzahlBestellungen(AnteilAo, AnteilBE)
    End Function

    ''' <summary>
    ''' Classifies a search term by key type through LiBraSBiblio.modArtikel.WhichKey.
    ''' </summary>
    Public Shared Function WhichKey(ByVal Suchbegriff As String, _
    Optional ByVal Liefer0BeiUnbekannt As Boolean = False) As LiBraSBiblio.WhichKeyType
        Return LiBraSBiblio.modArtikel.WhichKey(Suchbegriff, Liefer0BeiUnbekannt)
    End Function

    ''' <summary>
    ''' Sums Menge plus Partie over this article's supplier order details in statuses AO, AA and BE.
    ''' AO rows go to AnteilAo, AA and BE rows go to AnteilBE, and the return value is their total.
    ''' Example: AO with Menge 3 and Partie 1 plus BE with Menge 2 give AnteilAo 4, AnteilBE 2 and a
    ''' result of 6. Without a positive ident the default 0 is returned.
    ''' </summary>
    Private Function GetAnzahlBestellungen(ByRef AnteilAo As Double, ByRef AnteilBE As Double) As Double

        If ArtikelIdent > 0 Then

            Dim TempAnzahlBestellt As Double = 0

            If ArtikelIdent > 0 Then

                ' The RIGHT JOIN keeps details without a header, but their Status is null and the
                ' HAVING filter drops them.
                Dim dt As DataTable = ArtikelConnect.SqlConnector.GetData("SELECT Sum(Artikel_LieferantBestellungen_Details.Menge) AS SummevonMenge, Artikel_LieferantBestellungen.Status, Sum(Artikel_LieferantBestellungen_Details.Partie) As SummevonPartie FROM Artikel_LieferantBestellungen RIGHT JOIN Artikel_LieferantBestellungen_Details On Artikel_LieferantBestellungen.VorgangNr = Artikel_LieferantBestellungen_Details.VorgangNr GROUP BY Artikel_LieferantBestellungen.Status, Artikel_LieferantBestellungen_Details.Artikelident HAVING (((Artikel_LieferantBestellungen.Status)='AO' Or (Artikel_LieferantBestellungen.Status)='AA' Or (Artikel_LieferantBestellungen.Status)='BE') AND ((Artikel_LieferantBestellungen_Details.Artikelident)=" & ArtikelIdent & "))")


                If dt.Rows.Count > 0 Then


                    For i As Integer = 0 To dt.Rows.Count - 1
                        If dt.Rows(i).Item("Status").ToString = "AO" Then
                            ' The column names here differ only in case from the aliases in the
                            ' query; DataRow lookup falls back to case-insensitive matching.
                            AnteilAo = AnteilAo + Datentypen.UtilDouble.NZ(dt.Rows(i).Item("SummeVonMenge")) + Datentypen.UtilDouble.NZ(dt.Rows(i).Item("SummeVonPartie"))
                        Else
                            'Anteil Be
                            AnteilBE = AnteilBE + Datentypen.UtilDouble.NZ(dt.Rows(i).Item("SummeVonMenge")) + Datentypen.UtilDouble.NZ(dt.Rows(i).Item("SummeVonPartie"))

                        End If

                        TempAnzahlBestellt = TempAnzahlBestellt + Datentypen.UtilDouble.NZ(dt.Rows(i).Item("SummeVonMenge")) + Datentypen.UtilDouble.NZ(dt.Rows(i).Item("SummeVonPartie"))

                    Next
                End If
            End If

            GetAnzahlBestellungen = TempAnzahlBestellt

        End If

    End Function

    ''' <summary>
    ''' Open reserved quantity: the sum of MengeBestellt over reservation details with a positive
    ''' quantity, plus the same sum from L_SQL_Artikel_KundenReservierung_Details_Neu unless
    ''' AktuelleResIgnorieren is set.
    ''' </summary>
    Public Function GetReservierteArtikel(Optional ByVal AnteilOffen As Integer = 0, Optional ByVal AnteilZugewiesen As Integer = 0, Optional AktuelleResIgnorieren As Boolean = False) As Integer
        Dim dt As DataTable = ArtikelConnect.SqlConnector.GetData("SELECT SUM(MengeBestellt) AS SumBestellt, SUM(MengeZugewiesen) AS SumZugew FROM Artikel_KundenReservierung_Details WHERE MengeBestellt>0 AND Artikelident=" & ArtikelIdent)
        If dt.Rows.Count > 0 Then
            AnteilOffen = Datentypen.UtilInt.NZ(dt.Rows(0).Item("SumBestellt"), 0)
            AnteilZugewiesen = Datentypen.UtilInt.NZ(dt.Rows(0).Item("SumZugew"), 0)
        Else
            AnteilOffen = 0
            AnteilZugewiesen = 0
        End If
        dt = Nothing
        If Not AktuelleResIgnorieren Then AnteilOffen += Datentypen.UtilInt.NZ(ArtikelConnect.SqlConnector.DSum("MengeBestellt", "L_SQL_Artikel_KundenReservierung_Details_Neu", "(Artikelident=" & ArtikelIdent & ") and (0<MengeBestellt)"), 0)

        Return (AnteilOffen)
    End Function

    ''' <summary>
    ''' Quantity assigned to customers: MengeZugewiesen summed over two reservation sources.
    ''' </summary>
    Public Function GetAbholfachArtikel() As Integer
        Dim Lagerbestand As Integer = 0
        Lagerbestand = Datentypen.UtilInt.NZ(ArtikelConnect.SqlConnector.DSum("MengeZugewiesen", "Artikel_KundenReservierung_Details", "(Artikelident=" & ArtikelIdent & ") and (0<MengeZugewiesen)"), 0)
        Dim Lagerbestand2 As Integer = Datentypen.UtilInt.NZ(ArtikelConnect.SqlConnector.DSum("MengeZugewiesen", "L_SQL_Artikel_KundenReservierung_Details", "(Artikelident=" & ArtikelIdent & ") and (0<MengeZugewiesen)"), 0)
        Return (Datentypen.UtilInt.NZ(Lagerbestand, 0) + Datentypen.UtilInt.NZ(Lagerbestand2, 0))
    End Function

    ''' <summary>
    ''' Books stock movements for this article through the shared Buchung.LagerBuchenV2, passing all
    ''' options unchanged.
    ''' </summary>
    Public Function LagerBuchenV2(ByVal ZugangMenge As Double _
                        , ByVal AbgangMenge As Double _
                        , Optional ByVal Ek As Double = 0 _
                        , Optional ByVal EKDatumSetzen As Boolean = True _
                        , Optional ByVal VKDatumSetzen As Boolean = True _
                        , Optional ByVal EKDatumAbweichend As Date = Nothing _
                        , Optional ByVal VKDatumAbweichend As Date = Nothing _
                        , Optional ByVal Protokollieren As Boolean = False _
                        , Optional ByVal ProtokollText As String = "" _
                        , Optional ByVal FilialNr As Long = Nothing _
                        , Optional ByVal Mitarbeiter As String = "" _
                        , Optional ByVal VE_EAN As String = "") As Boolean

        Return Artikel.Allgemein.Buchung.LagerBuchenV2(ArtikelIdent, ZugangMenge, AbgangMenge, Ek, EKDatumSetzen, VKDatumSetzen, EKDatumAbweichend, VKDatumAbweichend, Protokollieren, ProtokollText, FilialNr, Mitarbeiter, VE_EAN)

    End Function

    ''' <summary>
    ''' The True argument of Obsolete makes every call a compile error, so callers must use
    ''' LagerBuchenV2.
    ''' </summary>
    <Obsolete("Funktion ist veraltet und muss getauscht werden gegen LagerBuchenV2", True)>
    Public Function LagerBuchen(ByVal ZugangMenge As Double, ByVal AbgangMenge As Double, _
                                        Optional ByVal Ek As Double = 0, _
                                        Optional ByVal LagerNr As Long = Nothing, _
                                        Optional ByVal ZugangsOrt As String = "", _
                                        Optional ByVal LieferantNR As Long = Nothing, _
                                        Optional ByVal EKDatumSetzen As Boolean = True, _
                                        Optional ByVal VKDatumSetzen As Boolean = True, _
                                        Optional ByVal EKDatumAbweichend As Date = Nothing, _
                                        Optional ByVal VKDatumAbweichend As Date = Nothing, _
                                        Optional ByVal Protokollieren As Boolean = False, _
                                        Optional ByVal ProtokollText As String = "", _
                                        Optional ByVal FilialNr As Long = Nothing, _
                                        Optional ByVal Mitarbeiter As String = "") As Boolean

        Return Artikel.Allgemein.Buchung.LagerBuchen(ArtikelIdent, ZugangMenge, AbgangMenge, Ek, LagerNr, ZugangsOrt, LieferantNR, EKDatumSetzen, VKDatumSetzen, EKDatumAbweichend, VKDatumAbweichend, Protokollieren, ProtokollText, FilialNr, Mitarbeiter, "")

    End Function


    ''' <summary>
    ''' Last computed price info, reused by getPriceInfo while its parameters match.
    ''' </summary>
    Private m_objPriceInfo As PriceInfo
    ''' <summary>
    ''' Uses no customer and no default discount, and does not ignore the customer discount.
    ''' </summary>
    Public Function getPriceInfo(ByVal Menge As Double, VolleMwstExtraRabattBerücksichtigen As Boolean) As PriceInfo
        Return getPriceInfo(Menge, 0, 0, False, VolleMwstExtraRabattBerücksichtigen)
    End Function

    Public Function getPriceInfo(ByVal Menge As Double, StandardVorgabeRabatt As Double, VolleMwstExtraRabattBerücksichtigen As Boolean) As PriceInfo
        Return getPriceInfo(Menge, 0, StandardVorgabeRabatt, False, VolleMwstExtraRabattBerücksichtigen)
    End Function

    ''' <summary>
    ''' Ermittlung des Rabattes
    ''' </summary>
    ''' <param name="Menge">Die Menge die genutzt werden soll, für die innerhalb der jeweiligen Rabattierungsgrenze der VK_Preis des Artikels oder der Rabatt bei der gegebenmenge des Artikels ist.</param>
    ''' <param name="KundenNummer">Die Kundenummer, die für den Rabatt genutzt wird. <br></br>Sind für den Kunden die Rabatte vorgegeben und bei KundenNummer wird eine 0 mitgegeben, so wird nur der allgemeine Rabatt abgeholt.</param>
    ''' <param name="StandardVorgabeRabatt">Der Rabatt der als Fallback genutzt wird. Er wird so lange genutzt, bis kein anderer Rabatt greift.<br></br>Andernfalls 0</param>
    ''' <param name="KundenRabattIgnorieren">Kundenrabatt nicht beachten?</param>
    ''' <param name="VolleMwstExtraRabattBerücksichtigen"></param>
    ''' <returns></returns>
    Public Function getPriceInfo(ByVal Menge As Double, ByVal KundenNummer As Integer, ByVal StandardVorgabeRabatt As Double, ByVal KundenRabattIgnorieren As Boolean, VolleMwstExtraRabattBerücksichtigen As Boolean) As PriceInfo
        ' The first call loads the record if needed and builds a PriceInfo. Later calls rebuild
        ' only when one of the five parameters differs; otherwise the cached object is returned,
        ' so article changes made after the first call do not reach a cached result with equal
        ' parameters.
        If m_objPriceInfo Is Nothing Then
            If Not DatenGelesen Then Nachlesen()
            m_objPriceInfo = New PriceInfo(Me, Menge, KundenNummer, StandardVorgabeRabatt, KundenRabattIgnorieren, VolleMwstExtraRabattBerücksichtigen)
        Else
            'nicht aktuell
            If Not m_objPriceInfo.Param_KundenNummer = KundenNummer Or
               Not m_objPriceInfo.Param_Menge = Menge Or
               Not m_objPriceInfo.Param_StandardVorgabeRabatt = StandardVorgabeRabatt Or
               Not m_objPriceInfo.Param_KundenrabattIgnorieren = KundenRabattIgnorieren Or
                Not m_objPriceInfo.Param_VolleMwstExtraRabattBerücksichtigen = VolleMwstExtraRabattBerücksichtigen Then
                m_objPriceInfo = New PriceInfo(Me, Menge, KundenNummer, StandardVorgabeRabatt, KundenRabattIgnorieren, VolleMwstExtraRabattBerücksichtigen)
            End If
        End If
        Return m_objPriceInfo
    End Function


    Public Function getPriceInfoISSN(ByVal Menge As Double, ByVal Preis As Double) As PriceInfo
        Return getPriceInfoISSN(Menge, 0, Preis)
    End Function

    ''' <summary>
    ''' Builds a PriceInfo with an explicit price, but only when none is cached. An object cached by
    ''' getPriceInfo, or one built for another quantity or price, is returned as is.
    ''' </summary>
    Public Function getPriceInfoISSN(ByVal Menge As Double, ByVal KundenNummer As Integer, ByVal Preis As Double) As PriceInfo
        If m_objPriceInfo Is Nothing Then
            If Not DatenGelesen Then Nachlesen()
            m_objPriceInfo = New PriceInfo(Me, Menge, KundenNummer, Preis, 0.0, False, False)
        End If
        Return m_objPriceInfo
    End Function


    ''' <summary>
    ''' Price info for quantity 1.
    ''' </summary>
    Public Function getPriceInfo(VolleMwstExtraRabattBerücksichtigen As Boolean) As PriceInfo
        Return getPriceInfo(1.0, VolleMwstExtraRabattBerücksichtigen)
    End Function

    Public Function getRabatt_Kunde(KundenNummer As Integer, RabattFürAnzahlArtikel As Double) As BelleTra.Adressen.Allgemein.AdrConnect.KundeRabatt_Result
        Return BelleTra.Adressen.Allgemein.AdrConnect.GetRabatt_Kunde(KundenNummer, RabattFürAnzahlArtikel)

    End Function


    ''' <summary>
    ''' Plain rate for the code; codes other than voll and halb give 0.
    ''' </summary>
    Public Shared Function GetMwstFaktor(ByVal Art As ArtikelBase.TypMwstArt) As Double
        Return GetMwstFaktor(Art, False)
    End Function
    ''' <summary>
    ''' Rate plus 1, the divisor from gross to net. For example, a configured rate of 0.07 gives
    ''' 1.07, and codes other than voll and halb give 1.
    ''' </summary>
    Public Shared Function GetMwStFaktorFürVKBerechnung(ByVal Art As ArtikelBase.TypMwstArt) As Double
        Return GetMwstFaktor(Art, True)
    End Function

    Private Shared Function GetMwstFaktor(ByVal Art As ArtikelBase.TypMwstArt, MwStFaktorFürVKBerechnung As Boolean) As Double
        Dim WertRückgabe As Double

        Select Case Art
            Case ArtikelBase.TypMwstArt.voll
                WertRückgabe = GlobalVar.Mwst_Voll
            Case ArtikelBase.TypMwstArt.halb
                WertRückgabe = GlobalVar.Mwst_halb
            Case Else
                WertRückgabe = 0.0
        End Select
        If MwStFaktorFürVKBerechnung Then
            WertRückgabe += 1
        End If
        Return WertRückgabe
    End Function

    Public Function GetMwstFaktor() As Double
        Return GetMwstFaktor(Me.Mwst)
    End Function

    Public Function GetMwStFaktorFürVKBerechnung() As Double
        Return GetMwStFaktorFürVKBerechnung(Me.Mwst)
    End Function
    ''' <summary>
    ''' Builds the negative ident of a bundle component: minus the article ident, followed by the
    ''' counter as two digits. Example: 123 with counter 1 gives -12301. The counter must stay below
    ''' 100, because getArtikelidentFromInternalIdent always drops exactly two digits.
    ''' </summary>
    Public Shared Function getBundleInternalIdent(Artikelident As Long, Optional Counter As Integer = 1) As Long
        Return CStr(Artikelident * -1).ToString & Format(Counter, "00")
    End Function
    Public Function getBundleInternalIdent(Optional Counter As Integer = 1) As Long
        Return CStr(ArtikelIdent * -1).ToString & Format(Counter, "00")
    End Function

    Public Enum QuartalsBerechnungUmsatzArt
        Regular = 0
        AlleArtikel = 1
        Reservierungen = 2
        Lager = 3
    End Enum

    ''' <summary>
    ''' Formats the quarterly sales counts from Artikel_UmsatzZahlen as a short text, with the
    ''' columns ending in 4 down to 0 printed in that order. AlleArtikel adds the R_ columns to the
    ''' plain ones, Reservierungen and Lager each show one kind, and the default shows the plain
    ''' quarter counts only. Stock and open orders are appended, and with MitVorjahresUmsatz the
    ''' piece sales of last year and this year as well.
    ''' </summary>
    Public Function QuartalsUmsatzBerechnen(Optional ByVal UmsatzArt As QuartalsBerechnungUmsatzArt = QuartalsBerechnungUmsatzArt.Regular, Optional OhneBestand As Boolean = False, Optional OhneBestellt As Boolean = False, Optional MitZeilenUmbruch As Boolean = False, Optional MitVorjahresUmsatz As Boolean = False) As String

        Dim dt As DataTable
        Dim Trennzeichen As String = vbCrLf
        Dim sTxt As String = ""
        ' Parts are separated by a line break or, without MitZeilenUmbruch, by a slash.
        If Not MitZeilenUmbruch Then Trennzeichen = "/"

        dt = ArtikelConnect.SqlConnector.GetData("SELECT * FROM Artikel_UmsatzZahlen WHERE ArtikelIdent=" & ArtikelIdent)
        If dt.Rows.Count > 0 Then

            Select Case UmsatzArt
                Case QuartalsBerechnungUmsatzArt.AlleArtikel
                    ' + binds tighter than & in Visual Basic, so each pair is summed before
                    ' concatenation: WStueck_4 = 2 and R_WStueck_4 = 1 print as 3.
                    sTxt = "W: " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("WStueck_4"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_WStueck_4"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("WStueck_3"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_WStueck_3"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("WStueck_2"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_WStueck_2"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("WStueck_1"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_WStueck_1"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("WStueck_0"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_WStueck_0"), 0) &
                                Trennzeichen &
                                    "Q: " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Stueck_4"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_4"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Stueck_3"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_3"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("stueck_2"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_2"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Stueck_1"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_1"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Stueck_0"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_0"), 0)
                Case QuartalsBerechnungUmsatzArt.Reservierungen
                    sTxt = "W: " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_WStueck_4"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_WStueck_3"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_WStueck_2"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_WStueck_1"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_WStueck_0"), 0) & " / " &
                                Trennzeichen &
                                    "Q: " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_4"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_3"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_2"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_1"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_0"), 0)
                Case QuartalsBerechnungUmsatzArt.Lager
                    sTxt = "W: " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("WStueck_4"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("WStueck_3"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("WStueck_2"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("WStueck_1"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("WStueck_0"), 0) & " /" &
                               Trennzeichen &
                                    "Q: " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Stueck_4"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Stueck_3"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("stueck_2"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Stueck_1"), 0) & " / " &
                                    Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Stueck_0"), 0)
                Case Else

                    ' The default case reads the raw column values without NZ and prints the plain
                    ' quarter counts only.
                    sTxt = dt.Rows(0).Item("Stueck_4") & " / " & dt.Rows(0).Item("Stueck_3") & " / " & dt.Rows(0).Item("stueck_2") & " / " & dt.Rows(0).Item("Stueck_1") & " / " & dt.Rows(0).Item("Stueck_0")
            End Select

            If MitVorjahresUmsatz Then
                ' The yearly piece sales come from register and invoice data through
                ' UmsatzSteuckErmittelnVonBis, not from Artikel_UmsatzZahlen.
                Dim VJahresUmsatzSt As Double = VorjahresUmsatzStueckBerechnen(dt.Rows(0).Item("Artikelident"))
                sTxt += String.Format(" {0}Jahre: {1}: {2} / ", Trennzeichen, (Now.AddYears(-1)).ToString("yyyy"), VJahresUmsatzSt)



                Dim AktJahresUmsatzSt As Double = AktuellenJahresumsatzStueckberechenen(dt.Rows(0).Item("Artikelident"))
                sTxt += String.Format("{0}: {1} ", Now.ToString("yyyy"), AktJahresUmsatzSt)
            End If
            ' A separately loaded instance supplies stock and open orders, so the text reflects
            ' the database even if this object was never loaded.
            Dim objA As New ArtikelBase(dt.Rows(0).Item("Artikelident"))
            objA.Nachlesen()
            If Not OhneBestand Then sTxt += " / " + "Bestand: " + CStr(objA.Bestand)
            If Not OhneBestellt Then sTxt += " / " + "Bestellt: " + CStr(objA.GetAnzahlBestellungen)
        End If
        Return sTxt
    End Function


    ''' <summary>
    ''' Shared form; the yearly figures are not requested.
    ''' </summary>
    Public Shared Function QuartalsUmsatzBerechnen(Artikelident As Long, Optional ByVal UmsatzArt As QuartalsBerechnungUmsatzArt = QuartalsBerechnungUmsatzArt.Regular, Optional OhneBestand As Boolean = False, Optional OhneBestellt As Boolean = False, Optional MitZeilenUmbruch As Boolean = False) As String
        Dim obj As New ArtikelBase(Artikelident)
        Return obj.QuartalsUmsatzBerechnen(UmsatzArt, OhneBestand, OhneBestellt, MitZeilenUmbruch)

    End Function

    ''' <summary>
    ''' Shared form of the blind-mode text for an ident.
    ''' </summary>
    Public Shared Function QuartalsUmsatzBerechnenBlindenModus(Artikelident As Long) As String
        Dim obj As New ArtikelBase(Artikelident)
        Return obj.QuartalsUmsatzBerechnenBlindenModus()

    End Function
    ''' <summary>
    ''' Pieces sold from 1 January 00:00 to 31 December 23:59:59 of the current year; errors are
    ''' logged and give 0.
    ''' </summary>
    Public Shared Function AktuellenJahresumsatzStueckberechenen(ArtikelIdent As Long) As Double
        Dim AktJahresUmsatzSt As Integer = 0
        Dim VonDt As DateTime = New Date(Now.Year, 1, 1, 0, 0, 0)
        Dim BisDt As DateTime = New Date(Now.Year, 12, 31, 23, 59, 59)

        Try
            AktJahresUmsatzSt = UmsatzSteuckErmittelnVonBis(ArtikelIdent, VonDt, BisDt)
        Catch ex As Exception
            Basis.Logging.Warn(Logging.LibrasModul.ArtikelStamm, "Ermittlung des aktuellen Jahresumsatzes fehlgeschlagen", ex)
        End Try
        Return AktJahresUmsatzSt


    End Function

    ''' <summary>
    ''' Same for the previous calendar year.
    ''' </summary>
    Public Shared Function VorjahresUmsatzStueckBerechnen(ArtikelIdent As Long) As Double
        Dim VJahresUmsatzSt As Integer = 0
        Dim VonDt As DateTime = New Date(Now.Year - 1, 1, 1, 0, 0, 0)
        Dim BisDt As DateTime = New Date(Now.Year - 1, 12, 31, 23, 59, 59)
        Try
            VJahresUmsatzSt = UmsatzSteuckErmittelnVonBis(ArtikelIdent, VonDt, BisDt)
        Catch ex As Exception
            Basis.Logging.Warn(Logging.LibrasModul.ArtikelStamm, "Ermittlung des Vorjahresumsatzes fehlgeschlagen", ex)
        End Try
        Return VJahresUmsatzSt

    End Function

    ''' <summary>
    ''' Sums the pieces sold between Von and Bis from register transactions and from invoice lines
    ''' whose header Art is 1, 3 or 6. UNION ALL keeps both result rows even when their values are
    ''' equal, and a UNION takes its column names from the first SELECT, which is why both rows are
    ''' read as Menge. Example: 5 pieces at the register and 2 on invoices give 7.
    ''' </summary>
    Public Shared Function UmsatzSteuckErmittelnVonBis(ArtikelIdent As Long, Von As DateTime, Bis As DateTime) As Double
        Dim StrSQL As String = "SELECT isnull(SUM(isnull(Menge,0)),0) as Menge, isnull(SUM(isnull(Menge,0)*isnull(VK,0)),0) as Summe FROM KassenVorgänge WHERE Artikelident=" & ArtikelIdent & " AND Datum>='" & Datentypen.UtilDate.DateToSQLFormat(Von) & "' AND Datum<='" & Datentypen.UtilDate.DateToSQLFormat(Bis) & "' " &
            "UNION ALL SELECT isnull(SUM(isnull(e.Stueck,0)),0) as Stueck, isnull(SUM(isnull(e.Stueck,0)*isnull(e.VK1,0)),0) as Umsatz FROM Kleinteilelemente as e INNER JOIN KleinteilKopf as k on e.KopfNummer = k.Nummer WHERE e.Artikelnummer=" & ArtikelIdent & "AND (k.Art = 1 or k.Art = 3 or k.Art = 6) AND k.RechungsDatum>='" & Datentypen.UtilDate.DateToSQLFormat(Von) & "' AND k.RechungsDatum<='" & Datentypen.UtilDate.DateToSQLFormat(Bis) & "'"
        Dim iSumMenge As DataTable = ArtikelConnect.SqlConnector.GetData(StrSQL)
        Dim iSumme As Object = iSumMenge.Rows(0).Item("Menge") + iSumMenge.Rows(1).Item("Menge")
        Return iSumme
    End Function

    ''' <summary>
    ''' Copies a new matchcode and title into the subscriptions of this article that allow it
    ''' (MatchcodeAktualisieren&lt;&gt;0), and the matchcode into all subscription receipts. An
    ''' empty matchcode changes nothing.
    ''' </summary>
    Public Shared Sub MatchcodeInAboAendern(ByVal neuerMatchcode As String, ByVal neuerTitel As String, ByVal ArtikelIdent As Long)
        If Not Datentypen.UtilString.IsStringLeer((neuerMatchcode)) Then
            Quatero.Basis.Datenbank.SQLConnect.RunSql($"UPDATE BuchAbos SET MatchCode='{neuerMatchcode.Replace("'", "''")}', Bezeichnung='{neuerTitel.Replace("'", "''")}' WHERE ArtikelIdent={ArtikelIdent} AND MatchcodeAktualisieren<>0")
            Quatero.Basis.Datenbank.SQLConnect.RunSql($"UPDATE BuchAbos_WarenEingang SET MatchCode='{neuerMatchcode.Replace("'", "''")}' WHERE ArtikelIdent={ArtikelIdent}")
        End If
    End Sub

    ''' <summary>
    ''' Sentence-style text for blind mode: sales of the current quarter and the two before it
    ''' including R_ counts, then stock, open orders and the customers with open reservations.
    ''' Returns "Keine Umsätze gefunden" when no sales row exists.
    ''' </summary>
    Public Function QuartalsUmsatzBerechnenBlindenModus() As String

        Dim dt As DataTable
        Dim Trennzeichen As String = vbCrLf
        Dim sTxt As String = ""
        dt = ArtikelConnect.SqlConnector.GetData("SELECT * FROM Artikel_UmsatzZahlen WHERE ArtikelIdent=" & ArtikelIdent)
        If dt.Rows.Count > 0 Then


            Dim sTxt1 As New System.Text.StringBuilder()
            sTxt1.Append("Aktuelles Quartal " & Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Stueck_0"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_0"), 0) & " verkauft, " & vbCrLf)
            sTxt1.Append("letztes Quartal " & Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Stueck_1"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_1"), 0) & " verkauft, " & vbCrLf)
            sTxt1.Append("vorletztes Quartal " & Datentypen.UtilDouble.NZ(dt.Rows(0).Item("Stueck_2"), 0) + Datentypen.UtilDouble.NZ(dt.Rows(0).Item("R_Stueck_2"), 0) & " verkauft, " & vbCrLf)
            sTxt = sTxt1.ToString
            Dim ArtBase As New ArtikelBase(dt.Rows(0).Item("Artikelident"))
            ArtBase.Nachlesen()
            sTxt += "Aktueller Bestand liegt bei " + CStr(ArtBase.Bestand) + " Stück" & vbCrLf
            sTxt += "Aktuell bestellt sind " + CStr(ArtBase.GetAnzahlBestellungen) + " Stück"
            Dim sReserv As String = Reservierung.getKundennamenMitOffenenReservierungen_Blindenmodus(dt.Rows(0).Item("Artikelident"))
            sTxt += sReserv

        End If
        If sTxt = "" Then sTxt = "Keine Umsätze gefunden"
        Return sTxt

    End Function

    ''' <summary>
    ''' Reads the inverted Rabattierbar column, so a null value counts as rabattierbar.
    ''' </summary>
    Public Shared Function IstRabattierbar(ByVal ArtikelID As Long) As Boolean
        Return Not Datentypen.UtilBool.NZ(Datenbank.SQLConnect.DLookUp("Rabattierbar", "Artikel", "ArtikelIdent=" & ArtikelID), False)

    End Function

    ''' <summary>
    ''' One segment per branch with stock, orders and reservations for the ISBN, sorted by branch
    ''' name descending. The last two characters are cut off, which removes the trailing slash of
    ''' the final segment; an empty result stays empty.
    ''' </summary>
    Public Shared Function GetFilialBestand_String(ByVal ISBN As String) As String
        Dim sResult As String = ""
        Dim SQL As String = String.Format("SELECT Artikel_FilialBestände.ISBN , Artikel_Filialen.Bezeichnung, Artikel_FilialBestände.Reserviert, Artikel_FilialBestände.Bestellt, Artikel_FilialBestände.Bestand FROM Artikel_FilialBestände INNER JOIN Artikel_Filialen ON Artikel_FilialBestände.FilialNr = Artikel_Filialen.FilialNr WHERE ( Artikel_FilialBestände.ISBN = '{0}' ) ORDER BY Artikel_Filialen.Bezeichnung DESC", Datentypen.UtilString.NZ(ISBN).Replace("'", "''"))
        Dim dt As DataTable = Datenbank.SQLConnect.GetData(SQL)
        For Each row As DataRow In dt.Rows
            Dim Bestand As Object = row.Item("Bestand")
            Dim Bestellt As Object = row.Item("Bestellt")
            Dim Reserviert As Object = row.Item("Reserviert")

            sResult += String.Format("{0}: Lager: {1} | Best: {2} | Res.: {3} / ", row.Item("Bezeichnung"), Bestand, Bestellt, Reserviert)
        Next
        If sResult.Length > 3 Then sResult = sResult.Substring(0, sResult.Length - 2)
        Return sResult
    End Function

    Public Function GetFilialBestand_String()
        Return GetFilialBestand_String(Me.ISBN)
    End Function

    ''' <summary>
    ''' Loads the record and returns an empty list when it does not exist. Otherwise it collects the
    ''' reservation lines that match the mode, adding only reservations whose OK flag is set.
    ''' </summary>
    Public Function getReservierungen(modus As Basis.eGetReservierungenModus) As List(Of Reservierung)
        Dim liste As New List(Of Reservierung)
        Me.Nachlesen()
        If Not Me.DatenVorhanden Then Return liste
        Dim where As String = ""
        Select Case modus
            ' None adds no filter; Nur_Abos selects lines with nothing ordered and nothing
            ' assigned.
            Case Basis.eGetReservierungenModus.None
                where = ""
            Case Basis.eGetReservierungenModus.Nur_Abos
                where = " AND MengeBestellt = 0 AND MengeZugewiesen = 0"
            Case Basis.eGetReservierungenModus.Offen_bestellt
                where = " AND MengeBestellt > 0"
            Case Basis.eGetReservierungenModus.Offen_und_Zugewiesen
                where = " AND MengeBestellt > 0 AND MengeZugewiesen > 0"
            Case Basis.eGetReservierungenModus.Zugewiesen
                where = " AND MengeZugewiesen > 0"
        End Select
        Dim dt As DataTable = Datenbank.SQLConnect.GetData($"SELECT VorgangNr, LfdNr from Artikel_Kundenreservierung_Details where Artikelident = {Me.ArtikelIdent.ToString} {where}")
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            For Each r In dt.Rows
                Dim obj_Reserv As New Reservierung(Datentypen.UtilString.NZ(r("VorgangNr"), "0"), Datentypen.UtilInt.NZ(r("LfdNr"), 0))
                If obj_Reserv.OK Then liste.Add(obj_Reserv)

            Next
        End If
        Return liste
    End Function

    Public Shared Function getReservierungen(Artikelident As Long, modus As Basis.eGetReservierungenModus) As List(Of Reservierung)
        Dim objA As New ArtikelBase(Artikelident)
        Return objA.getReservierungen(modus)
    End Function

    Public Sub Notify_BestellbuchArtikelChanged()
        Notify_BestellbuchArtikelChanged(Me.ArtikelIdent)
    End Sub
    ''' <summary>
    ''' Notifies the order book component of a change, only for a positive ident and when
    ''' DotNetAktiv_Bestellbuch is set. Errors are ignored, so a failure here does not reach
    ''' Speichern.
    ''' </summary>
    Public Shared Sub Notify_BestellbuchArtikelChanged(Artikelident As Long)
        If Artikelident > 0 Then
            Try
                If Basis.Variables.GlobalVar.DotNetAktiv_Bestellbuch Then
                    Using BI As New Bestellbuch.Access.InteropStart()
                        BI.Init(Quatero.Basis.Registry.RegistryStr.RegistryFirma)
                        BI.ArtikelChanged(Artikelident)
                    End Using
                End If

            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Purchase row of this article for one supplier; Nothing when the adapter returns no rows.
    ''' </summary>
    Public Function GetAtikelEinkaufRow(Lieferant As Long) As LiBraS.Artikel.Datenzugriff.tblArtikel_Einkauf.Artikel_EinkaufRow

        Dim adp As New LiBraS.Artikel.Datenzugriff.tblArtikel_EinkaufTableAdapters.Artikel_EinkaufTableAdapter
        Dim tbl As LiBraS.Artikel.Datenzugriff.tblArtikel_Einkauf.Artikel_EinkaufDataTable = adp.GetDataByLieferantNr_Artikelident(Lieferant, ArtikelIdent)
        If Not tbl Is Nothing AndAlso tbl.Rows.Count = 0 Then Return Nothing
        Return tbl.Rows(0)

    End Function

    ''' <summary>
    ''' The interface entry points delegate to the shared methods with the same arguments.
    ''' </summary>
    Public Function IBelletraArtikelAllgArtikelBase_GetArtikelVK(Ident As Long, Optional CalcSonderpreis As Boolean = False, Optional NettoPreisBerechnen As Boolean = False, Optional VkFürOrganschaft As Boolean = False, Optional FürKundeNr As Long = Nothing, Optional PreisFürAnzahlArtikel As Double = 0, Optional isReservierungsModus As Boolean = False, Optional FürRechnung As Boolean = False, Optional LieferantNr_Preisbasis As Long = 0) As Double Implements Basis.Interfaces.IBelletraArtikelAllgArtikelBase.GetArtikelVK
        Return GetArtikelVK(Ident, CalcSonderpreis, NettoPreisBerechnen, VkFürOrganschaft, FürKundeNr, PreisFürAnzahlArtikel, isReservierungsModus, FürRechnung, LieferantNr_Preisbasis)
    End Function
    Private Function IBelletraArtikelAllgArtikelBase_GetArtikel_VK_Kalkuliert(Artikelident As Long, Optional Preisgruppe As String = Nothing, Optional CalcSonderpreis As Boolean = False, Optional CalcFürAngebot As Boolean = False, Optional NettoPreisBerechnen As Boolean = False) As Double Implements Basis.Interfaces.IBelletraArtikelAllgArtikelBase.GetArtikel_VK_Kalkuliert
        Return GetArtikel_VK_Kalkuliert(Artikelident, Preisgruppe, CalcSonderpreis, CalcFürAngebot, NettoPreisBerechnen)
    End Function

    Public Function IBelletraArtikelAllgArtikelBase_HasWareneingänge(Artikelident As Object) As Boolean Implements Basis.Interfaces.IBelletraArtikelAllgArtikelBase.HasWareneingänge
        Return HasWareneingänge(Artikelident)

    End Function

    Public Function IBelletraArtikelAllgArtikelBase_HasBestandsbuchungen(Artikelident As Long) As Boolean Implements Basis.Interfaces.IBelletraArtikelAllgArtikelBase.HasBestandsbuchungen
        Return HasBestandsbuchungen(Artikelident)

    End Function

    ''' <summary>
    ''' Up to five alternative sales prices read from Artikel_Preisgruppen. A group counts as
    ''' present only when its price is above 0.
    ''' </summary>
    Public Class Preisgruppen
        Private m_VKGruppe1 As Double
        Private m_VKGruppe2 As Double
        Private m_VKGruppe3 As Double
        Private m_VKGruppe4 As Double
        Private m_VKGruppe5 As Double

        Public ReadOnly Property Vorhanden As Boolean
            Get
                If VK_Gruppe1 > 0 Or VK_Gruppe2 > 0 Or VK_Gruppe3 > 0 Or VK_Gruppe4 > 0 Or VK_Gruppe5 > 0 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' The parameters are Object and are converted to Double on assignment, so they must hold
        ''' numbers; LoadPreisGruppen passes NZ results.
        ''' </summary>
        Public Sub New(VK1 As Object, VK2 As Object, VK3 As Object, VK4 As Object, VK5 As Object)
            m_VKGruppe1 = VK1
            m_VKGruppe2 = VK2
            m_VKGruppe3 = VK3
            m_VKGruppe4 = VK4
            m_VKGruppe5 = VK5
        End Sub

        Public Property VK_Gruppe1 As Double
            Get
                Return m_VKGruppe1
            End Get
            Set(value As Double)
                m_VKGruppe1 = value
            End Set
        End Property

        Public ReadOnly Property Vorhanden_Gruppe1 As Boolean
            Get
                If VK_Gruppe1 > 0 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        Public Property VK_Gruppe2 As Double
            Get
                Return m_VKGruppe2
            End Get
            Set(value As Double)
                m_VKGruppe2 = value
            End Set
        End Property

        Public ReadOnly Property Vorhanden_Gruppe2 As Boolean
            Get
                If VK_Gruppe2 > 0 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        Public Property VK_Gruppe3 As Double
            Get
                Return m_VKGruppe3
            End Get
            Set(value As Double)
                m_VKGruppe3 = value
            End Set
        End Property

        Public ReadOnly Property Vorhanden_Gruppe3 As Boolean
            Get
                If VK_Gruppe3 > 0 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        Public Property VK_Gruppe4 As Double
            Get
                Return m_VKGruppe4
            End Get
            Set(value As Double)
                m_VKGruppe4 = value
            End Set
        End Property

        Public ReadOnly Property Vorhanden_Gruppe4 As Boolean
            Get
                If VK_Gruppe4 > 0 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        Public Property VK_Gruppe5 As Double
            Get
                Return m_VKGruppe5
            End Get
            Set(value As Double)
                m_VKGruppe5 = value
            End Set
        End Property

        Public ReadOnly Property Vorhanden_Gruppe5 As Boolean
            Get
                If VK_Gruppe5 > 0 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Values stored in the Leistungsart column of bundle rows; getBundleDaten defaults a null to
    ''' Dienstleitung.
    ''' </summary>
    Public Enum BundleLeistungsArt
        Warenlieferung = 0
        Dienstleitung = 1
        Gutschein = 2
    End Enum
End Class
