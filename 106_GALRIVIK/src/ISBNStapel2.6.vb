' Handles the order-type checkboxes of the ISBN batch form. For each article they decide whether
' it is reserved (Vormerken), ordered from stock (Lagerbestellung) or ordered from the publisher
' (Verlagsbestellung). Clicks on cbVorm, cbLager and cbVerl go through wertAendern, which walks
' every grid row, reads the supplier from the row's Status text through bestellenbei, and writes
' the flag into both listArtikel and the row's cell, keeping Verlagsbestellung exclusive of the
' other two. Rows for some suppliers are left unchanged and their names are collected into a
' notice instead. The check_ checkboxes apply the same exclusivity among themselves without
' touching any rows, and the class flags werteGeladen, ChangeAufrufen, erstesladen and
' noValueChanged gate the row updates.
Imports Quatero.Controls

Partial Public Class ISBNStapel2
    Inherits LightForm

#Region "Delegaten"
    Private Delegate Sub DEL_SetAnzahl()
    ''' <summary>
    ''' Läd die Artikel, die Verlag oder das Bestellzeichen noch nicht ermitteln konnte.
    ''' (Suchbegriff und Datenbank müssen dabei in der Relation der entsprechenden Spalte des grdPositionen stehen)
    ''' </summary>
    ''' <param name="isbn">Beinhaltet die zu ladenden ISBN ("978-885-...")</param>
    ''' <param name="db">Beinhaltet die zu ladende Datenbank ("9788851010099||9788851010105||9788851010112")</param>
    ''' <remarks>Für jede Datenbank wird ein Ladevorgang angestoßen und jede Datenbank benötigt einen Ladevorgang</remarks>
    Private Delegate Sub DEL_ArtikelDownloader(ByVal isbn As String, ByVal db As String)
    ''' <summary>
    ''' Trägt ienen Artikle in die Datenbank ein und aktualisiert den Preis. Die Existenz des Artikels wird geprüft. Auch wird geprüft, ob der Preis bereits in der Datenbank steht,
    ''' um diesen bei Bedarf zu importieren.
    ''' </summary>
    ''' <param name="Menge">Gewünschte Menge</param>
    ''' <param name="ISBN">ISBN des Artikel</param>
    ''' <param name="Autoren">Autorenstring</param>
    ''' <param name="Titel">Titel des Buches</param>
    ''' <param name="Preis">Collection mit dem Preis des Artikels (optional)</param>
    ''' <param name="Bestellzeichen">Bestellzeichen des Kunden</param>
    ''' <param name="StatusText">Statustext nachdem der Artikel immportiert wurde</param>
    ''' <param name="Meldenummer">int385 Meldenummer (oder Geschäftsstellung)</param>
    ''' <param name="img">Bild des Artikels</param>
    ''' <returns>Key des eingetragenen Artikels</returns>
    Private Delegate Function DEL_ArtikelEintragen(ByVal Menge As Integer, ByVal ISBN As String, _
                                                   ByVal Autoren As String, ByVal Titel As String, _
                                                   ByVal Preis As clsArtikelPreisCollection, _
                                                   ByVal Bestellzeichen As String, ByVal StatusText As String, _
                                                   ByVal Meldenummer As String, ByVal Vormerken As Boolean, _
                                                   ByVal Lagerbest As Boolean, ByVal VerlBest As Boolean, _
                                                   ByRef img As Image) As Integer

    Private Delegate Sub DEL_LoadList(ByVal vorherSpeichern As Boolean)
#End Region

    ''' <summary>
    ''' Applies one order flag to every article row, using a rule that depends on the supplier
    ''' parsed from the row's Status. Row x of grdArtikel and listArtikel(x) are addressed with the
    ''' same index, so both must hold the articles in the same order and count. When cb is given, a
    ''' push notice lists the suppliers whose rows were left unchanged; it appears only while cb is
    ''' checked, so unchecking never produces a notice.
    ''' </summary>
    Private Sub wertAendern(ByVal cell As String, ByVal bool As Boolean, Optional ByVal cb As CheckBox = Nothing)

        ' Collects the names of suppliers whose rows were not changed. The three Booleans below
        ' ensure each name is added at most once per call, and erste decides whether the separator
        ' " ," is written before a name.
        Dim strhaken As String = ""
        Dim Könemann As Boolean = False
        Dim IBU As Boolean = False
        Dim Umbreit As Boolean = False
        Dim erste As Boolean = True

        ' While erstesladen is True the call does nothing, and no notice is shown either.
        If erstesladen = False Then

            For x = 0 To grdArtikel.Rows.Count - 1

                ' Rows whose Status still contains strWirdAbgerufenText are skipped entirely, so
                ' their flags keep their previous values.
                If grdArtikel.Rows(x).Cells("Status").Value.ToString.Contains(strWirdAbgerufenText) Then
                    Continue For
                End If

                ' Example with cell "Verlagsbestellung" and True: a KNV row gets Verlagsbestellung
                ' set and Lagerbestellung and Vormerken cleared; an IBU row then adds " IBU
                ' Direktbestellung"; an Umbreit row adds " ,Umbreit", giving " IBU
                ' Direktbestellung ,Umbreit". Suppliers that match no case are left untouched and
                ' not reported.
                Select Case bestellenbei(grdArtikel.Rows(x).Cells("Status").Value)


                    ' KNV rows accept every flag. Turning Vormerken or Lagerbestellung on clears
                    ' Verlagsbestellung, and turning Verlagsbestellung on clears both others, in
                    ' the article object and the grid cell alike. Turning a flag off clears only
                    ' that flag.
                    Case "KNV"
                        Select Case cell
                            Case "Vormerken"
                                listArtikel(x).artikel.Vormerken = bool
                                grdArtikel.Rows(x).Cells(cell).Value = bool
                                If bool = True Then
                                    listArtikel(x).artikel.Verlagsbestellung = Not bool
                                    grdArtikel.Rows(x).Cells("Verlagsbestellung").Value = Not bool
                                End If

                            Case "Lagerbestellung"
                                listArtikel(x).artikel.LagerBestellung = bool
                                grdArtikel.Rows(x).Cells(cell).Value = bool
                                If bool = True Then
                                    listArtikel(x).artikel.Verlagsbestellung = Not bool
                                    grdArtikel.Rows(x).Cells("Verlagsbestellung").Value = Not bool
                                End If

                            Case "Verlagsbestellung"
                                listArtikel(x).artikel.Verlagsbestellung = bool
                                grdArtikel.Rows(x).Cells(cell).Value = bool
                                If bool = True Then
                                    listArtikel(x).artikel.LagerBestellung = Not bool
                                    grdArtikel.Rows(x).Cells("Lagerbestellung").Value = Not bool
                                    listArtikel(x).artikel.Vormerken = Not bool
                                    grdArtikel.Rows(x).Cells("Vormerken").Value = Not bool
                                End If

                        End Select

                    ' Könemann rows accept Vormerken and Lagerbestellung exactly as KNV does.
                    ' Verlagsbestellung is never written here: the row keeps its value and the
                    ' supplier is only noted for the notice.
                    Case "Könemann"

                        Select Case cell
                            Case "Vormerken"
                                listArtikel(x).artikel.Vormerken = bool
                                grdArtikel.Rows(x).Cells(cell).Value = bool
                                If bool = True Then
                                    listArtikel(x).artikel.Verlagsbestellung = Not bool
                                    grdArtikel.Rows(x).Cells("Verlagsbestellung").Value = Not bool
                                End If

                            Case "Lagerbestellung"
                                listArtikel(x).artikel.LagerBestellung = bool
                                grdArtikel.Rows(x).Cells(cell).Value = bool
                                If bool = True Then
                                    listArtikel(x).artikel.Verlagsbestellung = Not bool
                                    grdArtikel.Rows(x).Cells("Verlagsbestellung").Value = Not bool
                                End If

                            Case "Verlagsbestellung"
                                If erste = True Then
                                    If Könemann = False Then
                                        strhaken &= " Könemann"
                                        erste = False
                                        Könemann = True
                                    End If
                                Else
                                    If Könemann = False Then
                                        strhaken &= " ,Könemann"
                                        Könemann = True
                                    End If
                                End If
                        End Select


                    ' IBU rows are not changed by any of the three flags; every request only notes
                    ' "IBU Direktbestellung" once.
                    Case "IBU"
                        Select Case cell
                            Case "Vormerken"
                                If erste = True AndAlso IBU = False Then
                                    strhaken &= " IBU Direktbestellung"
                                    erste = False
                                    IBU = True
                                End If
                                ' Once the block above has set IBU, this check fails, so the name
                                ' is not added twice when it is the first entry.
                                If IBU = False Then
                                    strhaken &= " ,IBU Direktbestellung"
                                    IBU = True
                                End If
                            Case "Lagerbestellung"
                                If erste = True AndAlso IBU = False Then
                                    strhaken &= " IBU Direktbestellung"
                                    erste = False
                                    IBU = True
                                End If
                                If IBU = False Then
                                    strhaken &= " ,IBU Direktbestellung"
                                    IBU = True
                                End If
                            Case "Verlagsbestellung"
                                If erste = True AndAlso IBU = False Then
                                    strhaken &= " IBU Direktbestellung"
                                    erste = False
                                    IBU = True
                                End If
                                If IBU = False Then
                                    strhaken &= " ,IBU Direktbestellung"
                                    IBU = True
                                End If
                        End Select

                    ' Umbreit rows follow the same rule as Könemann rows.
                    Case "Umbreit"
                        Select Case cell
                            Case "Vormerken"
                                listArtikel(x).artikel.Vormerken = bool
                                grdArtikel.Rows(x).Cells(cell).Value = bool
                                If bool = True Then
                                    listArtikel(x).artikel.Verlagsbestellung = Not bool
                                    grdArtikel.Rows(x).Cells("Verlagsbestellung").Value = Not bool
                                End If

                            Case "Lagerbestellung"
                                listArtikel(x).artikel.LagerBestellung = bool
                                grdArtikel.Rows(x).Cells(cell).Value = bool
                                If bool = True Then
                                    listArtikel(x).artikel.Verlagsbestellung = Not bool
                                    grdArtikel.Rows(x).Cells("Verlagsbestellung").Value = Not bool
                                End If

                            Case "Verlagsbestellung"
                                If erste = True Then
                                    If Umbreit = False Then
                                        strhaken &= " Umbreit"
                                        erste = False
                                        Umbreit = True
                                    End If
                                Else
                                    If Umbreit = False Then
                                        strhaken &= " ,Umbreit"
                                        Umbreit = True
                                    End If
                                End If
                        End Select


                End Select

            Next
            If cb Is Nothing = False Then
                If strhaken <> "" And cb.Checked Then
                    objUtil.showPushInfo("Es konnten nicht alle Haken gesetzt werden, da Bestellungen von " & strhaken & " vorhanden sind", 10)
                End If
            End If

        End If
    End Sub

    Private Sub cbVorm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVorm.Click

        ' The control toggles Checked before Click is raised. So while werteGeladen is False the
        ' click is undone by flipping Checked back. With ChangeAufrufen False the checkbox keeps
        ' its new state but no row is touched.
        If werteGeladen = True Then

            If ChangeAufrufen = True Then
                ' noValueChanged is held True only while wertAendern rewrites the rows and is
                ' reset right after.
                noValueChanged = True
                If cbVorm.Checked Then

                    wertAendern("Vormerken", True, sender)
                    ' Setting Checked in code does not raise Click, so cbVerl is only cleared on
                    ' screen. For KNV, Könemann and Umbreit rows, wertAendern has already cleared
                    ' Verlagsbestellung when turning Vormerken on.
                    cbVerl.Checked = False

                Else
                    wertAendern("Vormerken", False, sender)
                End If
                noValueChanged = False
            End If
        Else
            cbVorm.Checked = Not cbVorm.Checked
        End If
    End Sub

    Private Sub cbLager_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLager.Click
        If werteGeladen = True Then
            If ChangeAufrufen = True Then
                noValueChanged = True
                If cbLager.Checked Then

                    wertAendern("Lagerbestellung", True, sender)
                    ' As with cbVorm, clearing cbVerl here does not call wertAendern again; the
                    ' rows were already adjusted by the Lagerbestellung branch.
                    cbVerl.Checked = False

                Else
                    wertAendern("Lagerbestellung", False, sender)
                End If
                noValueChanged = False
            End If
        Else
            ' Same undo of the automatic toggle as in cbVorm_Click.
            cbLager.Checked = Not cbLager.Checked
        End If
    End Sub


    Private Sub cbVerl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVerl.Click
        If werteGeladen = True Then

            If ChangeAufrufen = True Then
                noValueChanged = True
                If cbVerl.Checked Then
                    ' Both other checkboxes are cleared without reapplying them to rows. Only KNV
                    ' rows have had both flags cleared by wertAendern; Könemann, IBU and Umbreit
                    ' rows keep theirs.
                    Me.wertAendern("Verlagsbestellung", True, sender)
                    cbVorm.Checked = False
                    cbLager.Checked = False

                Else
                    wertAendern("Verlagsbestellung", False, sender)
                End If
                noValueChanged = False
            End If
        Else
            ' Same undo of the automatic toggle as in cbVorm_Click.
            cbVerl.Checked = Not cbVerl.Checked
        End If
    End Sub
    ''' <summary>
    ''' Returns the third space-separated word of a Status text; for example, "a b KNV c" gives
    ''' "KNV". The text needs at least three parts split on single spaces, otherwise the index is
    ''' out of range. A double space produces an empty part that shifts the supplier to another
    ''' position.
    ''' </summary>
    Private Function bestellenbei(ByVal status As String) As String
        Dim strArray As Array = status.Split(" ")

        bestellenbei = strArray(2)

    End Function

    ''' <summary>
    ''' Each change of the publisher selection hands the combo box itself to
    ''' check_LagerBestellungVisible.
    ''' </summary>
    Private Sub cmb_EinheitsVerlag_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_EinheitsVerlag.SelectedIndexChanged
        check_LagerBestellungVisible(cmb_EinheitsVerlag)
    End Sub
    ''' <summary>
    ''' Checking check_Verlagsbest clears the other two boxes. Those boxes raise CheckedChanged
    ''' again, but with Checked False their handlers do nothing, so the chain stops after one step.
    ''' </summary>
    Private Sub check_Verlagsbest_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check_Verlagsbest.CheckedChanged
        If (DirectCast(sender, CheckBox)).Checked = True Then
            check_Lagerbestellung.Checked = False
            check_Vormerken.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' check_Vormerken and check_Lagerbestellung only exclude check_Verlagsbest, so the two of them
    ''' may be checked together.
    ''' </summary>
    Private Sub check_Vormerken_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check_Vormerken.CheckedChanged
        If (DirectCast(sender, CheckBox)).Checked = True Then
            check_Verlagsbest.Checked = False
        End If
    End Sub

    Private Sub check_Lagerbestellung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check_Lagerbestellung.CheckedChanged
        If (DirectCast(sender, CheckBox)).Checked = True Then
            check_Verlagsbest.Checked = False
        End If
    End Sub
End Class
