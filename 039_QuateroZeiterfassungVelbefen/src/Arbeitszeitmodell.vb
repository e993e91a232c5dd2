' Moved from 002 (Quatero.Zeiterfassung), which uses 039; the name stays.
Namespace Global.Quatero.Zeiterfassung

Public Class Arbeitszeitmodell

    ''' <summary>
    ''' Runs the stored procedure CheckAZModell for the given model number and returns the
    ''' ReturnValue column of its first row, or 0 if the procedure returns no row.
    ''' </summary>
    Public Function CheckModell(ByVal ModellNr As Integer) As Integer


        Dim ins As New SqlClient.SqlCommand
        ' ExecuteReader needs this connection to be open already, because SqlCommand never opens
        ' it itself.
        ins.Connection = ZeitErfConnect.SqlConnector.GetSqlCon

        ins.CommandType = CommandType.StoredProcedure

        ins.CommandText = "CheckAZModell"
        ins.Parameters.AddWithValue("@ModellID", ModellNr)


        'Ausführen
        Dim ReadIt As SqlClient.SqlDataReader = ins.ExecuteReader
        ' Starts at 0, so an empty result set falls through to the zero return below.
        Dim ReturnWert As Integer
        If ReadIt.Read Then
            ReturnWert = ReadIt("ReturnValue")
        End If
        If ReturnWert = 0 Then
            Return 0
        Else
            Return ReturnWert
        End If

    End Function
End Class


''' <summary>
''' Holds an employee number, a period Von–Bis and begin, end, break and multiplier values for each
''' weekday from Monday to Sunday.
''' </summary>
Public Class ArbeitszeitmodellObj
    Private Von As Date
    Private Bis As DateTime
    Private Mitarbeiter As Integer

    Private Mo_Begin As DateTime
    Private Mo_Ende As DateTime
    Private Mo_Pause As Decimal
    Private Mo_Multi As Decimal

    Private Di_Begin As DateTime
    Private Di_Ende As DateTime
    Private Di_Pause As Decimal
    Private Di_Multi As Decimal

    Private Mi_Begin As DateTime
    Private Mi_Ende As DateTime
    Private Mi_Pause As Decimal
    Private Mi_Multi As Decimal

    Private Do_Begin As DateTime
    Private Do_Ende As DateTime
    Private Do_Pause As Decimal
    Private Do_Multi As Decimal

    Private Fr_Begin As DateTime
    Private Fr_Ende As DateTime
    Private Fr_Pause As Decimal
    Private Fr_Multi As Decimal

    Private Sa_Begin As DateTime
    Private Sa_Ende As DateTime
    Private Sa_Pause As Decimal
    Private Sa_Multi As Decimal

    Private So_Begin As DateTime
    Private So_Ende As DateTime
    Private So_Pause As Decimal
    Private So_Multi As Decimal

    ''' <summary>
    ''' The parameters share the field names, so Me is needed to set the fields; the weekday fields
    ''' keep their default values.
    ''' </summary>
    Public Sub New(ByVal Mitarbeiter As Integer, ByVal Von As Date, ByVal Bis As DateTime)
        Me.Mitarbeiter = Mitarbeiter
        Me.Von = Von
        Me.Bis = Bis

    End Sub

End Class

End Namespace
