' Keeps the order positions of one order head number: reads them through a typed table adapter
' into a DataTable and exposes each row, wrapped in clsDaten_BestellElemente_Row, through an
' observable collection. It also creates and deletes positions through stored procedures and
' adapter updates. Every read method replaces the shared dt field, refills the same objCol
' instance and then attaches the collection handler once. AddArtikel first asks the database for
' the next running number and position number, then builds and saves the row. KopfNummer, and
' LaufendeNummer for single positions, must be set before these calls.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.Data
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Forms


Public Class clsDaten_BestellElemente
   Public Property KopfNummer As String

   Public Property LaufendeNummer As Integer
   Public Property PositionsNummer As String

   Public Property PositionsNummer_Besetzen As Boolean = True
   Public Property PositionsNummer_Erhöhen As Boolean = True
   ''' <summary>
   ''' Receive the numbers fetched by the last AddArtikel call, which passes them ByRef to
   ''' LaufendeNummerBesetzen.
   ''' </summary>
   Public NeueLaufendeNummer As Long = 0
   Public NeuePosNr As String = ""

   Private m_objTableAdapter As BestellElementeTableAdapters.BestellElementeTableAdapter
   ''' <summary>
   ''' Creates the adapter lazily on first access, so all methods share one instance; every row
   ''' wrapper is handed this same adapter.
   ''' </summary>
   Private Property objTableAdapter As BestellElementeTableAdapters.BestellElementeTableAdapter
      Get
         If m_objTableAdapter Is Nothing Then m_objTableAdapter = New Quatero.Bestellwesen.Daten.BestellElementeTableAdapters.BestellElementeTableAdapter
         Return m_objTableAdapter
      End Get
      Set(ByVal value As BestellElementeTableAdapters.BestellElementeTableAdapter)
         m_objTableAdapter = value
      End Set
   End Property

   Public Event CollectionChanged As NotifyCollectionChangedEventHandler
   Public Property objCol As New ObservableCollection(Of clsDaten_BestellElemente_Row)


   ''' <summary>
   ''' Shared by the read methods, AddArtikel and DatenAktualisieren, so AddArtikel appends to
   ''' whichever table was read last.
   ''' </summary>
   Private dt As BestellElemente.BestellElementeDataTable

   Public Overridable ReadOnly Property Rows As ObservableCollection(Of clsDaten_BestellElemente_Row)
      Get
         Return objCol
      End Get
   End Property
   Private Property HandlerGesetzt As Boolean
   Private BeimSpeichern As Boolean


   ''' <summary>
   ''' Runs the stored procedure with the head number and the PositionsNummer_Besetzen flag, then
   ''' copies its two output parameters into the ByRef arguments.
   ''' </summary>
   Public Sub LaufendeNummerBesetzen(ByRef NeueLaufendeNummer As Long, ByRef NeuePosNr As String)
      Dim cmd1 As New SqlClient.SqlCommand
      cmd1.Connection = Vorgabewerte.SqlConnector.GetSqlCon
      cmd1.CommandType = CommandType.StoredProcedure
      cmd1.CommandText = "Bestellung_LaufendeNummerBesetzen"
      cmd1.Parameters.AddWithValue("@IN_KopfNummer", KopfNummer)
      cmd1.Parameters.AddWithValue("@IN_PosNrBesetzen", PositionsNummer_Besetzen)
      cmd1.Parameters.Add("@Out_LaufendeNummer", SqlDbType.Int)
      cmd1.Parameters("@Out_LaufendeNummer").Direction = ParameterDirection.Output
      ' Output string parameters need an explicit size; 15 bounds the position number the
      ' procedure can return.
      cmd1.Parameters.Add("@Out_PositionsNummer", SqlDbType.NVarChar, 15)
      cmd1.Parameters("@Out_PositionsNummer").Direction = ParameterDirection.Output
      cmd1.ExecuteNonQuery()
      NeueLaufendeNummer = Datentypen.UtilInt.NZ(cmd1.Parameters("@Out_LaufendeNummer").Value)
      ' "0001" is the fallback handed to UtilString.NZ for the position number.
      NeuePosNr = UtilString.NZ(cmd1.Parameters("@Out_PositionsNummer").Value, "0001")
   End Sub

   ''' <summary>
   ''' Runs the insert procedure with the current head, running and position numbers. Its output
   ''' running number is never read. Returns True on success; on any exception it shows the message
   ''' and returns False.
   ''' </summary>
   Public Function Insert(Optional VorgabeHKZ As String = "") As Boolean
      Try
         Dim cmd1 As New SqlClient.SqlCommand
         cmd1.Connection = Vorgabewerte.SqlConnector.GetSqlCon
         cmd1.CommandType = CommandType.StoredProcedure
         cmd1.CommandText = "Bestellung_PositionEinfügen"
         cmd1.Parameters.AddWithValue("@IN_KopfNummer", KopfNummer)
         cmd1.Parameters.AddWithValue("@IN_LaufendeNummer", LaufendeNummer)
         cmd1.Parameters.AddWithValue("@IN_PositionsNummer", PositionsNummer)
         cmd1.Parameters.AddWithValue("@IN_PosErhöhen", PositionsNummer_Erhöhen)
         cmd1.Parameters.AddWithValue("@IN_VorgabeHKZ", VorgabeHKZ)
         cmd1.Parameters.Add("@Out_LaufendeNummer", SqlDbType.Int)
         cmd1.Parameters("@Out_LaufendeNummer").Direction = ParameterDirection.Output
         cmd1.ExecuteNonQuery()
         Return True
      Catch ex As Exception
         MsgBox(ex.ToString)
         Return False
      End Try
   End Function


   ''' <summary>
   ''' Fetches fresh numbers, creates dt if no read has run yet, and fills defaults. It then adds
   ''' the row and saves dt, which writes every pending change in that table. Returns the new row,
   ''' or Nothing after a message. The row is not added to objCol.
   ''' </summary>
   Public Function AddArtikel(Optional PositionsNummer_Besetzen As Boolean = True) As BestellElemente.BestellElementeRow
      Try

         Me.PositionsNummer_Besetzen = PositionsNummer_Besetzen
         LaufendeNummerBesetzen(NeueLaufendeNummer, NeuePosNr)
         If dt Is Nothing Then
            dt = New BestellElemente.BestellElementeDataTable
         End If
         Dim objVorgängeRow As BestellElemente.BestellElementeRow = dt.NewRow
         objVorgängeRow.KopfNummer = KopfNummer
         objVorgängeRow.LaufendeNummer = NeueLaufendeNummer
         objVorgängeRow.PositionsNummer = NeuePosNr

         NeuenSatzInit(objVorgängeRow)

         dt.AddBestellElementeRow(objVorgängeRow)

         objTableAdapter.Update(dt)
         Return objVorgängeRow

      Catch ex As Exception
         EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
         Return Nothing
      End Try
   End Function

   ''' <summary>
   ''' Sets prices and the three discounts to 0, the wholesaler delivery date to the string
   ''' "01.01.1900" and LieferDatum to 0.
   ''' </summary>
   Sub NeuenSatzInit(ByRef objVorgängeRow As BestellElemente.BestellElementeRow)
      objVorgängeRow.Ek = 0
      objVorgängeRow.Rabatt = 0
      objVorgängeRow.Rabatt_2 = 0
      objVorgängeRow.Rabatt_3 = 0
      objVorgängeRow.GH_Lieferdatum = "01.01.1900"
      objVorgängeRow.LieferDatum = 0
   End Sub

   Public Sub Löschen()
      ' Removes one position in the database but clears the whole collection, not only that entry.
      objTableAdapter.Delete_By_KopfUndLaufendeNummer(KopfNummer, LaufendeNummer)
      objCol.Clear()
   End Sub

   Public Sub Löschen_AlleElemente()
      ' Passes -1 instead of LaufendeNummer as the running number.
      objTableAdapter.Delete_By_KopfUndLaufendeNummer(KopfNummer, -1)
      objCol.Clear()
   End Sub

   Public Overridable Sub HandlerSetzen()
      ' objCol is cleared rather than replaced on each read, so the handler must be attached only
      ' once or it would fire repeatedly.
      If HandlerGesetzt = False Then
         AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
         HandlerGesetzt = True
      End If
   End Sub


   Public Sub PositionLesen_ID(ID As Integer)
      dt = Nothing
      dt = objTableAdapter.GetDataBy_Id(ID)
      objCol.Clear()
      For Each Row As BestellElemente.BestellElementeRow In dt.Rows
         objCol.Add(New clsDaten_BestellElemente_Row(Row, objTableAdapter))
      Next
      HandlerSetzen()
   End Sub

   Public Sub PositionLesen()
      dt = Nothing
      dt = objTableAdapter.Get_Position(KopfNummer, LaufendeNummer)
      objCol.Clear()
      For Each Row As BestellElemente.BestellElementeRow In dt.Rows
         objCol.Add(New clsDaten_BestellElemente_Row(Row, objTableAdapter))
      Next
      HandlerSetzen()
   End Sub



   Public Sub DatenAktualisieren()
      ' With ClearBeforeFill off, the fill merges into the existing dt instead of emptying it
      ' first. objCol is not rebuilt, and dt must already exist from an earlier read or
      ' AddArtikel.
      objTableAdapter.ClearBeforeFill = False
      objTableAdapter.Fill_Daten_BY_Nummer(dt, KopfNummer)
   End Sub

   Public Sub Get_Bestellungen_Elemente()
      dt = Nothing
      dt = objTableAdapter.Get_Daten_BY_Nummer(KopfNummer)
      objCol.Clear()
      For Each Row As BestellElemente.BestellElementeRow In dt.Rows
         objCol.Add(New clsDaten_BestellElemente_Row(Row, objTableAdapter))
      Next
      HandlerSetzen()
   End Sub

   Public Sub Get_Bestellungen_Elemente_Bestellt(Optional isBestellt As Boolean = True)
      dt = Nothing
      dt = objTableAdapter.GetDataBy_Nummer_Bestellt(KopfNummer, isBestellt)
      objCol.Clear()
      For Each Row As BestellElemente.BestellElementeRow In dt.Rows
         objCol.Add(New clsDaten_BestellElemente_Row(Row, objTableAdapter))
      Next
      HandlerSetzen()
   End Sub

   ''' <summary>
   ''' Builds a one-row table in a local dt that hides the field. It saves the row, then rereads so
   ''' objCol holds only the new position.
   ''' </summary>
   Public Sub Neu()
      Dim Row As BestellElemente.BestellElementeRow
      Dim dt As New BestellElemente.BestellElementeDataTable
      Row = dt.NewRow
      ' With no running number set, it takes the database maximum plus one (max 7 gives 8).
      ' Otherwise it only increments the current value (3 gives 4) without asking the database.
      If UtilInt.NumLeer(LaufendeNummer) = True Then
         LaufendeNummer = UtilInt.NZ(objTableAdapter.GetMax_LaufendeNummer(KopfNummer), 0) + 1
      Else
         LaufendeNummer = LaufendeNummer + 1
      End If
      Row.KopfNummer = KopfNummer
      Row.LaufendeNummer = LaufendeNummer
      dt.AddBestellElementeRow(Row)
      objTableAdapter.Update(dt)
      PositionLesen()
   End Sub

   Private Sub ItemsCollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)

   End Sub

   Private Sub Init()
   End Sub

   Sub New()
      Init()
   End Sub

   Sub New(KopfNummer As String)
      Me.KopfNummer = KopfNummer
      Init()
   End Sub

End Class
