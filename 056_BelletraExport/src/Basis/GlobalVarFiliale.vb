Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis.Variables
    ''' <summary>Settings of the branch module and of the register's digital receipt (settings table).</summary>
    Partial Public NotInheritable Class GlobalVar
        Public Shared ReadOnly Property Filialmodul_EigeneFilialNummer As Integer
            Get
                Return VorgabeInt.GetVorgabewert("Filialmodul_EigeneFilialNummer", 0)
            End Get
        End Property
        Public Shared ReadOnly Property Kasse_DigitalerBeleg_Email_Betreff As String
            Get
                Return VorgabeStr.GetVorgabewert("Kasse_DigitalerBeleg_Email_Betreff", "Ihr Kassenbeleg")
            End Get
        End Property
        Public Shared ReadOnly Property Kasse_DigitalerBeleg_Email_Inhalt As String
            Get
                Return VorgabeStr.GetVorgabewert("Kasse_DigitalerBeleg_Email_Inhalt", "")
            End Get
        End Property
        ''' <summary>The folder the POS files of the customer display go to.</summary>
        Public Shared ReadOnly Property Kasse_DisplayAn As String
            Get
                Return VorgabeStr.GetVorgabewert("Kasse_DisplayAn", "")
            End Get
        End Property
    End Class
End Namespace
