''' <summary>
''' Host-facing entry object that sets up shared state and opens the main form frmHaupt in several
''' ways. Init stores the host object and Softwarehaus in quatero.Basis.App, initializes that
''' library and creates GlobalVar, which the element constructor reads. ShowLeistung keeps one
''' modeless form and reuses it until MainFormClosed clears it, together with GlobalVar,
''' ZugriffRecht and the host object. ShowBauelement and ShowDialog open new modal forms after
''' clearing Export.objRoot, which GetSelection returns.
''' </summary>
Public Class RALDERELApplication

    Friend strAuftragNr As String
    Friend strSonstKey As String
    Friend intAuftragStatus As Integer
    Private intProgUser As Integer

    ''' <summary>
    ''' Only copies the three arguments into the Friend fields above; nothing is checked or looked
    ''' up here.
    ''' </summary>
    Public Sub SetEvrovanProjektauftrag(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal AuftragStatus As Integer)
        strAuftragNr = AuftragNr
        strSonstKey = SonstKey
        intAuftragStatus = AuftragStatus
    End Sub

    Public Property evrovanProjektauftragAktualisieren() As Boolean
        Get
            Return ZugriffRecht.evrovanProjektauftragAktualisieren
        End Get
        Set(ByVal Value As Boolean)
            ZugriffRecht.evrovanProjektauftragAktualisieren = Value
        End Set
    End Property

    Public Property ProgUser() As Integer
        Get
            Return intProgUser
        End Get
        Set(ByVal Value As Integer)
            ' A local copy is kept as well as passing the value to ZugriffRecht, so the getter
            ' still returns the last value after MainFormClosed sets ZugriffRecht to Nothing.
            intProgUser = Value
            ZugriffRecht.ProgUser = Value
        End Set
    End Property

    Public Property Datenpfad() As String
        Get
            Return modGlobal.Datenpfad
        End Get
        Set(ByVal Value As String)
            modGlobal.Datenpfad = Value
        End Set
    End Property

    Public Property LokalerPfad() As String
        Get
            Return modGlobal.LokalerPfad
        End Get
        Set(ByVal Value As String)
            modGlobal.LokalerPfad = Value
        End Set
    End Property

    Private WithEvents objMainForm As frmHaupt

    '' Zeigt die öffnet die Main mit den gewünschten Kapitel Positionen
    Public Sub ShowLeistung(ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer)
        ' Only the first call, or the first after the form was closed, creates and shows the form;
        ' later calls reuse the open form and only move it to the requested position.
        If IsNothing(objMainForm) Then
            objMainForm = New frmHaupt
            objMainForm.mnuMain_AnEvrovan.Visible = True
            objMainForm.Show()
        End If

        objMainForm.ShowLeistung(KapitelTeilID, BaugruppeTeilID, BauelementTeilID, LeistungID)

    End Sub

    ''' <summary>
    ''' Clearing objMainForm makes the next ShowLeistung build a new form; GlobalVar is reset too,
    ''' and Init is what recreates it.
    ''' </summary>
    Public Sub MainFormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles objMainForm.FormClosed
        objMainForm = Nothing
        GlobalVar = Nothing
        ZugriffRecht = Nothing
        Quatero.Basis.App.AccessApplication = Nothing
    End Sub

    ''' <summary>
    ''' Öffnet das Hauptformular mit einem Bezug auf ein Bauelement in einer Blattnummer.  Erstellt kein Trace.txt
    ''' </summary>
    Public Sub ShowBauelement(ByVal BauelementTeilID As Integer)
        GlobalVar = New clsRALDERELProgEinstellungen
        ' Clearing the root first means GetSelection returns Nothing after the dialog unless a new
        ' root is set while it is open.
        quatero.RALDEREL.Export.objRoot = Nothing

        Dim f As New frmHaupt
        f.RALDERELApplication = Me
        f.mnuMain_AnEvrovan.Visible = True

        f.SetBauelement(BauelementTeilID)
        f.ShowDialog()

    End Sub

    Public Sub ShowDialog()
        quatero.RALDEREL.Export.objRoot = Nothing

        Dim f As New frmHaupt
        f.mnuMain_AnEvrovan.Visible = True

        f.ShowDialog()

    End Sub

    Public Function GetSelection() As RALDERELElement
        Return quatero.RALDEREL.Export.objRoot
    End Function

    Private WithEvents frmManager As Quatero.Basis.Forms.FormManager

    Public Function GetVersion() As Double
        Return 1.0001
    End Function

    ''' <summary>
    ''' The host object, Softwarehaus and IsTest are set before quatero.Basis.App.Init runs, and
    ''' GlobalVar is created last; the function returns True whenever it completes.
    ''' </summary>
    Public Function Init(ByVal acAp As Object, Optional Softwarehaus As Byte = 0) As Boolean
        'Call Application EnableVisualStyles
        System.Windows.Forms.Application.EnableVisualStyles()

        'EvrovanBasis besorgt sich das AccessApplication darüber


        quatero.Basis.App.AccessApplication = acAp

        'EvrovanBasis besorgt sich die Antworten darüber
        quatero.Basis.App.Softwarehaus = Softwarehaus
        'Anschalten wenn Programm fertig
        quatero.Basis.App.IsTest = False

        'EvrovanIT.EvrovanBasis.Init muss immer als erstes aufgerufen werden!
        quatero.Basis.App.Init()
        ' Removing first keeps repeated Init calls from attaching OnApplicationExit more than
        ' once; removing a handler that is not attached has no effect.
        RemoveHandler System.Windows.Forms.Application.ApplicationExit, AddressOf OnApplicationExit
        AddHandler System.Windows.Forms.Application.ApplicationExit, AddressOf OnApplicationExit

        ' Import kann nur aus Access erfolgen, der Import würde also aus MEH einen AccessApplication bekommen
        ' Deshalb muss dort das globale Objekt sichergestellt werden.
        GlobalVar = New clsRALDERELProgEinstellungen

        Init = True
    End Function

    Private Sub OnApplicationExit(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub OpenInitForm(ByVal frm As System.Windows.Forms.Form)
        If IsNothing(frmManager) Then
            frmManager = New quatero.Basis.Forms.FormManager(frm)
        Else
            frmManager.ShowForm(frm)
        End If
    End Sub

    Private Sub frmManager_MessageLoopExit() Handles frmManager.MessageLoopExit
        frmManager = Nothing
    End Sub

    Public Sub EndApplication()


        ' If no main form is open, Close throws, the exception is ignored and the two assignments
        ' after it are skipped.
        Try
            objMainForm.Close()
            objMainForm = Nothing
            Export.objRoot = Nothing
        Catch ex As Exception

        End Try
    End Sub

End Class
