''' <summary>
''' Contract for a control shown inside a combo drop-down: it applies its own look, receives a
''' callback that closes the drop-down, and reports the text the combo should display.
''' </summary>
Public Interface IEvrovanUserCtrlCombo
    Inherits Quatero.Controls.IEvrovanComboJustInTimeChildControl
    'Display Methoden
    Sub SetDesignUserInterface()
    Property CloseComboBoxDelegate() As CloseComboBoxHandler
    ReadOnly Property GetDisplayText As String

End Interface

Public Delegate Sub CloseComboBoxHandler()
