Imports System.Runtime.CompilerServices

''' <summary>
''' The short forms of SetVariable that the data providers call without the trailing flags:
''' a left-out flag is False, as with an empty placeholder.
''' </summary>
Public Module IVariablenÜbergabeKurzformen
    <Extension>
    Public Sub SetVariable(Empfänger As IVariablenÜbergabe, VariablenName$, Wert$, PlatzhalterFürText$, Optional PlatzhalterWählbar As Boolean = False)
        Empfänger.SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, False)
    End Sub
    <Extension>
    Public Sub SetVariable(Empfänger As IVariablenÜbergabe, VariablenName$, Wert As Date, PlatzhalterFürText$, Optional PlatzhalterWählbar As Boolean = False)
        Empfänger.SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, False)
    End Sub
End Module
