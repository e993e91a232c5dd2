' Wraps one surcharge-group DataRow: Nummer, Bezeichnung, Zuschlag and PreisProLohnminute read and
' write row columns directly and announce changes through the inherited PropertyChanged.
' EingabeZuschlag and EingabePreisProLohnminute are separate in-memory values, seeded from the row
' by the row constructor and never written back to it. An object built with the parameterless
' constructor needs ReadFromDataRow before any row-backed property is used, since objRow is
' Nothing until then.
Imports Quatero.Basis.Datentypen

Public Class clsBaseZuschlaggruppe
    Inherits clsBaseDatenhandling
    Public objRow As DataRow

    Public Overridable Property Nummer As String
        Get
            Return objRow("Nummer").ToString
        End Get
        Set(value As String)
            objRow("Nummer") = value
            PropertyChanged("Nummer")
        End Set
    End Property
    Public Property Bezeichnung As String
        Get
            Return objRow("Bezeichnung").ToString
        End Get
        Set(value As String)
            objRow("Bezeichnung") = value
            PropertyChanged("Bezeichnung")
        End Set
    End Property
    Public Property Zuschlag As Double
        Get
            Return UtilDouble.NZ(objRow("Zuschlag"), 0)
        End Get
        Set(value As Double)
            objRow("Zuschlag") = value
            PropertyChanged("Zuschlag")
        End Set
    End Property
    Public Property PreisProLohnminute As Double
        Get
            ' PreisProLohnminute is stored in the column named DM/Min; a null there reads as 0 via
            ' UtilDouble.NZ.
            Return UtilDouble.NZ(objRow("DM/Min"), 0)
        End Get
        Set(value As Double)
            objRow("DM/Min") = value
            PropertyChanged("PreisProLohnminute")
        End Set
    End Property
    Private dblEingabeZuschlag As Double
    Public Property EingabeZuschlag As Double
        Get
            Return dblEingabeZuschlag
        End Get
        Set(value As Double)
            dblEingabeZuschlag = value
            PropertyChanged("EingabeZuschlag")
        End Set
    End Property

    Private dblEingabePreisProLohnminute As Double
    Public Property EingabePreisProLohnminute As Double
        Get
            Return dblEingabePreisProLohnminute
        End Get
        Set(value As Double)
            dblEingabePreisProLohnminute = value
            PropertyChanged("EingabePreisProLohnminute")
        End Set
    End Property

    Public Overrides Sub Delete()
        'muss hier nicht implementiert werden weil zur zeit nicht editierbar
    End Sub

    ''' <summary>
    ''' Only swaps the row; the Eingabe values keep whatever they held before.
    ''' </summary>
    Public Overrides Sub ReadFromDataRow(Row As DataRow)
        objRow = Row
    End Sub
    Public Sub New()
    End Sub
    Public Sub New(Row As DataRow)
        objRow = Row
        ' The input price is seeded only if the table has a PreisProLohnminute column, which is
        ' separate from DM/Min; otherwise it stays 0.
        If Row.Table.Columns.Contains("PreisProLohnminute") Then dblEingabePreisProLohnminute = UtilDouble.NZ(Row("PreisProLohnminute"))
        dblEingabeZuschlag = UtilDouble.NZ(Row("Zuschlag"))
    End Sub


End Class
