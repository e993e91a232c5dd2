' Reads and writes the "KOP" header record of a UGL file as one fixed-width line, mapping each
' column to a field of a Laum_KopfRow. Write and TryParse use the same column order and widths, so
' a written header parses back into the same fields; the calculation and position-update members
' throw NotImplementedException.
Option Compare Text
Imports System.IO
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets.tblLaum_Kopf
Public Class clsUGLSatz_V
    Inherits clsBaseImportExportSatz

    Public Property Row As Laum_KopfRow

    Public Overrides ReadOnly Property KZ() As String
        Get
            Return "KOP"
        End Get
    End Property

    Public Overrides Sub UpdateAuftragPosition()
        Throw New NotImplementedException
    End Sub

    ''' <summary>
    ''' Maps a database null to Nothing, so bindings see an empty date.
    ''' </summary>
    Public Property Lieferdatum As Date?
        Get
            If Row.IsLieferdatumNull Then
                Return Nothing
            Else
                Return Row.Lieferdatum
            End If
        End Get
        Set(value As Date?)
            Row.Lieferdatum = value
            PropertyChanged("Lieferdatum")
        End Set
    End Property

    Public Overrides Sub Write(ByVal m_fs As System.IO.StreamWriter)
        Dim strLieferdatum As String
        If Row.IsLieferdatumNull Then
            ' An empty date still fills its 8 characters with blanks, so the following columns
            ' keep their positions.
            strLieferdatum = StrDup(8, " ")
        Else
            strLieferdatum = Format(Row.Lieferdatum, "yyyyMMdd")
        End If
        ' Widths 3, 10, 10, 2, 15, 50, 15, 8, 3, 5, 40 and 8 plus 31 blanks give 200 characters.
        ' The alignment pads short values but does not cut long ones, so an overlong value shifts
        ' every later column. The last 8-character field is today's date, not a stored value.
        m_fs.WriteLine(KZ & String.Format("{0,-10:G}", Row.KundenNrBeiGH) & String.Format("{0,-10:G}", Row.LieferantNrDesGH) & String.Format("{0,-2:G}", Row.AnfrageArt) & String.Format("{0,-15:G}", Row.AnfrageNummer) & String.Format("{0,-50:G}", Row.KundenAuftragsText) & String.Format("{0,-15:G}", Row.VorgangsNrGH) & strLieferdatum & String.Format("{0,-3:G}", Row.WKZ) & String.Format("{0,-5:G}", Row.Version) & String.Format("{0,-40:G}", Row.Sachbearbeiter) & Format(Date.Today, "yyyyMMdd") & StrDup(31, " "))
    End Sub

    Public Overrides Function TryParse(S As String) As Boolean
        If Row Is Nothing Then
            Stop
        End If

        Dim strKennung As String
        strKennung = UtilString.CutLeft(S, 3)
        ' Under Option Compare Text this comparison ignores case, so "kop" is accepted too.
        If strKennung = "KOP" Then
            UtilString.DosToWin(S)
            'Kennung: bereits oben eingelesen

            Row.Kennung = strKennung
            Row.KundenNrBeiGH = Trim(UtilString.CutLeft(S, 10))
            Row.LieferantNrDesGH = Trim(UtilString.CutLeft(S, 10))
            Row.AnfrageArt = UtilString.CutLeft(S, 2)
            Row.AnfrageNummer = RTrim(UtilString.CutLeft(S, 15))
            Row.KundenAuftragsText = RTrim(UtilString.CutLeft(S, 50))
            Row.VorgangsNrGH = UtilString.CutLeft(S, 15)
            ' The 8 characters are read as yyyyMMdd: characters 1 to 4 are the year, 5 to 6 the
            ' month and 7 to 8 the day.
            Dim strDatum As String = UtilString.CutLeft(S, 8)
            Try
                ' A blank or invalid date makes the conversion throw; the error is swallowed and
                ' Lieferdatum keeps its previous value.
                Row.Lieferdatum = DateSerial(Left(strDatum, 4), Mid(strDatum, 5, 2), Mid(strDatum, 7, 2))
            Catch ex As Exception
            End Try
            Row.WKZ = UtilString.CutLeft(S, 3)
            Row.Version = UtilString.CutLeft(S, 5)
            Row.Sachbearbeiter = RTrim(UtilString.CutLeft(S, 40))

            Return True
        Else
            Return False
        End If
    End Function

    Public Sub New(ByVal ParentCol As clsBasePositionCollection, ARow As Laum_KopfRow)
        MyBase.New(ParentCol, 1, "")
        Row = ARow
        ' New rows get "04.00" as the default written into the version column.
        If Row.Version = "" Then
            Row.Version = "04.00"
        End If
        Row.Kennung = KZ
    End Sub

    Public Overrides Function PositionKalkulieren() As clsKalkulationDetails
        Throw New NotImplementedException()
    End Function

    Public Overrides Function PaketKalkulieren(MittelwerteBerechnen As Boolean, DruckwerteKalkulieren As Boolean) As clsKalkulationDetails
        Throw New NotImplementedException()
    End Function

End Class
