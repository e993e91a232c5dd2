' Manages the detail lines of one macro, identified by the HKZ and MakroNummer properties, which
' must be set before any read or write. The load methods fill a typed ArtikelMakros table through
' a lazily created table adapter and wrap each row in a clsDaten_ArtikelMakros_Row that shares the
' same adapter. These wrappers go into the observable collection for binding. The loaded table dt
' is kept, so AddArtikel appends new rows to it and its Update also saves pending edits. Other
' methods delete, insert, copy or number lines directly in the database without reloading the
' collection.
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar
Public Class clsDaten_ArtikelMakros
    Public Property HKZ As String
    Public Property MakroNummer As String
    Public Property ZeilenNummer As Integer


    Private m_objTableAdapter As ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter
    ''' <summary>
    ''' The adapter is created on first use, so every method can use it without a null check.
    ''' </summary>
    Private Property objTableAdapter As ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter
        Get
            If m_objTableAdapter Is Nothing Then
                m_objTableAdapter = New ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter()
            End If
            Return m_objTableAdapter
        End Get
        Set(ByVal value As ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter)
            m_objTableAdapter = value
        End Set
    End Property


    Public Event CollectionChanged As System.Collections.Specialized.NotifyCollectionChangedEventHandler
    Public Property objCol As New ObservableCollection(Of clsDaten_ArtikelMakros_Row)
    Public Overridable ReadOnly Property Rows As ObservableCollection(Of clsDaten_ArtikelMakros_Row)
        Get
            Return objCol
        End Get
    End Property
    ''' <summary>
    ''' Records that the collection handler is attached, so repeated loads do not attach it again.
    ''' </summary>
    Private Property HandlerGesetzt As Boolean


    ''' <summary>
    ''' Gives a fresh row zero values for the numeric columns, before AddArtikel sets the key
    ''' columns.
    ''' </summary>
    Public Sub NeuenSatzInit(ByRef obRow As ArtikelMakros.ArtikelMakrosRow)
        obRow.VonPos = 0
        obRow.VonPos = 0
        obRow.Menge = 0
        obRow.Ident = 0
        obRow.Kennung = 0
    End Sub


    ''' <summary>
    ''' Returns the highest ZeilenNummer of this macro plus one through the ByRef argument. A macro
    ''' with no lines gives 1; one whose highest line is 5 gives 6.
    ''' </summary>
    Public Sub ZeilenNummerBesetzen(ByRef NeueZeilenNummer As Long)
        NeueZeilenNummer = UtilInt.NZ(SqlConnector.DMax("ZeilenNummer", "ArtikelMakros", "HKZ='" & Replace(HKZ, "'", "''") & "' AND MakroNummer='" & Replace(MakroNummer, "'", "''") & "'"), 0) + 1
    End Sub

    ''' <summary>
    ''' Deletes in the database only the line whose number is in ZeilenNummer, but clears the whole
    ''' collection, so callers reload afterwards.
    ''' </summary>
    Public Overridable Sub Löschen()
        objTableAdapter.Delete_By_MakroUndZeilenNummer(HKZ, MakroNummer, ZeilenNummer)
        objCol.Clear()
    End Sub

    ''' <summary>
    ''' Inserts a line through the stored procedure ArtikelMakro_ZeileEinfügen, using the current
    ''' HKZ, MakroNummer and ZeilenNummer. It returns True on success; any error is shown in a
    ''' message box and gives False.
    ''' </summary>
    Public Function Insert(Optional ArtikelHKZ As String = "") As Boolean
        Try

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = SqlConnector.GetSqlCon()
            cmd.CommandType = System.Data.CommandType.StoredProcedure
            cmd.CommandText = "ArtikelMakro_ZeileEinfügen"
            cmd.Parameters.AddWithValue("@IN_HKZ", HKZ)
            cmd.Parameters.AddWithValue("@IN_MakroNummer", MakroNummer)
            cmd.Parameters.AddWithValue("@IN_ArtikelHKZ", UtilString.NZ(ArtikelHKZ))
            cmd.Parameters.AddWithValue("@IN_ZeilenNummer", ZeilenNummer)
            cmd.Parameters.Add("@Out_ZeilenNummer", System.Data.SqlDbType.Int)
            cmd.Parameters("@Out_ZeilenNummer").Direction = System.Data.ParameterDirection.Output
            cmd.ExecuteNonQuery()

            Return True

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes every line of this macro in the database and empties the collection.
    ''' </summary>
    Public Sub Löschen_AlleElemente()
        objTableAdapter.Delete_By_MakroNummer(HKZ, MakroNummer)
        objCol.Clear()
    End Sub
    Public Overridable Sub HandlerSetzen()
        If HandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
    End Sub

    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)

    End Sub

    Public ReadOnly Property AnzahlMakrosMitFehlendenArtikeln As Integer
        Get
            If objTableAdapter Is Nothing = False Then
                Return objTableAdapter.Get_AnzahlFehlendeArtikel().Value
            Else
                Return 0
            End If
        End Get
    End Property

    Private dt As ArtikelMakros.ArtikelMakrosDataTable
    ''' <summary>
    ''' All three load methods follow one pattern: replace dt, clear the collection, wrap each row,
    ''' then attach the collection handler once.
    ''' </summary>
    Public Sub Get_Elemente_Ohne_BestellNrUndHKZ()
        dt = Nothing
        dt = objTableAdapter.Get_ElementeOhneBestellNrUndHaendler()
        objCol.Clear()
        For Each Row As ArtikelMakros.ArtikelMakrosRow In dt.Rows
            objCol.Add(New clsDaten_ArtikelMakros_Row(Row, objTableAdapter))
        Next
        HandlerSetzen()
    End Sub

    Public Sub Get_Elemente_Ohne_MakroAngaben()
        dt = Nothing
        dt = objTableAdapter.Get_ElementeOhneMakroAngaben()
        objCol.Clear()
        For Each Row As ArtikelMakros.ArtikelMakrosRow In dt.Rows
            objCol.Add(New clsDaten_ArtikelMakros_Row(Row, objTableAdapter))
        Next
        HandlerSetzen()
    End Sub
    Public Sub MakroElementeLesen()
        dt = Nothing
        dt = objTableAdapter.GetBy_HKZ_Nummer(HKZ, MakroNummer)
        objCol.Clear()
        For Each R As ArtikelMakros.ArtikelMakrosRow In dt.Rows
            objCol.Add(New clsDaten_ArtikelMakros_Row(R, objTableAdapter))
        Next
        HandlerSetzen()
    End Sub

    ''' <summary>
    ''' Copies every line of the source macro to the target with the same ZeilenNummer values, in
    ''' one INSERT … SELECT. Lines the target already has are kept, and the collection is not
    ''' refreshed.
    ''' </summary>
    Public Sub MakroKopieren(Von_HKZ As String, Von_MakroNummer As String, Auf_HKZ As String, Auf_MakroNummer As String)
        Dim Sql As String = ""
        Sql = "INSERT INTO " & _
            "[dbo].[ArtikelMakros] " & _
             "([HKZ],[MakroNummer],[ZeilenNummer],[SetMerker],[MatchCode],[Text],[AufrufMerker]," & _
             "[ArtikelNr],[Menge],[Ident],[Haendler],[Kennung],[VKz],[VKz_String],[Text2],[Kennziffer],[VonPos],[BisPos]) " & _
                "SELECT " & _
                "'" & Replace(Auf_HKZ, "'", "''") & "','" & Replace(Auf_MakroNummer, "'", "''") & "',[ZeilenNummer],[SetMerker],[MatchCode],[Text],[AufrufMerker]," & _
                "[ArtikelNr],[Menge],[Ident],[Haendler],[Kennung],[VKz],[VKz_String],[Text2],[Kennziffer],[VonPos],[BisPos] FROM " & _
            "ArtikelMakros WHERE HKZ='" & Replace(Von_HKZ, "'", "''") & "' AND MakroNummer='" & Replace(Von_MakroNummer, "'", "''") & "'"
        SqlConnector.RunSql(Sql)
    End Sub


    ''' <summary>
    ''' Creates and saves a new line and returns its row; the row is not added to the collection.
    ''' </summary>
    Public Function AddArtikel(Optional VorgabeZeilenNummer As Integer = 0, Optional ManuellerArtikel As Boolean = False,
                               Optional LeerzeileAnlegen As Boolean = False) As ArtikelMakros.ArtikelMakrosRow
        If dt Is Nothing Then dt = New ArtikelMakros.ArtikelMakrosDataTable()
        Dim objRow As ArtikelMakros.ArtikelMakrosRow = dt.NewRow()
        NeuenSatzInit(objRow)
        ' If UtilInt.NumLeer treats the given number as unset, the stored maximum for this macro
        ' plus one is used, so a maximum of 4 gives 5. The ZeilenNummer property is overwritten in
        ' both cases.
        If UtilInt.NumLeer(VorgabeZeilenNummer) Then
            ZeilenNummer = UtilInt.NZ(objTableAdapter.Get_MaxZeilenNummerFromMakro(HKZ, MakroNummer), 0) + 1
        Else
            ZeilenNummer = VorgabeZeilenNummer
        End If
        'Hier die Daten rein setzen die gestetzt werden sollen
        objRow.HKZ = HKZ
        objRow.MakroNummer = MakroNummer
        objRow.ZeilenNummer = ZeilenNummer
        If ManuellerArtikel OrElse LeerzeileAnlegen Then ' wenn der Artikel nur manuell besetzt ist
            objRow.Ident = -99
            objRow.Haendler = "XXXX"
            objRow.ArtikelNr = ""
            objRow.Menge = 1
            objRow.VK_Manuell = 0
            objRow.LohnMinuten_Manuell = 0
            objRow.LohnMinuten_Ignorieren = False
            objRow.Kennziffer = "AP"
            objRow.Text_Manuell = ""
            objRow.SetMerker = "L"
            objRow.Kennung = 0
            objRow.VKz = 0
            ' An empty line starts from the manual-line values and then overrides Kennziffer,
            ' Text_Manuell, Kennung and VKz.
            If LeerzeileAnlegen Then
                objRow.Kennziffer = "LZ"
                objRow.Text_Manuell = "Leerzeile"
                objRow.Kennung = 100
                objRow.VKz = 100
            End If
        End If
        dt.AddArtikelMakrosRow(objRow)
        ' Updating the whole table also saves any pending changes to rows loaded earlier into dt.
        objTableAdapter.Update(dt)
        Return objRow
    End Function

    ''' <summary>
    ''' Sets the key that every later query and insert of this object uses.
    ''' </summary>
    Public Sub New(ByVal HKZ As String, ByVal MakroNummer As String)
        Me.HKZ = HKZ
        Me.MakroNummer = MakroNummer
    End Sub
    Public Sub New()

    End Sub
End Class
