' Builds an import profile for account transactions and loads a chosen text file into the line
' array m_FileZeilen. GetKontoProfil fills a new KontoProfil from one of two sources, picked by
' the active tab. On the import tab it reads named fields through GetProperty on bs. On the
' settings tab it reads the edit controls directly. In both cases it then adds sign/number pairs
' from grdVorzeichenNummern. DateiAuswählen remembers the last folder in the registry, normalises
' line breaks before splitting, and enables btnDateiVorschau only after a read that does not
' throw.
Imports System.Data.SqlClient

Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Kreditoren.Allgemein

Partial Public Class KontoüberwKontoBew
    Inherits EvrovanForm

    ''' <summary>
    ''' The profile id comes from cmbProfile. If nothing is selected, SelectedValue is Nothing and
    ''' CInt turns it into 0. The result is a new, unsaved object built on every call.
    ''' </summary>
    Private Function GetKontoProfil() As KontoProfil

        Dim Profil As New KontoProfil(CInt(cmbProfile.SelectedValue))


        ' Only the import and settings tabs fill the fields. On any other tab only the id and the
        ' sign/number list are set.
        If Me.TabControl.SelectedTab.Equals(Me.TabImport) Then

            ' EndEdit is called before any field is read, so every GetProperty call below follows
            ' it.
            bs.EndEdit()

            ' Each field is fetched by name. The NZ helpers supply a fallback when the value is
            ' empty.
            Profil.Profilname = NZ(GetProperty(bs, "Profilname"))

            Profil.KassenbuchKontoNr = UtilInt.NZ(GetProperty(bs, "KassenbuchKontoNr"))
            Profil.Trennzeichen = NZ(GetProperty(bs, "Trennzeichen"))
            Profil.Umschlusszeichen = NZ(GetProperty(bs, "Umschlusszeichen"))
            Profil.ErsteZeileTitel = UtilBool.NZ(GetProperty(bs, "ErsteZeileTitel"))
            ' Column numbers fall back to -1, so an empty SpalteSoll yields Profil.SpalteSoll =
            ' -1.
            Profil.SpalteAbsenderEmpf = UtilInt.NZ(GetProperty(bs, "SpalteAbsenderEmpf"), -1)
            Profil.SpalteBetrag = UtilInt.NZ(GetProperty(bs, "SpalteBetrag"), -1)
            Profil.SpalteSoll = UtilInt.NZ(GetProperty(bs, "SpalteSoll"), -1)
            Profil.SpalteHaben = UtilInt.NZ(GetProperty(bs, "SpalteHaben"), -1)
            Profil.SpalteWährung = UtilInt.NZ(GetProperty(bs, "SpalteWährung"), -1)
            Profil.SpalteVZ1 = UtilInt.NZ(GetProperty(bs, "SpalteVZ1"), -1)
            Profil.SpalteVZ2 = UtilInt.NZ(GetProperty(bs, "SpalteVZ2"), -1)
            Profil.SpalteVZ3 = UtilInt.NZ(GetProperty(bs, "SpalteVZ3"), -1)
            Profil.SpalteVZ4 = UtilInt.NZ(GetProperty(bs, "SpalteVZ4"), -1)
            Profil.SpalteVZ5 = UtilInt.NZ(GetProperty(bs, "SpalteVZ5"), -1)
            Profil.SpalteVZ6 = UtilInt.NZ(GetProperty(bs, "SpalteVZ6"), -1)
            Profil.SpalteBuchdatum = UtilInt.NZ(GetProperty(bs, "SpalteBuchdatum"), -1)
            Profil.SpalteVorzeichen = UtilInt.NZ(GetProperty(bs, "SpalteVorzeichen"), -1)
            ' SpaltenVonBisStelle is only stored here. The from/to positions below are copied
            ' whether it is True or False.
            Profil.SpaltenVonBisStelle = UtilBool.NZ(GetProperty(bs, "SpaltenVonBisStelle"))

            Profil.LetzteZeileSummen = UtilBool.NZ(GetProperty(bs, "LetzteZeileSummen"))
            Profil.FesteWährung = UtilBool.NZ(GetProperty(bs, "FesteWährung"))
            Profil.VorzeichenNachNummern = UtilBool.NZ(GetProperty(bs, "VorzeichenNachNummern"))
            Profil.FesteWährungWKZ = NZ(GetProperty(bs, "FesteWährungWKZ"))

            ' Start and end positions use the same -1 fallback as the column numbers.
            Profil.SpalteAbsenderEmpf_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteAbsenderEmpf_VonStelle"), -1)
            Profil.SpalteAbsenderEmpf_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteAbsenderEmpf_BisStelle"), -1)
            Profil.SpalteBetrag_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteBetrag_VonStelle"), -1)
            Profil.SpalteBetrag_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteBetrag_BisStelle"), -1)
            Profil.SpalteWährung_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteWährung_VonStelle"), -1)
            Profil.SpalteWährung_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteWährung_BisStelle"), -1)
            Profil.SpalteVZ1_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ1_VonStelle"), -1)
            Profil.SpalteVZ1_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ1_BisStelle"), -1)
            Profil.SpalteVZ2_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ2_VonStelle"), -1)
            Profil.SpalteVZ2_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ2_BisStelle"), -1)
            Profil.SpalteVZ3_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ3_VonStelle"), -1)
            Profil.SpalteVZ3_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ3_BisStelle"), -1)
            Profil.SpalteVZ4_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ4_VonStelle"), -1)
            Profil.SpalteVZ4_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ4_BisStelle"), -1)
            Profil.SpalteVZ5_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ5_VonStelle"), -1)
            Profil.SpalteVZ5_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ5_BisStelle"), -1)
            Profil.SpalteVZ6_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ6_VonStelle"), -1)
            Profil.SpalteVZ6_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteVZ6_BisStelle"), -1)
            Profil.SpalteBuchdatum_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteBuchdatum_VonStelle"), -1)
            Profil.SpalteBuchdatum_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteBuchdatum_BisStelle"), -1)
            Profil.SpalteVorzeichen_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteVorzeichen_VonStelle"), -1)
            Profil.SpalteVorzeichen_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteVorzeichen_BisStelle"), -1)
            Profil.SpalteHaben_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteHaben_VonStelle"), -1)
            Profil.SpalteHaben_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteHaben_BisStelle"), -1)
            Profil.SpalteSoll_VonStelle = UtilInt.NZ(GetProperty(bs, "SpalteSoll_VonStelle"), -1)
            Profil.SpalteSoll_BisStelle = UtilInt.NZ(GetProperty(bs, "SpalteSoll_BisStelle"), -1)

            ' The date and amount formats are kept as text, with no check of their content.
            Profil.FormatDatum = NZ(GetProperty(bs, "FormatDatum"))
            Profil.FormatBetrag = NZ(GetProperty(bs, "FormatBetrag"))

        ElseIf Me.TabControl.SelectedTab.Equals(Me.TabEinstellungen) Then

            ' This branch reads the controls as currently displayed, with no EndEdit step.
            Profil.Profilname = NZ(Me.txtProfilname.Text)
            Profil.KassenbuchKontoNr = UtilInt.NZ(Me.cmbKassenkonten.SelectedValue)

            ' When no list entry is selected, the typed text is taken instead. For example, a
            ' typed "|" that is not in the list still becomes the separator.
            If Me.cmbTrennzeichen.SelectedItem IsNot Nothing Then
                Profil.Trennzeichen = NZ(Me.cmbTrennzeichen.SelectedItem)
            Else
                Profil.Trennzeichen = NZ(Me.cmbTrennzeichen.Text)
            End If

            If Me.cmbUmschlusszeichen.SelectedItem IsNot Nothing Then
                Profil.Umschlusszeichen = NZ(Me.cmbUmschlusszeichen.SelectedItem)
            Else
                Profil.Umschlusszeichen = NZ(Me.cmbUmschlusszeichen.Text)
            End If

            ' Checked is already Boolean, so no NZ conversion is needed for the checkboxes.
            Profil.ErsteZeileTitel = Me.chkErsteZeileAnders.Checked
            ' A combo with no selection gives Nothing as SelectedValue, which maps to -1 as on the
            ' import tab.
            Profil.SpalteAbsenderEmpf = UtilInt.NZ(Me.cmbAbsEmpf.SelectedValue, -1)
            Profil.SpalteBetrag = UtilInt.NZ(Me.cmbBetrag.SelectedValue, -1)
            Profil.SpalteSoll = UtilInt.NZ(Me.cmbSoll.SelectedValue, -1)
            Profil.SpalteHaben = UtilInt.NZ(Me.cmbHaben.SelectedValue, -1)
            Profil.SpalteWährung = UtilInt.NZ(Me.cmbWährung.SelectedValue, -1)
            Profil.SpalteVZ1 = UtilInt.NZ(Me.cmbVZ1.SelectedValue, -1)
            Profil.SpalteVZ2 = UtilInt.NZ(Me.cmbVZ2.SelectedValue, -1)
            Profil.SpalteVZ3 = UtilInt.NZ(Me.cmbVZ3.SelectedValue, -1)
            Profil.SpalteVZ4 = UtilInt.NZ(Me.cmbVZ4.SelectedValue, -1)
            Profil.SpalteVZ5 = UtilInt.NZ(Me.cmbVZ5.SelectedValue, -1)
            Profil.SpalteVZ6 = UtilInt.NZ(Me.cmbVZ6.SelectedValue, -1)
            Profil.SpalteBuchdatum = UtilInt.NZ(Me.cmbBuchdatum.SelectedValue, -1)
            Profil.SpalteVorzeichen = UtilInt.NZ(Me.cmbVorzeichen.SelectedValue, -1)
            Profil.SpaltenVonBisStelle = Me.chkSpaltenstellenFest.Checked

            Profil.LetzteZeileSummen = Me.chkLetzteZeileSummen.Checked
            Profil.FesteWährung = Me.chkFesteWährung.Checked
            Profil.VorzeichenNachNummern = Me.chkVorzeichenNachNummer.Checked
            ' The fixed currency code is stored even when chkFesteWährung is unchecked.
            Profil.FesteWährungWKZ = NZ(Me.cmbFesteWährung.SelectedValue)

            ' The position text boxes go through UtilInt.NZ with the same -1 fallback as the
            ' combos.
            Profil.SpalteAbsenderEmpf_VonStelle = UtilInt.NZ(Me.txtAbsEmpfVon.Text, -1)
            Profil.SpalteAbsenderEmpf_BisStelle = UtilInt.NZ(Me.txtAbsEmpfBis.Text, -1)
            Profil.SpalteBetrag_VonStelle = UtilInt.NZ(Me.txtBetragVon.Text, -1)
            Profil.SpalteBetrag_BisStelle = UtilInt.NZ(Me.txtBetragBis.Text, -1)
            Profil.SpalteWährung_VonStelle = UtilInt.NZ(Me.txtWährVon.Text, -1)
            Profil.SpalteWährung_BisStelle = UtilInt.NZ(Me.txtWährBis.Text, -1)
            Profil.SpalteVZ1_VonStelle = UtilInt.NZ(Me.txtVZ1Von.Text, -1)
            Profil.SpalteVZ1_BisStelle = UtilInt.NZ(Me.txtVZ1Bis.Text, -1)
            Profil.SpalteVZ2_VonStelle = UtilInt.NZ(Me.txtVZ2Von.Text, -1)
            Profil.SpalteVZ2_BisStelle = UtilInt.NZ(Me.txtVZ2Bis.Text, -1)
            Profil.SpalteVZ3_VonStelle = UtilInt.NZ(Me.txtVZ3Von.Text, -1)
            Profil.SpalteVZ3_BisStelle = UtilInt.NZ(Me.txtVZ3Bis.Text, -1)
            Profil.SpalteVZ4_VonStelle = UtilInt.NZ(Me.txtVZ4Von.Text, -1)
            Profil.SpalteVZ4_BisStelle = UtilInt.NZ(Me.txtVZ4Bis.Text, -1)
            Profil.SpalteVZ5_VonStelle = UtilInt.NZ(Me.txtVZ5Von.Text, -1)
            Profil.SpalteVZ5_BisStelle = UtilInt.NZ(Me.txtVZ5Bis.Text, -1)
            Profil.SpalteVZ6_VonStelle = UtilInt.NZ(Me.txtVZ6Von.Text, -1)
            Profil.SpalteVZ6_BisStelle = UtilInt.NZ(Me.txtVZ6Bis.Text, -1)
            Profil.SpalteBuchdatum_VonStelle = UtilInt.NZ(Me.txtBuchdatumVon.Text, -1)
            Profil.SpalteBuchdatum_BisStelle = UtilInt.NZ(Me.txtBuchdatumBis.Text, -1)
            Profil.SpalteVorzeichen_VonStelle = UtilInt.NZ(Me.txtVorzeichenVon.Text, -1)
            Profil.SpalteVorzeichen_BisStelle = UtilInt.NZ(Me.txtVorzeichenBis.Text, -1)
            Profil.SpalteHaben_VonStelle = UtilInt.NZ(Me.txtHabenVon.Text, -1)
            Profil.SpalteHaben_BisStelle = UtilInt.NZ(Me.txtHabenBis.Text, -1)
            Profil.SpalteSoll_VonStelle = UtilInt.NZ(Me.txtSollVon.Text, -1)
            Profil.SpalteSoll_BisStelle = UtilInt.NZ(Me.txtSollBis.Text, -1)

            Profil.FormatDatum = NZ(Me.txtFormatDatum.Text)
            Profil.FormatBetrag = NZ(Me.txtFormatBetrag.Text)

        End If

        ' The pairs come from the grid on either tab, but only when VorzeichenNachNummern is set.
        ' At that point the grid's DataSource has to be a DataTable for the CType to succeed.
        If Profil.VorzeichenNachNummern Then
            For Each row As DataRow In CType(grdVorzeichenNummern.DataSource, DataTable).Rows
                ' A rejected row only skips that row. The loop goes on, so the remaining pairs are
                ' still added in grid order.
                Try
                    Profil.KontoProfilVorzeichenNummern.Add(New KontoProfilVorzeichenNummer(NZ(row("Vorzeichen")), NZ(row("Nummer"))))
                Catch ex As ArgumentException
                    'bereits vorhanden, wird dann nicht hinzugefügt
                End Try
            Next
        End If

        ' The caller receives the filled object. Nothing is written back to the data source or the
        ' database here.
        Return Profil
    End Function

    ''' <summary>
    ''' The start folder comes from the registry and defaults to "c:\" when no value has been saved
    ''' yet.
    ''' </summary>
    Private Sub DateiAuswählen()

        Dim InitialDirectory As String = RegistryStr.GetSetting(RegistrySection.KontoueberwKontoBew, "KontoBew_InitDirectory", "c:\")

        Dim OPD As New OpenFileDialog
        OPD.InitialDirectory = InitialDirectory
        OPD.RestoreDirectory = True '--Aktuelles Verzeichnis bei Übergabe des Fenster reseten

        If OPD.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                'Pfad ohne Datei sichern, Datei kann sich ab und zu ändern
                InitialDirectory = IO.Path.GetDirectoryName(OPD.FileName)
                ' The folder is saved before the file is read, so it is remembered even when the
                ' read below throws.
                RegistryStr.SaveSetting(RegistrySection.KontoueberwKontoBew, "KontoBew_InitDirectory", InitialDirectory)

                'Längere Texte mit "\r\n" (VbcrLf) sind ggf. als Komentar in der CSV drin und werden nicht erkannt:
                Dim FileZeilen As String = IO.File.ReadAllText(OPD.FileName, System.Text.Encoding.Default)

                ' An empty file sets m_FileZeilen to Nothing, yet the labels and btnDateiVorschau
                ' are still updated. Readers of m_FileZeilen therefore have to handle Nothing.
                If Not IsStringLeer(FileZeilen) Then
                    ' Any CRLF found after the first character means the file's real line ends are
                    ' CRLF. Lone LFs are then treated as breaks inside a field.
                    If FileZeilen.IndexOf(ChrW(13) & ChrW(10)) > 0 Then
                        'Text mit "CrLf" liegt vor --> PseudoZeilen entfernen --> nur echte "CrLf" einbauen:
                        FileZeilen = FileZeilen.Replace(ChrW(13) & ChrW(10), "§?%") 'Zwischenlösung
                        ' Example: "a;b\r\nc\nd;e\r\n" becomes "a;b§?%c\nd;e§?%" after the first
                        ' Replace. After this line it is "a;b§?%c d;e§?%", so the lone LF inside
                        ' the record turns into a space.
                        FileZeilen = FileZeilen.Replace(ChrW(10), " ") 'Neue Zeile entfernen, wenn alle anderen mit "Chrw(13)" und "ChrW(10)" vorliegen
                        FileZeilen = FileZeilen.Replace("§?%", ChrW(13) & ChrW(10))
                        ' Continuing the example, splitting "a;b\r\nc d;e\r\n" on CR gives "a;b",
                        ' "\nc d;e" and "\n". Every element after the first keeps a leading LF,
                        ' and a trailing CRLF leaves a last element holding just the LF.
                        m_FileZeilen = FileZeilen.Split(ChrW(13)) 'Änderung: Nicht "ChrW(13) & ChrW(10)" verwenden!!
                        'daher nur mit 1 Zeichen auf trennen.
                    Else
                        ' Without CRLF the file is split on LF. Any lone CR stays inside the line
                        ' text.
                        m_FileZeilen = FileZeilen.Split(ChrW(10))
                    End If
                Else
                    m_FileZeilen = Nothing
                End If

                ' Both labels show the full path, not only the file name.
                Me.lblDatei.Text = OPD.FileName
                Me.lblDateiPfadVorschau.Text = OPD.FileName

                ' The preview button is enabled only on this path, that is, after a read that did
                ' not throw.
                btnDateiVorschau.Enabled = True


            Catch ex As Exception
                ' If the registry save or the read fails, m_FileZeilen and the labels keep their
                ' earlier values. The error message is shown and the button state is left
                ' unchanged.
                MessageBox.Show("Datei konnte nicht gelesen werden. Meldung: " & ex.Message)
            End Try

        End If
    End Sub

End Class
