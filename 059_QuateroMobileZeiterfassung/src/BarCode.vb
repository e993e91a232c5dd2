''' <summary>
''' One bar-code file of the scanner import (runImport): the values its tokens carry (worker M.,
''' project P., wage type L., info Z. or ENDE, and the time stamp), shown when the file is read.
''' </summary>
Public Class BarCode
    Public Property Datum As Date
    Public Property MonteurID As Integer
    Public Property ProjektNr As String
    Public Property Kostenstelle As String
    Public Property Info As String

    Public Sub setMonteurID(ByVal ID As Integer)
        MonteurID = ID
    End Sub

    Public Sub msgboxBla()
        MsgBox("Datum: " & Datum & vbCrLf & "Monteur: " & MonteurID & vbCrLf & "Projekt: " & ProjektNr & vbCrLf &
               "Kostenstelle: " & Kostenstelle & vbCrLf & "Info: " & Info)
    End Sub
End Class
