' Base for a source of web orders: a derived class supplies the header text, the fetch of new
' orders and the source number, while this class holds the source's settings and its list of open
' order transactions. The constructor sets ID, loads the settings through LoadOptions from a cache
' shared by all instances and keyed by ID, and can fill NeueBestellvorgaenge with the unprocessed
' heads read for that ID. MarkierteVerarbeiten and GleicheAbholernamenZusammenfassen then save
' transactions and take them out of that list, and property setters report changes through
' PropertyChanged.
Option Compare Text
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports LiBraS.Artikel.Datenzugriff.tblWebBest_KopfTableAdapters
Imports Belletra.Basis.Variables
Public MustInherit Class clsWebBestQuelle
    Implements INotifyPropertyChanged

#Region "MustOverride"

    Public MustOverride ReadOnly Property TabItemHeader As String

    Public MustOverride Function NeueVorgaengeAbrufen() As Integer
    Public MustOverride Function QuelleID() As Integer 'überschreiben
#End Region

    ''' <summary>
    ''' Shared by all instances and keyed by GetWebShopKey, so each ID reads its settings from
    ''' GlobalVar once per process.
    ''' </summary>
    Protected Shared objOptionsCache As Collection = Nothing

    Public Overridable ReadOnly Property OptionenSichtbar As Boolean
        Get
            ' Source 1 hides the options; every other ID shows them.
            If QuelleID() = 1 Then
                Return False
            End If

            Return True
        End Get
    End Property

    Public Overridable Property IsSelected As Boolean

#Region "Basis"
    Public Overridable Property QuelleVersendetImmer As Boolean
        Get
            Return blnQuelleVersendetImmer
        End Get
        Set(value As Boolean)
            blnQuelleVersendetImmer = value
            PropertyChanged("QuelleVersendetImmer")
        End Set
    End Property
    Private blnQuelleVersendetImmer As Boolean

    Public Overridable Property QuelleVersendetDirektAnKunde As Boolean
        Get
            Return blnQuelleVersendetDirektAnKunde
        End Get
        Set(value As Boolean)
            blnQuelleVersendetDirektAnKunde = value
            PropertyChanged("QuelleVersendetDirektAnKunde")
        End Set
    End Property
    Private blnQuelleVersendetDirektAnKunde As Boolean

    Public Property LastAngelegteVorgangNr As Integer
    Public ReadOnly Property NeueBestellvorgaenge As New ObservableCollection(Of clsWebBestVorgang)

    ''' <summary>
    ''' Only transactions marked Verarbeiten whose customer has an assigned address number get a
    ''' reservation, made with the current MAKuerzel, and are saved; they are removed in a second
    ''' loop because removing from NeueBestellvorgaenge inside the For Each over it would raise an
    ''' error.
    ''' </summary>
    Public Sub MarkierteVerarbeiten()
        Dim colVors As New Collection
        Dim colAufträge As New Collection
        Dim LetzerVorgang As Integer = 0
        For Each Akt In NeueBestellvorgaenge
            If Akt.Verarbeiten AndAlso Akt.Kunde.AdrNummerZugeordnet > 0 Then
                colAufträge.Add(Akt.ErstelleKundenreservierung(LetzerVorgang, MAKuerzel))
                Akt.SaveToDB()
                colVors.Add(Akt)
            End If
        Next
        For Each Akt As clsWebBestVorgang In colVors
            NeueBestellvorgaenge.Remove(Akt)
        Next
    End Sub

    Protected Function GetWebShopKey() As String
        ' With ID 3 this gives "WShop_3_", so settings are stored as "WShop_3_Aktiv", "WShop_3_QV"
        ' and so on.
        Return "WShop_" & ID & "_"
    End Function

    ''' <summary>
    ''' Writes each flag as "1" or "0"; the shared cache is left unchanged, so a later LoadOptions
    ''' for the same ID still gets the values cached before.
    ''' </summary>
    Public Overridable Sub SaveOptions()
        GlobalVar.SetCustomProperty(GetWebShopKey() & "Aktiv", IIf(Aktiv, "1", "0"))
        GlobalVar.SetCustomProperty(GetWebShopKey() & "QV", IIf(QuelleVersendetImmer, "1", "0"))
        GlobalVar.SetCustomProperty(GetWebShopKey() & "QVK", IIf(QuelleVersendetDirektAnKunde, "1", "0"))
        GlobalVar.SetCustomProperty(GetWebShopKey() & "WVK", IIf(WebVKAufReservierung, "1", "0"))
    End Sub

    Public Overridable Sub LoadOptions()

        ' The first call for an ID reads the settings and caches them; later calls from any
        ' instance with that ID copy the cached array.
        If objOptionsCache Is Nothing OrElse Not objOptionsCache.Contains(GetWebShopKey) Then
            If objOptionsCache Is Nothing Then
                objOptionsCache = New Collection
            End If
            Try
                Aktiv = CDbl(GlobalVar.GetCustomPropertyDefault(GetWebShopKey() & "Aktiv", "0")) <> 0
            Catch exc As Exception
                MsgBox("GetCustomPropertyDefault " & exc.Message)
            End Try


            QuelleVersendetImmer = CBool(GlobalVar.GetCustomPropertyDefault(GetWebShopKey() & "QV", "0"))
            QuelleVersendetDirektAnKunde = CBool(GlobalVar.GetCustomPropertyDefault(GetWebShopKey() & "QVK", "0"))
            ' WVK defaults to "1", so WebVKAufReservierung is True when never saved; the other
            ' flags default to False.
            WebVKAufReservierung = CDbl(GlobalVar.GetCustomPropertyDefault(GetWebShopKey() & "WVK", "1")) <> 0
            ' The order Aktiv, QV, QVK, WVK must match the indexes read back in the Else branch.
            objOptionsCache.Add(New Boolean() {Aktiv, QuelleVersendetImmer, QuelleVersendetDirektAnKunde, WebVKAufReservierung}, GetWebShopKey)

        Else
            Dim oArray = objOptionsCache(GetWebShopKey)
            Aktiv = oArray(0)
            QuelleVersendetImmer = oArray(1)
            QuelleVersendetDirektAnKunde = oArray(2)
            WebVKAufReservierung = oArray(3)
        End If


    End Sub

    ''' <summary>
    ''' With Akt Nothing every transaction is a target, otherwise only Akt; a target takes copies of
    ''' the positions of all other transactions whose customer SuchName matches regardless of case,
    ''' and those are stamped with WeiterverarbeitetAm. If A, B and C share a name, A takes the
    ''' positions of B and C, which are then skipped as targets because they are in arrSame.
    ''' </summary>
    Public Sub GleicheAbholernamenZusammenfassen(Akt As clsWebBestVorgang)
        Dim arrDRs As tblWebBest_Kopf.WebBest_KopfRow = Nothing
        Dim AkmitGel As clsWebBestVorgang = Nothing
        Dim arrSame As New List(Of clsWebBestVorgang)
        Dim strSQL As String = ""
        For Each AktVorgang In NeueBestellvorgaenge
            'Nur einmal verarbeiten, also zuerst beim Element = Akt verarbeiten, oder beim ersten vor Akt, der gleich ist.
            If (Akt Is Nothing OrElse AktVorgang.Equals(Akt)) AndAlso Not arrSame.Contains(AktVorgang) Then
                For I As Integer = 0 To NeueBestellvorgaenge.Count - 1
                    AkmitGel = NeueBestellvorgaenge.ElementAt(I)
                    If AkmitGel.Kunde.SuchName = AktVorgang.Kunde.SuchName AndAlso Not AkmitGel.Equals(AktVorgang) Then
                        For Each AkPos In AkmitGel.Positionen
                            Dim NeuePos As New clsWebBestPosition(AktVorgang, Nothing, QuelleVersendetImmer)
                            NeuePos.CopyFrom(AkPos)
                            AktVorgang.Positionen.Add(NeuePos)
                        Next

                        AkmitGel.WeiterverarbeitetAm = Date.Now
                        arrSame.Add(AkmitGel)
                    End If
                Next

            End If
            ' Every transaction in the list is saved and notified here, target or not.
            AktVorgang.SaveToDB()
            AktVorgang.PropertyChanged("AnzahlGleicheAdressen")
        Next
        ' Merged transactions are saved and removed only after the loop, because
        ' NeueBestellvorgaenge is being enumerated above.
        For Each AkmitGel In arrSame
            AkmitGel.SaveToDB()
            NeueBestellvorgaenge.Remove(AkmitGel)
        Next

    End Sub

    Public Sub New(AID As Integer, ABez As String, PositionenLaden As Boolean)
        ' ID is set before LoadOptions because the settings key is built from it; LoadOptions is
        ' overridable, so an override runs here before the derived constructor's body.
        ID = AID
        Bezeichnung = ABez
        LoadOptions()
        If PositionenLaden Then
            Try
                Dim da As New WebBest_KopfTableAdapter
                Dim dt = da.GetNichtVerarbeitete(ID)
                da = Nothing
                For Each R As tblWebBest_Kopf.WebBest_KopfRow In dt.Rows
                    NeueBestellvorgaenge.Add(New clsWebBestVorgang(Me, R))
                Next
            Catch exc As Exception
                MsgBox("PositionenLaden: " & exc.Message)
            End Try
        End If
    End Sub

    Public Property ID As Integer
        Get
            Return intID
        End Get
        Set(value As Integer)
            intID = value
            PropertyChanged("ID")
        End Set
    End Property
    Private intID As Integer

    Public Property Aktiv As Boolean
        Get
            Return blnAktiv
        End Get
        Set(value As Boolean)
            blnAktiv = value
            PropertyChanged("Aktiv")
        End Set
    End Property
    Private blnAktiv As Boolean

    Public Property Bezeichnung As String
        Get
            Return strBezeichnung
        End Get
        Set(value As String)
            strBezeichnung = value
            PropertyChanged("Bezeichnung")
        End Set
    End Property
    Private strBezeichnung As String

    Public Property MAKuerzel As String

    ''' <summary>
    ''' The initializer runs before the constructor body, where LoadOptions overwrites the value.
    ''' </summary>
    Public Property WebVKAufReservierung As Boolean = True

    ''' <summary>
    ''' Raised only through the PropertyChanged method, so only properties whose setters call it
    ''' notify bindings.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region

End Class
