' Provides an editor form whose text box holds either RTF or plain text, next to a variable tree
' and an intellisense list that are filled from a data provider. Assigning DatenProvider, directly
' or through SetFormStatusVorlageNummer, fills both lists and links them to the text box. Dragging
' a variable or double-clicking its node inserts the variable name in square brackets as a
' placeholder. Turning on DateinamenErzeugung also forces plain-text mode and hides the toolbar.
Imports quatero.Druckengine.Interfaces
Imports quatero.Druckengine.Buchungen

Public Class frmEditText

#Region "Props"

    Public Property DateinamenErzeugung() As Boolean
        Get
            Return TextBox.DateinamenErzeugung
        End Get
        Set(value As Boolean)
            TextBox.DateinamenErzeugung = value
            ' Only true changes the mode; setting false leaves AsciiMode and the toolbar as they
            ' were.
            If value Then
                AsciiMode = True
                Me.EvrovanRTFToolLeiste1.Visible = False
            End If
        End Set
    End Property

    Private blnASCIIMode As Boolean = False
    Public Property AsciiMode() As Boolean
        Get
            Return blnASCIIMode
        End Get
        Set(value As Boolean)
            blnASCIIMode = value
            ' The toolbar is hidden on true but never shown again on false.
            If value Then
                Me.EvrovanRTFToolLeiste1.Visible = False
            End If
        End Set
    End Property

    Public Property RTFText() As String
        Get
            Return Me.TextBox.Rtf
        End Get
        Set(value As String)
            Me.TextBox.Rtf = value
        End Set
    End Property

    Public Property ASCIIText() As String
        Get
            Return Me.TextBox.Text
        End Get
        Set(value As String)
            Me.TextBox.Text = value
        End Set
    End Property

    Private objDatenProvider As clsBaseLLDatenProvider
    Public Property DatenProvider() As clsBaseLLDatenProvider
        Set(DatenProvider As clsBaseLLDatenProvider)
            objDatenProvider = DatenProvider
            ' Each assignment refills the lists, so a provider must be set before any variables
            ' appear.
            VariablenListeFüllen()
        End Set
        Get
            Return objDatenProvider
        End Get
    End Property

#End Region

#Region "Methoden"
    Private Sub VariablenListeFüllen()
        ' A Nothing provider leaves both lists unchanged.
        If Not IsNothing(objDatenProvider) Then
            objDatenProvider.DruckVariablenDefinieren(Variablen, True)
            objDatenProvider.DruckVariablenDefinieren(IntellisenseListBox, True)
            IntellisenseListBox.evrovanParentRTFControl = TextBox
            TextBox.Variablen = Variablen
        End If
    End Sub

#End Region

    Public Sub SetProgVars(ByVal P As clsProgVars)
        modDruckengine.SetProgVars(P)
    End Sub

    Public Sub SetFormStatusVorlageNummer(ByVal FormStatus As Integer, ByVal VorlageNr As Integer)

        ' This replaces any current provider, and the property setter then refills the variable
        ' lists.
        Me.DatenProvider = New clsAllgemeinerLLDatenProvider(FormStatus, VorlageNr, Nothing, Nothing, "")
    End Sub

#Region "Drag and Drop"
    Private Sub Variablen_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles Variablen.ItemDrag
        ' The node text is wrapped in brackets, so a node "Name" drags as "[Name]".
        Me.DoDragDrop("[" & e.Item.Text & "]", DragDropEffects.All)
    End Sub

    Private Sub Variablen_DoubleClick(sender As Object, e As EventArgs) Handles Variablen.DoubleClick

    End Sub

    Private Sub Variablen_NodeMouseDoubleClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Variablen.NodeMouseDoubleClick
        ' TryCast yields Nothing for other node types, so only variable nodes insert a
        ' placeholder.
        Dim tn As clsVariablenTreeViewNode = TryCast(e.Node, clsVariablenTreeViewNode)
        If Not IsNothing(tn) Then
            TextBox.PlatzhalterEinfügen("[" & tn.Text & "]")
        End If

    End Sub

#End Region


End Class
