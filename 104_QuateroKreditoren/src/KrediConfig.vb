Imports Quatero.Basis.Vorgaben

''' <summary>The creditors' settings that the windows read (set in KrediVerwVorgabeUebersicht).</summary>
Public Class KrediConfig

    ''' <summary>The discount open during the discount period counts against the open amount.</summary>
    Public Shared ReadOnly Property SkontoVorschlagInOPBerechnung() As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("KrediSkontoVorschInOP", False)
        End Get
    End Property

End Class
