' Holds one row of LagerBewegungsDaten, a stock movement with incoming quantity, outgoing
' quantity, purchase price, delivery note and return data, and moves it between the properties and
' the database. Lesen picks a single row according to LeseArt and opt_Sortierung, resets the
' object with Init and copies the row in through PopertiesBesetzen. Schreiben builds an update or
' insert command and passes it to SatzBesetzen, which fills the columns from the properties,
' stamps the current user's employee number and runs the command. GetDT, GetDT_FürAnzeige and
' GetSQLRe_FürAnzeige return lists of movements, newest first. Errors are shown in a message box
' and reported as False or Nothing instead of being thrown.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten.Artikel_SqlConnector
''' <summary>
''' Properties keep their values between calls, so the LagerArtikelIdent, LeseArt and opt_Sortierung
''' values set beforehand decide what Lesen, Schreiben and the list methods read or write.
''' </summary>
Public Class LagerBewegungs_Satz

    'Properties: Feldname identisch mit SQL-Feldname
    Public Property PK As Integer

    ''' <summary>
    ''' Lagernummer and LagerArtikelIdent together form the key that Schreiben checks and that the
    ''' update's WHERE clause uses.
    ''' </summary>
    Public Property Lagernummer As Integer
    Public Property LagerArtikelIdent As Integer

    Public Property ArtikelIdent As Integer

    Public Property EK_PREIS As Double

    ''' <summary>
    ''' Set at construction and again in Init. SatzBesetzen replaces implausible dates before
    ''' saving.
    ''' </summary>
    Public Property Eingangsdatum As DateTime = Now
    Public Property Zugang As Double
    Public Property Abgang As Double


    Public Property Gebucht As Boolean
    Public Property LieferscheinNr As String
    Public Property Lieferanten As String
    Public Property LieferGrp As Short
    Public Property Kommission As String
    Public Property MitarbeiterID As Integer
    Public Property KostenStelle As String

    Public Property Retoure_Kosten As Double = 0
    Public Property Retoure As Boolean = False


    ''' <summary>
    ''' Used in Lesen both as the ORDER BY column and as the name of the property whose current
    ''' value is compared, so it must name a column and a property at once.
    ''' </summary>
    Public Property opt_Sortierung As String = "PK"
    ''' <summary>
    ''' Selects which row Lesen fetches: first, next, previous, last or a free WHERE condition.
    ''' </summary>
    Public Property LeseArt As Funktionen.LeseArt

    ''' <summary>
    ''' Puts the record back to empty defaults. Both the constructor and Lesen call it, Lesen only
    ''' after a row has been found.
    ''' </summary>
    Public Sub Init()
        Lagernummer = 0
        LagerArtikelIdent = 0
        ArtikelIdent = 0
        EK_PREIS = 0
        Eingangsdatum = Now
        Abgang = 0
        Gebucht = False
        LieferscheinNr = ""
        Lieferanten = ""
        LieferGrp = 0
        Kommission = ""
        MitarbeiterID = 0
        KostenStelle = ""
        Retoure_Kosten = 0
        Retoure = False

    End Sub

    ''' <summary>
    ''' Copies the first row of dt into the properties by column name, converting each cell with the
    ''' matching NZ helper. A missing column throws, and the catch shows it and returns False.
    ''' Properties set before the failing column keep their new values.
    ''' </summary>
    Private Function PopertiesBesetzen(dt As DataTable) As Boolean
        Try
            PK = UtilInt.NZ(dt.Rows(0).Item("PK"))
            Lagernummer = UtilInt.NZ(dt.Rows(0).Item("Lagernummer"))
            LagerArtikelIdent = UtilInt.NZ(dt.Rows(0).Item("LagerArtikelIdent"))
            ArtikelIdent = UtilInt.NZ(dt.Rows(0).Item("ArtikelIdent"))
            EK_PREIS = UtilDouble.NZ(dt.Rows(0).Item("EK_PREIS"))
            Eingangsdatum = UtilDate.NZ(dt.Rows(0).Item("Eingangsdatum"))
            Zugang = UtilDouble.NZ(dt.Rows(0).Item("Zugang"))
            Abgang = UtilDouble.NZ(dt.Rows(0).Item("Abgang"))
            Gebucht = UtilBool.NZ(dt.Rows(0).Item("Gebucht"))
            LieferscheinNr = UtilString.NZ(dt.Rows(0).Item("LieferscheinNr"))
            Lieferanten = UtilString.NZ(dt.Rows(0).Item("Lieferanten"))
            LieferGrp = UtilInt.NZ(dt.Rows(0).Item("LieferGrp"))
            Kommission = UtilString.NZ(dt.Rows(0).Item("Kommission"))
            KostenStelle = UtilString.NZ(dt.Rows(0)("Kostenstelle"))
            MitarbeiterID = UtilInt.NZ(dt.Rows(0)("MitarbeiterID"))
            Retoure_Kosten = UtilDouble.NZ(dt.Rows(0)("Retoure_Kosten"))
            Retoure = UtilBool.NZ(dt.Rows(0)("Retoure"))

            Return True
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Serves both update and insert because both command types implement ISqlShortCommand. It adds
    ''' every column except PK, then executes.
    ''' </summary>
    Private Function SatzBesetzen(ByVal sql As Quatero.Basis.Datenbank.ISqlShortCommand) As Boolean

        Try

            sql.AddFeldWithValue("Lagernummer", Lagernummer)
            sql.AddFeldWithValue("LagerArtikelIdent", LagerArtikelIdent)
            sql.AddFeldWithValue("ArtikelIdent", ArtikelIdent)
            sql.AddFeldWithValue("EK_PREIS", EK_PREIS)
            ' A date at or before the default DateTime, or any year before 2000, is replaced with
            ' the current time. For example, 15.03.1999 is saved as now, and the property itself
            ' is changed as well.
            If Eingangsdatum = #12:00:00 AM# Or Eingangsdatum.Date.Year < 2000 Then Eingangsdatum = Now
            sql.AddFeldWithValue("Eingangsdatum", UtilDate.NZ(Eingangsdatum))
            sql.AddFeldWithValue("Zugang", Zugang)
            sql.AddFeldWithValue("Abgang", Abgang)

            sql.AddFeldWithValue("Gebucht", Gebucht)
            sql.AddFeldWithValue("LieferscheinNr", LieferscheinNr)
            sql.AddFeldWithValue("Lieferanten", Lieferanten)
            sql.AddFeldWithValue("LieferGrp", LieferGrp)
            sql.AddFeldWithValue("Kommission", Kommission)
            sql.AddFeldWithValue("Kostenstelle", KostenStelle)
            sql.AddFeldWithValue("Retoure", Retoure)
            sql.AddFeldWithValue("Retoure_Kosten", Retoure_Kosten)
            ' MitarbeiterID is never taken from the caller. It is looked up as AngestelltenNr in
            ' pm_Ressourcen for the current user. With no match, NZ with default 0 yields 0, and
            ' the result overwrites the property.
            Dim id As Integer = UtilInt.NZ(SqlConnector.DLookUp("AngestelltenNr", "pm_Ressourcen", "RessourceID=" & UtilInt.NZ(ZugriffRecht.GetCurrentUserID)), 0)
            MitarbeiterID = id
            sql.AddFeldWithValue("MitarbeiterID", MitarbeiterID)


            sql.Execute()

            Return True
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' aufgrundschluessel starts as True, so if either key is empty by UtilInt.NumLeer, nothing is
    ''' written and the method still returns True. Otherwise it returns SatzBesetzen's result.
    ''' </summary>
    Public Function Schreiben(ByVal Art As Funktionen.Schreibart) As Boolean
        Dim aufgrundschluessel As Boolean = True
        Try

            If Art = Funktionen.Schreibart.Update Then 'Update
                If UtilInt.NumLeer(Lagernummer) = False And UtilInt.NumLeer(LagerArtikelIdent) = False Then
                    ' With Lagernummer 3 and LagerArtikelIdent 17 the condition is "Lagernummer=3
                    ' And  LagerArtikelIdent=17", so every row with that pair is updated.
                    Dim sql As New Basis.Datenbank.SqlShortUpdate("LagerBewegungsdaten", "Lagernummer=" & Lagernummer.ToString _
                                    & " And  LagerArtikelIdent=" & LagerArtikelIdent.ToString)

                    aufgrundschluessel = SatzBesetzen(sql)

                End If
            Else 'insert
                ' Insert uses the same key check as update.
                If UtilInt.NumLeer(Lagernummer) = False And UtilInt.NumLeer(LagerArtikelIdent) = False Then
                    Dim sql As New Basis.Datenbank.SqlShortInsert("LagerBewegungsdaten")
                    aufgrundschluessel = SatzBesetzen(sql)
                End If
            End If
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
        Return aufgrundschluessel
    End Function

    ''' <summary>
    ''' Returns an editable result through GetDataEdit. It has the same column order as
    ''' GetDT_FürAnzeige plus PK, and Mitarbeiter is only an empty text column here.
    ''' </summary>
    Public Function GetSQLRe_FürAnzeige(Optional ByVal WhereStatement As String = "") As Basis.Datenbank.SqlConnectResult
        'Bestimmte Anzahl Sätze zu einem Artikel in eine Datatable einlesen

        Try
            ' An empty WhereStatement falls back to the current LagerArtikelIdent. Otherwise the
            ' text is inserted unchanged after WHERE.
            If UtilString.IsStringLeer(WhereStatement) Then
                Return SqlConnector.GetDataEdit("Select Eingangsdatum, Zugang, Abgang, EK_PREIS, LieferscheinNr, Lieferanten, Kommission, '' as Mitarbeiter,  KostenStelle, Retoure, Retoure_Kosten,PK FROM LagerBewegungsDaten WHERE LagerArtikelIdent=" & LagerArtikelIdent & " Order by Eingangsdatum DESC")
            Else
                Return SqlConnector.GetDataEdit("SELECT Eingangsdatum,Zugang,Abgang,EK_Preis,LieferscheinNr,Lieferanten,Kommission, '' as Mitarbeiter, KostenStelle, Retoure, Retoure_Kosten,PK " &
"FROM LagerBewegungsDaten   " &
" WHERE " & WhereStatement & " Order by Eingangsdatum DESC")
            End If
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' The left join to Adressen with Gruppe=4 on MitarbeiterID supplies the employee's Suchname.
    ''' Movements without a match stay in the list, and isnull shows '' for them.
    ''' </summary>
    Public Function GetDT_FürAnzeige(Optional ByVal WhereStatement As String = "") As DataTable
        'Bestimmte Anzahl Sätze zu einem Artikel in eine Datatable einlesen

        Try
            If UtilString.IsStringLeer(WhereStatement) Then
                Return SqlConnector.GetData("Select Eingangsdatum, Zugang, Abgang, EK_PREIS, LieferscheinNr, Lieferanten, Kommission, isnull(Adressen.Suchname,'') as Mitarbeiter,  KostenStelle, Retoure, Retoure_Kosten FROM LagerBewegungsDaten Left Join Adressen ON (LagerBewegungsDaten.MitarbeiterID=Adressen.Nummer AND Adressen.Gruppe=4) WHERE LagerArtikelIdent=" & LagerArtikelIdent & " Order by Eingangsdatum DESC")
            Else
                Return SqlConnector.GetData("SELECT Eingangsdatum,Zugang,Abgang,EK_Preis,LieferscheinNr,Lieferanten,Kommission,isnull(Adressen.Suchname,'') as Mitarbeiter,  KostenStelle, Retoure, Retoure_Kosten " &
"FROM LagerBewegungsDaten Left Join Adressen ON (LagerBewegungsDaten.MitarbeiterID=Adressen.Nummer AND Adressen.Gruppe=4)  " &
" WHERE " & WhereStatement & " Order by Eingangsdatum DESC")
            End If
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same filter and sort as the display variants, but without the Mitarbeiter and PK columns.
    ''' </summary>
    Public Function GetDT(Optional ByVal WhereStatement As String = "") As DataTable
        'Bestimmte Anzahl Sätze zu einem Artikel in eine Datatable einlesen

        Try
            If UtilString.IsStringLeer(WhereStatement) Then
                'neu sortieren auf Eingangsdatum 09/2017
                Return SqlConnector.GetData("SELECT Eingangsdatum,Zugang,Abgang,EK_Preis,LieferscheinNr,Lieferanten,Kommission, KostenStelle, Retoure, Retoure_Kosten FROM LagerBewegungsDaten WHERE LagerArtikelIdent=" & LagerArtikelIdent & " Order by Eingangsdatum DESC")
            Else
                Return SqlConnector.GetData("SELECT Eingangsdatum,Zugang,Abgang,EK_Preis,LieferscheinNr,Lieferanten,Kommission, KostenStelle, Retoure, Retoure_Kosten FROM LagerBewegungsDaten WHERE " & WhereStatement & " Order by Eingangsdatum DESC")
            End If
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when a row was found and copied. Naechster and Vorher need
    ''' opt_Sortierung's property to hold the current record's value, so a prior Lesen is expected.
    ''' </summary>
    Public Function Lesen(Optional ByVal WhereStatement As String = "") As Boolean

        Try
            Dim dt As DataTable

            Select Case LeseArt
                Case Is = LeseArt.Erster
                    dt = SqlConnector.GetData("SELECT TOP 1 * FROM LagerBewegungsDaten ORDER BY " & opt_Sortierung)
                Case Is = LeseArt.Naechster
                    ' With opt_Sortierung "PK" and PK 42, this fetches the first row with PK
                    ' greater than 42, in ascending PK order.
                    dt = SqlConnector.GetData("SELECT TOP 1 * FROM LagerBewegungsDaten WHERE " & opt_Sortierung & " > " & ObjectGenerator.GetPropertyValue(Me, opt_Sortierung, GetType(Lager_Satz)) & " ORDER BY " & opt_Sortierung)
                Case Is = LeseArt.Vorher
                    dt = SqlConnector.GetData("SELECT TOP 1 * FROM LagerBewegungsDaten WHERE " & opt_Sortierung & " < " & ObjectGenerator.GetPropertyValue(Me, opt_Sortierung, GetType(Lager_Satz)) & " ORDER BY " & opt_Sortierung)
                Case Is = LeseArt.Letzter
                    dt = SqlConnector.GetData("SELECT TOP 1 * FROM LagerBewegungsDaten ORDER BY " & opt_Sortierung & " DESC")
                ' Without a condition, this reads a row of the current LagerArtikelIdent.
                ' Otherwise the caller's WHERE text is used unchanged.
                Case Is = LeseArt.Wahlfrei
                    If UtilString.IsStringLeer(WhereStatement) Then
                        dt = SqlConnector.GetData("SELECT TOP 1 * FROM LagerBewegungsDaten WHERE LagerArtikelIdent=" & LagerArtikelIdent)
                    Else
                        dt = SqlConnector.GetData("SELECT TOP 1 * FROM LagerBewegungsDaten WHERE " & WhereStatement)
                    End If
                ' An unknown LeseArt behaves like Erster.
                Case Else
                    dt = SqlConnector.GetData("SELECT TOP 1 * FROM LagerBewegungsDaten ORDER BY " & opt_Sortierung)
            End Select

            ' When no row is found, Init is skipped and the properties keep their previous values.
            If dt.Rows.Count > 0 Then
                Init()
                Return PopertiesBesetzen(dt)
            Else
                Return False
            End If
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Calls Init so that a new object starts with empty strings, zeros and the current date.
    ''' </summary>
    Public Sub New()
        Init()
    End Sub
End Class
