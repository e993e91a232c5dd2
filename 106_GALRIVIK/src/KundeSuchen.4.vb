' Adds customer merging, a right-click menu and Enter-key handling to the customer search form. A
' right-click on a grid row offers a merge or an Excel export. The merge opens a second instance
' of this same form as a picker and fills the empty fields of the current customer from the picked
' one. It then writes that record, moves the picked customer's orders over and flags the picked
' customer as deleted. Each database step runs only if the step before it succeeded, and the
' search is rerun at the end so the grid shows the result.
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports System.Data.SQLite
Imports System.ServiceModel
Imports System.Xml.XPath
Imports System.Linq
Imports System.Web.Script.Serialization
Imports System.Data

Partial Public Class KundeSuchen
    Inherits System.Windows.Forms.Form

#Region "Variablen"

#End Region

#Region "Daten"

    ''' <summary>
    ''' Aktuellen Kunden mit einem ausgewählten Kunden zusammenführen
    ''' </summary>
    Public Sub KundenZusammenführen()
        ' Stays Nothing when the picker closes without a customer holding data; the confirmation
        ' is still asked then, but the merge block is skipped.
        Dim objKund As clsKundenAdresse = Nothing
        ' The source is the customer this form currently shows; it keeps its number and receives
        ' the missing data.
        Dim objQuellKund As clsKundenAdresse = objCon.getKundenAdresse(curAdressnummer)
        ' ShowDialog blocks until the picker closes, so m_Kundenadresse is only read after the
        ' user has chosen.
        Dim objSuch As New KundeSuchen(objCon, "", False)
        objSuch.ShowDialog()

        If (objSuch.m_Kundenadresse IsNot Nothing) Then
            If (objSuch.m_Kundenadresse.DatenVorhanden) Then
                objKund = objSuch.m_Kundenadresse
            End If
        End If

        If (objutil.showMessageYesNo("Achtung: Beim Zusammenführen werden nur nicht vorhandene Daten des Quellkunden mit denen des alten Kunden überschrieben. Fortsetzen?", "Kundendaten zusammenführen", "Kunden zusammenführen", "Abbrechen", MessageBoxStyle.PictureExclamation) = MsgBoxResult.Yes) Then
            'Kunde zusammenführen
            If (objQuellKund IsNot Nothing And objKund IsNot Nothing AndAlso objQuellKund.Kundennummer <> objKund.Kundennummer) Then
                'Datensätze zusammenführen
                If (objQuellKund.Anrede = "") Then objQuellKund.Anrede = objKund.Anrede
                ' Only empty strings count as missing. If the source's Email is "" and the picked
                ' one has an address, the picked address is taken; if both are set, the source's
                ' value stays. Telefon2 and Interessen are not merged and keep the source's
                ' values.
                If (objQuellKund.Bonität = "") Then objQuellKund.Bonität = objKund.Bonität
                If (objQuellKund.Email = "") Then objQuellKund.Email = objKund.Email
                If (objQuellKund.Fax = "") Then objQuellKund.Fax = objKund.Fax
                If (objQuellKund.Firmenname = "") Then objQuellKund.Firmenname = objKund.Firmenname
                If (objQuellKund.Handynummer = "") Then objQuellKund.Handynummer = objKund.Handynummer
                If (objQuellKund.Hausnummer = "") Then objQuellKund.Hausnummer = objKund.Hausnummer
                If (objQuellKund.Land = "") Then objQuellKund.Land = objKund.Land
                If (objQuellKund.Nachname = "") Then objQuellKund.Nachname = objKund.Nachname
                If (objQuellKund.Notiz = "") Then objQuellKund.Notiz = objKund.Notiz
                If (objQuellKund.Ort = "") Then objQuellKund.Ort = objKund.Ort
                If (objQuellKund.PLZ = "") Then objQuellKund.PLZ = objKund.PLZ
                If (objQuellKund.Strasse = "") Then objQuellKund.Strasse = objKund.Strasse
                If (objQuellKund.Suchname = "") Then objQuellKund.Suchname = objKund.Suchname
                If (objQuellKund.Telefon = "") Then objQuellKund.Telefon = objKund.Telefon
                If (objQuellKund.UmsatzSteuerID = "") Then objQuellKund.UmsatzSteuerID = objKund.UmsatzSteuerID
                If (objQuellKund.Vorname = "") Then objQuellKund.Vorname = objKund.Vorname

                ' The same command variable is reused for the address update and the order update.
                Dim cmd As SQLiteCommand
                Dim res As Integer
                Dim strAbfrage As String = ""

                'Quellkunden updaten
                strAbfrage = "UPDATE Adressen SET Suchname=@Suchname, Gruppe=@Gruppe, Vorname=@Vorname, Nachname=@Nachname, Strasse=@Strasse, Ort=@Ort, PLZ=@PLZ, Land=@Land, Anrede=@Anrede, Telefon=@Telefon, Telefon2=@Telefon2, Fax=@Fax, Mobil=@Mobil, Email=@Email, Notiz=@Notiz, Bonitaet=@Bonitaet, Interessen=@Interessen WHERE Nummer=@Nummer"
                ' Addresses are written through the main connection; orders live on the separate
                ' order connection used further down.
                cmd = New SQLiteCommand(strAbfrage, objCon.Connection)
                ' Every text value is trimmed and has its apostrophes turned into backticks before
                ' binding.
                cmd.Parameters.Add("@Suchname", DbType.String).Value = Trim(objQuellKund.Suchname.Replace("'", "`"))
                ' The group comes from the combo box, not from the merged record: index 0 is
                ' stored as 1, and no selection (-1) stores 0.
                cmd.Parameters.Add("@Gruppe", DbType.Int16).Value = cmb_Gruppe.SelectedIndex + 1
                cmd.Parameters.Add("@Vorname", DbType.String).Value = Trim(objQuellKund.Vorname.Replace("'", "`"))
                cmd.Parameters.Add("@Nachname", DbType.String).Value = Trim(objQuellKund.Nachname.Replace("'", "`"))
                cmd.Parameters.Add("@Strasse", DbType.String).Value = Trim(objQuellKund.Strasse.Replace("'", "`"))
                cmd.Parameters.Add("@Ort", DbType.String).Value = Trim(objQuellKund.Ort.Replace("'", "`"))
                cmd.Parameters.Add("@PLZ", DbType.String).Value = Trim(objQuellKund.PLZ.Replace("'", "`"))
                cmd.Parameters.Add("@Land", DbType.String).Value = Trim(objQuellKund.Land.Replace("'", "`"))
                cmd.Parameters.Add("@Anrede", DbType.String).Value = Trim(objQuellKund.Anrede.Replace("'", "`"))
                cmd.Parameters.Add("@Telefon", DbType.String).Value = Trim(objQuellKund.Telefon.Replace("'", "`"))
                cmd.Parameters.Add("@Telefon2", DbType.String).Value = Trim(objQuellKund.Telefon2.Replace("'", "`"))
                cmd.Parameters.Add("@Fax", DbType.String).Value = Trim(objQuellKund.Fax.Replace("'", "`"))
                cmd.Parameters.Add("@Mobil", DbType.String).Value = Trim(objQuellKund.Handynummer.Replace("'", "`"))
                cmd.Parameters.Add("@Email", DbType.String).Value = Trim(objQuellKund.Email.Replace("'", "`"))
                cmd.Parameters.Add("@Notiz", DbType.String).Value = Trim(objQuellKund.Notiz.Replace("'", "`"))
                cmd.Parameters.Add("@Bonitaet", DbType.String).Value = Trim(objQuellKund.Bonität.Replace("'", "`"))
                cmd.Parameters.Add("@Interessen", DbType.String).Value = Trim(objQuellKund.Interessen.Replace("'", "`"))
                ' The WHERE clause uses the source's number, so the merged record lives on under
                ' that number.
                cmd.Parameters.Add("@Nummer", DbType.Int32).Value = objQuellKund.Kundennummer

                Try
                    res = cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' -2 marks a failed step for the checks that follow.
                    res = -2
                    objutil.showMessageOK("Fehler beim Zusammenführen der Kundendaten, bitte informieren Sie den Beispielsoft Support.", "Fehler beim Zusammenführen")
                End Try

                ' Exactly one address row must have been updated; 0 (no row with that number) or
                ' -2 stops before any order is touched.
                If (res = 1) Then
                    'Bestellungen umdrehen
                    strAbfrage = "UPDATE Bestellungen_Detail SET KundenID = @KundenID, Abholername=@Abholername WHERE Bestellungen_Detail.KundenID = @AlteKundenID"
                    ' The order database is opened lazily and only if its file exists. Otherwise
                    ' the connection stays Nothing, the command throws, the catch sets -2 and the
                    ' old customer is not flagged.
                    If (objCon.CONNECTION_ORDER Is Nothing AndAlso objCon.isDBCreated(objCon.DBPATH_ORDER)) Then
                        objCon.init(SQLITEDB.ORDER, False)
                    End If

                    cmd = New SQLiteCommand(strAbfrage, objCon.CONNECTION_ORDER)
                    cmd.Parameters.Add("@KundenID", DbType.Int32).Value = objQuellKund.Kundennummer
                    ' The collector name of every moved order is overwritten with the source's
                    ' prefixed customer number.
                    cmd.Parameters.Add("@Abholername", DbType.String).Value = objQuellKund.KundennummerMitPräfix
                    cmd.Parameters.Add("@AlteKundenID", DbType.Int32).Value = objKund.Kundennummer
                    Try
                        res = cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        res = -2
                        objutil.showMessageOK("Fehler beim Aktualisieren der Bestellkartei, bitte informieren Sie den Beispielsoft Support.", "Fehler beim aktualisieren")
                    End Try

                    ' Zero moved orders still counts as success, for a picked customer without
                    ' orders; only -2 stops here.
                    If (res >= 0) Then
                        'Alten Kunden löschen
                        Try
                            ' The old row is kept and only flagged as deleted; its number is put
                            ' into the SQL text directly.
                            res = CInt(objCon.ExecuteNonQuery("UPDATE Adressen SET GELOESCHT = 1 WHERE Nummer = " & objKund.Kundennummer, objCon.Connection, False, True))
                        Catch ex As Exception
                            res = -2
                            objutil.showMessageOK("Fehler beim Löschen des alten Kunden, bitte informieren Sie den Beispielsoft Support.", "Fehler beim Löschen")
                        End Try

                        ' The success message appears only when the flag update did not throw.
                        If (res <> -2) Then
                            objutil.showMessageOK("Die Kunden wurden zusammengeführt und sind nun unter der Kundennummer " & objQuellKund.Kundennummer & " zu finden.", "Zusammenführen abgeschlossen")
                        End If
                    End If
                End If
            End If
        End If
        ' Runs on every path, including a declined confirmation or a failed step, so the grid is
        ' refreshed.
        sucheStarten()
    End Sub

    Private Sub grdKunden_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdKunden.CellMouseDown
        ' In isLiBraSMode no context menu is offered.
        If (isLiBraSMode = False) Then
            ' RowIndex -1 is the header row and is excluded; the clicked row is selected first so
            ' the user sees which row the menu belongs to.
            If (e.Button = System.Windows.Forms.MouseButtons.Right And e.RowIndex >= 0) Then
                grdKunden.Rows(e.RowIndex).Selected = True

                Dim popup As New PopUp(sender)

                popup.AddItem("Kunde zusammenführen", AddressOf KundenZusammenführen)
                popup.AddItem("Liste als Excel-Datei speichern", AddressOf ExportExcel)

                popup.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Exports the whole grid as it is currently shown through objutil.
    ''' </summary>
    Private Sub ExportExcel()
        Call objutil.dgvToExcel(grdKunden)
    End Sub
    Private Sub grdKunden_KeyDown(sender As Object, e As KeyEventArgs) Handles grdKunden.KeyDown
        ' Enter is always consumed so the DataGridView does not move to the next row.
        If e.KeyCode = Keys.Enter Then e.Handled = True

        If (cmd_KundeGewaehlt.Visible = True) Then
            ' Enter closes the form only when it acts as a picker (select button visible), a row
            ' is selected and no search is running.
            If (e.KeyCode = Keys.Enter AndAlso grdKunden.SelectedRows.Count > 0 AndAlso blnSucheLäuft = False) Then
                CloseMe()
            End If
        End If
    End Sub


#End Region

End Class
