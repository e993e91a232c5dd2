Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.WPF

Partial Public Class BelegeTools_BonRückgabe : Inherits UserControl

End Class
