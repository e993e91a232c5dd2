' Supplies customer reservation lists for display. Two loader classes run a SQL query through
' SqlConnector and wrap each returned DataRow in clsDaten_KundenReservierungen_DatattableRow,
' inside an observable collection exposed by Rows. clsDaten_KundenReservierungen_Anzeige loads one
' grouped summary line per reservation for customers of address group 1 that have no matching
' Kasse_Anzahlungen entry. clsDaten_OffeneKundenReservierungen_Anzeige loads the individual
' article lines of one customer, leaving out a given reservation. The row wrapper reads values by
' column name, turns DBNull into defaults through the NZ helpers, and computes MwstKz and
' MussAngezahltWerden on access.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Vorgabewerte

Public Class clsDaten_KundenReservierungen_DatattableRow
    Implements INotifyPropertyChanged


    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Untyped row from whichever loader created the wrapper; every read-only property indexes it
    ''' by column name, so property names must match the query's column aliases.
    ''' </summary>
    Private m_Row As DataRow

    Public Property Row As DataRow
        Get
            Return m_Row
        End Get
        Set(ByVal value As DataRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property
    Public ReadOnly Property SuchName As String
        Get
            Return UtilString.NZ(Row("SuchName"))
        End Get
    End Property
    Public ReadOnly Property Matchcode As String
        Get
            Return UtilString.NZ(Row("Matchcode"))
        End Get
    End Property
    Public ReadOnly Property VorgangNr As String
        Get
            Return UtilString.NZ(Row("VorgangNr"))
        End Get
    End Property
    Public ReadOnly Property Bestelldatum As Date
        Get
            Return UtilDate.NZ(Row("Bestelldatum"))
        End Get
    End Property
    Public ReadOnly Property Preis As Double
        Get
            Return UtilDouble.NZ(Row("Preis"))
        End Get
    End Property
    Public ReadOnly Property AnzahlTitel As Double
        Get
            Return UtilDouble.NZ(Row("AnzahlTitel"))
        End Get
    End Property
    Public ReadOnly Property AdrNummer As Integer
        Get
            Return UtilInt.NZ(Row("AdrNummer"))
        End Get
    End Property
    Public ReadOnly Property AdrGruppe As Integer
        Get
            Return UtilInt.NZ(Row("AdrGruppe"))
        End Get
    End Property
    ''' <summary>
    ''' Recomputed by a database query on every read. The query sums VK times MengeBestellt per
    ''' Artikel.MWST value for this VorgangNr, putting the sum in that rate's Summe column and NULL
    ''' in the other two. The three sums of the first result row are compared after NZ turns NULL
    ''' into 0. Example: a first row with Summe1 = 12.5 and NULL elsewhere gives 12.5 &gt; 0 and
    ''' 12.5 &gt; 0, so 1. Ties, all zeros or an empty result fall through to 3.
    ''' </summary>
    Public ReadOnly Property MwstKz As Integer
        Get
            Dim Summe1 As Double = 0
            Dim Summe2 As Double = 0
            ' Single quotes in VorgangNr are doubled so the value stays inside one SQL string
            ' literal.
            Dim dt As DataTable = Vorgabewerte.SqlConnector.GetData("Select  Summe1 = Case Artikel.MWST WHEN 1 THEN isnull(Sum(isnull([Artikel].[VK],0)*isnull([MengeBestellt],0)),0) END,
		                                                            Summe2 = Case Artikel.MWST WHEN 2 THEN isnull(Sum(isnull([Artikel].[VK],0)*isnull([MengeBestellt],0)),0) END,
		                                                            Summe3 = Case Artikel.MWST WHEN 3 THEN isnull(Sum(isnull([Artikel].[VK],0)*isnull([MengeBestellt],0)),0) END  
		                                                            FROM Artikel_KundenReservierung_Details Inner Join Artikel ON (Artikel_KundenReservierung_Details.ArtikelIdent=Artikel.ArtikelIdent) WHERE VorgangNr='" & Replace(VorgangNr, "'", "''") & "' Group By Artikel.Mwst")
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' Wenn die Summe zu diesem Wert größer ist als zu dem Satz eins, als ist dieser Wert zu verwenden
                If (UtilDouble.NZ(dt.Rows(0).Item("Summe1"), 0) > UtilDouble.NZ(dt.Rows(0).Item("Summe2"), 0) _
                   And UtilDouble.NZ(dt.Rows(0).Item("Summe1"), 0) > UtilDouble.NZ(dt.Rows(0).Item("Summe3"), 0)) Then
                    Return 1
                    ' Wenn die Summe zu diesem Wert größer ist als zu dem Satz zwei, als ist dieser Wert zu verwenden
                ElseIf (UtilDouble.NZ(dt.Rows(0).Item("Summe2"), 0) > UtilDouble.NZ(dt.Rows(0).Item("Summe1"), 0) _
                   And UtilDouble.NZ(dt.Rows(0).Item("Summe2"), 0) > UtilDouble.NZ(dt.Rows(0).Item("Summe3"), 0)) Then
                    Return 2
                    ' Wenn die Summe zu diesem Wert größer ist als zu dem Satz drei, als ist dieser Wert zu verwenden
                ElseIf (UtilDouble.NZ(dt.Rows(0).Item("Summe3"), 0) > UtilDouble.NZ(dt.Rows(0).Item("Summe1"), 0) _
                   And UtilDouble.NZ(dt.Rows(0).Item("Summe3"), 0) > UtilDouble.NZ(dt.Rows(0).Item("Summe2"), 0)) Then
                    Return 3
                Else
                    Return 3
                End If
            Else
                Return 3
            End If

        End Get
    End Property
    ''' <summary>
    ''' The summary query delivers max(InfoFlag &amp; 4), which is 0 or 4 per reservation, so 4
    ''' means at least one of its article lines has that bit set.
    ''' </summary>
    Public ReadOnly Property MussAngezahltWerden As Boolean
        Get
            Dim InfoFlag As String = UtilString.NZ(Row("MussAngezahltWerden"))
            If CInt(InfoFlag) = 4 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Sub New(Row As DataRow)
        Me.Row = Row
    End Sub
End Class
Public Class clsDaten_KundenReservierungen_Anzeige
    Public Property AdrNummer As Integer
    Public Property AdrGrupp As Integer
    Public Property ReservierungsNummer As String

    ''' <summary>
    ''' GetCollection refills this instance in place rather than replacing it, so bindings to Rows
    ''' keep seeing the same collection.
    ''' </summary>
    Private objColReservierungen As New ObservableCollection(Of clsDaten_KundenReservierungen_DatattableRow)
    Private dtReservierungen As DataTable

    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_KundenReservierungen_DatattableRow)
        Get
            Return objColReservierungen
        End Get
    End Property


#Region "Collection"

    ''' <summary>
    ''' Replaces the list contents with one wrapper per row of the query result; dtReservierungen
    ''' keeps the table the wrappers point into.
    ''' </summary>
    Public Sub GetCollection()

        dtReservierungen = Get_AktReservierungen()

        objColReservierungen.Clear()
        For Each row As DataRow In dtReservierungen.Rows
            objColReservierungen.Add(New clsDaten_KundenReservierungen_DatattableRow(row))
        Next

    End Sub

    Public Function Get_AktReservierungen() As DataTable
        Dim sqlString As String = ""
        Dim Ergebnis As Boolean = False

        ' Groups the article lines by VorgangNr. Preis is the sum of VK times MengeBestellt,
        ' AnzahlTitel counts the lines, and Max picks the single header and address values of the
        ' group. Only address group 1 and lines with MengeBestellt > 0 count. A reservation is
        ' dropped when Kasse_Anzahlungen has a Reservierungsnummer whose first eight characters
        ' equal those of the VorgangNr. The newest VorgangNr comes first.
        sqlString = "SELECT  Max(Adressen.SuchName) AS Suchname,Max(Adressen.Nummer) AS AdrNummer, Max(Adressen.Gruppe) AS AdrGruppe, " & _
            " Max(Artikel.Matchcode) AS Matchcode, Max(Artikel.ISBN) AS ISBN,  " & _
            " Artikel_KundenReservierung_Details.VorgangNr, " & _
            " Max(Artikel_KundenReservierung.DatumOrder) AS Bestelldatum,  " & _
            " Sum([Artikel].[VK]*[MengeBestellt]) AS Preis, Count(Artikel_KundenReservierung_Details.VorgangNr) AS AnzahlTitel, max(isnull((InfoFlag & 4),0)) as MussAngezahltWerden " & _
            " FROM ((Artikel_KundenReservierung_Details INNER JOIN Artikel ON Artikel_KundenReservierung_Details.ArtikelIdent = Artikel.Artikelident)" & _
            " INNER JOIN Artikel_KundenReservierung ON Artikel_KundenReservierung_Details.VorgangNr = Artikel_KundenReservierung.VorgangNr)" & _
            " INNER JOIN Adressen ON Artikel_KundenReservierung.KundenNr = Adressen.Nummer " & _
            " WHERE (((Adressen.Gruppe)=1) AND ((Artikel_KundenReservierung_Details.MengeBestellt)>0))  AND" & _
            " NOT EXists(Select Kasse_Anzahlungen.Reservierungsnummer From Kasse_Anzahlungen WHERE Left(Kasse_Anzahlungen.Reservierungsnummer,8)=Left(Artikel_KundenReservierung_Details.VorgangNr,8)) " & _
            " GROUP BY Artikel_KundenReservierung_Details.VorgangNr " & _
            " ORDER BY Artikel_KundenReservierung_Details.VorgangNr DESC , Max(Artikel_KundenReservierung.DatumOrder) DESC;"

        ' Writes the SQL text to debug output only; the query result is unaffected.
        Debug.Print(sqlString)

        Get_AktReservierungen = SqlConnector.GetData(sqlString)

    End Function

    Public Sub New()

    End Sub
#End Region


End Class
''' <summary>
''' The caller sets AdrGruppe, AdrNummer and ReservierungsNummer before GetCollection, because the
''' query text is built from them at that moment.
''' </summary>
Public Class clsDaten_OffeneKundenReservierungen_Anzeige
    Public Property AdrNummer As Integer
    Public Property AdrGruppe As Integer
    Public Property ReservierungsNummer As String

    Private objColReservierungen As New ObservableCollection(Of clsDaten_KundenReservierungen_DatattableRow)
    Private dtReservierungen As DataTable

    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_KundenReservierungen_DatattableRow)
        Get
            Return objColReservierungen
        End Get
    End Property


#Region "Collection"

    Public Sub GetCollection()

        dtReservierungen = Get_OffeneReservierungen()

        objColReservierungen.Clear()
        For Each row As DataRow In dtReservierungen.Rows
            objColReservierungen.Add(New clsDaten_KundenReservierungen_DatattableRow(row))
        Next

    End Sub

    Public Function Get_OffeneReservierungen() As DataTable
        Dim sqlString As String = ""
        Dim Ergebnis As Boolean = False

        ' Unlike the summary query this one is not grouped: each article line is its own row, so
        ' Preis is the unit VK and AnzahlTitel the ordered quantity of that line. The numeric
        ' address values are concatenated directly and ReservierungsNummer with doubled quotes, so
        ' the reservation named there is left out of the list.
        sqlString = "SELECT  Adressen.SuchName, " & _
            " Artikel.Matchcode, Artikel.ISBN AS ISBN,  " & _
            " Artikel_KundenReservierung_Details.VorgangNr, " & _
            " Artikel_KundenReservierung.DatumOrder AS Bestelldatum,  " & _
            " Artikel.VK AS Preis, MengeBestellt AS AnzahlTitel  " & _
            " FROM ((Artikel_KundenReservierung_Details INNER JOIN Artikel ON Artikel_KundenReservierung_Details.ArtikelIdent = Artikel.Artikelident)" & _
            " INNER JOIN Artikel_KundenReservierung ON Artikel_KundenReservierung_Details.VorgangNr = Artikel_KundenReservierung.VorgangNr)" & _
            " INNER JOIN Adressen ON Artikel_KundenReservierung.KundenNr = Adressen.Nummer " & _
            " WHERE ((Adressen.Gruppe=" & AdrGruppe & "  AND Adressen.Nummer=" & AdrNummer & "  ) " & vbCrLf & _
            "                           AND Artikel_KundenReservierung_Details.MengeBestellt>0)  AND " & vbCrLf & _
            "                           Artikel_KundenReservierung_Details.VorgangNr<>'" & Replace(ReservierungsNummer, "'", "''") & "' " & _
            "ORDER BY Artikel_KundenReservierung_Details.VorgangNr DESC , Artikel_KundenReservierung.DatumOrder DESC;"

        Debug.Print(sqlString)

        Get_OffeneReservierungen = SqlConnector.GetData(sqlString)

    End Function

    Public Sub New()

    End Sub
#End Region


End Class
