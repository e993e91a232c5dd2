''' <summary>
''' Chooses whether a combo box stores its setting from Text or from SelectedValue.
''' </summary>
Public Enum VorgabeWpfComboBoxValue
    VorgabeInText
    VorgabeInSelectedValue
End Enum
