''' <summary>
''' Three choices, numbered 0, 1 and 2 implicitly in declaration order.
''' </summary>
Public Enum tpAnlegenAuswahlOption
	NurTermin
	MitArbeitsauftrag
	MitWartungsauftrag
End Enum
