' Shows variables as nodes of a Windows Forms TreeView, putting a name that contains a dot into a
' top-level folder node. All value-carrying SetVariable overloads end in the overridable
' SetVariableAllgemein, turning the value into text with CStr first. The six-argument forms drop
' InListUndLabelAnzeigen and reroute to the five-argument ones. Folder lookup depends on each
' folder's Name key, which SetVariableAllgemein sets because the node constructor fills only the
' shown text. InitVariablen, SetHilfetext, SetVariableMitEingabe and both image overloads add
' nothing.
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Imports quatero.Druckengine.Interfaces

''' <summary>
''' stellt Variablen in einem Treeview dar
''' </summary>
Public Class clsVariablenTreeView
    Inherits System.Windows.Forms.TreeView
    Implements IVariablenÜbergabe
    ''' <summary>
    ''' Read only by VariablenFürFormGestaltung; nothing in this class assigns it.
    ''' </summary>
    Private blnVariablenFürDateinameerzeugung As Boolean

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Builds the placeholder from the name, e.g. "Datum" gives "[Datum]", and never marks the
    ''' variable for file names.
    ''' </summary>
    Public Overridable Sub SetVariable(ByVal AnzeigeName As String, _
        ByVal Wert As String, _
        ByVal FürTextWählbar As Boolean)
        SetVariableAllgemein(AnzeigeName, Wert, "[" & AnzeigeName & "]", _
            FürTextWählbar, False)
    End Sub

    ''' <summary>
    ''' Adds one node per call without checking for an existing one, so the same name set twice
    ''' appears twice. Dotted names go exactly one level deep into a folder, and all other names
    ''' land at the top level.
    ''' </summary>
    Public Overridable Sub SetVariableAllgemein( _
        ByVal AnzeigeName As String, _
        ByVal Wert As String, _
        ByVal Platzhalter As String, _
        ByVal FürTextWählbar As Boolean, _
        ByVal FürDateiname As Boolean)

        Dim objNewNode As clsVariablenTreeViewNode
        Dim objNewNodeParent As clsVariablenTreeViewNode
        Dim objNewNodeOfParent As clsVariablenTreeViewNode = Nothing

        ' InStr is 1-based and returns 0 when there is no dot: "Kunde.Name" gives 6 and takes the
        ' folder branch, while "Datum" gives 0 and goes to the top level.
        If InStr(AnzeigeName, ".", CompareMethod.Text) > 0 Then
            ' Variable gehört in Menüordner
            Dim strParent As String = UtilString.CutBeforeChar(AnzeigeName, ".", "l")
            ' Find with False searches only top-level nodes by Name key; when none matches,
            ' indexing the empty result throws, and the Catch leaves objNewNodeOfParent as
            ' Nothing, which triggers creation of the folder.
            Try
                ' Ordner finden
                objNewNodeOfParent = CType(Me.Nodes.Find(strParent, False)(0), clsVariablenTreeViewNode)
            Catch ex As Exception
            End Try

            ' The folder takes its flags from the variable that first creates it; later variables
            ' in the same folder do not change them.
            If IsNothing(objNewNodeOfParent) Then
                ' Ordner nicht vorhanden, hinzufügen
                objNewNodeParent = New clsVariablenTreeViewNode(strParent, _
                    strParent, "", FürTextWählbar, FürDateiname)
                ' Nodes.Add returns the index of the added node, used here to read it back.
                objNewNodeOfParent = CType(Me.Nodes(Me.Nodes.Add(objNewNodeParent)), clsVariablenTreeViewNode)
                ' The node constructor sets only Text, while Nodes.Find matches on Name; without
                ' this key every dotted variable would create yet another folder.
                objNewNodeOfParent.Name = strParent
                objNewNodeOfParent.ImageKey = "OrdnerZu"
                objNewNodeOfParent.SelectedImageKey = "OrdnerZu"

            End If

            ' neuen Knoten einfügen
            objNewNode = New clsVariablenTreeViewNode(strParent & "." & AnzeigeName, _
                AnzeigeName, Wert, FürTextWählbar, FürDateiname)
            objNewNode.ImageKey = "Texte"
            objNewNode.SelectedImageKey = "Texte"

            ' The leaf's key is not searched by this class, because Find runs only on the top
            ' level.
            objNewNode.Name = strParent & "." & AnzeigeName
            objNewNodeOfParent.Nodes.Add(objNewNode)
        Else
            ' neuen Knoten einfügen, direkt ohne Ordner
            objNewNode = New clsVariablenTreeViewNode(AnzeigeName, _
                    AnzeigeName, Wert, FürTextWählbar, FürDateiname)
            objNewNode.ImageKey = "Texte"
            objNewNode.SelectedImageKey = "Texte"

            Me.Nodes.Add(objNewNode)
        End If
    End Sub

    Public Sub SetHilfetext(ByVal Varname As String, ByVal Hilfetext As String) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetHilfetext

    End Sub

    Public Sub InitVariablen() Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.InitVariablen

    End Sub

    Public Overridable Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Boolean, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable
        ' CStr renders the Boolean as "True" or "False" before it is stored as the node value.
        SetVariableAllgemein(VariablenName, CStr(Wert), PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Overridable Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Date, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable
        ' CStr formats the date and, below, the Double with the current culture, so 2.5 may be
        ' stored as "2,5" depending on regional settings.
        SetVariableAllgemein(VariablenName, CStr(Wert), PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Overridable Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Double, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, CStr(Wert), PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Overridable Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Integer, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, CStr(Wert), PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Overridable Sub SetVariable(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    ''' <summary>
    ''' Image values are dropped and no node is added.
    ''' </summary>
    Public Overridable Sub SetVariable(ByVal VariablenName As String, ByVal Wert As System.Drawing.Image, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable

    End Sub

    ''' <summary>
    ''' Auto-implemented with its own backing store, separate from
    ''' blnVariablenFürDateinameerzeugung, so setting it leaves VariablenFürFormGestaltung
    ''' unchanged.
    ''' </summary>
    Public Property VariablenFürDateinameerzeugung() As Boolean Implements IVariablenÜbergabe.VariablenFürDateinameerzeugung

    ''' <summary>
    ''' The six-argument Boolean, Date, Double, Integer and Image forms call the matching
    ''' overridable five-argument overload, so overriding that one also covers these.
    ''' </summary>
    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Boolean, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable
        SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Date, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable
        SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Double, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable
        SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Integer, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable
        SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    ''' <summary>
    ''' The String form goes straight to SetVariableAllgemein, so an override of the five-argument
    ''' String overload does not affect this route.
    ''' </summary>
    Public Overridable Sub SetVariable(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable
        SetVariableAllgemein(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As System.Drawing.Image, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements quatero.Druckengine.Interfaces.IVariablenÜbergabe.SetVariable
        SetVariable(VariablenName, Wert, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    ''' <summary>
    ''' Adds nothing, so such variables do not appear in the tree.
    ''' </summary>
    Public Overridable Sub SetVariableMitEingabe(ByVal VariablenName As String, _
                                            ByVal Wert As String, _
                                            ByVal PlatzhalterFürText As String, _
                                            ByVal PlatzhalterWählbar As Boolean, _
                                            ByVal PlatzhalterFürDateiname As Boolean, _
                                            ByVal DefaultEingabeWert As String, _
                                            ByVal PlatzhalterAbschluß As String) Implements IVariablenÜbergabe.SetVariableMitEingabe

    End Sub

    ''' <summary>
    ''' The getter returns the inverse of the private flag, and the setter discards the value.
    ''' </summary>
    Public Property VariablenFürFormGestaltung() As Boolean Implements IVariablenÜbergabe.VariablenFürFormGestaltung
        Get
            Return Not blnVariablenFürDateinameerzeugung
        End Get
        Set(value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Every name counts as used.
    ''' </summary>
    Public Function VariableUsed(ByVal Name As String) As Boolean Implements IVariablenÜbergabe.VariableUsed
        Return True
    End Function

End Class
