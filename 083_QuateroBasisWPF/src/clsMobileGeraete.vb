' Loads all mobile device rows and keeps, as a list, only those assigned to a monteur number above
' zero. One address adapter is shared while building the items, and each item looks up its
' monteur's address to extend its label. ExistMobilesGerät then answers whether any kept device
' belongs to a given monteur number.
Imports Quatero.Basis.DataSets
Public Class clsMobileGeraete
    Inherits Generic.List(Of clsMobilesGeraet)

    Public Class clsMobilesGeraet
        Public ReadOnly Property GeraetID As String
        Public ReadOnly Property Bezeichnung As String
        Public ReadOnly Property MonteurNummer As Integer
        Public Sub New(R As tblMobileGeräte.MobileGeräteRow, DAAdr As tblAdressenTableAdapters.AdressenTableAdapter)
            Bezeichnung = R.Bezeichnung
            MonteurNummer = R.MonteurNummer
            GeraetID = R.GeräteID
            If R.MonteurNummer > 0 Then
                ' Monteur bestimmen
                Dim dtAdressen As tblAdressen.AdressenDataTable = DAAdr.GetDataByGruppe_Nummer(enAdressgruppe.Monteur, R.MonteurNummer)
                If dtAdressen.Rows.Count > 0 Then
                    Bezeichnung = Bezeichnung & " " & CType(dtAdressen.Rows(0), tblAdressen.AdressenRow).Name1
                End If
            End If
        End Sub
    End Class
    Public Function ExistMobilesGerät(_MonteurNummer As Integer) As Boolean
        For Each Geraet In Me
            ' Linear search over the kept devices; returns True on the first match.
            If Geraet.MonteurNummer = _MonteurNummer Then
                Return True
            End If
        Next
        Return False
    End Function
    Sub New()
        Dim dt As tblMobileGeräte.MobileGeräteDataTable
        Using da As New tblMobileGeräteTableAdapters.MobileGeräteTableAdapter
            dt = da.GetData
        End Using
        Using daAdr As New tblAdressenTableAdapters.AdressenTableAdapter
            For Each R As tblMobileGeräte.MobileGeräteRow In dt
                If R.MonteurNummer > 0 Then
                    Me.Add(New clsMobilesGeraet(R, daAdr))
                End If
            Next

        End Using

    End Sub
End Class
