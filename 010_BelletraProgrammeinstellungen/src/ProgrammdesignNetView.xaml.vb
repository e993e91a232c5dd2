' Resets the program design page to its default look. Each of the three form colors takes the
' default value of its color setting definition, and each is converted through System.Drawing into
' the WPF color that the color pickers expect. The three radio groups are reset to a fixed value
' instead.
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Public Class ProgrammdesignNetView
    Inherits VorgabeViewControl

    Private Sub btnStandard_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnStandard.Click
        Dim Col As System.Drawing.Color

            ' The default value is passed to ColorTranslator.FromWin32, which reads it as a Win32
            ' color integer and returns an opaque color with alpha 255.
            Col = Drawing.ColorTranslator.FromWin32(UtilInt.NZ(Vorgaben.VorgabeDefinition.GetDefinition("Formularfarbe", Vorgaben.VorgabeType.ColorEdit, Nothing).VorgabeDefaultValue))
            ' System.Drawing and WPF use separate color types, so the four channels are copied
            ' across one by one.
            Me.colPickFormularfarbe.SelectedColor = Windows.Media.Color.FromArgb(Col.A, Col.R, Col.G, Col.B)

            Col = Drawing.ColorTranslator.FromWin32(UtilInt.NZ(Vorgaben.VorgabeDefinition.GetDefinition("FormularFarbeVon", Vorgaben.VorgabeType.ColorEdit, Nothing).VorgabeDefaultValue))
            Me.colPickFarbverlaufVonFarbe.SelectedColor = Windows.Media.Color.FromArgb(Col.A, Col.R, Col.G, Col.B)

            Col = Drawing.ColorTranslator.FromWin32(UtilInt.NZ(Vorgaben.VorgabeDefinition.GetDefinition("FormularFarbeBis", Vorgaben.VorgabeType.ColorEdit, Nothing).VorgabeDefaultValue))
            Me.colPickFarbverlaufBisFarbe.SelectedColor = Windows.Media.Color.FromArgb(Col.A, Col.R, Col.G, Col.B)

            ' Only the colors come from the setting definitions, while the background, font size
            ' and font style groups are set directly to the value string "0".
            Me.radGrpHintergrundFarbverlauf.EvrovanSelectedRadioButtonsValue = "0"
            Me.radGrpSchriftgröße.EvrovanSelectedRadioButtonsValue = "0"
            Me.radGrpSchriftstyle.EvrovanSelectedRadioButtonsValue = "0"
        End Sub

    End Class
