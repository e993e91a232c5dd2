' Saves edits to a four-level catalogue of Kapitel, Baugruppe, Bauelement and Leistung rows, with
' their Unterteilung and Qualifikation rows, in SQL Server tables prefixed RALDEREL_. The
' constructor builds instance SqlCommand objects once, each with fixed SQL and named parameters,
' and all of them share one connection from SqlConnect.GetSqlConNeu. Each instance method only
' fills in parameter values and calls ExecuteNonQuery. The Shared methods need no instance: they
' either build SQL text by concatenation and pass it to SqlConnect.RunSql, or hand the work to
' clsRALDERELKapitelUnterteilung.Add. Unterteilung rows are found by their own TeilID, while base
' rows are matched by their ID together with the IDs of each parent level.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports System.Windows.Forms

Public Class clsRALDERELDatenzugriff

    ''' <summary>
    ''' Stores a repeat interval as one integer: a weekly interval is 100 plus the number of weeks
    ''' and a monthly one is 1000 plus the number of months. For example, Alle2Wochen = 100 + 2 =
    ''' 102 and Alle18Monate = 1000 + 18 = 1018. Integer division by 1000 gives 1 for months (1018 \
    ''' 1000 = 1) and 0 for weeks, and the remainder gives the count; 0 means no cycle is set.
    ''' </summary>
    Public Enum TypZyklus
        NichtFestgelegt = 0
        Alle1Wochen = 101
        Alle2Wochen = 102
        Alle4Wochen = 104
        Alle1Monate = 1001
        Alle2Monate = 1002
        Alle3Monate = 1003
        Alle6Monate = 1006
        Alle9Monate = 1009
        Alle12Monate = 1012
        Alle18Monate = 1018
        Alle24Monate = 1024
    End Enum


    ''' <summary>
    ''' One prepared command per statement, built once in the constructor and reused by the instance
    ''' methods. Each command keeps its parameter values between calls, so two threads sharing one
    ''' instance would overwrite each other's values.
    ''' </summary>
    Private objCmdUpdateKapitel As New SqlCommand()
    Private objCmdUpdateKapitelUnterteilung As New SqlCommand()
    Private objCmdUpdateBaugruppe As New SqlCommand()
    Private objCmdUpdateBaugruppeUnterteilung As New SqlCommand()
    Private objCmdUpdateBauelement As New SqlCommand()
    Private objCmdUpdateBauelementUnterteilung As New SqlCommand()
    Private objCmdUpdateLeistung As New SqlCommand()
    Private objCmdInsertBauelementQuali As New SqlCommand()
    Private objCmdInsertLeistungQuali As New SqlCommand()

    ''' <summary>
    ''' Only the first command gets a connection from SqlConnect.GetSqlConNeu; every other command
    ''' is given that same connection object. The constructor itself never calls Open, and
    ''' ExecuteNonQuery throws unless the connection is open when an instance method runs.
    ''' </summary>
    Public Sub New()
        objCmdUpdateKapitel.Connection = SqlConnect.GetSqlConNeu()
        objCmdUpdateKapitel.CommandType = System.Data.CommandType.Text
        objCmdUpdateKapitel.CommandText = "UPDATE RALDEREL_tabKapitel SET KapitelName=@KapitelName WHERE KapitelID=@KapitelID"
        ' SqlClient binds parameters by name, so it does not matter that they are added in a
        ' different order from the SQL text. The names given here must match the names the Update
        ' and Add methods use to look them up.
        objCmdUpdateKapitel.Parameters.Add("@KapitelID", SqlDbType.Int)
        objCmdUpdateKapitel.Parameters.Add("@KapitelName", SqlDbType.VarChar, 250)

        objCmdUpdateKapitelUnterteilung.Connection = objCmdUpdateKapitel.Connection
        objCmdUpdateKapitelUnterteilung.CommandType = System.Data.CommandType.Text
        objCmdUpdateKapitelUnterteilung.CommandText = "UPDATE RALDEREL_tabKapitelUnterteilung SET Bezeichnung=@Bezeichnung WHERE KapitelTeilID=@KapitelTeilID"
        objCmdUpdateKapitelUnterteilung.Parameters.Add("@KapitelTeilID", SqlDbType.Int)
        objCmdUpdateKapitelUnterteilung.Parameters.Add("@Bezeichnung", SqlDbType.VarChar, 250)

        objCmdUpdateBaugruppe.Connection = objCmdUpdateKapitel.Connection
        objCmdUpdateBaugruppe.CommandType = System.Data.CommandType.Text
        objCmdUpdateBaugruppe.CommandText = "UPDATE RALDEREL_tabBaugruppe SET BaugruppeName=@BaugruppeName WHERE FID_KapitelID=@FID_KapitelID AND BaugruppeID=@BaugruppeID"
        objCmdUpdateBaugruppe.Parameters.Add("@FID_KapitelID", SqlDbType.Int)
        objCmdUpdateBaugruppe.Parameters.Add("@BaugruppeID", SqlDbType.Int)
        objCmdUpdateBaugruppe.Parameters.Add("@BaugruppeName", SqlDbType.VarChar, 250)

        objCmdUpdateBaugruppeUnterteilung.Connection = objCmdUpdateKapitel.Connection
        objCmdUpdateBaugruppeUnterteilung.CommandType = System.Data.CommandType.Text
        objCmdUpdateBaugruppeUnterteilung.CommandText = "UPDATE RALDEREL_tabBaugruppeUnterteilung SET Bezeichnung=@Bezeichnung WHERE BaugruppeTeilID=@BaugruppeTeilID"
        objCmdUpdateBaugruppeUnterteilung.Parameters.Add("@BaugruppeTeilID", SqlDbType.Int)
        objCmdUpdateBaugruppeUnterteilung.Parameters.Add("@Bezeichnung", SqlDbType.VarChar, 250)

        objCmdUpdateBauelement.Connection = objCmdUpdateKapitel.Connection
        objCmdUpdateBauelement.CommandType = System.Data.CommandType.Text
        objCmdUpdateBauelement.CommandText = "UPDATE RALDEREL_tabBauelement SET BauelementName=@BauelementName WHERE FID_KapitelID=@FID_KapitelID AND FID_BaugruppeID=@FID_BaugruppeID AND BauelementID=@BauelementID"
        objCmdUpdateBauelement.Parameters.Add("@FID_KapitelID", SqlDbType.Int)
        objCmdUpdateBauelement.Parameters.Add("@FID_BaugruppeID", SqlDbType.Int)
        objCmdUpdateBauelement.Parameters.Add("@BauelementID", SqlDbType.Int)
        objCmdUpdateBauelement.Parameters.Add("@BauelementName", SqlDbType.VarChar, 250)

        objCmdUpdateBauelementUnterteilung.Connection = objCmdUpdateKapitel.Connection
        objCmdUpdateBauelementUnterteilung.CommandType = System.Data.CommandType.Text
        objCmdUpdateBauelementUnterteilung.CommandText = "UPDATE RALDEREL_tabBauelementUnterteilung SET Bezeichnung=@Bezeichnung WHERE BauelementTeilID=@BauelementTeilID"
        objCmdUpdateBauelementUnterteilung.Parameters.Add("@BauelementTeilID", SqlDbType.Int)
        objCmdUpdateBauelementUnterteilung.Parameters.Add("@Bezeichnung", SqlDbType.VarChar, 250)

        objCmdUpdateLeistung.Connection = objCmdUpdateKapitel.Connection
        objCmdUpdateLeistung.CommandType = System.Data.CommandType.Text
        ' Sets all six data columns in one statement and finds the row by the three TeilIDs plus
        ' LeistungID. Ausführung is sent as VarChar(50), Zyklus as Int, both flags as Bit and the
        ' minute values as Float.
        objCmdUpdateLeistung.CommandText = "UPDATE RALDEREL_tabLeistungLohnminuten SET Ausführung=@Ausführung,Zyklus=@Zyklus,LohnminutenAbsolut=@LohnminutenAbsolut,Lohnminuten=@Lohnminuten,FaktorGrundLohnminuten=@FaktorGrundLohnminuten,IstGrundwert=@IstGrundwert WHERE KapitelTeilID=@KapitelTeilID AND BaugruppeTeilID=@BaugruppeTeilID AND BauelementTeilID=@BauelementTeilID AND LeistungID=@LeistungID"
        objCmdUpdateLeistung.Parameters.Add("@KapitelTeilID", SqlDbType.Int)
        objCmdUpdateLeistung.Parameters.Add("@BaugruppeTeilID", SqlDbType.Int)
        objCmdUpdateLeistung.Parameters.Add("@BauelementTeilID", SqlDbType.Int)
        objCmdUpdateLeistung.Parameters.Add("@LeistungID", SqlDbType.Int)
        objCmdUpdateLeistung.Parameters.Add("@Ausführung", SqlDbType.VarChar, 50)
        objCmdUpdateLeistung.Parameters.Add("@Zyklus", SqlDbType.Int)
        objCmdUpdateLeistung.Parameters.Add("@LohnminutenAbsolut", SqlDbType.Bit)
        objCmdUpdateLeistung.Parameters.Add("@Lohnminuten", SqlDbType.Float)
        objCmdUpdateLeistung.Parameters.Add("@FaktorGrundLohnminuten", SqlDbType.Float)
        objCmdUpdateLeistung.Parameters.Add("@IstGrundwert", SqlDbType.Bit)


        ' The two insert commands leave CommandType at its default, which is Text, so they run the
        ' same way as the update commands above.
        objCmdInsertBauelementQuali.Connection = objCmdUpdateKapitel.Connection
        objCmdInsertBauelementQuali.CommandText = "INSERT INTO RALDEREL_tabBauelementQualifikation(BauelementTeilID,QualiID,PreisProLohnMinute,PreisProLohnMinuteAbsolut,PreisProLohnMinuteMulti,IstGrundWert) VALUES(@BauelementTeilID,@QualiID,@PreisProLohnMinute,@PreisProLohnMinuteAbsolut,@PreisProLohnMinuteMulti,@IstGrundWert)"
        objCmdInsertBauelementQuali.Parameters.Add("@BauelementTeilID", SqlDbType.Int)
        objCmdInsertBauelementQuali.Parameters.Add("@QualiID", SqlDbType.Int)
        objCmdInsertBauelementQuali.Parameters.Add("@PreisProLohnMinute", SqlDbType.Float)
        objCmdInsertBauelementQuali.Parameters.Add("@PreisProLohnMinuteAbsolut", SqlDbType.Bit)
        objCmdInsertBauelementQuali.Parameters.Add("@PreisProLohnMinuteMulti", SqlDbType.Float)
        objCmdInsertBauelementQuali.Parameters.Add("@IstGrundwert", SqlDbType.Bit)

        objCmdInsertLeistungQuali.Connection = objCmdUpdateKapitel.Connection
        objCmdInsertLeistungQuali.CommandText = "INSERT INTO RALDEREL_tabLeistungLohnminutenQualifikation(KapitelTeilID,BaugruppeTeilID,BauelementTeilID,LeistungID,QualiID,PreisProLohnMinute,PreisProLohnMinuteAbsolut,PreisProLohnMinuteMulti,IstGrundWert) VALUES(@KapitelTeilID,@BaugruppeTeilID,@BauelementTeilID,@LeistungID,@QualiID,@PreisProLohnMinute,@PreisProLohnMinuteAbsolut,@PreisProLohnMinuteMulti,@IstGrundWert)"
        objCmdInsertLeistungQuali.Parameters.Add("@KapitelTeilID", SqlDbType.Int)
        objCmdInsertLeistungQuali.Parameters.Add("@BaugruppeTeilID", SqlDbType.Int)
        objCmdInsertLeistungQuali.Parameters.Add("@BauelementTeilID", SqlDbType.Int)
        objCmdInsertLeistungQuali.Parameters.Add("@LeistungID", SqlDbType.Int)
        objCmdInsertLeistungQuali.Parameters.Add("@QualiID", SqlDbType.Int)
        objCmdInsertLeistungQuali.Parameters.Add("@PreisProLohnMinute", SqlDbType.Float)
        objCmdInsertLeistungQuali.Parameters.Add("@PreisProLohnMinuteAbsolut", SqlDbType.Bit)
        objCmdInsertLeistungQuali.Parameters.Add("@PreisProLohnMinuteMulti", SqlDbType.Float)
        objCmdInsertLeistungQuali.Parameters.Add("@IstGrundwert", SqlDbType.Bit)

    End Sub

#Region "Kapitel"

    ''' <summary>
    ''' Renames one Kapitel by its ID. The row count from ExecuteNonQuery is discarded, so an ID
    ''' that matches no row changes nothing and raises no error.
    ''' </summary>
    Public Sub UpdateKapitel(ByVal KapitelID As Integer, ByVal KapitelNameNeu As String)
        objCmdUpdateKapitel.Parameters("@KapitelID").Value = KapitelID
        objCmdUpdateKapitel.Parameters("@KapitelName").Value = KapitelNameNeu
        objCmdUpdateKapitel.ExecuteNonQuery()
    End Sub

#End Region 'Kapitel

#Region "KapitelUnterteilung"

    ''' <summary>
    ''' Uses no prepared command; it passes a fresh connection from SqlConnect.GetSqlConNeu to
    ''' clsRALDERELKapitelUnterteilung.Add. ErzeugteKapitelTeilID is handed on by reference, so a
    ''' value stored into it reaches the caller only if Add also declares that parameter ByRef. When
    ''' no Bezeichnung is given, the row is named "neue Unterteilung".
    ''' </summary>
    Public Shared Sub AddKapitelUnterteilung(ByVal KapitelID As Integer, ByRef ErzeugteKapitelTeilID As Integer _
                                             , Optional ByVal Bezeichnung As String = "neue Unterteilung")
        clsRALDERELKapitelUnterteilung.Add(SqlConnect.GetSqlConNeu(), KapitelID, Bezeichnung, ErzeugteKapitelTeilID)
    End Sub

    ''' <summary>
    ''' Finds the Unterteilung by KapitelTeilID alone, unlike base rows, which also need their
    ''' parent IDs.
    ''' </summary>
    Public Sub UpdateKapitelUnterteilung(ByVal KapitelTeilID As Integer, ByVal BezeichnungNeu As String)
        objCmdUpdateKapitelUnterteilung.Parameters("@KapitelTeilID").Value = KapitelTeilID
        objCmdUpdateKapitelUnterteilung.Parameters("@Bezeichnung").Value = BezeichnungNeu
        objCmdUpdateKapitelUnterteilung.ExecuteNonQuery()
    End Sub

    Public Shared Sub DeleteKapitelUntergruppe(ByVal KapitelTeilID As Integer)
        ' The ID is an Integer, so concatenation yields plain digits; for example, 17 produces
        ' WHERE KapitelTeilID=17.
        SqlConnect.RunSql("DELETE FROM RALDEREL_tabKapitelUnterteilung WHERE KapitelTeilID=" & KapitelTeilID)
    End Sub

#End Region 'KapitelUnterteilung

#Region "Baugruppe"

    ''' <summary>
    ''' Matches on FID_KapitelID and BaugruppeID together, so a Baugruppe with the same BaugruppeID
    ''' under another Kapitel keeps its name.
    ''' </summary>
    Public Sub UpdateBaugruppe(ByVal KapitelID As Integer, ByVal BaugruppeID As Integer, ByVal BaugruppeNameNeu As String)
        objCmdUpdateBaugruppe.Parameters("@FID_KapitelID").Value = KapitelID
        objCmdUpdateBaugruppe.Parameters("@BaugruppeID").Value = BaugruppeID
        objCmdUpdateBaugruppe.Parameters("@BaugruppeName").Value = BaugruppeNameNeu
        objCmdUpdateBaugruppe.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The new row records the parent Kapitel's ID and TeilID plus the BaugruppeID. Its own
    ''' BaugruppeTeilID is not part of the INSERT.
    ''' </summary>
    Public Shared Sub AddBaugruppeUnterteilung(ByVal KapitelID As Integer, ByVal KapitelTeilID As Integer, ByVal BaugruppeID As Integer _
                                               , Optional ByVal Bezeichnung As String = "neue Unterteilung")
        ' Bezeichnung goes into the SQL as a quoted literal. Replace doubles each single quote, so
        ' Tür 'A' becomes 'Tür ''A''' and the literal still ends where intended.
        SqlConnect.RunSql("INSERT INTO RALDEREL_tabBaugruppeUnterteilung(FID_KapitelID,KapitelTeilID,BaugruppeID,Bezeichnung) VALUES(" & KapitelID _
               & "," & KapitelTeilID & "," & BaugruppeID & ",'" & Replace(Bezeichnung, "'", "''") & "')")

        ' Read after the INSERT, so the new row is already included in the maximum.
        Dim iBaugruppeTeilID As Integer = CInt(SqlConnect.DMax("BaugruppeTeilID", "RALDEREL_tabBaugruppeUnterteilung", ""))
        Debug.Print("SELECT RALDEREL_tabKapitelUnterteilung.KapitelTeilID, inserted.BaugruppeTeilID, RALDEREL_tabLeistungLohnminuten.BauelementTeilID, RALDEREL_tabLeistungLohnminuten.LeistungID, RALDEREL_tabLeistungLohnminuten.Ausführung,RALDEREL_tabLeistungLohnminuten.Zyklus, 1 AS LohnminutenAbsolut, RALDEREL_tabLeistungLohnminuten.LohnMinuten,1 AS FaktorGrundLohnminuten, 0 AS IstGrundwert " _
                  & "FROM (RALDEREL_tabBaugruppeUnterteilung INNER JOIN RALDEREL_tabKapitelUnterteilung ON RALDEREL_tabBaugruppeUnterteilung.FID_KapitelID=RALDEREL_tabKapitelUnterteilung.KapitelID) INNER JOIN RALDEREL_tabLeistungLohnminuten ON RALDEREL_tabKapitelUnterteilung.KapitelTeilID=RALDEREL_tabLeistungLohnminuten.KapitelTeilID " _
                  & "WHERE RALDEREL_tabLeistungLohnminuten.IstGrundwert<>0 AND RALDEREL_tabBaugruppeUnterteilung.BaugruppeTeilID=" & iBaugruppeTeilID)
    End Sub

    Public Shared Sub DeleteBaugruppeUntergruppe(ByVal BaugruppeTeilID As Integer)
        ' This statement deletes only from RALDEREL_tabBaugruppeUnterteilung.
        SqlConnect.RunSql("DELETE FROM RALDEREL_tabBaugruppeUnterteilung WHERE BaugruppeTeilID=" & BaugruppeTeilID)
    End Sub

    ''' <summary>
    ''' Like UpdateKapitelUnterteilung, this finds the row by its TeilID alone.
    ''' </summary>
    Public Sub UpdateBaugruppeUnterteilung(ByVal BaugruppeTeilID As Integer, ByVal BezeichnungNeu As String)
        objCmdUpdateBaugruppeUnterteilung.Parameters("@BaugruppeTeilID").Value = BaugruppeTeilID
        objCmdUpdateBaugruppeUnterteilung.Parameters("@Bezeichnung").Value = BezeichnungNeu
        objCmdUpdateBaugruppeUnterteilung.ExecuteNonQuery()
    End Sub

#End Region 'Baugruppe

#Region "Bauelement"

    ''' <summary>
    ''' Inserts the Bauelement with exactly the WunschBauelementID given, so the caller chooses the
    ''' key; the statement runs through SqlConnect.RunSql.
    ''' </summary>
    Public Shared Sub AddBauelement(ByVal objCon As SqlConnection, ByVal AlleGrundUnterteilungenÜbernehmen As Boolean, ByVal KapitelID As Integer _
                                    , ByVal BaugruppeID As Integer, ByVal WunschBauelementID As Integer, ByVal Bezeichnung As String)
        SqlConnect.RunSql("INSERT INTO RALDEREL_tabBauelement(FID_KapitelID,FID_BaugruppeID,BauelementID,BauelementName) VALUES(" & KapitelID _
               & "," & BaugruppeID & "," & WunschBauelementID & ",'" & Replace(Bezeichnung, "'", "''") & "')")
    End Sub

    ''' <summary>
    ''' Needs all three IDs because the WHERE clause matches FID_KapitelID, FID_BaugruppeID and
    ''' BauelementID together; a row is renamed only when all three agree.
    ''' </summary>
    Public Sub UpdateBauelement(ByVal KapitelID As Integer, ByVal BaugruppeID As Integer, ByVal BauelementID As Integer, ByVal BauelementNameNeu As String)
        objCmdUpdateBauelement.Parameters("@FID_KapitelID").Value = KapitelID
        objCmdUpdateBauelement.Parameters("@FID_BaugruppeID").Value = BaugruppeID
        objCmdUpdateBauelement.Parameters("@BauelementID").Value = BauelementID
        objCmdUpdateBauelement.Parameters("@BauelementName").Value = BauelementNameNeu
        objCmdUpdateBauelement.ExecuteNonQuery()
    End Sub

    Public Sub UpdateBauelementUnterteilung(ByVal BauelementTeilID As Integer, ByVal BezeichnungNeu As String)
        objCmdUpdateBauelementUnterteilung.Parameters("@BauelementTeilID").Value = BauelementTeilID
        objCmdUpdateBauelementUnterteilung.Parameters("@Bezeichnung").Value = BezeichnungNeu
        objCmdUpdateBauelementUnterteilung.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Stores both the ID and the TeilID of the Kapitel and Baugruppe parents, plus the
    ''' BauelementID, which ties the new Unterteilung to one specific Kapitel and Baugruppe
    ''' Unterteilung. Quotes in Bezeichnung are doubled the same way as in AddBaugruppeUnterteilung.
    ''' </summary>
    Public Shared Sub AddBauelementUnterteilung(ByVal KapitelID As Integer, ByVal KapitelTeilID As Integer, ByVal BaugruppeID As Integer _
                                                , ByVal BaugruppeTeilID As Integer, ByVal BauelementID As Integer, Optional ByVal Bezeichnung As String = "neue Unterteilung")
        SqlConnect.RunSql("INSERT INTO RALDEREL_tabBauelementUnterteilung(FID_KapitelID,KapitelTeilID,FID_BaugruppeID,BaugruppeTeilID,BauelementID,Bezeichnung) VALUES(" & KapitelID _
               & "," & KapitelTeilID & "," & BaugruppeID & "," & BaugruppeTeilID & "," & BauelementID & ",'" & Replace(Bezeichnung, "'", "''") & "')")
    End Sub

    ''' <summary>
    ''' Each call sends one INSERT without checking for an existing row, so calling twice with the
    ''' same BauelementTeilID and QualiID asks for two rows. Booleans are sent as Bit (True becomes
    ''' 1) and prices as Float.
    ''' </summary>
    Public Sub AddBauelementQualifikation(ByVal BauelementTeilID As Integer, ByVal QualiID As Integer, ByVal PreisProLohnMinute As Double _
                                          , ByVal PreisProLohnMinuteAbsolut As Boolean, ByVal PreisProLohnminuteMulti As Double, ByVal IstGrundwert As Boolean)
        objCmdInsertBauelementQuali.Parameters("@BauelementTeilID").Value = BauelementTeilID
        objCmdInsertBauelementQuali.Parameters("@QualiID").Value = QualiID
        objCmdInsertBauelementQuali.Parameters("@PreisProLohnMinute").Value = PreisProLohnMinute
        objCmdInsertBauelementQuali.Parameters("@PreisProLohnMinuteAbsolut").Value = PreisProLohnMinuteAbsolut
        objCmdInsertBauelementQuali.Parameters("@PreisProLohnMinuteMulti").Value = PreisProLohnminuteMulti
        objCmdInsertBauelementQuali.Parameters("@IstGrundwert").Value = IstGrundwert
        objCmdInsertBauelementQuali.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Follows the same pattern as AddBauelementQualifikation, but the row belongs to a Leistung
    ''' identified by the three TeilIDs plus LeistungID, the same key UpdateLeistung uses.
    ''' </summary>
    Public Sub AddLeistungQualifikation(ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer, ByVal QualiID As Integer, ByVal PreisProLohnMinute As Double, ByVal PreisProLohnMinuteAbsolut As Boolean, ByVal PreisProLohnminuteMulti As Double, ByVal IstGrundwert As Boolean)
        objCmdInsertLeistungQuali.Parameters("@KapitelTeilID").Value = KapitelTeilID
        objCmdInsertLeistungQuali.Parameters("@BaugruppeTeilID").Value = BaugruppeTeilID
        objCmdInsertLeistungQuali.Parameters("@BauelementTeilID").Value = BauelementTeilID
        objCmdInsertLeistungQuali.Parameters("@LeistungID").Value = LeistungID
        objCmdInsertLeistungQuali.Parameters("@QualiID").Value = QualiID
        objCmdInsertLeistungQuali.Parameters("@PreisProLohnMinute").Value = PreisProLohnMinute
        objCmdInsertLeistungQuali.Parameters("@PreisProLohnMinuteAbsolut").Value = PreisProLohnMinuteAbsolut
        objCmdInsertLeistungQuali.Parameters("@PreisProLohnMinuteMulti").Value = PreisProLohnminuteMulti
        objCmdInsertLeistungQuali.Parameters("@IstGrundwert").Value = IstGrundwert
        objCmdInsertLeistungQuali.ExecuteNonQuery()
    End Sub

    Public Shared Sub DeleteBauelementUntergruppe(ByVal BauelementTeilID As Integer)
        ' This statement deletes only from RALDEREL_tabBauelementUnterteilung.
        SqlConnect.RunSql("DELETE FROM RALDEREL_tabBauelementUnterteilung WHERE BauelementTeilID=" & BauelementTeilID)
    End Sub

#End Region 'Bauelement

#Region "Leistung"

    ''' <summary>
    ''' Overwrites every data column on each call. A caller that only wants to change Zyklus must
    ''' still pass the current Ausführung, minute values, factor and flags, or they are replaced.
    ''' Zyklus is written as a plain Integer, so a converted TypZyklus value such as Alle3Monate
    ''' arrives as 1003.
    ''' </summary>
    Public Sub UpdateLeistung(ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer, ByVal Ausführung As String, ByVal Zyklus As Integer, ByVal LohnminutenAbsolut As Boolean, ByVal Lohnminuten As Double, ByVal FaktorGrundLohnminuten As Double, ByVal IstGrundwert As Boolean)
        objCmdUpdateLeistung.Parameters("@KapitelTeilID").Value = KapitelTeilID
        objCmdUpdateLeistung.Parameters("@BaugruppeTeilID").Value = BaugruppeTeilID
        objCmdUpdateLeistung.Parameters("@BauelementTeilID").Value = BauelementTeilID
        objCmdUpdateLeistung.Parameters("@LeistungID").Value = LeistungID
        objCmdUpdateLeistung.Parameters("@Ausführung").Value = Ausführung
        objCmdUpdateLeistung.Parameters("@Zyklus").Value = Zyklus
        objCmdUpdateLeistung.Parameters("@LohnminutenAbsolut").Value = LohnminutenAbsolut
        objCmdUpdateLeistung.Parameters("@Lohnminuten").Value = Lohnminuten
        objCmdUpdateLeistung.Parameters("@FaktorGrundLohnminuten").Value = FaktorGrundLohnminuten
        objCmdUpdateLeistung.Parameters("@IstGrundwert").Value = IstGrundwert
        objCmdUpdateLeistung.ExecuteNonQuery()
    End Sub

#End Region 'Leistung

End Class
