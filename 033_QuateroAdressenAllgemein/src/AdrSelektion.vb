' Holds the twelve user-defined text fields of one address, keyed by address number and group.
' Nachlesen queries AdressenUserdef with both keys and copies the first matching row into Userdef1
' to Userdef12. The constructors only set the keys, so Nachlesen must be called afterwards to fill
' the fields.
Imports Quatero.Basis.Datentypen.UtilString

Public Class AdrSelektion

    Public Sub New()
    End Sub

    Public Sub New(ByVal nAdrNummer As Integer, _
                   ByVal nAdrGruppe As AdrGruppe)
        Me.AdrNummer = nAdrNummer
        Me.AdrGruppe = nAdrGruppe
    End Sub

    Public Sub Nachlesen()
        ' A number of zero or below skips the query and leaves every field unchanged, which is
        ' Nothing on a fresh object.
        If Me.AdrNummer > 0 Then
            ' The group enum is placed into the SQL text as its integer value, next to the address
            ' number.
            Dim fS As DataTable = AdrConnect.SqlConnector.GetData("SELECT * FROM AdressenUserdef WHERE AdrGruppe=" & CInt(Me.AdrGruppe) & _
                                                                  " AND AdrNummer=" & Me.AdrNummer)
            ' With no table or no rows the fields keep their values, and with several matches only
            ' the first row is read.
            If fS IsNot Nothing AndAlso fS.Rows.Count > 0 Then
                Me.Userdef1 = NZ(fS.Rows(0).Item("Userdef1"))
                Me.Userdef2 = NZ(fS.Rows(0).Item("Userdef2"))
                Me.Userdef3 = NZ(fS.Rows(0).Item("Userdef3"))
                Me.Userdef4 = NZ(fS.Rows(0).Item("Userdef4"))
                Me.Userdef5 = NZ(fS.Rows(0).Item("Userdef5"))
                Me.Userdef6 = NZ(fS.Rows(0).Item("Userdef6"))
                Me.Userdef7 = NZ(fS.Rows(0).Item("Userdef7"))
                Me.Userdef8 = NZ(fS.Rows(0).Item("Userdef8"))
                Me.Userdef9 = NZ(fS.Rows(0).Item("Userdef9"))
                Me.Userdef10 = NZ(fS.Rows(0).Item("Userdef10"))
                Me.Userdef11 = NZ(fS.Rows(0).Item("Userdef11"))
                Me.Userdef12 = NZ(fS.Rows(0).Item("Userdef12"))
            End If

        End If
    End Sub

#Region "Eigenschaften"

    ''' <summary>
    ''' Together with AdrNummer, this selects the row in AdressenUserdef that Nachlesen reads.
    ''' </summary>
    Public Property AdrGruppe As AdrGruppe

    Public Property AdrNummer As Integer

    Public Property Userdef1 As String
    Public Property Userdef2 As String
    Public Property Userdef3 As String
    Public Property Userdef4 As String
    Public Property Userdef5 As String
    Public Property Userdef6 As String
    Public Property Userdef7 As String
    Public Property Userdef8 As String
    Public Property Userdef9 As String
    Public Property Userdef10 As String
    Public Property Userdef11 As String
    Public Property Userdef12 As String

#End Region

End Class
