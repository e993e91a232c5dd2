''' <summary>
''' What the scan dialog and its callers share: whether the dialog is open or was cancelled, and
''' the scan defaults set through EloRemote.SetParameter.
''' </summary>
Module Funktionen

    Public blnScanDialogIsOpen As Boolean
    Public blnScanDialogAbbruch As Boolean
    Public intStapelOderEinzel_Vorgabe As Integer
    Public intScanProfil_Vorgabe As Integer

End Module
