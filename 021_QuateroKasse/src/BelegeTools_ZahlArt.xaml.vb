Imports System.Windows
Imports System.Windows.Controls

Partial Public Class BelegeTools_ZahlArt : inherits UserControl

End Class
