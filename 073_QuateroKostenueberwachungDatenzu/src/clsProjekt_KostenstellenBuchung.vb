' Wraps one typed row of its table and exposes three of its columns as read-only values, each
' checked for null before it is read.
Imports Quatero.Basis.DataSets

''' <summary>
''' One cost booking of a clsProjekt_KostenstellenCollection, read from its Projekt_Kostenstellen
''' row. An empty column reads as 0.
''' </summary>
Public Class clsProjekt_KostenstellenBuchung
    Private ReadOnly objCollection As clsProjekt_KostenstellenCollection
    Private ReadOnly objRow As tblProjekt_Kostenstellen.Projekt_KostenstellenRow

    ReadOnly Property Kostenart As Integer
        Get
            ' The null check has to come first, because reading a null column through a typed
            ' DataSet row property throws instead of returning a default.
            Return If(objRow.IsKostenartNull, 0, objRow.Kostenart)
        End Get
    End Property
    ReadOnly Property Menge As Double
        Get
            Return If(objRow.IsMengeNull, 0, objRow.Menge)
        End Get
    End Property
    ReadOnly Property Einzelpreis As Double
        Get
            Return If(objRow.IsEinzelpreisNull, 0, objRow.Einzelpreis)
        End Get
    End Property

    Sub New(Collection As clsProjekt_KostenstellenCollection, R As tblProjekt_Kostenstellen.Projekt_KostenstellenRow)
        objCollection = Collection
        objRow = R
    End Sub
End Class
