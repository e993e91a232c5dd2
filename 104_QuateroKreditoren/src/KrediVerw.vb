Imports Quatero.Basis.Forms

''' <summary>The views of the creditors' window KrediVerw.</summary>
Public Enum KrediVerwAnsicht
    Kreditorübersicht
    Zahlungsausgang
End Enum

''' <summary>
''' The creditors' window: one open instance holds the current view (open items or payments) in
''' its form holder.
''' </summary>
Public Class KrediVerw
    Inherits EvrovanForm

    Private Shared m_KrediVerw As KrediVerw
    Private ReadOnly panelFormHolder As New Quatero.Controls.SubFormHolder

    ''' <summary>Reuses the open window; a new one is built only if none is open.</summary>
    Public Shared Function Create() As KrediVerw
        If m_KrediVerw Is Nothing OrElse m_KrediVerw.IsDisposed Then
            m_KrediVerw = New KrediVerw
        End If
        Return m_KrediVerw
    End Function

    Public Sub New()
        Me.Text = "Kreditoren"
        panelFormHolder.Dock = DockStyle.Fill
        Me.Controls.Add(panelFormHolder)
    End Sub

    Public Sub LoadAnsicht(ByVal Ansicht As KrediVerwAnsicht,
                           Optional ByVal RechNr As String = Nothing,
                           Optional ByVal LiefNr As String = Nothing,
                           Optional ByVal NeuLaden As Boolean = True,
                           Optional ByVal Filter As KrediFilter = Nothing)
        Select Case Ansicht
            Case KrediVerwAnsicht.Kreditorübersicht
                Dim uebersicht As Krediuebersicht = TryCast(panelFormHolder.SubForm, Krediuebersicht)
                If uebersicht Is Nothing Then
                    panelFormHolder.SubForm = New Krediuebersicht(RechNr, LiefNr)
                Else
                    uebersicht.ShowKreditor(RechNr, LiefNr)
                End If
            Case KrediVerwAnsicht.Zahlungsausgang
                panelFormHolder.SubForm = New KrediVerwZahlungsausgang(If(Filter, New KrediFilter), NeuLaden)
        End Select
    End Sub

    ''' <summary>Shows this invoice of this supplier in the open-items view.</summary>
    Public Sub ShowKreditor(ByVal RechNr As String, ByVal LiefNr As String)
        LoadAnsicht(KrediVerwAnsicht.Kreditorübersicht, RechNr, LiefNr)
    End Sub

End Class
