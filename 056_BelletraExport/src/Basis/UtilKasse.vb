Namespace Global.Belletra.Basis
    ''' <summary>Helpers of the register's settings.</summary>
    Public NotInheritable Class UtilKasse
        Private Sub New()
        End Sub

        ''' <summary>What the print settings page offers.</summary>
        Public NotInheritable Class DruckenSelectedValues
            Private Sub New()
            End Sub

            ''' <summary>The print mode (registry Kasse_DefaultDruckArt), in the numbers the receipt print reads.</summary>
            Public Enum eDruckArt
                Quittung = 1
                Rechnung = 2
                Quittung_Laden = 3
                A5 = 4
            End Enum
        End Class
    End Class
End Namespace
