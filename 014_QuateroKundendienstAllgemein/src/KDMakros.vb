''' <summary>
''' Describes the columns of a macro: their number, label and width are stored as rows of
''' KD_MakrosSpalten, while their data type is read from the SQL Server system catalog of the table
''' that holds the macro's data. The provider lists, counts and looks up these rows, and builds
''' short-lived instances to call NachlesenTyp or Exists. Typ is filled only by NachlesenTyp and
''' stays Nothing if the table column is not found. Rows with SpaltenNr 0 or below are stored but
''' skipped by GetMakroSpalten and GetMakroSpaltenAnzahl, and only GetAllMakroSpalten returns them.
''' </summary>
Public Class KDMakroSpalteBase

    Public Property MakroID As Integer
    Public Property SpaltenNr As Integer
    Public Property Bezeichnung As String
    Public Property Breite As Integer
    Public Property Typ As KDMakroSpalteTyp

    ''' <summary>
    ''' An unset width starts at -1, and Anlegen also turns a width of 0 into -1, so both cases are
    ''' stored the same way.
    ''' </summary>
    Public Sub New()
        Me.Breite = -1
    End Sub

    Public Sub Anlegen()
        ' Inserts require a positive MakroID and SpaltenNr; otherwise nothing is written and no
        ' error is raised.
        If Me.MakroID <= 0 OrElse Me.SpaltenNr <= 0 Then
            Exit Sub
        End If
        If Me.Breite = 0 Then
            Me.Breite = -1
        End If
        Dim sqlInsert As New Quatero.Basis.Datenbank.SqlShortInsert("KD_MakrosSpalten")
        sqlInsert.AddFeldWithValue("MakroID", Me.MakroID)
        sqlInsert.AddFeldWithValue("SpaltenNr", Me.SpaltenNr)
        sqlInsert.AddFeldWithValue("Bezeichnung", Quatero.Basis.Datentypen.UtilString.NZLeft(Me.Bezeichnung, 50))
        sqlInsert.AddFeldWithValue("Breite", Me.Breite)
        sqlInsert.Execute()

    End Sub

    Public Sub NachlesenTyp()
        ' Joins the system tables for user tables (xtype 'U'), with the table and column names
        ' derived from MakroID and SpaltenNr. The alias type sysname shares its xtype with
        ' nvarchar, so it is excluded; otherwise an nvarchar column would return two rows.
        Dim dT As DataTable = KDConnect.SqlConnector.GetData(" SELECT sysobjects.name As TableName, syscolumns.name As ColumnName,   systypes.name As DataType, syscolumns.length As Length " & _
            " FROM sysobjects   JOIN syscolumns ON sysobjects.id = syscolumns.id   JOIN systypes ON syscolumns.xtype=systypes.xtype   WHERE sysobjects.xtype='U' AND systypes.name<>'sysname'   AND sysobjects.name='" & KDAusstattungProvider.GetAusstattungsTableName(Me.MakroID) & "' " & _
            " AND syscolumns.name='" & KDAusstattungProvider.GetAusstattungsFeldName(Me.SpaltenNr) & "' " & _
            " ORDER BY sysobjects.name, syscolumns.colid  ")
        ' Only the first row is used; if no row matches, Typ keeps its previous value.
        If dT Is Nothing = False AndAlso dT.Rows.Count > 0 Then
            Dim nTyp As New KDMakroSpalteTyp(Me.GetTypOptionZuDbTyp(Quatero.Basis.Datentypen.UtilString.NZ(dT.Rows(0).Item("DataType"))), Quatero.Basis.Datentypen.UtilInt.NZ(dT.Rows(0).Item("Length")))
            nTyp.TypDb = Quatero.Basis.Datentypen.UtilString.NZ(dT.Rows(0).Item("DataType")).ToUpper()
            ' syscolumns.length counts bytes and nvarchar uses two bytes per character, so an
            ' NVARCHAR(50) column reports 100 and ends up with Länge 50.
            If nTyp.TypDb = "NVARCHAR" Then
                'Hack, um die mit NVARCHAR simulierten unicode input boxes ansprechen zu können
                nTyp.Länge /= 2
            End If
            Me.Typ = nTyp
        End If
    End Sub

    Public Function Exists() As Boolean
        ' Unlike Anlegen, SpaltenNr 0 is accepted here, so rows with column number 0 can be found.
        If Me.MakroID <= 0 OrElse Me.SpaltenNr < 0 Then
            Return False
        End If
        If KDConnect.SqlConnector.DCount("SpaltenNr", "KD_MakrosSpalten", "MakroID=" & Me.MakroID & " AND SpaltenNr=" & Me.SpaltenNr) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Matching is case-insensitive. Any type not listed, such as INT or DECIMAL, and an empty name
    ''' map to Undefiniert.
    ''' </summary>
    Private Function GetTypOptionZuDbTyp(ByVal dbTyp As String) As KDMakroSpalteTyp.KDMakroSpalteTypOption
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(dbTyp) Then
            Return KDMakroSpalteTyp.KDMakroSpalteTypOption.Undefiniert
        End If
        Select Case dbTyp.ToUpper()
            Case "VARCHAR", "NVARCHAR"
                Return KDMakroSpalteTyp.KDMakroSpalteTypOption.Text
            Case "DATETIME"
                Return KDMakroSpalteTyp.KDMakroSpalteTypOption.Datum
            Case "FLOAT"
                Return KDMakroSpalteTyp.KDMakroSpalteTypOption.Zahl
            Case "BIT"
                Return KDMakroSpalteTyp.KDMakroSpalteTypOption.JaNein
            Case "MONEY"
                Return KDMakroSpalteTyp.KDMakroSpalteTypOption.Währung
        End Select
        Return KDMakroSpalteTyp.KDMakroSpalteTypOption.Undefiniert
    End Function

End Class

Public Class KDMakroSpalteBaseCollection
    Inherits List(Of KDMakroSpalteBase)

End Class

Public Class KDMakroSpaltenProvider

    Public Shared Function GetMakroSpalten(ByVal nMakroID As Integer) As KDMakroSpalteBaseCollection
        Dim makroSpalten As New KDMakroSpalteBaseCollection
        ' The SpaltenNr > 0 filter leaves out rows with column number 0 or below;
        ' GetAllMakroSpalten is the same query without it.
        Dim dT As DataTable = KDConnect.SqlConnector.GetData("SELECT MakroID, SpaltenNr, Bezeichnung, Breite FROM KD_MakrosSpalten WHERE SpaltenNr > 0 AND MakroID=" & nMakroID)
        If dT Is Nothing = False Then
            For Each dR As DataRow In dT.Rows
                If dR Is Nothing = False Then
                    Dim nMakroSpalt As New KDMakroSpalteBase()
                    nMakroSpalt.MakroID = Quatero.Basis.Datentypen.UtilInt.NZ(dR("MakroID"))
                    nMakroSpalt.SpaltenNr = Quatero.Basis.Datentypen.UtilInt.NZ(dR("SpaltenNr"))
                    nMakroSpalt.Bezeichnung = Quatero.Basis.Datentypen.UtilString.NZ(dR("Bezeichnung"))
                    nMakroSpalt.Breite = Quatero.Basis.Datentypen.UtilInt.NZ(dR("Breite"))
                    makroSpalten.Add(nMakroSpalt)
                End If
            Next
        End If
        Return makroSpalten
    End Function

    Public Shared Function GetAllMakroSpalten(ByVal nMakroID As Integer) As KDMakroSpalteBaseCollection
        Dim makroSpalten As New KDMakroSpalteBaseCollection
        Dim dT As DataTable = KDConnect.SqlConnector.GetData("SELECT MakroID, SpaltenNr, Bezeichnung, Breite FROM KD_MakrosSpalten WHERE MakroID=" & nMakroID)
        If dT Is Nothing = False Then
            For Each dR As DataRow In dT.Rows
                If dR Is Nothing = False Then
                    Dim nMakroSpalt As New KDMakroSpalteBase()
                    nMakroSpalt.MakroID = Quatero.Basis.Datentypen.UtilInt.NZ(dR("MakroID"))
                    nMakroSpalt.SpaltenNr = Quatero.Basis.Datentypen.UtilInt.NZ(dR("SpaltenNr"))
                    nMakroSpalt.Bezeichnung = Quatero.Basis.Datentypen.UtilString.NZ(dR("Bezeichnung"))
                    nMakroSpalt.Breite = Quatero.Basis.Datentypen.UtilInt.NZ(dR("Breite"))
                    makroSpalten.Add(nMakroSpalt)
                End If
            Next
        End If
        Return makroSpalten
    End Function

    Public Shared Function GetMakroSpaltenAnzahl(ByVal nMakroID As Integer) As Integer
        ' Uses the same SpaltenNr > 0 filter as GetMakroSpalten, so the count matches that list.
        Return KDConnect.SqlConnector.DCount("MakroID", "KD_MakrosSpalten", "SpaltenNr > 0 AND MakroID=" & nMakroID)
    End Function

    Public Shared Function GetSpaltenNrZuBezeichnung(ByVal nMakroID As Integer, ByVal nSpaltenBezeichnung As String) As Integer
        Dim sqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand()
        sqlCmd.CommandText = "SELECT SpaltenNr FROM KD_MakrosSpalten WHERE MakroID=@MakroID AND Bezeichnung=@Bezeichnung"
        sqlCmd.Parameters.AddWithValue("@MakroID", nMakroID)
        sqlCmd.Parameters.AddWithValue("@Bezeichnung", nSpaltenBezeichnung)
        ' ExecuteScalar returns Nothing when no row matches, which becomes -1. If several rows
        ' share the label, the first row returned wins.
        Return Quatero.Basis.Datentypen.UtilInt.NZ(sqlCmd.ExecuteScalar, -1)
    End Function

    Public Shared Function GetSpaltenTyp(ByVal nMakroID As Integer, ByVal nSpaltenNr As Integer) As KDMakroSpalteTyp
        Dim m As New KDMakroSpalteBase()
        m.MakroID = nMakroID
        m.SpaltenNr = nSpaltenNr
        m.NachlesenTyp()
        ' Returns Nothing when the macro's table has no matching column.
        Return m.Typ
    End Function

    Public Shared Function ExistsMakroSpalte(ByVal nMakroID As Integer, ByVal nSpaltenNr As Integer) As Boolean
        Dim m As New KDMakroSpalteBase
        m.MakroID = nMakroID
        m.SpaltenNr = nSpaltenNr
        Return m.Exists()
    End Function
End Class

Public Class KDMakroSpalteTyp

    Public Enum KDMakroSpalteTypOption
        Undefiniert = -1
        Text = 0
        Datum = 1
        Zahl = 2
        JaNein = 3
        Währung = 4
    End Enum

    Public Property Typ() As KDMakroSpalteTypOption
    Public Property TypDb As String
    Public Property Länge As Integer

    ''' <summary>
    ''' TypDb is not set here; NachlesenTyp assigns it after construction.
    ''' </summary>
    Public Sub New(ByVal nTyp As KDMakroSpalteTypOption, ByVal nLänge As Integer)
        Me.Typ = nTyp
        Me.Länge = nLänge
    End Sub

End Class
