' Hosts a ZeitErfArbeitszeiten subform and shows or hides this form's fields according to the
' configured time-recording module number.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Public Class ZeitErfKonfArbeitszeiten
    Inherits Basis.Vorgaben.VorgabeForm

    Public Sub New()
        InitializeComponent()

        SubFormHolder.SubForm = New ZeitErfArbeitszeiten

        Dim modulNummer As Integer

        ' Defaults to module 10, which is the case that passes False to FelderEinAusBlenden.
        modulNummer = UtilInt.NZ(Vorgabe.GetVorgabewert("EvrovanModul_Zeiterfassung", "10"), 10)
        If modulNummer = 10 Then
            Me.FelderEinAusBlenden("ZeitErfKonfArbeitszeiten", False)
        Else
            Me.FelderEinAusBlenden("ZeitErfKonfArbeitszeiten", True)
        End If
    End Sub
End Class
