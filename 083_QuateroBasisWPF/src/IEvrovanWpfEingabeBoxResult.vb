''' <summary>The result of EvrovanWPFEingabeBox: the text entered and how the dialog was left.</summary>
Public Interface IEvrovanWpfEingabeBoxResult
    Property ResultText As String
    Property DialogResult As System.Windows.Forms.DialogResult
End Interface
