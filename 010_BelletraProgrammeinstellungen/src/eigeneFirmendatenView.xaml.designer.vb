Option Strict On
Option Explicit On


Partial Public Class eigeneFirmendatenView
    Inherits Belletra.Programmeinstellungen.Schnittstellen.VorgabeViewControl
    
    '''<summary>
    '''txtName-Steuerelement.
    '''</summary>
    '''<remarks>
    '''Automatisch durch einen Generator des Typs Schreibgeschütztes Feld generiert.
    '''</remarks>
    Friend WithEvents txtName As Global.Belletra.Programmeinstellungen.Schnittstellen.VorgabeWpfTextBox
    
    '''<summary>
    '''txtStrasse-Steuerelement.
    '''</summary>
    '''<remarks>
    '''Automatisch durch einen Generator des Typs Schreibgeschütztes Feld generiert.
    '''</remarks>
    Friend WithEvents txtStrasse As Global.Belletra.Programmeinstellungen.Schnittstellen.VorgabeWpfTextBox
    
    '''<summary>
    '''txtPLZ-Steuerelement.
    '''</summary>
    '''<remarks>
    '''Automatisch durch einen Generator des Typs Schreibgeschütztes Feld generiert.
    '''</remarks>
    Friend WithEvents txtPLZ As Global.Belletra.Programmeinstellungen.Schnittstellen.VorgabeWpfTextBox
    
    '''<summary>
    '''txtOrt-Steuerelement.
    '''</summary>
    '''<remarks>
    '''Automatisch durch einen Generator des Typs Schreibgeschütztes Feld generiert.
    '''</remarks>
    Friend WithEvents txtOrt As Global.Belletra.Programmeinstellungen.Schnittstellen.VorgabeWpfTextBox
    
    '''<summary>
    '''btnDrkeSettings-Steuerelement.
    '''</summary>
    '''<remarks>
    '''Automatisch durch einen Generator des Typs Schreibgeschütztes Feld generiert.
    '''</remarks>
    Friend WithEvents btnDrkeSettings As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''btnIdentifierInfo-Steuerelement.
    '''</summary>
    '''<remarks>
    '''Automatisch durch einen Generator des Typs Schreibgeschütztes Feld generiert.
    '''</remarks>
    Friend WithEvents btnIdentifierInfo As Global.System.Windows.Controls.Button
End Class
