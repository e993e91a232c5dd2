' Shows and saves the paths of an Access data file and a security file in the registry, and copies
' four Access tables into matching SQL Server tables. The copy runs Kapitel, Baugruppe, Bauelement
' and then Leistung, so parent rows are written before the rows that refer to them. Each target
' table is emptied first. One SqlCommand is reused for every insert, and its parameters are
' cleared between tables. The UseSQLServer registry flag decides whether a later copy must be
' confirmed. Option Compare Text makes the Zyklus text matches below ignore case.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

Public Class frmDatenbankWählen
    Private Sub cmdAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbbruch.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the text boxes from the same two registry keys that the save handler writes. Edits the
    ''' user makes there are therefore what gets saved.
    ''' </summary>
    Private Sub frmDatenbankWählen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.NameDatenbankdatei.Text = Reg.GetRootKey(Reg.RegKey.RALDEREL_Data, "C:\Programme\Quatero RALDEREL Converter\RALDEREL_Data.mdb")
        Me.NameSicherheitsdatei.Text = Reg.GetRootKey(Reg.RegKey.RALDEREL_Secure, "C:\Programme\Quatero RALDEREL Converter\RALDEREL_Secure.mdw")
    End Sub

    ''' <summary>
    ''' Writes both paths back under RALDEREL_Data and RALDEREL_Secure and then closes. Cancel
    ''' closes without writing anything.
    ''' </summary>
    Private Sub EvrovanButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpeichern.Click
        Reg.SetRootKey(Reg.RegKey.RALDEREL_Data, Me.NameDatenbankdatei.Text)
        Reg.SetRootKey(Reg.RegKey.RALDEREL_Secure, Me.NameSicherheitsdatei.Text)
        Me.Close()
    End Sub

    Private Sub cmdDatenAufSQLServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDatenAufSQLServer.Click
        Dim tab As DataTable
        Dim row As DataRow
        ' Reads the source through DB_Objects.strCN. It is opened before the copy and closed after
        ' the last table has been read.
        Dim cnAc As New System.Data.OleDb.OleDbConnection(DB_Objects.strCN)
        Dim sqlCmd As New System.Data.SqlClient.SqlCommand()
        'alle Tabellen übernehmen
        If Val(Reg.GetRootKey(Reg.RegKey.UseSQLServer, "0")) = 0 OrElse _
            MsgBox("Achtung, ein evtl. vorhandener Datenbestand geht bei dieser Funktion verloren!" & _
                   "Daten zu SQL Server übertragen?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            ' The first copy runs without a prompt while Val of the UseSQLServer value is 0, which
            ' includes text that is not numeric. After a copy has set the flag to 1, a warning
            ' appears, and any answer other than No goes ahead.
            Try
                cnAc.Open()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Me.Cursor = Cursors.WaitCursor
            sqlCmd.CommandType = CommandType.Text
            ' The inserts use this connection from GetSqlCon. The DELETE statements go through
            ' RunSql instead.
            sqlCmd.Connection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon()

            'Kapitel
            Quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM RALDEREL_tabKapitel")
            ' The parameters are added once and then refilled for each row, so the same command
            ' runs once per source row.
            sqlCmd.CommandText = "INSERT INTO RALDEREL_tabKapitel(KapitelID,KapitelName) VALUES(@ID,@Bez)"
            sqlCmd.Parameters.Add("@ID", SqlDbType.Int)
            sqlCmd.Parameters.Add("@Bez", SqlDbType.VarChar, 250)
            ' OpenQuelle loads the whole source table into memory before any insert runs.
            tab = OpenQuelle(cnAc, "tabKapitel")
            For Each row In tab.Rows
                sqlCmd.Parameters("@ID").Value = row.Item("KapitelID")
                sqlCmd.Parameters("@Bez").Value = row.Item("Kapitelname")
                sqlCmd.ExecuteNonQuery()
            Next

            'Baugruppe
            Quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM RALDEREL_tabBaugruppe")
            ' Clearing is needed because the next table adds @ID and @Bez again. Adding them again
            ' without clearing would put two parameters with the same name in the collection.
            sqlCmd.Parameters.Clear()
            sqlCmd.CommandText = "INSERT INTO RALDEREL_tabBaugruppe(FID_KapitelID,BaugruppeID,BaugruppeName) VALUES(@FID,@ID,@Bez)"
            sqlCmd.Parameters.Add("@FID", SqlDbType.Int)
            sqlCmd.Parameters.Add("@ID", SqlDbType.Int)
            sqlCmd.Parameters.Add("@Bez", SqlDbType.VarChar, 250)
            tab = OpenQuelle(cnAc, "tabBaugruppe")
            For Each row In tab.Rows
                sqlCmd.Parameters("@FID").Value = row.Item("FID_KapitelID")
                sqlCmd.Parameters("@ID").Value = row.Item("BaugruppeID")
                sqlCmd.Parameters("@Bez").Value = row.Item("BaugruppeName")
                sqlCmd.ExecuteNonQuery()
            Next

            'Bauelement
            Quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM RALDEREL_tabBauelement")
            sqlCmd.Parameters.Clear()
            sqlCmd.CommandText = "INSERT INTO RALDEREL_tabBauelement(FID_KapitelID,FID_BaugruppeID,BauelementID,BauelementName) VALUES(@FID1,@FID2,@ID,@Bez)"
            sqlCmd.Parameters.Add("@FID1", SqlDbType.Int)
            sqlCmd.Parameters.Add("@FID2", SqlDbType.Int)
            sqlCmd.Parameters.Add("@ID", SqlDbType.Int)
            sqlCmd.Parameters.Add("@Bez", SqlDbType.VarChar, 250)
            tab = OpenQuelle(cnAc, "tabBauelement")
            For Each row In tab.Rows
                sqlCmd.Parameters("@FID1").Value = row.Item("FID_KapitelID")
                sqlCmd.Parameters("@FID2").Value = row.Item("FID_BaugruppeID")
                sqlCmd.Parameters("@ID").Value = row.Item("BauelementID")
                sqlCmd.Parameters("@Bez").Value = row.Item("BauelementName")
                sqlCmd.ExecuteNonQuery()
            Next

            'Leistung
            Quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM RALDEREL_tabLeistung")
            sqlCmd.Parameters.Clear()
            sqlCmd.CommandText = "INSERT INTO RALDEREL_tabLeistung(FID_KapitelID,FID_BaugruppeID,FID_BauelementID,LeistungID,LeistungText,Ausführung,Zyklus,Lohnminuten) VALUES(@FID1,@FID2,@FID3,@ID,@Bez,@Ausf,@Zyk,@LM)"
            sqlCmd.Parameters.Add("@FID1", SqlDbType.Int)
            sqlCmd.Parameters.Add("@FID2", SqlDbType.Int)
            sqlCmd.Parameters.Add("@FID3", SqlDbType.Int)
            sqlCmd.Parameters.Add("@ID", SqlDbType.Int)
            sqlCmd.Parameters.Add("@Bez", SqlDbType.VarChar, 250)
            sqlCmd.Parameters.Add("@Ausf", SqlDbType.VarChar, 50)
            sqlCmd.Parameters.Add("@Zyk", SqlDbType.Int)
            sqlCmd.Parameters.Add("@LM", SqlDbType.Float)
            tab = OpenQuelle(cnAc, "tabLeistung")
            For Each row In tab.Rows
                sqlCmd.Parameters("@FID1").Value = row.Item("FID_KapitelID")
                sqlCmd.Parameters("@FID2").Value = row.Item("FID_BaugruppeID")
                sqlCmd.Parameters("@FID3").Value = row.Item("FID_BauelementID")
                sqlCmd.Parameters("@ID").Value = row.Item("LeistungID")
                sqlCmd.Parameters("@Bez").Value = row.Item("LeistungText")
                sqlCmd.Parameters("@Ausf").Value = row.Item("Ausführung")
                ' Numeric Zyklus values are copied as they are. Text values are turned into a
                ' TypZyklus member.
                If IsNumeric(row.Item("Zyklus")) Then
                    sqlCmd.Parameters("@Zyk").Value = row.Item("Zyklus")
                Else
                    ' For example, "2 Wochen" becomes TypZyklus.Alle2Wochen. Because comparison is
                    ' case-insensitive, "2 wochen" matches too. Both the "2 Moante" and "2 Monate"
                    ' spellings give Alle2Monate. Text that matches none of the cases, such as "5
                    ' Tage", stores 0.
                    Select Case row.Item("zyklus").ToString
                        Case "1 Woche"
                            sqlCmd.Parameters("@Zyk").Value = clsRALDERELDatenzugriff.TypZyklus.Alle1Wochen
                        Case "2 Wochen"
                            sqlCmd.Parameters("@Zyk").Value = clsRALDERELDatenzugriff.TypZyklus.Alle2Wochen
                        Case "4 Wochen"
                            sqlCmd.Parameters("@Zyk").Value = clsRALDERELDatenzugriff.TypZyklus.Alle4Wochen
                        Case "1 Monat"
                            sqlCmd.Parameters("@Zyk").Value = clsRALDERELDatenzugriff.TypZyklus.Alle1Monate
                        Case "2 Moante", "2 Monate"
                            sqlCmd.Parameters("@Zyk").Value = clsRALDERELDatenzugriff.TypZyklus.Alle2Monate
                        Case "3 Monate"
                            sqlCmd.Parameters("@Zyk").Value = clsRALDERELDatenzugriff.TypZyklus.Alle3Monate
                        Case "6 Monate"
                            sqlCmd.Parameters("@Zyk").Value = clsRALDERELDatenzugriff.TypZyklus.Alle6Monate
                        Case "9 Monate"
                            sqlCmd.Parameters("@Zyk").Value = clsRALDERELDatenzugriff.TypZyklus.Alle9Monate
                        Case "12 Monate"
                            sqlCmd.Parameters("@Zyk").Value = clsRALDERELDatenzugriff.TypZyklus.Alle12Monate
                        Case "18 Monate"
                            sqlCmd.Parameters("@Zyk").Value = clsRALDERELDatenzugriff.TypZyklus.Alle18Monate
                        Case "24 Monate"
                            sqlCmd.Parameters("@Zyk").Value = clsRALDERELDatenzugriff.TypZyklus.Alle24Monate
                        Case Else
                            sqlCmd.Parameters("@Zyk").Value = 0
                    End Select
                End If
                ' Lohnminuten goes into a Float parameter, so fractional minutes are kept.
                sqlCmd.Parameters("@LM").Value = row.Item("Lohnminuten")
                sqlCmd.ExecuteNonQuery()
            Next

            cnAc.Close()
            sqlCmd.Parameters.Clear()
            ' This statement has no WHERE clause, so every row of RALDEREL_tabLeistungLohnminuten
            ' is marked IstGrundWert=1.
            sqlCmd.CommandText = "UPDATE RALDEREL_tabLeistungLohnminuten SET IstGrundWert=1"
            sqlCmd.ExecuteNonQuery()

            Me.Cursor = Cursors.Default
            ' Setting the flag means the next copy shows the data-loss warning before anything is
            ' deleted.
            Reg.SetRootKey(Reg.RegKey.UseSQLServer, "1")
        End If
    End Sub

    ''' <summary>
    ''' Returns a filled DataTable with every column of the named Access table. The connection must
    ''' already be open.
    ''' </summary>
    Private Function OpenQuelle(ByVal cn As System.Data.OleDb.OleDbConnection, ByVal QuellTabelle As String) As DataTable
        ' The brackets let Access accept table names that contain spaces or reserved words. Here
        ' it is only called with fixed table names.
        Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM [" & QuellTabelle & "]", cn)
        Dim tab As New DataTable
        ' DataTable.Load reads the reader to the end, so the rows are fully in memory when the
        ' function returns.
        tab.Load(cmd.ExecuteReader)
        Return tab
    End Function

End Class
