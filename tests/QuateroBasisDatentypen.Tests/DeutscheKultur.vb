Imports System.Globalization
Imports System.Threading

''' <summary>Das Programm läuft unter de-DE; jeder Test dieser Klassen ebenso.</summary>
Public MustInherit Class DeutscheKultur
    Protected Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
    End Sub
End Class
