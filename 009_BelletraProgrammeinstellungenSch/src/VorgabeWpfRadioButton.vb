' A radio button type with no members of its own; all behaviour comes from WPF.EvrovanRadioButton.
Imports Quatero.Basis

Public Class VorgabeWpfRadioButton
    Inherits WPF.EvrovanRadioButton

End Class
