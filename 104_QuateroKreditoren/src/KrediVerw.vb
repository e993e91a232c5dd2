Imports Quatero.Basis.Forms

''' <summary>The views of the creditors' window KrediVerw.</summary>
Public Enum KrediVerwAnsicht
    Kreditorübersicht
    Zahlungsausgang
    ListenDrucken
End Enum

''' <summary>
''' The creditors' window: one open instance holds the current view (open items or payments) in
''' its form holder.
''' </summary>
Public Class KrediVerw
    Inherits EvrovanForm

    Private Shared m_KrediVerw As KrediVerw
    Private ReadOnly panelFormHolder As New Quatero.Controls.SubFormHolder
    Private ReadOnly Menü As New ToolStrip

    ''' <summary>Reuses the open window; a new one is built only if none is open.</summary>
    Public Shared Function Create() As KrediVerw
        If m_KrediVerw Is Nothing OrElse m_KrediVerw.IsDisposed Then
            m_KrediVerw = New KrediVerw
        End If
        Return m_KrediVerw
    End Function

    Public Sub New()
        Me.SuspendLayout()
        Me.Text = "Kreditoren"
        panelFormHolder.Dock = DockStyle.Fill
        Me.Controls.Add(panelFormHolder)
        ' The views of the window, as the debtors' window has them.
        Menü.Items.Add("Kreditoren", Nothing, Sub() LoadAnsicht(KrediVerwAnsicht.Kreditorübersicht))
        Menü.Items.Add("Zahlungsausgang", Nothing, Sub() ZahlungsausgangÖffnen())
        Dim Listen As New ToolStripDropDownButton("Listen drucken")
        For Each Liste As KrediVerwDruckEingangsliste.ListenArt In [Enum].GetValues(GetType(KrediVerwDruckEingangsliste.ListenArt))
            Dim Art As KrediVerwDruckEingangsliste.ListenArt = Liste
            Listen.DropDownItems.Add(Liste.ToString, Nothing, Sub() LoadAnsicht(KrediVerwAnsicht.ListenDrucken, Liste:=Art))
        Next
        Menü.Items.Add(Listen)
        Menü.Items.Add("Einstellungen", Nothing, Sub() EinstellungenÖffnen())
        Me.Controls.Add(Menü)
        ' Room for the largest view, the open items (Krediuebersicht, 1004 x 746), below the toolbar; scaled to the
        ' font as the views' designer sizes are.
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New Size(1004, 771)
        Me.ResumeLayout(False)
    End Sub

    Private Sub KrediVerw_Load(sender As Object, e As EventArgs) Handles Me.Load
        If panelFormHolder.SubForm Is Nothing Then LoadAnsicht(KrediVerwAnsicht.Kreditorübersicht)
    End Sub

    ''' <summary>The payment view, for the invoices chosen in the payment selection.</summary>
    Private Sub ZahlungsausgangÖffnen()
        Using Eingrenzung As New KrediVerwZahlEingrenzung
            If Eingrenzung.ShowDialog(Me) = DialogResult.OK Then LoadAnsicht(KrediVerwAnsicht.Zahlungsausgang, Filter:=Eingrenzung.GetFilter())
        End Using
    End Sub

    Private Sub EinstellungenÖffnen()
        Using Vorgaben As New KrediVerwVorgabeUebersicht
            Vorgaben.ShowDialog(Me)
        End Using
    End Sub

    Public Sub LoadAnsicht(ByVal Ansicht As KrediVerwAnsicht,
                           Optional ByVal RechNr As String = Nothing,
                           Optional ByVal LiefNr As String = Nothing,
                           Optional ByVal NeuLaden As Boolean = True,
                           Optional ByVal Filter As KrediFilter = Nothing,
                           Optional ByVal Liste As KrediVerwDruckEingangsliste.ListenArt = KrediVerwDruckEingangsliste.ListenArt.Rechnungseingangsliste)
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
            Case KrediVerwAnsicht.ListenDrucken
                panelFormHolder.SubForm = New KrediVerwDruckEingangsliste(Liste)
        End Select
    End Sub

    ''' <summary>Shows this invoice of this supplier in the open-items view.</summary>
    Public Sub ShowKreditor(ByVal RechNr As String, ByVal LiefNr As String)
        LoadAnsicht(KrediVerwAnsicht.Kreditorübersicht, RechNr, LiefNr)
    End Sub

End Class
