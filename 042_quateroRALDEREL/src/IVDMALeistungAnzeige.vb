' Declares the contract for a view that shows one selected Leistung tree node, with a header panel
' passed alongside it.
Imports System.Windows.Forms
Imports Quatero.Basis.Vorgaben.clsVorgaben
Imports quatero.RALDEREL.ImportInterface
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.FormsCore

Public Interface IVDMALeistungAnzeige
    Sub SetLeistung(ByVal LeistungNode As clsRALDERELTreeNodeLeistung, ByVal HeaderPanel As SplitterPanel)
End Interface
