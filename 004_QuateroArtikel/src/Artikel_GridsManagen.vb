' Holds the settings for an article search, fills a data grid and its navigator with the result,
' then formats and sorts the grid. The constructor takes every default from
' VorgabenVerwalten.globalVorgaben, so those settings must be loaded before an instance is
' created. ArtikelGridSetzen copies the properties into a new ArtikelSuche, runs the query and
' binds the table through one BindingSource that the grid and navigator share. It then calls
' ArtikelGridFormatieren. Option Compare Text makes string comparisons in this file ignore case.
Option Compare Text
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datentypen.UtilDate
Imports Quatero.Basis.Datentypen

Public Class Artikel_GridsManagen

    ''' <summary>
    ''' Prices show with at least one integer digit, exactly two decimals and no thousands
    ''' separator: 3.5 shows as 3.50 and 1234.567 as 1234.57.
    ''' </summary>
    Public Const PreisAnzeigeFormatInTabelle As String = "#####0.00"
    ''' <summary>
    ''' HändlerNummer nicht berücksichtigt???
    ''' </summary>
    Public Property AlleHändler As Boolean = Nothing

    Public Property EkPreiseAnzeigen As Boolean

    Public Property FreierSqlString As String
    Public Property WhereBedingung As String

    ''' <summary>
    ''' Declared as Object and passed to ArtikelSuche unchanged.
    ''' </summary>
    Public Property ZurückBlättern As Object = False

    ''' <summary>
    ''' Built in the constructor as a sum of SuchIndexe constants, one for each search field enabled
    ''' in the global defaults.
    ''' </summary>
    Public Property SuchIndex As ArtikelSuche.SuchIndexe
    Public Property HKZ As String = ""
    Public Property SuchBegriff As String = ""
    Public Property NeuerSuchVorgang As Boolean = Nothing
    Public Property AnzeigeArt As ArtikelSuche.AnzeigeArtArtikel
    Public Property MakroNummer As String = ""
    Public Property AbAktuelledieNaechsten100 As Boolean = nothing
    Public Property SucheSortieren As ArtikelSuche.SucheSortieren

    Public Property SucheSortieren_Absteigend As Boolean
    Public Property InEigenerHKZSuchen As Boolean = Nothing
    Public Property LöschenDatum As DateTime

    ''' <summary>
    ''' Passed to the search as MaxAnzahlArtikel, so it limits how many rows the query returns.
    ''' </summary>
    Public Property AnzahlArtikelInGrid As Integer

    ''' <summary>
    ''' Does nothing on an empty grid, so the columns and the first-row selection are only touched
    ''' when the query returned rows. It expects the result to contain the named price columns.
    ''' </summary>
    Private Sub ArtikelGridFormatieren(ByRef grdArtikel As EvrovanDataGridView)
        If grdArtikel.Rows.Count > 0 Then
            grdArtikel.Columns.Item("Nummer").Visible = False
            grdArtikel.Columns.Item("HKZ").Visible = AlleHändler
            grdArtikel.Columns.Item("Brutto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdArtikel.Columns.Item("Brutto").DefaultCellStyle.Format = PreisAnzeigeFormatInTabelle

            grdArtikel.Columns.Item("Netto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdArtikel.Columns.Item("Netto").DefaultCellStyle.Format = PreisAnzeigeFormatInTabelle

            grdArtikel.Columns.Item("Werks").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdArtikel.Columns.Item("Werks").DefaultCellStyle.Format = PreisAnzeigeFormatInTabelle

            grdArtikel.Columns.Item("EK").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdArtikel.Columns.Item("EK").DefaultCellStyle.Format = PreisAnzeigeFormatInTabelle

            grdArtikel.Columns.Item("ListenVk").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdArtikel.Columns.Item("ListenVK").DefaultCellStyle.Format = PreisAnzeigeFormatInTabelle
            ' When EK prices are hidden, only the purchase-side columns are hidden. Brutto and
            ' ListenVK stay visible.
            If Not EkPreiseAnzeigen Then
                grdArtikel.Columns.Item("Werks").Visible = False
                grdArtikel.Columns.Item("Netto").Visible = False
                grdArtikel.Columns.Item("EK").Visible = False
            End If
            grdArtikel.SetColumnsReadOnly()

            ' The sort column is the enum member name of SucheSortieren, so the result must
            ' contain a column with exactly that name.
            Dim SortierSpalte As String
            If IsStringLeer(MakroNummer) Then
                SortierSpalte = System.Enum.GetName(GetType(ArtikelSuche.SucheSortieren), SucheSortieren)
            Else
                ' With a macro number, the grid is sorted by Zeile ascending. Setting
                ' SucheSortieren_Absteigend to False changes the property itself, so the next
                ' search also runs ascending.
                SortierSpalte = "Zeile"
                SucheSortieren_Absteigend = False
            End If
            If SucheSortieren_Absteigend Then
                grdArtikel.Sort(grdArtikel.Columns(SortierSpalte), System.ComponentModel.ListSortDirection.Descending)
            Else
                grdArtikel.Sort(grdArtikel.Columns(SortierSpalte), System.ComponentModel.ListSortDirection.Ascending)
            End If

            ' Runs after sorting, so the selected row is the first one in sorted order.
            grdArtikel.Rows(0).Selected = True

        End If
    End Sub

    ''' <summary>
    ''' datasouurce runterlesen aus Tabelle artikel runterlesen
    ''' </summary>
    Public Function ArtikelGridSetzen(ByRef grdArtikel As EvrovanDataGridView, _
        ByVal bNav As EvrovanBindingNavigator, _
        Optional ByVal NichtSuchenNurAnzeigeAufbauen As Boolean = False, _
        Optional ByVal OhneFormatierung As Boolean = False) As Boolean
        ' A new BindingSource is created on every call and given to both the grid and the
        ' navigator, which keeps them on the same current row.
        Dim bsArtikelsuche As New BindingSource

        Dim ArtikelSuche As New Quatero.Artikel.ArtikelSuche()
        Try
            ' When only the display is rebuilt, no query runs, the grid is formatted with its
            ' current data, and the function returns False because it is never set to True in that
            ' branch.
            If Not NichtSuchenNurAnzeigeAufbauen Then
                ArtikelGridSetzen = False
                ArtikelSuche.SortierungSuche = SucheSortieren
                ArtikelSuche.AlleHändler = AlleHändler
                ArtikelSuche.EkPreiseAnzeigen = EkPreiseAnzeigen
                ArtikelSuche.ZurückBlättern = ZurückBlättern
                ArtikelSuche.SuchIndex = SuchIndex
                ArtikelSuche.HKZ = HKZ
                ArtikelSuche.SuchBegriff = SuchBegriff
                ArtikelSuche.WhereBedingung = WhereBedingung
                ArtikelSuche.NeuerSuchVorgang = NeuerSuchVorgang
                ArtikelSuche.AnzeigeArt = AnzeigeArt
                ArtikelSuche.MakroNummer = MakroNummer
                ArtikelSuche.AbAktuelledieNaechsten100 = AbAktuelledieNaechsten100
                ArtikelSuche.SucheSortieren_Absteigend = SucheSortieren_Absteigend
                ArtikelSuche.InEigenerHKZSuchen = InEigenerHKZSuchen
                ArtikelSuche.LöschenDatum = LöschenDatum

                'nur LagerNummer
                ArtikelSuche.LagerNummer = 1
                ArtikelSuche.ArtikelSuchenBeiEingabe = False
                ArtikelSuche.MaxAnzahlArtikel = AnzahlArtikelInGrid
                ' The query runs here. Everything before this line only passes settings along.
                Dim Rs As DataTable = ArtikelSuche.GetArtikel_SuchenRs()

                bsArtikelsuche.DataSource = Rs
                grdArtikel.DataSource = bsArtikelsuche
                bNav.BindingSource = bsArtikelsuche
                ' OhneFormatierung leaves the bound columns unformatted and unsorted. A later call
                ' with NichtSuchenNurAnzeigeAufbauen can format them.
                If Not OhneFormatierung Then
                    ArtikelGridFormatieren(grdArtikel)
                End If
                ArtikelGridSetzen = True
            Else
                ArtikelGridFormatieren(grdArtikel)
            End If
        Catch ex As Exception
            ' Any failure, whether in the query or from a missing column during formatting, is
            ' shown in a message box and ends with False. Nothing is rethrown.
            MsgBox(ex.ToString())
            ArtikelGridSetzen = False
        End Try
    End Function

#Region "Con-Destructor"

        Public Sub New()

            AbAktuelledieNaechsten100 = False
            AlleHändler = False
            MakroNummer = ""
            NeuerSuchVorgang = True
            ZurückBlättern = False
            ' Row limit, sort column, sort direction and EK visibility all come from the global
            ' defaults.
            AnzahlArtikelInGrid = VorgabenVerwalten.globalVorgaben.Artikel_MaxInSuchListe
            SucheSortieren = VorgabenVerwalten.globalVorgaben.Sortierung_ArtikelSuche
            SucheSortieren_Absteigend = VorgabenVerwalten.globalVorgaben.Sortierung_ArtikelSuche_Absteigend

            EkPreiseAnzeigen = VorgabenVerwalten.globalVorgaben.EKPreiseAnzeigen
            AnzeigeArt = ArtikelSuche.AnzeigeArtArtikel.Aktive
            ' StringToDate writes the parsed fixed date into LöschenDatum.
            StringToDate("01.01.1980 00:00:00", LöschenDatum)
            InEigenerHKZSuchen = VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ_Einbeziehen

            ' SuchIndex starts at its zero value, and each enabled search field adds its constant.
            ' For example, with only ArtikelNr and Matchcode enabled, SuchIndex is
            ' cnstArtikelNrSuche plus cnstMatchcodeSuche.
            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitBestellNr Then
                SuchIndex += ArtikelSuche.SuchIndexe.cnstBestellNrSuche
            End If
            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitArtikelNr Then
                SuchIndex += ArtikelSuche.SuchIndexe.cnstArtikelNrSuche
            End If
            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitMatchcode Then
                SuchIndex += ArtikelSuche.SuchIndexe.cnstMatchcodeSuche
            End If
            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz1 Then
                SuchIndex += ArtikelSuche.SuchIndexe.cnstText1Suche
            End If
            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz2 Then
                SuchIndex += ArtikelSuche.SuchIndexe.cnstText2Suche
            End If
            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz3 Then
                SuchIndex += ArtikelSuche.SuchIndexe.cnstText3Suche
            End If
            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitAlternativNr Then
                SuchIndex += ArtikelSuche.SuchIndexe.cnstAlternativeArtikelNr
            End If
            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitEuroNr Then
                SuchIndex += ArtikelSuche.SuchIndexe.cnstEuroArtikelNr
            End If
        End Sub
#End Region
End Class
