' Fills the creditor account master table once, in the constructor, through the adapter's
' GetDataByIstKassenkontoAktiv query called with False, and exposes the table's default view for
' binding.
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.DataSets.tblAuftrag_Kreditoren_KtoStammdatenTableAdapters

Public Class EvrovanBankverbindungen

    Dim objDT As tblAuftrag_Kreditoren_KtoStammdaten.Auftrag_Kreditoren_KtoStammdatenDataTable

    Public ReadOnly Property Bankverbindungen() As DataView
        Get
            Return objDT.DefaultView
        End Get
    End Property


    Public Sub New()
        Dim objTA As New Auftrag_Kreditoren_KtoStammdatenTableAdapter
        objDT = objTA.GetDataByIstKassenkontoAktiv(False)
        objTA = Nothing
    End Sub

End Class
