' Drives an article search window over the ArtikelUGS working table. It binds result,
' product-group, dealer and transfer (Übernahme) grids to rows filtered by the search object's
' ProgId, formats their columns and keeps the transfer list ordered by Sortierung. A search starts
' through one of the ArtikelSuchFensterBesetzen overloads. Each overload stores the target grids
' in fields and passes SuchGridsAktualisieren to ArtikelSuche.Artikel_UGSTabelleFüllen as the
' callback. That callback moves onto the hosting form's thread, where gridsThreadSaveAkt reloads
' only the grids whose GridsInSuchFenster flag is set, then runs the caller's callback and the
' host form's follow-up method. The nested NotizZettel class keeps named note lists that can be
' replayed into the search.
Imports System.Data.SqlClient
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports EvrovanControls = Quatero.Controls
Imports System.Windows.Forms

Public Class ArtikelSuchFenster_Evrovan
         ''' <summary>
         ''' Search state shared with the caller; every query here reads its m_ProgId, HKZ or sort
         ''' settings. It stays Nothing after the parameterless constructor, so those methods need
         ''' the constructor that takes an ArtikelSuche.
         ''' </summary>
         Private m_ArtikelSuche As ArtikelSuche
        Private m_AlleAnzeigen As Boolean
        Private m_MitAnzahlBeiAlle As Boolean

        ''' <summary>
        ''' These grid, navigator and binding fields are captured by ArtikelSuchFensterBesetzen so
        ''' the search callback, which runs later, knows which controls to reload.
        ''' </summary>
        Private m_grdHaendler As EvrovanHändlerGridView
        Private m_grdWarengruppen As EvrovanControls.EvrovanDataGridView
        Private m_bNavWarengruppen As EvrovanControls.EvrovanBindingNavigator
        Private m_bsWarenGruppen As BindingSource
    Private m_grdArtikel As EvrovanControls.EvrovanDataGridView
    Private m_bNavArtikel As EvrovanControls.EvrovanBindingNavigator
    Private m_bsArtikel As BindingSource
    Private m_dtArtikel As DataTable

    Public Property WarengruppenDatenSource As WarengruppenSourceFestlegen
    ''' <summary>
    ''' Handed to the dealer grid's DatenSourceFestlegen in grdHändlerSetzen; Init defaults it to
    ''' ArtikelUGS.
    ''' </summary>
    Public Property HändlerDatenSource As EvrovanHändlerGridView.SourceFestlegen

    Public WriteOnly Property AlleAnzeigen As Boolean
        Set(value As Boolean)
            m_AlleAnzeigen = value
        End Set
    End Property

    Public WriteOnly Property MitAnzahlBeiAlle As Boolean
        Set(value As Boolean)
            m_MitAnzahlBeiAlle = value
        End Set
    End Property

    ''' <summary>
    ''' Current position in the transfer list that grdWarenkorb_Verschieben moves from; it must be
    ''' set before each move, and that method does not update it afterwards.
    ''' </summary>
    Public Property Sortierung As Integer
    Public Property UGSID As Integer

    ''' <summary>
    ''' Copied into the search's MitVKZahlen before each search, and when True it also makes the
    ''' AnzahlVerkauft column visible in the article grid.
    ''' </summary>
    Public Property VKZahlenAnzeigen As Boolean = False
    Private m_VonVkDatum As DateTime
    Private m_BisVkDatum As DateTime

    Public Property VonVkDatum As DateTime
        Get
            ' The stored value goes through UtilDate.NZ with a fallback of 365 days before the
            ' current time. Together with BisVkDatum's fallback of Now, the default is a one-year
            ' sales window ending at the moment of reading.
            Return UtilDate.NZ(m_VonVkDatum, DateAdd(DateInterval.Day, -365, Now))
        End Get
        Set(value As DateTime)
            m_VonVkDatum = value
        End Set
    End Property

    Public Property BisVkDatum As DateTime
        Get
            ' The fallback is the current time, read anew on every Get.
            Return UtilDate.NZ(m_BisVkDatum, Now)
        End Get
        Set(value As DateTime)
            m_BisVkDatum = value
        End Set
    End Property

    ''' <summary>
    ''' Bit mask of GridsInSuchFenster flags, tested with And, which selects the grids that the
    ''' post-search refresh reloads.
    ''' </summary>
    Private m_ZuAktualisierendeGrids As GridsInSuchFenster

    ''' <summary>
    ''' Caller-supplied action run after every refresh, including a cancelled search.
    ''' </summary>
    Private m_CallBackNachSucheImFensterAusführen As ArtikelSuche.del_NachSucheImFensterAusführen
    ''' <summary>
    ''' Matches the signature of gridsThreadSaveAkt so it can be passed to Control.Invoke.
    ''' </summary>
    Private Delegate Sub del_gridsThreadSaveAkt(ByVal OhneFormatierung As Boolean, ByVal frmHauptFormArtikel As Form, ByVal WurdeAbgebrochen As Boolean, ByVal Artikel_FinderSetzen As Boolean)

    ''' <summary>
    ''' Bit flags: Artikel=1, Warengruppen=2, Händler=4. For example, SuchFensterSpalten is 1 Or 2
    ''' Or 4 = 7 and refreshes all three grids, SuchFensterHändler is 1 Or 4 = 5, and the list and
    ''' single layouts both equal 1, which means article grid only.
    ''' </summary>
    Public Enum GridsInSuchFenster
        Artikel = 1
        Warengruppen = 2
        Händler = 4
        SuchFensterSpalten = Artikel Or Warengruppen Or Händler
        SuchFensterListe = Artikel
        SuchFensterEinzel = Artikel
        SuchFensterHändler = Artikel Or Händler
    End Enum

    Public Enum WarengruppenSourceFestlegen
        Warengruppen
        ArtikelUGS
    End Enum

    ''' <summary>
    ''' A named note list. Its header row in Artikel_Suche_Notizen is found by Bezeichnung, and its
    ''' elements in Artikel_Suche_Notizen_Elemente hang off the header ID stored in KopfID.
    ''' ElementID and UGSID pick single rows for the delete, transfer and fill methods.
    ''' </summary>
    Public Class NotizZettel
        Private m_clsSuche As ArtikelSuche
        Public Property Bezeichnung As String
        Public Property UGSID As Integer
        Public Property KopfID As Integer
        Public Property ElementID As Integer
        Public Property ArtikelID As Integer
        Public Property Kurztext As String
        Public Property Notiz As String

        Private Function GetNotizZettelID() As Integer
            ' Single quotes are doubled before being embedded in the SQL literal; for example,
            ' O'Neil becomes O''Neil. Callers test the result with UtilInt.NumLeer to tell whether
            ' a header with this name exists.
            Return UtilInt.NZ(SqlConnector.DLookUp("ID", "Artikel_Suche_Notizen", "Bezeichnung='" & Replace(Me.Bezeichnung, "'", "''") & "'"))
        End Function
        Public Function GetNotizenSource() As Basis.Datenbank.SqlConnectResult
            Dim SQL As String
            ' KopfID must already be set; GetDataEdit returns a result the grid can edit and write
            ' back.
            SQL = "SELECT * FROM Artikel_Suche_Notizen_Elemente WHERE KopfID=" & KopfID
            Return SqlConnector.GetDataEdit(SQL)
        End Function
        Private Sub NotizZettelGridFormatieren(ByRef grdNotiz As EvrovanControls.EvrovanDataGridView)

            ' Column access only happens when there are rows; the ID, ArtikelID and KopfID keys
            ' are hidden, and every column is locked except Notiz.
            If grdNotiz.Rows.Count > 0 Then
                grdNotiz.Columns("ID").Visible = False
                grdNotiz.Columns("ArtikelID").Visible = False
                grdNotiz.Columns("KopfID").Visible = False

                grdNotiz.SetColumnsReadOnly()
                grdNotiz.EvrovanDGVEditColumns() = {"Notiz"}
            End If
        End Sub
        Public Sub grdNotizZettelSetzen(ByRef grdNotiz As EvrovanControls.EvrovanDataGridView, ByRef bNavNotizen As EvrovanControls.EvrovanBindingNavigator, ByRef bsNotizen As BindingSource, ByRef dtNotizen As DataTable, ByRef notizConRes As Basis.Datenbank.SqlConnectResult)

            ' The connect result, table and binding source are returned to the caller through
            ' ByRef, so the caller keeps the objects needed to save edits.
            notizConRes = GetNotizenSource()
            dtNotizen = notizConRes.DataTable
            bsNotizen.DataSource = dtNotizen
            grdNotiz.DataSource = bsNotizen.DataSource
            bNavNotizen.BindingSource = bsNotizen
            NotizZettelGridFormatieren(grdNotiz)

        End Sub
        Public Function NotizZettelAnlegen() As Boolean
            ' Returns True only when a new header was inserted; an empty name or a name already in
            ' use shows a message and creates nothing.
            Dim Bez As String: Bez = EvrovanEingabeBox.Show("Bezeichnung:", "Bitte geben Sie die Bezeichnung an", "")
            Dim RetVal As Boolean: RetVal = False
            If Not UtilString.IsStringLeer(Bez) Then
                Bezeichnung = Bez
                If Not UtilInt.NumLeer(GetNotizZettelID()) Then
                    EvrovanMsgBox.Show("Es ist bereits eine Notiz mit dieser Bezeichnung vorhanden, bitte wiederholen Sie den Vorgang mit einer neuen Bezeichnung", EvrovanMsgBoxStyle.Information)
                    RetVal = False
                Else
                    SqlConnector.RunSql("INSERT INTO Artikel_Suche_Notizen (Bezeichnung) Values ('" & Replace(Bezeichnung, "'", "''") & "')")
                    ' The new ID is read back by name right after the INSERT, which relies on
                    ' Bezeichnung being unique, as the duplicate check above enforces.
                    KopfID = GetNotizZettelID()
                    RetVal = True
                End If
            Else
                EvrovanMsgBox.Show("Es wurde keine Bezeichnung angegegen, Notiz wurde nicht erzeugt", EvrovanMsgBoxStyle.Information)
                RetVal = False
            End If
            Return RetVal
        End Function
        Public Sub NotizZettel_ElementLöschen()
            ' Both KopfID and ElementID must be set; the KopfID condition keeps the delete inside
            ' the current note.
            SqlConnector.RunSql("DELETE FROM Artikel_Suche_Notizen_Elemente WHERE KopfID=" & KopfID & " AND ID=" & ElementID)
        End Sub
        ''' <summary>
        ''' For each selected element, this runs an exact single search by order number and dealer
        ''' code with marking switched on, so the found ArtikelUGS rows are flagged for transfer. It
        ''' then gives each transferred row the next Sortierung. AktSortWert is ByRef, so the caller
        ''' gets the last number used. With AlleArtikelÜbertragen False, only the element ElementID
        ''' is replayed.
        ''' </summary>
        Public Sub NotizZettelÜbetragen(ByRef AktSortWert As Integer, Optional AlleArtikelÜbertragen As Boolean = False)
            Dim dt As DataTable
            Dim dr As DataRow
            Try
                If Not AlleArtikelÜbertragen Then
                    dt = SqlConnector.GetData("SELECT * FROM Artikel_Suche_Notizen_Elemente WHERE KopfID=" & KopfID & " AND ID=" & ElementID)
                Else
                    dt = SqlConnector.GetData("SELECT * FROM Artikel_Suche_Notizen_Elemente WHERE KopfID=" & KopfID)
                End If
                For Each dr In dt.Rows
                    ' Each element is a fresh forward search: a missing HKZ becomes the "*"
                    ' wildcard, and the BN= prefix with UnscharfeSuche off asks for an exact
                    ' order-number match.
                    m_clsSuche.NeuerSuchVorgang = True
                    m_clsSuche.ZurückBlättern = False
                    m_clsSuche.HKZ = UtilString.NZ(dr.Item("HKZ"), "*")
                    m_clsSuche.SuchBegriff = "BN=" & dr.Item("BestellNr")
                    m_clsSuche.ArtikelID = UtilInt.NZ(dr.Item("ArtikelID"), 0)
                    m_clsSuche.UnscharfeSuche = False
                    ' Marking is switched on only around this one fill call and then switched off
                    ' again, so later searches on the shared object do not mark rows.
                    m_clsSuche.GefundeneZumUebernehmenMarkieren = True
                    m_clsSuche.Artikel_UGSTabelleFüllen(False)
                    m_clsSuche.GefundeneZumUebernehmenMarkieren = False
                    ' For example, with AktSortWert at 4 and two elements, the rows get 5 and 6,
                    ' and the caller's variable ends at 6. The UPDATE touches only rows of this
                    ' ProgId already marked Uebernehmen<>0 for that article number.
                    AktSortWert = AktSortWert + 1
                    SqlConnector.RunSql("UPDATE ArtikelUGS Set Sortierung=" & AktSortWert.ToString & " WHERE Nummer=" & UtilString.NZ(dr.Item("ArtikelID"), 0) & " AND ProgID=" & m_clsSuche.m_ProgId.ToString & " AND Uebernehmen<>0")
                Next
            Catch ex As Exception
                ' Any error stops the loop; rows processed so far keep their marking and sort
                ' numbers.
                MsgBox(ex.ToString)
            End Try

        End Sub
        Public Sub NotizZettelLöschen()
            ' A note chosen only by name gets its header ID looked up first.
            If UtilInt.NumLeer(KopfID) Then
                KopfID = GetNotizZettelID()
            End If
            If EvrovanMsgBox.Show("Notiz " & Bezeichnung & " mit allen Artikeln löschen", EvrovanMsgBoxStyle.YesNo + EvrovanMsgBoxStyle.Exclamation, "löschen", "nicht löschen", "Notiz löschen") = MsgBoxResult.Yes Then
                ' The header and its elements are deleted only after the user answers Yes.
                SqlConnector.RunSql("DELETE FROM Artikel_Suche_Notizen WHERE ID=" & KopfID)
                SqlConnector.RunSql("DELETE FROM Artikel_Suche_Notizen_Elemente WHERE KopfID=" & KopfID)
            End If
        End Sub
        Public Sub NotizZettelFuellen()
            ' Copies the ArtikelUGS row with ID=UGSID in the current ProgId into the note. If no
            ' row matches, nothing is inserted.
            Dim ut As DataTable: ut = SqlConnector.GetData("SELECT * FROM ArtikelUGS WHERE ProgID=" & m_clsSuche.m_ProgId & " AND ID=" & UGSID)
            If ut.Rows.Count > 0 Then
                ' Text strings have single quotes doubled. Kurztext here is Text1 followed
                ' directly by Text2 with no separator, unlike the space-joined Kurztext of the
                ' grid queries.
                SqlConnector.RunSql("INSERT INTO Artikel_Suche_Notizen_Elemente (KopfID,ArtikelID,HKZ,BestellNr,Kurztext) Values (" & KopfID & "," & UtilInt.NZ(ut.Rows(0).Item("Nummer")) & ",'" & Replace(UtilString.NZ(ut.Rows(0).Item("HKZ")), "'", "''") & "','" & _
            Replace(UtilString.NZ(ut.Rows(0).Item("BestellNr")), "'", "''") & "','" & Replace(UtilString.NZ(ut.Rows(0).Item("Text1")) & UtilString.NZ(ut.Rows(0).Item("Text2")), "'", "''") & "')")
            End If
        End Sub

        Public Sub New(ByVal clsArtikelSuche As ArtikelSuche)
            m_clsSuche = clsArtikelSuche
            ' Name and note start as empty strings so string checks and SQL concatenation do not
            ' meet Nothing.
            Bezeichnung = ""
            Notiz = ""

        End Sub
    End Class

    ''' <summary>
    ''' Product groups present in the current search result come from the stored procedure
    ''' Artikel_GetWarengruppenInSuchErgebnis, using parameters rather than concatenated SQL, with a
    ''' 300-second timeout.
    ''' </summary>
    Public Function GetWarenGruppenSourceAusSuche() As DataTable
        Dim sqlCom As New SqlCommand
        Dim HKZ As String: HKZ = m_ArtikelSuche.HKZ
        ' The search's "All" value is translated to "Alle" for the procedure.
        If HKZ = "All" Then HKZ = "Alle"
        sqlCom.Connection = SqlConnector.GetSqlCon
        sqlCom.CommandTimeout = 300
        sqlCom.CommandType = CommandType.StoredProcedure
        sqlCom.CommandText = "Artikel_GetWarengruppenInSuchErgebnis"
        sqlCom.Parameters.AddWithValue("@IN_Tabelle", System.Enum.GetName(GetType(WarengruppenSourceFestlegen), WarengruppenDatenSource))
        sqlCom.Parameters.AddWithValue("@IN_ProgId", m_ArtikelSuche.m_ProgId)
        sqlCom.Parameters.AddWithValue("@IN_AnzahlAusgeben", m_MitAnzahlBeiAlle)
        sqlCom.Parameters.AddWithValue("@IN_HKZ", UtilString.NZ(HKZ))

        Return SqlConnector.GetData(sqlCom)
    End Function

    Private Sub WarenGruppenGridFormatieren(ByRef grdWarengruppen As EvrovanControls.EvrovanDataGridView)
        ' Only formats when rows exist, because named column lookups are used; the Sortierung
        ' column is hidden.
        If grdWarengruppen.Rows.Count > 0 Then
            grdWarengruppen.Columns("Anzahl").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdWarengruppen.SetColumnsReadOnly()
            grdWarengruppen.Columns("Sortierung").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The transfer grid shows EK, Werks and Netto only when EkPreiseAnzeigen is set; otherwise it
    ''' hides them and lists them in EvrovanDGVColsNotInvisible. The transfer query does not select
    ''' Werks or Netto, hence the IsNot Nothing checks. Only Menge and OK stay editable.
    ''' </summary>
    Private Sub ArtikelÜbernahmeGridFormatieren(ByRef grdArtikelÜbernahme As EvrovanControls.EvrovanDataGridView, Optional ByVal Akt_UGS_ID As Integer = 0)
        If grdArtikelÜbernahme.Rows.Count > 0 Then

            grdArtikelÜbernahme.Columns("Menge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdArtikelÜbernahme.Columns("Menge").DefaultCellStyle.Format = "0.00"

            If Not m_ArtikelSuche.EkPreiseAnzeigen Then
                grdArtikelÜbernahme.Columns("EK").Visible = False
                If grdArtikelÜbernahme.Columns("Werks") IsNot Nothing Then grdArtikelÜbernahme.Columns("Werks").Visible = False
                If grdArtikelÜbernahme.Columns("Netto") IsNot Nothing Then grdArtikelÜbernahme.Columns("Netto").Visible = False

                grdArtikelÜbernahme.EvrovanDGVColsNotInvisible = {"EK", "Netto", "Werks"}

            Else
                grdArtikelÜbernahme.Columns("EK").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grdArtikelÜbernahme.Columns("EK").DefaultCellStyle.Format = "#####0.00"

                If grdArtikelÜbernahme.Columns("Werks") IsNot Nothing Then grdArtikelÜbernahme.Columns("Werks").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                If grdArtikelÜbernahme.Columns("Werks") IsNot Nothing Then grdArtikelÜbernahme.Columns("Werks").DefaultCellStyle.Format = "#####0.00"
                If grdArtikelÜbernahme.Columns("Netto") IsNot Nothing Then grdArtikelÜbernahme.Columns("Netto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                If grdArtikelÜbernahme.Columns("Netto") IsNot Nothing Then grdArtikelÜbernahme.Columns("Netto").DefaultCellStyle.Format = "#####0.00"
            End If

            grdArtikelÜbernahme.Columns("ListenVk").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdArtikelÜbernahme.Columns("ListenVk").DefaultCellStyle.Format = "#####0.00"

            grdArtikelÜbernahme.Columns("ID").Visible = False
            grdArtikelÜbernahme.Columns("ProgID").Visible = False
            grdArtikelÜbernahme.Columns("Nummer").Visible = False

            grdArtikelÜbernahme.SetColumnsReadOnly()
            grdArtikelÜbernahme.EvrovanDGVEditColumns() = {"Menge", "OK"}
            grdArtikelÜbernahme.Columns("Sortierung").Visible = False

            ' Rows are sorted by Sortierung ascending so the display follows the order maintained
            ' by grdWarenkorb_Verschieben.
            grdArtikelÜbernahme.Sort(grdArtikelÜbernahme.Columns("Sortierung"), System.ComponentModel.ListSortDirection.Ascending)

            ' After a reload, the row whose ID equals Akt_UGS_ID is selected again; 0 skips this
            ' step, and only the first match is selected.
            If Akt_UGS_ID <> 0 Then
                For Each r As DataGridViewRow In grdArtikelÜbernahme.Rows
                    If UtilString.NZ(r.Cells("ID").Value, "") = Akt_UGS_ID Then
                        r.Selected = True
                        Exit For
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Formats the result grid after binding. Any exception from a missing column is shown in a
    ''' message box instead of being thrown to the refresh path.
    ''' </summary>
    Private Sub ArtikelGridFormatieren(ByRef grdArtikel As EvrovanControls.EvrovanDataGridView)
        Try
            If grdArtikel.Rows.Count > 0 Then

                grdArtikel.Columns("ListenVk").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grdArtikel.Columns("ListenVk").DefaultCellStyle.Format = "#####0.00"
                If Not m_ArtikelSuche.EkPreiseAnzeigen Then
                    grdArtikel.Columns("EK").Visible = False
                    If grdArtikel.Columns("Werks") IsNot Nothing Then grdArtikel.Columns("Werks").Visible = False
                    If grdArtikel.Columns("Netto") IsNot Nothing Then grdArtikel.Columns("Netto").Visible = False
                    grdArtikel.EvrovanDGVColsNotInvisible = {"EK", "Netto", "Werks"}
                Else
                    grdArtikel.Columns("EK").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grdArtikel.Columns("EK").DefaultCellStyle.Format = "#####0.00"

                    If grdArtikel.Columns("Brutto") IsNot Nothing Then grdArtikel.Columns("Brutto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    If grdArtikel.Columns("Brutto") IsNot Nothing Then grdArtikel.Columns("Brutto").DefaultCellStyle.Format = "#####0.00"


                    If grdArtikel.Columns("Werks") IsNot Nothing Then grdArtikel.Columns("Werks").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    If grdArtikel.Columns("Werks") IsNot Nothing Then grdArtikel.Columns("Werks").DefaultCellStyle.Format = "#####0.00"
                    If grdArtikel.Columns("Netto") IsNot Nothing Then grdArtikel.Columns("Netto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    If grdArtikel.Columns("Netto") IsNot Nothing Then grdArtikel.Columns("Netto").DefaultCellStyle.Format = "#####0.00"
                End If

                If grdArtikel.Columns("Disponibel") IsNot Nothing Then grdArtikel.Columns("Disponibel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                If grdArtikel.Columns("Bestellt") IsNot Nothing Then grdArtikel.Columns("Bestellt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                If grdArtikel.Columns("Verplant") IsNot Nothing Then grdArtikel.Columns("Verplant").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                If grdArtikel.Columns("Lagerbestand") IsNot Nothing Then grdArtikel.Columns("Lagerbestand").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                If VKZahlenAnzeigen Then grdArtikel.Columns("AnzahlVerkauft").Visible = True

                grdArtikel.SetColumnsReadOnly()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the current ProgId's search result rows that are not yet marked for transfer
    ''' (Uebernehmen = 0). The finder variant adds price columns such as Brutto, Netto and Werks and
    ''' a constant InventurBestand of 0. The normal variant adds OK, Menge, dealer name, ID, Zeile,
    ''' dates and AnzahlVerkauft. In both variants, Kurztext joins Text1 to Text3 with spaces, and
    ''' NULL parts count as empty.
    ''' </summary>
    Public Function GetArtikelSourceAusSuche(Optional Artikel_FinderSetzen As Boolean = False) As DataTable
        Dim dt As DataTable
        Dim SQL As String
        If Artikel_FinderSetzen Then
            SQL = "SELECT HKZ,BestellNr,isnull(Text1,'') + ' ' + isnull(Text2,'')  + ' ' + isnull(Text3,'') as Kurztext,Brutto,Netto,Werkspreis as Werks,ArtikelNummer,Matchcode,EuroArtikelNr,AlternativeArtikelNr,HerstellerNr,EK,PreisArt, " & _
                "ListenVK, ArtikelUGS.Nummer, Ebene, Lagerbestand, Lager as LagerNummer, 0 As InventurBestand, " & _
                "isnull(Menge_Verplant,0) AS Verplant, Isnull(Menge_Disponibel,0) as Disponibel, Isnull(Menge_Bestellt,0) as Bestellt, " & _
                "isnull(ZuschlagGruppe,'') as ZuschlagGruppe FROM ArtikelUGS LEFT JOIN Händler ON (ArtikelUGS.HKZ=Händler.Nummer) " & _
                "WHERE Uebernehmen = 0 AND PROGID='" & m_ArtikelSuche.m_ProgId & "'"
        Else
            SQL = "SELECT Uebernehmen as OK,Menge, HKZ, Händler.Name as Händlerbez,BestellNr,isnull(Text1,'') + ' ' + isnull(Text2,'')  + ' ' + isnull(Text3,'') as Kurztext,Lagerbestand, " & _
                "Lager, ArtikelNummer,Matchcode,EuroArtikelNr,AlternativeArtikelNr,HerstellerNr,EK, " & _
                "ListenVK, ArtikelUGS.Nummer, ID, ProgID, Zeile, Ebene, Anlagedatum, Aenderungsdatum,Preisaenderungsdatum, isnull(Statistik_StueckVK, 0) AS AnzahlVerkauft, " & _
                "isnull(Menge_Verplant,0) AS Verplant, Isnull(Menge_Disponibel,0) as Disponibel,  Isnull(Menge_Bestellt,0) as Bestellt, isnull(ZuschlagGruppe,'') as ZuschlagGruppe FROM ArtikelUGS LEFT JOIN Händler ON (ArtikelUGS.HKZ=Händler.Nummer) " & _
                "WHERE Uebernehmen = 0 AND PROGID='" & m_ArtikelSuche.m_ProgId & "'"
        End If
        dt = SqlConnector.GetData(SQL)
        Return dt
    End Function

    ''' <summary>
    ''' Returns the rows marked for transfer (Uebernehmen &lt;&gt; 0) for the current ProgId, with
    ''' the dealer name joined in and ordered by Sortierung.
    ''' </summary>
    Public Function GetArtikelÜbernahmeSource() As DataTable
        Dim dt As DataTable
        Dim SQL As String = "SELECT Uebernehmen as OK, Menge, HKZ, Händler.Name as Händlerbez,BestellNr,isnull(Text1,'') + ' ' + isnull(Text2,'')  + ' ' + isnull(Text3,'') as Kurztext,ListenVK, EK, " &
                "ArtikelUGS.Nummer, ID, ProgID, isnull(ArtikelUGS.Sortierung,'') as Sortierung FROM ArtikelUGS LEFT JOIN Händler ON (ArtikelUGS.HKZ=Händler.Nummer) " &
                "WHERE  Uebernehmen <> 0 AND PROGID='" & m_ArtikelSuche.m_ProgId & "' ORDER BY isnull(ArtikelUGS.Sortierung,'')"
        dt = SqlConnector.GetData(SQL)
        Return dt
    End Function

    ''' <summary>
    ''' Moves the transfer row at position Sortierung one step up ("Hoch") or down ("Runter"), or to
    ''' EinfügenAuf when that is non-zero. Any other Richtung does nothing. Each move parks the
    ''' moving row at 999999 so the two rows never share a number mid-swap; for example, for
    ''' Sortierung=3 Hoch, row 3 becomes 999999, row 2 becomes 3, and the parked row becomes 2.
    ''' 999999 must therefore never be a real position.
    ''' </summary>
    Public Sub grdWarenkorb_Verschieben(ByVal Richtung As String, grd As EvrovanControls.EvrovanDataGridView, Optional EinfügenAuf As Integer = 0)
        Dim SQL As String
        Dim RetVal As Boolean
        If EinfügenAuf = 0 Then
            If Richtung = "Hoch" Then
                ' Position 1 is the top, so moving up from 1 only shows a message.
                If Sortierung > 1 Then
                    SQL = "UPDATE ArtikelUGS SET Sortierung=999999 WHERE ProGID='" & m_ArtikelSuche.m_ProgId & "' And Sortierung = " & Sortierung
                    RetVal = SqlConnector.RunSql(SQL)
                    SQL = "UPDATE ArtikelUGS SET Sortierung=" & Sortierung & " WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=" & Sortierung - 1
                    RetVal = SqlConnector.RunSql(SQL)
                    SQL = "UPDATE ArtikelUGS SET Sortierung=" & Sortierung - 1 & " WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=999999"
                    RetVal = SqlConnector.RunSql(SQL)
                Else
                    EvrovanMsgBox.Show("Anfang erreicht", EvrovanMsgBoxStyle.OkOnly)
                End If
            ElseIf Richtung = "Runter" Then
                ' Moving down is allowed only while some row of this ProgId has a higher
                ' Sortierung than the current one.
                If UtilInt.NZ(SqlConnector.DMax("Sortierung", "ArtikelUGS", "ProgID='" & m_ArtikelSuche.m_ProgId & "'"), 0) > Sortierung Then
                    SQL = "UPDATE ArtikelUGS SET Sortierung=999999 WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=" & Sortierung.ToString
                    RetVal = SqlConnector.RunSql(SQL)
                    SQL = "UPDATE ArtikelUGS SET Sortierung=" & Sortierung & " WHERE ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=" & Sortierung + 1
                    RetVal = SqlConnector.RunSql(SQL)
                    SQL = "UPDATE ArtikelUGS SET Sortierung=" & Sortierung + 1 & " WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=999999"
                    RetVal = SqlConnector.RunSql(SQL)
                Else
                    EvrovanMsgBox.Show("Ende erreicht", EvrovanMsgBoxStyle.OkOnly)
                End If
            End If
        Else
            ' Insert mode: the current row is parked, the Sortierung of rows above EinfügenAuf is
            ' rewritten, and the parked row is then placed at EinfügenAuf.
            SQL = "UPDATE ArtikelUGS SET Sortierung=999999 WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=" & Sortierung
            RetVal = SqlConnector.RunSql(SQL)
            SQL = "UPDATE ArtikelUGS SET Sortierung=" & Sortierung + 1 & " WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung>" & EinfügenAuf.ToString
            RetVal = SqlConnector.RunSql(SQL)
            SQL = "UPDATE ArtikelUGS SET Sortierung=" & EinfügenAuf & " WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=999999"
            RetVal = SqlConnector.RunSql(SQL)
        End If

    End Sub

    Public Sub grdArtikelÜbernehmenSetzen(ByRef grdArtikelÜbernahme As EvrovanControls.EvrovanDataGridView, ByRef bNavArtikelÜbernahme As EvrovanControls.EvrovanBindingNavigator, ByRef bsArtikelÜbernahme As BindingSource, ByRef dtArtikel As DataTable, Optional ByVal Akt_UGS_ID As Integer = 0)

        ' The loaded table is returned through ByRef dtArtikel so the caller works on the same
        ' DataTable that the grid shows.
        dtArtikel = GetArtikelÜbernahmeSource()
        bsArtikelÜbernahme.DataSource = dtArtikel
        grdArtikelÜbernahme.DataSource = bsArtikelÜbernahme.DataSource
        bNavArtikelÜbernahme.BindingSource = bsArtikelÜbernahme
        ArtikelÜbernahmeGridFormatieren(grdArtikelÜbernahme, Akt_UGS_ID)

    End Sub


    Public Sub grdWarengruppenSetzen(ByRef grdWarengruppen As EvrovanControls.EvrovanDataGridView, ByRef bNavWarengruppen As EvrovanControls.EvrovanBindingNavigator, ByRef bsWarenGruppen As BindingSource, Optional OhneFormatierung As Boolean = False)
        ' Reloads the product-group list from the stored procedure; with OhneFormatierung set,
        ' column formatting is skipped.
        Dim dt As DataTable = GetWarenGruppenSourceAusSuche()
        bsWarenGruppen.DataSource = dt
        grdWarengruppen.DataSource = bsWarenGruppen.DataSource
        bNavWarengruppen.BindingSource = bsWarenGruppen
        If Not OhneFormatierung Then WarenGruppenGridFormatieren(grdWarengruppen)

    End Sub

    Public Sub grdHändlerSetzen(ByRef grdHaendler As EvrovanHändlerGridView)
        ' The source choice and the dealer code are pushed to the dealer grid before it reloads
        ' itself.
        grdHaendler.DatenSourceFestlegen = HändlerDatenSource
        grdHaendler.HKZ = m_ArtikelSuche.HKZ
        grdHaendler.Refresh_Grid()
    End Sub
    Public Sub grdArtikelSetzen(ByRef grdArtikel As EvrovanControls.EvrovanDataGridView, ByRef bNavArtikel As EvrovanControls.EvrovanBindingNavigator, ByRef bsArtikel As BindingSource, ByRef dtArtikel As DataTable, Optional OhneFormatierung As Boolean = False, Optional Artikel_FinderSetzen As Boolean = False)
        Dim sort As String
        dtArtikel = GetArtikelSourceAusSuche(Artikel_FinderSetzen)

        ' An empty or missing result clears the grid's DataSource instead of binding an empty
        ' table.
        If (Not dtArtikel Is Nothing) AndAlso dtArtikel.Rows.Count > 0 Then
            bsArtikel.DataSource = dtArtikel
            bNavArtikel.BindingSource = bsArtikel
            grdArtikel.DataSource = bsArtikel
            If Not OhneFormatierung Then ArtikelGridFormatieren(grdArtikel)
            ' Without a macro, the sort column is the name of the search's SortierungSuche enum
            ' member, which must match a column in the result set. With a macro, rows are sorted
            ' by Zeile ascending, and the descending flag is reset on the shared search object
            ' itself.
            If UtilString.IsStringLeer(m_ArtikelSuche.MakroNummer) Then
                sort = System.Enum.GetName(GetType(ArtikelSuche.eSucheSortieren), m_ArtikelSuche.SortierungSuche)
            Else
                sort = "Zeile"
                m_ArtikelSuche.SucheSortieren_Absteigend = False

            End If
            If m_ArtikelSuche.SucheSortieren_Absteigend Then
                grdArtikel.Sort(grdArtikel.Columns(sort), System.ComponentModel.ListSortDirection.Descending)
            Else
                grdArtikel.Sort(grdArtikel.Columns(sort), System.ComponentModel.ListSortDirection.Ascending)
            End If
            ' After sorting, the first row is selected so the selection starts at the top of the
            ' new order.
            If grdArtikel.RowCount > 0 Then
                grdArtikel.SelectRow(0)
            End If

        Else
            grdArtikel.DataSource = Nothing
        End If

    End Sub

    Private Sub VkStatistikVorgabenSetzen()
        ' Copies the sales-statistics settings into the search just before it runs. It goes
        ' through the property getters so the date defaults apply.
        m_ArtikelSuche.MitVKZahlen = VKZahlenAnzeigen
        m_ArtikelSuche.VonVkDatum = VonVkDatum
        m_ArtikelSuche.BisVkDatum = BisVkDatum
    End Sub


    ''' <summary>
    ''' Article-grid-only variant: it always starts a search, fixes the refresh mask to Artikel, and
    ''' passes SuchGridsAktualisieren as the completion callback. With AsyncSuchen True, the search
    ''' may call back from another thread.
    ''' </summary>
    Public Sub ArtikelSuchFensterBesetzen(ByRef grdArtikel As EvrovanControls.EvrovanDataGridView, ByRef bNavArtikel As EvrovanControls.EvrovanBindingNavigator,
        ByRef bsArtikel As BindingSource, ByRef dtArtikel As DataTable, ByRef CallBackNachSucheImFensterAusführen As ArtikelSuche.del_NachSucheImFensterAusführen, Optional AsyncSuchen As Boolean = True)

        VkStatistikVorgabenSetzen()

        m_CallBackNachSucheImFensterAusführen = CallBackNachSucheImFensterAusführen
        m_ZuAktualisierendeGrids = GridsInSuchFenster.Artikel
        m_grdArtikel = grdArtikel
        m_bNavArtikel = bNavArtikel
        m_bsArtikel = bsArtikel
        m_dtArtikel = dtArtikel
        m_ArtikelSuche.Artikel_UGSTabelleFüllen(AddressOf SuchGridsAktualisieren, AsyncSuchen, True)
    End Sub
    ''' <summary>
    ''' Full variant that captures dealer, product-group and article controls. With
    ''' ArtikelGridRefreshOhneSuche it skips the search and calls the callback path directly without
    ''' formatting. That still marshals through the host form and runs the follow-up actions.
    ''' </summary>
    Public Sub ArtikelSuchFensterBesetzen(ByRef grdHaendler As EvrovanHändlerGridView, ByRef grdWarengruppen As EvrovanControls.EvrovanDataGridView, ByRef bNavWarengruppen As EvrovanControls.EvrovanBindingNavigator, ByRef bsWarenGruppen As BindingSource, ByRef grdArtikel As EvrovanControls.EvrovanDataGridView, ByRef bNavArtikel As EvrovanControls.EvrovanBindingNavigator, ByRef bsArtikel As BindingSource, ByRef dtArtikel As DataTable,
        ByRef ZuAktualisierendeGrids As GridsInSuchFenster, ByRef CallBackNachSucheImFensterAusführen As ArtikelSuche.del_NachSucheImFensterAusführen, Optional ArtikelGridRefreshOhneSuche As Boolean = False, Optional AsyncSuchen As Boolean = True)
        m_CallBackNachSucheImFensterAusführen = CallBackNachSucheImFensterAusführen
        m_grdHaendler = grdHaendler
        m_grdWarengruppen = grdWarengruppen
        m_bNavWarengruppen = bNavWarengruppen
        m_bsWarenGruppen = bsWarenGruppen
        m_grdArtikel = grdArtikel
        m_bNavArtikel = bNavArtikel
        m_bsArtikel = bsArtikel
        m_dtArtikel = dtArtikel
        m_ZuAktualisierendeGrids = ZuAktualisierendeGrids
        If Not ArtikelGridRefreshOhneSuche Then
            VkStatistikVorgabenSetzen()
            m_ArtikelSuche.Artikel_UGSTabelleFüllen(AddressOf SuchGridsAktualisieren, AsyncSuchen, True)
        Else
            SuchGridsAktualisieren(True, False)
        End If
    End Sub
    ''' <summary>
    ''' Dealer and article variant. It leaves the product-group fields as they were, so a
    ''' Warengruppen flag would reload whatever an earlier call stored there. Refreshing without a
    ''' search here uses the direct, non-marshalled path, which runs no follow-up callbacks.
    ''' </summary>
    Public Sub ArtikelSuchFensterBesetzen(ByRef grdHaendler As EvrovanHändlerGridView, ByRef grdArtikel As EvrovanControls.EvrovanDataGridView, ByRef bNavArtikel As EvrovanControls.EvrovanBindingNavigator, ByRef bsArtikel As BindingSource, ByRef dtArtikel As DataTable,
        ByRef ZuAktualisierendeGrids As GridsInSuchFenster, ByRef CallBackNachSucheImFensterAusführen As ArtikelSuche.del_NachSucheImFensterAusführen, Optional ArtikelGridRefreshOhneSuche As Boolean = False, Optional AsyncSuchen As Boolean = True)
        m_CallBackNachSucheImFensterAusführen = CallBackNachSucheImFensterAusführen
        m_grdHaendler = grdHaendler
        m_grdArtikel = grdArtikel
        m_bNavArtikel = bNavArtikel
        m_bsArtikel = bsArtikel
        m_dtArtikel = dtArtikel
        m_ZuAktualisierendeGrids = ZuAktualisierendeGrids
        If Not ArtikelGridRefreshOhneSuche Then
            VkStatistikVorgabenSetzen()
            m_ArtikelSuche.Artikel_UGSTabelleFüllen(AddressOf SuchGridsAktualisieren, AsyncSuchen, True)
            m_ZuAktualisierendeGrids = ZuAktualisierendeGrids
        Else
            SuchGridsNonAsyncAktualisieren(True)
        End If
    End Sub
    ''' <summary>
    ''' Reloads the flagged grids on the calling thread in the order product groups, dealers,
    ''' articles. It always uses the normal article column set and does not run the caller's
    ''' callback or the host form's follow-up.
    ''' </summary>
    Private Sub SuchGridsNonAsyncAktualisieren(ByVal OhneFormatierung As Boolean)
        Try
            If m_ZuAktualisierendeGrids And GridsInSuchFenster.Warengruppen Then
                grdWarengruppenSetzen(m_grdWarengruppen, m_bNavWarengruppen, m_bsWarenGruppen, OhneFormatierung)
                If m_grdWarengruppen IsNot Nothing Then m_grdWarengruppen.Refresh()
            End If

            If m_ZuAktualisierendeGrids And GridsInSuchFenster.Händler Then
                grdHändlerSetzen(m_grdHaendler)
                If m_grdHaendler IsNot Nothing Then m_grdHaendler.Refresh()
            End If

            If m_ZuAktualisierendeGrids And GridsInSuchFenster.Artikel Then
                grdArtikelSetzen(m_grdArtikel, m_bNavArtikel, m_bsArtikel, m_dtArtikel, OhneFormatierung)
                If m_grdArtikel IsNot Nothing Then m_grdArtikel.Refresh()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Entry point handed to the search, which may call it from a worker thread. It finds the form
    ''' holding the article grid and uses Invoke, which waits for the UI thread to finish
    ''' gridsThreadSaveAkt. A form named Artikel_Finder gets the finder column set. Otherwise the
    ''' parent form, taken as Artikel_Suchen, runs the update with the normal set. If the grid is
    ''' not on a form, nothing is refreshed and no callback runs.
    ''' </summary>
    Private Sub SuchGridsAktualisieren(ByVal OhneFormatierung As Boolean, ByVal WurdeAbgebrochen As Boolean)
        'threadsave
        Try
            Dim frmHauptFormArtikel As Form
            frmHauptFormArtikel = m_grdArtikel.FindForm
            If Not frmHauptFormArtikel Is Nothing Then
                If frmHauptFormArtikel.Name = "Artikel_Finder" Then
                    frmHauptFormArtikel.Invoke(New del_gridsThreadSaveAkt(AddressOf gridsThreadSaveAkt), OhneFormatierung, frmHauptFormArtikel, WurdeAbgebrochen, True)
                Else
                    Dim f As Artikel_Suchen = frmHauptFormArtikel.ParentForm
                    f.Invoke(New del_gridsThreadSaveAkt(AddressOf gridsThreadSaveAkt), OhneFormatierung, f, WurdeAbgebrochen, False)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub gridsThreadSaveAkt(ByVal OhneFormatierung As Boolean, frmHauptFormArtikel As Form, ByVal WurdeAbgebrochen As Boolean, ByVal Artikel_FinderSetzen As Boolean)

        Try
            ' A cancelled search leaves the grids as they were, but the callbacks and form
            ' activation below still run.
            If Not WurdeAbgebrochen Then
                If m_ZuAktualisierendeGrids And GridsInSuchFenster.Warengruppen Then
                    grdWarengruppenSetzen(m_grdWarengruppen, m_bNavWarengruppen, m_bsWarenGruppen, OhneFormatierung)
                    If m_grdWarengruppen IsNot Nothing Then m_grdWarengruppen.Refresh()
                End If

                ' Unlike the other grids, the dealer grid is skipped when not captured;
                ' grdHändlerSetzen reloads it itself through Refresh_Grid.
                If m_ZuAktualisierendeGrids And GridsInSuchFenster.Händler Then
                    If m_grdHaendler IsNot Nothing Then
                        grdHändlerSetzen(m_grdHaendler)
                    End If
                End If

                If m_ZuAktualisierendeGrids And GridsInSuchFenster.Artikel Then
                    grdArtikelSetzen(m_grdArtikel, m_bNavArtikel, m_bsArtikel, m_dtArtikel, OhneFormatierung, Artikel_FinderSetzen)
                    If m_grdArtikel IsNot Nothing Then m_grdArtikel.Refresh()
                End If
            End If

            ' The caller's callback runs after the grids are rebound, so it sees the new data.
            If m_CallBackNachSucheImFensterAusführen IsNot Nothing Then m_CallBackNachSucheImFensterAusführen.Invoke()

            If frmHauptFormArtikel IsNot Nothing Then
                If frmHauptFormArtikel.Name = "Artikel_Finder" Then
                    ' The finder form's method is called late-bound through Object; the other form
                    ' is cast to Artikel_Suchen and called directly. In both cases the form is
                    ' then brought to the front.
                    Dim F As Object = frmHauptFormArtikel
                    F.NachSuchenImHauptFensterAusführen()
                    frmHauptFormArtikel.Activate()
                Else
                    Dim myF As Artikel_Suchen = TryCast(frmHauptFormArtikel, Artikel_Suchen)
                    myF.NachSuchenImHauptFensterAusführen()
                    frmHauptFormArtikel.Activate()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Shared defaults for both constructors: both data sources read from ArtikelUGS, counts are
    ''' off, and no search object is attached.
    ''' </summary>
    Private Sub Init()

        HändlerDatenSource = EvrovanHändlerGridView.SourceFestlegen.ArtikelUGS
        WarengruppenDatenSource = WarengruppenSourceFestlegen.ArtikelUGS

        m_AlleAnzeigen = True
        m_MitAnzahlBeiAlle = False
        m_ArtikelSuche = Nothing
    End Sub

    Public Sub New()
        Init()
    End Sub

    Public Sub New(ByVal clsArtikelSuche As ArtikelSuche)
        Init()
        m_ArtikelSuche = clsArtikelSuche
        ' Switches ArtikelUGS_Schreiben on the given search before any search is started through
        ' this window.
        m_ArtikelSuche.ArtikelUGS_Schreiben = True
    End Sub
End Class
