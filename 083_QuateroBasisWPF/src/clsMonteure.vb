' Loads the address rows of the monteur group in the constructor and, on first read of
' ListeMonteure, wraps each row in a clsMonteur, caching that list for all later reads.
Imports Quatero.Basis.DataSets

Public Class clsMonteure
    Private objListeMonteure As Generic.List(Of clsMonteur)
    Public ReadOnly Property ListeMonteure As Generic.List(Of clsMonteur)
        Get
            ' Built only once; later changes to AdressenTable or to device data do not reach the
            ' cached list.
            If objListeMonteure Is Nothing Then
                objListeMonteure = New Generic.List(Of clsMonteur)
                Using da As New tblMobileGeräteTableAdapters.MobileGeräteTableAdapter
                    For Each R As tblAdressen.AdressenRow In AdressenTable
                        objListeMonteure.Add(New clsMonteur(R, da))
                    Next
                End Using
            End If

            Return objListeMonteure
        End Get

    End Property
    Public Class clsMonteur
        Public ReadOnly Property Name1 As String
        Public ReadOnly Property Nummer As Integer
        Public ReadOnly Property BesitztMobilesGeraet As Boolean
        Public Sub New(R As tblAdressen.AdressenRow, DAMobileGeräte As tblMobileGeräteTableAdapters.MobileGeräteTableAdapter)
            ' Each monteur builds its own clsMobileGeraete, so filling the list reads the device
            ' table once per monteur row.
            Dim Mgs As New clsMobileGeraete
            Name1 = R.Name1
            Nummer = R.Nummer
            BesitztMobilesGeraet = Mgs.ExistMobilesGerät(R.Nummer)

        End Sub

    End Class
    Private objAdressenTable As tblAdressen.AdressenDataTable
    Public ReadOnly Property AdressenTable As tblAdressen.AdressenDataTable
        Get
            Return objAdressenTable
        End Get
    End Property
    Public Sub New()
        Dim da As New tblAdressenTableAdapters.AdressenTableAdapter
        objAdressenTable = da.GetDataByGruppe(CType(enAdressgruppe.Monteur, Byte))
        da = Nothing

    End Sub
End Class
