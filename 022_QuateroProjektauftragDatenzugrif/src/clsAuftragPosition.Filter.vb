Partial Public Class clsAuftragPosition

    ''' <summary>A RALDEREL row belongs to this position when it carries its counter (LfdZaehler).</summary>
    Private Function RALDERELFilter(ByVal Zeile As Object) As Boolean
        Dim R As DataRow = TryCast(If(TypeOf Zeile Is DataRowView, DirectCast(Zeile, DataRowView).Row, Zeile), DataRow)
        Return R IsNot Nothing AndAlso R.RowState <> DataRowState.Deleted AndAlso Quatero.Basis.Datentypen.UtilInt.NZ(R("LfdZaehler")) = Me.LfdZaehler
    End Function

    ''' <summary>An STLB-Bau row belongs to this position when it carries its counter and status.</summary>
    Private Function IstSTLBBauZeile(ByVal Zeile As tblAuftrag_STLBBau.Auftrag_STLBBauRow) As Boolean
        Return Zeile.RowState <> DataRowState.Deleted AndAlso Zeile.LfdZaehler = Me.LfdZaehler AndAlso Quatero.Basis.Datentypen.UtilInt.NZ(Zeile("Status")) = AuftragStatusFürUnterpos
    End Function
End Class
