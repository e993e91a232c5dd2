' Contract for handing named variables to the print engine, with one SetVariable overload per
' value type. Each call carries a text placeholder and flags for whether that placeholder is
' selectable and usable in file names. The two Boolean properties tell whether variables are being
' collected for form design or for file name generation. InitVariablen, SetHilfetext and
' VariableUsed complete the contract.
Imports System.Drawing

Public Interface IVariablenÜbergabe
    ''' <summary>
    ''' Both mode flags are read-write, so a caller can switch them between passes that register
    ''' variables.
    ''' </summary>
    Property VariablenFürFormGestaltung As Boolean
    Property VariablenFürDateinameerzeugung As Boolean


    'Variablen aus unterschiedlichen Quellen erhalten in der Druckengine sich Platzhalter. 
    'Sollen diese Platzhalter nicht zur Label-Erstellung etc. dienen, ist der betreffende Parameter leer zu lassen.


    'Routinen zum Versehen weiterer Eigenschaften sind auch von Interesse 
    '  1. Immer String (Datumswerte benötigen spezielle Formatierungen und sind deswegen ausgenommen)
    '  2. Immer Date
    '  3. Immer double). 
    '  4. Immer integer).


    Sub SetVariable(VariablenName$, Wert$, PlatzhalterFürText$, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Sub SetVariable(VariablenName$, Wert As Double, PlatzhalterFürText$, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Sub SetVariable(VariablenName$, Wert As Date, PlatzhalterFürText$, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Sub SetVariable(VariablenName$, Wert As Integer, PlatzhalterFürText$, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Sub SetVariable(VariablenName$, Wert As Boolean, PlatzhalterFürText$, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Sub SetVariable(VariablenName$, Wert As Image, PlatzhalterFürText$, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    ''' <summary>
    ''' Covers the same six value types as the overloads above but leaves out
    ''' InListUndLabelAnzeigen, leaving that choice to the implementation.
    ''' </summary>
    Sub SetVariable(VariablenName$, Wert$, PlatzhalterFürText$, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Sub SetVariable(VariablenName$, Wert As Double, PlatzhalterFürText$, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Sub SetVariable(VariablenName$, Wert As Date, PlatzhalterFürText$, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Sub SetVariable(VariablenName$, Wert As Integer, PlatzhalterFürText$, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Sub SetVariable(VariablenName$, Wert As Boolean, PlatzhalterFürText$, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Sub SetVariable(VariablenName$, Wert As Image, PlatzhalterFürText$, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    ''' <summary>
    ''' String-only variant that adds a default input value and a closing placeholder string after
    ''' the usual flags.
    ''' </summary>
    Sub SetVariableMitEingabe(VariablenName$, Wert$, PlatzhalterFürText$, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean, DefaultEingabeWert$, PlatzhalterAbschluß$)
    Sub InitVariablen()
    Sub SetHilfetext(Varname As String, Hilfetext As String)
    Function VariableUsed(ByVal Name As String) As Boolean

End Interface
