' Contract that each settings control implements: where its value lives (type, key, registry
' section), its default and info text, and how that value is loaded or saved.
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

Public Interface IVorgabeWpfControl
    Property VorgabeTyp As VorgabeType
    Property VorgabeKey As String
    Property VorgabeDefaultValue As String
    Property VorgabeRegistrySection As RegistrySection
    Property VorgabeInfoText As String
    Property VorgabeSearchMarkerVisible As Boolean
    Sub LoadVorgabewert(MouseEnterEvent As Windows.Input.MouseEventHandler, MouseLeaveEvent As Windows.Input.MouseEventHandler)
    Sub SaveVorgabewert()
End Interface
