' A value type holding two Boolean flags, Kassendaten and Rechnungsdaten, both False unless set.
Namespace Dsfinvk
Public Structure FinanzExportOptionen
    Dim Kassendaten As Boolean
    Dim Rechnungsdaten As Boolean
End Structure
End Namespace
