' Shows a print window with a navigation tree of lists and hosts the chosen list form in
' SubFormHolder1. On first display, the option object passed in picks the starting node. Clicking
' a node also picks one. Every selection first closes whatever sub form is hosted and only then
' creates the new list form. The option object also supplies the project id and LfdNr that the
' confirmation form is built with.
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Vorgaben
Imports Quatero.Terminplaner.Allgemein
Public Class tpDrucken
    ''' <summary>
    ''' Set once in the constructor and read on Shown and whenever the confirmation form is created.
    ''' </summary>
    Private m_DruckListeOption As tpDruckListeOption


    Public Sub New()
        ' Without an option the Einsatzliste opens first, and ProjektId and LfdNr stay at -1.
        Me.New(New tpDruckListeOption(tpDruckListe.Einsatzliste))
    End Sub

    Public Sub New(ByVal DruckListeOption As tpDruckListeOption)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        MakeStyle(trvNavigation)
        ' Nodes(name) returns Nothing for an unknown key, so these node names must match the
        ' designer and the names used in SelectNode.
        trvNavigation.Nodes("NodeListenHeader").ImageKey = "ListenDrucken"
        trvNavigation.Nodes("NodeListenHeader").SelectedImageKey = "ListenDrucken"
        trvNavigation.Nodes("NodeListenHeader").Nodes("NodeEinsatzliste").ImageKey = "BerichtBearbeiten"
        trvNavigation.Nodes("NodeListenHeader").Nodes("NodeEinsatzliste").SelectedImageKey = "BerichtBearbeiten"
        trvNavigation.Nodes("NodeListenHeader").Nodes("NodeTerminbestaetigung").ImageKey = "Klemmbrett"
        trvNavigation.Nodes("NodeListenHeader").Nodes("NodeTerminbestaetigung").SelectedImageKey = "Klemmbrett"

        m_DruckListeOption = DruckListeOption
        trvNavigation.ExpandAll()
    End Sub

    Private Sub trvNavigation_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) _
        Handles trvNavigation.NodeMouseClick
        ' A click on the header passes "NodeListenHeader", which is not one of its own children,
        ' so the selection becomes Nothing and no list form is shown.
        SelectNode(e.Node.Name)
    End Sub

    Private Sub tpDrucken_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Any other DruckListe value leaves the panel empty.
        Select Case m_DruckListeOption.DruckListe
            Case tpDruckListe.Einsatzliste
                SelectNode("NodeEinsatzliste")
            Case tpDruckListe.Terminbesätigung
                SelectNode("NodeTerminbestaetigung")
        End Select
    End Sub

    Private Sub tpDrucken_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) _
        Handles MyBase.FormClosed
        PanelCloseForms()
    End Sub

    Private Sub SelectNode(ByVal NodeName As String)
        ' Closing first keeps at most one list form hosted at a time.
        PanelCloseForms()
        trvNavigation.SelectedNode = trvNavigation.Nodes("NodeListenHeader").Nodes(NodeName)

        Select Case NodeName
            Case "NodeEinsatzliste"
                Dim frmEinsatzliste As New tpDruckenEinsatzliste
                ShowForm(frmEinsatzliste)
            Case "NodeTerminbestaetigung"
                ' With the single-argument option constructor both values passed here are -1.
                Dim frmTerminbestaetigung As New tpDruckenBestaetigung(m_DruckListeOption.ProjektId, m_DruckListeOption.LfdNr)
                ShowForm(frmTerminbestaetigung)
        End Select
    End Sub

    Public Sub ShowForm(ByVal frm As Form)
        SubFormHolder1.SubForm = frm
    End Sub

    Private Sub PanelCloseForms()
        ' Close is called late-bound on each hosted control.
        For Each ctlSubForm In SubFormHolder1.Controls
            ctlSubForm.Close()
        Next
    End Sub
End Class

''' <summary>
''' Carries the list to open plus the project id and LfdNr, where -1 means no value was given.
''' </summary>
Public Class tpDruckListeOption
    Private m_DruckListe As tpDruckListe
    Private m_ProjektId As Integer = -1
    Private m_LfdNr As Integer = -1

    Public Sub New(ByVal DruckListe As tpDruckListe)
        m_DruckListe = DruckListe
    End Sub

    Public Sub New(ByVal DruckListe As tpDruckListe, ByVal ProjektId As Integer, ByVal LfdNr As Integer)
        m_DruckListe = DruckListe
        m_ProjektId = ProjektId
        m_LfdNr = LfdNr
    End Sub


    Public Property DruckListe() As tpDruckListe
        Get
            Return m_DruckListe
        End Get
        Set(ByVal value As tpDruckListe)
            m_DruckListe = value
        End Set
    End Property

    Public Property ProjektId() As Integer
        Get
            Return m_ProjektId
        End Get
        Set(ByVal value As Integer)
            m_ProjektId = value
        End Set
    End Property

    Public Property LfdNr() As Integer
        Get
            Return m_LfdNr
        End Get
        Set(ByVal value As Integer)
            m_LfdNr = value
        End Set
    End Property
End Class
