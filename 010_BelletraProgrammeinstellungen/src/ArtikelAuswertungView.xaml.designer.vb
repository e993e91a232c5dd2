Option Strict On
Option Explicit On


Partial Public Class ArtikelAuswertungView
    Inherits Belletra.Programmeinstellungen.Schnittstellen.VorgabeViewControl
    
    '''<summary>
    '''grdArtikelAuswertung-Steuerelement.
    '''</summary>
    '''<remarks>
    '''Automatisch durch einen Generator des Typs Schreibgeschütztes Feld generiert.
    '''</remarks>
    Friend WithEvents grdArtikelAuswertung As Global.Quatero.Basis.WPF.EvrovanDataGrid
    
    '''<summary>
    '''btnHinzufügen-Steuerelement.
    '''</summary>
    '''<remarks>
    '''Automatisch durch einen Generator des Typs Schreibgeschütztes Feld generiert.
    '''</remarks>
    Friend WithEvents btnHinzufügen As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''btnEntfernen-Steuerelement.
    '''</summary>
    '''<remarks>
    '''Automatisch durch einen Generator des Typs Schreibgeschütztes Feld generiert.
    '''</remarks>
    Friend WithEvents btnEntfernen As Global.System.Windows.Controls.Button
End Class
