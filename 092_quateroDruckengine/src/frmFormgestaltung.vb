' Shows a tree of print form types, their templates and each template's settings nodes, and
' displays an editor for the selected node in SubForm. AuswahlBaumLaden builds the tree from two
' database queries. It runs only once until blnAuswahlBaumGeladen is set back to False, so every
' action that needs a rebuild resets the flag first. Selection, SetFormNummer and the rebuilds all
' end in SetNode. SetNode saves and unhooks the current editor, loads the next one and hands it a
' data provider and an intellisense box kept from earlier selections. Right-click menu actions
' work on objLastNode, then reload the tree and reselect by form and template number. Option
' Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports vb = Microsoft.VisualBasic

Public Class frmFormgestaltung
    ''' <summary>
    ''' Intellisense box taken from the last debtor-type editor (reminder texts, or the PDF/mail
    ''' node of form type 130). It is passed to the next editor of that kind so the box is reused,
    ''' not built again.
    ''' </summary>
    Private objDebitorenIntellisenseBox As IntellisenseListBox
    ''' <summary>
    ''' Intellisense box from the last project-type editor. Unlike the debtor box, it is only
    ''' replaced when the new editor exposes a box that is not Nothing.
    ''' </summary>
    Private objProjektIntellisenseBox As IntellisenseListBox
    ''' <summary>
    ''' Printer list created the first time an archive settings node is opened, then given to every
    ''' later archive editor.
    ''' </summary>
    Private m_objPrinterCol As clsPrinterCollection
    ''' <summary>
    ''' Data provider of the last loaded editor. SetNode reuses it for project drafts always, and
    ''' for other editors only when its FormNummer equals the node's form type.
    ''' </summary>
    Private objLastDatenProvider As clsBaseLLDatenProvider
    ''' <summary>
    ''' Form type IDs shown in the tree. It starts empty and is filled during the first load. Later
    ''' loads called with an empty list fall back to it, so a reload shows the same form types as
    ''' the first one.
    ''' </summary>
    Private intAnzeigeFormTypen(-1) As Integer
    ''' <summary>
    ''' Load guard checked at the top of AuswahlBaumLaden. While it is True, calls return at once
    ''' and ignore their filter arguments.
    ''' </summary>
    Private blnAuswahlBaumGeladen As Boolean = False

    ''' <summary>
    ''' Node the last selection or right-click referred to. Context menu actions read its form and
    ''' template numbers and then set it to Nothing.
    ''' </summary>
    Private objLastNode As clsFormGestaltungTreeViewNode
    ''' <summary>
    ''' Texts taken by the "Texte kopieren" menu item. They stay here across node changes and can be
    ''' pasted into any later text editor.
    ''' </summary>
    Private objColTexteZwischenablage As Collection


#Region "Application Events"
    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        Dim frm As New frmAboutBox()
        frm.ShowDialog()
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub cmdEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnde.Click
        Me.Close()
    End Sub
#End Region

#Region "öffentliche Funktionen"
    ''' <summary>
    ''' Loads the tree limited to the given form type IDs, then selects the template's Formatdatei
    ''' node, whose key is "F" followed by the form number and the template number. For example,
    ''' form 130 with template 2 gives "F1302". If the tree is already loaded, the list is ignored.
    ''' If no node has that key, indexing the empty Find result throws, and the error is only
    ''' written to the debug log.
    ''' </summary>
    Public Sub SetFormNummer(ByVal FormNummerListe() As Integer, ByVal ShowFormNummer As Integer, ByVal ShowVorlageNr As Integer)

        Try
            AuswahlBaumLaden(FormNummerListe)
            Dim F As clsFormGestaltungTreeViewNode = DirectCast(AuswahlTree.Nodes.Find("F" & ShowFormNummer & ShowVorlageNr, True)(0), clsFormGestaltungTreeViewNode)
            ' SetNode is also called directly. This loads the editor even when the node was
            ' already selected and no AfterSelect event fires.
            AuswahlTree.SelectedNode = F
            SetNode(F)
        Catch ex As Exception
            ProgVars.AddDebug(DebugOutput.TypDebugMeldungsArt.ErrorMsg, "SetFormNummer: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With the flag set, the tree is limited to one form type by passing that number as both ends
    ''' of the ID range. Form type 1610 is instead passed as the list {1610, 1613}, so both types
    ''' appear. Without the flag, the range is 0 to 999999.
    ''' </summary>
    Public Sub SetFormNummer(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, Optional ByVal NurAngegebeneFormNummerAnzeigen As Boolean = False)

        Try
            If NurAngegebeneFormNummerAnzeigen Then
                If FormNummer = 1610 Then
                    Call AuswahlBaumLaden(New Integer() {FormNummer, 1613}, FormNummer, FormNummer)
                Else
                    Call AuswahlBaumLaden(New Integer() {}, FormNummer, FormNummer)
                End If
            Else
                Call AuswahlBaumLaden(New Integer() {}, 0, 999999)
            End If
            Dim F As clsFormGestaltungTreeViewNode = DirectCast(AuswahlTree.Nodes.Find("F" & FormNummer & VorlageNr, True)(0), clsFormGestaltungTreeViewNode)
            AuswahlTree.SelectedNode = F
            SetNode(F)

        Catch ex As Exception
            ProgVars.AddDebug(DebugOutput.TypDebugMeldungsArt.ErrorMsg, "SetFormNummer: " & ex.Message)
        End Try
    End Sub

    Public Sub SetProgVars(ByVal P As clsProgVars)
        Call modDruckengine.SetProgVars(P)
    End Sub

#End Region

#Region "private Funktionen"

    ''' <summary>
    ''' Builds the whole tree. A form type is either a group of its own, or, when its name contains
    ''' a dot, a form node under a group named by the part CutBeforeChar takes from the name. Under
    ''' each form, every template gets a fixed set of child nodes chosen by form type ID. The ID
    ''' range only takes effect when both FormNummern and intAnzeigeFormTypen are empty, which
    ''' happens only on the first load.
    ''' </summary>
    Private Sub AuswahlBaumLaden(ByVal FormNummern() As Integer, Optional ByVal VonFormularNr As Integer = 0, Optional ByVal BisFormularNr As Integer = 999999)
        Dim DRForm, DRVorlage As DataRow

        Dim dsForms, dsVorlagen As DataSet
        Dim ParentType As String
        Dim strBez As String, grpNode, nVorlage, nExport, pNode As clsFormGestaltungTreeViewNode
        Dim blnBenutzerdefinierteVariablen As Boolean =
            VorgabeBool.GetVorgabewert("DRKE_UserDefVars", False)
        ' Group nodes by name, so later dotted form types with the same prefix find their group
        ' here.
        Dim colNodes As New Collection
        Dim Parent As clsFormGestaltungTreeViewNode
        Dim grpNodeFormat1 As clsFormGestaltungTreeViewNode
        ' Starts True, so when no ID list is given every row is added. It is only reset inside the
        ' list-matching branch.
        Dim dontaddnew As Boolean = True
        Dim myFilter As Integer
        Dim blnDefAnzeigen As Boolean
        Dim lngPos As Integer = 0
        Dim intVorlagenBearbeitungsFlags As clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags = clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.KeineEinschränkungen

        If blnAuswahlBaumGeladen Then Return
        blnAuswahlBaumGeladen = True

        AuswahlTree.Nodes.Clear()

        ' An empty argument falls back to the IDs remembered from the first load.
        If FormNummern.Length = 0 Then FormNummern = intAnzeigeFormTypen
        ' With an ID list, every row is read and filtered in the loop below. Without one, the
        ' range is filtered in SQL.
        If FormNummern.Length > 0 Then
            dsForms = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM Druck_Formulartypen ORDER BY FormTypID")
        Else
            dsForms = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM Druck_Formulartypen WHERE FormTypID BETWEEN " & VonFormularNr & " AND " & BisFormularNr & " ORDER BY FormTypID")
        End If

        ' Only the first load records the IDs. The array is sized to all rows read, and lngPos
        ' fills it in order. Slots for rows the filter skipped keep the value 0.
        blnDefAnzeigen = intAnzeigeFormTypen.Length = 0
        If blnDefAnzeigen Then
            ReDim Preserve intAnzeigeFormTypen(dsForms.Tables(0).Rows.Count - 1)
        End If
        For Each DRForm In dsForms.Tables(0).Rows
            If FormNummern.Length > 0 Then
                dontaddnew = False
                For Each myFilter In FormNummern
                    ' The comparison is made on the Object column value, so the match is numeric
                    ' even though the row value is not converted explicitly.
                    If DRForm("FormTypID") = myFilter Then
                        dontaddnew = True
                        Exit For
                    End If
                Next

            End If
            If dontaddnew Then
                If blnDefAnzeigen Then
                    intAnzeigeFormTypen(lngPos) = DRForm("FormTypID")
                    lngPos += 1
                End If
                strBez = DRForm("Bezeichnung")
                ' The Flags column is optional. A null value becomes 7 through NZ. If the column
                ' is missing, every node keeps KeineEinschränkungen.
                If dsForms.Tables(0).Columns.Contains("Flags") Then intVorlagenBearbeitungsFlags = CType(Quatero.Basis.Datentypen.UtilInt.NZ(DRForm("Flags"), 7), clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags)
                If InStr(strBez, ".") > 0 Then
                    ParentType = UtilString.CutBeforeChar(strBez, ".", "l")
                    Try
                        ' Collection.Item throws for an unknown key. The Catch branch then creates
                        ' the group, registers it under its name and adds it at the top level,
                        ' carrying the FormTypID of the first row that needed it.
                        Parent = CType(colNodes.Item(ParentType), clsFormGestaltungTreeViewNode)
                    Catch ex As Exception
                        Parent = New clsFormGestaltungTreeViewNode("", ParentType, clsFormGestaltungTreeViewNode.TypNodeArt.Gruppe, DRForm("FormTypID"), 0, "Art1", "Art1", intVorlagenBearbeitungsFlags)
                        colNodes.Add(Parent, ParentType)
                        AuswahlTree.Nodes.Add(Parent)
                    End Try
                    grpNode = New clsFormGestaltungTreeViewNode("", strBez, clsFormGestaltungTreeViewNode.TypNodeArt.Form, DRForm("FormTypID"), 0, "Art2", "Art2", intVorlagenBearbeitungsFlags)
                    Parent.Nodes.Add(grpNode)
                Else
                    Parent = New clsFormGestaltungTreeViewNode("", strBez, clsFormGestaltungTreeViewNode.TypNodeArt.Gruppe, DRForm("FormTypID"), 0, "Art1", "Art1", intVorlagenBearbeitungsFlags)
                    colNodes.Add(Parent, strBez)
                    AuswahlTree.Nodes.Add(Parent)
                    ' An undotted form type is its own group, so its templates hang directly under
                    ' the top-level node.
                    grpNode = Parent
                End If
                ' Templates belong to a form type through the FormStatus column. Rows with
                ' FormNummer 0 or below are left out.
                dsVorlagen = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM Auftrag_Formular_Neu WHERE FormNummer>0 AND FormStatus=" & CInt(DRForm("FormTypID")) & " ORDER BY FormNummer")
                For Each DRVorlage In dsVorlagen.Tables(0).Rows
                    nVorlage = New clsFormGestaltungTreeViewNode("", DRVorlage("VorlagenBez").ToString, clsFormGestaltungTreeViewNode.TypNodeArt.Vorlage, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art3", "Art3", intVorlagenBearbeitungsFlags)
                    grpNode.Nodes.Add(nVorlage)

                    grpNodeFormat1 = New clsFormGestaltungTreeViewNode("", "Formatdatei", clsFormGestaltungTreeViewNode.TypNodeArt.Formatdatei, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 4, "Art" & 4, intVorlagenBearbeitungsFlags)
                    ' This name is the key that SetFormNummer and node reselection search for with
                    ' Nodes.Find.
                    grpNodeFormat1.Name = "F" & DRForm("FormTypID") & DRVorlage("FormNummer")
                    nVorlage.Nodes.Add(grpNodeFormat1)

                    ' An Export node is added only for form types above 120, except 140 and 150.
                    If DRForm("FormTypID") > 120 AndAlso DRForm("FormTypID") <> 140 AndAlso DRForm("FormTypID") <> 150 Then
                        nExport = New clsFormGestaltungTreeViewNode("", "Export", clsFormGestaltungTreeViewNode.TypNodeArt.ExportFormatdateien, DRForm("FormTypID"), DRVorlage("FormNummer"), "Exportieren", "Exportieren", intVorlagenBearbeitungsFlags)
                        nExport.Name = "E" & DRForm("FormTypID") & DRVorlage("FormNummer")
                        nVorlage.Nodes.Add(nExport)
                    End If


                    ' A PDF/mail node is added when the form type's MailButtonAnzeigen is set, or
                    ' for type 1600, types 10 to 150, 6017 and 6115.
                    If (DRForm("MailButtonAnzeigen") Or DRForm("Formtypid") = 1600) OrElse (DRForm("FormTypID") >= 10 And DRForm("FormTypID") <= 150) OrElse DRForm("FormTypID") = 6017 OrElse DRForm("FormTypID") = 6115 Then
                        nVorlage.Nodes.Add(New clsFormGestaltungTreeViewNode("", "PDF Archivierung / Mail Versand", clsFormGestaltungTreeViewNode.TypNodeArt.PDFArchivMailVersand, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 5, "Art" & 5, intVorlagenBearbeitungsFlags))
                    End If
                    If DRForm("FormTypID") = 130 Then 'Mahnschreiben
                        nVorlage.Nodes.Add(New clsFormGestaltungTreeViewNode("", "Allgemeine Texte", clsFormGestaltungTreeViewNode.TypNodeArt.Mahnung_AllgTexte, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 6, "Art" & 6, intVorlagenBearbeitungsFlags))
                        ' The three reminder-level children below use consecutive NodeArt values,
                        ' which SetNode turns into levels 1 to 3.
                        grpNodeFormat1 = New clsFormGestaltungTreeViewNode("", "Vor-, Schlußtexte", clsFormGestaltungTreeViewNode.TypNodeArt.Gruppe, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 6, "Art" & 6, intVorlagenBearbeitungsFlags)
                        nVorlage.Nodes.Add(grpNodeFormat1)
                        grpNodeFormat1.Nodes.Add(New clsFormGestaltungTreeViewNode("", "1. Mahnung", clsFormGestaltungTreeViewNode.TypNodeArt.Mahnung_VorSchlußTexte_Stufe1, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 6))
                        grpNodeFormat1.Nodes.Add(New clsFormGestaltungTreeViewNode("", "2. Mahnung", clsFormGestaltungTreeViewNode.TypNodeArt.Mahnung_VorSchlußTexte_Stufe2, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 6))
                        grpNodeFormat1.Nodes.Add(New clsFormGestaltungTreeViewNode("", "3. Mahnung", clsFormGestaltungTreeViewNode.TypNodeArt.Mahnung_VorSchlußTexte_Stufe3, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 6))

                    ElseIf DRForm("FormTypID") >= 10 And DRForm("FormTypID") <= 180 Then
                        nVorlage.Nodes.Add(New clsFormGestaltungTreeViewNode("", "Texte", clsFormGestaltungTreeViewNode.TypNodeArt.Texte, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 6))
                    End If
                    ' The DRKE_UserDefVars setting is read once per tree load, at the top of this
                    ' method.
                    If blnBenutzerdefinierteVariablen Then
                        nVorlage.Nodes.Add(New clsFormGestaltungTreeViewNode("", "Benutzerdefinierte Variablen", clsFormGestaltungTreeViewNode.TypNodeArt.BenutzerVariablen, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 13))
                    End If
                    ' Printer and tray settings have a global node keyed "$GLOBAL$" and a local
                    ' node keyed by the machine name. When BenutzerabhängigeSchachtsteuerung is
                    ' on, each also gets a user child whose key has "*" and the user name
                    ' appended. The key is the first constructor argument.
                    pNode = New clsFormGestaltungTreeViewNode("", "Drucker und Schächte", clsFormGestaltungTreeViewNode.TypNodeArt.Gruppe, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 7)

                    grpNodeFormat1 = New clsFormGestaltungTreeViewNode("$GLOBAL$", "global", clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteGlobal, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 8)
                    If ProgVars.BenutzerabhängigeSchachtsteuerung Then
                        grpNodeFormat1.Nodes.Add(New clsFormGestaltungTreeViewNode("$GLOBAL$*" & GetUserName, GetUserName, clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteGlobalUser, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art9"))
                    End If
                    pNode.Nodes.Add(grpNodeFormat1)
                    grpNodeFormat1 = New clsFormGestaltungTreeViewNode(My.Computer.Name, My.Computer.Name, clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteLokal, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art9")
                    pNode.Nodes.Add(grpNodeFormat1)
                    If ProgVars.BenutzerabhängigeSchachtsteuerung Then
                        grpNodeFormat1.Nodes.Add(New clsFormGestaltungTreeViewNode(My.Computer.Name & "*" & GetUserName, GetUserName, clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteLokalUser, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art9"))
                    End If

                    nVorlage.Nodes.Add(pNode)

                    If DRForm("FormTypID") <= 180 OrElse DRForm("FormTypID") = 6810 OrElse DRForm("FormTypID") = 7006 OrElse DRForm("FormTypID") = 7007 OrElse DRForm("FormTypID") = 6017 OrElse DRForm("FormTypID") = 6115 Then
                        ' The group label uses the second archive name only when ELOArchivierung
                        ' is off and DocboxArchivierung is on. Every other combination gives the
                        ' first name.
                        pNode = New clsFormGestaltungTreeViewNode("", IIf(Not clsLLDruckDatenEmpfänger.ELOArchivierung And clsLLDruckDatenEmpfänger.DocboxArchivierung, "DocBox", "ELO") & " Archivierung", clsFormGestaltungTreeViewNode.TypNodeArt.Gruppe, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 10)
                        pNode.Nodes.Add(New clsFormGestaltungTreeViewNode("$GLOBAL$", "global", clsFormGestaltungTreeViewNode.TypNodeArt.EloArchivierungGlobal, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art" & 11))
                        pNode.Nodes.Add(New clsFormGestaltungTreeViewNode(My.Computer.Name, My.Computer.Name, clsFormGestaltungTreeViewNode.TypNodeArt.EloArchivierungLokal, DRForm("FormTypID"), DRVorlage("FormNummer"), "Art12"))

                        nVorlage.Nodes.Add(pNode)
                    End If

                Next

            End If
        Next

    End Sub

    ''' <summary>
    ''' Saves the open editor and removes its event handlers before the form closes, so pending
    ''' edits are written.
    ''' </summary>
    Private Sub frmFormgestaltung_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim FO As IFormGestaltungLoadSave = TryCast(SubForm.SubForm, IFormGestaltungLoadSave)

        If Not IsNothing(FO) Then
            FO.SaveDruckForm()
            FO.RemoveEventHandler()
        End If

    End Sub

    ''' <summary>
    ''' CheckVorlagenBez runs before the tree is built. If SetFormNummer was called before the form
    ''' was shown, the guard makes this load a no-op and keeps that restricted tree.
    ''' </summary>
    Private Sub frmFormgestaltung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckVorlagenBez()
        AuswahlBaumLaden(New Integer() {})
    End Sub

    ''' <summary>
    ''' Only template nodes can be renamed. Yes renames the template number in every form type,
    ''' which is called with form 0, and then rebuilds the tree. No renames it in this form type
    ''' only. Cancel restores the old text and rejects the edit.
    ''' </summary>
    Private Sub AuswahlTree_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles AuswahlTree.AfterLabelEdit
        Dim mynode As clsFormGestaltungTreeViewNode = e.Node

        If mynode.NodeArt = clsFormGestaltungTreeViewNode.TypNodeArt.Vorlage Then
            Dim mylabel As String = mynode.Text

            ' The new text is shown while the question is open. The Cancel branch relies on
            ' mylabel to undo it.
            mynode.Text = e.Label
            Select Case MsgBox("Änderung für alle Formulare übernehmen?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    FormularVorlageUmbenennen(0, mynode.VorlageNr, mynode.Text)
                    'neuen Baum laden
                    blnAuswahlBaumGeladen = False
                    AuswahlBaumLaden(New Integer() {})
                Case MsgBoxResult.No
                    FormularVorlageUmbenennen(mynode.FormNr, mynode.VorlageNr, mynode.Text)
                Case Else
                    mynode.Text = mylabel
                    e.CancelEdit = True
            End Select
        Else
            e.CancelEdit = True
        End If
    End Sub

    Private Sub AuswahlTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles AuswahlTree.AfterSelect
        Dim pNode As clsFormGestaltungTreeViewNode = TryCast(e.Node, clsFormGestaltungTreeViewNode)

        SetNode(pNode)
    End Sub

    ''' <summary>
    ''' Chooses and loads the editor for a node. Group, form and template nodes fall into Case Else,
    ''' which saves and clears the current editor and shows nothing. Label editing is turned on only
    ''' for templates the node allows to be renamed, which AfterLabelEdit also relies on.
    ''' </summary>
    Private Sub SetNode(ByVal Node As clsFormGestaltungTreeViewNode)
        Dim obj As Form = Nothing
        Dim blnProjektEntwurf As Boolean = False
        Dim blnDebitorenEntwurf As Boolean = False

        If Node.NodeArt = clsFormGestaltungTreeViewNode.TypNodeArt.Vorlage Then
            AuswahlTree.LabelEdit = Node.DarfVorlageUmbenennen OrElse Node.DarfUserDefVorlageUmbenennen
        Else
            AuswahlTree.LabelEdit = False
        End If

        objLastNode = Node

        Select Case Node.NodeArt

            Case clsFormGestaltungTreeViewNode.TypNodeArt.Texte
                obj = New ufrmProjektRegieTexte
                blnProjektEntwurf = Node.IsProjektauftragAusdruck()

            Case clsFormGestaltungTreeViewNode.TypNodeArt.Formatdatei
                Dim obj1 As New ufrmFormatdatei
                ' Both file pickers need the data path from the program settings so they resolve
                ' format files against it.
                obj1.NameFormatdatei.evrovanDatenPfad = ProgVars().DatenPfad
                obj1.NameDeckblattDatei.evrovanDatenPfad = ProgVars().DatenPfad
                obj = obj1

            Case clsFormGestaltungTreeViewNode.TypNodeArt.ExportFormatdateien
                Dim obj1 As New ufrmExportFormatdatei
                obj1.NameFormatdatei.evrovanDatenPfad = ProgVars().DatenPfad
                obj = obj1

            Case clsFormGestaltungTreeViewNode.TypNodeArt.PDFArchivMailVersand
                obj = New ufrmMailPDFArchivierung
                blnProjektEntwurf = Node.IsProjektauftragAusdruck()
                blnDebitorenEntwurf = Node.FormNr = 130

            Case clsFormGestaltungTreeViewNode.TypNodeArt.BenutzerVariablen
                obj = New ufrmBenutzerVariablen

            Case clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteGlobal, _
                clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteGlobalUser, _
                clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteLokal, _
                clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteLokalUser

                obj = New ufrmFormSchachteinstellungen

            Case clsFormGestaltungTreeViewNode.TypNodeArt.EloArchivierungGlobal, _
                clsFormGestaltungTreeViewNode.TypNodeArt.EloArchivierungLokal
                Dim obj1 As New ufrmELOArchivierung
                ' Created on first use only, so the installed printers are read once per form
                ' instance.
                If IsNothing(m_objPrinterCol) Then
                    m_objPrinterCol = New clsPrinterCollection
                End If

                obj1.DruckerListe = m_objPrinterCol
                obj = obj1

            Case clsFormGestaltungTreeViewNode.TypNodeArt.Mahnung_AllgTexte
                obj = New ufrmMahnungAllgTexte
                blnDebitorenEntwurf = True

            Case clsFormGestaltungTreeViewNode.TypNodeArt.Mahnung_VorSchlußTexte_Stufe1 To clsFormGestaltungTreeViewNode.TypNodeArt.Mahnung_VorSchlußTexte_Stufe3

                Dim obj1 As New ufrmMahnungVorSchlusstexte
                ' Maps the node kind to the reminder level. For Stufe2, 1 + Stufe2 - Stufe1 gives
                ' 2. This and the To range above only work while the three enum members stay
                ' consecutive and in order.
                obj1.TexteFürMahnstufe = 1 + Node.NodeArt - clsFormGestaltungTreeViewNode.TypNodeArt.Mahnung_VorSchlußTexte_Stufe1
                obj = obj1
                blnDebitorenEntwurf = True

            Case Else
                ' Nodes without an editor still save and unhook the previous one, so its changes
                ' are not lost when it is removed.
                Dim FO As IFormGestaltungLoadSave = TryCast(SubForm.SubForm, IFormGestaltungLoadSave)

                If Not IsNothing(FO) Then
                    FO.SaveDruckForm()
                    FO.RemoveEventHandler()
                End If
                SubForm.SubForm = Nothing
                Return
        End Select

        Me.Cursor = Cursors.WaitCursor
        If Not IsNothing(obj) Then
            ' The old editor is saved and unhooked before the new one loads, so two editors are
            ' never attached at once.
            Dim FO As IFormGestaltungLoadSave = TryCast(SubForm.SubForm, IFormGestaltungLoadSave)

            If Not IsNothing(FO) Then
                FO.SaveDruckForm()
                FO.RemoveEventHandler()
            End If

            FO = TryCast(obj, IFormGestaltungLoadSave)
            FO.LoadDruckForm(Node.RechnerName, Node.FormNr, Node.VorlageNr)
            ' Project drafts reuse the cached provider whatever its form number. Debtor drafts and
            ' all other editors reuse it only when its FormNummer equals this form type; otherwise
            ' GetDatenProviderFürEntwurf builds a new one.
            If blnProjektEntwurf Then
                If Not IsNothing(objProjektIntellisenseBox) Then
                    FO.IntellisenseBox() = objProjektIntellisenseBox
                    If Not IsNothing(objLastDatenProvider) Then
                        FO.DatenProvider = objLastDatenProvider
                    Else
                        FO.DatenProvider = GetDatenProviderFürEntwurf(Node.FormNr, Node.VorlageNr)
                    End If
                Else
                    If Not IsNothing(objLastDatenProvider) Then
                        FO.DatenProvider = objLastDatenProvider
                    Else
                        FO.DatenProvider = GetDatenProviderFürEntwurf(Node.FormNr, Node.VorlageNr)
                    End If
                End If
                If Not IsNothing(FO.IntellisenseBox) Then
                    objProjektIntellisenseBox = FO.IntellisenseBox
                End If
            ElseIf blnDebitorenEntwurf Then
                If Not IsNothing(objDebitorenIntellisenseBox) Then
                    FO.IntellisenseBox() = objDebitorenIntellisenseBox
                    If Not IsNothing(objLastDatenProvider) AndAlso objLastDatenProvider.FormNummer = Node.FormNr Then
                        FO.DatenProvider = objLastDatenProvider
                    Else
                        FO.DatenProvider = GetDatenProviderFürEntwurf(Node.FormNr, Node.VorlageNr)
                    End If
                Else
                    If Not IsNothing(objLastDatenProvider) AndAlso objLastDatenProvider.FormNummer = Node.FormNr Then
                        FO.DatenProvider = objLastDatenProvider
                    Else
                        FO.DatenProvider = GetDatenProviderFürEntwurf(Node.FormNr, Node.VorlageNr)
                    End If
                End If
                ' The debtor box is stored even when it is Nothing, which makes the next debtor
                ' editor build its own.
                objDebitorenIntellisenseBox = FO.IntellisenseBox
            Else
                If Not IsNothing(objLastDatenProvider) AndAlso objLastDatenProvider.FormNummer = Node.FormNr Then
                    FO.DatenProvider = objLastDatenProvider
                Else
                    FO.DatenProvider = GetDatenProviderFürEntwurf(Node.FormNr, Node.VorlageNr)
                End If

            End If
            ' Cached so the next selection of the same form type can skip building a provider.
            objLastDatenProvider = FO.DatenProvider
            SubForm.SubForm = obj
        End If
        Me.Cursor = Cursors.Default

    End Sub

#End Region

    Private Sub WeitereDruckeinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeitereDruckeinstellungenToolStripMenuItem.Click
        Dim obj As New frmEinstellungen
        obj.ShowDialog()
    End Sub

    Private Sub AllgemeineBenutzerdefinierteVariablenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllgemeineBenutzerdefinierteVariablenToolStripMenuItem.Click
        Dim F As frmGlobaleBenutzerVariablen

        F = New frmGlobaleBenutzerVariablen
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the printer file through a new collection. The collection cached in m_objPrinterCol
    ''' is not replaced, so open archive editors keep the list they read earlier.
    ''' </summary>
    Private Sub InstallierteDruckerErmittelnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallierteDruckerErmittelnToolStripMenuItem.Click
        Dim obj As New clsPrinterCollection
        obj.PrinterIniNeuAufbauen()
    End Sub
    Private Sub StandardtexteBearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandardtexteBearbeitenToolStripMenuItem.Click
        Dim obj As New frmEditHierarchieSettings
        obj.Text = "Standardtexte bearbeiten"
        obj.SetNodes(evrovanDruckStandardTexte.GetDruckVorgabeTexte(False))
        obj.ShowDialog()
    End Sub
    ''' <summary>
    ''' Creates a list project template for the clicked form type, and neueNum receives its number.
    ''' The last argument is 1 here and 1001 in the user-defined variant. The tree is rebuilt, and
    ''' SetFormNummer then only reselects, because its own load returns at the guard.
    ''' </summary>
    Private Sub NeueVorlageAnlegen()
        Dim neueNum As Integer
        FormularVorlageAnlegen(objLastNode.FormNr, neueNum, combit.ListLabel25.LlProject.List, 1)

        blnAuswahlBaumGeladen = False
        AuswahlBaumLaden(New Integer() {})
        SetFormNummer(objLastNode.FormNr, neueNum)
        objLastNode = Nothing
    End Sub

    Private Sub NeueUserDefVorlageAnlegen()
        Dim neueNum As Integer
        FormularVorlageAnlegen(objLastNode.FormNr, neueNum, combit.ListLabel25.LlProject.List, 1001)

        blnAuswahlBaumGeladen = False
        AuswahlBaumLaden(New Integer() {})
        SetFormNummer(objLastNode.FormNr, neueNum)
        objLastNode = Nothing
    End Sub

    ''' <summary>
    ''' After deletion the clicked node is replaced by its previous sibling, or else its parent,
    ''' before the reload. Its form and template numbers are then used to find the matching node in
    ''' the rebuilt tree.
    ''' </summary>
    Private Sub VorlageLöschen()
        If MsgBox("Die Vorlage " & objLastNode.Text & " wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            FormularVorlageLöschen(objLastNode.FormNr, objLastNode.VorlageNr)
            blnAuswahlBaumGeladen = False
            If Not objLastNode.PrevNode Is Nothing Then
                objLastNode = TryCast(objLastNode.PrevNode, clsFormGestaltungTreeViewNode)
            ElseIf Not objLastNode.Parent Is Nothing Then
                objLastNode = TryCast(objLastNode.Parent, clsFormGestaltungTreeViewNode)
            End If

            AuswahlBaumLaden(New Integer() {})
            If Not objLastNode Is Nothing Then
                SetFormNummer(objLastNode.FormNr, objLastNode.VorlageNr)
            End If
            objLastNode = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Copies the clicked template within the same form type. The new number comes back in neueNum
    ''' and is selected after the reload.
    ''' </summary>
    Private Sub VorlageKopieren()
        Dim neueNum As Integer
        FormularVorlageKopieren(objLastNode.FormNr, objLastNode.FormNr, objLastNode.VorlageNr, neueNum, 1)

        blnAuswahlBaumGeladen = False
        AuswahlBaumLaden(New Integer() {})
        SetFormNummer(objLastNode.FormNr, neueNum)
        objLastNode = Nothing
    End Sub

    Private Sub VorlageUserDefKopieren()
        Dim neueNum As Integer
        FormularVorlageKopieren(objLastNode.FormNr, objLastNode.FormNr, objLastNode.VorlageNr, neueNum, 1001)

        blnAuswahlBaumGeladen = False
        AuswahlBaumLaden(New Integer() {})
        SetFormNummer(objLastNode.FormNr, neueNum)
        objLastNode = Nothing
    End Sub

    ''' <summary>
    ''' Saves the open editor without removing its handlers, because it stays on screen. The copy
    ''' routines then read the stored settings, not unsaved edits.
    ''' </summary>
    Private Sub SaveBeforeCopy()
        Dim FO As IFormGestaltungLoadSave = TryCast(SubForm.SubForm, IFormGestaltungLoadSave)

        If Not IsNothing(FO) Then
            FO.SaveDruckForm()
        End If
    End Sub

    ''' <summary>
    ''' The copy variants differ only in the booleans passed. The third is True for global and False
    ''' for local, the fifth is True for texts, the sixth is True for archive settings, and the
    ''' seventh is True for the same-template variants. ProgressBarKopieren shows the progress.
    ''' </summary>
    Private Sub DruckerschächteGlobalKopieren()
        SaveBeforeCopy()
        DruckereinstellungenFürAlleFormulareEintragen(objLastNode.FormNr, objLastNode.VorlageNr, True, ProgressBarKopieren, False, False, False, False)
        objLastNode = Nothing
    End Sub

    Private Sub DruckerschächteLokalKopieren()
        SaveBeforeCopy()
        DruckereinstellungenFürAlleFormulareEintragen(objLastNode.FormNr, objLastNode.VorlageNr, False, ProgressBarKopieren, False, False, False, False)
        objLastNode = Nothing
    End Sub

    Private Sub DruckerschächteGlobalKopierenGleicheVorlage()
        SaveBeforeCopy()
        DruckereinstellungenFürAlleFormulareEintragen(objLastNode.FormNr, objLastNode.VorlageNr, True, ProgressBarKopieren, False, False, True, False)
        objLastNode = Nothing
    End Sub

    Private Sub DruckerschächteLokalKopierenGleicheVorlage()
        SaveBeforeCopy()
        DruckereinstellungenFürAlleFormulareEintragen(objLastNode.FormNr, objLastNode.VorlageNr, False, ProgressBarKopieren, False, False, True, False)
        objLastNode = Nothing
    End Sub

    Private Sub ELODruckerGlobalKopieren()
        SaveBeforeCopy()
        DruckereinstellungenFürAlleFormulareEintragen(objLastNode.FormNr, objLastNode.VorlageNr, True, ProgressBarKopieren, False, True, False, True)
        objLastNode = Nothing
    End Sub

    Private Sub ELODruckerLokalKopieren()
        SaveBeforeCopy()
        DruckereinstellungenFürAlleFormulareEintragen(objLastNode.FormNr, objLastNode.VorlageNr, False, ProgressBarKopieren, False, True, False, True)
        objLastNode = Nothing
    End Sub

    Private Sub ELODruckerGlobalKopierenGleicheVorlage()
        SaveBeforeCopy()
        DruckereinstellungenFürAlleFormulareEintragen(objLastNode.FormNr, objLastNode.VorlageNr, True, ProgressBarKopieren, False, True, True, False)
        objLastNode = Nothing
    End Sub

    Private Sub ELODruckerLokalKopierenGleicheVorlage()
        SaveBeforeCopy()
        DruckereinstellungenFürAlleFormulareEintragen(objLastNode.FormNr, objLastNode.VorlageNr, False, ProgressBarKopieren, False, True, True, False)
        objLastNode = Nothing
    End Sub

    ''' <summary>
    ''' Only a text editor can supply texts. For any other editor the previous clipboard content is
    ''' kept.
    ''' </summary>
    Private Sub TexteInZWKopieren()
        SaveBeforeCopy()
        If Not SubForm.SubForm Is Nothing AndAlso TypeOf SubForm.SubForm Is ufrmProjektRegieTexte Then
            objColTexteZwischenablage = TryCast(SubForm.SubForm, ufrmProjektRegieTexte).TexteToCollection
        End If
    End Sub

    ''' <summary>
    ''' Pastes into the editor currently shown. The menu item only appears on Texte nodes, whose
    ''' editor is the text editor.
    ''' </summary>
    Private Sub TextAusZWEinfuegen()
        If objColTexteZwischenablage IsNot Nothing Then
            TryCast(SubForm.SubForm, ufrmProjektRegieTexte).ReadFromCollection(objColTexteZwischenablage)
        End If

    End Sub

    Private Sub TexteKopieren()
        SaveBeforeCopy()
        DruckereinstellungenFürAlleFormulareEintragen(objLastNode.FormNr, objLastNode.VorlageNr, True, ProgressBarKopieren, True, False, False, False)
        objLastNode = Nothing
    End Sub

    Private Sub TexteKopierenGleicheVorlage()
        SaveBeforeCopy()
        DruckereinstellungenFürAlleFormulareEintragen(objLastNode.FormNr, objLastNode.VorlageNr, False, ProgressBarKopieren, True, False, True, False)
        objLastNode = Nothing
    End Sub

    Private Sub TexteKopierenGleicheFormNummer()
        SaveBeforeCopy()
        DruckereinstellungenFürAlleFormulareEintragen(objLastNode.FormNr, objLastNode.VorlageNr, False, ProgressBarKopieren, True, False, False, True)
        objLastNode = Nothing
    End Sub

    ''' <summary>
    ''' Keeps the current node selected when the open editor reports that it cannot save, so invalid
    ''' input is not lost by switching nodes.
    ''' </summary>
    Private Sub AuswahlTree_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles AuswahlTree.BeforeSelect
        If Not SubForm.SubForm Is Nothing Then
            Dim FO As IFormGestaltungLoadSave = TryCast(SubForm.SubForm, IFormGestaltungLoadSave)
            If Not FO.CanSave Then e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the context menu for the right-clicked node, which need not be the selected one. Each
    ''' action later reads objLastNode, set here. Form nodes offer only template creation. Template
    ''' nodes offer creation, copying and deletion depending on the node's rights. Settings nodes
    ''' offer copying to other forms. The per-user printer nodes add no items.
    ''' </summary>
    Private Sub AuswahlTree_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles AuswahlTree.NodeMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim popup As New PopUp(CType(Me, Control))

            objLastNode = TryCast(e.Node, clsFormGestaltungTreeViewNode)
            If Not objLastNode Is Nothing Then
                If objLastNode.NodeArt = clsFormGestaltungTreeViewNode.TypNodeArt.Form Then
                    If objLastNode.DarfVorlageAnlegen Then
                        popup.AddItem("neue Vorlage anlegen", "Plus", AddressOf NeueVorlageAnlegen)
                    End If
                ElseIf objLastNode.NodeArt = clsFormGestaltungTreeViewNode.TypNodeArt.Vorlage Then
                    If objLastNode.DarfVorlageAnlegen Then
                        popup.AddItem("neue Vorlage anlegen", "Plus", AddressOf NeueVorlageAnlegen)
                        popup.AddItem("Vorlage '" & objLastNode.Text & "' kopieren", "Kopieren", AddressOf VorlageKopieren)
                    ElseIf objLastNode.DarfUserDefVorlageAnlegen Then
                        popup.AddItem("neue Vorlage anlegen", "Plus", AddressOf NeueUserDefVorlageAnlegen)
                        popup.AddItem("Vorlage '" & objLastNode.Text & "' kopieren", "Kopieren", AddressOf VorlageUserDefKopieren)
                    End If
                    If objLastNode.DarfVorlageLöschen Then
                        popup.AddItem("Vorlage '" & objLastNode.Text & "' löschen", "Minus", AddressOf VorlageLöschen)
                    ElseIf objLastNode.DarfUserDefVorlageLöschen Then
                        popup.AddItem("Vorlage '" & objLastNode.Text & "' löschen", "Minus", AddressOf VorlageLöschen)
                    End If
                Else
                    Select Case objLastNode.NodeArt
                        Case clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteGlobal
                            popup.AddItem("Druckerdaten für alle Formulare verwenden", "Kopieren", AddressOf DruckerschächteGlobalKopieren)
                            popup.AddItem("Druckerdaten für alle Formulare (gleiche Vorlage) verwenden", "Kopieren", AddressOf DruckerschächteGlobalKopierenGleicheVorlage)
                        Case clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteLokal
                            popup.AddItem("Druckerdaten für alle Formulare verwenden", "Kopieren", AddressOf DruckerschächteLokalKopieren)
                            popup.AddItem("Druckerdaten für alle Formulare (gleiche Vorlage) verwenden", "Kopieren", AddressOf DruckerschächteLokalKopierenGleicheVorlage)
                        Case clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteGlobalUser
                        Case clsFormGestaltungTreeViewNode.TypNodeArt.DruckerSchächteLokalUser
                        Case clsFormGestaltungTreeViewNode.TypNodeArt.EloArchivierungGlobal
                            popup.AddItem("Druckerdaten für alle Formulare verwenden", "Kopieren", AddressOf ELODruckerGlobalKopieren)
                            popup.AddItem("Druckerdaten für alle Formulare (gleiche Vorlage) verwenden", "Kopieren", AddressOf ELODruckerGlobalKopierenGleicheVorlage)

                        Case clsFormGestaltungTreeViewNode.TypNodeArt.EloArchivierungLokal
                            popup.AddItem("Druckerdaten für alle Formulare verwenden", "Kopieren", AddressOf ELODruckerLokalKopieren)
                            popup.AddItem("Druckerdaten für alle Formulare (gleiche Vorlage) verwenden", "Kopieren", AddressOf ELODruckerLokalKopierenGleicheVorlage)

                        Case clsFormGestaltungTreeViewNode.TypNodeArt.Texte
                            popup.AddItem("Texte für alle Formulare verwenden", "Kopieren", AddressOf TexteKopieren)
                            popup.AddItem("Texte für alle Formulare (gleiche Vorlage) verwenden", "Kopieren", AddressOf TexteKopierenGleicheVorlage)
                            popup.AddItem("Texte für alle Vorlagen (gleicher Status) verwenden", "Kopieren", AddressOf TexteKopierenGleicheFormNummer)

                            popup.AddItem("Texte kopieren", "", AddressOf TexteInZWKopieren)
                            popup.AddItem("Texte einfügen", "", AddressOf TextAusZWEinfuegen)
                    End Select
                End If
                popup.Show()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the hierarchy editor with the extended print settings instead of the standard texts.
    ''' </summary>
    Private Sub ExpertenDruckeinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim obj As New frmEditHierarchieSettings
        obj.Text = "Experten - Druckeinstellungen"
        obj.SetNodes(evrovanDruckStandardTexte.GetErweiterteDruckeinstellungen)
        obj.ShowDialog()
    End Sub
End Class
