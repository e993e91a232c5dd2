Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' Interaktionslogik für AutoupdateView.xaml
''' </summary>
Public Class AutoupdateView
    Inherits Belletra.Programmeinstellungen.Schnittstellen.VorgabeViewControl

End Class
