' Prints or previews a short letter for each of its recipients. One SQL query loads the letter row
' joined with recipient, client, project, site and postal addresses and order data. For each
' resulting row, the stored RTF text has its bracketed placeholders replaced with that row's
' values. Each filled letter is then added as one document to a print engine created in preview or
' print mode. The caller sets BriefID, optionally UserID, Vorschau, evrovanFormNummer and
' evrovanVorlageNr, and then calls Druck once.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms.dlgRichEditPreview
Imports DevExpress.XtraPrinting
Imports Quatero.Docbox.Allgemein
Imports Quatero.Druckengine


''' <summary>
''' Carries the print settings as properties and does all the work in Druck. The evrovan properties
''' and the BriefID/UserID filter are read only when Druck runs, so they must be set before calling
''' it.
''' </summary>
Public Class Drucken
    ''' <summary>
    ''' Key of the letter in KurzBriefBrief. It is used as the SQL parameter in the main query and,
    ''' quoted, as literal criteria in the two RTF lookups.
    ''' </summary>
    Public Property BriefID As String

    ''' <summary>
    ''' Selects a single recipient row (KurzBriefUser.ID). The value -1 means no filter, so every
    ''' recipient of the letter gets a document.
    ''' </summary>
    Public Property UserID As Integer

    ''' <summary>
    ''' Starts UserID at -1 so that a caller who never sets it prints the letter for all recipients.
    ''' </summary>
    Public Sub New()
        UserID = -1
    End Sub

    Public Property AdrGr As Integer

    ''' <summary>
    ''' Read once, when the engine is constructed in Druck, to pick preview or print output.
    ''' </summary>
    Public Property Vorschau As Boolean

    ''' <summary>
    ''' Returns True after every row has been turned into a document and the engine's print loop has
    ''' been closed. Returns False if any step throws.
    ''' </summary>
    Public Function Druck() As Boolean
        Try
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim dtAd As New DataTable
            Dim cmd As System.Data.SqlClient.SqlCommand
            cmd = SqlConnector.CreateSqlCommand
            Dim sql As String
            Dim dsTemp As String
            ' Doubles single quotes and wraps the ID in quotes so it can be pasted into literal
            ' SQL criteria. For example, AB'1 becomes 'AB''1'.
            Dim briefIdSql As String = "'" & Replace(BriefID, "'", "''") & "'"

            ' Vorschau is the only switch between the two output modes, Vorschau and Drucken. Both use
            ' the same data and project paths.
            Dim rpt As New Quatero.Druckengine.clsDruckAllgemein(If(Vorschau, Quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, Quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

            ' LEFT JOINs keep the letter row even when a recipient, address, project or order is
            ' missing; those columns then come back NULL. There is one row per matching
            ' KurzBriefUser row. The project-side addresses are taken only from address group 1.
            ' CONVERT style 104 renders dates as dd.mm.yyyy text. The dotted aliases are the names
            ' read back from each row below and also the column names of ds1.
            sql = "SELECT B.BriefID AS ID," &
                "U.Anrede as [Anschrift.Anrede],U.KundenNr, U.KundenGr, a.Suchname As [Anschrift.Suchname], U.Name1 as [Anschrift.Name1], U.Name2 as [Anschrift.Name2],U.Name3 as [Anschrift.Name3]," &
                    "U.zuHänden as [Anschrift.zuHänden],U.Straße as [Anschrift.Straße],U.PLZ as [Anschrift.PLZ], U.Ort as [Anschrift.Ort], U.Land as [Anschrift.Land],LB.Bezeichnung as [Anschrift.LandBezeichnung]," &
                    "U.Fax as [Anschrift.Fax],U.eMail as [Anschrift.eMail]," &
                "aProj.Anrede as [Bauherr.Anrede],aProj.SuchName as [Bauherr.Suchname], aProj.Name1 as [Bauherr.Name1], aProj.Name2 as [Bauherr.Name2],aProj.Name3 as [Bauherr.Name3], aProj.zuHänden as [Bauherr.zuHänden], aProj.Straße as [Bauherr.Straße],aProj.PLZ as [Bauherr.PLZ], aProj.Ort as [Bauherr.Ort]," &
                " B.UnserZeichen as UnserZeichen, U.IhrZeichen as IhrZeichen,B.Sachbearbeiter as Sachbearbeiter,B.Betreff as Betreff, " &
                "ProjPro.Anrede as [Projekt.Anrede],ProjPro.SuchName as [Projekt.Suchname], ProjPro.Name1 as [Projekt.Name1], ProjPro.Name2 as [Projekt.Name2],ProjPro.Name3 as [Projekt.Name3], ProjPro.zuHänden as [Projekt.zuHänden], ProjPro.Straße as [Projekt.Straße],ProjPro.PLZ as [Projekt.PLZ], ProjPro.Ort as [Projekt.Ort]," &
                "ProjPost.Anrede as [Postanschrift.Anrede],ProjPost.SuchName as [Postanschrift.Suchname], ProjPost.Name1 as [Postanschrift.Name1], ProjPost.Name2 as [Postanschrift.Name2],ProjPost.Name3 as [Postanschrift.Name3], ProjPost.zuHänden as [Postanschrift.zuHänden], ProjPost.Straße as [Postanschrift.Straße],ProjPost.PLZ as [Postanschrift.PLZ], ProjPost.Ort as [Postanschrift.Ort]," &
                "CONVERT(nvarchar(10),B.Datum,104) as Datum, CONVERT(nvarchar(10),U.IhreNachricht,104) as IhreNachrichtVom,CONVERT(nvarchar(10),B.UnsereNachricht,104) as UnsereNachrichtVom," &
                "ProjektVorgang,BestellVorgang,RegieVorgang," &
                " at.Gewerk as [Projekt.Gewerk],at.Bauleiter as [Projekt.Bauleiter],at.Sachbearbeiter as [Projekt.Sachbearbeiter],proj.Bezeichnung as [Projekt.Bezeichnung]" &
                "FROM KurzBriefBrief as B LEFT JOIN KurzBriefUser as U ON (B.BriefID = U.BriefID)" &
                "LEFT JOIN Adressen As a ON (U.KundenNr=a.Nummer AND a.Gruppe=U.KundenGr)" &
                "LEFT JOIN Projekte as proj ON (B.ProjektVorgang=proj.ProjektNr)" &
                "LEFT JOIN Adressen as aProj ON (aProj.Nummer=proj.AdrBetreiber AND aProj.Gruppe=1)" &
                "LEFT JOIN Adressen as ProjPro ON (ProjPro.Nummer=proj.AdrBaustelle AND ProjPro.Gruppe=1)" &
                "LEFT JOIN Adressen as ProjPost ON (ProjPost.Nummer=proj.AdrAuftragAnschrift AND ProjPost.Gruppe=1)" &
                "LEFT JOIN Länderbezeichnungen As LB ON (LB.LKZ = U.Land)" &
                "LEFT JOIN Auftrag as At ON (at.AuftragNr = proj.ProjektNr)" &
                "WHERE B.BriefID = @BriefID"
            ' BriefID is bound as a parameter here. UserID, appended below, is an Integer, so
            ' concatenating it cannot inject quotes.
            cmd.Parameters.AddWithValue("@BriefID", BriefID)
            ' With the default -1 no clause is added and all recipient rows of the letter are
            ' returned.
            If UserID <> -1 Then
                sql = sql & " AND U.ID = " & UserID
            End If
            cmd.CommandText = sql
            ' If the query returns no rows, the Rows(0) access just below throws and Druck ends in
            ' the Catch with False.
            dt = SqlConnector.GetData(cmd)
            ' Only the first row's country is normalised. The value DEUTSCHLAND is blanked so that
            ' domestic letters print no country line. Rows after the first keep their country as
            ' loaded.
            If dt.Rows(0)("Anschrift.Land") IsNot Nothing Then
                If NZ(dt.Rows(0)("Anschrift.Land")) = "DEUTSCHLAND" Then
                    dt.Rows(0)("Anschrift.Land") = ""
                End If
            Else
                dt.Rows(0)("Anschrift.Land") = ""
            End If
            ' The loop below reads the rows from ds.Tables(0), so the adjusted table must be added
            ' first.
            ds.Tables.Add(dt)
            ' Keeps the untouched template text. It is written back into ds2 after each document
            ' has been added.
            dsTemp = SqlConnector.DLookUp("RTF", "KurzBriefBrief", "BriefID = " & briefIdSql)

            Dim anrede As String
            Dim ds2 As DataSet
            Dim dt2 As DataTable
            Dim ds1 As DataSet
            ' One pass per recipient row, producing exactly one document in the engine.
            For Each dr As DataRow In ds.Tables(0).Rows
                'Sehr geehrte Damen und Herren,
                anrede = "Sehr geehrte Damen und Herren,"

                ' ds2 is rebuilt every pass, so each letter starts from the stored template and
                ' not from a previous pass's replacements.
                ds2 = New DataSet
                dt2 = New DataTable

                ' A one-row table holding the template RTF, with a constant Titel column. This is
                ' the text table handed to the data provider.
                ds2.Tables.Add(SqlConnector.GetData("Select 'KurzBrief' As Titel, RTF as RTF FROM KurzBriefBrief WHERE BriefID=" & briefIdSql))

                ' Builds a one-row copy of the current row. All columns are String because
                ' Columns.Add is given only a name. Column order matters: index 3 is KundenGr,
                ' which is read by position further down.
                ds1 = New DataSet
                ds1.Tables.Add()
                ds1.Tables(0).Columns.Add("ID")
                ds1.Tables(0).Columns.Add("Anschrift.Anrede")
                ds1.Tables(0).Columns.Add("KundenNr")
                ds1.Tables(0).Columns.Add("KundenGr")
                ds1.Tables(0).Columns.Add("Anschrift.Suchname")
                ds1.Tables(0).Columns.Add("Anschrift.Name1")
                ds1.Tables(0).Columns.Add("Anschrift.Name2")
                ds1.Tables(0).Columns.Add("Anschrift.Name3")
                ds1.Tables(0).Columns.Add("Anschrift.zuHänden")
                ds1.Tables(0).Columns.Add("Anschrift.Straße")
                ds1.Tables(0).Columns.Add("Anschrift.PLZ")
                ds1.Tables(0).Columns.Add("Anschrift.Ort")
                ds1.Tables(0).Columns.Add("Anschrift.Land")
                ds1.Tables(0).Columns.Add("Anschrift.LandBezeichnung")
                ds1.Tables(0).Columns.Add("Anschrift.Fax")
                ds1.Tables(0).Columns.Add("Anschrift.eMail")
                ds1.Tables(0).Columns.Add("Bauherr.Anrede")
                ds1.Tables(0).Columns.Add("Bauherr.Suchname")
                ds1.Tables(0).Columns.Add("Bauherr.Name1")
                ds1.Tables(0).Columns.Add("Bauherr.Name2")
                ds1.Tables(0).Columns.Add("Bauherr.Name3")
                ds1.Tables(0).Columns.Add("Bauherr.zuHänden")
                ds1.Tables(0).Columns.Add("Bauherr.Straße")
                ds1.Tables(0).Columns.Add("Bauherr.PLZ")
                ds1.Tables(0).Columns.Add("Bauherr.Ort")
                ds1.Tables(0).Columns.Add("Projekt.Anrede")
                ds1.Tables(0).Columns.Add("Projekt.Suchname")
                ds1.Tables(0).Columns.Add("Projekt.Name1")
                ds1.Tables(0).Columns.Add("Projekt.Name2")
                ds1.Tables(0).Columns.Add("Projekt.Name3")
                ds1.Tables(0).Columns.Add("Projekt.zuHänden")
                ds1.Tables(0).Columns.Add("Projekt.Straße")
                ds1.Tables(0).Columns.Add("Projekt.PLZ")
                ds1.Tables(0).Columns.Add("Projekt.Ort")
                ds1.Tables(0).Columns.Add("Postanschrift.Anrede")
                ds1.Tables(0).Columns.Add("Postanschrift.Suchname")
                ds1.Tables(0).Columns.Add("Postanschrift.Name1")
                ds1.Tables(0).Columns.Add("Postanschrift.Name2")
                ds1.Tables(0).Columns.Add("Postanschrift.Name3")
                ds1.Tables(0).Columns.Add("Postanschrift.zuHänden")
                ds1.Tables(0).Columns.Add("Postanschrift.Straße")
                ds1.Tables(0).Columns.Add("Postanschrift.PLZ")
                ds1.Tables(0).Columns.Add("Postanschrift.Ort")
                ds1.Tables(0).Columns.Add("Projekt.Gewerk")
                ds1.Tables(0).Columns.Add("Projekt.Bauleiter")
                ds1.Tables(0).Columns.Add("Projekt.Sachbearbeiter")
                ds1.Tables(0).Columns.Add("Projekt.Bezeichnung")
                ds1.Tables(0).Columns.Add("UnserZeichen")
                ds1.Tables(0).Columns.Add("IhrZeichen")
                ds1.Tables(0).Columns.Add("Sachbearbeiter")
                ds1.Tables(0).Columns.Add("Betreff")
                ds1.Tables(0).Columns.Add("Datum")
                ds1.Tables(0).Columns.Add("IhreNachrichtVom")
                ds1.Tables(0).Columns.Add("UnsereNachrichtVom")
                ds1.Tables(0).Columns.Add("ProjektVorgang")
                ds1.Tables(0).Columns.Add("BestellVorgang")
                ds1.Tables(0).Columns.Add("RegieVorgang")
                ' ImportRow matches columns by name and copies the values of the current row.
                ' Query columns without a counterpart here, such as the Briefanrede lookup value,
                ' are not carried over.
                ds1.Tables(0).ImportRow(dr)


                ' Replaces the default salutation with the client's Briefanrede from Adressen.
                ' KundenNr is concatenated unquoted, and a NULL KundenGr falls back to group 1.
                anrede = NZ(SqlConnector.DLookUp("Briefanrede", "Adressen", "[Nummer] = " & dr("KundenNr") & " AND [Gruppe] = " & UtilInt.NZ(dr("KundenGr"), 1)))

                Dim aAnschrift_Name1 As String = ""
                Dim aAnschrift_Name2 As String = ""
                Dim aAnschrift_Name3 As String = ""
                Dim aAnschrift_zuHänden As String = ""
                Dim aAnschrift_Straße As String = ""
                Dim aAnschrift_PLZ As String = ""
                Dim aAnschrift_Ort As String = ""
                Dim aAnschrift_Land As String = ""
                Dim aAnschrift_LandBez As String = ""
                Dim aAnschrift_Fax As String = ""
                Dim aAnschrift_eMail As String = ""
                ' Each value goes through NZ before it is used as replacement text, because
                ' String.Replace is given these strings directly.
                aAnschrift_Name1 = NZ(dr("Anschrift.Name1"))
                aAnschrift_Name2 = NZ(dr("Anschrift.Name2"))
                aAnschrift_Name3 = NZ(dr("Anschrift.Name3"))
                aAnschrift_zuHänden = NZ(dr("Anschrift.zuHänden"))
                aAnschrift_Straße = NZ(dr("Anschrift.Straße"))
                aAnschrift_PLZ = NZ(dr("Anschrift.PLZ"))
                aAnschrift_Ort = NZ(dr("Anschrift.Ort"))
                aAnschrift_Land = NZ(dr("Anschrift.Land"))
                aAnschrift_LandBez = NZ(dr("Anschrift.LandBezeichnung"))
                aAnschrift_Fax = NZ(dr("Anschrift.Fax"))
                aAnschrift_eMail = NZ(dr("Anschrift.eMail"))

                Dim aBau_Anrede As String = ""
                Dim aBau_Name1 As String = ""
                Dim aBau_Name2 As String = ""
                Dim aBau_Name3 As String = ""
                Dim aBau_zuHänden As String = ""
                Dim aBau_Straße As String = ""
                Dim aBau_PLZ As String = ""
                Dim aBau_Ort As String = ""
                aBau_Anrede = NZ(dr("Bauherr.Anrede"))
                aBau_Name1 = NZ(dr("Bauherr.Name1"))
                aBau_Name2 = NZ(dr("Bauherr.Name2"))
                aBau_Name3 = NZ(dr("Bauherr.Name3"))
                aBau_zuHänden = NZ(dr("Bauherr.zuHänden"))
                aBau_Straße = NZ(dr("Bauherr.Straße"))
                aBau_PLZ = NZ(dr("Bauherr.PLZ"))
                aBau_Ort = NZ(dr("Bauherr.Ort"))

                Dim aProj_Anrede As String = ""
                Dim aProj_Name1 As String = ""
                Dim aProj_Name2 As String = ""
                Dim aProj_Name3 As String = ""
                Dim aProj_zuHänden As String = ""
                Dim aProj_Straße As String = ""
                Dim aProj_PLZ As String = ""
                Dim aProj_Ort As String = ""
                Dim aProj_Gewerk As String = ""
                Dim aProj_Bauleiter As String = ""
                Dim aProj_Sachbearbeiter As String = ""
                Dim aProj_Bezeichnung As String = ""
                aProj_Anrede = NZ(dr("Projekt.Anrede"))
                aProj_Name1 = NZ(dr("Projekt.Name1"))
                aProj_Name2 = NZ(dr("Projekt.Name2"))
                aProj_Name3 = NZ(dr("Projekt.Name3"))
                aProj_zuHänden = NZ(dr("Projekt.zuHänden"))
                aProj_Straße = NZ(dr("Projekt.Straße"))
                aProj_PLZ = NZ(dr("Projekt.PLZ"))
                aProj_Ort = NZ(dr("Projekt.Ort"))
                aProj_Gewerk = NZ(dr("Projekt.Gewerk"))
                aProj_Bauleiter = NZ(dr("Projekt.Bauleiter"))
                aProj_Sachbearbeiter = NZ(dr("Projekt.Sachbearbeiter"))
                aProj_Bezeichnung = NZ(dr("Projekt.Bezeichnung"))

                Dim aPost_Anrede As String = ""
                Dim aPost_Name1 As String = ""
                Dim aPost_Name2 As String = ""
                Dim aPost_Name3 As String = ""
                Dim aPost_zuHänden As String = ""
                Dim aPost_Straße As String = ""
                Dim aPost_PLZ As String = ""
                Dim aPost_Ort As String = ""
                aPost_Anrede = NZ(dr("Postanschrift.Anrede"))
                aPost_Name1 = NZ(dr("Postanschrift.Name1"))
                aPost_Name2 = NZ(dr("Postanschrift.Name2"))
                aPost_Name3 = NZ(dr("Postanschrift.Name3"))
                aPost_zuHänden = NZ(dr("Postanschrift.zuHänden"))
                aPost_Straße = NZ(dr("Postanschrift.Straße"))
                aPost_PLZ = NZ(dr("Postanschrift.PLZ"))
                aPost_Ort = NZ(dr("Postanschrift.Ort"))

                Dim aKundenNr As String = ""
                Dim aUnserZeichen As String = ""
                Dim aIhrZeichen As String = ""
                Dim aSachbearbeiter As String = ""
                Dim aBetreff As String = ""
                Dim aDatum As String = ""
                Dim aIhreNachrichtVom As String = ""
                Dim aUnsereNachrichtVom As String = ""
                Dim aProjektVorgang As String = ""
                Dim aBestellVorgang As String = ""
                Dim aRegieVorgang As String = ""

                aKundenNr = NZ(dr("KundenNr"))
                aUnserZeichen = NZ(dr("UnserZeichen"))
                aIhrZeichen = NZ(dr("IhrZeichen"))
                aSachbearbeiter = NZ(dr("Sachbearbeiter"))
                aBetreff = NZ(dr("Betreff"))
                aDatum = NZ(dr("Datum"))
                aIhreNachrichtVom = NZ(dr("IhreNachrichtVom"))
                aUnsereNachrichtVom = NZ(dr("UnsereNachrichtVom"))
                aProjektVorgang = NZ(dr("ProjektVorgang"))
                aBestellVorgang = NZ(dr("BestellVorgang"))
                aRegieVorgang = NZ(dr("RegieVorgang"))

                ' CStr on a NULL RTF throws, which sends the whole run to the Catch.
                Dim rtf As String = CStr(ds2.Tables(0).Rows(0).Item("RTF"))

                ' String.Replace is ordinal and case-sensitive and replaces every occurrence. A
                ' placeholder spelled differently in the template is left in the text unchanged.
                rtf = rtf.Replace("[Briefanrede]", anrede)

                rtf = rtf.Replace("[Name1]", aAnschrift_Name1)
                rtf = rtf.Replace("[Name2]", aAnschrift_Name2)
                rtf = rtf.Replace("[Name3]", aAnschrift_Name3)
                ' Placeholders with umlauts or ß are searched in their RTF escaped form, with \'e4
                ' for ä and \'df for ß, because that is how the characters appear inside stored
                ' RTF text.
                rtf = rtf.Replace("[zuH\'e4nden]", aAnschrift_zuHänden)
                rtf = rtf.Replace("[Stra\'dfe]", aAnschrift_Straße)
                rtf = rtf.Replace("[PLZ]", aAnschrift_PLZ)
                rtf = rtf.Replace("[Ort]", aAnschrift_Ort)
                rtf = rtf.Replace("[Land]", aAnschrift_Land)
                rtf = rtf.Replace("[LandBez]", aAnschrift_LandBez)
                rtf = rtf.Replace("[Fax]", aAnschrift_Fax)
                rtf = rtf.Replace("[eMail]", aAnschrift_eMail)

                ' The Bau., Proj. and Post. prefixes keep these placeholders apart from the plain
                ' recipient ones. For example, [Bau.Name1] and [Name1] are different tokens, and
                ' both are replaced.
                rtf = rtf.Replace("[Bau.Anrede]", aBau_Anrede)
                rtf = rtf.Replace("[Bau.Name1]", aBau_Name1)
                rtf = rtf.Replace("[Bau.Name2]", aBau_Name2)
                rtf = rtf.Replace("[Bau.Name3]", aBau_Name3)
                rtf = rtf.Replace("[Bau.zuH\'e4nden]", aBau_zuHänden)
                rtf = rtf.Replace("[Bau.Stra\'dfe]", aBau_Straße)
                rtf = rtf.Replace("[Bau.PLZ]", aBau_PLZ)
                rtf = rtf.Replace("[Bau.Ort]", aBau_Ort)

                rtf = rtf.Replace("[Proj.Anrede]", aProj_Anrede)
                rtf = rtf.Replace("[Proj.Name1]", aProj_Name1)
                rtf = rtf.Replace("[Proj.Name2]", aProj_Name2)
                rtf = rtf.Replace("[Proj.Name3]", aProj_Name3)
                rtf = rtf.Replace("[Proj.zuH\'e4nden]", aProj_zuHänden)
                rtf = rtf.Replace("[Proj.Stra\'dfe]", aProj_Straße)
                rtf = rtf.Replace("[Proj.PLZ]", aProj_PLZ)
                rtf = rtf.Replace("[Proj.Ort]", aProj_Ort)
                rtf = rtf.Replace("[Proj.Gewerk]", aProj_Gewerk)
                rtf = rtf.Replace("[Proj.Bauleiter]", aProj_Bauleiter)
                rtf = rtf.Replace("[Proj.Sachbearbeiter]", aProj_Sachbearbeiter)
                rtf = rtf.Replace("[Proj.Bezeichnung]", aProj_Bezeichnung)

                rtf = rtf.Replace("[Post.Anrede]", aPost_Anrede)
                rtf = rtf.Replace("[Post.Name1]", aPost_Name1)
                rtf = rtf.Replace("[Post.Name2]", aPost_Name2)
                rtf = rtf.Replace("[Post.Name3]", aPost_Name3)
                rtf = rtf.Replace("[Post.zuH\'e4nden]", aPost_zuHänden)
                rtf = rtf.Replace("[Post.Stra\'dfe]", aPost_Straße)
                rtf = rtf.Replace("[Post.PLZ]", aPost_PLZ)
                rtf = rtf.Replace("[Post.Ort]", aPost_Ort)

                ' These tokens take values from the letter and recipient rows. The Sachbearbeiter
                ' value is inserted for the token spelled [Sacharbeiter], so templates must use
                ' that exact spelling.
                rtf = rtf.Replace("[KundenNr]", aKundenNr)
                rtf = rtf.Replace("[UnserZeichen]", aUnserZeichen)
                rtf = rtf.Replace("[IhrZeichen]", aIhrZeichen)
                rtf = rtf.Replace("[Sacharbeiter]", aSachbearbeiter)
                rtf = rtf.Replace("[Betreff]", aBetreff)
                rtf = rtf.Replace("[Datum]", aDatum)
                rtf = rtf.Replace("[IhreNachrichtVom]", aIhreNachrichtVom)
                rtf = rtf.Replace("[UnsereNachrichtVom]", aUnsereNachrichtVom)

                rtf = rtf.Replace("[ProjektVorgang]", aProjektVorgang)
                rtf = rtf.Replace("[BestellVorgang]", aBestellVorgang)
                rtf = rtf.Replace("[RegieVorgang]", aRegieVorgang)

                ' The filled text is written back into the ds2 row so that the provider created
                ' next reads the personalised letter.
                ds2.Tables(0).Rows(0).Item("RTF") = rtf

                ' Each document gets a provider built from the form and template numbers, the
                ' one-row data table, the filled text table and column 3 (KundenGr) as a string.
                ' The same string is also passed to AddDocument as its second argument.
                rpt.AddDocument(New Quatero.Druckengine.clsBriefProgLLDatenprovider(evrovanFormNummer, evrovanVorlageNr, ds1, ds2, ds1.Tables(0).Rows(0).Item(3).ToString), ds1.Tables(0).Rows(0).Item(3).ToString)

                ' Restores the unfilled template in the row after the document has been added.
                ds2.Tables(0).Rows(0).Item("RTF") = dsTemp
            Next

            ' Closes the engine's print loop after all documents have been added. The Catch path
            ' skips this call.
            rpt.EndeDruckschleife()

            Return True
        Catch ex As Exception
            ' Any failure shows the full exception text, including an empty query result or a NULL
            ' RTF, and reports False to the caller.
            MsgBox(ex.ToString)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Passed unchanged to every document's data provider. Set it before calling Druck.
    ''' </summary>
    Public property evrovanFormNummer as Integer

    ''' <summary>
    ''' Passed unchanged, together with evrovanFormNummer, to every document's data provider.
    ''' </summary>
    Public Property evrovanVorlageNr As Integer
End Class
