' Runs a staged project-order search for this form through SQL Server stored procedures and fills
' its status combo boxes, each headed by a 'beliebig' entry with value -1. A search starts the
' address-data and header-data procedures asynchronously; the header search waits while the
' background init procedure runs and is then launched from the init callback through a stored
' delegate and stored parameters. Each completion callback clears its activity flag and calls
' CheckTeilsuchenBeendet. Once no part is still running, that method merges the results, shows
' them on the UI thread and starts a second stage over older data. blnSucheStep2 decides whether a
' merge ends the first stage or the second.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank


Partial Public Class frmProjektauftragSuchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private blnOnLoadSuche As Boolean = True
    Private lngLastAdrMarker(4) As Integer
    Private blnFilterChanged As Boolean = False
    Private strRegKeyFürSpeicherung As String = "ProjektSuche"
    Private objColVorgangDetails As New Collection
    ''' <summary>
    ''' Set just before the second-stage searches start, so the next merge in CheckTeilsuchenBeendet
    ''' shows step-2 results instead of starting another round.
    ''' </summary>
    Private blnSucheStep2 As Boolean = False

    ''' <summary>
    ''' Builds a bit mask from the tree by recursing into the next sibling and the first child of
    ''' each node, so the whole subtree is visited. A node adds bit 2^(Tag-1) only if its Tag is not
    ''' empty, it is checked and FilterNodes occurs in its Name. For example, checked tags "1" and
    ''' "3" give 1 Or 4 = 5. Duplicate tags set the same bit once, and a Nothing node adds 0.
    ''' </summary>
    Private Function GetEingrenzung(ByVal Node As TreeNode, ByVal FilterNodes As String) As Integer
        If Not IsNothing(Node) Then
            If Node.Tag <> "" Then
                If Node.Nodes.Count > 0 Then
                    If Node.Checked And InStr(Node.Name, FilterNodes) > 0 Then
                        ' Or-combines this node's bit with the results of its siblings and its
                        ' children.
                        Return 2 ^ (Val(Node.Tag) - 1) Or GetEingrenzung(Node.NextNode, FilterNodes) Or GetEingrenzung(Node.Nodes(0), FilterNodes)
                    Else
                        Return GetEingrenzung(Node.NextNode, FilterNodes) Or GetEingrenzung(Node.Nodes(0), FilterNodes)
                    End If
                Else
                    If Node.Checked And InStr(Node.Name, FilterNodes) > 0 Then
                        Return 2 ^ (Val(Node.Tag) - 1) Or GetEingrenzung(Node.NextNode, FilterNodes)
                    Else
                        Return GetEingrenzung(Node.NextNode, FilterNodes)
                    End If
                End If
            Else
                ' A node without a Tag contributes nothing itself, but its children and siblings
                ' are still visited.
                If Node.Nodes.Count > 0 Then
                    Return GetEingrenzung(Node.NextNode, FilterNodes) Or GetEingrenzung(Node.Nodes(0), FilterNodes)
                Else
                    Return GetEingrenzung(Node.NextNode, FilterNodes)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Toggles the left tree panel; the button shows "&gt;&gt;&gt;" while the panel is collapsed
    ''' and "&lt;&lt;&lt;" while it is open.
    ''' </summary>
    Private Sub cmdConfigTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SplitContainer1.Panel1Collapsed = Not SplitContainer1.Panel1Collapsed
        If SplitContainer1.Panel1Collapsed Then
            cmdConfigTree.Text = ">>>"
        Else
            cmdConfigTree.Text = "<<<"
        End If
    End Sub

  
    ''' <summary>
    ''' Runs the full default initialisation first, then keeps the calling search object.
    ''' </summary>
    Public Sub New(ByVal P As evrovanProjektRegieSuche)
        Me.New()
        objParent = P
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        SplitContainer1.Panel1Collapsed = True
        ' The panel was collapsed just above, so this always sets ">>>"; it keeps the button text
        ' in line with the panel state.
        If SplitContainer1.Panel1Collapsed Then
            cmdConfigTree.Text = ">>>"
        Else
            cmdConfigTree.Text = "<<<"
        End If

        Dim dt As DataTable
        ' The first SELECT adds the -1/'beliebig' row for "any status". Because of TOP 1 FROM the
        ' table, it yields that row only when Auftrag_Bearbeitungsstatus has at least one row.
        dt = SqlConnect.GetData("SELECT TOP 1 -1 AS BearbeitungsStatus, 'beliebig' AS Bezeichnung FROM Auftrag_Bearbeitungsstatus UNION SELECT BearbeitungsStatus, Bezeichnung FROM Auftrag_Bearbeitungsstatus")
        AuswahlBearbeitungsStatus.DataSource = dt
        AuswahlBearbeitungsStatus.DisplayMember = "Bezeichnung"
        AuswahlBearbeitungsStatus.ValueMember = "BearbeitungsStatus"

    End Sub

    ''' <summary>
    ''' Rebuilds the status list from the two checked program parts: item 0 is the project order and
    ''' item 1 the Regie order. Both checked gives the real statuses up to 80 plus fixed Regie
    ''' entries, with 1000 for the combined invoice. Only Regie gives a fixed list of codes 0 to 8.
    ''' Neither gives just the 'beliebig' row.
    ''' </summary>
    Private Sub ListeAuftragStatusBesetzen()
        ' Status je nach Anzeigeart einstellen ***
        Dim dtTable As DataTable
        Dim strUnionAuftrag As String = ""
        Dim strUnionRegie As String = ""

        If AuswahlProgrammteil.GetItemChecked(0) Then
            ' Projektauftrag anzeigen
            strUnionAuftrag = "UNION SELECT StatusNr, StatusText FROM Auftrag_Status WHERE StatusNr<=80 "
            If AuswahlProgrammteil.GetItemChecked(1) Then
                ' daneben auch Regieauftrag
                strUnionRegie = "UNION SELECT TOP 1 1000 AS StatusNr, 'Rechnung (Projekt u. Regie)' AS StatusText FROM Auftrag_Status " & _
                          "UNION SELECT TOP 1 1 AS StatusNr, 'Regierechnung' AS StatusText FROM Auftrag_Status " & _
                          "UNION SELECT TOP 1 3 AS StatusNr, 'Sammelrechnung' AS StatusText FROM Auftrag_Status " & _
                          "UNION SELECT TOP 1 5 AS StatusNr, 'Arbeitsauftrag' AS StatusText FROM Auftrag_Status " & _
                          "UNION SELECT TOP 1 6 AS StatusNr, 'Wartungsauftrag' AS StatusText FROM Auftrag_Status " & _
                          "UNION SELECT TOP 1 7 AS StatusNr, 'Wartungsrechnung' AS StatusText FROM Auftrag_Status"
            End If
        Else
            ' nur Regieauftrag
            If AuswahlProgrammteil.GetItemChecked(1) Then
                strUnionRegie = "UNION SELECT TOP 1 0 AS StatusNr, 'Angebot' AS StatusText FROM Auftrag_Status " & _
                    "UNION SELECT TOP 1 8 AS StatusNr, 'Auftrag' AS StatusText FROM Auftrag_Status " & _
                    "UNION SELECT TOP 1 1 AS StatusNr, 'Rechnung' AS StatusText FROM Auftrag_Status " & _
                    "UNION SELECT TOP 1 2 AS StatusNr, 'Lieferschein' AS StatusText FROM Auftrag_Status " & _
                    "UNION SELECT TOP 1 3 AS StatusNr, 'Sammelrechnung' AS StatusText FROM Auftrag_Status " & _
                    "UNION SELECT TOP 1 4 AS StatusNr, 'Gutschrift' AS StatusText FROM Auftrag_Status " & _
                    "UNION SELECT TOP 1 5 AS StatusNr, 'Arbeitsauftrag' AS StatusText FROM Auftrag_Status " & _
                    "UNION SELECT TOP 1 6 AS StatusNr, 'Wartungsauftrag' AS StatusText FROM Auftrag_Status " & _
                    "UNION SELECT TOP 1 7 AS StatusNr, 'Wartungsrechnung' AS StatusText FROM Auftrag_Status"
            Else
                ' Keine Programmteilauswahl
            End If
        End If

        ' Each UNION part is prefixed by its own keyword, so the fragments can be appended to the
        ' base SELECT as they are, and empty fragments leave it valid.
        dtTable = SqlConnect.GetData("SELECT TOP 1 -1 AS StatusNr, 'beliebig' AS StatusText FROM Auftrag_Status " & strUnionAuftrag & strUnionRegie)
        ' Turns off ComboBox sorting so the entries appear in the order of the returned table.
        AuswahlAuftragStatus.Sorted = False
        AuswahlAuftragStatus.DataSource = dtTable
        AuswahlAuftragStatus.DisplayMember = "StatusText"
        AuswahlAuftragStatus.ValueMember = "StatusNr"
    End Sub

    ''' <summary>
    ''' This handler is wired to the button and does the same toggle as cmdConfigTree_Click.
    ''' </summary>
    Private Sub cmdConfigTree_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfigTree.Click
        SplitContainer1.Panel1Collapsed = Not SplitContainer1.Panel1Collapsed
        If SplitContainer1.Panel1Collapsed Then
            cmdConfigTree.Text = ">>>"
        Else
            cmdConfigTree.Text = "<<<"
        End If
    End Sub


    ''' <summary>
    ''' Runs NETAuftrag_InitProjektSuche for AProgID, either in the background or blocking.
    ''' blnProjektInitLäuft is set before starting and stays True until the procedure ends, which
    ''' holds back header searches and the final merge.
    ''' </summary>
    Private Sub InitProjektSuche(ByVal AProgID As String, ByVal ImHintergrund As Boolean)
        Dim mySqlCommand As New SqlCommand
        Dim mySqlConnection As New SqlConnection(SqlConnect.GetConnectionString())

        mySqlConnection.Open()
        blnProjektInitLäuft = True

        mySqlCommand.Connection = mySqlConnection
        mySqlCommand.CommandText = "NETAuftrag_InitProjektSuche"
        mySqlCommand.CommandType = CommandType.StoredProcedure

        mySqlCommand.Parameters.Add("@ProgID", SqlDbType.VarChar, 50)
        mySqlCommand.Parameters("@ProgID").Value = AProgID

        ' The command itself is passed as async state so the callback can call EndExecuteNonQuery
        ' on it.
        If ImHintergrund Then
            ' Hier asynchron
            Dim callback As New AsyncCallback(AddressOf HandleCallbackInitProjektSuche)
            ' Hintergrundsuche starten
            mySqlCommand.BeginExecuteNonQuery(callback, mySqlCommand)
        Else
            ' wenn nicht im Hintergrund, synchron suchen
            mySqlCommand.ExecuteNonQuery()
            ' In the synchronous path the procedure has already finished here, so the flag is
            ' cleared at once.
            blnProjektInitLäuft = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on a background thread when the init procedure ends. Errors are swallowed, and the flag
    ''' is cleared in Finally either way, so waiting searches are not blocked.
    ''' </summary>
    Private Sub HandleCallbackInitProjektSuche(ByVal result As IAsyncResult)
        Try
            Dim mySqlCommand As SqlCommand = CType(result.AsyncState, SqlCommand)
            Dim intResult As Integer = mySqlCommand.EndExecuteNonQuery(result)
            Debug.Print("Ende NETAuftrag_InitProjektSuche " & Now())
        Catch ex As Exception
        Finally
            blnProjektInitLäuft = False
        End Try
        ' If StartMultiThreadingSuche deferred the header search, it is started now on the UI
        ' thread with the parameters saved there.
        If Not delProjektKopfdatenSuche Is Nothing Then
            Me.Invoke(delProjektKopfdatenSuche, intSuchAuftragStatus, strSuchListeBearbStatus, strSuchSuchbegriffe)
        End If

    End Sub

    ''' <summary>
    ''' First-stage header search over the recent window, from today plus JahreRückblickErsteSuche
    ''' years up to the far-future bound; with the default -2 that is the last two years onward.
    ''' </summary>
    Private Sub SubProjektKopfdatenSuchen(ByVal AuftragStatus As Integer, ByVal ListeBearbStatus As String, ByVal Suchbegriffe As String)
        NETAuftrag_ProjektKopfdatenSuchen(ProgID, Suchbegriffe, ListeBearbStatus, AuftragStatus, "", "", False, True, DateAdd(DateInterval.Year, JahreRückblickErsteSuche, Date.Today), DateSerial(2199, 12, 31))
    End Sub

    ''' <summary>
    ''' Header search over the older window, from the far-past bound up to the same cut-off date
    ''' that the first stage starts at.
    ''' </summary>
    Private Sub SubProjektKopfdatenSuchen_Rest(ByVal AuftragStatus As Integer, ByVal ListeBearbStatus As String, ByVal Suchbegriffe As String)
        NETAuftrag_ProjektKopfdatenSuchen(ProgID, Suchbegriffe, ListeBearbStatus, AuftragStatus, "", "", False, True, DateSerial(1899, 12, 31), DateAdd(DateInterval.Year, JahreRückblickErsteSuche, Date.Today))
    End Sub

    Private Sub SubProjektAdressdatenSuchen_Rest(ByVal AuftragStatus As Integer, ByVal ListeBearbStatus As String, ByVal Suchbegriffe As String)
        NETAuftrag_ProjektAdressdatenSuchen(ProgID, Suchbegriffe, ListeBearbStatus, AuftragStatus, "", "", False, True, DateSerial(1899, 12, 31), DateAdd(DateInterval.Year, JahreRückblickErsteSuche, Date.Today))
    End Sub

    ''' <summary>
    ''' Marshals the first-stage result display onto the UI thread with "P". Any exception from
    ''' Invoke, for example when the form's handle no longer exists, is ignored.
    ''' </summary>
    Private Sub SucheFinishedAuftrag()
        Try
            Me.Invoke(delSuchErgebnisAnzeigenAuftrag, "P")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the step-2 results on the UI thread and then clears the step flag, even if Invoke
    ''' failed.
    ''' </summary>
    Private Sub SucheFinishedAuftragStep2()
        Try
            Me.Invoke(delSuchErgebnisAnzeigenAuftragStep2, "P")
        Catch ex As Exception

        End Try
        blnSucheStep2 = False
    End Sub

    ''' <summary>
    ''' Unlike the project variants, an exception from Invoke is not caught here.
    ''' </summary>
    Private Sub SucheFinishedRegie()
        Me.Invoke(delSuchErgebnisAnzeigenRegie, "R")
    End Sub


    ''' <summary>
    ''' Reads a preference string, default "-2", and converts it with CInt; the negative value is
    ''' used as a year offset back from today.
    ''' </summary>
    Private Function JahreRückblickErsteSuche() As Integer
        Return CInt(Basis.Vorgaben.Vorgabe.GetVorgabewert("AUFTR_ErsteSucheJahreZurück", "-2"))
    End Function

    ''' <summary>
    ''' A registry value of -2 means not set, and then the preference decides: any non-zero number
    ''' enables the search. Otherwise only a registry value of 1 enables it.
    ''' </summary>
    Private Function MultiThreadingSuche() As Boolean
        If Basis.Registry.RegistryInt.GetSetting(Basis.Registry.RegistrySection.evrovanProjektauftrag, "MultiThreadingSuche", -2) = -2 Then
            Return Not CDbl(Basis.Vorgaben.Vorgabe.GetVorgabewert("AUFTR_MultiThreadingSuche", "0")) = 0
        Else
            Return Basis.Registry.RegistryInt.GetSetting(Basis.Registry.RegistrySection.evrovanProjektauftrag, "MultiThreadingSuche", -2) = 1
        End If
    End Function

    ''' <summary>
    ''' Shows a progress window and stores the delegate and search parameters in fields, for the
    ''' init callback and for CheckTeilsuchenBeendet. The address search always starts at once over
    ''' the recent window.
    ''' </summary>
    Private Sub StartMultiThreadingSuche(ByVal AuftragStatus As Integer, ByVal ListeBearbStatus As String, ByVal Suchbegriffe As String)
        Debug.Print(">>StartMultiThreadingSuche")
        objMultiThreadForm = New Quatero.Basis.Forms.evrovanAsyncCommand
        objMultiThreadForm.DisplayStatus("Projektaufträge werden durchsucht....")
        objMultiThreadForm.SetStartZeit()
        objMultiThreadForm.Show(Me)

        delProjektKopfdatenSuche = AddressOf SubProjektKopfdatenSuchen
        intSuchAuftragStatus = AuftragStatus
        strSuchListeBearbStatus = ListeBearbStatus
        strSuchSuchbegriffe = Suchbegriffe

        ' Adressdaten durchsuchen
        NETAuftrag_ProjektAdressdatenSuchen(ProgID, Suchbegriffe, ListeBearbStatus, AuftragStatus, "", "", False, True, DateAdd(DateInterval.Year, JahreRückblickErsteSuche, Date.Today), DateSerial(2199, 12, 31))

        ' Init asynchron und Kopfdaten asynchron
        If Not blnProjektInitLäuft Then
            ' wenn der Init fertig, gleich auch die Kopfdaten Suchen
            Debug.Print("Init läuft nicht...direkt auch die Kopfdaten durchsuchen")
            ' Started directly only when no init is running, and then over the full far-past to
            ' far-future range. Otherwise HandleCallbackInitProjektSuche starts the recent-window
            ' header search later.
            NETAuftrag_ProjektKopfdatenSuchen(ProgID, Suchbegriffe, ListeBearbStatus, AuftragStatus, "", "", False, True, DateSerial(1899, 12, 31), DateSerial(2199, 12, 31))
        End If
        Debug.Print("StartMultiThreadingSuche>>")
    End Sub

    ''' <summary>
    ''' Called from each search callback on a background thread. It continues only when neither the
    ''' address search nor the header search is active and no init is running. For example, if the
    ''' address search ends first while the header search still runs, it returns, and the header
    ''' callback's call then does the merge.
    ''' </summary>
    Private Sub CheckTeilsuchenBeendet()
        Debug.Print(">>CheckTeilsuchenBeendet")
        If Not (Not blnAdrSucheAktiv AndAlso Not blnKopfdatenSucheAktiv) _
            OrElse (blnProjektInitLäuft) Then
            Debug.Print("CheckTeilsuchenBeendet verlassen da noch gesucht wird")
            Exit Sub
        End If
        ' Suche beendet
        NETAuftrag_ProjektSuchergebnisseZusammenfuehren(ProgID, Suchbegriff.Text)
        Debug.Print("Ende Multi " & Now())

        ' After the first stage the flag is False: the recent results are shown and the older-data
        ' stage is started. That stage sets the flag, so its own completion takes this branch and
        ' ends the chain.
        If Me.blnSucheStep2 Then
            SucheFinishedAuftragStep2()
            blnSucheStep2 = False
        Else
            SucheFinishedAuftrag()
            StartSucheProjektauftragRest(intSuchAuftragStatus, strSuchListeBearbStatus, strSuchSuchbegriffe)
        End If
        Debug.Print("CheckTeilsuchenBeendet>>")

    End Sub

    ''' <summary>
    ''' The flag is set before either search starts, so whichever callback finishes the stage
    ''' already sees step 2.
    ''' </summary>
    Private Sub StartSucheProjektauftragRest(ByVal AuftragStatus As Integer, ByVal ListeBearbStatus As String, ByVal Suchbegriffe As String)
        ' die restlichen Projektauftragsdaten suchen (zusätzliche Vorgänge e.z)
        blnSucheStep2 = True
        ' Passes False for both init flags, unlike the first stage, and covers only the window
        ' from the far-past bound up to the first stage's cut-off.
        NETAuftrag_ProjektKopfdatenSuchen(ProgID, Suchbegriffe, ListeBearbStatus, AuftragStatus, "", "", False, False, DateSerial(1899, 12, 31), DateAdd(DateInterval.Year, JahreRückblickErsteSuche, Date.Today))
        NETAuftrag_ProjektAdressdatenSuchen(ProgID, Suchbegriffe, ListeBearbStatus, AuftragStatus, "", "", False, False, DateSerial(1899, 12, 31), DateAdd(DateInterval.Year, JahreRückblickErsteSuche, Date.Today))
    End Sub

    ''' <summary>
    ''' Builds the header-data procedure call and starts it asynchronously. The connection is opened
    ''' here, and completion is reported through HandleCallbackKopfdaten.
    ''' </summary>
    Public Sub NETAuftrag_ProjektKopfdatenSuchen(ByVal ProgID As String, ByVal Suchbegriff As String, ByVal ListeBearbeitungsStatus As String, ByVal AuftragStatus As Integer, ByVal EnthältHKZ As String, ByVal EnthältBestellNr As String, ByVal InitResults As Boolean, ByVal InitGrunddatenZwischentabelle As Boolean, ByVal VonDatum As Date, ByVal BisDatum As Date)
        Dim mySqlConnection As New SqlConnection
        Dim mySqlCommand As New SqlCommand

        mySqlConnection.ConnectionString = Basis.Datenbank.SqlConnect.GetConnectionString()
        mySqlConnection.Open()
        mySqlCommand.Connection = mySqlConnection
        mySqlCommand.CommandType = CommandType.StoredProcedure
        mySqlCommand.CommandText = "NETAuftrag_ProjektKopfdatenSuchen"
        With mySqlCommand.Parameters
            .Add("@ProgID", SqlDbType.VarChar, 20)
            .Add("@Suchbegriff", SqlDbType.VarChar, 2000)
            .Add("@ListeBearbeitungsStatus", SqlDbType.VarChar, 2000)
            .Add("@AuftragStatus", SqlDbType.Int)
            .Add("@EnthältHKZ", SqlDbType.VarChar, 10)
            .Add("@EnthältBestellNr", SqlDbType.VarChar, 20)
            .Add("@InitResults", SqlDbType.Bit)
            .Add("@InitGrunddatenZwischentabelle", SqlDbType.Bit)
            .Add("@VonDatum", SqlDbType.DateTime)
            .Add("@BisDatum", SqlDbType.DateTime)

            .Item("@ProgID").Value = ProgID
            .Item("@Suchbegriff").Value = Suchbegriff
            .Item("@ListeBearbeitungsStatus").Value = ListeBearbeitungsStatus
            .Item("@AuftragStatus").Value = AuftragStatus
            .Item("@EnthältHKZ").Value = EnthältHKZ
            .Item("@EnthältBestellNr").Value = EnthältBestellNr
            .Item("@InitResults").Value = InitResults
            .Item("@InitGrunddatenZwischentabelle").Value = InitGrunddatenZwischentabelle
            .Item("@VonDatum").Value = VonDatum
            .Item("@BisDatum").Value = BisDatum
        End With

        ' Hier asynchron
        blnKopfdatenSucheAktiv = True
        Dim callback As New AsyncCallback(AddressOf HandleCallbackKopfdaten)
        ' Hintergrundsuche starten
        mySqlCommand.BeginExecuteNonQuery(callback, mySqlCommand)

    End Sub

    Public Sub NETAuftrag_ProjektAdressdatenSuchen(ByVal ProgID As String, ByVal Suchbegriff As String, ByVal ListeBearbeitungsStatus As String, ByVal AuftragStatus As Integer, ByVal EnthältHKZ As String, ByVal EnthältBestellNr As String, ByVal InitResults As Boolean, ByVal InitErgebnistabelle As Boolean, ByVal VonDatum As Date, ByVal BisDatum As Date)
        Dim mySqlConnection As New SqlConnection
        Dim mySqlCommand As New SqlCommand

        ' AsynCall für Adressdatensuche
        mySqlConnection.ConnectionString = Basis.Datenbank.SqlConnect.GetConnectionString()
        mySqlConnection.Open()
        mySqlCommand.Connection = mySqlConnection
        mySqlCommand.CommandType = CommandType.StoredProcedure
        mySqlCommand.CommandText = "NETAuftrag_ProjektAdressdatenSuchen"
        With mySqlCommand.Parameters
            .Add("@ProgID", SqlDbType.VarChar, 20)
            .Add("@Suchbegriff", SqlDbType.VarChar, 2000)
            .Add("@ListeBearbeitungsStatus", SqlDbType.VarChar, 2000)
            .Add("@AuftragStatus", SqlDbType.Int)
            .Add("@EnthältHKZ", SqlDbType.VarChar, 10)
            .Add("@EnthältBestellNr", SqlDbType.VarChar, 20)
            .Add("@InitResults", SqlDbType.Bit)
            .Add("@InitErgebnistabelle", SqlDbType.Bit)
            .Add("@VonDatum", SqlDbType.DateTime)
            .Add("@BisDatum", SqlDbType.DateTime)

            .Item("@ProgID").Value = ProgID
            .Item("@Suchbegriff").Value = Suchbegriff
            .Item("@ListeBearbeitungsStatus").Value = ListeBearbeitungsStatus
            .Item("@AuftragStatus").Value = AuftragStatus
            .Item("@EnthältHKZ").Value = EnthältHKZ
            .Item("@EnthältBestellNr").Value = EnthältBestellNr
            .Item("@InitResults").Value = InitResults
            .Item("@InitErgebnistabelle").Value = InitErgebnistabelle
            .Item("@VonDatum").Value = VonDatum
            .Item("@BisDatum").Value = BisDatum
        End With


        ' Hier asynchron
        blnAdrSucheAktiv = True
        Dim callback As New AsyncCallback(AddressOf HandleCallbackAdressdaten)
        ' Hintergrundsuche starten
        mySqlCommand.BeginExecuteNonQuery(callback, mySqlCommand)
    End Sub
    ''' <summary>
    ''' Clears the header flag in Finally, even when the procedure failed, so the completion check
    ''' can still go ahead; errors are swallowed.
    ''' </summary>
    Private Sub HandleCallbackKopfdaten(ByVal result As IAsyncResult)
        Try
            Dim mySqlCommand As SqlCommand = CType(result.AsyncState, SqlCommand)
            Dim intResult As Integer = mySqlCommand.EndExecuteNonQuery(result)
            Debug.Print("Ende Kopfdaten " & Now())
        Catch ex As Exception
        Finally
            blnKopfdatenSucheAktiv = False
        End Try
        CheckTeilsuchenBeendet()
    End Sub
    ''' <summary>
    ''' Same pattern as HandleCallbackKopfdaten, for the address search flag.
    ''' </summary>
    Private Sub HandleCallbackAdressdaten(ByVal result As IAsyncResult)
        Try
            Dim mySqlCommand As SqlCommand = CType(result.AsyncState, SqlCommand)
            Dim intResult As Integer = mySqlCommand.EndExecuteNonQuery(result)
            Debug.Print("Adressdaten Ende " & Now())
        Catch ex As Exception
        Finally
            blnAdrSucheAktiv = False
        End Try
        CheckTeilsuchenBeendet()
    End Sub
    ''' <summary>
    ''' Runs NETAuftrag_EndeProjektSuche synchronously. Because CheckTeilsuchenBeendet calls it from
    ''' a callback, it blocks that background thread, not the UI.
    ''' </summary>
    Public Sub NETAuftrag_ProjektSuchergebnisseZusammenfuehren(ByVal ProgID As String, ByVal Suchbegriff As String)
        Dim mySqlCommand As New SqlCommand
        Dim mySqlConnection As New SqlConnection

        mySqlConnection.ConnectionString = Basis.Datenbank.SqlConnect.GetConnectionString()
        mySqlConnection.Open()
        mySqlCommand.Connection = mySqlConnection
        mySqlCommand.CommandType = CommandType.StoredProcedure
        mySqlCommand.CommandText = "NETAuftrag_EndeProjektSuche"
        mySqlCommand.Parameters.Add("@ProgID", SqlDbType.VarChar, 4000)
        mySqlCommand.Parameters.Add("@Suchbegriff", SqlDbType.VarChar, 4000)

        mySqlCommand.Parameters("@ProgID").Value = ProgID
        mySqlCommand.Parameters("@Suchbegriff").Value = Suchbegriff

        mySqlCommand.ExecuteNonQuery()

    End Sub

End Class
