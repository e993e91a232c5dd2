''' <summary>
''' Sets which buttons of the order form are visible for one order, based on its status code, its
''' positions and one order setting. The public method first hides all the buttons it manages and
''' then turns specific ones back on, so each call fully recomputes the view. A private helper
''' decides whether the pickup-slip button applies. With no order passed, everything it manages
''' stays hidden.
''' </summary>
Public Class clsSetViews

    Public Sub setAnsichtOrderForm(ByRef frmOrder As GALRIVIK_OrderV2, objOrder As clsBaseOrder)
        frmOrder.cmd_Wareneingang.Visible = False
        frmOrder.cmd_Bestellen.Visible = False
        frmOrder.cmd_BestellungLöschen.Visible = False
        frmOrder.cmd_NeuBestellen.Visible = False
        frmOrder.cmd_AbholscheinDrucken.Visible = False
        frmOrder.cmd_Archivieren.Visible = False
        frmOrder.cmd_Position_Bearbeiten.Visible = False
        frmOrder.cmd_Position_BestandabfrageStarten.Visible = False
        frmOrder.cmd_Position_DetaillsAnzeigen.Visible = False
        frmOrder.cmd_Position_Loeschen.Visible = False
        frmOrder.tsb_DeleteCurPos.Enabled = True

        frmOrder.cmd_Position_ShowInfo.Visible = False

        ' With objOrder Nothing, none of the branches below run, so only the defaults set above
        ' remain: all listed buttons hidden and tsb_DeleteCurPos enabled.
        If Not objOrder Is Nothing Then
            If Not objOrder.Positionen Is Nothing Then
                If objOrder.Positionen.Count > 0 Then
                    frmOrder.cmd_Position_ShowInfo.Visible = True
                    frmOrder.cmd_Position_BestandabfrageStarten.Visible = True
                    frmOrder.cmd_Position_DetaillsAnzeigen.Visible = True
                End If
            End If
            ' The delete button follows this setting for every status, but status AO shows it
            ' further down even when the setting is off.
            If Grunddaten.SettingsOrder.BestellungenLoeschenErlauben Then
                frmOrder.cmd_BestellungLöschen.Visible = True
            End If
            If objOrder.Status = "LT" Then
                frmOrder.cmd_NeuBestellen.Visible = True
            End If
            If objOrder.Status = "LL" Then
                frmOrder.cmd_Archivieren.Visible = True
            End If
            If objOrder.Status = "BE" Then
                frmOrder.cmd_Wareneingang.Visible = True
                frmOrder.cmd_Bestellen.Visible = True
                frmOrder.cmd_Archivieren.Visible = True
                ' For BE, NeuBestellen appears only after a report file has been applied and that
                ' report left at least one position not fully deliverable.
                If objOrder.isMeldeDateiVerarbeitet And objOrder.isAllesLieferbar = False Then
                    frmOrder.cmd_NeuBestellen.Visible = True
                End If
                If checkAbholscheinDruckbar(objOrder) Then
                    frmOrder.cmd_AbholscheinDrucken.Visible = True
                End If
            End If

            If objOrder.Status = "AO" Then
                'Bestellung bestellen ist jetzt dabei.
                frmOrder.cmd_Bestellen.Visible = True

                frmOrder.cmd_BestellungLöschen.Visible = True
                frmOrder.tsb_DeleteCurPos.Enabled = True
                'wenn es Positionen gibt soll der Bearbeitungsbutton-sichtbar werden
                If Not objOrder.Positionen Is Nothing Then
                    If objOrder.Positionen.Count > 0 Then
                        frmOrder.cmd_Position_Bearbeiten.Visible = True
                        frmOrder.cmd_Position_Loeschen.Visible = True
                        ' In AO the info button is hidden again, although the first block showed
                        ' it for the same positions, so the order of these two blocks decides the
                        ' result.
                        frmOrder.cmd_Position_ShowInfo.Visible = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as any position has a non-empty Abholername or Bestellkennzeichen.
    ''' Comparison binds tighter than Not, so each Not negates one equality. An order with zero
    ''' positions gives False.
    ''' </summary>
    Private Function checkAbholscheinDruckbar(ByRef order As clsBaseOrder) As Boolean
        For idx = 0 To order.Positionen.Count - 1
            If Not order.Positionen(idx).Abholername = "" Or Not order.Positionen(idx).Bestellkennzeichen = "" Then
                Return True
            End If
        Next
        Return False
    End Function
End Class
