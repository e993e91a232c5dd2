' Keeps print-engine variables as a tree of clsVariableChildrenNode objects, with each
' dot-separated part of a variable name one level below Root. Every typed SetVariable overload
' except the image ones, and SetVariableMitEingabe as well, passes only the name, the placeholder
' text and the two flags to SetVariableAllgemein. SetVariableAllgemein walks the path from Root
' and creates the nodes that are missing. The Wert arguments never reach the tree. The constructor
' calls InitVariablen, so a new instance already holds the date and time variables. Option Compare
' Text makes the string comparisons here ignore case.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports quatero.Druckengine.Interfaces

Public Class clsVariablenParentChild
    Implements IVariablenÜbergabe

    ''' <summary>
    ''' Backing field for Root; stays Nothing until Root is first read or assigned.
    ''' </summary>
    Private objRoot As clsVariableChildrenNode
    ''' <summary>
    ''' Reading creates the root on demand through the overridable CreateNode, so Root never returns
    ''' Nothing; assigning Nothing makes the next read build a fresh, empty root.
    ''' </summary>
    Public Property Root() As clsVariableChildrenNode
        Get
            If objRoot Is Nothing Then
                objRoot = CreateNode("D", "", "", "", False, False)
            End If

            Return objRoot
        End Get
        Set(ByVal value As clsVariableChildrenNode)
            objRoot = value
        End Set
    End Property

    ''' <summary>
    ''' Factory for every node in the tree, overridable so a subclass can supply its own node type;
    ''' only Name, AnzeigeText, Wert and the two flags are handed to the node constructor.
    ''' </summary>
    Public Overridable Function CreateNode(ByVal Name As String, ByVal AnzeigeText As String, _
                                           ByVal PlatzhalterFuertext As String, ByVal Wert As String, _
                                           ByVal FürTextWählbar As Boolean, ByVal FürDateinameErzeugung As Boolean) As clsVariableChildrenNode
        Dim objNewNode As clsVariableChildrenNode = New clsVariableChildrenNode(Name, AnzeigeText, Wert, FürTextWählbar, FürDateinameErzeugung)
        Return objNewNode
    End Function

    ''' <summary>
    ''' Clearing first drops all earlier variables, so after this call only the five date and time
    ''' entries remain; none of their names has a dot, so each is a leaf directly under Root.
    ''' </summary>
    Public Sub InitVariablen() Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.InitVariablen
        Root.Children.Clear()
        ' allgemeine Variablen einfügen
        SetVariable("Uhrzeit", Format(Date.Now, "HH.mm.ss"), "", True, True)
        SetVariable("UhrzeitHHMMSS", Format(Date.Now, "HHmmss"), "", True, True)
        SetVariable("Tagesdatum", Format(Date.Today, "dd.MM.yyyy"), "", True, True)
        SetVariable("TagesdatumYYYYMMDD", Format(Date.Today, "yyyyMMdd"), "", True, True)
        SetVariable("TagesdatumYYMMDD", Format(Date.Today, "yyMMdd"), "", True, True)
    End Sub

    ''' <summary>
    ''' Reuses any segment SearchVariablenname finds and creates the missing ones. A newly created
    ''' last segment gets the full VariablenName as its value plus the caller's flags; new
    ''' intermediate segments get an empty value and both flags False. An empty name adds nothing,
    ''' and a path that already exists is left unchanged, flags included.
    ''' </summary>
    Private Sub SetVariableAllgemein(ByVal VariablenName As String, _
        ByVal PlatzhalterFürText As String, _
         ByVal PlatzhalterWählbar As Boolean, _
            ByVal PlatzhalterFürDateiname As Boolean)

        Dim objLast As clsVariableChildrenNode = Root
        Dim objCurrent As clsVariableChildrenNode
        Dim strName As String
        Dim strRestname As String = VariablenName

        ' The loop stops only once strRestname is empty, so it relies on CutBeforeChar shortening
        ' strRestname on each pass.
        Do While Not strRestname = ""
            strName = UtilString.CutBeforeChar(strRestname, ".", "l")
            objCurrent = objLast.SearchVariablenname(strName)

            ' A found segment skips creation and simply becomes the parent for the next one.
            If objCurrent Is Nothing Then

                ' Nothing left after the cut means this segment is the variable itself, not a
                ' folder on the way to it.
                If strRestname = "" Then
                    ' letzte Variable erreicht
                    objCurrent = CreateNode(strName, strName, PlatzhalterFürText, VariablenName, PlatzhalterWählbar, PlatzhalterFürDateiname)
                    objLast.InsertChild(objCurrent, False)

                Else
                    ' Var nicht gefunden
                    objCurrent = CreateNode(strName, strName, PlatzhalterFürText, "", False, False)
                    objLast.InsertChild(objCurrent, True)

                End If
            End If
            ' Descend, so the next segment is searched and inserted under the node just found or
            ' created.
            objLast = objCurrent
        Loop
    End Sub
    ''' <summary>
    ''' Like the Date, Double, Integer and String overloads, it forwards only the name, the
    ''' placeholder text and the flags, so the value is not stored.
    ''' </summary>
    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As Boolean, _
        ByVal PlatzhalterFürText As String, _
        ByVal PlatzhalterWählbar As Boolean, _
        ByVal PlatzhalterFürDateiname As Boolean) _
        Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    ''' <summary>
    ''' The six-argument forms also ignore InListUndLabelAnzeigen and build exactly the same node as
    ''' their five-argument counterparts.
    ''' </summary>
    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As Boolean, _
        ByVal PlatzhalterFürText As String, _
        ByVal InListUndLabelAnzeigen As Boolean, _
        ByVal PlatzhalterWählbar As Boolean, _
        ByVal PlatzhalterFürDateiname As Boolean) _
        Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As Date, _
    ByVal PlatzhalterFürText As String, _
    ByVal PlatzhalterWählbar As Boolean, _
ByVal PlatzhalterFürDateiname As Boolean) _
    Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As Date, _
    ByVal PlatzhalterFürText As String, _
    ByVal InListUndLabelAnzeigen As Boolean, _
    ByVal PlatzhalterWählbar As Boolean, _
ByVal PlatzhalterFürDateiname As Boolean) _
    Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As Double, _
    ByVal PlatzhalterFürText As String, _
    ByVal PlatzhalterWählbar As Boolean, _
ByVal PlatzhalterFürDateiname As Boolean) _
    Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As Double, _
    ByVal PlatzhalterFürText As String, _
    ByVal InListUndLabelAnzeigen As Boolean, _
    ByVal PlatzhalterWählbar As Boolean, _
ByVal PlatzhalterFürDateiname As Boolean) _
    Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As Integer, _
    ByVal PlatzhalterFürText As String, _
    ByVal PlatzhalterWählbar As Boolean, _
ByVal PlatzhalterFürDateiname As Boolean) _
    Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As Integer, _
    ByVal PlatzhalterFürText As String, _
        ByVal InListUndLabelAnzeigen As Boolean, _
    ByVal PlatzhalterWählbar As Boolean, _
ByVal PlatzhalterFürDateiname As Boolean) _
    Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As String, _
    ByVal PlatzhalterFürText As String, _
    ByVal PlatzhalterWählbar As Boolean, _
ByVal PlatzhalterFürDateiname As Boolean) _
    Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As String, _
    ByVal PlatzhalterFürText As String, _
    ByVal InListUndLabelAnzeigen As Boolean, _
    ByVal PlatzhalterWählbar As Boolean, _
ByVal PlatzhalterFürDateiname As Boolean) _
    Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    ''' <summary>
    ''' Image values add no node in either overload, so an image variable is absent from the tree.
    ''' </summary>
    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As System.Drawing.Image, _
    ByVal PlatzhalterFürText As String, _
    ByVal PlatzhalterWählbar As Boolean, _
ByVal PlatzhalterFürDateiname As Boolean) _
    Implements IVariablenÜbergabe.SetVariable
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, _
        ByVal Wert As System.Drawing.Image, _
    ByVal PlatzhalterFürText As String, _
    ByVal InListUndLabelAnzeigen As Boolean, _
    ByVal PlatzhalterWählbar As Boolean, _
ByVal PlatzhalterFürDateiname As Boolean) _
    Implements IVariablenÜbergabe.SetVariable
    End Sub

    ''' <summary>
    ''' Behaves like a plain SetVariable; Wert, DefaultEingabeWert and PlatzhalterAbschluß are not
    ''' used.
    ''' </summary>
    Public Sub SetVariableMitEingabe(ByVal VariablenName As String, _
                                            ByVal Wert As String, _
                                            ByVal PlatzhalterFürText As String, _
                                            ByVal PlatzhalterWählbar As Boolean, _
                                            ByVal PlatzhalterFürDateiname As Boolean, _
                                            ByVal DefaultEingabeWert As String, _
                                            ByVal PlatzhalterAbschluß As String) Implements IVariablenÜbergabe.SetVariableMitEingabe
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetHilfetext(ByVal Varname As String, ByVal Hilfetext As String) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetHilfetext

    End Sub

    ''' <summary>
    ''' Reports every name as used, whether or not it is in the tree.
    ''' </summary>
    Public Function VariableUsed(ByVal Name As String) As Boolean Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.VariableUsed
        Return True
    End Function

    Public Property VariablenFürDateinameerzeugung As Boolean Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.VariablenFürDateinameerzeugung

    Public Property VariablenFürFormGestaltung As Boolean Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.VariablenFürFormGestaltung

    ''' <summary>
    ''' Overridable no-op; nothing in this class calls it.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String)

    End Sub

    ''' <summary>
    ''' InitVariablen reads Root, which calls the overridable CreateNode, so an override in a
    ''' derived class runs before that class's own field initializers and constructor body.
    ''' </summary>
    Public Sub New()

        InitVariablen()

    End Sub

End Class
