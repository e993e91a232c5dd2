' The Standard button resets the design settings view to its default values. Each of the four
' color pickers gets the default value of its setting definition, read as a Win32 color integer
' and turned into a WPF color through System.Drawing. The gradient, font size and font style radio
' groups are then set to the choice "0".
Imports Quatero.Basis
Imports System.Windows.Forms

Public Class DesignView

    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnStandard.Click

        Dim tmpStandardColor As System.Drawing.Color

        ' FromWin32 reads the integer as 0x00BBGGRR. For example, 255 gives R=255, G=0, B=0 (red).
        ' Alpha is always 255.
        tmpStandardColor = System.Drawing.ColorTranslator.FromWin32(Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.Vorgaben.VorgabeDefinition.GetDefinition("Formularfarbe", Quatero.Basis.Vorgaben.VorgabeType.LocalValue, Quatero.Basis.Registry.RegistrySection.Allgemein).VorgabeDefaultValue))
        ' The picker takes a System.Windows.Media.Color, so the channels are copied across one by
        ' one. Because FromWin32 set alpha to 255, every reset color is fully opaque.
        colPickFormularfarbe.SelectedColor = System.Windows.Media.Color.FromArgb(tmpStandardColor.A, tmpStandardColor.R, tmpStandardColor.G, tmpStandardColor.B)

        tmpStandardColor = System.Drawing.ColorTranslator.FromWin32(Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.Vorgaben.VorgabeDefinition.GetDefinition("FormularFarbeVon", Quatero.Basis.Vorgaben.VorgabeType.LocalValue, Quatero.Basis.Registry.RegistrySection.Allgemein).VorgabeDefaultValue))
        colPickFarbverlaufVonFarbe.SelectedColor = System.Windows.Media.Color.FromArgb(tmpStandardColor.A, tmpStandardColor.R, tmpStandardColor.G, tmpStandardColor.B)

        tmpStandardColor = System.Drawing.ColorTranslator.FromWin32(Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.Vorgaben.VorgabeDefinition.GetDefinition("FormularFarbeBis", Quatero.Basis.Vorgaben.VorgabeType.LocalValue, Quatero.Basis.Registry.RegistrySection.Allgemein).VorgabeDefaultValue))
        colPickFarbverlaufBisFarbe.SelectedColor = System.Windows.Media.Color.FromArgb(tmpStandardColor.A, tmpStandardColor.R, tmpStandardColor.G, tmpStandardColor.B)

        tmpStandardColor = System.Drawing.ColorTranslator.FromWin32(Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.Vorgaben.VorgabeDefinition.GetDefinition("FormularUeberschriftFarbe", Quatero.Basis.Vorgaben.VorgabeType.LocalValue, Quatero.Basis.Registry.RegistrySection.Allgemein).VorgabeDefaultValue))
        colPickÜberschriftFarbe.SelectedColor = System.Windows.Media.Color.FromArgb(tmpStandardColor.A, tmpStandardColor.R, tmpStandardColor.G, tmpStandardColor.B)

        ' The radio groups are set by string value, so "0" selects the button whose value is "0"
        ' in each group.
        radGrpHintergrundFarbverlauf.EvrovanSelectedRadioButtonsValue = "0"
        radGrpSchriftgröße.EvrovanSelectedRadioButtonsValue = "0"
        radGrpSchriftstyle.EvrovanSelectedRadioButtonsValue = "0"

    End Sub

End Class
