Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' Interaktionslogik für BüchergildeView.xaml
''' </summary>
Public Class BüchergildeView
    Inherits Programmeinstellungen.Schnittstellen.VorgabeViewControl

End Class
