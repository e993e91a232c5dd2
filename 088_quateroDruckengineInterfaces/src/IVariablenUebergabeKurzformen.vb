' Lets a caller pass a variable to an IVariablenÜbergabe with only a name and a value of type
' String, Date, Double, Integer, Boolean or Image. Each extension fills in an empty placeholder
' text and False for both flags unless the caller gives them, then forwards all five arguments to
' the receiver unchanged.
Imports System.Runtime.CompilerServices

''' <summary>
''' The short forms of SetVariable that the data providers call without the trailing flags:
''' a left-out flag is False, as with an empty placeholder.
''' </summary>
Public Module IVariablenÜbergabeKurzformen
    ''' <summary>
    ''' The Extension attribute makes the first parameter the receiver, so callers write
    ''' Empfänger.SetVariable(name, value) as if it were an interface member.
    ''' </summary>
    <Extension>
    Public Sub SetVariable(Empfänger As IVariablenÜbergabe, VariablenName$, Wert$, Optional PlatzhalterFürText$ = "", Optional PlatzhalterWählbar As Boolean = False, Optional PlatzhalterFürDateiname As Boolean = False)
        ' Visual Basic picks a receiver's instance member ahead of an extension method, so this
        ' five-argument call reaches the interface's own SetVariable and not this module again.
        Empfänger.SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub
    ''' <summary>
    ''' The overloads differ only in the type of Wert, so the value's static type at the call site
    ''' picks one: a Date argument lands here and is not turned into text.
    ''' </summary>
    <Extension>
    Public Sub SetVariable(Empfänger As IVariablenÜbergabe, VariablenName$, Wert As Date, Optional PlatzhalterFürText$ = "", Optional PlatzhalterWählbar As Boolean = False, Optional PlatzhalterFürDateiname As Boolean = False)
        Empfänger.SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub
    <Extension>
    Public Sub SetVariable(Empfänger As IVariablenÜbergabe, VariablenName$, Wert As Double, Optional PlatzhalterFürText$ = "", Optional PlatzhalterWählbar As Boolean = False, Optional PlatzhalterFürDateiname As Boolean = False)
        Empfänger.SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub
    <Extension>
    Public Sub SetVariable(Empfänger As IVariablenÜbergabe, VariablenName$, Wert As Integer, Optional PlatzhalterFürText$ = "", Optional PlatzhalterWählbar As Boolean = False, Optional PlatzhalterFürDateiname As Boolean = False)
        Empfänger.SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub
    <Extension>
    Public Sub SetVariable(Empfänger As IVariablenÜbergabe, VariablenName$, Wert As Boolean, Optional PlatzhalterFürText$ = "", Optional PlatzhalterWählbar As Boolean = False, Optional PlatzhalterFürDateiname As Boolean = False)
        Empfänger.SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub
    <Extension>
    Public Sub SetVariable(Empfänger As IVariablenÜbergabe, VariablenName$, Wert As Image, Optional PlatzhalterFürText$ = "", Optional PlatzhalterWählbar As Boolean = False, Optional PlatzhalterFürDateiname As Boolean = False)
        Empfänger.SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub
End Module
