' Runs an article search against a LiBraS SQL Server database and turns each result row into a
' clsBaseArtikel that is added to the Libras result list and shown on the main form. SucheAbsetzen
' opens the connection, executes the SQL text built by clsLibrasKrit and then loops:
' EndeErgebnisseErreicht advances the shared reader GefundeneTitel by one row, and
' GefundeneDatenÜbernehmen maps that current row through the getDatenfeld helpers. intCurArtikel
' counts mapped rows against the configured hit limit. Stock figures come from LiBraSSQL and,
' depending on settings, from a COM stock server or from branch stock lookups.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms


Public Class clsLibrasAPI
    Inherits clsBaseBibliographieAPI

    ''' <summary>
    ''' Read once when the object is built; it supplies getMaxHits for the row limit.
    ''' </summary>
    Public Zugang As clsLibrasZugang = ObjectHandler.Grunddaten.LibrasZugang
    Private SQLConnection As SqlConnection
    Private ConnectOK As Boolean = False
    ''' <summary>
    ''' Shared cursor: SucheAbsetzen opens and closes it, EndeErgebnisseErreicht moves it forward,
    ''' and the getDatenfeld helpers read whichever row it currently points at.
    ''' </summary>
    Private GefundeneTitel As SqlDataReader
    ''' <summary>
    ''' Incremented once per mapped row at the end of GefundeneDatenÜbernehmen and compared with
    ''' Zugang.getMaxHits.
    ''' </summary>
    Private intCurArtikel As Integer = 0

    ''' <summary>
    ''' Any error on Close is ignored, including the case where OpenDatabase returned early and
    ''' never created SQLConnection.
    ''' </summary>
    Public Overrides Sub CloseDatabase()
        Try
            SQLConnection.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Read is both the cursor move and the end test, so it must run before each row is mapped.
    ''' Stops when no row is left, when the hit limit is reached, or on any exception. With
    ''' getMaxHits = 50, after 50 mapped rows the 51st Read still succeeds, but the loop ends and
    ''' that row is skipped.
    ''' </summary>
    Protected Overrides Function EndeErgebnisseErreicht() As Boolean
        Try
            If GefundeneTitel.Read = True Then
                If intCurArtikel >= Zugang.getMaxHits Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' A search sends a single query, so it is finished after one pass.
    ''' </summary>
    Protected Overrides Function EndeSucheErreicht() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Fills objCurArtikel, which SucheAbsetzen creates before each call, from the reader's current
    ''' row.
    ''' </summary>
    Protected Overrides Function GefundeneDatenÜbernehmen() As Boolean
        'Datenfelder zuordnen und weiterverarbeiten
        Dim curEK As String = ""
        Dim curVK As String = ""
        Dim WKZ As String = ""
        Dim MWSTSelect As String = ""
        Dim MWST As TypMWSTArt
        Dim Netto As Double = 0
        Dim TmpDatum As String = "-/-/-"

        'LibrasNr
        objCurArtikel.LibrasArtikelnr = getDatenfeldString("Artikelnummer")

        'ISBN
        objCurArtikel.ISBN = Replace(getDatenfeldString("ISBN"), "-", "")
        ' Hyphens are stripped first, so the formatted value is built from bare digits. The EAN
        ' comes from the ISBN_TEXT column and is formatted with the same function.
        If Not objCurArtikel.ISBN = "" Then
            objCurArtikel.ISBNFormatiert = objEAN.FormatISBN(objCurArtikel.ISBN)
        End If

        'EAN
        objCurArtikel.EAN = Replace(getDatenfeldString("ISBN_TEXT"), "-", "")

        If Not objCurArtikel.EAN = "" Then
            objCurArtikel.EANFormatiert = objEAN.FormatISBN(objCurArtikel.EAN)
        End If

        'Datum
        objCurArtikel.Aenderungsdatum = getDatenfeldString("LastUpdate")

        'Autor
        objCurArtikel.Autoren.Add(getDatenfeldString("Autor"))

        'Datenbankherkunft
        objCurArtikel.DatenbankHerkunft = "Libras"

        'Gewicht
        objCurArtikel.Gewicht = getDatenfeldString("Gewicht")

        'Abmessungen
        objCurArtikel.Abmessungen = objStrings.nz(getDatenfeldString("Höhe"), "-") & "(H) x " & objStrings.nz(getDatenfeldString("breite"), "-") & "(B) x " & objStrings.nz(getDatenfeldString("tiefe"), "-") & "(T)"

        'Preise
        'Einkauf
        curEK = objStrings.nz(getDatenfeldString("EK"), "0")
        ' VK is normalised to a numeric string, so the later CDbl(curVK) calls get a number; a
        ' non-numeric VK falls back to 0.
        Try
            curVK = objStrings.nz(getDatenfeldString("VK"), "0")
            curVK = CDbl(curVK).ToString
        Catch ex As Exception
            curVK = 0
        End Try

        'Währung
        WKZ = getDatenfeldString("WKZ")

        'MwSt
        MWSTSelect = getDatenfeldString("MWST")
        ' MWST code 1 means full rate, with net = gross / 1.19; code 2 means reduced rate, / 1.07;
        ' code 0 means no tax. Any other code gives NichtDefiniert and leaves Netto at 0.
        If MWSTSelect = "1" Then
            MWST = TypMWSTArt.Voll
            Netto = CDbl(curVK) / 1.19
        ElseIf MWSTSelect = "2" Then
            MWST = TypMWSTArt.Halb
            Netto = CDbl(curVK) / 1.07
        ElseIf MWSTSelect = "0" Then
            MWST = TypMWSTArt.Ohne
            Netto = CDbl(curVK)
        Else
            MWST = TypMWSTArt.NichtDefiniert
        End If

        'Rabatt in StaffelRabattfeld eintragen
        Try
            ' Discount percent is the margin of EK below the net price, rounded to two places.
            ' Example: VK 11.90 with code 1 gives Netto 10.00; EK 6.50 gives (10 - 6.5) / 10 =
            ' 0.35, stored as 35 with tier "1". EK 0 gives 100, which is not recorded. A
            ' non-numeric EK throws, and no discount is added.
            If Math.Round((Netto - CDbl(curEK)) / Netto, 2) * 100 < 100 Then
                objCurArtikel.RabattStaffel.Add("1")
                objCurArtikel.Rabatt.Add(Math.Round((Netto - CDbl(curEK)) / Netto, 2) * 100)
            End If
        Catch ex As Exception

        End Try

        ' The same price goes into both Preise and PreiseOriginal. Preisbindung defaults to "0"
        ' when the column is missing.
        objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(CDbl(curVK), WKZ, MWST, getDatenfeldString("Preisbindung", "0")))
        objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(CDbl(curVK), WKZ, MWST, getDatenfeldString("Preisbindung", "0")))

        'Titel
        objCurArtikel.Titel = getDatenfeldString("Bezeichnung")
        ' Matchcode serves as the title when Bezeichnung is empty.
        If objCurArtikel.Titel = "" Then
            objCurArtikel.Titel = getDatenfeldString("Matchcode")
        End If
        'Warengruppe
        objCurArtikel.Warengruppe = getDatenfeldString("Warengruppe")

        'Seitenanzahl
        objCurArtikel.Seiten = getDatenfeldInteger("Seiten")

        'Gewicht
        objCurArtikel.Gewicht = getDatenfeldString("Gewicht")

        'Untertitel
        objCurArtikel.Untertitel = getDatenfeldString("Untertitel")

        'Verlag
        objCurArtikel.Verlag = getDatenfeldString("Verlag")

        'Auflage
        objCurArtikel.Auflage = getDatenfeldString("Auflage")

        'Reihe
        objCurArtikel.Reihe = getDatenfeldString("Reihe")

        'Einband
        objCurArtikel.Einband = getDatenfeldString("Einband")

        'Jahr
        objCurArtikel.ErscheinungsJahr = getDatenfeldString("ErschJahr")

        'Status
        If Not objCurArtikel.ISBN = "" Then
            ' Stock lookup key, in order of priority: ISBN, then EAN, then the Libras article
            ' number, with the flag True only for the last. If all three are empty, MengeAufLager
            ' is left untouched.
            objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.ISBN, objCurArtikel, False)
        ElseIf Not objCurArtikel.EAN = "" Then
            objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.EAN, objCurArtikel, False)
        ElseIf Not objCurArtikel.LibrasArtikelnr = "" Then
            objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.LibrasArtikelnr, objCurArtikel, True)
        End If
        Try
            ' Takes the part before the first "/" and turns "-" into "0", e.g. "-/5" becomes "0".
            ' Failures, such as MengeAufLager being Nothing, are ignored.
            objCurArtikel.MengeLieferbar = Replace(objCurArtikel.MengeAufLager.Split("/"c)(0), "-", "0")
        Catch ex As Exception
        End Try

        ' Only the first matching source is used: the COM stock server when enabled and named,
        ' otherwise the LiBraS stock server, otherwise a forced branch reconciliation when a
        ' LiBraS connection string is set.
        If ObjectHandler.Grunddaten.Allgemein.UserComLagerServer Then
            If Not ObjectHandler.Grunddaten.Allgemein.NameComLagerServer = "" Then
                ObjectHandler.ComLagerServer.getLagerdatenFromComServer(objCurArtikel, False)
            End If

        ElseIf ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver Then

            If objCurArtikel.EAN <> "" Then
                Try
                    objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                Catch ex As Exception
                    ' The EAN lookup is retried once; if the second attempt fails as well,
                    ' Filialbestände keeps its previous value.
                    Try
                        objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                    Catch ex2 As Exception

                    End Try
                End Try
            End If

            If objCurArtikel.ISBN <> "" Then
                ' The ISBN is queried only when the EAN lookup produced no entries or a Nothing
                ' first entry.
                If objCurArtikel.Filialbestände.Count = 0 OrElse objCurArtikel.Filialbestände(0) Is Nothing Then
                    objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                End If
            End If

        ElseIf ObjectHandler.Grunddaten.Allgemein.ForceLiBraSFilialabgleich And Not ObjectHandler.Grunddaten.Allgemein.propConnectionStringLiBraS = "" Then
            If Not objCurArtikel.EAN = "" Then
                objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
            End If

            If Not objCurArtikel.ISBN = "" Then
                If objCurArtikel.Filialbestände.Count = 0 OrElse objCurArtikel.Filialbestände(0) Is Nothing Then
                    objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                End If
            End If

        End If

        ' Incrementing intCurArtikel here is what lets EndeErgebnisseErreicht enforce the hit
        ' limit.
        objCurArtikel.LfdNrIntern = ArtikelHandler.getLfdNrIntern.ToString
        intCurArtikel = intCurArtikel + 1
        Return True
    End Function

    ''' <summary>
    ''' Reads a column by name from the current row. A DBNull value converts to an empty string
    ''' before nz is applied; a missing column or a closed reader returns StandardWert.
    ''' </summary>
    Private Function getDatenfeldString(ByVal Feldname As String, Optional ByVal StandardWert As String = "") As String
        Dim tmpT As String = ""
        Try
            tmpT = objStrings.nz(GefundeneTitel(Feldname).ToString, StandardWert)
        Catch ex As Exception
            tmpT = StandardWert
        End Try
        Return tmpT
    End Function

    ''' <summary>
    ''' Returns the integer as text. A DBNull value, a non-integer column or a missing column all
    ''' give "".
    ''' </summary>
    Private Function getDatenfeldInteger(ByVal Feldname As String) As String
        Dim ID As Integer
        Dim Rückgabe As String = ""
        Try
            ID = GefundeneTitel.GetOrdinal(Feldname)
            Rückgabe = objStrings.nz(GefundeneTitel.GetInt32(ID).ToString, "")
        Catch ex As Exception
            Rückgabe = ""
        End Try
        Return Rückgabe
    End Function

    ''' <summary>
    ''' Same pattern as getDatenfeldInteger, but reads the column with GetDouble.
    ''' </summary>
    Private Function getDatenFeldDouble(ByVal Feldname As String) As String
        Dim ID As Integer
        Dim intER As String = ""
        Try
            ID = GefundeneTitel.GetOrdinal(Feldname)
            intER = objStrings.nz(GefundeneTitel.GetDouble(ID).ToString, "")
        Catch ex As Exception
            intER = ""
        End Try
        Return intER
    End Function

    Protected Overrides Sub GetVerlagsdaten(ByVal objAdr As clsBaseAdresse)

    End Sub

    Public Overrides ReadOnly Property KurzBez() As String
        Get
            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' An empty connection string returns False without creating a connection object.
    ''' </summary>
    Public Overrides Function OpenDatabase() As Boolean
        Dim strConStr As String = ObjectHandler.Grunddaten.LibrasZugang.LiBrasConnectionString

        If strConStr = "" Then
            Return False
        End If

        SQLConnection = New SqlClient.SqlConnection(strConStr)
        Try
            SQLConnection.Open()

            If SQLConnection.State = ConnectionState.Open Then
                ConnectOK = True
                Return True
            End If

            LogDB.LogEintrag(LOGMODUL.SQL, "Die Verbindung zum LiBraS SQL Server konnte nicht hergstellt werden. Es ist kein Fehler aufgetreten aber die Verbindung ist nicht geöffnet.")
            ConnectOK = False
            Return False

        Catch ex As Exception
            ConnectOK = False
            ' The failure is shown in the info bar; the caller then skips the search.
            Call UpdateInfoLeiste("LibraS meldet: SQL Server Verbindung konnte nicht aufgebaut werden. Suche wird übersprungen.", HinweisTyp.Bad)
            Return False
        End Try
    End Function

    Protected Overrides Function SucheAbsetzen() As Boolean
        Dim tmpT As String = ""
        Dim strSuchKrit As String = ""
        Dim objSuche As clsLibrasKrit

        objSuche = New clsLibrasKrit

        ' Returns True even when the connection fails, so the search counts as finished with no
        ' hits.
        If OpenDatabase() = False Then Return True

        strSuchKrit = objSuche.getSuchKrit(Me, False)

        Dim tmpCommand As SqlClient.SqlCommand
        Try
            tmpCommand = SQLConnection.CreateCommand

            tmpCommand.CommandText = strSuchKrit
            ' Commands time out after 10 seconds. Errors while creating or executing the command
            ' are swallowed, so this call does not assign the reader.
            tmpCommand.CommandTimeout = 10

            GefundeneTitel = tmpCommand.ExecuteReader
        Catch ex As Exception
        End Try

        ' Ends the search when no reader exists.
        If GefundeneTitel Is Nothing Then Return True

        ' Each pass builds a fresh article, so no values carry over from the previous row.
        Do Until EndeErgebnisseErreicht() = True
            objCurArtikel = New clsBaseArtikel
            If GefundeneDatenÜbernehmen() = True Then
                AddNewArtikel(objCurArtikel)
            Else
                GefundeneTitel.Close()
                Exit Do
            End If
        Loop

        ' Wrapped in Try because the reader may already have been closed inside the loop.
        Try
            GefundeneTitel.Close()
        Catch ex As Exception

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Invoke runs both delegates on the main form's thread and waits for them: the first adds the
    ''' article to the form, and the second highlights cmd_Libras with the running count.
    ''' </summary>
    Public Sub AddNewArtikel(ByVal Artikel As clsBaseArtikel)
        ArtikelHandler.GefundeneArtikel_Libras.Add(Artikel)
        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_ArtikeltoForm(AddressOf ObjectHandler.MainForm.AddArtikelToForm.Invoke), Artikel)
        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke), ObjectHandler.MainForm.cmd_Libras, ArtikelHandler.GefundeneArtikel_Libras.Count)
    End Sub
End Class
