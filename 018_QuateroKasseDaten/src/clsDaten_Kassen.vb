Imports System
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports Quatero.Basis.Datentypen
Imports System.Data


''' <summary>
'''   Klasse zum Speichern der Kassen 
'''   Es werden Klassen zu jeder Tabellenzeile erzeugt. Der Vorteil dieser hat zwei Auswirkungen:
'''   Das Update erfolgt Zellenweiße. Wenn es zwischen dem inlesen und update in der Zwischenzeit
'''   jemand etwas geändert hat, fällt nicht der gesemte Datensatz heraus, sondern nur der wirklich
'''   geänderte Eintrag. Ü Verbesserung in der 131. Der zweite Grund warum eine Extra-Klasse sinn macht
'''   ist, weil die Tabellenzeilen von Shadows sind und es daher WPF probleme gibt. 
''' </summary>
Public Class clsDaten_Kassen_Row
    Implements INotifyPropertyChanged

#Region "Table Properties"

    ''' <summary>
    ''' Property zum Übertragen der Kassen-Daten an die Datenbank
    ''' </summary>
    ''' <remarks>
    ''' Da es keinen Updater gibt, muss hier der Row manuell übergeben werden, bzw. Elementweise übertragen.
    ''' </remarks>
    Private m_Row As Kassen.KassenRow
    Public Property Row() As Kassen.KassenRow
        Get
            Return m_Row
        End Get
        Set(ByVal value As Kassen.KassenRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    '''   die Eindeutige Kassennummer
    ''' </summary>
    ''' <value>   eindeutige Kassennummer</value>
    ''' <returns>   eindeutige Kassennummer</returns>
    Public Property KassenNr() As Integer
        Get
            Return Row.KassenNr
        End Get
        Set(ByVal value As Integer)
            Row.KassenNr = value
            PropertyChanged("KassenNr")
        End Set
    End Property

    ''' <summary>
    '''   der Kassenname, also welche Komponente ist die kasse
    ''' </summary>
    ''' <value>   Kassenname</value>
    ''' <returns>   Kassenname</returns>
    Public Property KassenName() As String
        Get
            Return Row.KassenName
        End Get
        Set(ByVal value As String)
            Row.KassenName = value
            ' KassenName and AnfangsBestand are written to the database on every set. The other
            ' balances only change the row until Speichern is called.
            Speichern()
            PropertyChanged("KassenName")
        End Set
    End Property

    ''' <summary>
    '''     der Kassenanfangsbestand
    ''' </summary>
    ''' <value>der Kassenanfangsbestand</value>
    ''' <returns>der Kassenanfangsbestand</returns>
    Public Property AnfangsBestand() As Double
        Get
            Return Row.AnfangsBestand
        End Get
        Set(ByVal value As Double)
            Row.AnfangsBestand = value
            Speichern()
            PropertyChanged("AnfangsBestand")
        End Set
    End Property

    ''' <summary>
    '''     der aktuelle Kassenbestand
    ''' </summary>
    ''' <value>der aktuelle Kassenbestand</value>
    ''' <returns>der aktuelle Kassenbestand</returns>
    ''' <remarks>Änderung #302</remarks>
    Public Property AktuellerBestand() As Double
        Get
            Return Row.AktuellerBestand
        End Get
        Set(ByVal value As Double)
            Row.AktuellerBestand = value
            PropertyChanged("AktuellerBestand")
        End Set
    End Property

    ''' <summary>
    '''     der Kassenendbestand
    ''' </summary>
    ''' <value>der Kassenendbestand</value>
    ''' <returns>der Kassenendbestand</returns>
    Public Property EndBestand() As Double
        Get
            Return Row.EndBestand
        End Get
        Set(ByVal value As Double)
            Row.EndBestand = value
            PropertyChanged("EndBestand")
        End Set
    End Property

    Public Property ClientGuid() As String
        Get
            Return Row.ClientGuid
        End Get
        Set(value As String)
            PropertyChanged("ClientGuid")
        End Set
    End Property


    ''' <summary>
    '''   Kasse Löschen
    ''' </summary>
    Public Sub Löschen()
        Row.Delete()
        objKassenTableAdapter.Update(Row)
        PropertyChanged("Row")
    End Sub

#End Region

#Region "Daten speichern"

    Private BeimSpeichern As Boolean = False
    Public Sub Speichern()
        ' Guards against a nested call while an Update for this row is still running, so the row
        ' is never sent twice at the same time.
        If BeimSpeichern = True Then Exit Sub
        BeimSpeichern = True
        objKassenTableAdapter.Update(Row)
        BeimSpeichern = False
    End Sub

#End Region

#Region "Implementierung von INotifyPropertyChanged"
    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        ' Name must match the property name exactly, or bound screens will not refresh.
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
#End Region

#Region "TableAdapter Property"

    Public Property objKassenTableAdapter() As KassenTableAdapters.KassenTableAdapter

#End Region

#Region "der Konstruktor"

    Public Sub New()
        ' Row and adapter stay Nothing here. Both must be set before any other member is used,
        ' since every property goes through Row.
        Me.New(Nothing, Nothing)
    End Sub

    ''' <summary>
    '''   zu einer Kassenzeile wird der Tableadapter übergeben. Eine Kassenzeile
    '''   kann sich immer nur selbst updaten.
    ''' </summary>
    Public Sub New(ByVal R As Kassen.KassenRow, ByVal objKassenTableadapter As KassenTableAdapters.KassenTableAdapter)
        Me.Row = R
        Me.objKassenTableAdapter = objKassenTableadapter
    End Sub
#End Region


End Class

''' <summary>
''' klassische Klasse
''' </summary>
Public Class clsDaten_Kassen

#Region "TableAdapter und Properties"
    Public Property KassenNr() As Integer

    Public objKassenTableAdapter As KassenTableAdapters.KassenTableAdapter


    Public Event CollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)

    ''' <summary>
    '''   die Kassenzeilen als Kollektion
    ''' </summary>
    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_Kassen_Row)
        Get
            Return objColKassen
        End Get
    End Property

    ''' <summary>
    '''   Schaut ob Kasseneintrag bereits vorhanden ist. 
    ''' </summary>
    ''' <remarks>
    ''' Funktion ist zum Abchecken ob die Kasse nun bereit in der DB vorhanden ist.
    ''' </remarks>
    Private Function KasseVorhanden() As Boolean
        TableAdapterSetzen_Kassen()

        ' A null count from the query counts as 0, meaning not present.
        If UtilInt.NZ(objKassenTableAdapter.IsKasseVorhanden(KassenNr), 0) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region "Funktionen um eine Kollektion zu Erzeugen"
    Private objColKassen As New ObservableCollection(Of clsDaten_Kassen_Row)
    ''' <summary>
    '''   Das Datatabel das die Kassendaten enthält
    ''' </summary>
    Private dtKassen As Kassen.KassenDataTable

    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        ' Hier wird ein neuer Eintrag in die Kassen-Tabelle gespeichert.
        If Not e.NewItems Is Nothing AndAlso e.NewItems.Count = 1 Then

            Dim KassenDaten As clsDaten_Kassen_Row = TryCast(e.NewItems(0), clsDaten_Kassen_Row)

            If KassenDaten Is Nothing = False Then
                ' This overwrites the class-wide KassenNr with the number of the added item.
                Me.KassenNr = KassenDaten.KassenNr


                ' An existing number is neither added nor saved again. This is the path taken when
                ' ColSetzen refills the list after the handler is already attached.
                If KasseVorhanden() = True Then

                Else
                    ' A row made with NewRow is detached and Update ignores it. Adding it to the
                    ' table first gives it the Added state, so Speichern inserts it.
                    dtKassen.AddKassenRow(KassenDaten.Row)
                    KassenDaten.Speichern()
                End If

            End If

        ' Hier wird ein eintrag aus der Tabelle gelöscht.
        ElseIf Not e.OldItems Is Nothing AndAlso e.OldItems.Count = 1 Then
            Dim KassenDaten As clsDaten_Kassen_Row = TryCast(e.OldItems(0), clsDaten_Kassen_Row)
            If KassenDaten Is Nothing = False AndAlso Not KassenDaten.Row Is Nothing Then
                ' A row already marked as deleted is not deleted or sent again.
                If KassenDaten.Row.RowState <> DataRowState.Deleted Then
                    KassenDaten.Löschen()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' ist der Handler gesetzt?
    ''' </summary>
    Private Property BelegeHandlerGesetzt() As Boolean

    Private Sub TableAdapterSetzen_Kassen()
        ' The adapter is made once and reused. Every row wrapper gets this same instance.
        If objKassenTableAdapter Is Nothing = True Then objKassenTableAdapter = New KassenTableAdapters.KassenTableAdapter
    End Sub

    Private Sub ColSetzen()
        objColKassen.Clear()
        For Each R As Kassen.KassenRow In dtKassen.Rows
            objColKassen.Add(New clsDaten_Kassen_Row(R, objKassenTableAdapter))
        Next

        '' Evtl ist hier ein Handler zu setzen
        '' Es muss sichergestellt sein, dass der Handler in jedem Fall nur einmal gesetzt wird
        If BelegeHandlerGesetzt = False Then
            AddHandler objColKassen.CollectionChanged, AddressOf ItemsCollectionChanged
            BelegeHandlerGesetzt = True
        End If

    End Sub

    ''' <summary>
    ''' Collections werden mit allen Daten gefüllt. für Combobox
    ''' </summary>
    Public Sub Get_AlleKassen()
        TableAdapterSetzen_Kassen()
        dtKassen = Nothing
        dtKassen = objKassenTableAdapter.GetData

        ColSetzen()
    End Sub

    ''' <summary>
    '''     Lesen der Kassendatne
    ''' </summary>
    ''' <remarks>
    '''   !!! Lesen der notwendigen Daten
    ''' </remarks>
    Public Sub Get_Kasse()
        TableAdapterSetzen_Kassen()

        dtKassen = Nothing
        dtKassen = objKassenTableAdapter.GetKassenDaten(KassenNr)

        ColSetzen()
    End Sub

#End Region

#Region "Kasse löschen"
    ''' <summary>
    '''   löscht eine Kasse.
    ''' </summary>
    Public Sub KasseLöschen()
        TableAdapterSetzen_Kassen()
        ' This deletes by number directly in the database. dtKassen and the collection keep the
        ' register until they are read again.
        objKassenTableAdapter.KasseLöschen(KassenNr)
    End Sub
#End Region

#Region "Kasse anlegen"

    Private BeimSpeichern As Boolean

    ''' <summary>
    ''' Füllt eine noch nicht vorhandene Kasse mit Daten und gibt sie zurück.
    ''' Ändert die Eigenschaft <see cref="KassenNr"/>.
    ''' </summary>
    ''' <param name="Bezeichnung">Bezeichnung der neuen Kasse</param>
    ''' <returns>Neuer Kassenersatz</returns>
    Public Function KasseDazu(Optional ByVal Bezeichnung As String = "") As Kassen.KassenRow
        TableAdapterSetzen_Kassen()
        ' NewRow needs a table, so all registers are loaded if none have been loaded yet.
        If dtKassen Is Nothing Then
            Get_AlleKassen()
        End If
        ' The number comes from the adapter. With an empty Bezeichnung and number 7, the name
        ' becomes "Kasse 7".
        KassenNr = CInt(objKassenTableAdapter.GetNeueKassenNr())

        Dim R As Kassen.KassenRow
        R = CType(dtKassen.NewRow(), Kassen.KassenRow)
        R.KassenNr = KassenNr
        If Bezeichnung = "" Then
            R.KassenName = "Kasse " & KassenNr.ToString()
        Else
            R.KassenName = Bezeichnung
        End If
        R.AnfangsBestand = 0
        R.EndBestand = 0
        R.AktuellerBestand = 0
        R.ClientGuid = ""

        ' With the handler attached, this insert fires ItemsCollectionChanged, which adds the row
        ' to dtKassen and saves it if the number is not yet in the database.
        objColKassen.Insert(0, New clsDaten_Kassen_Row(R, objKassenTableAdapter))

        Return R
    End Function

#End Region

#Region "Konstruktoren"

    Public Sub New()
    End Sub

    ''' <summary>
    '''     ist der übliche Konstruktor mit Daten
    ''' </summary>
    ''' <param name="KassenNr">Die gesuchte Kassen</param>
    Public Sub New(ByVal KassenNr As Integer)
        Me.KassenNr = KassenNr
        ' Only the register with this number is loaded into the collection.
        Get_Kasse()
    End Sub
#End Region

End Class
