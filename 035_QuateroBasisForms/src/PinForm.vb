' Declares a result contract pairing entered text with a dialog result, and an enum separating
' child from parent forms.
Imports System.Windows.Forms

Imports Register = Quatero.Basis.Registry
Public Interface IEvrovanEingabeBoxResult
    Property ResultText As String
    Property DialogResult As System.Windows.Forms.DialogResult
End Interface

Public Enum PinFormType
    ChildForm
    ParentForm
End Enum
