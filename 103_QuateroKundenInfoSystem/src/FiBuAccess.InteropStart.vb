Namespace Global.Quatero.FiBu.Access

    ''' <summary>
    ''' Opens the debtor and creditor ledgers at one invoice for the screens that show invoices
    ''' (customer information, address statistics) and for the Access front end, which opens an
    ''' invoice by its number here. The ledgers (047 Quatero.Debitoren, 104 Quatero.Kreditoren) are
    ''' loaded by name, as the program loads its modules, else from beside this library.
    ''' </summary>
    Public Class InteropStart

        Private Shared ReadOnly EigenerPfad As String = IO.Path.GetDirectoryName(GetType(InteropStart).Assembly.Location)

        ''' <summary>
        ''' Called from the front end, the base's tables (currencies, ...) get the connection that
        ''' SqlConnect has from the Access application.
        ''' </summary>
        Private Shared Sub SetDBConnectString()
            Quatero.Basis.DataSets.clsDBConnect.SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
        End Sub

        Public Sub ShowDebitor(ByVal RechNr As String)
            SetDBConnectString()
            Dim Loader As New Quatero.Basis.Datentypen.ClassLoader("Quatero.Debitoren, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                                                                 IO.Path.Combine(EigenerPfad, "Quatero.Debitoren.dll"), "Quatero.Debitoren.DebiConnect")
            Loader.GetLoadType().GetMethod("ShowDebitor").Invoke(Nothing, New Object() {RechNr})
        End Sub

        Public Sub ShowKreditor(ByVal RechNr As String, ByVal LiefNr As String)
            SetDBConnectString()
            Dim Loader As New Quatero.Basis.Datentypen.ClassLoader("Quatero.Kreditoren, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                                                                 IO.Path.Combine(EigenerPfad, "Quatero.Kreditoren.dll"), "Quatero.Kreditoren.KrediVerw")
            Dim frm As Object = Loader.GetLoadType().GetMethod("Create").Invoke(Nothing, Nothing)
            frm.Show()
            frm.ShowKreditor(RechNr, LiefNr)
        End Sub

    End Class

End Namespace
