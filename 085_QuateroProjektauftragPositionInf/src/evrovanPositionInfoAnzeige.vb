' Wraps a position-display form so a COM host, such as an Access application handed to Init, can
' drive it. Init stores the host object and settings in Quatero.Basis.App and calls its Init. The
' constructor creates the form, and the other methods forward order data, positions, paths and the
' user to it. Setting LokalerPfad derives AddInPfad, and that setter pushes the value into the
' form. Show attaches a close handler, so closing the non-modal form releases the Access reference
' and exits the Windows Forms application.
Option Explicit On

Imports System.Runtime.InteropServices

Imports Quatero.Basis

<ComClass()> _
Public Class evrovanPositionInfoAnzeige

    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters, otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.

    '================================================================================
    ' Datenfelder, Eigenschaften und Methoden
    '================================================================================

    ' Datenfelder
    Private strDatenPfad As String
    Private strLokalerPfad As String
    ''' <summary>
    ''' Created in New and used by every forwarding method.
    ''' </summary>
    Private objF As frmPosAnzeige

    Private objFrmOptionen As frmAddInOptionen
    Private strAddInPfad As String

    Private intProgUser As Integer

#Region "Refactoring: frmPosAnzeige Dialogmodus"

    Public Sub Show()
        ' Only Show attaches this handler, so only a form opened this way ends the application
        ' when it closes.
        AddHandler objF.FormClosed, AddressOf frmPosAnzeige_FormClosed
        objF.Show()
    End Sub

    ''' <summary>
    ''' No close handler is attached here, so closing the modal form leaves the Access reference and
    ''' the application running.
    ''' </summary>
    Public Sub ShowDialog()
        objF.ShowDialog()
    End Sub

#End Region

    Public Sub Show_Optionen()
        objFrmOptionen = New frmAddInOptionen
        objFrmOptionen.Show()
    End Sub

    Public Sub ShowDialog_Optionen()
        ' Each call builds a new options form; only this variant loads add-ins before showing it.
        objFrmOptionen = New frmAddInOptionen
        objFrmOptionen.LoadAddIns(AddInPfad)
        objFrmOptionen.ShowDialog()
    End Sub

    Public Property Datenpfad() As String
        Get
            Datenpfad = strDatenPfad
        End Get
        Set(ByVal Value As String)
            strDatenPfad = Value
        End Set
    End Property

    Public Property LokalerPfad() As String
        Get
            LokalerPfad = strLokalerPfad
        End Get
        Set(ByVal Value As String)

            ' A trailing backslash is ensured, e.g. "C:\Prog" becomes "C:\Prog\"; an empty value
            ' becomes "\".
            If Right(Value, 1) <> "\" Then
                strLokalerPfad = Value & "\"
            Else
                strLokalerPfad = Value
            End If

            ' Going through the property also forwards the path to the form, e.g.
            ' "C:\Prog\ABAddIn\".
            AddInPfad = strLokalerPfad & "ABAddIn\"

        End Set
    End Property

    Public Property AddInPfad() As String
        Get
            AddInPfad = strAddInPfad
        End Get
        Set(ByVal Value As String)
            strAddInPfad = Value
            If Not objF Is Nothing Then
                objF.AddInPfad = Value
            End If
        End Set
    End Property

#Region "AddIns suchen"

    Public Sub LoadAddIns()
        LokalerPfad = Quatero.Basis.App.ProgPfad.AnwendungsPfad ' Pfad aus der Access-DB übernehmen
        objF.AddInPfad = AddInPfad
        objF.ProgUser = ProgUser
        ' The path and user are set first because loading the add-ins runs after them.
        objF.AddInsFürPosAnzeigeLaden()
    End Sub

#End Region

#Region "Statische Positionsanzeige"

    Public Sub New()
        objF = New frmPosAnzeige
    End Sub

    Public Sub SetPosition(ByVal LfdZaehler As Integer)
        objF.SetPosition(LfdZaehler)
    End Sub

    Private Sub frmPosAnzeige_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' The handler is detached before shutting down.
        RemoveHandler objF.FormClosed, AddressOf frmPosAnzeige_FormClosed
        Me.EndApplication()
    End Sub

    Public Sub EndApplication()
        ' Zugriff auf MS Access wieder freigeben
        Quatero.Basis.App.AccessApplication = Nothing

        ' Shell-Applikation explizit beenden
        System.Windows.Forms.Application.Exit()
    End Sub

    Public Sub SetAuftragDaten(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal AuftragStatus As Integer)
        objF.SetAuftragDaten(AuftragNr, SonstKey, AuftragStatus)
    End Sub

#End Region


    Public Function Init(ByVal acAp As Object, Optional ByVal Softwarehaus As Byte = 0) As Boolean
        System.Windows.Forms.Application.EnableVisualStyles()

        Quatero.Basis.App.AccessApplication = acAp
        Quatero.Basis.App.Softwarehaus = Softwarehaus
        Quatero.Basis.App.IsTest = False
        Quatero.Basis.App.Init()

        ' Always returns True.
        Return True
    End Function

    Public Function Aktiv() As Boolean
        Try
            ' If reading Visible throws, the result is False instead of an error.
            Aktiv = objF.Visible
        Catch ex As Exception
            Aktiv = False
        End Try
    End Function


#Region "Set/Get"

    Public Property ProgUser() As Integer
        Get
            ProgUser = intProgUser
        End Get
        Set(ByVal Value As Integer)
            intProgUser = Value
        End Set
    End Property

#End Region

End Class 'evrovanPositionInfoAnzeige
