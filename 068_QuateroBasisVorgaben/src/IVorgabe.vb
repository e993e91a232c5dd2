' Contract for controls that carry a settings key, scope type, default value, registry section and
' help text.
Imports Quatero.Basis.Registry

Public Interface IVorgabe
	Property VorgabeTyp() As VorgabeType
	Property VorgabeKey() As String
	Property VorgabeDefaultValue As String
	Property VorgabeRegistrySection() As RegistrySection
	Property VorgabeInfoText() As String
End Interface
