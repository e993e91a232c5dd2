' Lets the user pick a mail-merge template for the current address batch and hands the batch to
' Word as a merge data source. SetAnsicht stores the batch option, fills the template combo from
' AdressenSerienbriefe and restores the last choice for the option's group. The choice is saved
' again when the form closes. Printing runs in a fixed order: the batch rows of this computer are
' copied into AdressenWord, that table is written to the tab-separated Unicode file Adressen.txt
' in the application path, and the chosen template is opened in Word with that file as its data
' source. The shared UserVorlageText can preselect a template by name for one opening.
Imports System.IO
Imports System.Text
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Microsoft.Office.Interop
Imports Quatero.Controls
Imports lorreZo

Public Class AdrStapelSerienbrief
   Implements IAdrStapelForm
   ''' <summary>
   ''' Set through SetAnsicht or the property; its Gruppe is appended to the registry keys, so each
   ''' address group remembers its own template, and loading and saving the selection do nothing
   ''' while it is Nothing.
   ''' </summary>
   Private m_AdrStapelOption As AdrStapelOption
   ''' <summary>
   ''' When set, LoadLastSelectedSerienbrief selects the template with this Bezeichnung instead of
   ''' the stored one and then clears it, so it applies to one opening only.
   ''' </summary>
   Public Shared Property UserVorlageText As String = Nothing 'in der Kasse kann potenziell der Nutzer bevorzugt werden, bei Nutzung der Kasse und Serienbriefgenerierung im Privatkontenkontext, funktioiert die Selektion dadurch nicht, denn für die Nutzerauswahl reagiert der Cmb auf den Nutzer

   Public Sub New()
      MyBase.New()

      ' Dieser Aufruf ist für den Designer erforderlich.
      InitializeComponent()

   End Sub

   ''' <summary>
   ''' Holds the template rows (Bezeichnung, WordVorlage). It is Nothing until
   ''' LoadcmbSerienbriefVorlage runs, and it also feeds the combo's just-in-time dropdown grid.
   ''' </summary>
   Private m_SerienbriefVorlageDataTable As DataTable

   ''' <summary>
   ''' Saving on close keeps the last chosen template for the next batch window of the same group.
   ''' </summary>
   Private Sub AdrStapelSerienbrief_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
      SaveLastSelectedSerienbrief()
   End Sub

   ''' <summary>
   ''' The option must be stored before loading, because restoring the last selection reads its
   ''' Gruppe.
   ''' </summary>
   Public Sub SetAnsicht(nAdrStapelOption As AdrStapelOption) Implements IAdrStapelForm.SetAnsicht
      m_AdrStapelOption = nAdrStapelOption
      LoadFormular()
   End Sub

   Private Sub LoadFormular()
      LoadcmbSerienbriefVorlage()
   End Sub

   Private Sub LoadcmbSerienbriefVorlage()
      ' Templates are listed in ZeilenNr order; WordVorlage is the file name or path that is later
      ' opened in Word.
      m_SerienbriefVorlageDataTable = SQLConnect.GetData("SELECT AdressenSerienbriefe.Bezeichnung, AdressenSerienbriefe.WordVorlage FROM AdressenSerienbriefe ORDER BY AdressenSerienbriefe.ZeilenNr", False)
      ' The dropdown is as wide as the two grid columns set in the load handler plus 25: a combo
      ' 200 wide gives 200 for Bezeichnung, 350 for WordVorlage, so 575 in all.
      cmbSerienbriefVorlage.DropDownWidth = cmbSerienbriefVorlage.Width + 350 + 25 '350=Breite der zweiten Spalte Anzeigetext der Vorlage
      cmbSerienbriefVorlage.DisplayMember = "Bezeichnung"
      cmbSerienbriefVorlage.ValueMember = "WordVorlage"
      LoadLastSelectedSerienbrief()
   End Sub

   ''' <summary>
   ''' Builds the dropdown grid only when it is first needed; until the template table has been read
   ''' there is nothing to show.
   ''' </summary>
   Private Sub cmbSerienbriefVorlage_BelletraDataGridViewJustInTimeComboCtl_Load(JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) Handles cmbSerienbriefVorlage.EvrovanDataGridViewJustInTimeComboCtl_Load
      If m_SerienbriefVorlageDataTable Is Nothing Then Exit Sub
      JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_SerienbriefVorlageDataTable)
      JITDataGridView.Columns("Bezeichnung").Width = cmbSerienbriefVorlage.Width
      JITDataGridView.Columns("WordVorlage").Width = 350
   End Sub

   Private Sub LoadLastSelectedSerienbrief()
      If m_AdrStapelOption Is Nothing Then Exit Sub
      ' No preset name: value and text come back from the per-user registry keys for this group;
      ' otherwise the preset name is looked up.
      If UtilString.IsStringLeer(UserVorlageText) Then
         cmbSerienbriefVorlage.EvrovanJITSelectedValue = Registry.RegistryStr.GetSetting(Registry.RegistrySection.JobSettingsOnlyThisUser, "AdrStapelSelValSerienbriefVorlage" & m_AdrStapelOption.Gruppe)
         cmbSerienbriefVorlage.EvrovanJITSelectedText = Registry.RegistryStr.GetSetting(Registry.RegistrySection.JobSettingsOnlyThisUser, "AdrStapelSelTextSerienbriefVorlage" & m_AdrStapelOption.Gruppe)
      Else
         ' Single quotes in the name are doubled to keep the SQL literal intact; TOP 1 takes one
         ' row when several templates share the name.
         cmbSerienbriefVorlage.EvrovanJITSelectedValue = UtilString.NZ(Allgemein.AdrConnect.SqlConnector.GetOneValue("SELECT TOP 1 WordVorlage FROM AdressenSerienbriefe WHERE isnull(Bezeichnung,'')='" & UserVorlageText.Replace("'", "''") & "'"))
         cmbSerienbriefVorlage.EvrovanJITSelectedText = UserVorlageText
         ' Cleared so later openings fall back to the registry selection.
         UserVorlageText = Nothing
      End If
   End Sub

   ''' <summary>
   ''' Value and text are stored under two separate keys, both suffixed with the group, mirroring
   ''' what LoadLastSelectedSerienbrief reads back.
   ''' </summary>
   Private Sub SaveLastSelectedSerienbrief()
      If m_AdrStapelOption Is Nothing Then Exit Sub
      Registry.RegistryStr.SaveSetting(Registry.RegistrySection.JobSettingsOnlyThisUser, "AdrStapelSelValSerienbriefVorlage" & m_AdrStapelOption.Gruppe, UtilString.NZ(cmbSerienbriefVorlage.EvrovanJITSelectedValue))
      Registry.RegistryStr.SaveSetting(Registry.RegistrySection.JobSettingsOnlyThisUser, "AdrStapelSelTextSerienbriefVorlage" & m_AdrStapelOption.Gruppe, UtilString.NZ(cmbSerienbriefVorlage.EvrovanJITSelectedText))
   End Sub

   Private Sub btnVorgabewerte_Vorlagen_Click(sender As Object, e As EventArgs) Handles btnVorgabewerte_Vorlagen.Click
      ' After the defaults editor for address templates, the table is read again and the dropdown
      ' reset so added or renamed templates appear.
      Vorgaben.VorgabeApp.OpenVorgabewerte("Adressen", "Serienbriefe", True, Nothing, Vorgaben.VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
      LoadcmbSerienbriefVorlage()
      cmbSerienbriefVorlage.ResetDropDown()
   End Sub

   ''' <summary>
   ''' Stops before any database work when no template is chosen or WordCon.CheckWord fails; a
   ''' failed file write returns Nothing and Word is not started.
   ''' </summary>
   Private Sub btnDrucken_Click(sender As Object, e As EventArgs) Handles btnDrucken.Click
      If UtilString.IsStringLeer(cmbSerienbriefVorlage.EvrovanJITSelectedValue) Then
         MsgBox("Bitte Vorlage auswählen!", MsgBoxStyle.Exclamation, "Hinweis")
         cmbSerienbriefVorlage.Focus()
         Exit Sub
      End If
      Dim nWordCon As New WordCon
      If Not nWordCon.CheckWord Then Exit Sub
      ' Stores the parent's restriction selection before the batch is exported.
      m_AdrStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()
      AdressenInWordTabelleLaden()
      Dim nAdressDateiPfad As String = AdressenDateiSchreiben()
      If nAdressDateiPfad Is Nothing Then Exit Sub
      AdressenWordverarbeiten(nAdressDateiPfad)
   End Sub

   ''' <summary>
   ''' Rebuilds this computer's rows in AdressenWord. Deleting them first keeps earlier runs from
   ''' piling up, and RechnerId keeps several workstations apart in the shared table.
   ''' </summary>
   Private Sub AdressenInWordTabelleLaden()
      Cursor = Cursors.WaitCursor
      Dim SqlCmd As SqlClient.SqlCommand = Allgemein.AdrConnect.SqlConnector.CreateSqlCommand
      SqlCmd.Parameters.AddWithValue("@RechnerId", Allgemein.AdrConnect.SqlConnector.GetSqlComputerId)
      SqlCmd.CommandText = " DELETE FROM AdressenWord WHERE RechnerId=@RechnerId "
      SqlCmd.ExecuteNonQuery()
      Dim DruckSortierung As AdrDrucken.DruckSortierung = GetSortierung()
      ' Anrede_Titel comes from Adressen and the rest from the batch; mobil is exported as SMS and
      ' Bankeinzug 0 becomes 'nein', any other value 'ja'. The sort field sits in brackets with
      ' any ] doubled, so it stays a single column name, followed by the sort direction.
      SqlCmd.CommandText = " INSERT INTO AdressenWord (RechnerId, Nummer, SuchName, UnterGruppe, Anrede,Anrede_Titel, Name1, Name2, Straße, Land,  " &
  "	PLZ, Ort, Telefon, Fax, eMail, SMS, Briefanrede, zuHänden, BankName,  " &
  "	BLZ, BankKontoNummer, IBAN, BIC, SEPAMandatsreferenz, KontoInhaber, BankeinzugText,  " &
  "	Userdef1, Userdef2, Userdef3, Userdef4, Userdef5, Userdef6, Userdef7, Userdef8, Userdef9, Userdef10, " &
  "	Userdef11, Userdef12, AdrGruppe, AdrNummer, Bemerkung  " &
  "	)	 " &
  " SELECT @RechnerId, ast.Nummer, ast.SuchName, ast.UnterGruppe, ast.Anrede,a.Anrede_Titel, ast.Name1, ast.Name2, ast.Straße, ast.Land, " &
  " ast.PLZ, ast.Ort, ast.Telefon, ast.Fax, ast.eMail, ast.mobil As SMS, ast.Briefanrede, ast.zuHänden, ast.Bankname,  " &
  " ast.BLZ, ast.BankKontoNummer, ast.IBAN, ast.BIC, ast.SEPAMandatsreferenz, ast.KontoInhaber, CASE WHEN ast.Bankeinzug = 0 THEN 'nein' ELSE 'ja' END As BankeinzugText, " &
 " ast.UserDef1, ast.UserDef2, ast.UserDef3, ast.UserDef4, ast.UserDef5, ast.UserDef6, ast.UserDef7, ast.UserDef8, ast.UserDef9, ast.UserDef10,  " &
  " ast.UserDef11, ast.UserDef12, ast.Gruppe As AdrGruppe, ast.Nummer As AdrNummer, ast.[Bemerkung] " &
  "	       FROM AdrAuswahlStapel As ast INNER JOIN Adressen As a ON a.Nummer=ast.Nummer AND a.Gruppe=ast.Gruppe  " &
        " WHERE ast.RechnerId=@RechnerId " &
        "ORDER BY ast.[" & DruckSortierung.SortFeldName.Replace("]", "]]") & "] " & DruckSortierung.SortRichtung.ToString

      SqlCmd.ExecuteNonQuery()
      Cursor = Cursors.Default
   End Sub


   ''' <summary>
   ''' Writes AdressenWord for this computer as a tab-separated Unicode file, header first, and
   ''' returns its path, or Nothing after an error message. An existing file is overwritten.
   ''' </summary>
   Private Function AdressenDateiSchreiben() As String
      Cursor = Cursors.WaitCursor
      ' Header names are cut to this length, 20 unless set per user: with 10,
      ' "SEPAMandatsreferenz" becomes "SEPAMandat".
      Dim SpaltenMaxLänge As Integer = Registry.RegistryInt.GetSetting(Registry.RegistrySection.JobSettingsOnlyThisUser, "AdrSerie_MaxColumnLength", 20)

      Dim Cmd As SqlClient.SqlCommand = Allgemein.AdrConnect.SqlConnector.CreateSqlCommand
      Cmd.CommandText = "SELECT * FROM AdressenWord WHERE RechnerId=@RechnerId"
      Cmd.Parameters.AddWithValue("@RechnerId", Allgemein.AdrConnect.SqlConnector.GetSqlComputerId)
      Dim dt As DataTable = Allgemein.AdrConnect.SqlConnector.GetData(Cmd)
      Dim HeaderString As String = ""
      Dim RechnerIdIndex As Integer
      ' One entry per column position, RechnerId included, so it can be read with the same index
      ' as the row values.
      Dim FeldTypFormating(dt.Columns.Count - 1) As FeldTypFormatOption
      Dim ColumnIndex As Integer = 0
      For Each Column As DataColumn In dt.Columns
         ' RechnerId is left out of both the header and the rows; its position is remembered so
         ' the row loop can skip it.
         If Column.ColumnName <> "RechnerId" Then
            'Überschriftsstring extrahieren und Bezeichnung wegen ggf. Oracle begrenzen
            HeaderString &= IIf(HeaderString = "", "", ControlChars.Tab) & """" & UtilString.Left(Column.ColumnName, SpaltenMaxLänge) & """"

            'Ist es eine Spalte die aufgrund eines Zahlenformats nicht mit Anführungszeichen umschlossen werden muss?
            If (Column.DataType Is GetType(System.Int32) Or Column.DataType Is GetType(Int32) Or Column.DataType Is GetType(System.Int64) Or Column.DataType Is GetType(System.Int16) Or Column.DataType Is GetType(System.Double) Or Column.DataType Is GetType(System.Decimal) Or Column.DataType Is GetType(System.Byte) Or Column.DataType Is GetType(System.DateTime)) Or Column.DataType Is GetType(System.DateTime) Then
               ' Numbers and dates are written without quotes; all other columns are quoted.
               FeldTypFormating(ColumnIndex) = FeldTypFormatOption.KeinUmschlusszeichen
            Else
               FeldTypFormating(ColumnIndex) = FeldTypFormatOption.Umschlusszeichen
            End If
         Else
            RechnerIdIndex = ColumnIndex
         End If
         ColumnIndex += 1
      Next
      Dim AdressenPfad As String = App.ProgPfad.AnwendungsPfad & "\Adressen.txt"
      Dim Ausgabedatei As StreamWriter = Nothing
      Try
         Ausgabedatei = New StreamWriter(AdressenPfad, False, Encoding.Unicode)
         Ausgabedatei.WriteLine(HeaderString)
         Dim RowStr As String
         Dim ValueStr As String = ""
         For Each Row As DataRow In dt.Rows
            ValueStr = ""
            ColumnIndex = 0
            Dim FelderWerte() As Object = Row.ItemArray
            'Wert extrahieren
            For Each Feld In FelderWerte
               ' Empty values are written as nothing between tabs, never as an empty quoted
               ' string.
               If ColumnIndex <> RechnerIdIndex Then
                  RowStr = UtilString.NZ(Feld)
                  If (RowStr.Length > 0) AndAlso (FeldTypFormating(ColumnIndex) = FeldTypFormatOption.Umschlusszeichen) Then
                     ' Double quotes inside a value become two single quotes so they cannot end
                     ' the field: Müller "Co" is written as "Müller ''Co''".
                     RowStr = """" & RowStr.Replace("""", "''") & """"
                  End If
                  ValueStr &= IIf(ValueStr = "", "", ControlChars.Tab) & RowStr
               End If
               ColumnIndex += 1
            Next
            Ausgabedatei.WriteLine(ValueStr)
         Next
      Catch ex As Exception
         MsgBox("Fehler beim schreiben der Adressdatei." & ControlChars.CrLf & ControlChars.CrLf & ex.Message, MsgBoxStyle.Critical, "Fehler")
         ' The Finally block still closes the writer and resets the cursor before Nothing is
         ' returned.
         Return Nothing
      Finally
         If Not Ausgabedatei Is Nothing Then Ausgabedatei.Close()
         Cursor = Cursors.Default
      End Try

      Return AdressenPfad
   End Function

   ''' <summary>
   ''' Opens the chosen template in a visible Word instance and points its mail merge at the written
   ''' address file. Word is driven late-bound through CreateObject, and any error is shown as a
   ''' message.
   ''' </summary>
   Private Sub AdressenWordverarbeiten(AdressDateiPfad As String)
      Dim WordApp As Object
      Cursor = Cursors.WaitCursor
      Try
         Try
            Dim strvBuildVorName As String = UtilString.NZ(cmbSerienbriefVorlage.EvrovanJITSelectedValue)

            Dim ProgPfad As String
            ' A bare file name (InStr returns 0 for no backslash) is searched in the application
            ' folder first, then in the data folder; a name with a backslash is used as given.
            If InStr(1, strvBuildVorName, "\") = 0 Then 'Nur Vorlagenname ohne Verzeichnis übergeben (aktuelles Verzeichnis), ggf. um Pfad ergänzen
               ProgPfad = UtilString.GetPathName(App.ProgPfad.AnwendungsPfad)
               ProgPfad = ProgPfad & strvBuildVorName
               If Not System.IO.File.Exists(ProgPfad) Then 'nun daten pfad testen...
                  ProgPfad = UtilString.GetPathName(App.ProgPfad.DatenPfad) & strvBuildVorName
               End If
            Else
               ProgPfad = strvBuildVorName
            End If

            'Word starten
            WordApp = CreateObject("Word.Application")
            ' Word sichtbar machen
            WordApp.Visible = True

            'Document laden
            WordApp.Documents.Open(FileName:=ProgPfad)

            'Datenquelle
            If WordApp.ActiveDocument.MailMerge.DataSource.Name <> AdressDateiPfad Then
               ' The data source is only reopened when the template does not already point at the
               ' same file.
               WordApp.ActiveDocument.MailMerge.OpenDataSource(Name:=AdressDateiPfad)
            End If

            Try
               ' Switching to merge results instead of field codes is optional; an error here is
               ' ignored so the document still stays open.
               WordApp.ActiveDocument.MailMerge.ViewMailMergeFieldCodes = False
            Catch ex As Exception
            End Try

         Catch ex As Exception
            MsgBox("Fehler bei der Übergabe oder beim Aufruf von Word." & ControlChars.CrLf & ControlChars.CrLf & ex.Message, MsgBoxStyle.Critical, "Fehler")
         End Try
      Finally
         Cursor = Cursors.Default
      End Try
   End Sub

   ''' <summary>
   ''' The sort order comes from the preview subform of the parent batch window; without that form
   ''' or any link on the way, Nothing is returned.
   ''' </summary>
   Private Function GetSortierung() As AdrDrucken.DruckSortierung

      If Not m_AdrStapelOption Is Nothing AndAlso Not m_AdrStapelOption.FormStapelParent Is Nothing AndAlso Not m_AdrStapelOption.FormStapelParent.SubFormHolder1.SubForm Is Nothing Then
         Dim FormAdrStapelVorschau As AdrStapelEingrVorschau = TryCast(m_AdrStapelOption.FormStapelParent.SubFormHolder1.SubForm, AdrStapelEingrVorschau)
         If Not FormAdrStapelVorschau Is Nothing Then
            Return FormAdrStapelVorschau.GetDruckSortierung()

         End If
      End If
      Return Nothing

   End Function

   Public Property AdrStapelOption As AdrStapelOption Implements IAdrStapelForm.AdrStapelOption
      Get
         Return m_AdrStapelOption
      End Get
      Set(ByVal value As AdrStapelOption)
         m_AdrStapelOption = value
      End Set
   End Property

   ''' <summary>
   ''' Per column: whether its values are enclosed in double quotes in the address file.
   ''' </summary>
   Private Enum FeldTypFormatOption
      KeinUmschlusszeichen = 0
      Umschlusszeichen = 1
   End Enum
End Class
