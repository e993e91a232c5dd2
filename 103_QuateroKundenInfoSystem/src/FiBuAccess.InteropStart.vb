Namespace Global.Quatero.FiBu.Access

    ''' <summary>
    ''' Opens the debtor and creditor ledgers at one invoice for the screens that show invoices
    ''' (customer information, address statistics). The ledgers (047 Quatero.Debitoren, 104
    ''' Quatero.Kreditoren) are loaded by name, as the program loads its modules.
    ''' </summary>
    Public Class InteropStart

        Public Sub ShowDebitor(ByVal RechNr As String)
            Dim Loader As New Quatero.Basis.Datentypen.ClassLoader("Quatero.Debitoren, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                                                                 "C:\quatero.net\DLLs\Quatero.Debitoren.dll", "Quatero.Debitoren.DebiConnect")
            Loader.GetLoadType().GetMethod("ShowDebitor").Invoke(Nothing, New Object() {RechNr})
        End Sub

        Public Sub ShowKreditor(ByVal RechNr As String, ByVal LiefNr As String)
            Dim Loader As New Quatero.Basis.Datentypen.ClassLoader("Quatero.Kreditoren, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                                                                 "C:\quatero.net\DLLs\Quatero.Kreditoren.dll", "Quatero.Kreditoren.KrediVerw")
            Dim frm As Object = Loader.GetLoadType().GetMethod("Create").Invoke(Nothing, Nothing)
            frm.Show()
            frm.ShowKreditor(RechNr, LiefNr)
        End Sub

    End Class

End Namespace
