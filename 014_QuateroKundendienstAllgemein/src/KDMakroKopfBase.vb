' Represents one macro header from KD_MakrosKopf. Construct it with a MakroID and call Nachlesen
' to fill Bezeichnung and Icon.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class KDMakroKopfBase
    Public Property MakroID() As Integer
    Public Property Bezeichnung() As String
    Public Property Icon() As String

    Public Sub New()

    End Sub

    Public Sub New(nMakroID As Integer)
        Me.MakroID = nMakroID
    End Sub

    ''' <summary>
    ''' Does nothing for IDs of zero or less, and leaves both properties unchanged when no row
    ''' matches.
    ''' </summary>
    Public Sub Nachlesen()
        If Me.MakroID > 0 Then
            Dim dTbl As DataTable

            dTbl = KDConnect.SqlConnector.GetData("SELECT * FROM KD_MakrosKopf WHERE MakroID=" & Me.MakroID)
            If dTbl IsNot Nothing Then
                If dTbl.Rows.Count > 0 Then
                    Me.Bezeichnung = UtilString.NZ(dTbl.Rows(0)("Bezeichnung"))
                    Me.Icon = UtilString.NZ(dTbl.Rows(0)("Icon"))
                End If
            End If
        End If
    End Sub


End Class
