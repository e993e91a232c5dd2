' Exports the working-time models held in this collection to an outside system. There are two
' routes: one multi-row INSERT into the Import_AZM table, or one web-service call that carries an
' array of AZMI records. For each model, ExportAZModellDaten loads one row through the
' ZeitErf_AZModellLikeVorbe stored procedure and works out each day's hours from that day's begin
' and end times through GetDateDiff. It then copies the day and time-slot columns into the target
' layout. The VelbefenWebservice setting picks the route, and the button argument and the
' automatic project/Regie settings decide whether anything is sent. The two fields supply the
' target connection, the existence check, the service client and its login.
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

''' <summary>
''' Because the class inherits Collection(Of ZeitErfVelbefenAZModellDaten), Items is the list that
''' callers filled through Add. Its order is the order of the VALUES tuples on the SQL route and of
''' the array slots on the service route. Items may hold Nothing: the service route checks for it,
''' but the SQL route reads AzModell.AZNummer directly.
''' </summary>
Public Class ZeitErfVelbefenAZModellCollection
    Inherits Collection(Of ZeitErfVelbefenAZModellDaten)

    ''' <summary>
    ''' Each collection instance creates its own helper. The SQL route uses it twice: GetConnection
    ''' supplies the connection for the final INSERT, and DCount checks whether a model's ID already
    ''' exists in Import_AZM.
    ''' </summary>
    Private VelbefenConnectin As New ZeitErfVelbefenConnect()
    ''' <summary>
    ''' Used only on the web-service route, where it hands out both the SOAP client and the login
    ''' object passed with every InsertEvrovanAZM call.
    ''' </summary>
    Private VelbefenServiceProvider As New ServiceProvider

    ''' <summary>
    ''' Exports every model in the collection by one of two paths, chosen by the VelbefenWebservice
    ''' setting. button True marks a manual export. With False, models are sent only when automatic
    ''' project or Regie export is switched on.
    ''' </summary>
    Function ExportAZModellDaten(Optional ByVal button As Boolean = False) As Boolean
        ' Any setting value other than "1" selects the direct SQL insert. "1" selects the web
        ' service, and "1" is also the value passed as the setting's default. The comparison is on
        ' strings, so "01" or " 1" counts as not "1" and takes the SQL route.
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
            ' The connection is only fetched here. It is opened later, and only when at least one
            ' tuple was built, so an export with nothing new never touches the target database.
            Dim AzModellConncetion As SqlClient.SqlConnection = VelbefenConnectin.GetConnection()
            ' The column list holds 163 names: ID and Name, then five columns per weekday (Tag,
            ' Beg, End, Pau, Std) for seven days, which makes 35, then 126 slot columns, which are
            ' six slots of begin/end/pause for each of seven days. The MFZ/MOZ/DIZ/.../SFZ
            ' prefixes are the target's names and are used as they stand. Every tuple appended
            ' below must list exactly 163 values in this order, or the server rejects the
            ' statement.
            Dim InsertTextModell As String = "INSERT INTO Import_AZM" & _
            " (ID, Name, MoTag, MoBeg, MoEnd, MoPau, MoStd, DiTag, DiBeg, DiEnd, DiPau, DiStd, MiTag, MiBeg, MiEnd, MiPau, MiStd, DoTag, DoBeg, DoEnd, DoPau, DoStd, FrTag, FrBeg, FrEnd, FrPau, FrStd, SaTag, SaBeg, SaEnd, SaPau, SaStd, SoTag, SoBeg, SoEnd, SoPau, SoStd," & _
            "MFZ1B, MFZ1E, MFZ1P, MFZ2B, MFZ2E, MFZ2P, MFZ3B, MFZ3E, MFZ3P, MFZ4B, MFZ4E, MFZ4P, " & _
            "MOZ5B, MOZ5E, MOZ5P, MOZ6B, MOZ6E, MOZ6P, DIZ1B, DIZ1E, DIZ1P, DIZ2B, DIZ2E, DIZ2P, " & _
            "DIZ3B, DIZ3E, DIZ3P, DIZ4B, DIZ4E, DIZ4P, DIZ5B, DIZ5E, DIZ5P, DIZ6B, DIZ6E, DIZ6P, " & _
            "MIZ1B, MIZ1E, MIZ1P, MIZ2B, MIZ2E, MIZ2P, MIZ3B, MIZ3E, MIZ3P, MIZ4B, MIZ4E, MIZ4P, " & _
            "MIZ5B, MIZ5E, MIZ5P, MIZ6B, MIZ6E, MIZ6P, DOZ1B, DOZ1E, DOZ1P, DOZ2B, DOZ2E, DOZ2P, " & _
            "DOZ3B, DOZ3E, DOZ3P, DOZ4B, DOZ4E, DOZ4P, DOZ5B, DOZ5E, DOZ5P, DOZ6B, DOZ6E, DOZ6P, " & _
            "FRZ1B, FRZ1E, FRZ1P, FRZ2B, FRZ2E, FRZ2P, FRZ3B, FRZ3E, FRZ3P, FRZ4B, FRZ4E, FRZ4P, " & _
            "FRZ5B, FRZ5E, FRZ5P, FRZ6B, FRZ6E, FRZ6P, SZ1B, SZ1E, SZ1P, SZ2B, SZ2E, SZ2P, " & _
            "SZ3B, SZ3E, SZ3P, SZ4B, SZ4E, SZ4P, SZ5B, SZ5E, SZ5P, SZ6B, SZ6E, SZ6P, " & _
            "SFZ1B, SFZ1E, SFZ1P, SFZ2B, SFZ2E, SFZ2P, SFZ3B, SFZ3E, SFZ3P, SFZ4B, SFZ4E, SFZ4P, " & _
            "SFZ5B, SFZ5E, SFZ5P, SFZ6B, SFZ6E, SFZ6P) VALUES "
            ' Counts the tuples appended so far. It decides whether a separating comma is needed
            ' and whether the INSERT is sent at all.
            Dim Values As Integer = 0
            ' For Each goes over Items without a Nothing check, so a Nothing entry stops the
            ' export with an exception at the first member access.
            For Each AzModell As ZeitErfVelbefenAZModellDaten In Items
                ' Asks the target table, through the DCount helper with the criterion ID =
                ' AZNummer, how many rows already carry this model's number. The criterion is
                ' plain text built from the integer, for example "ID = 12".
                Dim RecCount As Integer = VelbefenConnectin.DCount("ID", "Import_AZM", "ID = " & AzModell.AZNummer)
                ' Only models with a non-negative number that are not yet in Import_AZM are
                ' exported. For example, number 12 with one existing row is skipped, and number -1
                ' is always skipped. Nothing is inserted before the loop ends, so two items with
                ' the same new number both pass this check and both end up in the statement.
                If AzModell.AZNummer >= 0 And RecCount <= 0 Then
                    ' The source row is read fresh from the time-tracking database for every
                    ' model. The data object itself supplies only AZNummer and Name.
                    Dim ModellTable As New DataTable
                    Dim ModelReader As SqlClient.SqlDataReader
                    Dim AZModelCmd As New SqlClient.SqlCommand
                    ' This is a different connection from the target one fetched above: source and
                    ' target are read and written separately. ExecuteReader needs an open
                    ' connection, so this line relies on GetSqlCon returning one that is already
                    ' open.
                    AZModelCmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
                    AZModelCmd.CommandText = "ZeitErf_AZModellLikeVorbe"
                    AZModelCmd.CommandType = CommandType.StoredProcedure
                    ' The procedure takes the model number as @WochenID and is expected to return
                    ' one row whose columns match the names read below (MoBeg, Mo1B, and so on).
                    AZModelCmd.Parameters.AddWithValue("@WochenID", AzModell.AZNummer)
                    ModelReader = AZModelCmd.ExecuteReader
                    ' Load reads the reader to its end. All later code works on
                    ' ModellTable.Rows(0), so if the procedure returns no row, the first Rows(0)
                    ' access throws, and this method does not catch it on this route.
                    ModellTable.Load(ModelReader)
                    ' Daily hours are computed from begin and end only; the day's pause value is
                    ' passed through separately and not subtracted. A missing begin or end becomes
                    ' "00:00". For example, MoBeg "08:00" and MoEnd "16:30" give 8.5, and both
                    ' missing give 0.
                    Dim MontagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("MoBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("MoEnd"), "00:00"))
                    Dim DienstagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("DiBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("DiEnd"), "00:00"))
                    Dim MittwochStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("MiBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("MiEnd"), "00:00"))
                    Dim DonnerstagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("DoBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("DoEnd"), "00:00"))
                    Dim FreitagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("FrBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("FrEnd"), "00:00"))
                    Dim SamstagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("SaBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("SaEnd"), "00:00"))
                    Dim SonntagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("SoBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("SoEnd"), "00:00"))

                    ' A comma goes before every tuple except the first, giving "VALUES
                    ' (...),(...)". Values grows only when a tuple is really appended, so if no
                    ' tuple is added in an iteration, no stray comma is left at the end.
                    If Values <> 0 Then
                        InsertTextModell &= ","
                    End If
                    ' A manual export (button True) always appends the model. Otherwise the
                    ' automatic-export settings are checked below.
                    If button Then

                        ' The name's single quotes are doubled so an apostrophe cannot end the SQL
                        ' string literal; for example, Mo's Team becomes 'Mo''s Team'. Begin, end
                        ' and pause values are quoted text. The pause default is "0,00", and any
                        ' "." in it is turned into "," inside the quotes. The hours are written
                        ' unquoted, with any "," turned into ".": on a German culture 8.5 prints
                        ' as "8,5", which would otherwise split into two values and shift every
                        ' later column. Slot pauses go through UtilInt.NZ with default 0 and are
                        ' written unquoted.
                        InsertTextModell &= "(" & AzModell.AZNummer & ",'" & AzModell.Name.Replace("'", "''") & _
                        "','Mon','" & UtilString.NZ(ModellTable.Rows(0)("MoBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("MoEnd"), "00:00") & _
                        "','" & UtilString.NZ(ModellTable.Rows(0)("MoPau"), "0,00").Replace(".", ",") & "'," & MontagStunden.ToString().Replace(",", ".") & _
                        ",'Die','" & UtilString.NZ(ModellTable.Rows(0)("DiBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("DiEnd"), "00:00") & _
                        "','" & UtilString.NZ(ModellTable.Rows(0)("DiPau"), "0,00").Replace(".", ",") & "'," & DienstagStunden.ToString().Replace(",", ".") & _
                        ",'Mit','" & UtilString.NZ(ModellTable.Rows(0)("MiBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("MiEnd"), "00:00") & _
                        "','" & UtilString.NZ(ModellTable.Rows(0)("MiPau"), "0,00").Replace(".", ",") & "'," & MittwochStunden.ToString().Replace(",", ".") & _
                        ",'Don','" & UtilString.NZ(ModellTable.Rows(0)("DoBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("DoEnd"), "00:00") & _
                        "','" & UtilString.NZ(ModellTable.Rows(0)("DoPau"), "0,00").Replace(".", ",") & "'," & DonnerstagStunden.ToString().Replace(",", ".") & _
                        ",'Fre','" & UtilString.NZ(ModellTable.Rows(0)("FrBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("FrEnd"), "00:00") & _
                        "','" & UtilString.NZ(ModellTable.Rows(0)("FrPau"), "0,00").Replace(".", ",") & "'," & FreitagStunden.ToString().Replace(",", ".") & _
                        ",'Sam','" & UtilString.NZ(ModellTable.Rows(0)("SaBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("SaEnd"), "00:00") & _
                        "','" & UtilString.NZ(ModellTable.Rows(0)("SaPau"), "0,00").Replace(".", ",") & "'," & SamstagStunden.ToString().Replace(",", ".") & _
                        ",'Son','" & UtilString.NZ(ModellTable.Rows(0)("SoBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("SoEnd"), "00:00") & _
                        "','" & UtilString.NZ(ModellTable.Rows(0)("SoPau"), "0,00").Replace(".", ",") & "'," & SonntagStunden.ToString().Replace(",", ".") & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo1P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo2P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo3P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo4P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo5P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo6P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Di1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di1P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Di2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di2P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Di3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di3P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Di4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di4P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Di5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di5P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Di6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di6P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi1P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi2P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi3P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi4P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi5P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi6P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Do1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do1P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Do2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do2P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Do3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do3P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Do4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do4P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Do5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do5P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Do6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do6P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr1P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr2P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr3P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr4P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr5P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr6P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa1P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa2P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa3P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa4P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa5P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa6P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("So1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So1P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("So2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So2P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("So3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So3P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("So4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So4P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("So5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So5P"), 0) & _
                        ",'" & UtilString.NZ(ModellTable.Rows(0)("So6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So6P"), 0) & _
                        ")"

                        ' Counted only after the full tuple and its closing parenthesis are in
                        ' place, so the comma logic above stays consistent.
                        Values = Values + 1
                    Else
                        ' Or evaluates both settings every time, and they default to False. If
                        ' neither automatic export is switched on, a non-manual call appends
                        ' nothing, Values stays 0, and no INSERT is sent.
                        If VorgabeBool.GetVorgabewert("automatischerProjektExport", False) Or VorgabeBool.GetVorgabewert("automatischerRegieExport", False) Then
                            ' This tuple is built the same way as the manual one above. Both must
                            ' keep the same 163 values in the same order as the column list, so a
                            ' change to one branch, or to the header, has to be made in all three
                            ' places.
                            InsertTextModell &= "(" & AzModell.AZNummer & ",'" & AzModell.Name.Replace("'", "''") & _
                            "','Mon','" & UtilString.NZ(ModellTable.Rows(0)("MoBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("MoEnd"), "00:00") & _
                            "','" & UtilString.NZ(ModellTable.Rows(0)("MoPau"), "0,00").Replace(".", ",") & "'," & MontagStunden.ToString().Replace(",", ".") & _
                            ",'Die','" & UtilString.NZ(ModellTable.Rows(0)("DiBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("DiEnd"), "00:00") & _
                            "','" & UtilString.NZ(ModellTable.Rows(0)("DiPau"), "0,00").Replace(".", ",") & "'," & DienstagStunden.ToString().Replace(",", ".") & _
                            ",'Mit','" & UtilString.NZ(ModellTable.Rows(0)("MiBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("MiEnd"), "00:00") & _
                            "','" & UtilString.NZ(ModellTable.Rows(0)("MiPau"), "0,00").Replace(".", ",") & "'," & MittwochStunden.ToString().Replace(",", ".") & _
                            ",'Don','" & UtilString.NZ(ModellTable.Rows(0)("DoBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("DoEnd"), "00:00") & _
                            "','" & UtilString.NZ(ModellTable.Rows(0)("DoPau"), "0,00").Replace(".", ",") & "'," & DonnerstagStunden.ToString().Replace(",", ".") & _
                            ",'Fre','" & UtilString.NZ(ModellTable.Rows(0)("FrBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("FrEnd"), "00:00") & _
                            "','" & UtilString.NZ(ModellTable.Rows(0)("FrPau"), "0,00").Replace(".", ",") & "'," & FreitagStunden.ToString().Replace(",", ".") & _
                            ",'Sam','" & UtilString.NZ(ModellTable.Rows(0)("SaBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("SaEnd"), "00:00") & _
                            "','" & UtilString.NZ(ModellTable.Rows(0)("SaPau"), "0,00").Replace(".", ",") & "'," & SamstagStunden.ToString().Replace(",", ".") & _
                            ",'Son','" & UtilString.NZ(ModellTable.Rows(0)("SoBeg"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("SoEnd"), "00:00") & _
                            "','" & UtilString.NZ(ModellTable.Rows(0)("SoPau"), "0,00").Replace(".", ",") & "'," & SonntagStunden.ToString().Replace(",", ".") & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo1P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo2P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo3P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo4P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo5P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mo6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mo6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mo6P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Di1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di1P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Di2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di2P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Di3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di3P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Di4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di4P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Di5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di5P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Di6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Di6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Di6P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi1P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi2P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi3P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi4P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi5P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Mi6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Mi6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Mi6P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Do1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do1P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Do2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do2P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Do3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do3P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Do4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do4P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Do5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do5P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Do6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Do6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Do6P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr1P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr2P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr3P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr4P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr5P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Fr6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Fr6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Fr6P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa1P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa2P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa3P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa4P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa5P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("Sa6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("Sa6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("Sa6P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("So1B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So1E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So1P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("So2B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So2E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So2P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("So3B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So3E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So3P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("So4B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So4E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So4P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("So5B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So5E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So5P"), 0) & _
                            ",'" & UtilString.NZ(ModellTable.Rows(0)("So6B"), "00:00") & "','" & UtilString.NZ(ModellTable.Rows(0)("So6E"), "00:00") & "'," & UtilInt.NZ(ModellTable.Rows(0)("So6P"), 0) & _
                            ")"

                            ' Same role as the counter step in the manual branch.
                            Values = Values + 1
                        End If
                    End If
                End If
            Next
            ' Without this guard, the text would end in "VALUES " with no tuples, which is not a
            ' valid statement. Skipping it also avoids opening the target connection for nothing.
            If Values <> 0 Then
                ' The connection is opened just before use and closed after the insert. It is not
                ' closed if one of the commands in between throws.
                AzModellConncetion.Open()

                ' This command reads the whole Import_AZM table into a DataTable over the target
                ' connection before the insert runs.
                Dim AbteilungRunTimeCommand As New SqlClient.SqlCommand


                AbteilungRunTimeCommand.Connection = AzModellConncetion
                AbteilungRunTimeCommand.CommandText = "SELECT * FROM Import_AZM"
                Dim AbteilungRunTimeTable As New DataTable
                Dim AbteilungRunTimeReader As SqlClient.SqlDataReader
                AbteilungRunTimeReader = AbteilungRunTimeCommand.ExecuteReader
                ' DataTable.Load reads the reader to its end and closes it when no result sets are
                ' left. That frees the connection for the next command, since a SqlConnection
                ' allows only one open reader unless multiple active result sets are enabled.
                AbteilungRunTimeTable.Load(AbteilungRunTimeReader)

                ' Runs the assembled multi-row INSERT on the same opened connection.
                Dim tesssst As New SqlClient.SqlCommand
                tesssst.Connection = AzModellConncetion
                ' All new models go in as one statement. SQL Server treats it as a unit, so a bad
                ' value in any tuple rejects the whole batch. SQL Server also accepts at most 1000
                ' row tuples in one VALUES list.
                tesssst.CommandText = InsertTextModell
                ' Exceptions from the insert are not caught here. They propagate to the caller,
                ' and the connection is left open.
                tesssst.ExecuteNonQuery()
                AzModellConncetion.Close()
            End If
        Else
            ' The service route needs the same permission as the SQL route: a manual export, or
            ' one of the automatic-export settings. OrElse skips reading the settings when button
            ' is True. Unlike the SQL route, this route has no existence check and no filter on
            ' negative numbers, so every non-Nothing item is sent.
            If button OrElse (VorgabeBool.GetVorgabewert("automatischerProjektExport", False) Or VorgabeBool.GetVorgabewert("automatischerRegieExport", False)) Then
                ' The array gets one slot per item. For an empty collection the bound is -1, which
                ' gives a zero-length array, and the service is still called with that empty
                ' array.
                Dim Arrai(Items.Count - 1) As VelbefenService.AZMI

                ' An index loop is used so that array slot i always belongs to Items(i). A skipped
                ' item leaves its slot as Nothing in the array that is sent.
                For i As Integer = 0 To Items.Count - 1
                    Dim AzModell As ZeitErfVelbefenAZModellDaten = Items(i)
                    ' A Nothing entry is skipped rather than stopping the export, but its Nothing
                    ' slot is still part of the array sent below.
                    If Not AzModell Is Nothing Then
                        Dim ModellTable As New DataTable
                        Dim ModelReader As SqlClient.SqlDataReader
                        Dim AZModelCmd As New SqlClient.SqlCommand
                        ' Reads from the same source connection and procedure as the SQL route,
                        ' under the same requirement that GetSqlCon returns an open connection.
                        AZModelCmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
                        AZModelCmd.CommandText = "ZeitErf_AZModellLikeVorbe"
                        AZModelCmd.CommandType = CommandType.StoredProcedure
                        AZModelCmd.Parameters.AddWithValue("@WochenID", AzModell.AZNummer)
                        ModelReader = AZModelCmd.ExecuteReader
                        ' As on the SQL route, an empty result makes the following Rows(0) access
                        ' throw. Here that happens outside the Try block, so the exception reaches
                        ' the caller.
                        ModellTable.Load(ModelReader)
                        ' Same hour calculation as on the SQL route: begin to end in hours, with
                        ' missing times treated as "00:00", so a day without entries gives 0.
                        Dim MontagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("MoBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("MoEnd"), "00:00"))
                        Dim DienstagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("DiBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("DiEnd"), "00:00"))
                        Dim MittwochStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("MiBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("MiEnd"), "00:00"))
                        Dim DonnerstagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("DoBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("DoEnd"), "00:00"))
                        Dim FreitagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("FrBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("FrEnd"), "00:00"))
                        Dim SamstagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("SaBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("SaEnd"), "00:00"))
                        Dim SonntagStunden As Double = GetDateDiff(UtilString.NZ(ModellTable.Rows(0)("SoBeg"), "00:00"), UtilString.NZ(ModellTable.Rows(0)("SoEnd"), "00:00"))
                        ' The record gets the same values as an SQL tuple, assigned by property
                        ' name instead of by position, so the order no longer matters. The name is
                        ' passed unescaped because no SQL text is built. The hours still have ","
                        ' replaced by "." and the pause values "." replaced by ",", so both routes
                        ' deliver the same text formats. Source slots Mo1..So6 map to the target
                        ' properties MFZ1..MFZ4, MOZ5..MOZ6, DIZ, MIZ, DOZ, FRZ, SZ and SFZ, in
                        ' that order.
                        Arrai(i) = _
                            New VelbefenService.AZMI With { _
                            .AZMNr = AzModell.AZNummer, _
                            .Name = AzModell.Name, _
                            .MoTag = "Mon", _
                            .MoBeg = UtilString.NZ(ModellTable.Rows(0)("MoBeg"), "00:00"), _
                            .MoEnd = UtilString.NZ(ModellTable.Rows(0)("MoEnd"), "00:00"), _
                            .MoPau = UtilString.NZ(ModellTable.Rows(0)("MoPau"), "0,00").Replace(".", ","), _
                            .MoStd = MontagStunden.ToString().Replace(",", "."), _
                            .DiTag = "Die", _
                            .DiBeg = UtilString.NZ(ModellTable.Rows(0)("DiBeg"), "00:00"), _
                            .DiEnd = UtilString.NZ(ModellTable.Rows(0)("DiEnd"), "00:00"), _
                            .DiPau = UtilString.NZ(ModellTable.Rows(0)("DiPau"), "0,00").Replace(".", ","), _
                            .DiStd = DienstagStunden.ToString().Replace(",", "."), _
                            .MiTag = "Mit", _
                            .MiBeg = UtilString.NZ(ModellTable.Rows(0)("MiBeg"), "00:00"), _
                            .MiEnd = UtilString.NZ(ModellTable.Rows(0)("MiEnd"), "00:00"), _
                            .MiPau = UtilString.NZ(ModellTable.Rows(0)("MiPau"), "0,00").Replace(".", ","), _
                            .MiStd = MittwochStunden.ToString().Replace(",", "."), _
                            .DoTag = "Don", _
                            .DoBeg = UtilString.NZ(ModellTable.Rows(0)("DoBeg"), "00:00"), _
                            .DoEnd = UtilString.NZ(ModellTable.Rows(0)("DoEnd"), "00:00"), _
                            .DoPau = UtilString.NZ(ModellTable.Rows(0)("DoPau"), "0,00").Replace(".", ","), _
                            .DoStd = DonnerstagStunden.ToString().Replace(",", "."), _
                            .FrTag = "Fre", _
                            .FrBeg = UtilString.NZ(ModellTable.Rows(0)("FrBeg"), "00:00"), _
                            .FrEnd = UtilString.NZ(ModellTable.Rows(0)("FrEnd"), "00:00"), _
                            .FrPau = UtilString.NZ(ModellTable.Rows(0)("FrPau"), "0,00").Replace(".", ","), _
                            .FrStd = FreitagStunden.ToString().Replace(",", "."), _
                            .SaTag = "Sam", _
                            .SaBeg = UtilString.NZ(ModellTable.Rows(0)("SaBeg"), "00:00"), _
                            .SaEnd = UtilString.NZ(ModellTable.Rows(0)("SaEnd"), "00:00"), _
                            .SaPau = UtilString.NZ(ModellTable.Rows(0)("SaPau"), "0,00").Replace(".", ","), _
                            .SaStd = SamstagStunden.ToString().Replace(",", "."), _
                            .SoTag = "Son", _
                            .SoBeg = UtilString.NZ(ModellTable.Rows(0)("SoBeg"), "00:00"), _
                            .SoEnd = UtilString.NZ(ModellTable.Rows(0)("SoEnd"), "00:00"), _
                            .SoPau = UtilString.NZ(ModellTable.Rows(0)("SoPau"), "0,00").Replace(".", ","), _
                            .SoStd = SonntagStunden.ToString().Replace(",", "."), _
                            .MFZ1B = UtilString.NZ(ModellTable.Rows(0)("Mo1B"), "00:00"), _
                            .MFZ1E = UtilString.NZ(ModellTable.Rows(0)("Mo1E"), "00:00"), _
                            .MFZ1P = UtilInt.NZ(ModellTable.Rows(0)("Mo1P"), 0), _
                            .MFZ2B = UtilString.NZ(ModellTable.Rows(0)("Mo2B"), "00:00"), _
                            .MFZ2E = UtilString.NZ(ModellTable.Rows(0)("Mo2E"), "00:00"), _
                            .MFZ2P = UtilInt.NZ(ModellTable.Rows(0)("Mo2P"), 0), _
                            .MFZ3B = UtilString.NZ(ModellTable.Rows(0)("Mo3B"), "00:00"), _
                            .MFZ3E = UtilString.NZ(ModellTable.Rows(0)("Mo3E"), "00:00"), _
                            .MFZ3P = UtilInt.NZ(ModellTable.Rows(0)("Mo3P"), 0), _
                            .MFZ4B = UtilString.NZ(ModellTable.Rows(0)("Mo4B"), "00:00"), _
                            .MFZ4E = UtilString.NZ(ModellTable.Rows(0)("Mo4E"), "00:00"), _
                            .MFZ4P = UtilInt.NZ(ModellTable.Rows(0)("Mo4P"), 0), _
                            .MOZ5B = UtilString.NZ(ModellTable.Rows(0)("Mo5B"), "00:00"), _
                            .MOZ5E = UtilString.NZ(ModellTable.Rows(0)("Mo5E"), "00:00"), _
                            .MOZ5P = UtilInt.NZ(ModellTable.Rows(0)("Mo5P"), 0), _
                            .MOZ6B = UtilString.NZ(ModellTable.Rows(0)("Mo6B"), "00:00"), _
                            .MOZ6E = UtilString.NZ(ModellTable.Rows(0)("Mo6E"), "00:00"), _
                            .MOZ6P = UtilInt.NZ(ModellTable.Rows(0)("Mo6P"), 0), _
                            .DIZ1B = UtilString.NZ(ModellTable.Rows(0)("Di1B"), "00:00"), _
                            .DIZ1E = UtilString.NZ(ModellTable.Rows(0)("Di1E"), "00:00"), _
                            .DIZ1P = UtilInt.NZ(ModellTable.Rows(0)("Di1P"), 0), _
                            .DIZ2B = UtilString.NZ(ModellTable.Rows(0)("Di2B"), "00:00"), _
                            .DIZ2E = UtilString.NZ(ModellTable.Rows(0)("Di2E"), "00:00"), _
                            .DIZ2P = UtilInt.NZ(ModellTable.Rows(0)("Di2P"), 0), _
                            .DIZ3B = UtilString.NZ(ModellTable.Rows(0)("Di3B"), "00:00"), _
                            .DIZ3E = UtilString.NZ(ModellTable.Rows(0)("Di3E"), "00:00"), _
                            .DIZ3P = UtilInt.NZ(ModellTable.Rows(0)("Di3P"), 0), _
                            .DIZ4B = UtilString.NZ(ModellTable.Rows(0)("Di4B"), "00:00"), _
                            .DIZ4E = UtilString.NZ(ModellTable.Rows(0)("Di4E"), "00:00"), _
                            .DIZ4P = UtilInt.NZ(ModellTable.Rows(0)("Di4P"), 0), _
                            .DIZ5B = UtilString.NZ(ModellTable.Rows(0)("Di5B"), "00:00"), _
                            .DIZ5E = UtilString.NZ(ModellTable.Rows(0)("Di5E"), "00:00"), _
                            .DIZ5P = UtilInt.NZ(ModellTable.Rows(0)("Di5P"), 0), _
                            .DIZ6B = UtilString.NZ(ModellTable.Rows(0)("Di6B"), "00:00"), _
                            .DIZ6E = UtilString.NZ(ModellTable.Rows(0)("Di6E"), "00:00"), _
                            .DIZ6P = UtilInt.NZ(ModellTable.Rows(0)("Di6P"), 0), _
                            .MIZ1B = UtilString.NZ(ModellTable.Rows(0)("Mi1B"), "00:00"), _
                            .MIZ1E = UtilString.NZ(ModellTable.Rows(0)("Mi1E"), "00:00"), _
                            .MIZ1P = UtilInt.NZ(ModellTable.Rows(0)("Mi1P"), 0), _
                            .MIZ2B = UtilString.NZ(ModellTable.Rows(0)("Mi2B"), "00:00"), _
                            .MIZ2E = UtilString.NZ(ModellTable.Rows(0)("Mi2E"), "00:00"), _
                            .MIZ2P = UtilInt.NZ(ModellTable.Rows(0)("Mi2P"), 0), _
                            .MIZ3B = UtilString.NZ(ModellTable.Rows(0)("Mi3B"), "00:00"), _
                            .MIZ3E = UtilString.NZ(ModellTable.Rows(0)("Mi3E"), "00:00"), _
                            .MIZ3P = UtilInt.NZ(ModellTable.Rows(0)("Mi3P"), 0), _
                            .MIZ4B = UtilString.NZ(ModellTable.Rows(0)("Mi4B"), "00:00"), _
                            .MIZ4E = UtilString.NZ(ModellTable.Rows(0)("Mi4E"), "00:00"), _
                            .MIZ4P = UtilInt.NZ(ModellTable.Rows(0)("Mi4P"), 0), _
                            .MIZ5B = UtilString.NZ(ModellTable.Rows(0)("Mi5B"), "00:00"), _
                            .MIZ5E = UtilString.NZ(ModellTable.Rows(0)("Mi5E"), "00:00"), _
                            .MIZ5P = UtilInt.NZ(ModellTable.Rows(0)("Mi5P"), 0), _
                            .MIZ6B = UtilString.NZ(ModellTable.Rows(0)("Mi6B"), "00:00"), _
                            .MIZ6E = UtilString.NZ(ModellTable.Rows(0)("Mi6E"), "00:00"), _
                            .MIZ6P = UtilInt.NZ(ModellTable.Rows(0)("Mi6P"), 0), _
                            .DOZ1B = UtilString.NZ(ModellTable.Rows(0)("Do1B"), "00:00"), _
                            .DOZ1E = UtilString.NZ(ModellTable.Rows(0)("Do1E"), "00:00"), _
                            .DOZ1P = UtilInt.NZ(ModellTable.Rows(0)("Do1P"), 0), _
                            .DOZ2B = UtilString.NZ(ModellTable.Rows(0)("Do2B"), "00:00"), _
                            .DOZ2E = UtilString.NZ(ModellTable.Rows(0)("Do2E"), "00:00"), _
                            .DOZ2P = UtilInt.NZ(ModellTable.Rows(0)("Do2P"), 0), _
                            .DOZ3B = UtilString.NZ(ModellTable.Rows(0)("Do3B"), "00:00"), _
                            .DOZ3E = UtilString.NZ(ModellTable.Rows(0)("Do3E"), "00:00"), _
                            .DOZ3P = UtilInt.NZ(ModellTable.Rows(0)("Do3P"), 0), _
                            .DOZ4B = UtilString.NZ(ModellTable.Rows(0)("Do4B"), "00:00"), _
                            .DOZ4E = UtilString.NZ(ModellTable.Rows(0)("Do4E"), "00:00"), _
                            .DOZ4P = UtilInt.NZ(ModellTable.Rows(0)("Do4P"), 0), _
                            .DOZ5B = UtilString.NZ(ModellTable.Rows(0)("Do5B"), "00:00"), _
                            .DOZ5E = UtilString.NZ(ModellTable.Rows(0)("Do5E"), "00:00"), _
                            .DOZ5P = UtilInt.NZ(ModellTable.Rows(0)("Do5P"), 0), _
                            .DOZ6B = UtilString.NZ(ModellTable.Rows(0)("Do6B"), "00:00"), _
                            .DOZ6E = UtilString.NZ(ModellTable.Rows(0)("Do6E"), "00:00"), _
                            .DOZ6P = UtilInt.NZ(ModellTable.Rows(0)("Do6P"), 0), _
                            .FRZ1B = UtilString.NZ(ModellTable.Rows(0)("Fr1B"), "00:00"), _
                            .FRZ1E = UtilString.NZ(ModellTable.Rows(0)("Fr1E"), "00:00"), _
                            .FRZ1P = UtilInt.NZ(ModellTable.Rows(0)("Fr1P"), 0), _
                            .FRZ2B = UtilString.NZ(ModellTable.Rows(0)("Fr2B"), "00:00"), _
                            .FRZ2E = UtilString.NZ(ModellTable.Rows(0)("Fr2E"), "00:00"), _
                            .FRZ2P = UtilInt.NZ(ModellTable.Rows(0)("Fr2P"), 0), _
                            .FRZ3B = UtilString.NZ(ModellTable.Rows(0)("Fr3B"), "00:00"), _
                            .FRZ3E = UtilString.NZ(ModellTable.Rows(0)("Fr3E"), "00:00"), _
                            .FRZ3P = UtilInt.NZ(ModellTable.Rows(0)("Fr3P"), 0), _
                            .FRZ4B = UtilString.NZ(ModellTable.Rows(0)("Fr4B"), "00:00"), _
                            .FRZ4E = UtilString.NZ(ModellTable.Rows(0)("Fr4E"), "00:00"), _
                            .FRZ4P = UtilInt.NZ(ModellTable.Rows(0)("Fr4P"), 0), _
                            .FRZ5B = UtilString.NZ(ModellTable.Rows(0)("Fr5B"), "00:00"), _
                            .FRZ5E = UtilString.NZ(ModellTable.Rows(0)("Fr5E"), "00:00"), _
                            .FRZ5P = UtilInt.NZ(ModellTable.Rows(0)("Fr5P"), 0), _
                            .FRZ6B = UtilString.NZ(ModellTable.Rows(0)("Fr6B"), "00:00"), _
                            .FRZ6E = UtilString.NZ(ModellTable.Rows(0)("Fr6E"), "00:00"), _
                            .FRZ6P = UtilInt.NZ(ModellTable.Rows(0)("Fr6P"), 0), _
                            .SZ1B = UtilString.NZ(ModellTable.Rows(0)("Sa1B"), "00:00"), _
                            .SZ1E = UtilString.NZ(ModellTable.Rows(0)("Sa1E"), "00:00"), _
                            .SZ1P = UtilInt.NZ(ModellTable.Rows(0)("Sa1P"), 0), _
                            .SZ2B = UtilString.NZ(ModellTable.Rows(0)("Sa2B"), "00:00"), _
                            .SZ2E = UtilString.NZ(ModellTable.Rows(0)("Sa2E"), "00:00"), _
                            .SZ2P = UtilInt.NZ(ModellTable.Rows(0)("Sa2P"), 0), _
                            .SZ3B = UtilString.NZ(ModellTable.Rows(0)("Sa3B"), "00:00"), _
                            .SZ3E = UtilString.NZ(ModellTable.Rows(0)("Sa3E"), "00:00"), _
                            .SZ3P = UtilInt.NZ(ModellTable.Rows(0)("Sa3P"), 0), _
                            .SZ4B = UtilString.NZ(ModellTable.Rows(0)("Sa4B"), "00:00"), _
                            .SZ4E = UtilString.NZ(ModellTable.Rows(0)("Sa4E"), "00:00"), _
                            .SZ4P = UtilInt.NZ(ModellTable.Rows(0)("Sa4P"), 0), _
                            .SZ5B = UtilString.NZ(ModellTable.Rows(0)("Sa5B"), "00:00"), _
                            .SZ5E = UtilString.NZ(ModellTable.Rows(0)("Sa5E"), "00:00"), _
                            .SZ5P = UtilInt.NZ(ModellTable.Rows(0)("Sa5P"), 0), _
                            .SZ6B = UtilString.NZ(ModellTable.Rows(0)("Sa6B"), "00:00"), _
                            .SZ6E = UtilString.NZ(ModellTable.Rows(0)("Sa6E"), "00:00"), _
                            .SZ6P = UtilInt.NZ(ModellTable.Rows(0)("Sa6P"), 0), _
                            .SFZ1B = UtilString.NZ(ModellTable.Rows(0)("So1B"), "00:00"), _
                            .SFZ1E = UtilString.NZ(ModellTable.Rows(0)("So1E"), "00:00"), _
                            .SFZ1P = UtilInt.NZ(ModellTable.Rows(0)("So1P"), 0), _
                            .SFZ2B = UtilString.NZ(ModellTable.Rows(0)("So2B"), "00:00"), _
                            .SFZ2E = UtilString.NZ(ModellTable.Rows(0)("So2E"), "00:00"), _
                            .SFZ2P = UtilInt.NZ(ModellTable.Rows(0)("So2P"), 0), _
                            .SFZ3B = UtilString.NZ(ModellTable.Rows(0)("So3B"), "00:00"), _
                            .SFZ3E = UtilString.NZ(ModellTable.Rows(0)("So3E"), "00:00"), _
                            .SFZ3P = UtilInt.NZ(ModellTable.Rows(0)("So3P"), 0), _
                            .SFZ4B = UtilString.NZ(ModellTable.Rows(0)("So4B"), "00:00"), _
                            .SFZ4E = UtilString.NZ(ModellTable.Rows(0)("So4E"), "00:00"), _
                            .SFZ4P = UtilInt.NZ(ModellTable.Rows(0)("So4P"), 0), _
                            .SFZ5B = UtilString.NZ(ModellTable.Rows(0)("So5B"), "00:00"), _
                            .SFZ5E = UtilString.NZ(ModellTable.Rows(0)("So5E"), "00:00"), _
                            .SFZ5P = UtilInt.NZ(ModellTable.Rows(0)("So5P"), 0), _
                            .SFZ6B = UtilString.NZ(ModellTable.Rows(0)("So6B"), "00:00"), _
                            .SFZ6E = UtilString.NZ(ModellTable.Rows(0)("So6E"), "00:00"), _
                            .SFZ6P = UtilInt.NZ(ModellTable.Rows(0)("So6P"), 0)
                            }
                    End If
                Next
                ' Only client creation and the service call are guarded. Errors while reading the
                ' source rows, above, are not caught here.
                Try
                    ' A client is fetched for each export run.
                    Dim Servi As VelbefenService.ServiceSoapClient = VelbefenServiceProvider.GetVelbefenClient()
                    ' The whole array goes in one call, together with the login object from the
                    ' same provider.
                    Servi.InsertEvrovanAZM(VelbefenServiceProvider.GetLogin(), Arrai)
                Catch ex As Exception
                    ' A service error is shown to the user in a message box titled with the export
                    ' name. The method then carries on and still returns True.
                    MsgBox(ex.Message, , "WebFehler Export AZM")
                End Try
            End If
        End If

        ' Every path that finishes normally returns True, whether or not anything was sent, so the
        ' result does not show whether data was exported. Failures show up only as exceptions or
        ' as the message box.
        Return True

    End Function

    ''' <summary>
    ''' Returns the hours between two time strings as a Double, with minute precision. Callers
    ''' always pass values already defaulted to "00:00", so Von and Bis are not Nothing here.
    ''' </summary>
    Private Function GetDateDiff(ByVal Von As String, ByVal Bis As String) As Double
        ' UtilDate.NZ is given Date.Now as its fallback. For two clock times parsed the same way,
        ' the date part cancels out and only the time difference remains.
        Dim dtFirst As Date = UtilDate.NZ(Von, Date.Now)
        Dim dtSecond As Date = UtilDate.NZ(Bis, Date.Now)
        ' DateDiff with DateInterval.Minute returns the second date minus the first, in whole
        ' minutes. It is negative when the end is before the start: for example, "22:00" to
        ' "06:00" on the same day gives -480.
        Dim intReturn As Long = DateAndTime.DateDiff(DateInterval.Minute, dtFirst, dtSecond)
        ' VB's "/" divides as floating point, so 510 minutes give 8.5 hours rather than 8.
        ' Assigning to the function name sets the value the function returns.
        GetDateDiff = (intReturn / 60)
    End Function

End Class
