Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel
Imports Quatero.Basis.Registry

''' <summary>
''' Hauptformular. Hier startet das Programm.
''' </summary>
Partial Public Class VelbefenMain
    Inherits EvrovanForm

End Class
