' Reads, writes and clears the rows of the ArtikelUGS table that belong to the current program ID,
' and maps each row to and from the inherited article search record. Lesen picks a TOP 1 query by
' LeseArt, ordered by opt_Sortierung, and keeps the result in the shared dt field. It then resets
' the record with InitUgsSatz and fills it from the first row. Schreiben sends either an update
' keyed on ID or an insert through SatzBesetzen, which binds every field and executes. Every query
' filters on ProgID, so rows of different program IDs stay apart, and Option Compare Text makes
' string comparisons here case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar
Imports Quatero.Basis.IxmeTo
Imports Quatero.Artikel.Daten.Datenhandling_Tools
Imports System.Data.SqlClient

Partial Public Class Sätze

    Partial Public Class ArtikelUGS_Verarbeiten
        Inherits ArtikelSuchSatz

        ''' <summary>
        ''' LeseArt chooses which query Lesen runs. opt_Sortierung is a column name placed directly
        ''' into ORDER BY and, for Naechster and Vorher, into the comparison, so it must be set
        ''' before calling Lesen or GetDatatable.
        ''' </summary>
        Property LeseArt As LeseArt
        Property opt_Sortierung As String
        ''' <summary>
        ''' Taken from Artikel_GlobalVar.GetProgId once, when the instance is created; every query
        ''' and delete in this class is restricted to rows with this value.
        ''' </summary>
        Private Property ProgID As String = Artikel_GlobalVar.GetProgId

        ''' <summary>
        ''' Holds the last result of Lesen or GetDatatable; both methods overwrite it.
        ''' </summary>
        Private Property dt As DataTable

        Property VomWarenkorb As Boolean
        Property Lohnanteil As Double
        Property Statistik_StueckVK As Double

        ' Wurde global bei der Auftragsneuanlage eingeführt, damit für Kupferberechnung im Modul 
        ' ArtikelUGS ohne gewaschene EK-Preise der Warenkorb gefüllt werden kann. Somit werden zwar
        ' die Preise bei der "Echtanlage" unter dem Warenkorb herangeogen, jedoch wird hier bei einer Schreiboperation
        ' nicht von der Datenbank ausgegangen
        Property MitEkBerechnung As Boolean

        ' Muss daneben wegen der Performance rein, da wir nur jede Menge doof Warenkorbartikel rausschreiben
        ' und dabei die langtexte aus der Datenbank refreshen!
        Property LangTextAusArtikelStammLesen As Boolean
        ''' <summary>
        ''' Resets the inherited fields through ArtikelSuchSatzInit and then the three UGS-only
        ''' fields. Lesen calls it before copying a row, so the record starts from its initial
        ''' values.
        ''' </summary>
        Sub InitUgsSatz()
            ArtikelSuchSatzInit()
            ' Erweitert um Startwerte
            VomWarenkorb = False
            Lohnanteil = 0.0
            Statistik_StueckVK = 0.0
        End Sub

        ''' <summary>
        ''' Binds every property as a named column value, each passed through the UtilX.NZ helper of
        ''' the matching type, and executes. It works for both SqlShortUpdate and SqlShortInsert
        ''' through ISqlShortCommand. Any error is shown in a message box and gives False.
        ''' </summary>
        Private Function SatzBesetzen(ByVal sql As ISqlShortCommand) As Boolean
            Dim ret As Boolean
            Try
                sql.AddFeldWithValue("ProgID", ProgID)
                sql.AddFeldWithValue("MakroNummer", UtilString.NZ(MakroNummer))
                sql.AddFeldWithValue("HKZ", UtilString.NZ(HKZ))
                sql.AddFeldWithValue("BestellNr", UtilString.NZ(BestellNr))
                ' ArtikelID is stored in the column Nummer, the same column PopertiesBesetzen
                ' names when reading back, so both sides must change together.
                sql.AddFeldWithValue("Nummer", UtilInt.NZ(ArtikelID))
                sql.AddFeldWithValue("ArtikelStufe", UtilInt.NZ(ArtikelStufe))
                sql.AddFeldWithValue("PositionsNummer", UtilString.NZ(PositionsNummer))
                sql.AddFeldWithValue("MakroSetMerker", UtilString.NZ(MakroSetMerker))
                sql.AddFeldWithValue("Text1", UtilString.NZ(Text1))
                sql.AddFeldWithValue("Text2", UtilString.NZ(Text2))
                sql.AddFeldWithValue("Text3", UtilString.NZ(Text3))
                sql.AddFeldWithValue("Text4", UtilString.NZ(Text4))
                sql.AddFeldWithValue("Matchcode", UtilString.NZ(Matchcode))
                sql.AddFeldWithValue("Langtext", UtilString.NZ(Langtext))
                sql.AddFeldWithValue("MakroText", UtilString.NZ(MakroText))
                sql.AddFeldWithValue("Menge", UtilDouble.NZ(Menge))
                sql.AddFeldWithValue("Brutto", UtilDouble.NZ(Brutto))
                sql.AddFeldWithValue("Netto", UtilDouble.NZ(Netto))
                sql.AddFeldWithValue("Werkspreis", UtilDouble.NZ(Werkspreis))
                sql.AddFeldWithValue("VKMulti", UtilDouble.NZ(VKMulti))
                sql.AddFeldWithValue("ListenVk", UtilDouble.NZ(ListenVk))
                ' Column and property names differ here (ZuschlagVk from ZuschlagVkAuftrag), as
                ' they also do for RevNummer and Warengruppe further down; renaming either side
                ' breaks the mapping.
                sql.AddFeldWithValue("ZuschlagVk", UtilDouble.NZ(ZuschlagVkAuftrag))
                sql.AddFeldWithValue("EK", UtilDouble.NZ(EK))
                sql.AddFeldWithValue("LohnMinuten", UtilDouble.NZ(LohnMinuten))
                sql.AddFeldWithValue("Uebernehmen", UtilBool.NZ(Uebernehmen))
                sql.AddFeldWithValue("MengenEinheit", UtilString.NZ(MengenEinheit))
                sql.AddFeldWithValue("ZuschlagGruppe", UtilString.NZ(ZuschlagGruppe))
                sql.AddFeldWithValue("ArtikelNummer", UtilString.NZ(ArtikelNummer))
                sql.AddFeldWithValue("ZuschlagVKKleinteile", UtilDouble.NZ(ZuschlagVKKleinteile))
                sql.AddFeldWithValue("VKMultiKleinteile", UtilDouble.NZ(VKMultiKleinteile))
                sql.AddFeldWithValue("PreisArt", UtilString.NZ(PreisArt))
                sql.AddFeldWithValue("KZ", UtilInt.NZ(KZ))
                sql.AddFeldWithValue("Vkz", UtilInt.NZ(Vkz))
                sql.AddFeldWithValue("Mwst", UtilString.NZ(Mwst))
                sql.AddFeldWithValue("AlternativeArtikelNr", UtilString.NZ(AlternativeArtikelNr))
                sql.AddFeldWithValue("HerstellerNr", UtilString.NZ(HerstellerNr))
                sql.AddFeldWithValue("VKZ_String", UtilString.NZ(VKZ_String))
                sql.AddFeldWithValue("Rab_ZuschlagGruppeKleinteile", UtilString.NZ(Rab_ZuschlagGruppeKleinteile))
                sql.AddFeldWithValue("Rab_ZuschlagGruppeAuftrag", UtilString.NZ(Rab_ZuschlagGruppeAuftrag))
                sql.AddFeldWithValue("RevNummer", UtilString.NZ(ReferenzNummer))
                sql.AddFeldWithValue("LangTextImmerDrucken", UtilBool.NZ(LangTextImmerDrucken))
                sql.AddFeldWithValue("LagerBestand", UtilDouble.NZ(LagerBestand))
                sql.AddFeldWithValue("Lagerfach", UtilString.NZ(Lagerfach))
                sql.AddFeldWithValue("LaumPosNrHW", UtilString.NZ(LaumPosNrHW))
                sql.AddFeldWithValue("LaumPosNummer", UtilString.NZ(LaumPosNummer))
                sql.AddFeldWithValue("EuroArtikelNr", UtilString.NZ(EuroArtikelNr))
                sql.AddFeldWithValue("Kennziffer", UtilString.NZ(Kennziffer))
                ' Because of Option Compare Text this comparison ignores case, so any spelling of
                ' ArtikelUGS leaves Kennung out.
                If sql.TableName <> "ArtikelUGS" Then
                    sql.AddFeldWithValue("Kennung", UtilInt.NZ(Kennung))
                End If
                sql.AddFeldWithValue("LohnMinutenEigen", UtilDouble.NZ(LohnminutenEigen))
                sql.AddFeldWithValue("Zeile", UtilInt.NZ(Zeile))
                sql.AddFeldWithValue("VonPos", UtilInt.NZ(VonPos))
                sql.AddFeldWithValue("BisPos", UtilInt.NZ(BisPos))
                sql.AddFeldWithValue("Lager", UtilInt.NZ(Lager))
                sql.AddFeldWithValue("Rabatt", UtilDouble.NZ(Rabatt))
                sql.AddFeldWithValue("Para35Anteil", UtilDouble.NZ(Para35Anteil))
                sql.AddFeldWithValue("Sortierung", UtilInt.NZ(Sortierung))
                sql.AddFeldWithValue("PreisPer", UtilString.NZ(PreisPer))
                sql.AddFeldWithValue("Ebene", UtilInt.NZ(Ebene))
                sql.AddFeldWithValue("Gelöscht", UtilBool.NZ(Gelöscht))
                sql.AddFeldWithValue("Löschdatum", UtilDate.NZ(LöschDatum))
                sql.AddFeldWithValue("Warengruppe", UtilString.NZ(HauptWarenGruppe))
                sql.AddFeldWithValue("AnlageDatum", UtilDate.NZ(AnlageDatum))
                sql.AddFeldWithValue("AenderungsDatum", UtilDate.NZ(AenderungsDatum))
                sql.AddFeldWithValue("PreisAenderungsDatum", UtilDate.NZ(PreisAenderungsDatum))
                sql.AddFeldWithValue("VomWarenkorb", UtilBool.NZ(VomWarenkorb))
                sql.AddFeldWithValue("Lohnanteil", UtilDouble.NZ(Lohnanteil))
                sql.AddFeldWithValue("Statistik_StueckVK", UtilDouble.NZ(Statistik_StueckVK))
                sql.AddFeldWithValue("Menge_Verplant", UtilDouble.NZ(Menge_Verplant))
                sql.AddFeldWithValue("Menge_Disponibel", UtilDouble.NZ(Menge_Disponibel))
                sql.AddFeldWithValue("LetztEKDatum", UtilDate.NZ(LetztEKDatum))
                sql.AddFeldWithValue("BewegungsDatum", UtilDate.NZ(BewegungsDatum))
                sql.AddFeldWithValue("HauptArtikel", UtilBool.NZ(HauptArtikel))
                sql.AddFeldWithValue("Menge_Bestellt", UtilDouble.NZ(Menge_Bestellt))
                sql.AddFeldWithValue("Manueller_VK", UtilBool.NZ(Manueller_VK))
                ' Execute is the only step that touches the database; an exception from binding or
                ' executing ends in the Catch below.
                sql.Execute()
                ret = True
            Catch ex As Exception
                EvrovanMsgBox.Show(ex.ToString)
                ret = False
            End Try
            Return ret
        End Function

        ''' <summary>
        ''' For Schreibart.Update the statement targets WHERE ID=&lt;ID&gt;, so ID must hold the key
        ''' of a row read earlier; every other Schreibart value inserts a new row. Errors inside
        ''' SatzBesetzen already return False, and the outer Catch covers building the command.
        ''' </summary>
        Function Schreiben(ByVal Art As Schreibart) As Boolean
            Dim ret As Boolean = True
            Try
                If Art = Schreibart.Update Then
                    Dim sql As New SqlShortUpdate("ArtikelUGS", "ID=" _
                        & ID.ToString)
                    ret = SatzBesetzen(sql)
                Else
                    Dim sql As New SqlShortInsert("ArtikelUGS")
                    ret = SatzBesetzen(sql)
                End If
            Catch ex As Exception
                EvrovanMsgBox.Show(ex.ToString)
                ret = False
            End Try
            Return ret
        End Function

        ''' <summary>
        ''' Delegates to the inherited SuchSatzFüllen, naming Nummer as the article ID column and
        ''' Artikel_UGS as the source. It passes LangTextAusArtikelStammLesen through so the fill
        ''' decides where long texts come from.
        ''' </summary>
        Private Function PopertiesBesetzen(ByVal Zeile As DataRow) As Boolean
            Dim ret As Boolean
            Try
                SuchSatzFüllen(Zeile, "Nummer", DatenSourceBeimLesen.Artikel_UGS, LangTextAusArtikelStammLesen)
                ret = True
            Catch ex As Exception
                EvrovanMsgBox.Show(ex.ToString)
                ret = False
            End Try
            Return ret
        End Function

        ''' <summary>
        ''' A Nothing table counts as no rows. Replace doubles single quotes so ProgID stays one
        ''' string literal: a ProgID ab'c becomes 'ab''c' in the statement.
        ''' </summary>
        Function SätzeVorhanden() As Boolean
            Dim Stat As String = "SELECT TOP 1 * FROM ArtikelUGS WHERE " _
                & "ProgID='" & Replace(ProgID, "'", "''") & "'"
            Dim Tabelle As DataTable = SqlConnector.GetData(Stat)
            Return Tabelle IsNot Nothing AndAlso Tabelle.Rows.Count > 0
        End Function

        ''' <summary>
        ''' Feldliste goes straight after SELECT. WhereStatement is appended right after the closing
        ''' quote of the ProgID condition, so it must begin with its own AND. Example: with " AND
        ''' Uebernehmen=1" and opt_Sortierung "Zeile", the query ends in "ProgID='x' AND
        ''' Uebernehmen=1 ORDER BY Zeile". With NurTop1 only the first row in that order comes back;
        ''' the result is also kept in dt.
        ''' </summary>
        Function GetDatatable(Optional ByVal Feldliste As String = "*", _
                              Optional ByVal WhereStatement As String = "", Optional NurTop1 As Boolean = True) As DataTable
            Dim T1 As String = " "
            If NurTop1 Then T1 = " Top 1 "
            dt = SqlConnector.GetData("SELECT" & T1 & Feldliste & " FROM ArtikelUGS WHERE ProgID='" & Replace(ProgID, "'", "''") & "'" _
                          & WhereStatement & " ORDER BY " & opt_Sortierung)
            Return dt
        End Function

        Function Lesen(Optional ByVal WhereStatement As String = "") As Boolean
            Dim ret As Boolean
            Try
                Select Case LeseArt
                    Case Datenhandling_Tools.LeseArt.Erster
                        dt = SqlConnector.GetData("SELECT TOP 1 * FROM ArtikelUGS WHERE " _
                            & "ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY " & opt_Sortierung)
                    ' Reads the current value of the sort column from the property of the same
                    ' name on ArtikelSuchSatz and fetches the first row with a larger value.
                    ' Example: with Zeile as sort column and current Zeile 5, "Zeile > 5 ORDER BY
                    ' Zeile" returns the row with the next higher Zeile, skipping other rows that
                    ' also have 5. The value is inserted without quotes.
                    Case Datenhandling_Tools.LeseArt.Naechster
                        dt = SqlConnector.GetData("SELECT TOP 1 * FROM ArtikelUGS WHERE " _
                              & "ProgID='" & Replace(ProgID, "'", "''") & "' AND " & opt_Sortierung & " > " _
                              & ObjectGenerator.GetPropertyValue(Me, opt_Sortierung, GetType(ArtikelSuchSatz)) _
                              & " ORDER BY " & opt_Sortierung)
                    Case Datenhandling_Tools.LeseArt.Vorher
                        dt = SqlConnector.GetData("SELECT TOP 1 * FROM ArtikelUGS WHERE " _
                            & "ProgID='" & Replace(ProgID, "'", "''") & "' AND " & opt_Sortierung & " < " _
                            & ObjectGenerator.GetPropertyValue(Me, opt_Sortierung, GetType(ArtikelSuchSatz)) _
                            & " ORDER BY " & opt_Sortierung)
                    ' Descending order with TOP 1 gives the row with the highest sort value.
                    Case Datenhandling_Tools.LeseArt.Letzter
                        dt = SqlConnector.GetData("SELECT TOP 1 * FROM ArtikelUGS WHERE " _
                            & "ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY " & opt_Sortierung & " DESC")
                    ' Looks up a row by the current record's LaumPosNummer; if several match, the
                    ' descending sort returns the one with the highest sort value.
                    Case Datenhandling_Tools.LeseArt.LaumPosNummer
                        dt = SqlConnector.GetData("SELECT TOP 1 * FROM ArtikelUGS WHERE " _
                                          & "ProgID='" & Replace(ProgID, "'", "''") & "' AND LaumPosNummer='" & Replace(LaumPosNummer, "'", "''") _
                                          & "' ORDER BY " & opt_Sortierung & " DESC")
                    Case Datenhandling_Tools.LeseArt.LaumPosNrHW
                        dt = SqlConnector.GetData("SELECT TOP 1 * FROM ArtikelUGS WHERE " _
                            & "ProgID='" & Replace(ProgID, "'", "''") & "' AND LaumPosNrHW='" & Replace(LaumPosNrHW, "'", "''") _
                            & "' ORDER BY " & opt_Sortierung & " DESC")
                    ' An empty WhereStatement re-reads the current record by ID. Otherwise
                    ' WhereStatement follows " AND " and must be a bare condition, unlike in
                    ' GetDatatable where it brings its own AND.
                    Case Datenhandling_Tools.LeseArt.Wahlfrei
                        If UtilString.IsStringLeer(WhereStatement) Then
                            dt = SqlConnector.GetData("SELECT TOP 1 * FROM ArtikelUGS WHERE " _
                                        & "ProgID='" & Replace(ProgID, "'", "''") & "' AND ID=" & ID.ToString)
                        Else
                            dt = SqlConnector.GetData("SELECT TOP 1 * FROM ArtikelUGS WHERE " _
                             & "ProgID='" & Replace(ProgID, "'", "''") & "' AND " & WhereStatement & " ORDER BY " _
                             & opt_Sortierung)
                        End If
                    ' Same query as Erster, so an unset or unknown LeseArt reads the first row.
                    Case Else
                        dt = SqlConnector.GetData("SELECT TOP 1 * FROM ArtikelUGS WHERE " _
                                  & "ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY " & opt_Sortierung)
                End Select
                ' With no row found the method returns False and leaves the record's fields as
                ' they were, because InitUgsSatz runs only when a row exists.
                If dt.Rows.Count > 0 Then
                    InitUgsSatz()
                    ret = PopertiesBesetzen(dt.Rows(0))
                Else
                    ret = False
                End If

            Catch ex As Exception
                EvrovanMsgBox.Show(ex.ToString)
                ret = False
            End Try
            Return ret
        End Function

        ''' <summary>
        ''' Runs the stored procedure Artikel_LangTextInUgsSchreiben for the current ProgID with a
        ''' 600-second timeout. Exceptions are not caught here and reach the caller.
        ''' </summary>
        Sub ArtikelUGS_LangtexteLesen()
            Dim com As New SqlCommand
            com.Connection = SqlConnector.GetSqlCon
            com.CommandTimeout = 600
            com.CommandType = CommandType.StoredProcedure
            com.CommandText = "Artikel_LangTextInUgsSchreiben"
            com.Parameters.AddWithValue("@ProgID", ProgID)
            com.ExecuteNonQuery()
        End Sub

        ''' <summary>
        ''' Passes the inherited AufrufVonModul and the copper flag to Storeds; MitKupfer defaults
        ''' to False.
        ''' </summary>
        Sub ArtikelUGS_PreiseBerechnen(Optional ByVal MitKupfer As Boolean = False)
            Dim St As New Storeds
            St.ArtikelUGS_PreiseBerechnen(AufrufVonModul, MitKupfer)
        End Sub

        ''' <summary>
        ''' KomplettLöschen removes every row of this ProgID. Otherwise rows with Uebernehmen = 1
        ''' stay, and under SQL rules rows where Uebernehmen is NULL also stay, because
        ''' NULL&lt;&gt;1 is not true.
        ''' </summary>
        Sub ArtikelUGSLöschen(Optional ByVal KomplettLöschen As Boolean = False)
            If KomplettLöschen Then
                SqlConnector.RunSql("DELETE FROM ArtikelUGS WHERE " _
                     & "ProgID='" & Replace(ProgID, "'", "''") & "'")
            Else
                SqlConnector.RunSql("DELETE FROM ArtikelUGS WHERE " _
                & "Uebernehmen<>1 AND ProgID='" & Replace(ProgID, "'", "''") & "'")
            End If
        End Sub

        ''' <summary>
        ''' The parameter ID hides the ID property, so the row to clear comes from the argument. The
        ''' row stays in the table until a later ArtikelUGSLöschen(False) removes it as unselected.
        ''' </summary>
        Sub ArtikelUGSSelektionLöschen(ByVal ID As Integer)
            SqlConnector.RunSql("Update ArtikelUGS SET Uebernehmen=0 WHERE " _
                & "ProgID='" & Replace(ProgID, "'", "''") & "' AND ID=" & ID)
        End Sub

        ''' <summary>
        ''' Clears the Uebernehmen flag on every row of this ProgID, so a following
        ''' ArtikelUGSLöschen(False) deletes them all.
        ''' </summary>
        Sub ArtikelUGSSelektionLöschen()
            SqlConnector.RunSql("Update ArtikelUGS SET Uebernehmen=0 WHERE " _
                      & "ProgID='" & Replace(ProgID, "'", "''") & "'")
        End Sub

    End Class

End Class
