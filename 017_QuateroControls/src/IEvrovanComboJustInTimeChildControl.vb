''' <summary>
''' Marks a control that EvrovanComboBoxJustInTime.AddControl can show as its drop-down. The
''' combo box sizes it as a Control, so the interface itself asks for no members.
''' </summary>
Public Interface IEvrovanComboJustInTimeChildControl
End Interface
