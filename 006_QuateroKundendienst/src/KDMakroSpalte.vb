Imports System.Collections.ObjectModel
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Datentypen

''' <summary>
''' A column of an equipment macro with the structure change the settings window records for it:
''' DBOp says what happens to the column FeldN of the macro's table, OperationOrderID in which
''' order the changes are written.
''' </summary>
Public Class KDMakroSpalte
    Inherits KDMakroSpalteBase

    Public Enum DBOperation
        Anlegen = 1
        Bearbeiten = 2
        Löschen = 3
    End Enum

    Public Property DBOp As DBOperation
    Public Property OperationOrderID As Integer

    ''' <summary>
    ''' Adds, changes or drops the column in the macro's table; a change without a type leaves
    ''' the column as it is.
    ''' </summary>
    Public Sub StrukturSpeichern()
        If MakroID <= 0 OrElse SpaltenNr <= 0 Then Exit Sub
        Dim Sql As String = "ALTER TABLE " & KDAusstattungProvider.GetAusstattungsTableName(MakroID)
        Dim Feld As String = KDAusstattungProvider.GetAusstattungsFeldName(SpaltenNr)
        Select Case DBOp
            Case DBOperation.Anlegen
                Sql &= " ADD " & Feld & " " & GetDbTyp()
            Case DBOperation.Bearbeiten
                If Typ Is Nothing Then Exit Sub
                Sql &= " ALTER COLUMN " & Feld & " " & GetDbTyp()
            Case DBOperation.Löschen
                Sql &= " DROP COLUMN " & Feld
            Case Else
                Exit Sub
        End Select
        Dim Command As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        Command.CommandText = Sql
        Command.ExecuteNonQuery()
    End Sub

    Private Function GetDbTyp() As String
        Dim Länge As Integer = 50
        If Typ IsNot Nothing AndAlso Typ.Länge > 0 Then Länge = Typ.Länge
        If Typ Is Nothing Then Return "NVARCHAR(" & Länge & ") NULL"
        Select Case Typ.Typ
            Case KDMakroSpalteTyp.KDMakroSpalteTypOption.Datum
                Return "DATETIME NULL"
            Case KDMakroSpalteTyp.KDMakroSpalteTypOption.Zahl
                Return "FLOAT NULL"
            Case KDMakroSpalteTyp.KDMakroSpalteTypOption.JaNein
                Return "BIT NULL"
            Case KDMakroSpalteTyp.KDMakroSpalteTypOption.Währung
                Return "MONEY NULL"
            Case Else
                Return "NVARCHAR(" & Länge & ") NULL"
        End Select
    End Function

End Class

''' <summary>The structure changes recorded in the equipment settings, written on saving.</summary>
Public Class KDMakroSpalteCollection
    Inherits List(Of KDMakroSpalte)

    Public Function GetNextOperationOrderID() As Integer
        If Count = 0 Then Return 1
        Return Me.Max(Function(s) s.OperationOrderID) + 1
    End Function

    ''' <summary>The latest recorded change of that column, or Nothing.</summary>
    Public Function GetKDMakroSpalteByMakroIdAndSpaltenNr(ByVal nMakroID As Integer, ByVal nSpaltenNr As Integer) As KDMakroSpalte
        Return Me.Where(Function(s) s.MakroID = nMakroID AndAlso s.SpaltenNr = nSpaltenNr).OrderBy(Function(s) s.OperationOrderID).LastOrDefault()
    End Function

    Public Sub StrukturSpeichern()
        For Each Spalte As KDMakroSpalte In Me.OrderBy(Function(s) s.OperationOrderID)
            Spalte.StrukturSpeichern()
        Next
    End Sub

End Class

''' <summary>The columns of one macro, keyed by the name of their field in the macro's table.</summary>
Public Class KDMakroSpalteKeyedByColumnNameCollection
    Inherits KeyedCollection(Of String, KDMakroSpalte)

    Protected Overrides Function GetKeyForItem(ByVal item As KDMakroSpalte) As String
        Return KDAusstattungProvider.GetAusstattungsFeldName(item.SpaltenNr)
    End Function

End Class

''' <summary>The equipment macros (KD_MakrosKopf), keyed by MakroID.</summary>
Public Class KDMakroKopfCollection
    Inherits KeyedCollection(Of Integer, KDMakroKopf)

    Protected Overrides Function GetKeyForItem(ByVal item As KDMakroKopf) As Integer
        Return item.MakroID
    End Function

End Class

Public Class KDMakroKopfProvider

    Public Shared Function GetMakrosKopfCollection() As KDMakroKopfCollection
        Dim Coll As New KDMakroKopfCollection
        For Each Kopf As KDMakroKopfBase In KDMakroKopfBaseProvider.GetAllMakros()
            Coll.Add(New KDMakroKopf(Kopf.MakroID) With {.Bezeichnung = Kopf.Bezeichnung, .Icon = Kopf.Icon})
        Next
        Return Coll
    End Function

    ''' <summary>The folder of the macros' icons (*.ico), below the program's data folder.</summary>
    Public Shared Function GetMakroIconsDir() As String
        Return System.IO.Path.Combine(Quatero.Basis.App.ProgPfad.DatenPfad, "KDIcons")
    End Function

    Public Shared Function CheckMakroIDExists(ByVal nMakroID As Integer) As Boolean
        Return KDConnect.SqlConnector.DCount("MakroID", "KD_MakrosKopf", "MakroID=" & nMakroID) > 0
    End Function

    Public Shared Function GetNeueMakroID() As Integer
        Return UtilInt.NZ(KDConnect.SqlConnector.GetOneValue("SELECT MAX(MakroID) FROM KD_MakrosKopf")) + 1
    End Function

    ''' <summary>How many installations use the macro.</summary>
    Public Shared Function GetAnzahlVerwendet(ByVal nMakroID As Integer) As Integer
        Return KDConnect.SqlConnector.DCount("AnlageID", "KD_Anlagen", "MakroID=" & nMakroID)
    End Function

End Class
