' Fills the short-letter form from an address, picks the case worker, collapses and expands the
' address and subject panels, and prints or previews the letter. Adr_Suchen loads one address,
' either from an interactive search or by re-reading a given number, and copies it into the text
' fields that later steps read. The text in txtID is the letter key for the whole path. cmdDrucken
' first saves the letter for its KBriefTyp, then prints it by that ID, then stamps the print time.
' DruckenDNET builds one document per recipient row, replacing placeholders in the stored RTF. The
' panel toggles share vis/vis2 and klappenSize1/klappenSize2 with the registry settings they
' write.
Imports Quatero.Basis.Datentypen.UtilInteger
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Adressen.Allgemein.Adresse
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports quatero.Druckengine
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.App
Imports System.Data.SqlClient
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Registry
Imports Quatero.Basis
Imports Quatero.Docbox
Imports Quatero.Textverarbeitung.KurzBrief.BriefConnect.SqlConnector

Partial Public Class frmKurzBrief
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' With AdrNachlesen False the user searches the group chosen in CBGruppe, and AdrGr becomes 1
    ''' for Kunde or 4 for Personal. With AdrNachlesen True, address AdrNr is re-read, and its group
    ''' also comes from CBGruppe. VorgangsTyp and VorgangsNR decide where the case worker comes
    ''' from. With nullen True, the letter ID field is reset to "0".
    ''' </summary>
    Public Sub Adr_Suchen(Optional ByVal AdrNr As Integer = 0, Optional ByVal AdrGr As Integer = 0, Optional ByVal AdrNachlesen As Boolean = False, Optional ByVal nullen As Boolean = True, Optional ByVal VorgangsTyp As KurzBriefTyp = KurzBriefTyp.Adressen, Optional ByVal VorgangsNR As String = "")
        Dim adr As New Adresse
        Dim adrListe As New AdresseCollection
        Dim myDataTable As DataTable
        If AdrNachlesen = False Then
            ' Index 0 of CBGruppe means customers, and any other index means staff.
            If CBGruppe.SelectedIndex = 0 Then
                adr = adr.Suchen(AdrGruppe.Kunde)
                AdrGr = 1
            Else
                adr = adr.Suchen(AdrGruppe.Personal)
                AdrGr = 4
            End If
        Else
            adr.Nummer = AdrNr
            adr.Gruppe = IIf(CBGruppe.SelectedIndex = 0, AdrGruppe.Kunde, AdrGruppe.Personal)
            adr.Nachlesen()
        End If
        ' If the search yields Nothing, every field keeps its previous content.
        If Not (adr Is Nothing) Then
            Try
                txtAnrede.Text = adr.Anrede
                txtName1.Text = adr.Name1
                txtName2.Text = adr.Name2
                txtName3.Text = adr.Name3
                txtStraße.Text = adr.Strasse
                txtPLZ.Text = adr.PLZ
                txtOrt.Text = adr.Ort
                ' The case-worker list is reloaded on each call from all addresses in group 4. It
                ' shows SuchName and holds Nummer as the value.
                myDataTable = GetData("SELECT Nummer,SuchName From Adressen WHERE Gruppe = 4")
                CBSachbearbeiter.DataSource = myDataTable
                CBSachbearbeiter.DisplayMember = "SuchName"
                CBSachbearbeiter.ValueMember = "Nummer"
                ' For project, regie and order letters, the case worker is read from the linked
                ' record whose key is VorgangsNR, and that number goes into the matching field.
                ' For every other type, it comes from the address itself.
                Select Case VorgangsTyp
                    Case KurzBriefTyp.Projekt
                        Dim m_dbCmd As SqlCommand = New SqlCommand
                        m_dbCmd.Connection = GetSqlCon()
                        m_dbCmd.CommandText = "SELECT Sachbearbeiter From Auftrag WHERE AuftragNr = @VorgangsNR"
                        m_dbCmd.Parameters.AddWithValue("@VorgangsNR", VorgangsNR)
                        CBSachbearbeiter.Text = m_dbCmd.ExecuteScalar()
                        txtProjektVorgang.Text = VorgangsNR
                    Case KurzBriefTyp.Regie
                        Dim m_dbCmd As SqlCommand = New SqlCommand
                        m_dbCmd.Connection = GetSqlCon()
                        m_dbCmd.CommandText = "SELECT Sachbearbeiter From KleinteilKopf WHERE Nummer = @VorgangsNR"
                        m_dbCmd.Parameters.AddWithValue("@VorgangsNR", VorgangsNR)
                        CBSachbearbeiter.Text = m_dbCmd.ExecuteScalar()
                        txtRegieVorgang.Text = VorgangsNR
                    Case KurzBriefTyp.Bestellwesen
                        Dim m_dbCmd As SqlCommand = New SqlCommand
                        m_dbCmd.Connection = GetSqlCon()
                        m_dbCmd.CommandText = "SELECT Sachbearbeiter From BestellKopf WHERE Nummer = @VorgangsNR"
                        m_dbCmd.Parameters.AddWithValue("@VorgangsNR", VorgangsNR)
                        CBSachbearbeiter.Text = m_dbCmd.ExecuteScalar()
                        txtBestellVorgang.Text = VorgangsNR
                    Case Else
                        CBSachbearbeiter.Text = adr.Bearbeiter
                End Select
                ' When this registry switch is on, it overrides the value chosen above with the
                ' logged-in user's name.
                If RegistryBool.GetSetting(RegistrySection.KurzBrief, "AngemeldetenSachbearbeiter", False) Then
                    CBSachbearbeiter.Text = ZugriffRecht.GetCurrentUserName
                End If
                txtzuHänden.Text = adr.zuHänden
                txtLand.Text = adr.Land
                ' Date.Now is turned into text using the current culture's format.
                txtDatum.Text = Date.Now
                txteMail.Text = adr.eMail
                txtKundenNr.Text = adr.Nummer
                txtGruppe.Text = adr.Gruppe
                txtFax.Text = adr.Fax
                txtTel.Text = adr.Telefon
                ' m_Briefanrede is stored for BriefanredeFormat. The flag lets formatting run from
                ' here only while BriefanredeDa is False, so later address lookups do not redo it.
                m_Briefanrede = adr.Briefanrede
                If BriefanredeDa = False Then
                    BriefanredeFormat()
                    BriefanredeDa = True
                End If
                ' Both adrSuchenFormat overloads pass False here, so a re-search keeps the ID of
                ' the letter being edited.
                If nullen Then txtID.Text = "0"
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The body is empty, so a Parse or Format event routed here leaves e.Value as it is.
    ''' </summary>
    Public Sub parseInput(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
    End Sub

    ''' <summary>
    ''' A re-read happens only when nachlesen is True and kdnr is non-zero; otherwise the
    ''' interactive search opens. Start True calls BriefanredeFormat again even when Adr_Suchen has
    ''' already skipped it because of the flag.
    ''' </summary>
    Public Sub adrSuchenFormat(Optional ByVal Start As Boolean = False,
                               Optional ByVal nullen As Boolean = True, Optional ByVal nachlesen As Boolean = False, Optional ByVal kdnr As Integer = 0)
        If nachlesen = True AndAlso kdnr <> 0 Then
            Adr_Suchen(kdnr, 1, True, False)
        Else
            Adr_Suchen(0, 0, False, False)
        End If

        If Start = True Then
            BriefanredeFormat()
        End If
    End Sub

    ''' <summary>
    ''' Always re-reads the given number. Adr_Suchen still takes the group from CBGruppe, not from
    ''' nGruppe.
    ''' </summary>
    Public Sub adrSuchenFormat(ByVal nNummer As Integer, ByVal nGruppe As Integer, Optional ByVal Start As Boolean = False, Optional ByVal nullen As Boolean = True)
        Adr_Suchen(nNummer, nGruppe, True, False)
        If Start = True Then
            BriefanredeFormat()
        End If
    End Sub

    ''' <summary>
    ''' The button opens the search with all defaults, so the ID field is not reset.
    ''' </summary>
    Private Sub cmdAdrSuchen_Click_1(sender As Object, e As EventArgs) Handles cmdAdrSuchen.Click
        adrSuchenFormat()
    End Sub

    ''' <summary>
    ''' The label and cmdAusblenden share one toggle for the address panel.
    ''' </summary>
    Private Sub lbl1_Click(sender As Object, e As EventArgs) Handles lbl1.Click, cmdAusblenden.Click
        lbl1Click()
    End Sub

    ''' <summary>
    ''' Builds the one-line caption shown on the collapsed address panel. The third name part comes
    ''' from txtzuHänden, not txtName3. Example: Name1 "Meier", Strasse "Hauptstr. 1", PLZ "12345",
    ''' empty Ort gives "Meier, Hauptstr. 1, 12345".
    ''' </summary>
    Public Sub setAdrstring()
        Dim Anrede As String = ""
        Dim Name1 As String = txtName1.Text
        Dim Name2 As String = txtName2.Text
        Dim Name3 As String = txtzuHänden.Text
        Dim Strasse As String = txtStraße.Text
        Dim PLZ As String = txtPLZ.Text
        Dim OrtDB As String = txtOrt.Text

        If Name1 <> "" Then Anrede = Name1 & ", "
        If Name2 <> "" Then Anrede &= Name2 & ", "
        If Name3 <> "" Then Anrede &= Name3 & ", "
        If Strasse <> "" Then Anrede &= Strasse & ", "
        If PLZ <> "" Then Anrede &= PLZ & ", "
        ' Ort ends the string without a separator. Without Ort, the trailing ", " (two characters)
        ' is cut off. If every field is empty, the text stays "".
        If OrtDB <> "" Then
            Anrede &= OrtDB
        Else
            If Anrede.Length > 0 Then
                Anrede = Anrede.Substring(0, Anrede.Length - 2)
            End If
        End If
        GBoxAdr.Text = Anrede
        ' Also refreshes the subject panel's caption, so both summaries match the current fields.
        GBoxZ.Text = txtBetreff.Text

    End Sub

    ''' <summary>
    ''' vis 0 means the address panel is open. Collapsing saves the open height in klappenSize1 and
    ''' shrinks the panel to 17 pixels. It then moves the subject panel and the editor up by the
    ''' difference and grows the editor by the same amount, so the editor's bottom edge stays put.
    ''' Example: height 120 gives a shift of 103.
    ''' </summary>
    Private Sub lbl1Click()
        If vis = 0 Then
            klappenSize1 = GBoxAdr.Height
            GBoxAdr.Height = 17
            lbl1.Text = "+"
            GBoxZ.Top -= (klappenSize1 - 17)
            GBoxEditor.Height += (klappenSize1 - 17)
            GBoxEditor.Top -= (klappenSize1 - 17)
            setAdrstring()
            vis = 1
            ' Only collapsing writes the height to the registry. Expanding only records
            ' visibility.
            RegistryBool.SaveSetting(RegistrySection.KurzBrief, "GBoxAdrVis", True)
            RegistryDouble.SaveSetting(RegistrySection.KurzBrief, "GBoxAdrHeight", klappenSize1)
        Else
            ' Expanding uses the height stored in klappenSize1 and reverses each shift by the same
            ' difference, so the layout returns to where it was.
            GBoxAdr.Height = klappenSize1
            lbl1.Text = "-"
            GBoxZ.Top += (klappenSize1 - 17)
            GBoxEditor.Height -= (klappenSize1 - 17)
            GBoxEditor.Top += (klappenSize1 - 17)
            vis = 0
            RegistryBool.SaveSetting(RegistrySection.KurzBrief, "GBoxAdrVis", False)
        End If
    End Sub

    Private Sub lbl2_Click(sender As Object, e As EventArgs) Handles lbl2.Click, cmdAusblenden2.Click
        lbl2Click()
    End Sub

    ''' <summary>
    ''' Same scheme for the subject panel, except that only the editor is moved and grown. While
    ''' collapsed, the caption shows the subject; on expanding it becomes a single space.
    ''' </summary>
    Private Sub lbl2Click()
        If vis2 = 0 Then
            klappenSize2 = GBoxZ.Height
            GBoxZ.Height = 17
            lbl2.Text = "+"
            GBoxEditor.Height += ((klappenSize2) - 17)
            GBoxEditor.Top -= ((klappenSize2) - 17)
            GBoxZ.Text = txtBetreff.Text
            vis2 = 1
            RegistryBool.SaveSetting(RegistrySection.KurzBrief, "GBoxZVis", True)
            RegistryDouble.SaveSetting(RegistrySection.KurzBrief, "GBoxZHeight", klappenSize2)
        Else
            GBoxZ.Height = klappenSize2
            lbl2.Text = "-"
            GBoxEditor.Height -= ((klappenSize2) - 17)
            GBoxEditor.Top += ((klappenSize2) - 17)
            GBoxZ.Text = " "
            vis2 = 0
            RegistryBool.SaveSetting(RegistrySection.KurzBrief, "GBoxZVis", False)
        End If
    End Sub

    ''' <summary>
    ''' Nothing happens without a letter ID. The letter is saved first with the key for its type:
    ''' the address number for address letters, or the process number (with 0) for the other types.
    ''' Printing then reads the letter from the database by that ID.
    ''' </summary>
    Private Sub cmdDrucken_Click(sender As Object, e As EventArgs) Handles cmdDrucken.Click

        If txtID.Text = "" Then
            Exit Sub
        End If
        AN = txtKundenNr.Text
        BeN = txtBestellVorgang.Text
        ReN = txtRegieVorgang.Text
        PrN = txtProjektVorgang.Text
        If KBriefTyp = KurzBriefTyp.Adressen Then
            Speichern(
                False, KurzBriefTyp.Adressen, "", AN)
            ' Group 1 (customers) searches by "kunr"; any other group by "pnr".
            If txtGruppe.Text = 1 Then
                SuchParameter = "kunr"
            Else
                SuchParameter = "pnr"
            End If
        ElseIf KBriefTyp = KurzBriefTyp.Bestellwesen Then
            Speichern(
                False, KurzBriefTyp.Bestellwesen, BeN, 0)
            SuchParameter = "BeVorgang"

        ElseIf KBriefTyp = KurzBriefTyp.Regie Then
            Speichern(
                False, KurzBriefTyp.Regie, ReN, 0)
            SuchParameter = "ReVorganng"
        ElseIf KBriefTyp = KurzBriefTyp.Projekt Then
            Speichern(
                False, KurzBriefTyp.Projekt, PrN, 0)
            SuchParameter = "PrVorgang"
        End If
        ' Output is built from the stored letter and the form and template numbers chosen in
        ' cmbVorlage. With Vorschau False, it goes straight to print rather than to a preview.
        Dim lld As New Drucken
        lld.BriefID = txtID.Text
        lld.evrovanFormNummer = cmbVorlage.evrovanFormNummer
        lld.evrovanVorlageNr = cmbVorlage.evrovanVorlageNr
        lld.Vorschau = False
        lld.Druck()
        ' The print time is written only after Druck returns. An exception in Druck leaves the
        ' handler before this call.
        setGedruckAM()
    End Sub

    ''' <summary>
    ''' txtID.Text is converted to Integer here. The time is stored as text formatted by the current
    ''' culture. RefreshFelder then reloads the form, so the new value becomes visible.
    ''' </summary>
    Private Sub setGedruckAM()
        Dim m_dbCmd As SqlCommand
        Dim SQL As String
        Dim myBriefID As Integer
        myBriefID = txtID.Text
        m_dbCmd = New SqlCommand
        m_dbCmd.Connection = GetSqlCon()
        SQL = "UPDATE KurzBriefBrief SET gedrucktam = @GedrucktAm WHERE BriefID = @BriefID"
        m_dbCmd.CommandText = SQL
        m_dbCmd.Parameters.AddWithValue("@GedrucktAm", CStr(Date.Now))
        m_dbCmd.Parameters.AddWithValue("@BriefID", myBriefID)
        m_dbCmd.ExecuteNonQuery()
        RefreshFelder()
    End Sub

    ''' <summary>
    ''' The letter is saved before the preview so the preview shows what the form currently holds.
    ''' Preview errors go only to the debug output, while save errors are not caught here.
    ''' </summary>
    Private Sub cmdVorschau_Click(sender As Object, e As EventArgs) Handles cmdVorschau.Click
        InDBSpeichern()
        Try

            Dim lld As New Drucken
            lld.BriefID = txtID.Text
            lld.evrovanFormNummer = cmbVorlage.evrovanFormNummer
            lld.evrovanVorlageNr = cmbVorlage.evrovanVorlageNr
            lld.Vorschau = True
            lld.Druck()
        Catch ex As Exception
            Debug.Print(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' nVorschau selects preview or print mode for clsDruckAllgemein. UserID -1 takes every
    ''' recipient row of the letter; any other value takes the one row with that U.ID.
    ''' </summary>
    Public Sub DruckenDNET(ByVal nVorschau As Boolean, Optional ByVal UserID As Integer = -1)
        Try
            Dim sql As String
            Dim m_Adde As New DataSet
            Dim myAdrTable As New DataTable
            Dim myUserTable As New DataTable
            Dim m_dbCmd As SqlCommand = CreateSqlCommand()
            Dim myInze As String
            Dim DD As New clsDruckAllgemein(IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)
            ' Each recipient row carries the letter, the customer (group 1), the project's
            ' builder, site and postal addresses, the country name and the order data. Aliases
            ' such as [Anschrift.Name1] become the field names the template sees. Style 104
            ' formats dates as dd.mm.yyyy.
            sql = "SELECT B.BriefID AS ID," & _
                "U.Anrede as [Anschrift.Anrede],U.KundenNr, a.Suchname As [Anschrift.Suchname], " & _
                "U.Name1 as [Anschrift.Name1], U.Name2 as [Anschrift.Name2],U.zuHänden as [Anschrift.zuHänden]," & _
                "U.Straße as [Anschrift.Straße],U.PLZ as [Anschrift.PLZ], U.Ort as [Anschrift.Ort], " & _
                "U.Land as [Anschrift.Land],LB.Bezeichnung as [Anschrift.LandBezeichnung],U.Fax as [Anschrift.Fax],U.eMail as [Anschrift.eMail]," & _
                "aProj.Anrede as [Bauherr.Anrede],aProj.SuchName as [Bauherr.Suchname], " & _
                "aProj.Name1 as [Bauherr.Name1], aProj.Name2 as [Bauherr.Name2], aProj.zuHänden as [Bauherr.zuHänden], " & _
                "aProj.Straße as [Bauherr.Straße],aProj.PLZ as [Bauherr.PLZ], aProj.Ort as [Bauherr.Ort], " & _
                "B.UnserZeichen as UnserZeichen, U.IhrZeichen as IhrZeichen,B.Sachbearbeiter as Sachbearbeiter," & _
                "B.Betreff as Betreff, " & _
                "ProjPro.Anrede as [Projekt.Anrede],ProjPro.SuchName as [Projekt.Suchname], " & _
                "ProjPro.Name1 as [Projekt.Name1], ProjPro.Name2 as [Projekt.Name2], ProjPro.zuHänden as [Projekt.zuHänden], " & _
                "ProjPro.Straße as [Projekt.Straße],ProjPro.PLZ as [Projekt.PLZ], ProjPro.Ort as [Projekt.Ort]," & _
                "ProjPost.Anrede as [Postanschrift.Anrede],ProjPost.SuchName as [Postanschrift.Suchname], " & _
                "ProjPost.Name1 as [Postanschrift.Name1], ProjPost.Name2 as [Postanschrift.Name2], ProjPost.zuHänden as [Postanschrift.zuHänden], " & _
                "ProjPost.Straße as [Postanschrift.Straße],ProjPost.PLZ as [Postanschrift.PLZ], ProjPost.Ort as [Postanschrift.Ort]," & _
                "CONVERT(nvarchar(10),B.Datum,104) as Datum, CONVERT(nvarchar(10),U.IhreNachricht,104) as IhreNachrichtVom,CONVERT(nvarchar(10),B.UnsereNachricht,104) as UnsereNachrichtVom," & _
                "ProjektVorgang,BestellVorgang,RegieVorgang, " & _
                "at.Gewerk as [Projekt.Gewerk],at.Bauleiter as [Projekt.Bauleiter],at.Sachbearbeiter as [Projekt.Sachbearbeiter],proj.Bezeichnung as [Projekt.Bezeichnung]" & _
                "FROM KurzBriefBrief as B " & _
                "LEFT JOIN KurzBriefUser as U ON (B.BriefID = U.BriefID)" & _
                "LEFT JOIN Adressen As a ON (U.KundenNr=a.Nummer AND a.Gruppe=1)" & _
                "LEFT JOIN Projekte as proj ON (B.ProjektVorgang=proj.ProjektNr)" & _
                "LEFT JOIN Adressen as aProj ON (aProj.Nummer=proj.AdrBetreiber)" & _
                "LEFT JOIN Adressen as ProjPro ON (ProjPro.Nummer=proj.AdrBaustelle)" & _
                "LEFT JOIN Adressen as ProjPost ON (ProjPost.Nummer=proj.AdrAuftragAnschrift)" & _
                "LEFT JOIN Länderbezeichnungen As LB ON (LB.LKZ = U.Land)" & _
                "LEFT JOIN Auftrag as At ON (at.AuftragNr = proj.ProjektNr)" & _
                "WHERE B.BriefID = @BriefID"
            If Not UserID = -1 Then
                sql &= " AND U.ID = @UserID"
                m_dbCmd.Parameters.AddWithValue("@UserID", UserID)
            End If
            m_dbCmd.CommandText = sql
            m_dbCmd.Parameters.AddWithValue("@BriefID", txtID.Text)

            myAdrTable = GetData(m_dbCmd)
            ' Only the first row is checked. A value of exactly "DEUTSCHLAND" is blanked so a
            ' domestic address shows no country. If there are no rows, Rows(0) throws and the
            ' Catch below reports it.
            If NZ(myAdrTable.Rows(0)("Anschrift.Land")) = "DEUTSCHLAND" Then
                myAdrTable.Rows(0)("Anschrift.Land") = ""
            End If
            m_Adde.Tables.Add(myAdrTable)
            ' myInze keeps the stored RTF with its placeholders intact, for restoring after each
            ' row's replacements.
            Dim myInzeCmd As SqlCommand = CreateSqlCommand()
            myInzeCmd.CommandText = "SELECT RTF FROM KurzBriefBrief WHERE BriefID = @BriefID"
            myInzeCmd.Parameters.AddWithValue("@BriefID", txtID.Text)
            myInze = GetData(myInzeCmd).Rows(0)("RTF")
            ' Each recipient row becomes its own document with its own address and salutation.
            For Each m_Adrr As DataRow In m_Adde.Tables(0).Rows
                Dim m_DatensaetzeSet As New DataSet
                Dim m_DatensaetzeTable As New DataTable
                Dim myUserSet As New DataSet
                Dim myBriefanrede As String
                ' This default salutation applies when the address has no salutation or an empty
                ' one.
                myBriefanrede = "Sehr geehrte Damen und Herren,"

                Dim myRtfCmd As SqlCommand = CreateSqlCommand()
                myRtfCmd.CommandText = "Select 'KurzBrief' As Titel, RTF as RTF FROM KurzBriefBrief WHERE BriefID=@BriefID"
                myRtfCmd.Parameters.AddWithValue("@BriefID", txtID.Text)
                m_DatensaetzeSet.Tables.Add(GetData(myRtfCmd))
                ' The columns are named like the query aliases, so ImportRow copies the values by
                ' name. Index 3 is Anschrift.Suchname, which later names the document.
                myUserSet.Tables.Add()
                myUserSet.Tables(0).Columns.Add("ID")
                myUserSet.Tables(0).Columns.Add("Anschrift.Anrede")
                myUserSet.Tables(0).Columns.Add("KundenNr")
                myUserSet.Tables(0).Columns.Add("Anschrift.Suchname")
                myUserSet.Tables(0).Columns.Add("Anschrift.Name1")
                myUserSet.Tables(0).Columns.Add("Anschrift.Name2")
                myUserSet.Tables(0).Columns.Add("Anschrift.zuHänden")
                myUserSet.Tables(0).Columns.Add("Anschrift.Straße")
                myUserSet.Tables(0).Columns.Add("Anschrift.PLZ")
                myUserSet.Tables(0).Columns.Add("Anschrift.Ort")
                myUserSet.Tables(0).Columns.Add("Anschrift.Land")
                myUserSet.Tables(0).Columns.Add("Anschrift.LandBezeichnung")
                myUserSet.Tables(0).Columns.Add("Anschrift.Fax")
                myUserSet.Tables(0).Columns.Add("Anschrift.eMail")
                myUserSet.Tables(0).Columns.Add("Bauherr.Anrede")
                myUserSet.Tables(0).Columns.Add("Bauherr.Suchname")
                myUserSet.Tables(0).Columns.Add("Bauherr.Name1")
                myUserSet.Tables(0).Columns.Add("Bauherr.Name2")
                myUserSet.Tables(0).Columns.Add("Bauherr.zuHänden")
                myUserSet.Tables(0).Columns.Add("Bauherr.Straße")
                myUserSet.Tables(0).Columns.Add("Bauherr.PLZ")
                myUserSet.Tables(0).Columns.Add("Bauherr.Ort")
                myUserSet.Tables(0).Columns.Add("Projekt.Anrede")
                myUserSet.Tables(0).Columns.Add("Projekt.Suchname")
                myUserSet.Tables(0).Columns.Add("Projekt.Name1")
                myUserSet.Tables(0).Columns.Add("Projekt.Name2")
                myUserSet.Tables(0).Columns.Add("Projekt.zuHänden")
                myUserSet.Tables(0).Columns.Add("Projekt.Straße")
                myUserSet.Tables(0).Columns.Add("Projekt.PLZ")
                myUserSet.Tables(0).Columns.Add("Projekt.Ort")
                myUserSet.Tables(0).Columns.Add("Postanschrift.Anrede")
                myUserSet.Tables(0).Columns.Add("Postanschrift.Suchname")
                myUserSet.Tables(0).Columns.Add("Postanschrift.Name1")
                myUserSet.Tables(0).Columns.Add("Postanschrift.Name2")
                myUserSet.Tables(0).Columns.Add("Postanschrift.zuHänden")
                myUserSet.Tables(0).Columns.Add("Postanschrift.Straße")
                myUserSet.Tables(0).Columns.Add("Postanschrift.PLZ")
                myUserSet.Tables(0).Columns.Add("Postanschrift.Ort")
                myUserSet.Tables(0).Columns.Add("Projekt.Gewerk")
                myUserSet.Tables(0).Columns.Add("Projekt.Bauleiter")
                myUserSet.Tables(0).Columns.Add("Projekt.Sachbearbeiter")
                myUserSet.Tables(0).Columns.Add("Projekt.Bezeichnung")
                myUserSet.Tables(0).Columns.Add("UnserZeichen")
                myUserSet.Tables(0).Columns.Add("IhrZeichen")
                myUserSet.Tables(0).Columns.Add("Sachbearbeiter")
                myUserSet.Tables(0).Columns.Add("Betreff")
                myUserSet.Tables(0).Columns.Add("Datum")
                myUserSet.Tables(0).Columns.Add("IhreNachrichtVom")
                myUserSet.Tables(0).Columns.Add("UnsereNachrichtVom")
                myUserSet.Tables(0).Columns.Add("ProjektVorgang")
                myUserSet.Tables(0).Columns.Add("BestellVorgang")
                myUserSet.Tables(0).Columns.Add("RegieVorgang")
                myUserSet.Tables(0).ImportRow(m_Adrr)
                ' The salutation is looked up in Adressen by KundenNr, which is concatenated into
                ' the criterion without a group filter. The DBNull check runs first, and AndAlso
                ' skips the empty-string test when it fails.
                If Not IsDBNull(SqlConnector.DLookUp("Briefanrede", "Adressen", "[Nummer] = " & m_Adrr("KundenNr"))) AndAlso
                   SqlConnector.DLookUp("Briefanrede", "Adressen", "[Nummer] = " & m_Adrr("KundenNr")) <> "" Then
                    myBriefanrede = SqlConnector.DLookUp("Briefanrede", "Adressen", "[Nummer] = " & m_Adrr("KundenNr"))
                End If

                Dim Name1 As String = ""
                Dim Name2 As String = ""
                Dim Name3 As String = ""
                Dim Strasse As String = ""
                Dim PLZ As String = ""
                Dim Ort As String = ""
                ' Null fields become empty strings, so their placeholders vanish from the letter
                ' instead of staying visible.
                If Not IsDBNull(m_Adrr("Anschrift.Name1")) Then
                    Name1 = m_Adrr("Anschrift.Name1")
                End If
                If Not IsDBNull(m_Adrr("Anschrift.Name2")) Then
                    Name2 = m_Adrr("Anschrift.Name2")
                End If
                If Not IsDBNull(m_Adrr("Anschrift.zuHänden")) Then
                    Name3 = m_Adrr("Anschrift.zuHänden")
                End If
                If Not IsDBNull(m_Adrr("Anschrift.Straße")) Then
                    Strasse = m_Adrr("Anschrift.Straße")
                End If
                If Not IsDBNull(m_Adrr("Anschrift.PLZ")) Then
                    PLZ = m_Adrr("Anschrift.PLZ")
                End If
                If Not IsDBNull(m_Adrr("Anschrift.Ort")) Then
                    Ort = m_Adrr("Anschrift.Ort")
                End If

                ' Placeholders are replaced in the raw RTF text. Those containing ä and ß are
                ' written in RTF escape form, \'e4 and \'df, because that is how they appear in
                ' the stored RTF.
                Dim myToChange As String = m_DatensaetzeSet.Tables(0).Rows(0)("RTF")
                myToChange = myToChange.Replace("[Briefanrede]", myBriefanrede)
                myToChange = myToChange.Replace("[Name1]", Name1)
                myToChange = myToChange.Replace("[Name2]", Name2)
                myToChange = myToChange.Replace("[zuH\'e4nden]", Name3)
                myToChange = myToChange.Replace("[Stra\'dfe]", Strasse)
                myToChange = myToChange.Replace("[PLZ]", PLZ)
                myToChange = myToChange.Replace("[Ort]", Ort)
                m_DatensaetzeSet.Tables(0).Rows(0)("RTF") = myToChange

                ' One document per recipient is added with the selected template numbers, the
                ' recipient data and the filled RTF. Anschrift.Suchname serves as its name.
                DD.AddDocument(New clsBriefProgLLDatenprovider(cmbVorlage.evrovanFormNummer, cmbVorlage.evrovanVorlageNr, myUserSet, m_DatensaetzeSet, myUserSet.Tables(0).Rows(0).Item(3).ToString), myUserSet.Tables(0).Rows(0).Item(3).ToString)
                ' The row gets its placeholder text back once the document has been added.
                m_DatensaetzeSet.Tables(0).Rows(0)("RTF") = myInze
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
