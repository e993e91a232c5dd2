' Manages the positions of one job in the table KleinteilElemente. It creates, loads, saves,
' copies, deletes and renumbers rows, and it prices them from article data or from a shopping
' basket (Warenkorb). The job number set by the constructor is kept in m_VorgangsNummer, and
' almost every query filters KopfNummer by it. The usual path starts with AddArtikel: it reserves
' numbers through a stored procedure, inserts a minimal row built from PositionsVorgaben, and
' reloads that row into the inherited properties through DatenLesen. Callers then change the
' properties and persist them with DatenSchreiben, which locates the row by KopfNummer and ID, so
' a row must be loaded first.
Imports Quatero.Artikel.Daten
Imports Quatero.Regie_Utilities
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

''' <summary>
''' The inherited PositionsSatz properties (ID, KopfNummer, LaufendeNummer, prices, texts) hold the
''' row currently loaded. Each instance stays bound to the job number passed to its constructor.
''' </summary>
Public Class Positionsdaten
    Inherits PositionsSatz

    ''' <summary>
    ''' Direction argument for PositionsNummerAnpassen. Only Hoch changes any data there.
    ''' </summary>
    Public Enum VerschiebeRichtung
        Hoch = 1
        Runter = 2
    End Enum

    Public Property PositionsNummer_Besetzen() As Boolean = True
    ''' <summary>
    ''' Set by both constructors. The one-argument constructor reads it from the job header and uses
    ''' "L" when the header has no value.
    ''' </summary>
    Public Property KalkulationsArt() As String = "L"
    ''' <summary>
    ''' Job number that all reads, inserts, updates and deletes of this class filter on. It is
    ''' assigned only in the constructors.
    ''' </summary>
    Private m_VorgangsNummer As String = ""
    ''' <summary>
    ''' Source of the fallback multipliers in the Get_*_Vorgang functions and of the
    ''' PosVermindernFragen switch in DeletePosition.
    ''' </summary>
    Private RegieVorgaben As New Vorgaben

    ''' <summary>
    ''' Builds text for a single-quoted SQL literal. The value is converted by UtilString.NZ and
    ''' each single quote is doubled, so O'Neil becomes O''Neil and the quote does not end the
    ''' literal early.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As Object) As String
        Return UtilString.NZ(Wert).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Copies rows of another job (VonVorgang) into this job. With KopierenFlagAuswerten, every
    ''' source row whose Kopieren flag is set is copied; otherwise only the row with
    ''' VonLaufendeNummer is copied. Each source row first gets a fresh target row through
    ''' AddArtikel("AP"), and then one UPDATE copies the other columns onto it. TR_PosStart and
    ''' TR_PosEnde return the LaufendeNummer of the first and the last target row. For example,
    ''' three copies that land on 12, 13 and 14 give 12 and 14.
    ''' </summary>
    Public Sub DatenKopieren(ByVal VonVorgang As String, ByRef TR_PosStart As Integer, ByRef TR_PosEnde As Integer, Optional ByVal KopierenFlagAuswerten As Boolean = False, Optional ByVal VonLaufendeNummer As Integer = 0)
        Dim SQLStr As String
        If KopierenFlagAuswerten Then
            SQLStr = "SELECT * FROM KleinteilElemente WHERE Kopieren <> 0 AND KopfNummer='" & SqlText(VonVorgang) & "' Order BY LaufendeNummer"
        Else
            SQLStr = "SELECT * FROM KleinteilElemente WHERE LaufendeNummer=" & VonLaufendeNummer & " AND KopfNummer='" & SqlText(VonVorgang) & "' Order BY LaufendeNummer"
        End If
        Dim VonDaten As System.Data.DataTable
        Dim NeueBez As String
        Dim NeueWerte As String
        Dim strsql As String
        'Datenabrufen
        VonDaten = RegieAuftrag.SqlConnector.GetData(SQLStr)
        ' Reset before anything is read, so that a caller sees 0 and 0 when no source row matches.
        TR_PosStart = 0
        TR_PosEnde = 0
        If VonDaten IsNot Nothing AndAlso VonDaten.Rows.Count > 0 Then

            For Each VonRow As System.Data.DataRow In VonDaten.Rows
                ' AddArtikel reloads the new row through DatenLesen, so Me.LaufendeNummer now
                ' refers to the target row that the UPDATE below must hit.
                Me.AddArtikel("AP")
                If TR_PosStart = 0 Then TR_PosStart = Me.LaufendeNummer
                TR_PosEnde = Me.LaufendeNummer
                'Datenbereitstellen
                NeueBez = "KopfNummer='" & SqlText(m_VorgangsNummer) & "'"
                NeueWerte = ""

                For Each col As System.Data.DataColumn In VonDaten.Columns
                    ' Key and numbering columns are skipped, so the target row keeps the ID,
                    ' LaufendeNummer, PositionsNummer and Zähler reserved for it by AddArtikel.
                    If col.ColumnName <> "ID" And col.ColumnName <> "KopfNummer" And col.ColumnName <> "LaufendeNummer" And col.ColumnName <> "PositionsNummer" And col.ColumnName <> "Zähler" And col.ColumnName <> "Zeitmarke" Then
                        ' The column's DataType decides which helper formats the value: string
                        ' columns go to one helper, all other types to the numeric one.
                        If col.DataType Is GetType(String) Then
                            UtilString.sql_NullPruefenundBasteln_String(NeueBez, NeueWerte, col.ColumnName, VonRow.Item(col.ColumnName), True, False)
                        Else
                            UtilString.sql_NullPruefenundBasteln_Num(NeueBez, NeueWerte, col.ColumnName, VonRow.Item(col.ColumnName), True, True)
                        End If
                    End If
                Next

                'Updaterung
                strsql = "Update KleinteilElemente SET " & NeueBez & " WHERE KopfNummer='" & SqlText(m_VorgangsNummer) & "' AND LaufendeNummer=" & Me.LaufendeNummer
                ' One UPDATE is run per source row. It targets the just-created row by job number
                ' and its LaufendeNummer.
                RegieAuftrag.SqlConnector.RunSql(strsql)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies the first row of dt into the inherited properties. Each column is converted by the
    ''' matching NZ helper, so database nulls become the helper's default value. The function
    ''' returns False when the table has no rows, or, after showing a message, when any access or
    ''' conversion throws. In that case, properties assigned before the failing column keep their
    ''' new values. Only row 0 is ever read.
    ''' </summary>
    Public Function DatenLesen(ByVal dt As System.Data.DataTable) As Boolean
        Try
            ' A table of Nothing makes this line throw, so the Catch below reports it and the
            ' function returns False.
            If dt.Rows.Count > 0 Then
                ID = UtilInt.NZ(dt.Rows(0)("ID"))
                KopfNummer = UtilString.NZ(dt.Rows(0)("KopfNummer"))
                LaufendeNummer = UtilInt.NZ(dt.Rows(0)("LaufendeNummer"))
                PositionsNummer = UtilString.NZ(dt.Rows(0)("PositionsNummer"))
                MatchCode = UtilString.NZ(dt.Rows(0)("MatchCode"))
                HKZ = UtilString.NZ(dt.Rows(0)("HKZ"))
                Bezeichnung = UtilString.NZ(dt.Rows(0)("Bezeichnung"))
                BestellNummer = UtilString.NZ(dt.Rows(0)("BestellNummer"))
                Text1 = UtilString.NZ(dt.Rows(0)("Text1"))
                Text2 = UtilString.NZ(dt.Rows(0)("Text2"))
                Text3 = UtilString.NZ(dt.Rows(0)("Text3"))
                Langtext = UtilString.NZ(dt.Rows(0)("Langtext"))
                Ek = UtilDouble.NZ(dt.Rows(0)("Ek"))
                Vk1 = UtilDouble.NZ(dt.Rows(0)("Vk1"))
                Vk2 = UtilDouble.NZ(dt.Rows(0)("Vk2"))
                Multi = UtilDouble.NZ(dt.Rows(0)("Multi"))
                Rabatt = UtilDouble.NZ(dt.Rows(0)("Rabatt"))
                Stueck = UtilDouble.NZ(dt.Rows(0)("Stueck"))
                LohnMinuten = UtilDouble.NZ(dt.Rows(0)("LohnMinuten"))
                Kennziffer = UtilString.NZ(dt.Rows(0)("Kennziffer"))
                VonPos = UtilInt.NZ(dt.Rows(0)("VonPos"))
                BisPos = UtilInt.NZ(dt.Rows(0)("BisPos"))
                Paket = UtilString.NZ(dt.Rows(0)("Paket"))
                Kopieren = UtilBool.NZ(dt.Rows(0)("Kopieren"))
                Gedruckt = UtilBool.NZ(dt.Rows(0)("Gedruckt"))
                Verarbeitet = UtilBool.NZ(dt.Rows(0)("Verarbeitet"))
                Mwst = UtilString.NZ(dt.Rows(0)("Mwst"))
                MengenEinheit = UtilString.NZ(dt.Rows(0)("MengenEinheit"))
                ArtikelIdent = UtilInt.NZ(dt.Rows(0)("ArtikelIdent"))
                MultiZuschlag = UtilDouble.NZ(dt.Rows(0)("MultiZuschlag"))
                Zähler = UtilInt.NZ(dt.Rows(0)("Zähler"))
                Langtext_Drucken = UtilBool.NZ(dt.Rows(0)("Langtext_Drucken"))
                Lagernummer = UtilInt.NZ(dt.Rows(0)("Lagernummer"))
                AlternativeArtikelNr = UtilString.NZ(dt.Rows(0)("AlternativeArtikelNr"))
                ArtikelNummer = UtilString.NZ(dt.Rows(0)("ArtikelNummer"))
                LagerGebucht = UtilBool.NZ(dt.Rows(0)("LagerGebucht"))
                ZuschlGr = UtilString.NZ(dt.Rows(0)("ZuschlGr"))
                PaketMenge = UtilDouble.NZ(dt.Rows(0)("PaketMenge"))
                ArtikelZuschlagUnterdrücken = UtilBool.NZ(dt.Rows(0)("ArtikelZuschlagUnterdrücken"))
                Mareon_LeistungsSchlüssel = UtilString.NZ(dt.Rows(0)("Mareon_LeistungsSchlüssel"))
                Kupferpreis = UtilDouble.NZ(dt.Rows(0)("Kupferpreis"))
                Provision = UtilBool.NZ(dt.Rows(0)("Provision"))
                KennungString = UtilString.NZ(dt.Rows(0)("KennungString"))
                ' Kennung is narrowed to Short. A stored value outside the Short range makes
                ' CShort throw and ends the read with False.
                Kennung = CShort(UtilInt.NZ(dt.Rows(0)("Kennung")))
                PaketPreis = UtilDouble.NZ(dt.Rows(0)("PaketPreis"))
                Para35Anteil = UtilDouble.NZ(dt.Rows(0)("Para35Anteil"))
                Brutto = UtilDouble.NZ(dt.Rows(0)("Brutto"))
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes every property back to the row identified by the loaded KopfNummer and ID; it does
    ''' not use m_VorgangsNummer. ID and KopfNummer must therefore come from AddArtikel, EditArtikel
    ''' or DatenLesen beforehand. Zähler and ID are part of the key or are left untouched. The
    ''' function returns False only when building or executing the update throws, after showing the
    ''' message.
    ''' </summary>
    Public Function DatenSchreiben() As Boolean
        Dim DatenOK As Boolean = True
        Try


            ' The WHERE clause is fixed here from the current KopfNummer and ID. Changing either
            ' property before writing moves the update to another row.
            Dim shortUP As New SqlShortUpdate("KleinteilElemente", "KopfNummer='" & SqlText(KopfNummer) & "' AND ID=" & ID.ToString)
            shortUP.AddFeldWithValue("KopfNummer", KopfNummer)
            shortUP.AddFeldWithValue("LaufendeNummer", LaufendeNummer)
            shortUP.AddFeldWithValue("PositionsNummer", PositionsNummer)
            shortUP.AddFeldWithValue("MatchCode", UtilString.NZ(MatchCode))
            shortUP.AddFeldWithValue("HKZ", UtilString.NZ(HKZ))
            shortUP.AddFeldWithValue("Bezeichnung", UtilString.NZ(Bezeichnung))
            shortUP.AddFeldWithValue("BestellNummer", UtilString.NZ(BestellNummer))
            shortUP.AddFeldWithValue("Text1", UtilString.NZ(Text1))
            shortUP.AddFeldWithValue("Text2", UtilString.NZ(Text2))
            shortUP.AddFeldWithValue("Text3", UtilString.NZ(Text3))
            shortUP.AddFeldWithValue("Langtext", UtilString.NZ(Langtext))
            shortUP.AddFeldWithValue("Ek", UtilDouble.NZ(Ek))
            shortUP.AddFeldWithValue("Vk1", UtilDouble.NZ(Vk1))
            shortUP.AddFeldWithValue("Vk2", UtilDouble.NZ(Vk2))
            shortUP.AddFeldWithValue("Multi", UtilDouble.NZ(Multi))
            shortUP.AddFeldWithValue("Rabatt", UtilDouble.NZ(Rabatt))
            shortUP.AddFeldWithValue("Stueck", UtilDouble.NZ(Stueck))
            shortUP.AddFeldWithValue("LohnMinuten", UtilDouble.NZ(LohnMinuten))
            shortUP.AddFeldWithValue("Kennziffer", UtilString.NZ(Kennziffer))
            shortUP.AddFeldWithValue("VonPos", UtilInt.NZ(VonPos))
            shortUP.AddFeldWithValue("BisPos", UtilInt.NZ(BisPos))
            shortUP.AddFeldWithValue("Paket", Paket)
            shortUP.AddFeldWithValue("Kopieren", Kopieren)
            shortUP.AddFeldWithValue("Gedruckt", Gedruckt)
            shortUP.AddFeldWithValue("Verarbeitet", Verarbeitet)
            shortUP.AddFeldWithValue("Mwst", UtilString.NZ(Mwst))
            shortUP.AddFeldWithValue("MengenEinheit", UtilString.NZ(MengenEinheit))
            shortUP.AddFeldWithValue("ArtikelIdent", ArtikelIdent)
            shortUP.AddFeldWithValue("MultiZuschlag", MultiZuschlag)
            shortUP.AddFeldWithValue("Langtext_Drucken", Langtext_Drucken)
            shortUP.AddFeldWithValue("Lagernummer", UtilInt.NZ(Lagernummer))
            shortUP.AddFeldWithValue("AlternativeArtikelNr", UtilString.NZ(AlternativeArtikelNr))
            shortUP.AddFeldWithValue("ArtikelNummer", UtilString.NZ(ArtikelNummer))
            shortUP.AddFeldWithValue("LagerGebucht", LagerGebucht)
            shortUP.AddFeldWithValue("ZuschlGr", UtilString.NZ(ZuschlGr))
            shortUP.AddFeldWithValue("PaketMenge", UtilDouble.NZ(PaketMenge))
            shortUP.AddFeldWithValue("ArtikelZuschlagUnterdrücken", ArtikelZuschlagUnterdrücken)
            shortUP.AddFeldWithValue("Mareon_LeistungsSchlüssel", UtilString.NZ(Mareon_LeistungsSchlüssel))
            shortUP.AddFeldWithValue("Kupferpreis", UtilDouble.NZ(Kupferpreis))
            shortUP.AddFeldWithValue("Provision", UtilDouble.NZ(Provision))
            shortUP.AddFeldWithValue("KennungString", UtilString.NZ(KennungString))
            shortUP.AddFeldWithValue("Kennung", Kennung)
            shortUP.AddFeldWithValue("PaketPreis", UtilDouble.NZ(PaketPreis))
            shortUP.AddFeldWithValue("Para35Anteil", Para35Anteil)
            shortUP.AddFeldWithValue("Brutto", UtilDouble.NZ(Brutto))



            ' All collected fields are sent in a single UPDATE.
            shortUP.Execute()
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            DatenOK = False
        End Try
        Return DatenOK
    End Function

    ''' <summary>
    ''' Creates a new position with Kennziffer "LP" and loads it into the properties.
    ''' </summary>
    Public Function AddArtikel_Lohn() As Boolean
        Return AddArtikel("LP")
    End Function

    ''' <summary>
    ''' Creates a new position with Kennziffer "AP". The basket import and the copy routine use this
    ''' Kennziffer.
    ''' </summary>
    Public Function AddArtikel_Material() As Boolean
        Return AddArtikel("AP")
    End Function

    ''' <summary>
    ''' Reserves the numbers for a new row of this job through the stored procedure
    ''' Regie_LaufendeNummerBesetzen. The procedure chooses the next LaufendeNummer, a
    ''' PositionsNummer of up to 15 characters and the Zähler. The results come back through three
    ''' output parameters and are handed to the caller ByRef. The method itself inserts nothing.
    ''' ExecuteNonQuery needs the connection returned by GetSqlCon to be open.
    ''' </summary>
    Public Sub LaufendeNummerBesetzen(ByRef NeueLaufendeNummer As Long, ByRef NeuePosNr As String, ByRef NeuerZähler As Long)
        Dim Com As New System.Data.SqlClient.SqlCommand
        Com.Connection = RegieAuftrag.SqlConnector.GetSqlCon
        Com.CommandType = CommandType.StoredProcedure
        Com.CommandText = "Regie_LaufendeNummerBesetzen"

        Com.Parameters.AddWithValue("@IN_KopfNummer", m_VorgangsNummer)
        ' Tells the procedure whether to assign a position number, taken from
        ' PositionsNummer_Besetzen.
        Com.Parameters.AddWithValue("@IN_PosNrBesetzen", PositionsNummer_Besetzen)
        Com.Parameters.Add("@Out_LaufendeNummer", SqlDbType.Int)
        Com.Parameters("@Out_LaufendeNummer").Direction = ParameterDirection.Output
        Com.Parameters.Add("@Out_PositionsNummer", SqlDbType.NVarChar, 15)
        Com.Parameters("@Out_PositionsNummer").Direction = ParameterDirection.Output
        Com.Parameters.Add("@Out_Zähler", SqlDbType.Int)
        Com.Parameters("@Out_Zähler").Direction = ParameterDirection.Output
        Com.ExecuteNonQuery()
        NeueLaufendeNummer = CLng(Com.Parameters("@Out_LaufendeNummer").Value)
        NeuePosNr = CStr(Com.Parameters("@Out_PositionsNummer").Value)
        NeuerZähler = CLng(Com.Parameters("@Out_Zähler").Value)
    End Sub

    ''' <summary>
    ''' Reloads the row with the current ID of this job into the properties. It returns False when
    ''' no such row exists, or when DatenLesen fails.
    ''' </summary>
    Public Function EditArtikel() As Boolean
        Dim dt As System.Data.DataTable = RegieAuftrag.SqlConnector.GetData("SELECT Top 1 * FROM KleinteilElemente WHERE KopfNummer='" & SqlText(m_VorgangsNummer) & "' AND ID=" & ID)
        If DatenLesen(dt) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Creates a position in four ordered steps. First it reserves the numbers. Then it fills
    ''' defaults into the properties, inserts a minimal row and reads it back. ID is not part of the
    ''' insert, so the read-back by the reserved Zähler is how the new row's ID, and every column
    ''' default, reaches the properties. It returns False, after showing a message, if any step
    ''' throws or the row cannot be found again.
    ''' </summary>
    Public Function AddArtikel(Optional ByVal ArtikelKennziffer As String = "AP") As Boolean
        Dim NeuerZähler As Long = 0
        Dim NewPosNummer As String = ""
        Dim NeueLaufendeNummer As Long = 0
        Dim dt As System.Data.DataTable
        Try
            LaufendeNummerBesetzen(NeueLaufendeNummer, NewPosNummer, NeuerZähler)
            ' Must run before the insert, because Rabatt, Multi, MultiZuschlag, Lagernummer and
            ' Kupferpreis are taken from the properties. Any of them that PositionsVorgaben does
            ' not set keep the value of the row loaded before.
            PositionsVorgaben(ArtikelKennziffer)


            Dim shortinsert As New SqlShortInsert("KleinteilElemente")
            shortinsert.AddFeldWithValue("KopfNummer", m_VorgangsNummer)
            shortinsert.AddFeldWithValue("LaufendeNummer", NeueLaufendeNummer)
            shortinsert.AddFeldWithValue("PositionsNummer", NewPosNummer)
            shortinsert.AddFeldWithValue("Zähler", NeuerZähler)
            shortinsert.AddFeldWithValue("Kennziffer", ArtikelKennziffer)
            shortinsert.AddFeldWithValue("Rabatt", Rabatt)
            shortinsert.AddFeldWithValue("Multi", Multi)
            shortinsert.AddFeldWithValue("MultiZuschlag", MultiZuschlag)
            shortinsert.AddFeldWithValue("Lagernummer", Lagernummer)
            shortinsert.AddFeldWithValue("Kupferpreis", UtilDouble.NZ(Kupferpreis))
            shortinsert.Execute()

            ' Zähler comes from the reservation above and identifies the new row within the job,
            ' so TOP 1 finds exactly that row.
            dt = RegieAuftrag.SqlConnector.GetData("SELECT Top 1 * FROM KleinteilElemente WHERE KopfNummer='" & SqlText(m_VorgangsNummer) & "' AND Zähler=" & NeuerZähler)
            If DatenLesen(dt) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the current properties from one article; nothing is written to the database here. When
    ''' HKZ and order number are both given, the search uses the order number index; otherwise it
    ''' uses the article ID. The search fills the Artikel_UGS work table, the stored routine
    ''' computes the prices there, and ArtikelUGS_DatenÜbernehmen copies the record into the
    ''' properties. The table is then cleared. That order is required, because each step reads what
    ''' the previous one produced.
    ''' </summary>
    Public Sub ArtikelDatenInSatzSchreiben(ByVal Artikel_ID As Long, Optional ByVal Artikel_HKZ As String = "", Optional ByVal Artikel_BestellNr As String = "")
        Dim ArtikelSuche As New ArtikelSuche()

        If Not UtilString.IsStringLeer(Artikel_HKZ) AndAlso Not UtilString.IsStringLeer(Artikel_BestellNr) Then
            ' The order number is passed as the search term enclosed in double-quote characters.
            ArtikelSuche.SuchBegriff = """" & Artikel_BestellNr & """"
            ArtikelSuche.HKZ = Artikel_HKZ
            ArtikelSuche.SuchIndex = Quatero.Artikel.Daten.ArtikelSuche.SuchIndexe.cnstBestellNrSuche
        Else

            ArtikelSuche.SuchBegriff = CStr(Artikel_ID)
            ArtikelSuche.SuchIndex = Quatero.Artikel.Daten.ArtikelSuche.SuchIndexe.cnstID
        End If
        ArtikelSuche.LangTextLesen = True
        ArtikelSuche.GefundeneZumUebernehmenMarkieren = True
        ArtikelSuche.DatenAufEinmalBereitstellen = True
        ' At most one article is placed in the work table, matching ArtikelUGS_DatenÜbernehmen,
        ' which reads only the first record.
        ArtikelSuche.MaxAnzahlArtikel = 1
        ArtikelSuche.Artikel_UGSTabelleFüllen(False)

        Dim Stored As New Storeds()
        Stored.ArtikelUGS_PreiseBerechnen(1, False)
        ArtikelUGS_DatenÜbernehmen()

        Dim Artikel_UGS As New Quatero.Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten()
        ' Empties the work table so that the next lookup starts from nothing.
        Artikel_UGS.ArtikelUGSLöschen(True)
    End Sub

    ''' <summary>
    ''' Adds a material position and fills it from the article with Artikel_ID. It then persists the
    ''' row through DatenSchreiben. Menge = -1 means the article's own quantity is kept; any other
    ''' value replaces Stueck before writing.
    ''' </summary>
    Public Function AddArtikel(ByVal Artikel_ID As Long, Optional ByVal Menge As Double = -1) As Boolean
        Try
            If AddArtikel("AP") Then
                ArtikelDatenInSatzSchreiben(Artikel_ID, "", "")
                ' Because -1 is the marker for "not given", a quantity of exactly -1 cannot be set
                ' through this parameter.
                If Menge <> -1 Then
                    Me.Stueck = Menge
                End If
                'geladene Positionsdaten wieder zurückschreiben
                DatenSchreiben()
            End If
            Return True
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the job header's Multi. When the header has 0 or null, it falls back to
    ''' RegieVorgaben.MultiListeVorgabe, and then to 1. For example, header 0 and default 0 give 1,
    ''' so the result is never 0.
    ''' </summary>
    Public Function Get_Multi_Vorgang() As Double
        Dim d As Double = UtilDouble.NZ(RegieAuftrag.SqlConnector.DLookUp("Multi", "KleinteilKopf", "Nummer='" & SqlText(m_VorgangsNummer) & "'"), 0)
        If d = 0 Then
            d = RegieVorgaben.MultiListeVorgabe
            If d = 0 Then d = 1
        End If
        Return d
    End Function

    ''' <summary>
    ''' Same fallback chain for the header's ZuschlagMulti, but the second step is
    ''' RegieVorgaben.MultiVorgabe. With header 0 and default 1.3 the result is 1.3.
    ''' </summary>
    Public Function Get_ZuschlagMulti_Vorgang() As Double
        Dim d As Double = UtilDouble.NZ(RegieAuftrag.SqlConnector.DLookUp("ZuschlagMulti", "KleinteilKopf", "Nummer='" & SqlText(m_VorgangsNummer) & "'"), 0)
        If d = 0 Then
            d = RegieVorgaben.MultiVorgabe
            If d = 0 Then d = 1
        End If
        Return d
    End Function

    ''' <summary>
    ''' Header ListeMulti, falling back to MultiListeVorgabe and then to 1. Get_Multi_Vorgang uses
    ''' the same second step.
    ''' </summary>
    Public Function Get_ListeMulti_Vorgang() As Double
        Dim d As Double = UtilDouble.NZ(RegieAuftrag.SqlConnector.DLookUp("ListeMulti", "KleinteilKopf", "Nummer='" & SqlText(m_VorgangsNummer) & "'"), 0)
        If d = 0 Then
            d = RegieVorgaben.MultiListeVorgabe
            If d = 0 Then d = 1
        End If
        Return d
    End Function

    ''' <summary>
    ''' Inserts a surcharge/discount row with Kennziffer "ZU". With Art "A", the quantity is
    ''' negated, the total is divided by 100, and VonPos/BisPos span the lowest to highest Zähler of
    ''' the job. For example, total 2000 and PosMenge 5 give Stueck -5 and Vk1 = Vk2 = 20, whose
    ''' product is -100, or 5 % of 2000. With Art "Z", the amount is stored as given and the range
    ''' is the new row's own Zähler. Any other Art leaves the text, the unit and the range empty or
    ''' 0.
    ''' </summary>
    Public Sub MareonZuschlagsPositionSetzen(ByVal Art As String, ByVal gesamtBetrag As Double, ByVal PosMenge As Double)
        Dim VonPos As Long
        Dim BisPos As Long
        Dim ZuschlagsText As String = ""
        Dim NeueLaufendeNummer As Long = 0
        Dim NeuePositonsNummer As String = ""
        Dim NeuerZähler As Long = 0
        Dim Mengeneinheit As String = ""
        If Art = "A" Then
            ZuschlagsText = "Abschlag"
            Mengeneinheit = "%"
            PosMenge = (PosMenge * -1)

            gesamtBetrag = gesamtBetrag / 100

            ' The range is read before the new number is reserved, so the discount row itself is
            ' not counted in Min/Max.
            VonPos = CLng(RegieAuftrag.SqlConnector.DMin("Zähler", "KleinteilElemente", "KopfNummer='" & SqlText(m_VorgangsNummer) & "'"))
            BisPos = CLng(RegieAuftrag.SqlConnector.DMax("Zähler", "KleinteilElemente", "KopfNummer='" & SqlText(m_VorgangsNummer) & "'"))
        End If
        ' Reservation sits between the two branches: "A" needs the range computed before it, "Z"
        ' needs the new Zähler produced by it.
        Me.LaufendeNummerBesetzen(NeueLaufendeNummer, NeuePositonsNummer, NeuerZähler)

        If Art = "Z" Then
            ZuschlagsText = "Zuschlag"
            Mengeneinheit = ""
            gesamtBetrag = gesamtBetrag
            VonPos = NeuerZähler
            BisPos = NeuerZähler
        End If
        ' Only these columns are inserted; the row is not reloaded into the properties.
        Dim shortinsert As New SqlShortInsert("KleinteilElemente")
        shortinsert.AddFeldWithValue("KopfNummer", m_VorgangsNummer)
        shortinsert.AddFeldWithValue("LaufendeNummer", NeueLaufendeNummer)
        shortinsert.AddFeldWithValue("KennZiffer", "ZU")
        shortinsert.AddFeldWithValue("Text1", ZuschlagsText)
        shortinsert.AddFeldWithValue("MengenEinheit", Mengeneinheit)
        shortinsert.AddFeldWithValue("Zähler", NeuerZähler)
        shortinsert.AddFeldWithValue("Stueck", PosMenge)
        shortinsert.AddFeldWithValue("VonPos", VonPos)
        shortinsert.AddFeldWithValue("BisPos", BisPos)
        shortinsert.AddFeldWithValue("Vk1", gesamtBetrag)
        shortinsert.AddFeldWithValue("Vk2", gesamtBetrag)
        shortinsert.Execute()
    End Sub

    ''' <summary>
    ''' "Erhöhen" writes the counter as a three-digit zero-padded text and advances it. For example,
    ''' i = 7 writes "007" and leaves i at 8; from 1000 onward the text has four digits. "Null"
    ''' clears the number, and any other Art only shows a message.
    ''' </summary>
    Private Sub PositonsNummerSetzen(ByRef rsrow As DataRow, ByRef i As Integer, ByVal Art As String)
        Select Case Art
            Case "Erhöhen"
                rsrow("PositionsNummer") = Format(i, "000")
                i = i + 1
            Case "Null"
                rsrow("PositionsNummer") = DBNull.Value
            Case Else
                MsgBox("Fehler Pos erhöhen - class Positionsdaten")
        End Select
    End Sub

    ''' <summary>
    ''' Renumbers PositionsNummer across the whole job in LaufendeNummer order, counting from 001.
    ''' The editable table from GetDataEdit receives the values. The method returns early when that
    ''' result is Nothing, and shows any exception in a message box.
    ''' </summary>
    Public Sub NeuPositionieren()
        Try
            Dim rstab As Quatero.Basis.Datenbank.SqlConnectResult = RegieAuftrag.SqlConnector.GetDataEdit("SELECT Vk1,Stueck, Kennziffer, Paket,KopfNummer, PositionsNummer FROM KleinteilElemente WHERE KopfNummer='" & SqlText(m_VorgangsNummer) & "' ORDER BY LaufendeNummer")

            Dim rstabdaten As System.Data.DataTable
            If rstab IsNot Nothing Then
                rstabdaten = rstab.DataTable
            Else
                Exit Sub
            End If

            If rstabdaten.Rows.Count > 0 Then
                ' Counter shared by all rows through PositonsNummerSetzen. It only advances when a
                ' row receives a number.
                Dim i As Long = 1
                ' True while inside a package that opened with Paket "A" and has not yet closed
                ' with "E".
                Dim imPaketArt As Boolean = False

                For Each row As System.Data.DataRow In rstabdaten.Rows
                    If Not imPaketArt Then
                        ' A row with Paket "A" opens a package. The flag is only raised here and
                        ' is cleared only after an "E" row.
                        imPaketArt = UtilBool.NZ(Quatero.Basis.Datentypen.UtilString.NZ(row("Paket")) = "A")
                    End If
                    rstabdaten.BeginInit()
                    ' A row whose quantity and price are both empty is always numbered, whatever
                    ' its Kennziffer or package state.
                    If UtilDouble.NumLeer(row("Stueck")) And UtilDouble.NumLeer(row("Vk1")) Then
                        PositonsNummerSetzen(row, i, "Erhöhen")
                    Else
                        ' Ordinary rows are numbered outside packages; inside a package only the
                        ' opening "A" row gets a number. Kennziffer ZS, LZ, TB and SV get a number
                        ' only when they carry Paket "A" themselves. For example: plain 001,
                        ' package start "A" 002, inner row empty, "E" row empty, next plain row
                        ' 003.
                        If row("Kennziffer") <> "ZS" And row("Kennziffer") <> "LZ" And row("Kennziffer") <> "TB" And row("Kennziffer") <> "SV" Then
                            If Not imPaketArt Then
                                PositonsNummerSetzen(row, i, "Erhöhen")
                            Else
                                If imPaketArt And UtilString.NZ(row("Paket")) = "A" Then
                                    PositonsNummerSetzen(row, i, "Erhöhen")
                                Else
                                    PositonsNummerSetzen(row, i, "Null")
                                End If
                            End If
                        Else
                            If UtilString.NZ(row("Paket")) = "A" Then
                                PositonsNummerSetzen(row, i, "Erhöhen")
                            Else
                                PositonsNummerSetzen(row, i, "Null")
                            End If
                        End If
                    End If
                    ' The package closes after the "E" row has been handled, so the "E" row itself
                    ' still counts as inside the package.
                    If UtilString.NZ(row("Paket")) = "E" Then
                        imPaketArt = False
                    End If
                    rstabdaten.EndInit()
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the job number, the starting LaufendeNummer and the row count to the stored procedure
    ''' Regie_VerschiebenAbLfdNr. All the shifting is done there.
    ''' </summary>
    Public Sub Verschieben(ByVal AbLfdnr As Integer, ByVal AnzahlZeilen As Integer)
        Dim Com As New System.Data.SqlClient.SqlCommand
        Com.Connection = RegieAuftrag.SqlConnector.GetSqlCon
        Com.CommandType = CommandType.StoredProcedure
        Com.CommandText = "Regie_VerschiebenAbLfdNr"
        Com.Parameters.AddWithValue("@IN_KopfNummer", m_VorgangsNummer)
        Com.Parameters.AddWithValue("@IN_AbLfdnr", AbLfdnr)
        Com.Parameters.AddWithValue("@IN_AnzahlZeilen", AnzahlZeilen)
        Com.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Reorders rows that have an order number. A row whose order number appears in
    ''' FahrtZone_Elemente is marked with LaufendeNummer 30000. Every "LP" row not already last is
    ''' moved past the current maximum, taking the next LaufendeNummer and the next PositionsNummer
    ''' from UtilString.IncString. If any row was marked, an UPDATE then gives the rows stored with
    ''' 30000 the next number after that. NeuPositionieren runs at the end. The method does nothing
    ''' for an empty job number.
    ''' </summary>
    Public Sub StundenAnsEndeSetzen()
        Try
            Dim rstab As Quatero.Basis.Datenbank.SqlConnectResult
            Dim rstabdaten As System.Data.DataTable
            Dim MaxPosNr As String
            Dim MaxLfdNr As Long
            Dim PosSetzen As Boolean = False

            If Not UtilString.IsStringLeer(m_VorgangsNummer) Then
                ' Starting points for the appended numbers. For example, MaxLfdNr 20 with two LP
                ' rows moved gives 21 and 22, and a marked row then gets 23.
                MaxPosNr = RegieAuftrag.SqlConnector.DMax("PositionsNummer", "KleinteilElemente", "KopfNummer='" & SqlText(m_VorgangsNummer) & "'")
                MaxLfdNr = CLng(RegieAuftrag.SqlConnector.DMax("LaufendeNummer", "KleinteilElemente", "KopfNummer='" & SqlText(m_VorgangsNummer) & "'"))
                rstab = RegieAuftrag.SqlConnector.GetDataEdit("SELECT Kennziffer, BestellNummer, Positionsnummer, Laufendenummer from KleinteilElemente Where KopfNummer='" & SqlText(m_VorgangsNummer) & "' Order BY Laufendenummer")
                If rstab IsNot Nothing Then
                    rstabdaten = rstab.DataTable
                Else
                    Exit Sub
                End If

                If rstabdaten.Rows.Count > 0 Then
                    For Each row As System.Data.DataRow In rstabdaten.Rows
                        row.BeginEdit()
                        ' Rows without an order number keep their place untouched.
                        If Not UtilString.IsStringLeer(row("BestellNummer")) Then
                            'hat Bestellnummer
                            If Not UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("KopfNummer", "FahrtZone_Elemente", "BestellNr='" & SqlText(row("BestellNummer")) & "'")) Then
                                ' 30000 is the marker value that the UPDATE after the loop selects
                                ' on.
                                row("LaufendeNummer") = 30000
                                PosSetzen = True
                            End If
                            ' A row matching both checks ends with the LP end number, because its
                            ' LaufendeNummer is now 30000, which differs from MaxLfdNr. The
                            ' inequality keeps an LP row that is already last where it is.
                            If row("Kennziffer") = "LP" And row("LaufendeNummer") <> MaxLfdNr Then
                                MaxLfdNr += 1
                                MaxPosNr = UtilString.IncString(MaxPosNr)
                                row("LaufendeNummer") = MaxLfdNr
                                row("PositionsNummer") = MaxPosNr
                            End If
                        End If
                        row.EndEdit()
                    Next
                End If
                ' The marked rows are placed after all LP rows moved in the loop, since MaxLfdNr
                ' already includes those moves.
                If PosSetzen Then
                    MaxLfdNr += 1
                    MaxPosNr = UtilString.IncString(MaxPosNr)
                    RegieAuftrag.SqlConnector.RunSql("Update KleinteilElemente SET LaufendeNummer=" & MaxLfdNr & ", PositionsNummer='" & SqlText(MaxPosNr) & "' WHERE KopfNummer='" & SqlText(m_VorgangsNummer) & "' AND LaufendeNummer=30000")
                End If
                NeuPositionieren()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds at most one Mareon "ZU" row to the job. It requires the global Mareon2_AutoZuAbschlag
    ''' option, a header flagged as a Mareon job with a non-empty EP key, and no existing "ZU" row.
    ''' It computes the job's net total, looks up the matching surcharge/discount entry, and creates
    ''' the row through MareonZuschlagsPositionSetzen. Running it again after the row exists changes
    ''' nothing.
    ''' </summary>
    Public Sub MareonZuschlagsPosition()
        Dim nettoSummeMaterial As Double
        Dim nettoSummeTeilebaugruppen As Double
        Dim nettoSummeFORMULARE As Double
        Dim nettoSummeGemeinkosten As Double
        Dim nettoSummeFOLLOWON As Double
        Dim nettoSummeSTUNDEN As Double
        Dim nettoSummeKLMLOHN As Double
        Dim nettoGesamtSumme As Double
        Dim nettoSummeGesamtohneLohn As Double
        Dim nettoSummeGesamtohneMaterial As Double
        Dim AbschlagsProzent As Double
        Dim EP_Schlüssel As String
        Dim Mareon_Auftrag As Boolean
        Dim dt As System.Data.DataTable
        If VorgabenVerwalten.globalVorgaben.Mareon2_AutoZuAbschlag = True Then
            Mareon_Auftrag = UtilBool.NZ(RegieAuftrag.SqlConnector.DLookUp("Mareon_Auftrag", "KleinteilKopf", "Nummer='" & SqlText(m_VorgangsNummer) & "'"), 0)
            EP_Schlüssel = UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("Mareon_EPSchlüssel", "KleinteilKopf", "Nummer='" & SqlText(m_VorgangsNummer) & "'"), "")
            If Mareon_Auftrag And Not UtilString.IsStringLeer(EP_Schlüssel) Then
                If UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("Zähler", "KleinteilElemente", "KopfNummer='" & SqlText(m_VorgangsNummer) & "' AND Kennziffer='ZU'")) Then
                    'Nur wenn noch nicht die Zuschlagszeile da ist

                    Dim kalkArt As String = UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("KalkulationsArt", "KleinteilKopf", "Nummer='" & SqlText(m_VorgangsNummer) & "'"), "")
                    ' Fills all net sums ByRef for the job's calculation type; only
                    ' nettoGesamtSumme is used below. Visual Basic names are case-insensitive, so
                    ' the differently cased arguments are the variables declared above.
                    AllgemeineFunktionen.SummenEinesVorgangsBerechnen(m_VorgangsNummer, kalkArt, nettoGesamtSumme, nettoSummeStunden, nettoSummeMaterial, nettoSummeKLMLohn, nettoSummeTeilebaugruppen, nettoSummeFormulare, nettoSummeGemeinkosten, nettoSummeFollowOn, nettoSummeGesamtohneLohn, nettoSummeGesamtohneMaterial)

                    Dim KundenNummer As Integer = UtilInt.NZ(RegieAuftrag.SqlConnector.DLookUp("KundenNummer", "KleinteilKopf", "Nummer='" & SqlText(m_VorgangsNummer) & "'"), 0)
                    ' Picks the entry for this customer and EP key with the largest Limit not
                    ' above the total. For example, limits 0, 1000 and 5000 with a total of 2000
                    ' select the 1000 entry.
                    Dim SqlStr = "SELECT TOP 1 [Betrag],[Typ] FROM [Mareon_FestpreisAbschlagsListe] WHERE [UNR]=" & KundenNummer & " AND FestpreisAbkommen='" & SqlText(EP_Schlüssel) & "' AND Limit<=" & UtilString.ReplaceKomma(CStr(nettoGesamtSumme)) & " ORDER by Limit DESC"
                    dt = RegieAuftrag.SqlConnector.GetData(SqlStr)
                    Dim Typ As String
                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                        AbschlagsProzent = (CDbl(UtilDouble.NZ(dt.Rows(0)("Betrag"), 0)))
                        Typ = (CStr(UtilString.NZ(dt.Rows(0)("Typ"), 0)))
                        ' Typ "Z" stores Betrag as the surcharge amount with quantity 1. A zero
                        ' Betrag creates no row for either type.
                        If Typ = "Z" And Not UtilDouble.NumLeer(AbschlagsProzent) Then
                            'Zuschlag
                            MareonZuschlagsPositionSetzen(Typ, AbschlagsProzent, 1)
                        End If
                        ' Typ "A" treats Betrag as a percentage: the total goes in as the amount,
                        ' and the callee divides it by 100 and negates the quantity.
                        If Typ = "A" And Not UtilDouble.NumLeer(AbschlagsProzent) Then
                            'Abschlag
                            MareonZuschlagsPositionSetzen(Typ, nettoGesamtSumme, AbschlagsProzent)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the first record of the Artikel_UGS work table into the properties and derives the
    ''' selling prices. Vk1 (list based) and Vk2 (surcharge based) are rounded through
    ''' VKPreiseRunden. The multipliers are then recomputed from those rounded prices, so that
    ''' multiplier × Ek reproduces them. Nothing happens when no record can be read.
    ''' </summary>
    Private Sub ArtikelUGS_DatenÜbernehmen()
        Dim ArtikelSatzverarbeiten As New Artikel.Daten.ArtikelSatzVerarbeiten()
        ArtikelSatzverarbeiten.DatenSourceFürOpenFestlegen = Quatero.Artikel.Daten.Sätze.DatenSourceBeimLesen.Artikel_UGS
        ' "1=1" as condition opens every record of the work table, ordered by Sortierung.
        ArtikelSatzverarbeiten.Open("Sortierung", "1=1")
        ArtikelSatzverarbeiten.LangTextLesen = True
        Dim uebergespg As Double
        If ArtikelSatzverarbeiten.ReadFirst Then
            Me.MatchCode = ArtikelSatzverarbeiten.m_ArtikelSatz.Matchcode
            Me.HKZ = ArtikelSatzverarbeiten.m_ArtikelSatz.HKZ
            Me.BestellNummer = ArtikelSatzverarbeiten.m_ArtikelSatz.BestellNr
            Me.Text1 = ArtikelSatzverarbeiten.m_ArtikelSatz.Text1
            Me.Text2 = ArtikelSatzverarbeiten.m_ArtikelSatz.Text2
            Me.Text3 = ArtikelSatzverarbeiten.m_ArtikelSatz.Text3
            Me.Langtext = ArtikelSatzverarbeiten.m_ArtikelSatz.Langtext
            Me.Ek = UtilDouble.NZ(ArtikelSatzverarbeiten.m_ArtikelSatz.EK)
            Me.Brutto = ArtikelSatzverarbeiten.m_ArtikelSatz.Brutto

            Dim ListeMulti As Double
            ' These locals hide the inherited Multi property inside this block, so the property
            ' has to be written through Me.Multi below.
            Dim Multi As Double
            Dim Zuschlag As Double

            ListeMulti = Get_ListeMulti_Vorgang()
            If UtilDouble.NumLeer(ListeMulti) Then ListeMulti = VorgabenVerwalten.globalVorgaben.MultiListeVorgabe
            Zuschlag = ArtikelSatzverarbeiten.m_ArtikelSatz.ZuschlagVKKleinteile
            Multi = ArtikelSatzverarbeiten.m_ArtikelSatz.VKMultiKleinteile
            ' For KZ 60, both multipliers are forced to 1 and the surcharge price equals Ek.
            If ArtikelSatzverarbeiten.m_ArtikelSatz.KZ = 60 Then
                Multi = 1
                ListeMulti = 1
                Zuschlag = Me.Ek
            Else
                ' Example for the list price: ListenVk 10 × ListeMulti 1.2 = 12. If rounding keeps
                ' 12, then with Ek 8 the stored ListeMulti becomes 12 / 8 = 1.5.
                If Me.Ek <> 0 Then
                    'Runden
                    uebergespg = ArtikelSatzverarbeiten.m_ArtikelSatz.ListenVk * ListeMulti
                    uebergespg = AllgemeineFunktionen.VKPreiseRunden(uebergespg, "JA")
                    ListeMulti = uebergespg / Me.Ek

                    Zuschlag = ArtikelSatzverarbeiten.m_ArtikelSatz.ZuschlagVKKleinteile
                    ' An article's own small-parts surcharge price wins. Its multiplier is derived
                    ' from the article EK only when the article gives none.
                    If ArtikelSatzverarbeiten.m_ArtikelSatz.ZuschlagVKKleinteile <> 0 Then
                        If Multi = 0 Then Multi = ArtikelSatzverarbeiten.m_ArtikelSatz.ZuschlagVKKleinteile / ArtikelSatzverarbeiten.m_ArtikelSatz.EK
                    Else
                        ' Without an article surcharge price, Vk2 is Ek times the job's
                        ' ZuschlagMulti. For example, Ek 8 × 1.25 = 10; after rounding,
                        ' MultiZuschlag = 10 / 8 = 1.25.
                        Zuschlag = Me.Ek * Get_ZuschlagMulti_Vorgang()
                        'Runden
                        Zuschlag = AllgemeineFunktionen.VKPreiseRunden(Zuschlag, "JA")
                        Multi = Zuschlag / Me.Ek
                    End If
                End If
            End If
            Me.Vk1 = uebergespg
            Me.Vk2 = Zuschlag
            Me.MultiZuschlag = Multi
            Me.Multi = ListeMulti

            Me.Rabatt = ArtikelSatzverarbeiten.m_ArtikelSatz.Rabatt
            Me.Stueck = ArtikelSatzverarbeiten.m_ArtikelSatz.Menge
            Me.LohnMinuten = ArtikelSatzverarbeiten.m_ArtikelSatz.LohnMinuten
            Me.Kennziffer = ArtikelSatzverarbeiten.m_ArtikelSatz.Regie_PositionsKennung
            Me.VonPos = ArtikelSatzverarbeiten.m_ArtikelSatz.VonPos
            Me.BisPos = ArtikelSatzverarbeiten.m_ArtikelSatz.BisPos
            Me.Mwst = ArtikelSatzverarbeiten.m_ArtikelSatz.Mwst
            Me.MengenEinheit = ArtikelSatzverarbeiten.m_ArtikelSatz.MengenEinheit
            Me.ArtikelIdent = ArtikelSatzverarbeiten.m_ArtikelSatz.ArtikelID
            Me.Lagernummer = ArtikelSatzverarbeiten.m_ArtikelSatz.Lager
            Me.AlternativeArtikelNr = ArtikelSatzverarbeiten.m_ArtikelSatz.AlternativeArtikelNr
            Me.ArtikelNummer = ArtikelSatzverarbeiten.m_ArtikelSatz.ArtikelNummer
            Me.ZuschlGr = ArtikelSatzverarbeiten.m_ArtikelSatz.ZuschlagGruppe
            Me.Kennung = ArtikelSatzverarbeiten.m_ArtikelSatz.Vkz
            Me.Para35Anteil = ArtikelSatzverarbeiten.m_ArtikelSatz.Para35Anteil
            Me.Langtext_Drucken = UtilBool.NZ(ArtikelSatzverarbeiten.m_ArtikelSatz.LangTextImmerDrucken, 0)
        End If
    End Sub

    ''' <summary>
    ''' Hoch closes the gap left by a removed row. Every row after AktLaufendeNummer loses one in
    ''' LaufendeNummer and moves to the previous PositionsNummer through UtilString.DecString.
    ''' Ascending order matters: after deleting 5, row 6 becomes 5 before row 7 becomes 6, so no two
    ''' rows share a number during the loop. Runter performs no change.
    ''' </summary>
    Public Sub PositionsNummerAnpassen(ByVal Richtung As VerschiebeRichtung, ByVal AktLaufendeNummer As Long)
        Dim rstab As System.Data.DataTable

        Select Case Richtung
            Case VerschiebeRichtung.Hoch
                rstab = RegieAuftrag.SqlConnector.GetData("SELECT Kopfnummer,LaufendeNummer, PositionsNummer FROM KleinteilElemente WHERE KopfNummer='" & SqlText(m_VorgangsNummer) & "' AND LaufendeNummer >" & AktLaufendeNummer.ToString & " ORDER BY LaufendeNummer")

                For Each row As System.Data.DataRow In rstab.Rows
                    ' Each row is updated by its old LaufendeNummer as read in the query, before
                    ' the decrement is written.
                    Dim shortUpdate As New SqlShortUpdate("KleinteilElemente", "KopfNummer='" & SqlText(m_VorgangsNummer) & "' AND LaufendeNummer=" & row("LaufendeNummer"))
                    shortUpdate.AddFeldWithValue("LaufendeNummer", UtilInt.NZ(row("LaufendeNummer")) - 1)
                    shortUpdate.AddFeldWithValue("PositionsNummer", UtilString.DecString(CStr(row("PositionsNummer"))))
                    shortUpdate.Execute()
                Next row
                rstab = Nothing
            Case VerschiebeRichtung.Runter

            Case Else
                EvrovanMsgBox.Show("Positionsnummer anpassen - Richtung falsch")
        End Select
    End Sub

    ''' <summary>
    ''' Delegates the deletion of every position of this job to Regie_Utilities.Daten. It returns
    ''' False only when that call throws.
    ''' </summary>
    Public Function DeleteAllePosition() As Boolean
        Try
            Dim regiedaten As New Quatero.Regie_Utilities.Daten()
            regiedaten.VorgangsNummer = m_VorgangsNummer
            regiedaten.DeleteAllePosition()
            Return True
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes one position of this job by ID and can then renumber the following rows. The
    ''' LaufendeNummer has to be fetched before the delete, because afterwards the row is gone.
    ''' </summary>
    Public Function DeletePosition(ByVal PositionsID As Long) As Boolean
        Try
            Dim LaufendeNummer As String = RegieAuftrag.SqlConnector.DLookUp("LaufendeNummer", "KleinteilElemente", "KopfNummer='" & SqlText(m_VorgangsNummer) & "' AND ID=" & PositionsID.ToString)
            Dim SqlStr As String = "DELETE FROM KleinteilElemente WHERE KopfNummer='" & SqlText(m_VorgangsNummer) & "' AND ID=" & PositionsID.ToString
            RegieAuftrag.SqlConnector.RunSql(SqlStr)
            ' An empty result means no row with this ID existed in the job, so there is nothing to
            ' renumber.
            If Not UtilString.IsStringLeer(LaufendeNummer) Then
                ' When PosVermindernFragen is True, the following rows are renumbered without a
                ' question. Only when it is False is the user asked.
                If RegieVorgaben.PosVermindernFragen Then
                    PositionsNummerAnpassen(VerschiebeRichtung.Hoch, CLng(LaufendeNummer))
                Else
                    Dim Antwort As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Sollen die Positionsnummern der nachfolgenden Positionen angepasst werden", EvrovanMsgBoxStyle.ButtonYesNo, "Positionsnummern anpassen", "Positionsnummern nicht anpassen")
                    If Antwort = EvrovanMsgBoxResult.EvrovanYes Then
                        PositionsNummerAnpassen(VerschiebeRichtung.Hoch, CLng(LaufendeNummer))
                    End If
                End If
            End If
            Return True
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the header's Rabatt for this job, or 0 when it is null.
    ''' </summary>
    Private Function GetVorgangsRabatt() As Double
        Return UtilDouble.NZ(RegieAuftrag.SqlConnector.DLookUp("Rabatt", "KleinteilKopf", "Nummer='" & SqlText(m_VorgangsNummer) & "'"))
    End Function

    ''' <summary>
    ''' Sets default values in the properties before AddArtikel inserts a row. The job header is
    ''' read freshly on each call. Langtext_Drucken is reset, and the store is set to the main
    ''' store. For "AP" rows under the global KundenRabatt option, Rabatt becomes the negated header
    ''' discount; for example, 5 becomes -5. Kupferpreis is taken only when copper surcharges are
    ''' active.
    ''' </summary>
    Public Sub PositionsVorgaben(Optional ByVal ArtikelKennziffer As String = "AP")
        Dim GlobalVar As New Artikel_GlobalVar
        Dim RegieauftragsVorgaben As New RegieAuftrag(m_VorgangsNummer)
        RegieauftragsVorgaben.KopfLesen()
        Me.Langtext_Drucken = False

        'Rabatt
        If VorgabenVerwalten.globalVorgaben.KundenRabatt Then
            If ArtikelKennziffer = "AP" Then
                Me.Rabatt = UtilDouble.NZ(GetVorgangsRabatt()) * -1
            End If
        End If

        'Lager
        Me.Lagernummer = GlobalVar.Hauptlager
        ' This check reads Me.Kennziffer, the value currently held in the object, not the
        ' ArtikelKennziffer argument. When it is neither "ZU" nor "ZS", Multi and MultiZuschlag
        ' come from the job header.
        If Me.Kennziffer <> "ZU" And Me.Kennziffer <> "ZS" Then
            Me.Multi = UtilDouble.NZ(RegieauftragsVorgaben.Auftrag.ListeMulti)
            Me.MultiZuschlag = UtilDouble.NZ(RegieauftragsVorgaben.Auftrag.ZuschlagMulti)
        End If

        If GlobalVar.Artikel_MitKupferzuschlag Then
            Me.Kupferpreis = UtilDouble.NZ(RegieauftragsVorgaben.Auftrag.Kupferpreis)
        End If
    End Sub

    ''' <summary>
    ''' Synchronises a basket with a job. Incoming detail rows flagged for deletion remove the job
    ''' rows whose Zähler equals their PosReferenznummer. Incoming rows without a reference become
    ''' new material positions. Finally a dialog asks how to reprice, and RegiePreisPflege runs
    ''' unless the answer is empty or 0. Deletions and header lookups use the basket's VorgangNr,
    ''' while new rows and repricing use this instance's m_VorgangsNummer.
    ''' </summary>
    Public Sub WarenkorbMitRegieVorgangAbgleichen(ByVal WarenkorbID As Long)
        Dim dtOrders As System.Data.DataTable
        Dim Aktion As Integer
        Dim Gewinn As Double = 0
        Dim VorgangsNummer As String = CStr(RegieAuftrag.SqlConnector.DLookUp("VorgangNr", "Warenkorb_Kopf", "WarenkorbID=" & CStr(WarenkorbID)))
        Dim Empfänger As String = CStr(RegieAuftrag.SqlConnector.DLookUp("EmpfängerHKZ", "Warenkorb_Kopf", "WarenkorbID=" & CStr(WarenkorbID)))
        Dim Preisgruppe As String
        Dim ZuschlagMulti As Double
        'löschen


        dtOrders = RegieAuftrag.SqlConnector.GetData("SELECT PosReferenznummer From Warenkorb_Details WHERE WarenkorbID=" & CStr(WarenkorbID) & " AND Richtung='E' AND PosLöschen<>0")
        If Not dtOrders Is Nothing AndAlso dtOrders.Rows.Count > 0 Then
            For Each dr As System.Data.DataRow In dtOrders.Rows
                RegieAuftrag.SqlConnector.RunSql("DELETE From KleinteilElemente WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' AND Zähler=" & Quatero.Basis.Datentypen.UtilInt.NZ(dr("PosReferenznummer"), 0))
            Next
        End If
        'einfügen
        dtOrders = RegieAuftrag.SqlConnector.GetData("SELECT * From Warenkorb_Details WHERE WarenkorbID=" & CStr(WarenkorbID) & " AND Richtung='E' AND isnull(PosReferenznummer,0)=''")
        If Not dtOrders Is Nothing AndAlso dtOrders.Rows.Count > 0 Then
            For Each dr As System.Data.DataRow In dtOrders.Rows
                ' Each new detail creates its own row first; the properties below then overwrite
                ' the defaults that AddArtikel loaded.
                AddArtikel_Material()
                Rabatt = 0

                Empfänger = UtilString.NZ(Empfänger)
                BestellNummer = UtilString.NZ(dr("BestellNummer"), "")
                MengenEinheit = UtilString.NZ(dr("EINHEIT"), "")
                ' PreisBasis is the quantity the basket prices refer to, with 1 used when missing
                ' or 0. For example, Angebotspreis 250 at PreisBasis 100 gives Vk1 = Vk2 = 2.5.
                Aktion = UtilInt.NZ(dr("PreisBasis"), 1)
                If UtilInt.NumLeer(Aktion) Then
                    Aktion = 1
                End If
                Vk1 = UtilDouble.NZ(dr("AngebotsPreis"), 0) / Aktion
                Vk2 = UtilDouble.NZ(dr("AngebotsPreis"), 0) / Aktion
                Ek = UtilDouble.NZ(dr("NettoPreis"), 0) / Aktion
                Stueck = Quatero.Basis.Datentypen.UtilDouble.NZ(dr("Menge"), 0)

                ' Index 0 is left unused; MakeKurztext fills slots 1 to 3, which become Text1 to
                ' Text3.
                Dim Kurztext(3) As String
                Quatero.Artikel.Daten.SharedFunktionen.MakeKurztext(CStr(dr("Kurztext")), Kurztext)
                Text1 = UtilString.NZ(Kurztext(1))
                Text2 = UtilString.NZ(Kurztext(2))
                Text3 = UtilString.NZ(Kurztext(3))
                Langtext = UtilString.NZ(dr("Langtext"), "")

                ' Each imported row is written immediately, so that the next AddArtikel call does
                ' not replace its values.
                Me.DatenSchreiben()
            Next
        End If
        Preisgruppe = UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("Preisgruppe", "KleinteilKopf", "Nummer='" & SqlText(VorgangsNummer) & "'"), "")
        ZuschlagMulti = UtilDouble.NZ(RegieAuftrag.SqlConnector.DLookUp("ZuschlagMulti", "KleinteilKopf", "Nummer='" & SqlText(VorgangsNummer) & "'"), 0)
        'Preispflegen
        Dim Preiswahl As Integer
        Dim preisfrm As New Quatero.Regie_Utilities.Regie_PreisWahl()
        ' Modal dialog; the chosen PreisWahl becomes the PflegeArt for RegiePreisPflege.
        preisfrm.ShowDialog()
        Preiswahl = preisfrm.PreisWahl

        If UtilInt.NumLeer(Preiswahl) Then
            'brauchen nicht preisen
        Else
            RegiePreisPflege(Preiswahl, Preisgruppe, ZuschlagMulti, WarenkorbID)
        End If

    End Sub

    ''' <summary>
    ''' Reads the chosen (gewaehlt &lt;&gt; 0) incoming basket line that refers to
    ''' PosReferenznummer. It returns the line's quantity, order number, short text and unit ByRef,
    ''' along with Ek and Brutto per unit. It returns False without touching the ByRef values when
    ''' no line matches, and also after showing a message on error.
    ''' </summary>
    Private Function PreisAusWarenkorbErmitteln(ByVal WarenkorbID As Long, ByVal PosReferenznummer As String, ByRef Menge As Double, ByRef Brutto As Double, ByRef Ek As Double, ByRef BestellNummer As String, ByRef Kurztext As String, ByRef EINHEIT As String) As Boolean
        Try
            Dim dt As System.Data.DataTable = RegieAuftrag.SqlConnector.GetData("SELECT PreisBasis,BestellNummer,Kurztext,Einheit,Menge, Angebotspreis,NettoPreis,PosReferenznummer From Warenkorb_Details WHERE WarenkorbID=" & CStr(WarenkorbID) & " AND PosReferenznummer='" & SqlText(PosReferenznummer) & "' AND Richtung='E' AND gewaehlt<>0")

            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Menge = UtilDouble.NZ(dt.Rows(0)("Menge"), 0)
                Brutto = UtilDouble.NZ(dt.Rows(0)("AngebotsPreis"), 0)
                Ek = UtilDouble.NZ(dt.Rows(0)("NettoPreis"), 0)
                BestellNummer = UtilString.NZ(dt.Rows(0)("BestellNummer"), "")
                Kurztext = UtilString.NZ(dt.Rows(0)("Kurztext"), "")
                EINHEIT = UtilString.NZ(dt.Rows(0)("EINHEIT"), "")
                ' Prices are divided by PreisBasis, with 1 used when it is missing or 0. For
                ' example, NettoPreis 80 at PreisBasis 10 gives Ek 8.
                Dim Aktion As Integer = UtilInt.NZ(dt.Rows(0)("PreisBasis"), 1)
                If UtilInt.NumLeer(Aktion) Then
                    Aktion = 1
                End If
                Ek = Ek / Aktion
                Brutto = Brutto / Aktion

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Runs the article price calculation for Ident and returns its results through the ByRef
    ''' parameters. Nulls are turned into 0 by UtilDouble.NZ.
    ''' </summary>
    Private Sub ArtikelPreis(ByVal Ident As Integer, ByRef Ek As Double, ByRef EKMulti As Double, ByRef VKListe As Double, ByRef VKZuschlagAuftrag As Double, ByRef VKZuschlagKleinteile As Double, ByRef VKMultiAuftrag As Double, ByRef VKMultiKleinteile As Double)
        Dim Preise As New Quatero.Artikel.Daten.Preise()
        Preise.Ident = Ident
        Preise.AufrufVonModul = 1 'muss neu gesetzt werden, sonst reicht es sich nur auf 2 Stellen
        Preise.PreisPerBeruecksichtigen = True
        Preise.ArtikelPreis()

        Ek = UtilDouble.NZ(Preise.EK)
        EKMulti = UtilDouble.NZ(Preise.EkMulti)
        VKListe = UtilDouble.NZ(Preise.VK_Liste)
        VKZuschlagAuftrag = UtilDouble.NZ(Preise.VKZuschlagAuftrag)
        VKZuschlagKleinteile = UtilDouble.NZ(Preise.VKZuschlagKleinteile)
        VKMultiAuftrag = UtilDouble.NZ(Preise.VKMultiAuftrag)
        VKMultiKleinteile = UtilDouble.NZ(Preise.VKMultiAuftrag)

    End Sub


    ''' <summary>
    ''' Reprices this job's "AP" rows that have an order number and a non-zero EK. Order numbers
    ''' starting with "$" are skipped. Each row is matched to an article by HKZ plus order number,
    ''' or by order number alone when that fails. Without a basket, prices come from the article
    ''' price calculation. With a basket, they come from the line referenced by the row's Zähler,
    ''' and rows with no chosen line are left unchanged. Each changed row gets one UPDATE keyed by
    ''' LaufendeNummer.
    ''' </summary>
    Public Sub RegiePreisPflege(ByVal PflegeArt As Integer, ByVal PreisGruppe As String, ByVal ZuschlagMulti As Double, Optional ByVal WarenkorbID As Long = 0)
        '1 = Aktive Preise behalten
        '2 = EK-Gewinn
        '3 = Brutto Rabatt
        '4 = Brutto EK Gewinn
        Dim EK As Double
        Dim brutto As Double
        Dim Zuschlag As Double
        Dim VKZuschlagAuftrag As Double
        Dim VKZuschlagKleinteile As Double
        Dim VKMultiAuftrag As Double
        Dim VKMultiKleinteile As Double
        Dim rstab As System.Data.DataTable
        Dim kennziffer As Integer
        Dim Menge As Double
        Dim Kurztext As String = ""
        Dim BestellNummer As String = ""
        Dim EINHEIT As String = ""
        Dim bearbeitet As Boolean


        rstab = RegieAuftrag.SqlConnector.GetData("SELECT * FROM KleinteilElemente WHERE KopfNummer='" & SqlText(m_VorgangsNummer) & "' AND Kennziffer='AP' AND isnull(BestellNummer,'')<>'' AND EK <> 0")

        Dim ab35 As Integer
        ' Read from the global options but not used later in this method.
        Dim abschlag35gesetzt As Boolean = CBool(VorgabenVerwalten.globalVorgaben.PreiseRunden)
        If rstab IsNot Nothing AndAlso rstab.Rows.Count > 0 Then
            For Each row As System.Data.DataRow In rstab.Rows
                If UtilString.Left(UtilString.NZ(row("BestellNummer"), ""), 1) <> "$" Then
                    ab35 = 0
                    ' ab35 is 60 for "LP" rows and 0 otherwise; it is handed to
                    ' Regie_BruttoPreisCheck.
                    If row("Kennziffer") = "LP" Then
                        ab35 = 60
                    End If

                    ' Writes to the inherited HKZ property, so after this method the object holds
                    ' the HKZ of the last processed row.
                    HKZ = UtilString.NZ(row("HKZ"), "")
                    kennziffer = UtilInt.NZ(RegieAuftrag.SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & SqlText(row("HKZ")) & "' AND BestellNR='" & SqlText(row("BestellNummer")) & "'"), 0)

                    If kennziffer = 0 Then
                        ' Fallback match by order number only. The article's HKZ is then read from
                        ' the matched number; when that number is 0, UtilString.NZ yields the
                        ' empty default.
                        kennziffer = UtilInt.NZ(RegieAuftrag.SqlConnector.DLookUp("Nummer", "Artikel", "BestellNR='" & SqlText(row("BestellNummer")) & "'"), 0)
                        HKZ = UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("HKZ", "Artikel", "Nummer=" & kennziffer), "")
                    End If
                    If kennziffer > 0 Then
                        If Not UtilString.IsStringLeer(row("BestellNummer")) Then
                            BestellNummer = UtilString.NZ(row("BestellNummer"), "")
                        End If

                        Menge = UtilDouble.NZ(row("Stueck"), 0)
                        If WarenkorbID = 0 Then
                            Dim suche As New Artikel.Suchen.Suche
                            ' Arguments are positional. brutto receives VKListe, Zuschlag receives
                            ' VKZuschlagKleinteile, and the local VKMultiKleinteile receives
                            ' EKMulti.
                            Call ArtikelPreis(kennziffer, EK, VKMultiKleinteile, brutto, VKZuschlagAuftrag, Zuschlag, VKMultiAuftrag, VKZuschlagKleinteile)
                            bearbeitet = True
                        Else
                            ' Row values are seeded first, so the update still has figures if the
                            ' basket line leaves them unchanged. With a basket, Zuschlag is never
                            ' assigned and stays 0, so cases 3 and 4 build Vk2 from ZuschlagMulti.
                            EK = UtilDouble.NZ(row("Ek"), 0)
                            brutto = UtilDouble.NZ(row("Vk1"), 0)
                            Menge = UtilDouble.NZ(row("Stueck"), 0)
                            bearbeitet = PreisAusWarenkorbErmitteln(WarenkorbID, CStr(row("Zähler")), Menge, brutto, EK, BestellNummer, Kurztext, EINHEIT)
                        End If
                        If bearbeitet Then
                            Dim shortUpdate As New SqlShortUpdate("KleinteilElemente", "KopfNummer='" & SqlText(m_VorgangsNummer) & "' AND LaufendeNummer=" & row("LaufendeNummer"))
                            If WarenkorbID <> 0 Then
                                ' Basket values are cut to 15 characters for the order number and
                                ' 4 for the unit before storing.
                                shortUpdate.AddFeldWithValue("BestellNummer", UtilString.Left(UtilString.NZ(BestellNummer), 15))
                                shortUpdate.AddFeldWithValue("EINHEIT", UtilString.Left(UtilString.NZ(EINHEIT), 4))
                                Dim Kurztext3(3) As String
                                SharedFunktionen.MakeKurztext(Kurztext, Kurztext3)
                                shortUpdate.AddFeldWithValue("Text1", UtilString.NZ(Kurztext3(1), ""))
                                shortUpdate.AddFeldWithValue("Text2", UtilString.NZ(Kurztext3(2), ""))
                                shortUpdate.AddFeldWithValue("Text3", UtilString.NZ(Kurztext3(3), ""))
                                shortUpdate.AddFeldWithValue("Stueck", UtilDouble.NZ(Menge, 0))
                            End If
                            ' Brutto stores the price as found. Only afterwards is brutto replaced
                            ' by the result of Regie_BruttoPreisCheck, which cases 3 and 4 then
                            ' use for Vk1 and Multi.
                            shortUpdate.AddFeldWithValue("Brutto", UtilDouble.NZ(brutto, 0))
                            brutto = UtilDouble.NZ(AllgemeineFunktionen.Regie_BruttoPreisCheck(UtilInt.NZ(row("ArtikelIdent"), 0), m_VorgangsNummer, UtilInt.NZ(ab35, 0), UtilDouble.NZ(brutto, 0), UtilDouble.NZ(EK, 0), UtilString.NZ(PreisGruppe, "")), 0)

                            shortUpdate.AddFeldWithValue("Para35Anteil", UtilDouble.NZ(RegieAuftrag.SqlConnector.DLookUp("Para35Anteil", "Artikel", "Nummer=" & kennziffer), 0))

                            Select Case PflegeArt
                                ' Keeps the selling prices and stores the new EK; the multipliers
                                ' are recomputed, for example Vk1 12 / EK 8 = Multi 1.5.
                                Case 1
                                    shortUpdate.AddFeldWithValue("Ek", UtilDouble.NZ(EK, 0))
                                    If Not UtilDouble.NumLeer(EK) Then
                                        shortUpdate.AddFeldWithValue("Multi", UtilDouble.NZ(UtilDouble.NZ(row("Vk1"), 0) / EK, 0))
                                        shortUpdate.AddFeldWithValue("MultiZuschlag", UtilDouble.NZ(UtilDouble.NZ(row("Vk2"), 0) / EK, 0))
                                    End If
                                ' Keeps the multipliers and recomputes the prices from the new EK,
                                ' for example Multi 1.5 × EK 10 = Vk1 15.
                                Case 2
                                    shortUpdate.AddFeldWithValue("Ek", UtilDouble.NZ(EK, 0))
                                    shortUpdate.AddFeldWithValue("Vk1", UtilDouble.NZ(UtilDouble.NZ(row("Multi"), 0) * EK, 0))
                                    shortUpdate.AddFeldWithValue("Vk2", UtilDouble.NZ(UtilDouble.NZ(row("MultiZuschlag"), 0) * EK, 0))
                                ' Vk1 takes the checked gross price, and EK is not written. Vk2 is
                                ' the article surcharge price when present; otherwise it is EK
                                ' times the job's ZuschlagMulti.
                                Case 3
                                    shortUpdate.AddFeldWithValue("Vk1", UtilDouble.NZ(brutto, 0))
                                    If Not UtilDouble.NumLeer(EK) Then
                                        shortUpdate.AddFeldWithValue("Multi", UtilDouble.NZ(UtilDouble.NZ(brutto, 0) / EK, 0))
                                    End If


                                    If Not UtilDouble.NumLeer(Zuschlag) Then
                                        shortUpdate.AddFeldWithValue("MultiZuschlag", UtilDouble.NZ(UtilDouble.NZ(Zuschlag, 0) / UtilDouble.NZ(row("EK"), 0), 0))
                                        shortUpdate.AddFeldWithValue("Vk2", UtilDouble.NZ(Zuschlag, 0))
                                    Else
                                        shortUpdate.AddFeldWithValue("Vk2", UtilDouble.NZ(EK * UtilDouble.NZ(ZuschlagMulti, 0), 0))
                                        shortUpdate.AddFeldWithValue("MultiZuschlag", UtilDouble.NZ(row("VK2") / row("EK"), 0))
                                    End If
                                ' Like case 3, but the new EK is stored as well, and every
                                ' division is guarded against an EK of 0.
                                Case 4
                                    shortUpdate.AddFeldWithValue("Ek", UtilDouble.NZ(EK, 0))
                                    shortUpdate.AddFeldWithValue("Vk1", UtilDouble.NZ(brutto, 0))
                                    If Not UtilDouble.NumLeer(EK) Then
                                        shortUpdate.AddFeldWithValue("Multi", UtilDouble.NZ(UtilDouble.NZ(brutto, 0) / EK, 0))
                                    End If
                                    If Not UtilDouble.NumLeer(Zuschlag) Then
                                        If Not UtilDouble.NumLeer(EK) Then
                                            shortUpdate.AddFeldWithValue("MultiZuschlag", UtilDouble.NZ(Zuschlag, 0) / EK)
                                        End If
                                        shortUpdate.AddFeldWithValue("Vk2", UtilDouble.NZ(Zuschlag, 0))
                                    Else
                                        If Not UtilDouble.NumLeer(EK) Then
                                            shortUpdate.AddFeldWithValue("MultiZuschlag", UtilDouble.NZ(row("Vk2"), 0) / EK)
                                        End If
                                        shortUpdate.AddFeldWithValue("Vk2", UtilDouble.NZ(EK * UtilDouble.NZ(ZuschlagMulti), 0))
                                    End If
                            End Select
                            shortUpdate.Execute()
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Binds the instance to a job with an explicitly given calculation type; nothing is read from
    ''' the database.
    ''' </summary>
    Public Sub New(ByVal VorgangsNummer As String, ByVal Kalkulation As String)
        MyBase.New()
        Me.KalkulationsArt = Kalkulation
        Me.m_VorgangsNummer = VorgangsNummer
    End Sub

    ''' <summary>
    ''' Binds the instance to a job and reads its calculation type from the header, using "L" when
    ''' the header value is null.
    ''' </summary>
    Public Sub New(ByVal VorgangsNummer As String)
        MyBase.New()
        Me.KalkulationsArt = Quatero.Basis.Datentypen.UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("KalkulationsArt", "KleinteilKopf", "Nummer='" & SqlText(VorgangsNummer) & "'"), "L")
        Me.m_VorgangsNummer = VorgangsNummer
    End Sub

End Class
