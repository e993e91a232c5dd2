''' <summary>
''' Stand-alone text box that resolves typed text into a selected record and raises VorgangGewählt.
''' A search runs when focus leaves or Enter is pressed, but only if the text changed since the last
''' search; otherwise Enter goes to the base class. ArtGewählt picks the search route. "P" or "R"
''' opens evrovanProjektRegieSuche with only the matching flag set and the configured ProgID; on
''' success it takes over the result's Art and order number and raises the event with both. "W"
''' looks up a customer-service unit by the text and, if one is found, raises the event with "W" and
''' its AnlageID. Any other Art does nothing. Writing Text inside a search fires TextChanged and
''' sets the change flag again. Both callers clear that flag after the search, so leaving the box
''' afterwards does not start a second search.
''' </summary>
Public Class evrovanProjektRegieWartungSucheingabe
    Inherits Quatero.Controls.EvrovanTextBox

    Private blnValueChanged As Boolean
    Private blnTextWurdeGeändert As Boolean
    Private strArtGewählt As String

#Region "Public Members"
    Public Event VorgangGewählt(Art As String, ProjektNr As String)
    Private strProgID As String = ""
    Public Property ProgID() As String
        Get
            Return strProgID
        End Get
        Set(value As String)
            strProgID = value
        End Set
    End Property
    Public Property ArtGewählt() As String
        Get
            Return strArtGewählt
        End Get
        Set(ByVal value As String)
            strArtGewählt = value
        End Set
    End Property
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub evrovanProjektRegieWartungSucheingabe_TextChanged(sender As Object, e As System.EventArgs) Handles Me.TextChanged
        blnValueChanged = True
        blnTextWurdeGeändert = True
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        blnValueChanged = True
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnLeave(e As System.EventArgs)
        If blnTextWurdeGeändert Then
            SucheStarten()
            blnTextWurdeGeändert = False
            blnValueChanged = False
        End If
    End Sub

    Private Sub SucheStarten()
        If ArtGewählt = "P" Or ArtGewählt = "R" Then
            With New evrovanProjektRegieSuche()
                .ProgID = ProgID
                If .SucheStarten(Me.Text, ArtGewählt = "P", ArtGewählt = "R", "") Then
                    ArtGewählt = .GewählterVorgang_Art
                    Me.Text = .GewählterVorgang_AuftragNr
                    RaiseEvent VorgangGewählt(ArtGewählt, Me.Text)
                End If
            End With
            blnTextWurdeGeändert = False

        ElseIf ArtGewählt = "W" Then
            Dim objKDAnlage = Kundendienst.Allgemein.KDAnlage.Suchen(Me.Text)
            If Not IsNothing(objKDAnlage) Then
                RaiseEvent VorgangGewählt("W", CStr(objKDAnlage.AnlageID))
            End If
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter
                If blnTextWurdeGeändert Then
                    SucheStarten()
                    blnTextWurdeGeändert = False
                    blnValueChanged = False
                Else
                    MyBase.OnKeyDown(e)
                End If
            Case Else
                MyBase.OnKeyDown(e)
        End Select
    End Sub
End Class
