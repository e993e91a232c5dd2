' Wraps the rows of the BestellElementeAuswahl_Preise typed table and adds direct read and write
' access to the matching record in the BestellElementeAuswahl table. The list class loads typed
' rows through the table adapter and wraps each one in a row object held in an observable
' collection. It loads either all rows for the current ProgID or those for its Sort. Each row
' object runs its own query on construction, keyed by ProgID and Sort, and keeps the result for
' its getters. Its setters send an UPDATE straight to the database.
Imports Quatero
Imports Quatero.Bestellwesen
Imports Quatero.Bestellwesen.Interface
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Projektauftrag.Datenzugriff.DataSets
Imports Quatero.Lager
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Daten
Imports Quatero.Warenkorb
Imports Quatero.Artikel.Suchen

''' <summary>
''' Row wrapper whose extra Auswahl_ values come from a separate DataTable loaded once in the
''' constructor, not from the typed row.
''' </summary>
Public Class clsDaten_BestellElementeAuswahl_Preise_Verarbeiten_Row
    Inherits clsDaten_BestellElementeAuswahl_Preise_Row_Definition
    ''' <summary>
    ''' Result of BestellElementeLesen; it stays Nothing when the row has no Sort, so every getter
    ''' falls back to its default.
    ''' </summary>
    Private Property dt As DataTable
    Dim objTableAdapter As BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter

    Private BeimSpeichern As Boolean = False

    ''' <summary>
    ''' Doubles each single quote so text can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Guards every getter: without loaded data the getters return "", 0 or False instead of
    ''' indexing an empty table. If the query yields several rows, only the first is read.
    ''' </summary>
    Private Function SatzDa() As Boolean
        Return (dt IsNot Nothing AndAlso dt.Rows.Count > 0)
    End Function

    ''' <summary>
    ''' Pattern for all Auswahl_ properties: the getter reads the snapshot in dt, while the setter
    ''' writes to every BestellElementeAuswahl record with this ProgId and Sort. The setter does not
    ''' touch dt, so reading the property back returns the old value until a new row object is
    ''' built, for example by calling Lesen again.
    ''' </summary>
    Public Property Auswahl_HKZ As String
        Get
            If SatzDa() Then
                Return UtilString.NZ(dt.Rows(0)("HKZ"))
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            Vorgabewerte.SqlConnector.RunSql("Update BestellElementeAuswahl Set HKZ='" & SqlText(UtilString.NZ(value)) & "' WHERE ProgId='" & globalVorgaben.ProgID & "' AND Sort='" & SqlText(Row.Sort) & "'")
        End Set
    End Property
    Public Property Auswahl_BestellNummer As String
        Get
            If SatzDa() Then
                Return UtilString.NZ(dt.Rows(0)("BestellNummer"))
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            Vorgabewerte.SqlConnector.RunSql("Update BestellElementeAuswahl Set BestellNummer='" & SqlText(UtilString.NZ(value)) & "' WHERE ProgId='" & globalVorgaben.ProgID & "' AND Sort='" & SqlText(Row.Sort) & "'")
        End Set
    End Property
    Public Property Auswahl_LagerMenge As Double
        Get
            If SatzDa() Then
                Return UtilDouble.NZ(dt.Rows(0)("LagerMenge"))
            End If
            Return 0
        End Get
        Set(ByVal value As Double)
            ' The number is turned into text by CStr under the current culture and passed through
            ' ReplaceKomma before it is placed unquoted in the statement; the other numeric
            ' setters do the same.
            Vorgabewerte.SqlConnector.RunSql("Update BestellElementeAuswahl Set LagerMenge=" & ReplaceKomma(CStr(value)) & " WHERE ProgId='" & globalVorgaben.ProgID & "' AND Sort='" & SqlText(Row.Sort) & "'")
        End Set
    End Property
    Public Property Auswahl_EK As Double
        Get
            If SatzDa() Then
                Return UtilDouble.NZ(dt.Rows(0)("EK"))
            End If
            Return 0
        End Get
        Set(ByVal value As Double)
            Vorgabewerte.SqlConnector.RunSql("Update BestellElementeAuswahl Set EK=" & ReplaceKomma(CStr(value)) & " WHERE ProgId='" & globalVorgaben.ProgID & "' AND Sort='" & SqlText(Row.Sort) & "'")
        End Set
    End Property
    Public Property Auswahl_Vk1 As Double
        Get
            If SatzDa() Then
                Return UtilDouble.NZ(dt.Rows(0)("VK1"))
            End If
            Return 0
        End Get
        Set(ByVal value As Double)
            Vorgabewerte.SqlConnector.RunSql("Update BestellElementeAuswahl Set Vk1=" & ReplaceKomma(CStr(value)) & " WHERE ProgId='" & globalVorgaben.ProgID & "' AND Sort='" & SqlText(Row.Sort) & "'")
        End Set
    End Property
    Public Property Auswahl_Vk2 As Double
        Get
            If SatzDa() Then
                Return UtilDouble.NZ(dt.Rows(0)("VK2"))
            End If
            Return 0
        End Get
        Set(ByVal value As Double)
            Vorgabewerte.SqlConnector.RunSql("Update BestellElementeAuswahl Set Vk2=" & ReplaceKomma(CStr(value)) & " WHERE ProgId='" & globalVorgaben.ProgID & "' AND Sort='" & SqlText(Row.Sort) & "'")
        End Set
    End Property
    Public Property Auswahl_Rabatt As Double
        Get
            If SatzDa() Then
                Return UtilDouble.NZ(dt.Rows(0)("Rabatt"))
            End If
            Return 0
        End Get
        Set(ByVal value As Double)
            Vorgabewerte.SqlConnector.RunSql("Update BestellElementeAuswahl Set Rabatt=" & ReplaceKomma(CStr(value)) & " WHERE ProgId='" & globalVorgaben.ProgID & "' AND Sort='" & SqlText(Row.Sort) & "'")
        End Set
    End Property


    Public Property Auswahl_Bestellen As Boolean
        Get
            If SatzDa() Then
                Return UtilBool.NZ(dt.Rows(0)("Bestellen"))
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Vorgabewerte.SqlConnector.RunSql("Update BestellElementeAuswahl Set Bestellen=" & UtilDouble.NZ(value) & " WHERE ProgId='" & globalVorgaben.ProgID & "' AND Sort='" & SqlText(Row.Sort) & "'")
        End Set
    End Property
    Public Property Auswahl_LangText As String
        Get
            If SatzDa() Then
                Return UtilString.NZ(dt.Rows(0)("LangText"))
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            Vorgabewerte.SqlConnector.RunSql("Update BestellElementeAuswahl Set LangText='" & SqlText(UtilString.NZ(value)) & "' WHERE ProgId='" & globalVorgaben.ProgID & "' AND Sort='" & SqlText(Row.Sort) & "'")
        End Set
    End Property

    ''' <summary>
    ''' Read-only here; no member of this class writes this column.
    ''' </summary>
    Public ReadOnly Property ProjektEKVerwenden As Boolean
        Get
            If SatzDa() Then
                Return UtilBool.NZ(dt.Rows(0)("ProjektEKVerwenden"))
            End If
            Return False

        End Get
    End Property

    ''' <summary>
    ''' Runs once, from the constructor. It is skipped when Row is Nothing or has an empty Sort,
    ''' which leaves dt as Nothing.
    ''' </summary>
    Private Sub BestellElementeLesen()
        If (Row IsNot Nothing AndAlso IsStringLeer(Row.Sort) = False) Then
            dt = Vorgabewerte.SqlConnector.GetData("Select HKZ, BestellNummer, EK,VK1,VK2,Rabatt, ProjektEKVerwenden, Ek,Bestellen,LangText, Lagermenge From BestellElementeAuswahl WHERE ProgId='" & globalVorgaben.ProgID & "' AND Sort='" & SqlText(Row.Sort) & "'")
        End If
    End Sub

    ''' <summary>
    ''' Every wrapped row with a Sort issues its own query here, so one Lesen call costs the adapter
    ''' query plus up to one query per row.
    ''' </summary>
    Public Sub New(ByRef R As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseRow, ByRef objTableAdapter As BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter)
        MyBase.New(R, objTableAdapter)
        Row = R
        Me.objTableAdapter = objTableAdapter
        BestellElementeLesen()
    End Sub


End Class

''' <summary>
''' Loads the price-selection rows for the current ProgID and exposes them as one observable
''' collection that keeps its identity across reloads.
''' </summary>
Public Class clsDaten_BestellElementeAuswahl_Preise_Verarbeiten

    Public Property Sort As String

    ''' <summary>
    ''' Highest HKZ_ column number, from 1 to 20, that is filled in any loaded row; only Lesen sets
    ''' it.
    ''' </summary>
    Property AnzahlHändlerInAuswahl As Integer
    Public Event CollectionChanged As Specialized.NotifyCollectionChangedEventHandler

    Dim objCol As ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahl_Preise_Verarbeiten_Row)
    Dim dt As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseDataTable
    Dim m_objTableAdapter As BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter

    Private BeimSpeichern As Boolean

    Public Enum eLeseArt
        Alle = 1
        Einen = 2
    End Enum


#Region " --- Properties --- "

    ''' <summary>
    ''' Created lazily on first access, so Lesen works even when no adapter was assigned; the same
    ''' adapter is handed to every row object.
    ''' </summary>
    Public Property objTableAdapter() As BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter
        Get
            If (m_objTableAdapter Is Nothing) Then
                m_objTableAdapter = New BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter
            End If
            Return m_objTableAdapter
        End Get
        Set(ByVal value As BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter)
            m_objTableAdapter = value
        End Set
    End Property

    ''' <summary>
    ''' The same collection instance for the life of the object; Lesen clears and refills it rather
    ''' than replacing it, so bindings stay attached.
    ''' </summary>
    Public ReadOnly Property Rows() As ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahl_Preise_Verarbeiten_Row)
        Get
            Return objCol
        End Get
    End Property

    ''' <summary>
    ''' Alle loads through GetDataBY_ProgID for globalVorgaben.ProgID; any other value loads by the
    ''' Sort property, which must be set first, e.g. through New(Sort).
    ''' </summary>
    Public Sub Lesen(ZugriffsArt As clsDaten_BestellElementeAuswahl_Preise_Verarbeiten.eLeseArt)
        dt = Nothing
        If (ZugriffsArt = eLeseArt.Alle) Then
            dt = objTableAdapter.GetDataBY_ProgID(globalVorgaben.ProgID)
        Else
            dt = objTableAdapter.GetDataBy_Sort(globalVorgaben.ProgID, Sort)
        End If


        Dim i As Integer
        ' The collection is cleared and the counter reset so a second call neither appends to nor
        ' inherits from the previous load.
        objCol.Clear()
        AnzahlHändlerInAuswahl = 0

        For Each R As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseRow In dt.Rows
            objCol.Add(New clsDaten_BestellElementeAuswahl_Preise_Verarbeiten_Row(R, objTableAdapter))
            ' Tracks the largest filled index, not the number of filled columns. One row with
            ' HKZ_1 and HKZ_4 set and another with HKZ_7 set give 7, with the gaps counted.
            For i = 1 To 20
                If IsStringLeer(R("HKZ_" & i.ToString)) = False Then
                    If (AnzahlHändlerInAuswahl < i) Then
                        AnzahlHändlerInAuswahl = i
                    End If
                End If
            Next i
        Next

        ' Lesen may be called repeatedly on the same collection; the flag keeps the handler from
        ' being added once per call.
        If HandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If


    End Sub

    Private Sub ItemsCollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)
        If Not (e.NewItems Is Nothing) AndAlso e.NewItems.Count = 1 Then
        ElseIf Not (e.OldItems Is Nothing) AndAlso e.OldItems.Count = 1 Then
        End If
    End Sub

    Private Property HandlerGesetzt As Boolean

#End Region

#Region " --- Methods --- "

    ''' <summary>
    ''' Both constructors create the collection, which Lesen needs before it calls Clear; use
    ''' New(Sort) when reading with eLeseArt.Einen.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        objCol = New ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahl_Preise_Verarbeiten_Row)
    End Sub

    Public Sub New(Sort As String)
        MyBase.New()
        objCol = New ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahl_Preise_Verarbeiten_Row)
        Me.Sort = Sort

    End Sub


#End Region

End Class
