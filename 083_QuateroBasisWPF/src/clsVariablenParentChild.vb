' Holds a tree of placeholder variables behind the print engine's variable interface. Each dotted
' variable name becomes a path of nodes under a lazily created Root, and objNodesByName maps the
' full name to its leaf so a help text can be attached later. All SetVariable overloads and
' SetVariableMitEingabe go through SetVariableAllgemein, which keeps only the placeholder text and
' the two placeholder flags. The Image overloads add nothing. The constructor calls InitVariablen,
' which empties Root and adds five date and time variables. Option Compare Text makes the string =
' comparisons here case-insensitive.
Option Compare Text
Imports System.Drawing
Imports quatero.Druckengine.Interfaces

Public Class clsVariablenParentChild
    Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe

    Private objRoot As clsVariableChildrenNode

    ''' <summary>
    ''' Built on first read, named D, with empty texts and both flags off, so callers never see
    ''' Nothing. Assigning Nothing makes the next read build a fresh root.
    ''' </summary>
    Public Property Root As clsVariableChildrenNode
        Get
            If objRoot Is Nothing Then
                objRoot = CreateNode("D", "", "", "", False, False)
            End If
            Return objRoot
        End Get
        Set(value As clsVariableChildrenNode)
            objRoot = value
        End Set
    End Property


    ''' <summary>
    ''' Holds only leaf nodes, keyed by the full dotted name. SortedList uses its own string
    ''' comparer, so these lookups stay case-sensitive despite Option Compare Text.
    ''' </summary>
    Private objNodesByName As New SortedList(Of String, clsVariableChildrenNode)

    ''' <summary>
    ''' A subclass can override this to return its own node type. Because the constructor runs
    ''' InitVariablen, the override is called before the subclass's constructor body runs.
    ''' </summary>
    Public Overridable Function CreateNode(Name As String, AnzeigeText As String, PlatzhalterFuertext As String, Wert As String, FürTextWählbar As Boolean, FürDateinameErzeugung As Boolean) As clsVariableChildrenNode
        Return New clsVariableChildrenNode(Name, AnzeigeText, PlatzhalterFuertext, Wert, FürTextWählbar, FürDateinameErzeugung)
    End Function

    ''' <summary>
    ''' Only Root's children are cleared; objNodesByName keeps its entries. The formatted strings
    ''' are passed as Wert, which is not stored.
    ''' </summary>
    Public Sub InitVariablen() Implements IVariablenÜbergabe.InitVariablen

        Root.Children.Clear()

        SetVariable("Uhrzeit", Format(Date.Now, "hh.nn.ss"), "", True, True)
        SetVariable("UhrzeitHHMMSS", Format(Date.Now, "hhnnss"), "", True, True)
        SetVariable("Tagesdatum", Format(Date.Today, "dd.MM.yyyy"), "", True, True)
        SetVariable("TagesdatumYYYYMMDD", Format(Date.Today, "yyyyMMdd"), "", True, True)
        SetVariable("TagesdatumYYMMDD", Format(Date.Today, "yyMMdd"), "", True, True)
    End Sub

    ''' <summary>
    ''' Walks the dotted name one segment per pass. CutBeforeChar yields the next segment and
    ''' shortens access, and an empty access afterwards marks that segment as the last. Missing
    ''' intermediate levels get an empty value and both flags off. The leaf gets the caller's flags
    ''' and the full dotted name as its value. Existing nodes are reused unchanged, so registering a
    ''' name twice keeps the first node and its flags. An empty name never enters the loop and adds
    ''' nothing.
    ''' </summary>
    Private Sub SetVariableAllgemein(VariablenName As String, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
        Dim Nodenew As clsVariableChildrenNode

        Dim Node As clsVariableChildrenNode = Root
        Dim access As String = VariablenName
        Dim AccessName As String

        Do Until access = ""
            AccessName = quatero.Basis.Datentypen.UtilString.CutBeforeChar(access, ".", "l")

            Nodenew = Node.SearchVariablenname(AccessName)
            If Nodenew Is Nothing Then
                If access = "" Then
                    'Eigentlichen Knopten erzeugen
                    Nodenew = CreateNode(AccessName, AccessName, PlatzhalterFürText, VariablenName, PlatzhalterWählbar, PlatzhalterFürDateiname)
                    Node.InsertChild(Nodenew, False)

                    ' The map is updated only when a leaf is newly created; if the name already
                    ' exists in the tree, the map keeps its old entry.
                    If objNodesByName.ContainsKey(VariablenName) Then
                        objNodesByName(VariablenName) = Nodenew
                    Else
                        objNodesByName.Add(VariablenName, Nodenew)
                    End If

                Else
                    'Zwischenknoten  erzeugen
                    Nodenew = CreateNode(AccessName, AccessName, PlatzhalterFürText, "", False, False)
                    Node.InsertChild(Nodenew, True)
                End If

            Else
                If access = "" Then
                    'Letzer Knoten bereits da. Unterbaum darf nicht verändert werden.
                    '  vorhandenen Knoten nicht verändern.
                Else
                    'vorhandener Zwischenknoten
                End If
            End If
            ' Descending here makes the next segment be searched among this node's children.
            Node = Nodenew
        Loop

    End Sub

    Public Sub SetVariable(VariablenName As String, Wert As Boolean, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    ''' <summary>
    ''' Overloads with InListUndLabelAnzeigen ignore that flag and behave like the shorter ones.
    ''' </summary>
    Public Sub SetVariable(VariablenName As String, Wert As Boolean, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(VariablenName As String, Wert As DateTime, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(VariablenName As String, Wert As DateTime, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(VariablenName As String, Wert As Double, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(VariablenName As String, Wert As Double, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(VariablenName As String, Wert As Integer, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(VariablenName As String, Wert As Integer, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(VariablenName As String, Wert As String, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(VariablenName As String, Wert As String, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub
    ''' <summary>
    ''' Image variables add no node, so they never appear in the tree and cannot take a help text.
    ''' </summary>
    Public Sub SetVariable(VariablenName As String, Wert As Image, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    End Sub

    Public Sub SetVariable(VariablenName As String, Wert As Image, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    End Sub

    ''' <summary>
    ''' The default input value and the closing placeholder are not kept; the variable is registered
    ''' like any other.
    ''' </summary>
    Public Sub SetVariableMitEingabe(VariablenName As String, Wert As String, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean, DefaultEingabeWert As String, PlatzhalterAbschluß As String) Implements IVariablenÜbergabe.SetVariableMitEingabe
        SetVariableAllgemein(VariablenName, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    ''' <summary>
    ''' Only names whose leaf was created through SetVariableAllgemein are found; other names are
    ''' ignored without error.
    ''' </summary>
    Public Sub SetHilfetext(Varname As String, Hilfetext As String) Implements IVariablenÜbergabe.SetHilfetext
        If objNodesByName.ContainsKey(Varname) Then
            Dim n As clsVariableChildrenNode = Nothing
            If objNodesByName.TryGetValue(Varname, n) Then
                n.HilfeText = Hilfetext
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports every name as used, whatever the tree contains.
    ''' </summary>
    Public Function VariableUsed(Name As String) As Boolean Implements IVariablenÜbergabe.VariableUsed
        Return True
    End Function

    Public Property VariablenFürDateinameerzeugung As Boolean Implements IVariablenÜbergabe.VariablenFürDateinameerzeugung
    Public Property VariablenFürFormGestaltung As Boolean Implements IVariablenÜbergabe.VariablenFürFormGestaltung

    ''' <summary>
    ''' Empty hook that a subclass can override to react to property changes.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String)
    End Sub
    Public Sub New()
        InitVariablen()
    End Sub


End Class
