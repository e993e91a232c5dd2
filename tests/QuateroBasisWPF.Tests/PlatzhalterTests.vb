' Feeds placeholders into clsVariablenParentChild through IVariablenÜbergabe and checks the tree
' it builds. SetVariable splits a dotted name into branch nodes ending in one leaf. SetHilfetext
' attaches help text to leaves, and InitVariablen resets the tree to its date and time
' placeholders. Namen joins a node's child names, so one assertion checks both the names and their
' order.
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.WPF
Imports Xunit

''' <summary>
''' The placeholder tree that the print engine fills through IVariablenÜbergabe and the placeholder
''' choice shows: dotted names become branches, a leaf inserts its full name.
''' </summary>
Public Class PlatzhalterTests

    Private Shared Function Namen(ByVal Node As clsVariableChildrenNode) As String
        ' For example, a branch with children Name and Ort gives "Name,Ort".
        Return String.Join(",", Node.Children.Select(Function(c) c.VariablenName))
    End Function

    <Fact>
    Public Sub DruckengineFuelltBaumMitGruppenVorBlaettern()
        Dim pc As New clsVariablenParentChild
        Dim v As IVariablenÜbergabe = pc
        v.SetVariable("Adresse.Ort", "Berlin", "", True, False)
        v.SetVariable("Adresse.Name", "Maier", "«Name»", True, True)
        v.SetVariable("Beleg.Kopf.Nummer", 4711, "", False, False)

        ' Branches first, then the leaves, each group by name; the date placeholders come from InitVariablen.
        Assert.Equal("Adresse,Beleg,Tagesdatum,TagesdatumYYMMDD,TagesdatumYYYYMMDD,Uhrzeit,UhrzeitHHMMSS", Namen(pc.Root))
        ' The search ignores case, so "adresse" finds "Adresse".
        Dim adr As clsVariableChildrenNode = pc.Root.SearchVariablenname("adresse")
        Assert.Equal("Name,Ort", Namen(adr))
        ' A branch carries no value and cannot be chosen for text, while a leaf's Value is its
        ' full dotted name.
        Assert.Equal("", adr.Value)
        Assert.False(adr.FürTextWählbar)

        Dim name As clsVariableChildrenNode = adr.SearchVariablenname("Name")
        Assert.Equal("Adresse.Name", name.Value)
        Assert.Equal("«Name»", name.PlatzhalterFuerText)
        Assert.True(name.FürTextWählbar AndAlso name.FürDateiname)
        Assert.Equal("Adresse.Ort", adr.SearchVariablenname("Ort").Value)
        Assert.Equal("Beleg.Kopf.Nummer", pc.Root.SearchVariablenname("Beleg").SearchVariablenname("Kopf").SearchVariablenname("Nummer").Value)
    End Sub

    <Fact>
    Public Sub ZweiteMeldungUndBilderAendernDenBaumNicht()
        Dim pc As New clsVariablenParentChild
        Dim v As IVariablenÜbergabe = pc
        v.SetVariable("Adresse.Name", "Maier", "", True, True)
        ' A second call for the same name adds no node and keeps the first call's flags and
        ' placeholder text. The Image call adds no node.
        v.SetVariable("Adresse.Name", "Schulz", "x", False, False)
        v.SetVariable("Adresse.Logo", CType(Nothing, System.Drawing.Image), "", True, True)

        Dim adr As clsVariableChildrenNode = pc.Root.SearchVariablenname("Adresse")
        Assert.Equal("Name", Namen(adr))
        Assert.True(adr.Children(0).FürTextWählbar)
        Assert.Equal("", adr.Children(0).PlatzhalterFuerText)
    End Sub

    <Fact>
    Public Sub HilfetextNurFuerBlaetterUndInitLeertDenBaum()
        Dim pc As New clsVariablenParentChild
        Dim v As IVariablenÜbergabe = pc
        v.SetVariable("Adresse.Name", "Maier", "", True, True)
        v.SetHilfetext("Adresse.Name", "Name der Adresse")
        v.SetHilfetext("Adresse", "Gruppe")
        ' Help text for a branch or for an unknown name is dropped.
        v.SetHilfetext("Unbekannt", "nichts")

        Dim adr As clsVariableChildrenNode = pc.Root.SearchVariablenname("Adresse")
        Assert.Equal("Name der Adresse", adr.Children(0).HilfeText)
        Assert.Null(adr.HilfeText)

        v.InitVariablen()
        Assert.Null(pc.Root.SearchVariablenname("Adresse"))
        ' Only the five date and time placeholders remain.
        Assert.Equal(5, pc.Root.Children.Count)
    End Sub

End Class
