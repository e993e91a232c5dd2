' Adds two settable options to the partial Artikel_Suchen form class, whose base behaviour comes
' from EvrovanForm.
Imports Quatero.Artikel.Arbeitsliste
Imports System.Data.SqlClient
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports excel = Microsoft.Office.Interop.Excel      'Funktionen  verwenden

Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    Public Property EkPreiseAnzeigen As Boolean
    ''' <summary>
    ''' Like the flag above, this auto-property holds its type's default, 0, until a caller assigns
    ''' a value.
    ''' </summary>
    Public Property MaxArtikelInGrid As Integer
    '------------------------------------------------------------------
End Class
