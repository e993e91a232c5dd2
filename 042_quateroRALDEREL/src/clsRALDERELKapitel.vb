' Represents a row of RALDEREL_tabKapitel: KapitelNr and KapitelBezeichnung hold its key and name.
' The instance Add and Update open a fresh connection through
' Basis.Datenbank.SqlConnect.GetSqlConNeu and pass the properties to the shared overloads, which
' work on a caller-supplied connection. The shared Add also returns the first chapter subdivision
' it finds. Exist answers by looking at RALDEREL_tabKapitelUnterteilung, not at the chapter table
' itself.
Imports System.Data.SqlClient

Public Class clsRALDERELKapitel
    Inherits clsRALDERELTabelle

    Public Property KapitelNr() As Integer
        Get
            Return _KapitelNr
        End Get
        Set(ByVal Value As Integer)
            _KapitelNr = Value
        End Set
    End Property
    Private _KapitelNr As Integer

    Public Property KapitelBezeichnung() As String
        Get
            Return _KapitelBezeichnung
        End Get
        Set(ByVal Value As String)
            _KapitelBezeichnung = Value
        End Set
    End Property
    Private _KapitelBezeichnung As String

    Public Overloads Sub Add()
        Dim Con As SqlConnection = Basis.Datenbank.SqlConnect.GetSqlConNeu
        ' A Nothing name is turned into an empty string before it reaches the @Bez parameter.
        Dim sKapitelText As String = If(KapitelBezeichnung, "")
        Dim iKapitelID As Integer = KapitelNr
        ' Both output values are discarded by this overload.
        Dim ErzeugteKapitelID As Integer = 0
        Dim ErzeugteKapitelTeilID As Integer = 0
        Add(Con, sKapitelText, iKapitelID, ErzeugteKapitelID, ErzeugteKapitelTeilID)
    End Sub

    Public Overloads Shared Sub Add(ByVal objCon As SqlConnection, ByVal KapitelName As String, ByVal KapitelID As Integer, ByRef ErzeugteKapitelID As Integer, ByRef ErzeugteKapitelTeilID As Integer)

        Dim MaxCmd As New SqlCommand
        Dim ds As DataSet

        Try
            ds = OpenDataset(objCon, "SELECT MAX(KapitelID) AS MID FROM RALDEREL_tabKapitel")
            ' A KapitelID of 0 means "assign the next number": with a highest existing ID of 7 the
            ' new chapter gets 8.
            If KapitelID = 0 Then
                ErzeugteKapitelID = ds.Tables(0).Rows(0).Item("MID") + 1
            Else
                ErzeugteKapitelID = KapitelID
            End If
        Catch Ex As Exception
            ' On an empty table MAX returns DBNull, and adding 1 fails, so the first chapter gets
            ' 1. Any other failure of the lookup also lands here, even when a KapitelID was
            ' supplied.
            ErzeugteKapitelID = 1
        End Try

        With MaxCmd
            .Connection = objCon
            .CommandType = CommandType.Text
            .CommandText = "INSERT INTO RALDEREL_tabKapitel(KapitelID,KapitelName) VALUES(@ID,@Bez)"
            .Parameters.Add("@ID", SqlDbType.Int)
            .Parameters.Add("@Bez", SqlDbType.VarChar, 250)
            .Parameters("@ID").Value = ErzeugteKapitelID
            .Parameters("@Bez").Value = KapitelName
            .ExecuteNonQuery()
        End With

        ' No subdivision is created here. ErzeugteKapitelTeilID keeps its incoming value unless
        ' RALDEREL_tabKapitelUnterteilung already has rows for this chapter, in which case it
        ' takes the first row returned.
        ds = OpenDataset(objCon, "SELECT KapitelTeilID FROM RALDEREL_tabKapitelUnterteilung WHERE KapitelID=" + CStr(ErzeugteKapitelID))
        If ds.Tables(0).Rows.Count > 0 Then
            ErzeugteKapitelTeilID = ds.Tables(0).Rows(0).Item("KapitelTeilID")
        End If

    End Sub


    Public Overloads Sub Update()
        Update(Basis.Datenbank.SqlConnect.GetSqlConNeu, KapitelNr, KapitelBezeichnung)
    End Sub

    ''' <summary>
    ''' Changes only the name. When no row has this KapitelID, nothing is updated and no error is
    ''' raised.
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal objCon As SqlConnection, ByVal KapitelID As Integer, ByVal KapitelName As String)
        Dim UpdtCmd As New SqlCommand
        With UpdtCmd
            .Connection = objCon
            .CommandType = CommandType.Text
            .CommandText = "UPDATE RALDEREL_tabKapitel SET KapitelName=@Bez WHERE KapitelID=@ID"
            .Parameters.Add("@ID", SqlDbType.Int)
            .Parameters.Add("@Bez", SqlDbType.VarChar, 250)
            .Parameters("@ID").Value = KapitelID
            .Parameters("@Bez").Value = KapitelName
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Removes only the RALDEREL_tabKapitel row. No subdivisions or labour minutes are deleted here.
    ''' </summary>
    Public Overloads Shared Sub Delete(ByVal objCon As SqlConnection, ByVal KapitelID As Integer)
        Dim UpdtCmd As New SqlCommand
        With UpdtCmd
            .Connection = objCon
            .CommandType = CommandType.Text
            .CommandText = "DELETE FROM RALDEREL_tabKapitel WHERE KapitelID=" + CStr(KapitelID)
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Returns True when the chapter has at least one subdivision, and sets ErsteKapitelTeilID to
    ''' the first returned. When there are none, ErsteKapitelTeilID is left unchanged.
    ''' </summary>
    Public Overloads Shared Function Exist(ByVal objCon As SqlConnection, ByVal KapitelID As Integer, ByRef ErsteKapitelTeilID As Integer) As Boolean
        Dim ds As DataSet = Basis.Datenbank.SqlConnect.OpenDataset(objCon, "SELECT KapitelTeilID FROM RALDEREL_tabKapitelUnterteilung WHERE KapitelID=" + CStr(KapitelID))
        If ds.Tables(0).Rows.Count > 0 Then
            ErsteKapitelTeilID = ds.Tables(0).Rows(0).Item("KapitelTeilID")
        End If
        Return ds.Tables(0).Rows.Count > 0
    End Function

End Class
