''' <summary>
''' Shows the history of past ebook orders in a list box. On load it reads the stored order list
''' from a file in the module storage path and writes each order as a block of text lines, or shows
''' a placeholder line when nothing is stored. The filter box narrows that same loaded list by ISBN,
''' EAN, customer name or customer ID and redraws it through the same rendering routine. Clearing
''' the filter redraws the full list.
''' </summary>
Public Class frmOrderEbookHistory
    ''' <summary>
    ''' Holds the full loaded list; filtering builds a separate list and never replaces this one, so
    ''' clearing the filter can show every order again.
    ''' </summary>
    Dim lstEbookOrder As New List(Of clsEbookOrder)
    Dim objXML As New clsXML
    Dim objutil As New clsUtils
    Private Sub frmOrderEbookHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The result may be Nothing; that case shows the same placeholder as an empty list.
        lstEbookOrder = objXML.SoapDeserialize(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadModule & "EbookOrders.dat", lstEbookOrder.GetType)
        If Not lstEbookOrder Is Nothing Then
            If lstEbookOrder.Count > 0 Then
                loadItems(lstEbookOrder)
            Else
                listEbookOrders.Items.Add("Aktuell sind noch keine vergangenen Bestellungen vorhanden.")
            End If
        Else
            listEbookOrders.Items.Add("Aktuell sind noch keine vergangenen Bestellungen vorhanden.")
        End If
       
    End Sub
    Private Sub loadItems(ByVal lst As List(Of clsEbookOrder))
       
        ' Clearing first makes every call replace the display rather than append to it.
        listEbookOrders.Items.Clear()
        For Each o As clsEbookOrder In lst
            With listEbookOrders.Items
                .Add("Bestellung vom " & o.Bestelldatum)
                .Add("TitelID: " & o.TitelID)
                ' Title and ISBN lines appear only when article data is attached to the order.
                If Not o.artikel Is Nothing Then
                    .Add("Titel: " & o.artikel.Titel)
                    .Add("ISBN: " & o.artikel.EAN)
                End If
                If Not o.Kundenname = "" Then
                    ' The customer ID suffix is added only when an ID is present.
                    .Add("Kunde: " & o.Kundenname & If(o.KundenID = "", "", " (KundenID: " & o.KundenID & ")"))
                End If
                ' An undefined enum value gives no name, leaving just the label.
                .Add("Bestellt bei: " & [Enum].GetName(GetType(BestellenBeiBarsortiment), o.BestelltBei))
                .Add("TransaktionsID :" & o.Token)
                .Add("")
                .Add("Downloadlink")
                .Add(o.DownloadLink)
                .Add("")
                ' Two blank lines separate one order's block from the next.
                .Add("")
            End With

        Next
    End Sub
    Private Sub listEbookOrders_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listEbookOrders.MouseDoubleClick
        ' Text is the selected item only, so just one line is copied, for example the link under
        ' "Downloadlink".
        Clipboard.SetText(listEbookOrders.Text)
        objutil.showPushInfo("Der Text wurde in die Zwischenablage kopiert", 5)
    End Sub

    Private Sub cmd_FilterLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_FilterLoeschen.Click
        txt_Filter.Text = ""
        loadItems(lstEbookOrder)
    End Sub

    Private Sub cmd_SuchenFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_SuchenFilter.Click
        suchen()
    End Sub

    Private Sub txt_Filter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Filter.KeyUp
        ' Enter with an empty box does nothing, but the search button still calls suchen, which
        ' then shows the no-input hint.
        If e.KeyCode = Keys.Enter Then
            If txt_Filter.Text <> "" Then
                suchen()

            End If
        End If
    End Sub

    Private Sub suchen()
        Try
            listEbookOrders.Items.Clear()
            If (Not Trim(txt_Filter.Text) = "") Then
                ' Like with surrounding "*" tests for a substring. ISBN and EAN matching is
                ' case-sensitive, while name and ID are upper-cased on both sides. Orders without
                ' article data can still match by customer.
                Dim tmplst = (From d In lstEbookOrder Where ((d.artikel IsNot Nothing AndAlso ((d.artikel.ISBN Like "*" & txt_Filter.Text & "*") Or (d.artikel.EAN Like "*" & txt_Filter.Text & "*"))) Or (UCase(d.Kundenname) Like "*" & UCase(txt_Filter.Text) & "*" Or UCase(d.KundenID) Like "*" & UCase(txt_Filter.Text) & "*"))).ToList

                If Not tmplst Is Nothing Then
                    If tmplst.Count > 0 Then
                        loadItems(tmplst)
                    Else
                        listEbookOrders.Items.Add("Es wurden keine Einträge gefunden")
                    End If
                Else
                    listEbookOrders.Items.Add("Es wurden keine Einträge gefunden")
                End If
            Else
                listEbookOrders.Items.Add("Sie haben keine ISBN eingegeben")
            End If
        Catch ex As Exception
            ' Any failure while filtering leaves only this error line in the list.
            listEbookOrders.Items.Add("Fehler beim abrufen der Informationen. Bitte informieren Sie den DORDEREL Support")
        End Try

    End Sub
End Class
