' Builds the form that edits a day-interval model, and creates a new model for one employee. The
' constructor keeps the interval table and the parent ZeitErfArbeitszeiten form, then fills
' fourteen multi-column combo boxes: seven for cost centres and seven for wage types. NewModell
' writes seven ZeitErf_TagesAbweichung rows that share one new TagesID, each linked to its own new
' ZeitErf_ZeitenWerte row. Only after all seven exist does it ask the parent to reload its
' intervals and load the category 1 row into this form.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Partial Public Class ZeitErfTagesIntModell
    Inherits EvrovanForm

    ''' <summary>
    ''' The table and parent are stored before any query runs, and NewModell later calls back into
    ''' the parent through ZEArbeitszeiten.
    ''' </summary>
    Public Sub New(ByVal _DTTIntervall As DataTable, ByVal _Parent As ZeitErfArbeitszeiten)
        InitializeComponent()
        dtTIntervalle = _DTTIntervall
        ZEArbeitszeiten = _Parent
        ' FelderEntsperren is called with False before any combo box is filled.
        FelderEntsperren(False)
        ' Each cost-centre box gets this four-column query. The LEFT JOIN keeps cost centres that
        ' have no matching Kostenart, with null in the two Kostenart columns. The width string
        ' gives one width per column: 40;200;50;100 for KST, Bezeichnung, Kostenart and
        ' KostenartBezeichnung.
        Me.mccbKst.MehrspaltigeComboBoxSetzen("Select k.KostenStelle as KST, k.Bezeichnung as Bezeichnung, KA.KostArtID as Kostenart, KA.Bezeichnung as KostenartBezeichnung FROM Kostenstellen as k LEFT JOIN Kostenarten as KA ON (k.Kostenart = KA.KostArtID) ", 4, New String() {"KST", "Bezeichnung", "Kostenart", "KostenartBezeichnung"}, "40;200;50;100", False)
        ' The six Ü boxes repeat the main box's query, column list and widths, so a change to one
        ' box has to be repeated in all seven.
        Me.mccbKstÜ1.MehrspaltigeComboBoxSetzen("Select k.KostenStelle as KST, k.Bezeichnung as Bezeichnung, KA.KostArtID as Kostenart, KA.Bezeichnung as KostenartBezeichnung FROM Kostenstellen as k LEFT JOIN Kostenarten as KA ON (k.Kostenart = KA.KostArtID) ", 4, New String() {"KST", "Bezeichnung", "Kostenart", "KostenartBezeichnung"}, "40;200;50;100", False)
        Me.mccbKstÜ2.MehrspaltigeComboBoxSetzen("Select k.KostenStelle as KST, k.Bezeichnung as Bezeichnung, KA.KostArtID as Kostenart, KA.Bezeichnung as KostenartBezeichnung FROM Kostenstellen as k LEFT JOIN Kostenarten as KA ON (k.Kostenart = KA.KostArtID) ", 4, New String() {"KST", "Bezeichnung", "Kostenart", "KostenartBezeichnung"}, "40;200;50;100", False)
        Me.mccbKstÜ3.MehrspaltigeComboBoxSetzen("Select k.KostenStelle as KST, k.Bezeichnung as Bezeichnung, KA.KostArtID as Kostenart, KA.Bezeichnung as KostenartBezeichnung FROM Kostenstellen as k LEFT JOIN Kostenarten as KA ON (k.Kostenart = KA.KostArtID) ", 4, New String() {"KST", "Bezeichnung", "Kostenart", "KostenartBezeichnung"}, "40;200;50;100", False)
        Me.mccbKstÜ4.MehrspaltigeComboBoxSetzen("Select k.KostenStelle as KST, k.Bezeichnung as Bezeichnung, KA.KostArtID as Kostenart, KA.Bezeichnung as KostenartBezeichnung FROM Kostenstellen as k LEFT JOIN Kostenarten as KA ON (k.Kostenart = KA.KostArtID) ", 4, New String() {"KST", "Bezeichnung", "Kostenart", "KostenartBezeichnung"}, "40;200;50;100", False)
        Me.mccbKstÜ5.MehrspaltigeComboBoxSetzen("Select k.KostenStelle as KST, k.Bezeichnung as Bezeichnung, KA.KostArtID as Kostenart, KA.Bezeichnung as KostenartBezeichnung FROM Kostenstellen as k LEFT JOIN Kostenarten as KA ON (k.Kostenart = KA.KostArtID) ", 4, New String() {"KST", "Bezeichnung", "Kostenart", "KostenartBezeichnung"}, "40;200;50;100", False)
        Me.mccbKstÜ6.MehrspaltigeComboBoxSetzen("Select k.KostenStelle as KST, k.Bezeichnung as Bezeichnung, KA.KostArtID as Kostenart, KA.Bezeichnung as KostenartBezeichnung FROM Kostenstellen as k LEFT JOIN Kostenarten as KA ON (k.Kostenart = KA.KostArtID) ", 4, New String() {"KST", "Bezeichnung", "Kostenart", "KostenartBezeichnung"}, "40;200;50;100", False)
        ' Wage-type boxes list ZF_Lohnarten with FID_Kostenstelle exposed under the alias KST, and
        ' the column-name array must match these aliases exactly.
        Me.mccbLohnart.MehrspaltigeComboBoxSetzen("SELECT Lohnartnummer, Bezeichnung, Zuschlag, FID_Kostenstelle as KST FROM ZF_Lohnarten", 4, New String() {"Lohnartnummer", "Bezeichnung", "Zuschlag", "KST"}, "100;200;50;40", False)
        Me.mccbLohnartÜ1.MehrspaltigeComboBoxSetzen("SELECT Lohnartnummer, Bezeichnung, Zuschlag, FID_Kostenstelle as KST FROM ZF_Lohnarten", 4, New String() {"Lohnartnummer", "Bezeichnung", "Zuschlag", "KST"}, "100;200;50;40", False)
        Me.mccbLohnartÜ2.MehrspaltigeComboBoxSetzen("SELECT Lohnartnummer, Bezeichnung, Zuschlag, FID_Kostenstelle as KST FROM ZF_Lohnarten", 4, New String() {"Lohnartnummer", "Bezeichnung", "Zuschlag", "KST"}, "100;200;50;40", False)
        Me.mccbLohnartÜ3.MehrspaltigeComboBoxSetzen("SELECT Lohnartnummer, Bezeichnung, Zuschlag, FID_Kostenstelle as KST FROM ZF_Lohnarten", 4, New String() {"Lohnartnummer", "Bezeichnung", "Zuschlag", "KST"}, "100;200;50;40", False)
        Me.mccbLohnartÜ4.MehrspaltigeComboBoxSetzen("SELECT Lohnartnummer, Bezeichnung, Zuschlag, FID_Kostenstelle as KST FROM ZF_Lohnarten", 4, New String() {"Lohnartnummer", "Bezeichnung", "Zuschlag", "KST"}, "100;200;50;40", False)
        Me.mccbLohnartÜ5.MehrspaltigeComboBoxSetzen("SELECT Lohnartnummer, Bezeichnung, Zuschlag, FID_Kostenstelle as KST FROM ZF_Lohnarten", 4, New String() {"Lohnartnummer", "Bezeichnung", "Zuschlag", "KST"}, "100;200;50;40", False)
        Me.mccbLohnartÜ6.MehrspaltigeComboBoxSetzen("SELECT Lohnartnummer, Bezeichnung, Zuschlag, FID_Kostenstelle as KST FROM ZF_Lohnarten", 4, New String() {"Lohnartnummer", "Bezeichnung", "Zuschlag", "KST"}, "100;200;50;40", False)
    End Sub

    ''' <summary>
    ''' Creates a complete seven-category model for employee _MaNR in the database and then opens
    ''' it. Each call inserts new rows, so two calls produce two models with consecutive TagesIDs.
    ''' </summary>
    Sub NewModell(ByVal _MaNR As Integer)
        Dim DatumHeute As Date
        DatumHeute = Date.Now
        Me.Groupbox.Text = "Neues Tagesintervall"
        Me.MaNr = _MaNR
        ' Assigning the integer 1 to Text stores the string "1" through implicit conversion.
        Me.txtTypTI.Text = 1
        Dim cmd_SuchName_TI As New SqlClient.SqlCommand
        cmd_SuchName_TI.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        ' Only addresses in Gruppe 4 whose Nummer equals the employee number match. The fragment
        ' from GetMitarbeiterWhere is appended unchanged after that condition, so it narrows the
        ' same WHERE clause.
        cmd_SuchName_TI.CommandText = "SELECT SuchName FROM Adressen Where Gruppe = 4 AND Nummer = " & MaNr & ZeitErfKonfMonteure.GetMitarbeiterWhere("Nummer", False)
        ' ExecuteScalar yields Nothing when no address matches, and NZ is given "" as the fallback
        ' for that case.
        Me.txtMaIdTI.Text = UtilString.NZ(cmd_SuchName_TI.ExecuteScalar, "")


        Dim TagesAbwID As Integer
        ' The new TagesID is one above the highest TagesID already stored for this employee as
        ' ObjID, and all seven rows below share it. For example, if the employee's highest TagesID
        ' is 3, the new set gets 4.
        TagesAbwID = ZeitErfConnect.SqlConnector.DMax("TagesID", "ZeitErf_TagesAbweichung", "ObjID = " & MaNr) + 1

        ' loopx doubles as KategorieID, so categories 1 to 7 each get exactly one row under the
        ' new TagesID.
        For loopx = 1 To 7 Step 1
            Dim ZeitenWerteID As Integer


            Select Case loopx
                Case 1
                    ' Category 1 is the only one whose ZeitenWerte row gets Multi 1; every other
                    ' category leaves Multi NULL.
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES (NULL,NULL,1)")
                    ' The new ZeitenWerteID is read back as the highest ID in the table. The row
                    ' just inserted has to be the newest one at this point for the link in the
                    ' next insert to point at it.
                    ZeitenWerteID = ZeitErfConnect.SqlConnector.DLookUp("ZeitenWerteID", "ZeitErf_ZeitenWerte", "ZeitenWerteID = (SELECT MAX(ZeitenWerteID) FROM ZeitErf_ZeitenWerte)")
                    ' Times are stored on the fixed date 30.12.1899, so only their time of day
                    ' varies. The core interval runs from 07:00 to 16:45 with Pause 0.75. Datum is
                    ' today's date as produced by ToString, converted on the server.
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_TagesAbweichung (Datum, Beginn, Ende, Pause, ObjID, ObjTyp, KategorieID, TagesID, ZeitenWerteID) VALUES(CONVERT(datetime,'" & DateTime.Now.Date.ToString & "'),CONVERT(datetime,'30.12.1899 07:00'),CONVERT(datetime,'30.12.1899 16:45'),0.75 ," & MaNr & ",1," & loopx & "," & TagesAbwID & "," & ZeitenWerteID & ")")
                Case 2
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES (NULL,NULL,NULL)")
                    ZeitenWerteID = ZeitErfConnect.SqlConnector.DLookUp("ZeitenWerteID", "ZeitErf_ZeitenWerte", "ZeitenWerteID = (SELECT MAX(ZeitenWerteID) FROM ZeitErf_ZeitenWerte)")
                    ' Category 2 covers the span from 00:00 up to the 07:00 start of category 1,
                    ' with no pause.
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_TagesAbweichung (Datum, Beginn, Ende, Pause, ObjID, ObjTyp, KategorieID, TagesID, ZeitenWerteID) VALUES(CONVERT(datetime,'" & DateTime.Now.Date.ToString & "'),CONVERT(datetime,'30.12.1899 00:00'),CONVERT(datetime,'30.12.1899 07:00'), 0," & MaNr & ",1," & loopx & "," & TagesAbwID & "," & ZeitenWerteID & ")")
                Case 3
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES (NULL,NULL,NULL)")
                    ZeitenWerteID = ZeitErfConnect.SqlConnector.DLookUp("ZeitenWerteID", "ZeitErf_ZeitenWerte", "ZeitenWerteID = (SELECT MAX(ZeitenWerteID) FROM ZeitErf_ZeitenWerte)")
                    ' Category 3 starts at the 16:45 end of category 1 and is written with end
                    ' 00:00, so categories 1 to 3 together span the day around the core interval.
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_TagesAbweichung (Datum, Beginn, Ende, Pause, ObjID, ObjTyp, KategorieID, TagesID, ZeitenWerteID) VALUES(CONVERT(datetime,'" & DateTime.Now.Date.ToString & "'),CONVERT(datetime,'30.12.1899 16:45'),CONVERT(datetime,'30.12.1899 00:00'), 0," & MaNr & ",1," & loopx & "," & TagesAbwID & "," & ZeitenWerteID & ")")
                Case 4
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES (NULL,NULL,NULL)")
                    ZeitenWerteID = ZeitErfConnect.SqlConnector.DLookUp("ZeitenWerteID", "ZeitErf_ZeitenWerte", "ZeitenWerteID = (SELECT MAX(ZeitenWerteID) FROM ZeitErf_ZeitenWerte)")
                    ' Categories 4 to 7 get no Beginn or Ende, only Datum, zero pause and the
                    ' shared keys. Their four branches differ only in loopx.
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_TagesAbweichung (Datum, Beginn, Ende, Pause, ObjID, ObjTyp, KategorieID, TagesID, ZeitenWerteID) VALUES(CONVERT(datetime,'" & DateTime.Now.Date.ToString & "'),NULL,NULL, 0," & MaNr & ",1," & loopx & "," & TagesAbwID & "," & ZeitenWerteID & ")")
                Case 5
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES (NULL,NULL,NULL)")
                    ZeitenWerteID = ZeitErfConnect.SqlConnector.DLookUp("ZeitenWerteID", "ZeitErf_ZeitenWerte", "ZeitenWerteID = (SELECT MAX(ZeitenWerteID) FROM ZeitErf_ZeitenWerte)")
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_TagesAbweichung (Datum, Beginn, Ende, Pause, ObjID, ObjTyp, KategorieID, TagesID, ZeitenWerteID) VALUES(CONVERT(datetime,'" & DateTime.Now.Date.ToString & "'),NULL,NULL, 0," & MaNr & ",1," & loopx & "," & TagesAbwID & "," & ZeitenWerteID & ")")
                Case 6
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES (NULL,NULL,NULL)")
                    ZeitenWerteID = ZeitErfConnect.SqlConnector.DLookUp("ZeitenWerteID", "ZeitErf_ZeitenWerte", "ZeitenWerteID = (SELECT MAX(ZeitenWerteID) FROM ZeitErf_ZeitenWerte)")
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_TagesAbweichung (Datum, Beginn, Ende, Pause, ObjID, ObjTyp, KategorieID, TagesID, ZeitenWerteID) VALUES(CONVERT(datetime,'" & DateTime.Now.Date.ToString & "'),NULL,NULL, 0," & MaNr & ",1," & loopx & "," & TagesAbwID & "," & ZeitenWerteID & ")")
                Case 7
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES (NULL,NULL,NULL)")
                    ZeitenWerteID = ZeitErfConnect.SqlConnector.DLookUp("ZeitenWerteID", "ZeitErf_ZeitenWerte", "ZeitenWerteID = (SELECT MAX(ZeitenWerteID) FROM ZeitErf_ZeitenWerte)")
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_TagesAbweichung (Datum, Beginn, Ende, Pause, ObjID, ObjTyp, KategorieID, TagesID, ZeitenWerteID) VALUES(CONVERT(datetime,'" & DateTime.Now.Date.ToString & "'),NULL,NULL, 0," & MaNr & ",1," & loopx & "," & TagesAbwID & "," & ZeitenWerteID & ")")

            End Select


        Next
        ' The category 1 row of the new TagesID identifies the model. It is looked up after the
        ' loop, once all seven rows have been written.
        TMID = ZeitErfConnect.SqlConnector.GetOneValue("SELECT TagesAbweichungID FROM ZeitErf_TagesAbweichung WHERE KategorieID = 1 AND ObjID = " & MaNr & " AND TagesID = " & TagesAbwID)
        ' The parent reloads its interval list before this form loads the model, so the new set
        ' also appears there.
        ZEArbeitszeiten.LoadTagesIntervalle(MaNr, False)
        ' LadeModell receives the employee number and the category 1 row ID just found.
        LadeModell(_MaNR, TMID)
    End Sub
End Class
