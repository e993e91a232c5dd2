''' <summary>
''' The options window of the position info: a page for each add-in of the add-in folder with its
''' display mode per order status and its sort position (evrovanBaseABAnzeigeAddInOptions).
''' </summary>
Public Class frmAddInOptionen
    Inherits Form

    Private ReadOnly tabAddIns As New TabControl With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Positionsinfo - Optionen"
        Size = New Size(460, 420)
        Controls.Add(tabAddIns)
    End Sub

    Public Sub LoadAddIns(ByVal AddInPfad As String)
        tabAddIns.TabPages.Clear()
        For Each AddIn In frmPosAnzeige.AddInsSuchen(AddInPfad)
            Dim Seite As New TabPage(AddIn.BezeichnungAnzeige()) With {.AutoScroll = True}
            Dim Optionen As New evrovanBaseABAnzeigeAddInOptions
            Seite.Controls.Add(Optionen)
            tabAddIns.TabPages.Add(Seite)
            Optionen.ParentAddIn = AddIn
        Next
    End Sub

End Class
