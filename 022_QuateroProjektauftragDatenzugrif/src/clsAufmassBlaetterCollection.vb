' Manages the measurement sheets of one project order. The constructor loads their rows into
' TableAufmassBlaetter and wraps each row as a clsAufmassBlatt. The create, insert and delete
' overrides keep sheet objects and data rows in step, and ImportFromAufmassApp adds sheets sent
' from a measuring app. AufmassMengenMitPositionenAbgleichen totals the quantities of all
' non-control sheets into the order's confirmed positions. Projektauftrag must be set before
' loading or numbering, since every query and new sheet takes its AuftragNr, and Option Compare
' Text makes the sheet-number comparisons ignore case.
Option Compare Text
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DB
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Xml
Imports Quatero.Basis

Public Class clsAufmassBlaetterCollection
    Inherits Global.Quatero.Basis.Datentypen.clsBasePositionCollection

    ''' <summary>
    ''' Set to True only while LoadAufmassblaetter turns rows into sheets; it stays True if an
    ''' exception escapes that loop.
    ''' </summary>
    Protected blnInitialLadung As Boolean = False

    ''' <summary>
    ''' Passes Nothing as the list, so the sheets created by the other overload are not handed back.
    ''' </summary>
    Public Overridable Function ImportFromAufmassApp(AbsenderID As Integer, XMLNode As XmlNode, SendeDatum As DateTime) As Boolean
        Return ImportFromAufmassApp(AbsenderID, XMLNode, Nothing, SendeDatum)
    End Function
    ''' <summary>
    ''' Each child node is one sheet from the app, and only nodes whose NeuesBlatt reads 1 create a
    ''' sheet. Errors are caught and logged per node, so one bad node does not stop the rest, and
    ''' the return value is True either way.
    ''' </summary>
    Public Function ImportFromAufmassApp(AbsenderID As Integer, XMLNode As XmlNode, ByRef AngelegteBlätter As Collection, SendeDatum As DateTime) As Boolean
        Dim NewBlattNode As XmlNode
        For Each NewBlattNode In XMLNode.ChildNodes
            Using objImport = New ProgLog(ProgLog.EvrovanModul.Auftrag, $"ImportFromAufmassApp AuftragNr={Projektauftrag.AuftragNr}")
                Try
                    If Not NewBlattNode("NeuesBlatt") Is Nothing AndAlso NewBlattNode("NeuesBlatt").InnerText = "1" Then
                        '######################################################
                        Dim objAufmassBlatt As clsAufmassBlatt = CreateAufmassblatt()
                        Dim GeraeteBezeichnung As String = "Unbekanntes Gerät"
                        Dim GeraeteRow As DataSets.tblWebservice_Geraete.Webservice_GeraeteRow
                        Dim GeraeteTA As New DataSets.tblWebservice_GeraeteTableAdapters.Webservice_GeraeteTableAdapter
                        Dim AnlageDatumApp As DateTime = #12/31/1899#
                        Dim strDatum As String

                        '-----------------
                        With GeraeteTA.GetDataByNummer(AbsenderID)
                            If .Rows.Count > 0 Then
                                GeraeteBezeichnung = .Rows(0)("Bezeichnung")
                            End If
                        End With
                        GeraeteTA = Nothing

                        Try
                            ' A missing AngelegtAm element throws here; the catch swallows it and
                            ' the sheet keeps the fallback date.
                            strDatum = NewBlattNode("AngelegtAm").InnerText
                            If strDatum <> "" Then
                                ' Rearranges a digit string AABBCCDDEEFF into CC.BB.AA DD:EE:FF
                                ' for parsing; if that fails, the raw string is tried instead.
                                If Not DateTime.TryParse($"{Mid(strDatum, 5, 2)}.{Mid(strDatum, 3, 2)}.{Mid(strDatum, 1, 2)} {Mid(strDatum, 7, 2)}:{Mid(strDatum, 9, 2)}:{Mid(strDatum, 11, 2)}", AnlageDatumApp) Then
                                    If Not DateTime.TryParse($"{strDatum}", AnlageDatumApp) Then
                                        ' A failed TryParse leaves DateTime.MinValue in its
                                        ' output, so the fallback date is restored.
                                        AnlageDatumApp = #12/31/1899#
                                    End If
                                End If
                            End If ' 09072024083157693   
                        Catch ex As Exception
                            strDatum = ""
                        End Try
                        '-----------------
                        If AngelegteBlätter Is Nothing Then
                            ' Created only when the first new sheet appears, so a caller that
                            ' passed Nothing gets Nothing back if no node holds a new sheet.
                            AngelegteBlätter = New Collection
                        End If

                        objAufmassBlatt.AuftragNr = Projektauftrag.AuftragNr

                        ' The sheet gets this order's next number; the app's own number is kept in
                        ' AufmassAppImportBlattNr.
                        objAufmassBlatt.BlattNr = NeueBlattNr()
                        objAufmassBlatt.Erlaeuterung = clsXMLObjectPropertyConnector.GetInnerText(NewBlattNode("Erläuterung"), "")
                        objAufmassBlatt.AufmassAppImportVon = ZugriffRecht.GetCurrentUserName()
                        objAufmassBlatt.AufmassAppImportAm = Date.Now
                        objAufmassBlatt.AufmassAppImportAbsender = GeraeteBezeichnung
                        objAufmassBlatt.AufmassAppImportBlattNr = NewBlattNode("BlattNr").InnerText
                        objAufmassBlatt.AufmassAppImportSendeDatum = SendeDatum
                        objAufmassBlatt.AufmassAppImportAnlageDatumApp = AnlageDatumApp
                        objAufmassBlatt.Datum = AnlageDatumApp

                        ' The sheet joins the collection before its quantities are imported and
                        ' saved; if either step throws, it remains here and in AngelegteBlätter,
                        ' and only the error is logged.
                        MyBase.Add(objAufmassBlatt)
                        ' Each entry is a two-element array of the new sheet and the app's sheet
                        ' number, so callers can map app numbers to assigned ones.
                        AngelegteBlätter.Add(New Object() {objAufmassBlatt, NewBlattNode("BlattNr").InnerText})

                        objAufmassBlatt.ImportFromAufmassApp(AbsenderID, NewBlattNode("Aufmaßmengen"))
                        objAufmassBlatt.SaveChanges()
                    End If
                Catch ex As Exception
                    objImport.LogEintrag($"Fehler:{ex.Message}")
                End Try
            End Using
        Next
        Return True
    End Function

    Sub New(P As clsProjektauftrag)
        MyBase.New()
        Projektauftrag = P
        LoadAufmassblaetter()
    End Sub

    Public Overrides Function CreateItemsCollection() As Object
        Return New ObjectModel.ObservableCollection(Of clsAufmassBlatt)
    End Function


    ''' <summary>
    ''' Filled by LoadAufmassblaetter, extended by CreatePosition(True) and written by
    ''' SaveDataTableToDB and DeleteFromDataTable.
    ''' </summary>
    Public Property TableAufmassBlaetter As tblAuftrag_Aufmass.Auftrag_AufmaßDataTable

    Public Overrides Function CreatePosition() As clsBasePosition
        Dim Obj As New clsAufmassBlatt
        Obj.AuftragNr = Projektauftrag.AuftragNr
        Obj.ParentCollection = Me
        Return Obj
    End Function
    ''' <summary>
    ''' Takes the highest sheet number by text comparison, starting from 0000, and passes it to
    ''' UtilString.IncString. With sheets 0003 and 0012 the highest is 0012, but character
    ''' comparison ranks 9 above 0012.
    ''' </summary>
    Public Function NeueBlattNr() As String
        Dim Str As String
        Dim PosStr As String
        Dim Pos As Integer

        Str = "0000"
        For Each MyBlatt As clsAufmassBlatt In Items
            If Str < MyBlatt.BlattNr Then
                Str = MyBlatt.BlattNr
            End If
        Next
        PosStr = UtilString.IncString(Str)
        Return PosStr
    End Function
    Public Overrides Function CreatePosition(objRow As DataRow) As clsBasePosition
        Dim Obj As New clsAufmassBlatt
        ' Stamps this order's number into the row so it is stored under this order.
        objRow("AuftragNr") = Projektauftrag.AuftragNr
        Obj.objRow = objRow

        Return Obj

    End Function

    Public Overrides Function CreatePosition(CreateNewDataRow As Boolean) As clsBasePosition
        If CreateNewDataRow Then
            Dim TA As New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
            Dim Row As tblAuftrag_Aufmass.Auftrag_AufmaßRow
            ' Needs TableAufmassBlaetter loaded; the new row reaches the database only through
            ' SaveDataTableToDB.
            Row = TableAufmassBlaetter.NewRow
            TableAufmassBlaetter.Rows.Add(Row)
            Return CreatePosition(Row)
        Else
            Return CreatePosition()
        End If

    End Function

    Public Overrides Sub SaveDataTableToDB()
        Dim TA As New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
        TA.Update(TableAufmassBlaetter)
    End Sub

    Public Overrides Sub StrukturdatenAktualisieren(StartPos As String)

    End Sub

    Public Overrides Sub NeuNummerieren()

    End Sub

    ''' <summary>One new sheet row a number; the rows go to the database with SaveDataTableToDB.</summary>
    Public Overrides Function InsertPositionInDB(LfdNummer() As String, Zeilentyp As Integer) As Collection(Of clsBasePosition)
        Dim NewPosCol As New Collection(Of clsBasePosition)
        For Each Nr As String In LfdNummer
            NewPosCol.Add(CreatePosition(True))
        Next
        Return NewPosCol
    End Function

    ''' <summary>
    ''' Compares by identity of the data row, not by key values.
    ''' </summary>
    Public Overrides Function PosEqualsDataRow(Pos As clsBasePosition, Row As DataRow) As Boolean
        Dim PosAufmass As clsAufmassBlatt = TryCast(Pos, clsAufmassBlatt)
        Return PosAufmass IsNot Nothing AndAlso PosAufmass.objRow Is Row
    End Function


    Public Overrides Sub DeleteFromDataTable(Pos As clsBasePosition)
        Dim PosAufmass As clsAufmassBlatt
        PosAufmass = Pos
        Dim TA As New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
        ' The row is marked deleted and the whole table is written at once, so any other pending
        ' changes in TableAufmassBlaetter are saved with it.
        If PosAufmass.objRow IsNot Nothing Then
            PosAufmass.objRow.Delete()
            TA.Update(TableAufmassBlaetter)
        End If

    End Sub

    ''' <summary>
    ''' Matches are collected first because each Delete removes a sheet from Items, which must not
    ''' change during the enumeration.
    ''' </summary>
    Public Sub DeleteKontrollBlätter(BlattNr As String)
        Dim Pos As clsAufmassBlatt = Nothing
        Dim Coll As New Collection
        For Each MyBlatt As clsAufmassBlatt In Items
            If MyBlatt.KontrolleZuBlattNr = BlattNr Then
                Coll.Add(MyBlatt)
            End If
        Next

        While Coll.Count > 0
            Pos = Coll(1)
            Delete(Pos)
            Coll.Remove(1)
        End While

    End Sub

    Public Overrides Sub Delete(E As clsBasePosition)
        Dim PosAufmass As clsAufmassBlatt
        PosAufmass = TryCast(E, clsAufmassBlatt)
        If Not PosAufmass Is Nothing Then
            Delete(PosAufmass.BlattNr)
        End If

    End Sub
    ''' <summary>
    ''' Unlike DeleteKontrollBlätter, this keeps the deleted sheet's control sheets; it only clears
    ''' their link and saves them. With duplicate numbers, the last match is deleted.
    ''' </summary>
    Public Overloads Sub Delete(BlattNummer As String)
        Dim Pos As clsAufmassBlatt = Nothing
        For Each MyBlatt As clsAufmassBlatt In Items
            If MyBlatt.BlattNr = BlattNummer Then
                Pos = MyBlatt
            Else
                If MyBlatt.KontrolleZuBlattNr = BlattNummer Then
                    MyBlatt.KontrolleZuBlattNr = ""
                    MyBlatt.SaveChanges()
                End If
            End If
        Next
        If Not Pos Is Nothing Then
            Dim ToDel As New Collection
            'Projektbuchung schreiben Projektnummer + Bezeichnung
            Try
                ProjektRegieauftrag.Basis.DBConnect.LogProjekt(Pos.AuftragNr, " Aufmaßblatt löschen: " & Pos.BlattNr, 0)
            Catch ex As Exception
            End Try
            Pos.CheckItemsNothing()
            ' Quantities are deleted and written before the sheet leaves Items and its own row is
            ' deleted.
            For Each MyPos As clsAufmassPosition In Pos.AufmassMengen.Items
                MyPos.Delete()
            Next
            Pos.AufmassMengen.SaveDataTableToDB()
            Pos.AufmassMengen.Clear()
            RemoveItem(Pos)
            DeleteFromDataTable(Pos)

        End If

    End Sub

    Public Property Projektauftrag As clsProjektauftrag
    Public Overridable Function CreateAufmassblatt() As clsAufmassBlatt
        Dim Pos As New clsAufmassBlatt
        Pos.ParentCollection = Me
        Pos.AuftragNr = Projektauftrag.AuftragNr
        Return Pos
    End Function

    ''' <summary>
    ''' The first call queries the table; later calls fill the existing table without clearing it.
    ''' ExistsAufmassBlatt skips numbers already in Items, so a reload adds only sheets not yet
    ''' loaded.
    ''' </summary>
    Public Sub LoadAufmassblaetter()
        Dim TA As New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
        Dim Blatt As clsAufmassBlatt
        If TableAufmassBlaetter Is Nothing Then
            TableAufmassBlaetter = TA.GetDataByAuftragNr(Projektauftrag.AuftragNr)
        Else
            TA.ClearBeforeFill = False
            TA.FillByAuftragNr(TableAufmassBlaetter, Projektauftrag.AuftragNr)
        End If
        blnInitialLadung = True
        For Each Row As tblAuftrag_Aufmass.Auftrag_AufmaßRow In TableAufmassBlaetter.Rows
            If ExistsAufmassBlatt(Row.BlattNr) = False Then
                Blatt = CreateAufmassblatt()
                Blatt.ReadFromDataRow(Row)
                MyBase.Add(Blatt)
            End If
        Next
        blnInitialLadung = False

    End Sub
    ''' <summary>
    ''' Returns True in AufmassMengeErfasst when any confirmed position has a nonzero measured
    ''' quantity, whether it came from sheets or was copied by the package and surcharge rules.
    ''' </summary>
    Public Sub AufmassMengenMitPositionenAbgleichen(ByRef AufmassMengeErfasst As Boolean)
        'AufmassMengeErfasst - wird zurückgegeben ob es mind eine Masse uu keiner Position gibt!
        'Erst mal die Summe der Mengen eruieren von noch nicht kontrollierten Aufmassblätter, bei Kontrollierten
        'sollen ja keine Mengen mehr zugeteilt werden.
        Dim InAufmassBlatt As Boolean
        Dim MengeGeaendert As Boolean

        Dim SumDictionary As SortedList(Of Integer, Double) = New SortedList(Of Integer, Double)
        ' GROUP BY yields each position once, which SortedList.Add requires because it throws on a
        ' repeated key; single quotes in the order number are doubled.
        Dim Query As String = $"SELECT Position_LfdZaehler, SUM(Menge) AS SumMenge FROM Auftrag_Aufmaß_Mengen INNER JOIN Auftrag_Aufmaß ON Auftrag_Aufmaß_Mengen.Auftrag_Position_AuftragNr = Auftrag_Aufmaß.Aufmass_AuftragNr AND Auftrag_Aufmaß_Mengen.BlattNr = Auftrag_Aufmaß.BlattNr WHERE Auftrag_Aufmaß.Aufmass_AuftragNr='{Replace(Projektauftrag.AuftragNr, "'", "''")}' AND (Auftrag_Aufmaß.KontrolleZuBlattNr = '' OR Auftrag_Aufmaß.KontrolleZuBlattNr IS NULL) GROUP BY Position_LfdZaehler"

        Dim MyTable As DataTable = SqlConnect.OpenDataset(Query).Tables(0)
        For Each MyRow As DataRow In MyTable.Rows
            If Not IsDBNull(MyRow("SumMenge")) Then
                SumDictionary.Add(MyRow("Position_LfdZaehler"), MyRow("SumMenge"))
            End If
        Next
        Dim MyMenge As Double
        Dim MyErfasst As Boolean
        Dim AufmassRow As clsAufmassPosition = Nothing
        Dim ZuschlagRow As clsAuftragPosition = Nothing


        For Each MyAuftragPos As clsAuftragPosition In Projektauftrag.PositionenZuStatus(evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", False).Items
            InAufmassBlatt = False
            MyMenge = 0
            Try
                If SumDictionary.ContainsKey(MyAuftragPos.LfdZaehler) Then
                    ' Example: sheets with 2.5 and 1.25 give 3.75, and the result of SetNachkomma
                    ' is written only when it differs.
                    MyMenge = SumDictionary(MyAuftragPos.LfdZaehler)
                    InAufmassBlatt = True
                    If MyAuftragPos.MengeAufmass <> UtilDouble.SetNachkomma(MyMenge, 3) Then
                        MyAuftragPos.MengeAufmass = UtilDouble.SetNachkomma(MyMenge, 3)
                        MengeGeaendert = True
                    End If
                Else
                    ' A position with no sheet quantity keeps its previous MengeAufmass; only
                    ' VonAufmassBlätter is cleared.
                    InAufmassBlatt = False
                    MyMenge = 0
                End If
            Catch ex As Exception

            End Try
            If MyAuftragPos.VonAufmassBlätter <> InAufmassBlatt Then
                MyAuftragPos.VonAufmassBlätter = InAufmassBlatt
            End If

            MyErfasst = MyErfasst OrElse Not MyAuftragPos.MengeAufmass = 0

            ' AndAlso binds tighter than OrElse, so this holds either for a non-start package
            ' position while a package row is open, or for any surcharge position while surcharge
            ' copying is on. Menge is copied only into an empty MengeAufmass.
            If Not ZuschlagRow Is Nothing AndAlso
                (Not MyAuftragPos.IsPaketAnfang AndAlso MyAuftragPos.IsPaketPos) OrElse (MyAuftragPos.Projektauftrag.ProjektRegieVorgaben.AUFTR_Aufmass_KopiereZuschlagPosLVMenge AndAlso MyAuftragPos.ZeilenTyp = Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag) Then
                If MyAuftragPos.MengeAufmass = 0 Then 'Nur wenn es nich Wert hatte
                    If MyAuftragPos.MengeAufmass <> MyAuftragPos.Menge Then
                        MyAuftragPos.MengeAufmass = MyAuftragPos.Menge
                        MengeGeaendert = True
                    End If
                End If
            End If
            ' A package start without errors and with a measured quantity opens the package, and a
            ' package end closes it. Example: a start measured at 5 lets the following
            ' zero-quantity package positions take their Menge.
            If MyAuftragPos.Projektauftrag.ProjektRegieVorgaben.AUFTR_Aufmass_KopierePaketPosLVMenge Then
                If MyAuftragPos.IsPaketAnfang AndAlso Not MyAuftragPos.HatFehler AndAlso MyAuftragPos.MengeAufmass <> 0 Then
                    ZuschlagRow = MyAuftragPos
                ElseIf MyAuftragPos.IsPaketEnde Then
                    ZuschlagRow = Nothing
                End If
            End If
            If MyAuftragPos.Projektauftrag.ProjektRegieVorgaben.AUFTR_Aufmass_KopiereZuschlagPosLVMenge Then
                If MyAuftragPos.ZeilenTyp = Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                    Try
                        ' The comparison ignores AuftragRow, so once VonPosition is set, a
                        ' differing MengeAufmass takes Menge on the first pass.
                        Dim AuftragRow As clsAuftragPosition = MyAuftragPos.VonPosition
                        While AuftragRow IsNot Nothing
                            If MyAuftragPos.MengeAufmass <> MyAuftragPos.Menge Then
                                MyAuftragPos.MengeAufmass = MyAuftragPos.Menge
                                MengeGeaendert = True
                                Exit While
                            End If
                            If AuftragRow.Equals(MyAuftragPos.BisPosition) Then
                                Exit While '-- eine Position weiter reicht
                            End If
                            AuftragRow = AuftragRow.NextPosition
                        End While
                    Catch ex As Exception

                    End Try
                End If
            End If
        Next
        AufmassMengeErfasst = MyErfasst
        If MengeGeaendert Then
            ' Saved only when a quantity changed; a change to VonAufmassBlätter alone does not
            ' trigger this save.
            Projektauftrag.PositionenZuStatus(evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", False).SaveDataTableToDB()
        End If
    End Sub

    ''' <summary>
    ''' Linear search over Items.
    ''' </summary>
    Public Function ExistsAufmassBlatt(BlattNr As String) As Boolean
        For Each Blatt As clsAufmassBlatt In Items
            If Blatt.BlattNr = BlattNr Then
                Return True
            End If
        Next
        Return False
    End Function
End Class
