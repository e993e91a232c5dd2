' Routes clicks from all nine staff buttons into one handler, which passes the clicked button's
' CommandParameter to the data context's NeuenVorgang_ÜberMitarbeitertasten.
Imports System.Windows.Controls

Public Class MitarbeiterLogin

	Private Sub btnPers_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnPers_1.Click, btnPers_2.Click, btnPers_3.Click, btnPers_4.Click, btnPers_5.Click, btnPers_6.Click, btnPers_7.Click, btnPers_8.Click, btnPers_9.Click
		Dim btn As Button = TryCast(sender, Button)

		DataContext.NeuenVorgang_ÜberMitarbeitertasten(btn.CommandParameter)
	End Sub
End Class
