' Computes fixed totals of quantity and net amount per cost type for one project or order, taken
' directly from the database at construction. One grouped query fills the totals; for Art "P", a
' second query adds the bookings of type R whose order number belongs to the project through
' KleinteilKopf. No state is kept apart from the eight totals and the two keys, and nothing
' recalculates them later.
Option Compare Text
Imports Quatero.Basis.Datentypen
Public Class clsSummenZuVorgang
    Private strArt As String
    Property Art As String
        Get
            Return strArt
        End Get
        Set(value As String)
            strArt = value
            PropertyChanged("Art")
        End Set
    End Property
    Private strProjektNr As String
    Property ProjektNr As String
        Get
            Return strProjektNr
        End Get
        Set(value As String)
            strProjektNr = value
            PropertyChanged("ProjektNr")
        End Set
    End Property
    Private dblAnzahlLohn As Double
    ReadOnly Property AnzahlLohn As Double
        Get
            Return dblAnzahlLohn
        End Get
    End Property
    Private dblSummeLohn As Double
    ReadOnly Property SummeLohn As Double
        Get
            Return dblSummeLohn
        End Get
    End Property

    Private dblAnzahlMaterial As Double
    ReadOnly Property AnzahlMaterial As Double
        Get
            Return dblAnzahlMaterial
        End Get
    End Property
    Private dblSummeMaterial As Double
    ReadOnly Property SummeMaterial As Double
        Get
            Return dblSummeMaterial
        End Get
    End Property
    Private dblAnzahlSonder As Double
    ReadOnly Property AnzahlSonder As Double
        Get
            Return dblAnzahlSonder
        End Get
    End Property
    Private dblSummeSonder As Double
    ReadOnly Property SummeSonder As Double
        Get
            Return dblSummeSonder
        End Get
    End Property
    Private dblAnzahlAbschlag As Double
    ReadOnly Property AnzahlAbschlag As Double
        Get
            Return dblAnzahlAbschlag
        End Get
    End Property
    Private dblSummeAbschlag As Double
    ReadOnly Property SummeAbschlag As Double
        Get
            Return dblSummeAbschlag
        End Get
    End Property

    Sub New(ProjektArt As String, ProjektNr As String)
        ' Assigning through the properties calls the overridable PropertyChanged hook during
        ' construction, before the totals are reset.
        Art = ProjektArt
        Me.ProjektNr = ProjektNr

        'Werte in den Datenbankstrukturen addieren
        dblAnzahlLohn = 0
        dblSummeLohn = 0
        dblAnzahlMaterial = 0
        dblSummeMaterial = 0
        dblAnzahlSonder = 0
        dblSummeSonder = 0
        dblAnzahlAbschlag = 0
        dblSummeAbschlag = 0
        ' Grouping by Kostenart yields at most one row per cost type, so the loop below assigns
        ' instead of adding. Doubling single quotes keeps Art and ProjektNr inside their string
        ' literals. For example, Lohn rows with Menge 2 at 50 and Menge 3 at 40 give Anzahl 5 and
        ' SumNetto 220.
        Dim dsSummen As DataSet = Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT Kostenart, SUM(Menge) AS Anzahl, SUM(Einzelpreis*Menge) AS SumNetto FROM Projekt_Kostenstellen WHERE Art='" & Replace(Art, "'", "''") & "' AND ProjektNr='" & Replace(Me.ProjektNr, "'", "''") & "' GROUP BY Kostenart")
        For Each R As DataRow In dsSummen.Tables(0).Rows
            ' Only the codes 0, 1, 2 and 5 are taken over; rows for any other Kostenart are
            ' ignored.
            Select Case R("Kostenart")
                Case 0
                    dblAnzahlLohn = UtilDouble.NZ(R("Anzahl"))
                    dblSummeLohn = UtilDouble.NZ(R("SumNetto"))
                Case 1
                    dblAnzahlMaterial = UtilDouble.NZ(R("Anzahl"))
                    dblSummeMaterial = UtilDouble.NZ(R("SumNetto"))
                Case 2
                    dblAnzahlAbschlag = UtilDouble.NZ(R("Anzahl"))
                    dblSummeAbschlag = UtilDouble.NZ(R("SumNetto"))
                Case 5
                    dblAnzahlSonder = UtilDouble.NZ(R("Anzahl"))
                    dblSummeSonder = UtilDouble.NZ(R("SumNetto"))
            End Select
        Next
        ' The project query adds to the totals already read. In the example, an R booking of Menge
        ' 1 at 50 raises Lohn to Anzahl 6 and SumNetto 270. Under Option Compare Text, "p" also
        ' takes this branch.
        If Art = "P" Then
            dsSummen = Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT Kostenart, SUM(Menge) AS Anzahl, SUM(Einzelpreis*Menge) AS SumNetto FROM Projekt_Kostenstellen INNER JOIN KleinteilKopf ON Projekt_Kostenstellen.ProjektNr=KleinteilKopf.Nummer WHERE Projekt_Kostenstellen.Art='R' AND Kleinteilkopf.ProjektNummer='" & Replace(Me.ProjektNr, "'", "''") & "' GROUP BY Kostenart")
            For Each R As DataRow In dsSummen.Tables(0).Rows
                Select Case R("Kostenart")
                    Case 0
                        dblAnzahlLohn += UtilDouble.NZ(R("Anzahl"))
                        dblSummeLohn += UtilDouble.NZ(R("SumNetto"))
                    Case 1
                        dblAnzahlMaterial += UtilDouble.NZ(R("Anzahl"))
                        dblSummeMaterial += UtilDouble.NZ(R("SumNetto"))
                    Case 2
                        dblAnzahlAbschlag += UtilDouble.NZ(R("Anzahl"))
                        dblSummeAbschlag += UtilDouble.NZ(R("SumNetto"))
                    Case 5
                        dblAnzahlSonder += UtilDouble.NZ(R("Anzahl"))
                        dblSummeSonder += UtilDouble.NZ(R("SumNetto"))
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' This is an empty hook. A subclass can override it to pass the property names from the Art
    ''' and ProjektNr setters on, including the calls made during construction.
    ''' </summary>
    Friend Overridable Sub PropertyChanged(Name As String)
    End Sub
End Class
