' Hosts the preview window for rendered print output: every clsLLDruckDatenEmpfänger passed to
' AddVorschauThread gets a header node and a child file node in VorschauTree, and
' clsVorschauThreads renders the files in the background. Rendering reports progress and
' completion through delegates whose targets forward to the UI thread with BeginInvoke. Selecting
' a finished file node loads it into LLView and sets the toolbar from the provider's
' TypPreviewAnzeigeOptionen flags. Print, PDF, e-mail, save and archive actions first fill
' objColLetzteGewählteNodes with target nodes, then drain it into a JobStack subclass that works
' off one node at a time behind an info window. While output runs LLView.FileName is blanked and
' restored afterwards, and node lookups depend on node names matching preview file names.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports quatero.DebugOutput
Imports Quatero.Basis
Imports Quatero.Docbox.Allgemein
Imports Quatero.Basis.Forms


Public Class frmLLPreview
  ''' <summary>
  ''' Created by the first AddVorschauThread and set to Nothing in EndThreads;
  ''' VorschauFertigErstellt checks for Nothing so a completion handled after EndThreads skips the
  ''' thread bookkeeping.
  ''' </summary>
  Private objVorschauThreads As clsVorschauThreads
  ''' <summary>
  ''' Count of preview files queued through AddVorschauThread; intDateienErzeugt counts finished
  ''' ones, and their ratio drives ProgressBarGesamt and whether the output buttons are enabled.
  ''' </summary>
  Private intDateienEingefügt As Integer
  Private intDateienErzeugt As Integer
  ''' <summary>
  ''' Each output kind keeps one queue for the form's lifetime, so a request made while that queue
  ''' is draining adds nodes to the running loop instead of starting a second one.
  ''' </summary>
  Private objColVorgängeFürDruck As DruckErstellungJobs
  Private blnDruckAktiv As Boolean
  Private objColVorgängeFürMail As MailErstellungJobs
  Private blneMailAktiv As Boolean
  Private objColVorgängeFürPDFErstellung As PDFErstellungJobs
  Private blnPDFAktiv As Boolean
  Private objColVorgängeFürEloArchivierung As EloArchivierungJobs
  Private blnEloArchivierungAktiv As Boolean
  ''' <summary>
  ''' Target nodes for the next action, replaced by each toolbar or context-menu handler and emptied
  ''' front first (index 1) as nodes move into a job queue. VorschauAktualisieren() and the With
  ''' block in DruckerWählen read Item(1) directly, so callers must leave at least one node in it.
  ''' </summary>
  Private objColLetzteGewählteNodes As Collection
  ''' <summary>
  ''' Invoked by EndThreads after the window closes; exceptions it throws are swallowed there.
  ''' </summary>
  Public CallBackVorschauGeschlossen As clsLLDruckDatenEmpfänger.VorschauClosedEventHandler
  ''' <summary>
  ''' Form and template numbers handed to LoadDruckForm in DruckerWählen; set by the last
  ''' AddVorschauThread call or by a right-click on a node.
  ''' </summary>
  Private intFormNrFürDruckerwahl As Integer
  Private intVorlageNrFürDruckerwahl As Integer
  ''' <summary>
  ''' True between the StartLL in DruckerWählen and its EndLL. Whichever runs first, a
  ''' printer-chosen handler or the dialog's Finally, calls EndLL and clears the flag, so EndLL runs
  ''' once per dialog.
  ''' </summary>
  Private blnDruckenEndLLAufrufen As Boolean
  ''' <summary>
  ''' Cleared by NodeSelect while it loads a file and sets the start page, so the PageChanged events
  ''' this raises don't overwrite the page and zoom stored on the node.
  ''' </summary>
  Private blnSavePageChange As Boolean
  ''' <summary>
  ''' Node whose signature form cmdUnterschrift opens; CheckUnterschriftForm sets it only while the
  ''' last page of a signature-enabled node is shown and resets it to Nothing otherwise.
  ''' </summary>
  Private objLastNodeFürUnterschrift As clsVorschauTreeViewNode


#Region "Objekte nach Vorlageneinstellungen"

  ''' <summary>
  ''' Maps the flag bits in AnsichtOptionen to control visibility; each test is a bitwise And
  ''' compared with the flag, so several flags can be combined in one value.
  ''' </summary>
  Private Sub SetAnsichtoptionen(ByVal AnsichtOptionen As quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen)
    Dim blnTmp As Boolean

    blnTmp = (AnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.SeiteXvonY) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.SeiteXvonY
    EvrovanLabel1.Visible = blnTmp
    AktSeite.Visible = blnTmp
    AnzeigeInfo.Visible = blnTmp
    EvrovanLabel2.Visible = blnTmp

    blnTmp = (AnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.SeitenNavButtons) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.SeitenNavButtons
    cmdErsteSeite.Visible = blnTmp
    cmdLetzteSeite.Visible = blnTmp
    cmdSeiteVor.Visible = blnTmp
    cmdSeiteZurück.Visible = blnTmp
    ' The save button is only switched on, and only when the tree has exactly one top-level node;
    ' without the Speichern flag its visibility is left as it was.
    If ((AnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Speichern) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Speichern) Then cmdSpeichern.Visible = VorschauTree.Nodes.Count = 1
    cmdPDF.Visible = (AnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.PDFErstellen) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.PDFErstellen
    cmdEmail.Visible = (AnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.eMailErstellen) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.eMailErstellen

    blnTmp = (AnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Drucken) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Drucken
    cmdDrucken.Visible = blnTmp

    ' The settings button needs the Einstellungen flag both in the passed options and in every
    ' top-level node's provider; a single node without it hides the button.
    blnTmp = (AnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Einstellungen) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Einstellungen
    If blnTmp Then
      For Each objN As clsVorschauTreeViewNode In VorschauTree.Nodes
        If Not ((objN.DruckDatenEmpfänger.DatenProvider.VorschauAnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Einstellungen) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Einstellungen) Then
          blnTmp = False
          Exit For
        End If
      Next
    End If
    cmdOptionen.Visible = blnTmp

    ' The digital project folder button shows if any top-level provider has MemoMeister data while
    ' that feature is on, or, failing that, Craftnote data while that feature is on.
    blnTmp = False
    If quatero.Basis.App.Globals.MemoMeisterAktiv Then
      For Each objN As clsVorschauTreeViewNode In VorschauTree.Nodes
        If TypeOf (objN.DruckDatenEmpfänger.DatenProvider) Is quatero.Druckengine.Interfaces.IMemoMeisterQuelle AndAlso CType(objN.DruckDatenEmpfänger.DatenProvider, quatero.Druckengine.Interfaces.IMemoMeisterQuelle).MemoMeisterDatenVorhanden Then
          blnTmp = True
          Exit For
        End If
      Next
    End If
    If Not blnTmp AndAlso quatero.Basis.App.Globals.CraftnoteAktiv Then
      For Each objN As clsVorschauTreeViewNode In VorschauTree.Nodes
        If TypeOf (objN.DruckDatenEmpfänger.DatenProvider) Is quatero.Druckengine.Interfaces.ICraftnoteQuelle AndAlso CType(objN.DruckDatenEmpfänger.DatenProvider, quatero.Druckengine.Interfaces.ICraftnoteQuelle).CraftDatenVorhanden Then
          blnTmp = True
          Exit For
        End If
      Next
    End If
    cmdDigitaleBaumappe.Visible = blnTmp
  End Sub

  ''' <summary>
  ''' Refreshes the first node in objColLetzteGewählteNodes; the collection must not be empty.
  ''' </summary>
  Public Sub VorschauAktualisieren()
    VorschauAktualisieren(CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode))
  End Sub

  ''' <summary>
  ''' Saves the node's edited input parameters, blanks the preview control, regenerates the preview
  ''' file and loads it again under the receiver's DateinamePreviewDatei.
  ''' </summary>
  Public Sub VorschauAktualisieren(ByVal N As clsVorschauTreeViewNode)
    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>VorschauAktualisieren")

    N.DruckDatenEmpfänger.EingabeParameterSpeichern(N)
    ' Blanking FileName first makes the assignment after regeneration a real change of value, so
    ' the new file is loaded even when its name is unchanged.
    N.DruckDatenEmpfänger.PreviewForm.LLView.FileName = ""
    N.DruckDatenEmpfänger.ErstelleVorschauDateiFürPreview()
    N.DruckDatenEmpfänger.PreviewForm.LLView.FileName = N.DruckDatenEmpfänger.DateinamePreviewDatei

    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "VorschauAktualisieren>>")
  End Sub

  ''' <summary>
  ''' Opens the printer dialog for the nodes in objColLetzteGewählteNodes. The first node's receiver
  ''' is started with StartL L and its parameters saved before the dialog; the dialog's
  ''' OKDruckerauswahl or OKDruckerAusVorlage event then leads to DruckeMitSchachteinstellung, which
  ''' queues the print jobs.
  ''' </summary>
  Private Sub DruckerWählen()
    Dim objFrm As New frmDruckerauswahl
    Dim objSchachtInfo As clsProjektRegieDruckerSchacht

    If objColLetzteGewählteNodes.Count > 0 Then
      CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger.StartLL()
      blnDruckenEndLLAufrufen = True
      CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger.EingabeParameterSpeichern(CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode))
    End If

    ' Tray settings and the default copy count come from the form/template pair stored in
    ' intFormNrFürDruckerwahl and intVorlageNrFürDruckerwahl.
    objSchachtInfo = New clsProjektRegieDruckerSchacht
    objSchachtInfo.LoadDruckForm(intFormNrFürDruckerwahl, intVorlageNrFürDruckerwahl)
    AddHandler objFrm.OKDruckerauswahl, AddressOf Druckergewählt
    AddHandler objFrm.OKDruckerAusVorlage, AddressOf DruckerAusVorlageVerwenden
    objFrm.Schachteinstellungen(True) = objSchachtInfo.Schachteinstellungen
    ' The current-page option is offered only when exactly one node is to be printed.
    objFrm.blnAktuelleSeite.Visible = objColLetzteGewählteNodes.Count = 1
    ' This block reads Item(1) outside the count check above, so the collection must hold a node
    ' when the dialog is opened.
    With CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode)
      ' A positive AnzahlExemplare from the provider wins; 0 or less falls back to the tray
      ' settings, e.g. AnzahlExemplare 0 and AnzahlKopien 2 preset 2 copies.
      If .DruckDatenEmpfänger.DatenProvider.AnzahlExemplare > 0 Then
        objFrm.AnzahlExemplare.Value = .DruckDatenEmpfänger.DatenProvider.AnzahlExemplare
      Else
        objFrm.AnzahlExemplare.Value = objSchachtInfo.AnzahlKopien
      End If
    End With
    ' Dialog exceptions are swallowed; the Finally still ends the session opened by StartLL if
    ' neither event handler has done so already.
    Try
      objFrm.ShowDialog()
    Catch ex As Exception

    Finally
      If blnDruckenEndLLAufrufen Then
        CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger.EndLL()
      End If
      blnDruckenEndLLAufrufen = False
    End Try
    RemoveHandler objFrm.OKDruckerauswahl, AddressOf Druckergewählt
    RemoveHandler objFrm.OKDruckerAusVorlage, AddressOf DruckerAusVorlageVerwenden
  End Sub

  ''' <summary>
  ''' Handles a printer and tray picked by hand: closes the open StartLL session if still open, then
  ''' queues all selected nodes with D as their tray settings.
  ''' </summary>
  Private Sub Druckergewählt(ByVal D As clsBaseDruckerSchacht, ByVal Eingrenzung As clsDruckEingrenzungen)
    ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Drucker zur Ausgabe gewählt " & D.GetDrucker(1, 1))

    If blnDruckenEndLLAufrufen Then
      CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger.EndLL()
      blnDruckenEndLLAufrufen = False
    End If
    DruckeMitSchachteinstellung(Eingrenzung, D)
  End Sub

  ''' <summary>
  ''' Same as Druckergewählt but passes Nothing, so every node prints with the tray setup of its own
  ''' template.
  ''' </summary>
  Private Sub DruckerAusVorlageVerwenden(ByVal Eingrenzung As clsDruckEingrenzungen)
    ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Drucker aus Vorlage verwenden")

    If blnDruckenEndLLAufrufen Then
      CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger.EndLL()
      blnDruckenEndLLAufrufen = False
    End If
    DruckeMitSchachteinstellung(Eingrenzung, Nothing)
  End Sub

  ''' <summary>
  ''' Moves every node from objColLetzteGewählteNodes into the print queue with its range and tray
  ''' settings, then starts the queue if it is idle. The displayed file is unloaded meanwhile and
  ''' reloaded at the end.
  ''' </summary>
  Private Sub DruckeMitSchachteinstellung(ByVal Eingrenzung As clsDruckEingrenzungen, ByVal Schachteinstellung As clsBaseDruckerSchacht)
    Dim strAktDateiname As String
    Dim C As clsVorschauTreeViewNode
    Dim objNode As clsVorschauTreeViewNode = Nothing

    strAktDateiname = LLView.FileName
    LLView.FileName = ""

    ' Drains the collection from the front; Remove(1) at the end of each pass moves the next node
    ' to index 1, so the loop ends when the collection is empty.
    Do While objColLetzteGewählteNodes.Count > 0
      C = CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode)
      C.DruckDatenEmpfänger.InitGedruckteVorgänge()
      C.DruckDatenEmpfänger.DatenProvider.DruckMaster.InitGedruckteVorgänge()

      ' Remembers which queued node owns the file currently shown, matched by preview file name.
      If C.DruckDatenEmpfänger.DateinamePreviewDatei = strAktDateiname Then
        objNode = C
      End If

      ' Nothing means the template's own tray setup; otherwise the single passed object is
      ' assigned to each node after taking that node's FormNummer and VorlageNr.
      If Schachteinstellung Is Nothing Then
        'Schachteinstellung nach Druckerlandkarte
        ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Schachteinstellungen aus Formgestaltung verwenden")
        C.DruckDatenEmpfänger.SchachteinstellungenFürAusdruck = C.DruckDatenEmpfänger.VorlageSchachtInfo
      Else
        ProgVars.AddDebug(TypDebugMeldungsArt.Info, "individuelle Schachteinstellungen verwenden")
        'individuelle Schachteinstellung 
        Schachteinstellung.FormNummer = C.DruckDatenEmpfänger.DatenProvider.FormNummer
        Schachteinstellung.VorlageNr = C.DruckDatenEmpfänger.DatenProvider.VorlageNr
        C.DruckDatenEmpfänger.SchachteinstellungenFürAusdruck = Schachteinstellung
      End If
      C.DruckDatenEmpfänger.DruckEingrenzungen = Eingrenzung
      objColVorgängeFürDruck.Add(C)
      objColLetzteGewählteNodes.Remove(1)
    Loop
    ' A queue already draining picks up the nodes just added, so the loop is only started when it
    ' is idle.
    If Not objColVorgängeFürDruck.JobVerarbeitungAktiv Then
      objColVorgängeFürDruck.VerarbeiteOffeneJobs()
    End If
    ' The displayed file was part of this print run. It is reloaded under the receiver's current
    ' DateinamePreviewDatei. The tree node found under the old name takes that name as its key and
    ' file name, because later lookups use Nodes.Find on LLView.FileName.
    If Not objNode Is Nothing Then
      LLView.FileName = objNode.DruckDatenEmpfänger.DateinamePreviewDatei
      ' Find with searchAllChildren True searches the whole tree by Name; indexing (0) needs a
      ' node still named with the old file name, which is the file node of the printed receiver.
      objNode = CType(VorschauTree.Nodes.Find(strAktDateiname, True)(0), clsVorschauTreeViewNode)
      objNode.Name = LLView.FileName
      objNode.Vorschaudatei.Dateiname = LLView.FileName
    Else
      ' No printed node owned the shown file, so the same file is loaded again.
      LLView.FileName = strAktDateiname
    End If

  End Sub

#End Region

#Region "VorschauThreads"

  ''' <summary>
  ''' Registers a receiver for background rendering: points its completion and progress delegates at
  ''' this form, adds a header node (under its parent node if one is set) and a child file node, and
  ''' asks clsVorschauThreads to start the next thread.
  ''' </summary>
  Public Sub AddVorschauThread(ByVal T As clsLLDruckDatenEmpfänger)
    Dim objNode As clsVorschauTreeViewNode
    Dim objNodeDatei As clsVorschauTreeViewNode

    ' A receiver without the Einstellungen flag hides the settings button for the whole window;
    ' this method only ever hides it.
    If cmdOptionen.Visible AndAlso Not ((T.DatenProvider.VorschauAnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Einstellungen) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Einstellungen) Then
      cmdOptionen.Visible = False
    End If

    ' The last receiver added decides the form and template for the printer dialog until a
    ' right-click on a node replaces them.
    intFormNrFürDruckerwahl = T.intFormNummer
    intVorlageNrFürDruckerwahl = T.intVorlageNr

    If IsNothing(objVorschauThreads) Then
      objVorschauThreads = New clsVorschauThreads
    End If

    ' Both targets forward to the UI thread with BeginInvoke, so the receiver may call them from a
    ' worker thread.
    T.delAufrufNachAusgabe = AddressOf Me.VorschaudateiFertigErstellt
    T.delUpdateTreeNodeProgressbar = AddressOf UpdateTreeNodeProgressBar

    objNode = New clsVorschauTreeViewNode(T.AusgabeBezeichnung)
    objNode.DruckDatenEmpfänger = T
    T.VorschauTreeViewNode = objNode
    If T.VorschauParentTreeViewNode Is Nothing Then
      VorschauTree.Nodes.Add(objNode)
    Else
      T.VorschauParentTreeViewNode.Nodes.Add(objNode)
    End If
    VorschauTree.Refresh()

    objVorschauThreads.Add(T)

    ' The header node is named by ThreadKey and the file node below by the preview file name; the
    ' Nodes.Find lookups in this form search by these names.
    objNode.Name = T.ThreadKey

    ' The file node shows the VorschauWirdErstellt image until completion or UpdateBar replaces
    ' it.
    objNodeDatei = New clsVorschauTreeViewNode(New clsBaseAusgabeErgebnis(1, 1, T.DateinamePreviewDatei, True))
    objNodeDatei.DruckDatenEmpfänger = T
    objNodeDatei.Name = T.DateinamePreviewDatei
    objNodeDatei.ImageKey = "VorschauWirdErstellt"
    objNodeDatei.SelectedImageKey = "VorschauWirdErstellt"

    ' Setting ZoomProzent throws when the stored factor is outside the control's range; that is
    ' ignored and the node still records the factor.
    Try
      ZoomProzent.Value = ProgVars.AnzeigeZoomFaktor
    Catch ex As Exception
    End Try
    objNodeDatei.LetztZoomProzent = ProgVars.AnzeigeZoomFaktor
    T.VorschauTreeViewNode.Nodes.Add(objNodeDatei)
    ' The provider keeps a reference to its file node.
    T.DatenProvider.PreviewNode = objNodeDatei

    objNode.Expand()
    objVorschauThreads.StartNextThread()

    ' Progress is 100 * done / queued with floating division, then converted to Integer, e.g. 2 of
    ' 3 gives 66.67 and shows 67; the guard skips the update whenever more files are done than
    ' queued, so the ratio never exceeds 1.
    intDateienEingefügt += 1
    If Not intDateienErzeugt > intDateienEingefügt Then
      LabelFortschritt.Text = String.Format("Fortschritt {0} von {1}", intDateienErzeugt, intDateienEingefügt)
      ProgressBarGesamt.Value = 100 * (intDateienErzeugt / intDateienEingefügt)
    End If

  End Sub

  ''' <summary>
  ''' Completion callback from the rendering side; posts VorschauFertigErstellt to the UI thread.
  ''' BeginInvoke throws once the window handle is gone, and that is ignored.
  ''' </summary>
  Public Sub VorschaudateiFertigErstellt(ByVal ThreadKey As String, ByVal VorschauDateiname As String)
    Dim objCallBack As New DelegateVorschaudateiErstellt(AddressOf VorschauFertigErstellt)

    Try
      Me.BeginInvoke(objCallBack, New Object() {ThreadKey, VorschauDateiname})
    Catch ex As Exception

    End Try
  End Sub


  ''' <summary>
  ''' Runs on the UI thread once per finished file: updates the totals, enables the output buttons
  ''' only when all queued files are done, marks the file node finished, removes its thread and
  ''' starts the next one.
  ''' </summary>
  Public Sub VorschauFertigErstellt(ByVal ThreadKey As String, ByVal VorschauDateiname As String)
    Dim objNode As clsVorschauTreeViewNode

    intDateienErzeugt += 1
    If Not intDateienErzeugt > intDateienEingefügt Then
      LabelFortschritt.Text = String.Format("Fortschritt {0} von {1}", intDateienErzeugt, intDateienEingefügt)
      ProgressBarGesamt.Value = 100 * (intDateienErzeugt / intDateienEingefügt)
    End If


    ' Output buttons stay disabled while any file is still rendering, e.g. 2 queued and 1 done
    ' keeps them off and the status strip visible.
    If Not intDateienEingefügt > intDateienErzeugt Then
      StatusStrip1.Visible = False

      cmdDrucken.Enabled = True
      cmdEmail.Enabled = True
      cmdPDF.Enabled = True
      cmdSpeichern.Enabled = True
      If cmdDigitaleBaumappe.Visible Then cmdDigitaleBaumappe.Enabled = True
    Else
      cmdDrucken.Enabled = False
      cmdEmail.Enabled = False
      cmdPDF.Enabled = False
      cmdSpeichern.Enabled = False
      If cmdDigitaleBaumappe.Visible Then cmdDigitaleBaumappe.Enabled = False
      If Not StatusStrip1.Visible Then
        StatusStrip1.Visible = True
      End If
    End If

    ' The file node is found by its Name, which AddVorschauThread set to DateinamePreviewDatei.
    objNode = CType(VorschauTree.Nodes.Find(VorschauDateiname, True)(0), clsVorschauTreeViewNode)
    Try
      objNode.Parent.Expand()
    Catch ex As Exception

    End Try

    objNode.ProzentErledigt = 100
    ' Clearing the progress delegate stops further progress posts for this receiver.
    objNode.DruckDatenEmpfänger.delUpdateTreeNodeProgressbar = Nothing
    objNode.SelectedImageKey = "Vorlage"
    objNode.ImageKey = "Vorlage"
    Try
      objVorschauThreads.Remove(ThreadKey)
    Catch ex As Exception
    End Try
    ' DoEvents lets queued UI messages run before the next thread starts; this can run other
    ' handlers, including EndThreads posted from FormClosing, which is why objVorschauThreads is
    ' checked for Nothing afterwards.
    Application.DoEvents()

    If Not objVorschauThreads Is Nothing Then
      ' Only when AbgeschlosseneThreads reports 1 is a file selected automatically; other
      ' completions leave the user's selection alone.
      If objVorschauThreads.AbgeschlosseneThreads = 1 Then
        objNode.LetztZoomProzent = ProgVars.AnzeigeZoomFaktor

        ' Selects the first child of the first top-level node, which need not be the file that
        ' just finished.
        NodeSelect(VorschauTree.Nodes.Item(0).Nodes(0))
        VorschauTree.Nodes.Item(0).Expand()
        SplitContainer3.Panel1Collapsed = False 'Sollte für evtl. Spließung des Treepanel auf alleiniger Druck oder Vorschau.
      Else
        SplitContainer3.Panel1Collapsed = False
      End If
      objVorschauThreads.StartNextThread()
    End If
  End Sub

  ''' <summary>
  ''' Before selection moves away, a finished node's edited input parameters are saved so they
  ''' aren't lost when another node is shown; failures are ignored.
  ''' </summary>
  Private Sub VorschauTree_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles VorschauTree.BeforeSelect
    Dim N As clsVorschauTreeViewNode

    N = CType(VorschauTree.SelectedNode, clsVorschauTreeViewNode)
    If Not N Is Nothing Then
      If N.ProzentErledigt = 100 Then
        Try
          N.DruckDatenEmpfänger.EingabeParameterSpeichern(N)
        Catch ex As Exception

        End Try
      End If
    End If


  End Sub

  Private Sub VorschauTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles VorschauTree.AfterSelect
    NodeSelect(e.Node)
  End Sub

  ''' <summary>
  ''' Loads a finished preview file node into LLView, restores its page and zoom and adapts the
  ''' toolbar; an unfinished node asks clsVorschauThreads to render it now. A finished node that is
  ''' not a preview file changes nothing.
  ''' </summary>
  Private Sub NodeSelect(ByVal Node As TreeNode)
    Dim N As clsVorschauTreeViewNode
    Dim Anzeigeoptionen As quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen

    N = CType(Node, clsVorschauTreeViewNode)
    If N.IsVorschaudatei AndAlso N.ProzentErledigt = 100 Then
      blnSavePageChange = False
      Try
        ' Blanking FileName and pumping messages before and after loading gives the control time
        ' to unload and then load; load errors are swallowed.
        LLView.FileName = ""
        Application.DoEvents()
        LLView.FileName = N.Vorschaudatei.Dateiname
        Application.DoEvents()
      Catch ex As Exception
      End Try

      AktDateiname.Text = LLView.FileName
      AnzeigeInfo.Text = LLView.PageCount

      ' A positive SetToVorschauPage is 1-based and wins over the page last viewed, e.g. 3 opens
      ' index 2; otherwise the 0-based LetzteGewählteSeite is used, never below 0.
      If CType(N, clsVorschauTreeViewNode).DruckDatenEmpfänger.DatenProvider.SetToVorschauPage > 0 Then
        LLView.CurrentPage = Math.Max(0, CType(N, clsVorschauTreeViewNode).DruckDatenEmpfänger.DatenProvider.SetToVorschauPage - 1)
      Else
        LLView.CurrentPage = Math.Max(0, CType(N, clsVorschauTreeViewNode).LetzteGewählteSeite)
      End If
      Anzeigeoptionen = CType(N, clsVorschauTreeViewNode).DruckDatenEmpfänger.DatenProvider.VorschauAnsichtOptionen

      ' A one-page file gets no navigation buttons even if the provider allows them.
      If LLView.PageCount = 1 Then
        Anzeigeoptionen = Anzeigeoptionen And Not quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.SeitenNavButtons
      End If

      SetAnsichtoptionen(Anzeigeoptionen)

      ZoomProzent.Value = CType(N, clsVorschauTreeViewNode).LetztZoomProzent
      CheckUnterschriftForm(N)
      ' Page changes are stored on the node again only from here on.
      blnSavePageChange = True
    ElseIf N.ProzentErledigt < 100 Then
      objVorschauThreads.StartThreadFürNode(N)
    End If
  End Sub


  ''' <summary>
  ''' Keeps the zoom box in step with zoom changes made inside the control; errors are ignored.
  ''' </summary>
  Private Sub LLView_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles LLView.Invalidated
    Try
      ZoomProzent.Value = LLView.GetZoom(combit.ListLabel25.LlZoomMode.Prozent)
    Catch ex As Exception
    End Try

  End Sub

  ''' <summary>
  ''' Shows the 1-based page, syncs the zoom box, stores page and zoom on the node whose Name equals
  ''' the loaded file unless NodeSelect is still loading, and re-evaluates the signature panel.
  ''' Setting AktSeite.Text raises AktSeite_TextChanged, which only moves the view if the page
  ''' differs, so no loop forms.
  ''' </summary>
  Private Sub LLView_PageChanged(ByVal sender As Object, ByVal e As combit.ListLabel25.ListLabelPreviewControl.PageChangedEventArgs) Handles LLView.PageChanged
    Dim N As clsVorschauTreeViewNode

    AktSeite.Text = e.NewIndex + 1
    Try
      ZoomProzent.Value = LLView.GetZoom(combit.ListLabel25.LlZoomMode.Prozent)
    Catch ex As Exception
    End Try
    Try
      N = CType(VorschauTree.Nodes.Find(LLView.FileName, True)(0), clsVorschauTreeViewNode)
      If blnSavePageChange Then
        N.LetzteGewählteSeite = e.NewIndex
        N.LetztZoomProzent = ZoomProzent.Value
      End If
      CheckUnterschriftForm(N)
    Catch ex As Exception
    End Try
  End Sub

#End Region
#Region "allgemeine Events"
  ''' <summary>
  ''' Creates the job queues and the selection collection once; they live as long as the form, so a
  ''' draining queue can keep accepting nodes.
  ''' </summary>
  Public Sub New()

    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    objColVorgängeFürDruck = New DruckErstellungJobs
    objColVorgängeFürMail = New MailErstellungJobs
    objColVorgängeFürPDFErstellung = New PDFErstellungJobs
    objColVorgängeFürEloArchivierung = New EloArchivierungJobs
    objColLetzteGewählteNodes = New Collection
    blnSavePageChange = True
    blnDruckAktiv = False
    blneMailAktiv = False
    blnPDFAktiv = False
    blnEloArchivierungAktiv = False
    blnDruckenEndLLAufrufen = False
  End Sub

  ''' <summary>
  ''' The signature panel opens only on the last page, where PageCount equals the 0-based
  ''' CurrentPage + 1 (4 pages, index 3), of a provider with MitUnterschrift and a signature form on
  ''' either the receiver or the provider; every other case collapses it.
  ''' </summary>
  Private Sub CheckUnterschriftForm(ByVal objN As clsVorschauTreeViewNode)
    objLastNodeFürUnterschrift = Nothing
    If LLView.PageCount = LLView.CurrentPage + 1 AndAlso objN.DruckDatenEmpfänger.DatenProvider.MitUnterschrift Then
      If (Not objN.DruckDatenEmpfänger.UnterschriftForm Is Nothing) _
      OrElse (Not objN.DruckDatenEmpfänger.DatenProvider.UnterschriftForm Is Nothing) Then
        objLastNodeFürUnterschrift = objN
        SplitContainerUnterschrift.Panel2Collapsed = False
      Else
        SplitContainerUnterschrift.Panel2Collapsed = True
      End If
    Else
      SplitContainerUnterschrift.Panel2Collapsed = True
    End If
  End Sub

  ''' <summary>
  ''' Typed pages are clamped to 1..PageCount and turned into a 0-based index, e.g. 7 in a 5-page
  ''' file gives 4 and 0 gives 0; the page is set only when it differs, and non-numeric text jumps
  ''' to the first page.
  ''' </summary>
  Private Sub AktSeite_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AktSeite.TextChanged
    If IsNumeric(AktSeite.Text) Then
      If Not LLView.CurrentPage = Math.Min(Math.Max(Val(AktSeite.Text), 1), LLView.PageCount) - 1 Then
        LLView.CurrentPage = Math.Min(Math.Max(Val(AktSeite.Text), 1), LLView.PageCount) - 1
      End If
    Else
      LLView.CurrentPage = 0
    End If
  End Sub

  ''' <summary>
  ''' After each zoom command the box is read back from the control, and its ValueChanged handler
  ''' applies that same percentage again.
  ''' </summary>
  Private Sub cmdEinsZuEins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEinsZuEins.Click
    LLView.ZoomReset()
    ZoomProzent.Value = LLView.GetZoom(combit.ListLabel25.LlZoomMode.Prozent)
  End Sub

  Private Sub cmdZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomIn.Click
    LLView.ZoomTimes2()
    ZoomProzent.Value = LLView.GetZoom(combit.ListLabel25.LlZoomMode.Prozent)
  End Sub

  Private Sub cmdZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomOut.Click
    LLView.ZoomRevert()
    ZoomProzent.Value = LLView.GetZoom(combit.ListLabel25.LlZoomMode.Prozent)
  End Sub

  Private Sub cmdErsteSeite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdErsteSeite.Click
    LLView.GotoFirst()
  End Sub

  Private Sub cmdLetzteSeite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLetzteSeite.Click
    LLView.GotoLast()
  End Sub

  Private Sub cmdSeiteZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSeiteZurück.Click
    LLView.GotoPrevious()
  End Sub

  Private Sub cmdSeiteVor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSeiteVor.Click
    LLView.GotoNext()
  End Sub

  Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Targets every top-level node whose provider allows PDF creation, not only the selected one.
  ''' </summary>
  Private Sub cmdPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPDF.Click
    objColLetzteGewählteNodes = New Collection
    For Each objN As clsVorschauTreeViewNode In VorschauTree.Nodes
      If (objN.DruckDatenEmpfänger.DatenProvider.VorschauAnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.PDFErstellen) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.PDFErstellen Then
        objColLetzteGewählteNodes.Add(objN)
      End If
    Next
    PDFsErstellen()
  End Sub

  ''' <summary>
  ''' DruckausgabeArtWählen of the first printable node decides for all nodes: bit 1 opens the
  ''' printer dialog and bit 2 the e-mail path, so 3 does both; cmdEmail_Click builds its own node
  ''' collection because DruckerWählen drained this one.
  ''' </summary>
  Private Sub cmdDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDrucken.Click
    Dim intDruckausgabeArt As Integer

    intDruckausgabeArt = -1
    objColLetzteGewählteNodes = New Collection

    For Each objN As clsVorschauTreeViewNode In VorschauTree.Nodes
      If (objN.DruckDatenEmpfänger.DatenProvider.VorschauAnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Drucken) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Drucken Then
        objColLetzteGewählteNodes.Add(objN)
        If intDruckausgabeArt = -1 Then
          intDruckausgabeArt = objN.DruckDatenEmpfänger.DatenProvider.DruckausgabeArtWählen
        End If
      End If
    Next
    If (intDruckausgabeArt And 1) = 1 Then
      DruckerWählen()
    End If
    If (intDruckausgabeArt And 2) = 2 Then
      cmdEmail_Click(sender, e)
    End If
  End Sub

  ''' <summary>
  ''' Collects top-level nodes with the eMailErstellen flag, replacing whatever the collection held.
  ''' </summary>
  Private Sub cmdEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmail.Click
    objColLetzteGewählteNodes = New Collection
    For Each objN As clsVorschauTreeViewNode In VorschauTree.Nodes
      If (objN.DruckDatenEmpfänger.DatenProvider.VorschauAnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.eMailErstellen) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.eMailErstellen Then
        objColLetzteGewählteNodes.Add(objN)
      End If
    Next
    eMailErstellen()
  End Sub

  ''' <summary>
  ''' After the settings dialog the thread limit is read again from the user registry value
  ''' DRKE_AnzahlThreads (default 2) and the zoom box is reset to the global zoom factor.
  ''' </summary>
  Private Sub cmdOptionen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOptionen.Click
    Dim objForm As frmEinstellungen
    objForm = New frmEinstellungen
    objForm.ShowDialog()
    objVorschauThreads.MaxThreads = Quatero.Basis.Registry.RegistryInt.GetSetting(Quatero.Basis.Registry.RegistrySection.User, "DRKE_AnzahlThreads", 2)
    ZoomProzent.Value = ProgVars.AnzeigeZoomFaktor
  End Sub

  ''' <summary>
  ''' Progress callback that may arrive from a worker thread; forwards to UpdateBar on the UI thread
  ''' and ignores failures once the window is gone.
  ''' </summary>
  Public Sub UpdateTreeNodeProgressBar(ByVal NodeName As String, ByVal ProzentErledigt As Short)
    Try
      Me.BeginInvoke(New clsLLDruckDatenEmpfänger.DelegateUpdateTreeNodeProgressbar(AddressOf UpdateBar), New Object() {NodeName, ProzentErledigt})
    Catch ex As Exception
    End Try

  End Sub

  ''' <summary>
  ''' Progress is shown by image index: 100 or more uses image 0, otherwise 2 + Round(percent *
  ''' 0.3), e.g. 50 gives 17 and 99 gives 32 because 29.7 rounds to 30.
  ''' </summary>
  Private Sub UpdateBar(ByVal NodeName As String, ByVal ProzentErledigt As Short)
    Dim objNode As clsVorschauTreeViewNode

    objNode = CType(VorschauTree.Nodes.Find(NodeName, True)(0), clsVorschauTreeViewNode)
    If objNode.Name = NodeName Then
      If ProzentErledigt >= 100 Then
        objNode.ProzentErledigt = 100
        objNode.ImageIndex = 0
        objNode.SelectedImageIndex = 0
      Else
        objNode.ProzentErledigt = ProzentErledigt
        objNode.ImageIndex = 2 + Math.Round(objNode.ProzentErledigt * 0.3)
        objNode.SelectedImageIndex = objNode.ImageIndex
      End If
    End If
  End Sub

  ''' <summary>
  ''' Posted from FormClosing: unloads the preview file, stops all rendering threads, drops the
  ''' thread manager so later completions skip it, then notifies the owner.
  ''' </summary>
  Private Sub EndThreads()
    LLView.FileName = ""
    objVorschauThreads.EndThreads()
    objVorschauThreads = Nothing
    If Not IsNothing(CallBackVorschauGeschlossen) Then
      Try
        CallBackVorschauGeschlossen.Invoke()
      Catch ex As Exception
      End Try

    End If
  End Sub


  ''' <summary>
  ''' Saves window position and size, then posts EndThreads instead of calling it, so it runs after
  ''' the closing message has been handled.
  ''' </summary>
  Private Sub frmLLPreview_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Dim objEndCallBack As DelegateAbortThreads

    objEndCallBack = AddressOf EndThreads
    UtilForm.SaveWindow(Me, UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize)


    Me.BeginInvoke(objEndCallBack)

  End Sub

  ''' <summary>
  ''' Uploads only to Craftnote by creating PDFs with SendenAn_Craftnote set.
  ''' </summary>
  Private Sub AnCraftnoteSenden()
    PDFsErstellen(False, True)
  End Sub

  Private Sub AnMemoMeisterSenden()
    PDFsErstellen(True, False)
  End Sub

  ''' <summary>
  ''' Plain PDF creation with neither send flag.
  ''' </summary>
  Private Sub PDFsErstellen()
    PDFsErstellen(False, False)
  End Sub


  ''' <summary>
  ''' Opens a session on the first node's receiver, saves parameters for every selected node, closes
  ''' the session, unloads the view and moves the nodes into the PDF queue. The send flags are
  ''' applied only when the queue is idle; a draining queue keeps the flags it started with.
  ''' </summary>
  Private Sub PDFsErstellen(SendenAnMemoMeister As Boolean, SendenAnCraftnote As Boolean)
    Dim strAktDateiname As String
    Dim objDEmpfänger As clsLLDruckDatenEmpfänger

    If objColLetzteGewählteNodes.Count > 0 Then
      strAktDateiname = LLView.FileName
      objDEmpfänger = CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger
      objDEmpfänger.StartLL()

      ' Every receiver is given the first selected node, not its own, as the argument to
      ' EingabeParameterSpeichern.
      For Each [oN] As clsVorschauTreeViewNode In objColLetzteGewählteNodes
        'Die Parameter können vom Projekteinarbeiter im Vorschaudialog geändert werden
        'Abspeicherung der geänderten Parameter für Ausgabe:
        [oN].DruckDatenEmpfänger.EingabeParameterSpeichern(CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode))
      Next

      objDEmpfänger.EndLL()

      LLView.FileName = ""


      ' Only the first node's receiver has its printed-job list reset before queueing.
      CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger.InitGedruckteVorgänge()

      Do While objColLetzteGewählteNodes.Count > 0
        objColVorgängeFürPDFErstellung.Add(CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode))
        objColLetzteGewählteNodes.Remove(1)
      Loop

      If Not objColVorgängeFürPDFErstellung.JobVerarbeitungAktiv Then
        objColVorgängeFürPDFErstellung.SendenAn_MemoMeister = SendenAnMemoMeister
        objColVorgängeFürPDFErstellung.SendenAn_Craftnote = SendenAnCraftnote
        objColVorgängeFürPDFErstellung.VerarbeiteOffeneJobs()
      End If

      ' After the queue ran, or was found already running, the provider's LL reference is cleared
      ' and the previously shown file reloaded.
      objDEmpfänger.DatenProvider.LL = Nothing
      LLView.FileName = strAktDateiname
    End If
  End Sub

  ''' <summary>
  ''' Exports the first selected node's provider data to Excel with the Formatdatei of the first
  ''' export row found for its FormNummer and VorlageNr with type 1; with no row the format file
  ''' name stays empty. Errors are swallowed and the completion message shows regardless.
  ''' </summary>
  Private Sub DatenExportieren()
    Dim objDTExport As tblAuftrag_Formular_Export.Auftrag_Formular_ExportDataTable
    Dim objDEmpfänger As clsLLDruckDatenEmpfänger
    Dim objExcelDEmpfänger As clsExcelDruckDatenEmpfänger
    Dim strFormatdateiname As String


    If objColLetzteGewählteNodes.Count > 0 Then
      objExcelDEmpfänger = New clsExcelDruckDatenEmpfänger
      strFormatdateiname = ""
      objDEmpfänger = CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger
      Try
        Me.Cursor = Cursors.WaitCursor
        Dim objFormulareExport As New tblAuftrag_Formular_ExportTableAdapters.Auftrag_Formular_ExportTableAdapter
        objDTExport = objFormulareExport.GetDataByStatus_Vorlage_ExportTyp(objDEmpfänger.DatenProvider.FormNummer, objDEmpfänger.DatenProvider.VorlageNr, 1)
        objFormulareExport = Nothing

        If objDTExport.Rows.Count > 0 Then
          strFormatdateiname = Quatero.Basis.Datentypen.UtilString.NZ(objDTExport.Rows(0)("Formatdatei"))
        End If
        objExcelDEmpfänger.StartExport(objDEmpfänger.DatenProvider, strFormatdateiname)
      Catch ex As Exception

      End Try
      Me.Cursor = Cursors.Default

      MsgBox("Excel Export abgeschlossen.", MsgBoxStyle.OkOnly, "Excel Export")
    End If
  End Sub

  ''' <summary>
  ''' Walks N's subtree recursively and stores Zoom on each preview-file node; other nodes are only
  ''' walked through.
  ''' </summary>
  Private Sub SetVorschauZoom(ByVal N As clsVorschauTreeViewNode, ByVal Zoom As Double)
    If N.IsVorschaudatei Then N.LetztZoomProzent = Zoom
    For Each [oN] As clsVorschauTreeViewNode In N.Nodes
      SetVorschauZoom([oN], Zoom)
    Next
  End Sub

  ''' <summary>
  ''' The typed zoom becomes the global default only above 5 percent, e.g. 5 is not saved but is
  ''' still applied to every preview node, so switching files keeps the value.
  ''' </summary>
  Private Sub ZoomProzent_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomProzent.LostFocus
    Dim N As clsVorschauTreeViewNode


    Try
      If CInt(ZoomProzent.Value) > 5 Then
        ProgVars.AnzeigeZoomFaktor = CInt(ZoomProzent.Value)
      End If
    Catch ex As Exception

    End Try
    Try
      For Each N In VorschauTree.Nodes
        SetVorschauZoom(N, CDbl(ZoomProzent.Value))
      Next
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Every change to the zoom box, typed or set from code, is applied to the control.
  ''' </summary>
  Private Sub ZoomProzent_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomProzent.ValueChanged
    LLView.SetZoom(combit.ListLabel25.LlZoomMode.Prozent, ZoomProzent.Value)
  End Sub

  ''' <summary>
  ''' Initial zoom comes from the user registry value DRKE_AnzeigeDefaultZoomProz (default 100)
  ''' before the saved window placement is restored.
  ''' </summary>
  Private Sub frmLLPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ZoomProzent.Value = Quatero.Basis.Registry.RegistryInt.GetSetting(Quatero.Basis.Registry.RegistrySection.User, "DRKE_AnzeigeDefaultZoomProz", 100)
    UtilForm.RestoreWindow(Me)
  End Sub

  ''' <summary>
  ''' A right-click builds a new popup for the clicked node. A PDF node only offers showing it in
  ''' Explorer; for other nodes a menu item appears per provider flag, and each menu action then
  ''' works on the single entry put into objColLetzteGewählteNodes.
  ''' </summary>
  Private Sub VorschauTree_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles VorschauTree.NodeMouseClick
    Dim objPopUp As Quatero.Basis.Forms.PopUp
    Dim objVorschauN As clsVorschauTreeViewNode


    If e.Button = Windows.Forms.MouseButtons.Right Then
      objColLetzteGewählteNodes = New Collection
      objPopUp = New Quatero.Basis.Forms.PopUp(Me)
      objVorschauN = CType(e.Node, clsVorschauTreeViewNode)

      If objVorschauN.IsPDFDatei Then
        objColLetzteGewählteNodes.Add(e.Node)
        objPopUp.AddItem("Im Explorer anzeigen", AddressOf PDFInExplorerAnzeigen)
      Else
        ' A leaf such as a preview file node stands for its parent header node; a node with
        ' children is used itself.
        If e.Node.Nodes.Count = 0 Then
          objColLetzteGewählteNodes.Add(e.Node.Parent)
        Else
          objColLetzteGewählteNodes.Add(e.Node)
        End If
        ' A printer dialog opened from this menu uses the clicked node's form and template.
        intFormNrFürDruckerwahl = objVorschauN.DruckDatenEmpfänger.intFormNummer
        intVorlageNrFürDruckerwahl = objVorschauN.DruckDatenEmpfänger.intVorlageNr

        'Erstellen des neuen PopupMenüs
        If (objVorschauN.DruckDatenEmpfänger.DatenProvider.VorschauAnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Drucken) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Drucken Then
          objPopUp.AddItem("Drucken", "Drucken", AddressOf DruckerWählen)
        End If
        If (objVorschauN.DruckDatenEmpfänger.DatenProvider.VorschauAnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.PDFErstellen) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.PDFErstellen Then
          objPopUp.AddItem("PDF erstellen", "PDF", AddressOf PDFsErstellen)
        End If

        If App.Globals.MemoMeisterAktiv AndAlso TypeOf (objVorschauN.DruckDatenEmpfänger.DatenProvider) Is quatero.Druckengine.Interfaces.IMemoMeisterQuelle AndAlso CType(objVorschauN.DruckDatenEmpfänger.DatenProvider, quatero.Druckengine.Interfaces.IMemoMeisterQuelle).MemoMeisterDatenVorhanden Then
          objPopUp.AddItem("an MemoMeister senden", "", AddressOf AnMemoMeisterSenden)
        End If

        If App.Globals.CraftnoteAktiv AndAlso TypeOf (objVorschauN.DruckDatenEmpfänger.DatenProvider) Is quatero.Druckengine.Interfaces.ICraftnoteQuelle AndAlso CType(objVorschauN.DruckDatenEmpfänger.DatenProvider, quatero.Druckengine.Interfaces.ICraftnoteQuelle).CraftDatenVorhanden Then
          objPopUp.AddItem("an Craftnote senden", "", AddressOf AnCraftnoteSenden)
        End If


        ' The Speichern flag controls both the save item and the Excel export item.
        If (objVorschauN.DruckDatenEmpfänger.DatenProvider.VorschauAnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Speichern) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Speichern Then
          objPopUp.AddItem("Speichern", "Speichern", AddressOf LLDruckauswahl)
        End If
        If (objVorschauN.DruckDatenEmpfänger.DatenProvider.VorschauAnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Speichern) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.Speichern Then
          objPopUp.AddItem("Excel Export", "Excel", AddressOf DatenExportieren)
        End If
        If (objVorschauN.DruckDatenEmpfänger.DatenProvider.VorschauAnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.eMailErstellen) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.eMailErstellen Then
          ' E-mail needs the flag and PDFMailMöglich in the template's tray info.
          If objVorschauN.DruckDatenEmpfänger.VorlageSchachtInfo.PDFMailMöglich Then
            objPopUp.AddItem("eMail", "E-Mail", AddressOf eMailErstellen)
          End If
        End If
        ' ELO archiving depends on the user registry switch blnArchivierung, not on the provider
        ' flags.
        If Quatero.Basis.Registry.RegistryBool.GetSetting(Quatero.Basis.Registry.RegistrySection.User, "blnArchivierung", False) Then
          objPopUp.AddItem("ELO Archivierung", "ELOArchivieren", AddressOf EloArchivieren)
        End If
        If objVorschauN.DruckDatenEmpfänger.DatenProvider.DruckeinstellungenAusVorschauÄnderbar Then
          objPopUp.AddItem("Druckoptionen", "Einstellungen", AddressOf DruckeinstellungenÄndern)
        End If

      End If
      objPopUp.Show()
    End If
  End Sub

  ''' <summary>
  ''' Acts only when exactly one node is selected: saves its parameters inside a session, unloads
  ''' the view, resets printed jobs, calls ErstelleVorschauDatei with the shown file name, then
  ''' reloads it. cmdSpeichern_Click passes all top-level nodes, which SetAnsichtoptionen only
  ''' allows when there is one.
  ''' </summary>
  Private Sub LLDruckauswahl()
    Dim strAktDateiname As String
    Dim objDEmpfänger As clsLLDruckDatenEmpfänger
    Dim objN As clsVorschauTreeViewNode

    If objColLetzteGewählteNodes.Count = 1 Then
      strAktDateiname = LLView.FileName
      objDEmpfänger = CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger
      objDEmpfänger.StartLL()
      objDEmpfänger.EingabeParameterSpeichern(CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode))

      LLView.FileName = ""

      objN = CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode)
      objN.DruckDatenEmpfänger.InitGedruckteVorgänge()

      objN.DruckDatenEmpfänger.ErstelleVorschauDatei(1, strAktDateiname, False, False, False, True)
      objDEmpfänger.EndLL()
      LLView.FileName = strAktDateiname
    End If
  End Sub

  ''' <summary>
  ''' Delegates to the provider for exactly one selected node; none or several do nothing.
  ''' </summary>
  Private Sub DruckeinstellungenÄndern()
    Dim objDEmpfänger As clsLLDruckDatenEmpfänger
    Dim objN As clsVorschauTreeViewNode

    If objColLetzteGewählteNodes.Count = 1 Then
      objN = CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode)
      objDEmpfänger = objN.DruckDatenEmpfänger
      objDEmpfänger.DatenProvider.DruckeinstellungenÄndern()
    End If
  End Sub

  ''' <summary>
  ''' EndLL comes after VerarbeiteOffeneJobs, so the session stays open while an idle queue runs; if
  ''' the queue is already draining, the nodes are added and the session closes at once. The view is
  ''' not unloaded here.
  ''' </summary>
  Private Sub EloArchivieren()
    Dim objDEmpfänger As clsLLDruckDatenEmpfänger

    If objColLetzteGewählteNodes.Count > 0 Then
      objDEmpfänger = CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger
      objDEmpfänger.StartLL()
      CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger.EingabeParameterSpeichern(CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode))
      Do While objColLetzteGewählteNodes.Count > 0
        objColVorgängeFürEloArchivierung.Add(CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode))
        objColLetzteGewählteNodes.Remove(1)
      Loop
      If Not objColVorgängeFürEloArchivierung.JobVerarbeitungAktiv Then
        objColVorgängeFürEloArchivierung.VerarbeiteOffeneJobs()
      End If
      objDEmpfänger.EndLL()
    End If
  End Sub

  ''' <summary>
  ''' Saves parameters for the first node only, unloads the view, queues all selected nodes for
  ''' mail, and ends the session and reloads the view after the queue ran or was found already
  ''' running.
  ''' </summary>
  Private Sub eMailErstellen()
    Dim strAktDateiname As String
    Dim objDEmpfänger As clsLLDruckDatenEmpfänger

    If objColLetzteGewählteNodes.Count > 0 Then
      strAktDateiname = LLView.FileName
      objDEmpfänger = CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger
      objDEmpfänger.StartLL()
      CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger.EingabeParameterSpeichern(CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode))

      LLView.FileName = ""

      CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode).DruckDatenEmpfänger.InitGedruckteVorgänge()

      Do While objColLetzteGewählteNodes.Count > 0
        objColVorgängeFürMail.Add(CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode))
        objColLetzteGewählteNodes.Remove(1)
      Loop
      If Not objColVorgängeFürMail.JobVerarbeitungAktiv Then
        objColVorgängeFürMail.VerarbeiteOffeneJobs()
      End If
      objDEmpfänger.EndLL()
      LLView.FileName = strAktDateiname
    End If
  End Sub


  ''' <summary>
  ''' Opens Explorer with the PDF selected; the path is quoted so spaces survive, and errors are
  ''' shown in a message box.
  ''' </summary>
  Private Sub PDFInExplorerAnzeigen()
    Dim objN As clsVorschauTreeViewNode

    Try
      objN = CType(objColLetzteGewählteNodes.Item(1), clsVorschauTreeViewNode)
      ProgVars.AddDebug(TypDebugMeldungsArt.Info, ">>PDF in Explorer anzeigen")
      If Not objN Is Nothing Then
        Shell("explorer /e,/select,""" & objN.PDFDateiname & """", AppWinStyle.NormalFocus)
      End If
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
    ProgVars.AddDebug(TypDebugMeldungsArt.Info, "PDF in Explorer anzeigen>>")
  End Sub

  ''' <summary>
  ''' Escape closes the window like the exit button.
  ''' </summary>
  Private Sub frmLLPreview_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Windows.Forms.Keys.Escape Then
      Me.Close()
    End If
  End Sub
#End Region

  ''' <summary>
  ''' Collects all top-level nodes; LLDruckauswahl acts only when that is exactly one.
  ''' </summary>
  Private Sub cmdSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpeichern.Click
    objColLetzteGewählteNodes = New Collection
    For Each objN As clsVorschauTreeViewNode In VorschauTree.Nodes
      objColLetzteGewählteNodes.Add(objN)
    Next
    LLDruckauswahl()
  End Sub

  ''' <summary>
  ''' Double-clicking a PDF node opens the file with its associated program.
  ''' </summary>
  Private Sub VorschauTree_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles VorschauTree.NodeMouseDoubleClick
    Dim objN As clsVorschauTreeViewNode
    objN = CType(e.Node, clsVorschauTreeViewNode)
    If objN.IsPDFDatei Then
      Process.Start(objN.PDFDateiname)
    End If
  End Sub

  ''' <summary>
  ''' Toggles the tree panel; the button shows &gt;&gt;&gt; while the panel is collapsed.
  ''' </summary>
  Private Sub cmdShowTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowTree.Click
    SplitContainer3.Panel1Collapsed = Not SplitContainer3.Panel1Collapsed
    cmdShowTree.Text = IIf(SplitContainer3.Panel1Collapsed, ">>>", "<<<")
  End Sub

  ''' <summary>
  ''' Does something only after CheckUnterschriftForm chose a node, that is while a
  ''' signature-enabled last page is shown.
  ''' </summary>
  Private Sub cmdUnterschrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnterschrift.Click
    If Not objLastNodeFürUnterschrift Is Nothing Then
      objLastNodeFürUnterschrift.DruckDatenEmpfänger.ShowUnterschriftForm()
    End If
  End Sub


  ''' <summary>
  ''' Creates PDFs for every PDF-capable top-level node with both send flags set, so each PDF goes
  ''' to CheckDigitaleProjektmappeUpload when the queue is idle.
  ''' </summary>
  Private Sub cmdDigitaleBaumappe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDigitaleBaumappe.Click
    objColLetzteGewählteNodes = New Collection
    For Each objN As clsVorschauTreeViewNode In VorschauTree.Nodes
      If (objN.DruckDatenEmpfänger.DatenProvider.VorschauAnsichtOptionen And quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.PDFErstellen) = quatero.Druckengine.Interfaces.Datentypen.TypPreviewAnzeigeOptionen.PDFErstellen Then
        objColLetzteGewählteNodes.Add(objN)
      End If
    Next
    PDFsErstellen(True, True)
  End Sub

#Region "Jobs"

  ''' <summary>
  ''' Queue of tree nodes worked off one at a time by VerarbeiteOffeneJobs behind an info window
  ''' with a cancel button. Subclasses supply the per-node action in VerarbeiteJob and the label in
  ''' InfoText_Art.
  ''' </summary>
  Private MustInherit Class JobStack
    Private objColNodeJobs As Collection
    Friend objInfoForm As frmInfoFenster

    Public MustOverride Function InfoText_Art() As String

    Protected Sub New()
      objColNodeJobs = New Collection
      StapelVerarbeitungAbbrechen = False
    End Sub

    ''' <summary>
    ''' True while the drain loop runs; the form adds nodes and calls VerarbeiteOffeneJobs only when
    ''' this is False.
    ''' </summary>
    Public Property JobVerarbeitungAktiv As Boolean

    ''' <summary>
    ''' Set by the cancel button and checked before each node, so the current job finishes and the
    ''' remaining nodes stay queued for the next run.
    ''' </summary>
    Public Property StapelVerarbeitungAbbrechen As Boolean

    Private Sub StapelVerrarbeitungAbbruchClick(ByVal sender As Object, ByVal e As System.EventArgs)
      StapelVerarbeitungAbbrechen = True
    End Sub

    Private Sub InfoFensterClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
    End Sub

    ''' <summary>
    ''' When the info window closes, its handlers are detached and the reference dropped;
    ''' VerarbeiteJob checks for Nothing before writing to it.
    ''' </summary>
    Private Sub InfoFensterClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
      RemoveHandler objInfoForm.cmdCancel.Click, AddressOf StapelVerrarbeitungAbbruchClick
      RemoveHandler objInfoForm.FormClosing, AddressOf InfoFensterClosing
      RemoveHandler objInfoForm.FormClosed, AddressOf InfoFensterClosed
      objInfoForm = Nothing
    End Sub

    Public Function Count() As Integer
      Return objColNodeJobs.Count
    End Function

    Public Function Item(ByVal Index As Integer) As clsVorschauTreeViewNode
      Return CType(objColNodeJobs.Item(Index), clsVorschauTreeViewNode)
    End Function

    Public Sub Add(ByVal N As clsVorschauTreeViewNode)
      objColNodeJobs.Add(N)
    End Sub

    Public Sub Remove(ByVal Index As Integer)
      objColNodeJobs.Remove(Index)
    End Sub

    ''' <summary>
    ''' Shows the info window, raises the start event with the whole queue, then processes the front
    ''' node until the queue is empty or cancel is set. A job that throws is removed without being
    ''' recorded as done, and the end event gets only the nodes that succeeded.
    ''' </summary>
    Public Sub VerarbeiteOffeneJobs()
      Dim N As clsVorschauTreeViewNode
      Dim objColErledigt As New Collection

      If objColNodeJobs.Count > 0 Then
        If objInfoForm Is Nothing Then
          objInfoForm = New frmInfoFenster
          AddHandler objInfoForm.cmdCancel.Click, AddressOf StapelVerrarbeitungAbbruchClick
          AddHandler objInfoForm.FormClosing, AddressOf InfoFensterClosing
          AddHandler objInfoForm.FormClosed, AddressOf InfoFensterClosed
        End If
        objInfoForm.Show()
        StapelVerarbeitungAbbrechen = False
        ' DoEvents lets the window paint and lets clicks be handled, including cancel and new Add
        ' calls from the form, whose nodes join this same loop.
        Application.DoEvents()

        N = CType(objColNodeJobs.Item(1), clsVorschauTreeViewNode)
        N.DruckDatenEmpfänger.DatenProvider.DruckMaster.RaiseEvent_StartAusdrucke(objColNodeJobs)
        JobVerarbeitungAktiv = True
        ' Count is read again each pass, so nodes added while a job runs are processed too.
        Do While objColNodeJobs.Count > 0 And Not StapelVerarbeitungAbbrechen
          N = CType(objColNodeJobs.Item(1), clsVorschauTreeViewNode)
          Try
            AddHandler N.DruckDatenEmpfänger.PDFDateiErstellt, AddressOf CallBackPDFErstellt
            If objInfoForm IsNot Nothing AndAlso Not objInfoForm.Visible Then objInfoForm.Visible = True
            VerarbeiteJob(N)
            objColErledigt.Add(N)
            RemoveHandler N.DruckDatenEmpfänger.PDFDateiErstellt, AddressOf CallBackPDFErstellt
          Catch ex As Exception
          End Try
          ' Removal is always of index 1, even after a failure, so one failing node cannot stall
          ' the queue.
          objColNodeJobs.Remove(1)
        Loop
        JobVerarbeitungAktiv = False
        objInfoForm.Close()
        objInfoForm = Nothing
        ' The end event is raised through the DruckMaster of the last node taken.
        If N IsNot Nothing Then
          N.DruckDatenEmpfänger.DatenProvider.DruckMaster.RaiseEvent_EndeAusdruckeErstellt(objColErledigt)
        End If
      End If
    End Sub

    ''' <summary>
    ''' Hides the info window when the current receiver reports a written PDF; the loop shows it
    ''' again before the next job.
    ''' </summary>
    Private Sub CallBackPDFErstellt(ByVal Dateiname As String, ByVal DatenProvider As clsBaseLLDatenProvider)
      If objInfoForm IsNot Nothing Then objInfoForm.Visible = False
    End Sub

    ''' <summary>
    ''' Writes the kind, the node's AusgabeBezeichnung and läuft into the info window; subclasses
    ''' call this first and then do their own work.
    ''' </summary>
    Public Overridable Sub VerarbeiteJob(ByVal N As clsVorschauTreeViewNode)
      If Not IsNothing(objInfoForm) Then
        objInfoForm.SetInfoText(InfoText_Art() & vbCrLf & N.DruckDatenEmpfänger.AusgabeBezeichnung & vbCrLf & "läuft")
        Application.DoEvents()
      End If
    End Sub
  End Class

  Private Class DruckErstellungJobs
    Inherits JobStack

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Hands the info window to the receiver and sends its preview file to the printer with the
    ''' range set in DruckeMitSchachteinstellung.
    ''' </summary>
    Public Overrides Sub VerarbeiteJob(ByVal N As clsVorschauTreeViewNode)
      MyBase.VerarbeiteJob(N)
      N.DruckDatenEmpfänger.InfoForm = objInfoForm
      N.DruckDatenEmpfänger.VorschauDateiAnDrucker(N.DruckDatenEmpfänger.DruckEingrenzungen.VonExemplar, N.DruckDatenEmpfänger.DruckEingrenzungen.AnzahlKopienManuell)
    End Sub

    Public Overrides Function InfoText_Art() As String
      Return "Druckausgabe"
    End Function
  End Class

  Private Class VorgängeSpeichernJobs
    Inherits JobStack

    Public Sub New()
    End Sub

    Public Overrides Function InfoText_Art() As String
      Return "Ausgabe"
    End Function

    ''' <summary>
    ''' Outputs the preview file through VorschauDateiÜberLLAusgeben with the node's range, passing
    ''' the info window to the receiver.
    ''' </summary>
    Public Overrides Sub VerarbeiteJob(ByVal N As clsVorschauTreeViewNode)
      MyBase.VerarbeiteJob(N)
      N.DruckDatenEmpfänger.InfoForm = objInfoForm
      N.DruckDatenEmpfänger.VorschauDateiÜberLLAusgeben(N.DruckDatenEmpfänger.DruckEingrenzungen.VonExemplar, N.DruckDatenEmpfänger.DruckEingrenzungen.AnzahlKopienManuell)
    End Sub
  End Class

  Private Class PDFErstellungJobs
    Inherits JobStack

    Public Property SendenAn_MemoMeister As Boolean

    Public Property SendenAn_Craftnote As Boolean

    ''' <summary>
    ''' Creates one PDF per node; on success it reuses a child named PDFDatei or adds one with the
    ''' PDF image, and passes the file to CheckDigitaleProjektmappeUpload when either send flag is
    ''' set.
    ''' </summary>
    Public Overrides Sub VerarbeiteJob(ByVal N As clsVorschauTreeViewNode)
      Dim strDateiname As String
      Dim objPlatzhalter As New clsPlatzhalterErsetzen
      Dim objPDFNode As clsVorschauTreeViewNode = Nothing

      MyBase.VerarbeiteJob(N)
      strDateiname = N.DruckDatenEmpfänger.CreatePDFDateiname()
      If N.DruckDatenEmpfänger.ErstellePDF(strDateiname, True) Then
        ' From here the name reported by Dateiname_ErstelltePDF is used, not the requested one.
        strDateiname = N.DruckDatenEmpfänger.Dateiname_ErstelltePDF
        Try
          ' A PDF child is searched only when the node has more than one child; Find returning no
          ' match makes (0) throw, which leaves objPDFNode Nothing.
          If N.Nodes.Count > 1 Then objPDFNode = CType(N.Nodes.Find("PDFDatei", True)(0), clsVorschauTreeViewNode)
        Catch ex As Exception
        End Try
        N.DruckDatenEmpfänger.DatenProvider.PDFErstellt = True
        If IsNothing(objPDFNode) Then
          objPDFNode = New clsVorschauTreeViewNode(strDateiname)
          objPDFNode.ProzentErledigt = 100
          objPDFNode.Name = "PDFDatei"
          objPDFNode.PDFDateiname = strDateiname
          N.Nodes.Add(objPDFNode)
          If Not N.IsExpanded Then N.Expand()
          objPDFNode.ImageKey = "PDF"
          objPDFNode.SelectedImageKey = "PDF"
        End If
        If SendenAn_Craftnote OrElse SendenAn_MemoMeister Then
          N.DruckDatenEmpfänger.DatenProvider.CheckDigitaleProjektmappeUpload(strDateiname)
        End If
      End If
    End Sub

    Public Overrides Function InfoText_Art() As String
      Return "PDF Erstellung"
    End Function

    Public Sub New()
    End Sub
  End Class

  Private Class MailErstellungJobs
    Inherits JobStack

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Picks the PDF name from PDFArchivdateiMailVersand, then DefaultPDFDateinameFürMail, then
    ''' PDFArchivdatei; if all are empty no mail is made. Otherwise the name is resolved,
    ''' placeholders replaced, the PDF written or swapped for the ZUGFeRD file, and the mail client
    ''' opened with subject, text and attachment.
    ''' </summary>
    Public Overrides Sub VerarbeiteJob(ByVal N As clsVorschauTreeViewNode)
      Dim objPlatzhalter As New clsPlatzhalterErsetzen
      Dim strDateiname As String
      Dim strMailText As String
      Dim objMailClient As Quatero.Basis.clsBaseMailEmpfänger = Nothing

      MyBase.VerarbeiteJob(N)
      strDateiname = N.DruckDatenEmpfänger.SchachteinstellungenFürAusdruck.PDFArchivdateiMailVersand
      ' The first fallback tests only for empty; the second also treats whitespace as empty.
      If IsNothing(strDateiname) OrElse strDateiname = "" Then
        strDateiname = N.DruckDatenEmpfänger.DatenProvider.DefaultPDFDateinameFürMail()
      End If
      If IsNothing(strDateiname) OrElse strDateiname.Trim = "" Then
        strDateiname = N.DruckDatenEmpfänger.SchachteinstellungenFürAusdruck.PDFArchivdatei
      End If
      If strDateiname <> "" Then
        strDateiname = ProgVars.GetDateinameAllgemein(strDateiname)
        objPlatzhalter.InitVariablen()
        objPlatzhalter.CreateFileName = True
        objPlatzhalter.VariablenFürDateinameerzeugung = True
        N.DruckDatenEmpfänger.DatenProvider.DruckVariablenDefinieren(objPlatzhalter, False)
        strDateiname = objPlatzhalter.PlatzhalterErsetzen(strDateiname)
        Try
          ' MkDir fails when the folder already exists; that is ignored.
          MkDir(UtilString.GetPathName(strDateiname))
        Catch ex As Exception
        End Try
        N.DruckDatenEmpfänger.ErstellePDF(strDateiname)
        strDateiname = N.DruckDatenEmpfänger.Dateiname_ErstelltePDF
        If N.DruckDatenEmpfänger.DatenProvider.ZUGFeRD_XML_MitPDF_Erstellen Then
          ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "Aufruf ZUGFeRD Datei erstellen")
          N.DruckDatenEmpfänger.DatenProvider.ZUGFeRD_XML_MitPDF_Dateiname = N.DruckDatenEmpfänger.DatenProvider.GetZUGFeRDXMLDatei(ProgVars, strDateiname)
          strDateiname = N.DruckDatenEmpfänger.DatenProvider.ZUGFeRD_XML_MitPDF_Dateiname
        End If
        N.DruckDatenEmpfänger.DatenProvider.eMailErstellt = True
        ' CreateFileName is switched off before subject and text are filled, unlike for the file
        ' name above.
        objPlatzhalter.CreateFileName = False
        Try
          objMailClient = ProgVars.StartEmailClient()
        Catch ex As Exception
        End Try
        ' An empty template text becomes a single space instead of an empty body.
        If N.DruckDatenEmpfänger.SchachteinstellungenFürAusdruck.PDFMailText = "" Then
          strMailText = " "
        Else
          strMailText = objPlatzhalter.PlatzhalterErsetzen(N.DruckDatenEmpfänger.SchachteinstellungenFürAusdruck.PDFMailText)
        End If
        Try
          ' If starting the mail client failed, objMailClient is Nothing and this call throws,
          ' which the message box reports.
          objMailClient.EditMail(objPlatzhalter.PlatzhalterErsetzen(N.DruckDatenEmpfänger.SchachteinstellungenFürAusdruck.PDFMailBetreff), N.DruckDatenEmpfänger.DatenProvider.eMailEmpfänger, New String() {""}, New String() {""}, strMailText, New String() {strDateiname})
        Catch ex As Exception
          MsgBox("Fehler bei Start des eMail Programms: " & ex.Message)
        End Try
        ' With MailWieAusdruckBehandeln the mail counts as printed; ELO archiving is triggered
        ' here only when PDFs are not already treated like printouts.
        If ProgVars.MailWieAusdruckBehandeln Then
          If Not ProgVars.PDFWieAusdruckBehandeln Then N.DruckDatenEmpfänger.CheckELOArchivierung()
          N.DruckDatenEmpfänger.DatenProvider.VorgangGedruckt = True
        End If
      End If
    End Sub

    Public Overrides Function InfoText_Art() As String
      Return "eMail Erstellung"
    End Function
  End Class

  Private Class EloArchivierungJobs
    Inherits JobStack

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Runs StartEloArchivierung on the node's receiver after the info text is set.
    ''' </summary>
    Public Overrides Sub VerarbeiteJob(ByVal N As clsVorschauTreeViewNode)
      Dim objPlatzhalter As New clsPlatzhalterErsetzen
      MyBase.VerarbeiteJob(N)
      N.DruckDatenEmpfänger.StartEloArchivierung()
    End Sub

    Public Overrides Function InfoText_Art() As String
      Return "ELO Archivierung"
    End Function
  End Class

  ''' <summary>
  ''' Signature of EndThreads as posted from FormClosing.
  ''' </summary>
  Public Delegate Sub DelegateAbortThreads()
  ''' <summary>
  ''' Signature used to post VorschauFertigErstellt to the UI thread.
  ''' </summary>
  Public Delegate Sub DelegateVorschaudateiErstellt(ByVal ThreadKey As String, ByVal VorschauDateiname As String)

#End Region

#Region "Objekte Latebound"
  Public Delegate Sub DelegateBeforeStartVorschauThread(ByVal V As clsFormTypVorschauDateien)
#End Region
End Class
