' Lets the user narrow the positions of one order to a range before a booking, holding the chosen
' limits in a clsBuchungEingrenzung. A caller first runs SetAuftrag or SetRegievorgang. Each
' builds a new limits object, fills the from/to combo boxes from the database and ends by
' assigning it through the Eingrenzung property, whose setter writes the values into the controls
' and makes the object the DataContext. The OZ and LfdNr combo handlers keep each from/to pair
' pointing at the same position, and the radio-button handlers switch between the Aufmaß and
' Lieferschein fields. GetEingrenzungen later copies the current limits into an object supplied by
' the caller.
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Lieferschein
Imports Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag

Partial Public Class ctlAuftragEingrenzung
       Inherits System.Windows.Controls.UserControl
       ''' <summary>
       ''' Backing store for Eingrenzung. Each SetAuftrag or SetRegievorgang call replaces it, and
       ''' the checkbox handlers read it after casting it to clsPositionenEingrenzung.
       ''' </summary>
       Private m_objGewählteEingrenzung As clsBuchungEingrenzung
       Private m_intDropDownHeight As Integer

       ''' <summary>
       ''' Setting this property is how limits reach the screen: the getter only returns the stored
       ''' object, but the setter also writes each limit into the controls.
       ''' </summary>
       Public Property Eingrenzung() As clsBuchungEingrenzung
           Get
               Return m_objGewählteEingrenzung
           End Get
           Set(ByVal Value As clsBuchungEingrenzung)
               ' Stored before the null check, so assigning Nothing clears the limits without
               ' touching the controls.
               Me.m_objGewählteEingrenzung = Value
               If Not Value Is Nothing Then
                   ' Any exception in the steps below, including a failed cast of Value to
                   ' clsPositionenEingrenzung, ends the remaining control updates while the stored
                   ' value stays assigned.
                   Try

                       Me.VonLfdNr.SelectedValue = CType(Value, clsPositionenEingrenzung).VonLfdNummer
                       Me.BisLFdNr.SelectedValue = CType(Value, clsPositionenEingrenzung).BisLfdNummer
                       Me.VonLieferschein.SelectedValue = CType(Value, clsPositionenEingrenzung).VonLieferschein
                       Me.BisLieferschein.SelectedValue = CType(Value, clsPositionenEingrenzung).BisLieferschein

                       ' The NACHTRKZ selection is created only by SetAuftrag; on the
                       ' SetRegievorgang path it stays unset and the combo keeps its content.
                       If Not CType(Value, clsPositionenEingrenzung).GewählteNACHTRKZ Is Nothing Then
                           Me.VonNACHTRKZ.Text = CType(Value, clsPositionenEingrenzung).GewählteNACHTRKZ.GetSelektierteNACHTRKZ
                           Me.VonNACHTRKZ.ItemsSource = CType(CType(Value, clsPositionenEingrenzung).GewählteNACHTRKZ.GetDataset, DataTable).DefaultView
                       End If

                       ' Reads back the object just stored, so data bindings on the control
                       ' resolve against the same limits that GetEingrenzungen later copies.
                       Me.DataContext = Eingrenzung

                       If Not CType(Value, clsPositionenEingrenzung).AufmaßPosBemerkungen Is Nothing Then
                       End If

                   Catch ex As Exception
                   End Try
               End If
           End Set
       End Property

       ''' <summary>
       ''' Copies the current limits field by field into E instead of returning them. Both E and the
       ''' stored Eingrenzung must be clsPositionenEingrenzung for the casts, while MengeAus is read
       ''' through the base type.
       ''' </summary>
       Public Sub GetEingrenzungen(ByVal E As clsBuchungEingrenzung)
           CType(E, clsPositionenEingrenzung).VonLfdNummer = CType(Eingrenzung, clsPositionenEingrenzung).VonLfdNummer
           CType(E, clsPositionenEingrenzung).BisLfdNummer = CType(Eingrenzung, clsPositionenEingrenzung).BisLfdNummer
           CType(E, clsPositionenEingrenzung).VonLieferschein = CType(Eingrenzung, clsPositionenEingrenzung).VonLieferschein
           CType(E, clsPositionenEingrenzung).BisLieferschein = CType(Eingrenzung, clsPositionenEingrenzung).BisLieferschein

           CType(E, clsPositionenEingrenzung).AufmaßPosBemerkungen = CType(Eingrenzung, clsPositionenEingrenzung).AufmaßPosBemerkungen
           CType(E, clsPositionenEingrenzung).GewählteNACHTRKZ = CType(Eingrenzung, clsPositionenEingrenzung).GewählteNACHTRKZ
           CType(E, clsPositionenEingrenzung).VonAufmaßblatt = CType(Eingrenzung, clsPositionenEingrenzung).VonAufmaßblatt
           CType(E, clsPositionenEingrenzung).BisAufmaßblatt = CType(Eingrenzung, clsPositionenEingrenzung).BisAufmaßblatt
           E.MengeAus = Me.Eingrenzung.MengeAus

           CType(E, clsPositionenEingrenzung).AuchOhneAufmaßblatt = CType(Eingrenzung, clsPositionenEingrenzung).AuchOhneAufmaßblatt
       End Sub

       ''' <summary>
       ''' Prepares the control for a Regie position list from KleinteilKopf/KleinteilElemente,
       ''' offering only the LfdNr and OZ range; ProgID is not used here.
       ''' </summary>
       Public Sub SetRegievorgang(ByVal Con As SqlClient.SqlConnection, ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, ByVal NurListeLaden As Boolean)
           m_objGewählteEingrenzung = New clsBuchungEingrenzung(AuftragNr, AuftragStatus, SonstKey, NurListeLaden)
           ' Marks the limits as coming from a booking, which SetAuftrag does not set.
           m_objGewählteEingrenzung.Herkunft = clsBuchungEingrenzung.EnumEingrenzungHerkunft.Buchung

           Dim D As DataSet = evrovanProjektauftrag.OpenDataset(Con, "SELECT OZMaske FROM KleinteilKopf WHERE Nummer='" & AuftragNr.Replace("'", "''") & "'")
           ' With no head row for AuftragNr, the lists and range stay as they were and only the
           ' property assignment at the end runs.
           If D.Tables(0).Rows.Count > 0 Then
               Me.RadioButtonAktStatus.Content = evrovanProjektauftrag.AB_GetStringFromStatus(AuftragStatus)
               Dim OZMaske As String = D.Tables(0).Rows(0).Item("OZMaske").ToString
               ' For each element the query returns the formatted OZ, the short text and
               ' LfdNummer, ordered by LaufendeNummer, plus a constant gewählt column of 0.
               D = evrovanProjektauftrag.OpenDataset(Con, "SELECT dbo.NETAuftrag_FormatiereOZ(ISNULL(PositionsNummer,''),'" & OZMaske.Replace("'", "''") & "') AS OZFormatiert,Text1 AS Kurz1, LaufendeNummer AS LfdNummer, 0 AS gewählt FROM KleinteilElemente WHERE KopfNummer='" & AuftragNr.Replace("'", "''") & "' ORDER BY LaufendeNummer")

               ' WPF requires the Items collection of a control to be empty before ItemsSource is
               ' assigned.
               Me.VonOZ.Items.Clear()
               Me.BisOZ.Items.Clear()
               Me.VonLfdNr.Items.Clear()
               Me.BisLFdNr.Items.Clear()
               Me.VonAufmassBlatt.Items.Clear()
               Me.BisAufmassBlatt.Items.Clear()

               Me.VonOZ.ItemsSource = D.Tables(0).DefaultView
               ' Each combo gets its own copy of the table, so its view and current row are
               ' independent of the others instead of sharing one DefaultView.
               Me.BisOZ.ItemsSource = D.Tables(0).Copy.DefaultView
               Me.VonLfdNr.ItemsSource = D.Tables(0).Copy.DefaultView
               Me.BisLFdNr.ItemsSource = D.Tables(0).Copy.DefaultView

               With CType(Eingrenzung, clsPositionenEingrenzung)
                   ' The range defaults to the whole list: the start is fixed at "000001" and the
                   ' end is the LfdNummer of the last row, which is the highest because of the
                   ' ORDER BY. For example, rows 000001 to 000042 give a range of 000001 to
                   ' 000042.
                   .VonLfdNummer = "000001"
                   .BisLfdNummer = D.Tables(0).Rows(D.Tables(0).Rows.Count - 1).Item("LfdNummer").ToString
               End With
               ' Collapsed removes the Aufmaß fields from the layout, while Hidden keeps the space
               ' for the NACHTRKZ field reserved.
               Me.SetAufmaßAnzeige(System.Windows.Visibility.Collapsed)
               Me.SetNACHTRKZAnzeige(System.Windows.Visibility.Hidden)
           End If
           ' Routed through the property so the setter writes the defaults into the combos and
           ' sets the DataContext.
           Me.Eingrenzung = m_objGewählteEingrenzung
       End Sub

       ''' <summary>
       ''' Prepares the control for an order in the Auftrag table. Besides the position range it
       ''' loads the NACHTRKZ choice, the Aufmaß sheets, the Aufmaß position remarks and the
       ''' delivery notes, then adapts the radio buttons to AuftragStatus.
       ''' </summary>
       Public Sub SetAuftrag(ByVal Con As SqlClient.SqlConnection, ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, ByVal MehrereAngeboteMöglich As Boolean, ByVal NurListeLaden As Boolean)
           m_objGewählteEingrenzung = New clsBuchungEingrenzung(Con, ProgID, AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich, NurListeLaden)

           Dim D As DataSet = evrovanProjektauftrag.OpenDataset(Con, "SELECT OZMaske FROM Auftrag WHERE AuftragNr='" & AuftragNr.Replace("'", "''") & "'")
           If D.Tables(0).Rows.Count > 0 Then
               Me.RadioButtonAktStatus.Content = evrovanProjektauftrag.AB_GetStringFromStatus(AuftragStatus)
               Dim OZMaske As String = D.Tables(0).Rows(0).Item("OZMaske").ToString
               ' AB_GetPositionenSourceSQL supplies the query for the positions. The column list
               ' passed in gives the same four columns as the Regie path, so both paths feed the
               ' same combo bindings.
               D = evrovanProjektauftrag.OpenDataset(Con, AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich, "dbo.NETAuftrag_FormatiereOZ(ISNULL(OZ,''),'" & OZMaske.Replace("'", "''") & "') AS OZFormatiert,Kurz1,LfdNummer,0 AS gewählt"))

               Me.VonOZ.Items.Clear()
               Me.BisOZ.Items.Clear()
               Me.VonLfdNr.Items.Clear()
               Me.BisLFdNr.Items.Clear()
               Me.VonAufmassBlatt.Items.Clear()
               Me.BisAufmassBlatt.Items.Clear()

               Me.VonOZ.ItemsSource = D.Tables(0).DefaultView
               Me.BisOZ.ItemsSource = D.Tables(0).Copy.DefaultView
               Me.VonLfdNr.ItemsSource = D.Tables(0).Copy.DefaultView
               Me.BisLFdNr.ItemsSource = D.Tables(0).Copy.DefaultView
               With CType(Eingrenzung, clsPositionenEingrenzung)
                   .VonLfdNummer = "000001"
                   .BisLfdNummer = D.Tables(0).Rows(D.Tables(0).Rows.Count - 1).Item("LfdNummer").ToString
               End With

               ' Built before the setter at the end runs, so the setter can show the selected
               ' NACHTRKZ text and list.
               CType(m_objGewählteEingrenzung, clsPositionenEingrenzung).GewählteNACHTRKZ = New clsTMPAuftrag_NACHTRKZ_Wahl(ProgID, AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich, False)
               Me.VonNACHTRKZ.Items.Clear()
               Me.VonNACHTRKZ.ItemsSource = CType(CType(Me.m_objGewählteEingrenzung, clsPositionenEingrenzung).GewählteNACHTRKZ.GetDataset, DataTable).DefaultView

               ' Only sheets whose KontrolleZuBlattNr is null or empty are offered.
               D = evrovanProjektauftrag.OpenDataset(Con, "SELECT BlattNr,Datum,Erläuterung FROM Auftrag_Aufmaß WHERE Aufmass_AuftragNr='" & AuftragNr.Replace("'", "''") & "' AND ISNULL(KontrolleZuBlattNr,'')=''")
               Me.VonAufmassBlatt.ItemsSource = D.Tables(0).DefaultView
               Me.BisAufmassBlatt.ItemsSource = D.Tables(0).Copy.DefaultView
               ' The sheet range defaults to the first and last rows as returned; without sheets,
               ' the Aufmaß limits keep whatever the new object started with.
               If D.Tables(0).Rows.Count > 0 Then
                   With CType(Eingrenzung, clsPositionenEingrenzung)
                       .VonAufmaßblatt = D.Tables(0).Rows(0).Item("BlattNr").ToString
                       .BisAufmaßblatt = D.Tables(0).Rows(D.Tables(0).Rows.Count - 1).Item("BlattNr").ToString
                   End With
               End If

               CType(m_objGewählteEingrenzung, clsPositionenEingrenzung).AufmaßPosBemerkungen = New clsTMPAufmassPosBemerkungWahl(Con, ProgID, AuftragNr)

               Dim dtAuftraege As New tblAuftrag_Lieferschein.Auftrag_LieferscheinDataTable
               Dim daAuftraege As New tblAuftrag_LieferscheinTableAdapters.Auftrag_LieferscheinTableAdapter(Con)

               daAuftraege.Fill(dtAuftraege, AuftragNr)

               Me.VonLieferschein.Items.Clear()
               Me.BisLieferschein.Items.Clear()

               Me.VonLieferschein.ItemsSource = dtAuftraege.DefaultView
               Me.BisLieferschein.ItemsSource = dtAuftraege.Copy.DefaultView
               ' With no delivery notes for the order the Lieferschein fields are hidden;
               ' RadioButtonLS stays enabled unless the status switch below disables it.
               If dtAuftraege.Rows.Count = 0 Then
                   Me.SetLieferscheinAnzeige(System.Windows.Visibility.Hidden)
               End If

               ' Both buttons are enabled first so that each status case only has to disable.
               ' Statuses not listed keep both buttons enabled and their content unchanged.
               Me.RadioButtonAufmaß.IsEnabled = True
               Me.RadioButtonLS.IsEnabled = True

               Select Case AuftragStatus
                   Case TypAuftragStatus.RegieAuftrag, TypAuftragStatus.RegieArbeitsauftrag
                       Me.RadioButtonAufmaß.Content = "Aufmaßspalte"

                       Me.RadioButtonLS.IsEnabled = False
                   Case TypAuftragStatus.RegieLieferschein, TypAuftragStatus.RegieWartungsauftrag, TypAuftragStatus.RegieKulanz
                       Me.RadioButtonAufmaß.Content = "Aufmaß"
                       ' The Checked handler fires only on a change, so without this an already
                       ' checked button would leave the Aufmaß fields in their earlier state.
                       If Me.RadioButtonAufmaß.IsChecked Then
                           Me.SetAufmaßAnzeige(System.Windows.Visibility.Visible)
                       End If

                   Case TypAuftragStatus.RegieSammelrechnung, TypAuftragStatus.RegieRechnung
                       Me.RadioButtonAufmaß.Content = "Aufmaßspalte"

                       Me.RadioButtonLS.IsEnabled = False

                   ' Archived orders allow neither Aufmaß nor Lieferschein limits, only the
                   ' current-status option.
                   Case TypAuftragStatus.Archiv
                       Me.RadioButtonAufmaß.IsEnabled = False

                       Me.RadioButtonLS.IsEnabled = False

               End Select
               ' The NACHTRKZ field stays visible only when GetStatusFürUnterpos returns 40 for
               ' this status.
               If GetStatusFürUnterpos(AuftragStatus) <> 40 Then
                   Me.SetNACHTRKZAnzeige(System.Windows.Visibility.Hidden)

               End If
           End If
           Me.Eingrenzung = m_objGewählteEingrenzung
       End Sub

       ''' <summary>
       ''' Shows or hides all Aufmaß-related controls together, including the remarks field, the
       ''' column field and the label for no sheet.
       ''' </summary>
       Private Sub SetAufmaßAnzeige(ByVal Anzeige As System.Windows.Visibility)
           Me.VonAufmassBlatt.Visibility = Anzeige
           Me.BisAufmassBlatt.Visibility = Anzeige
           Me.LVonAufmassblatt.Visibility = Anzeige
           Me.AufmassPosBemerkung.Visibility = Anzeige
           Me.LAufmassPosBemerkung.Visibility = Anzeige
           Me.AufmassSpalte.Visibility = Anzeige
           Me.LabelOhneBlatt.Visibility = Anzeige
       End Sub

       Private Sub SetLieferscheinAnzeige(ByVal Anzeige As System.Windows.Visibility)
           Me.VonLieferschein.Visibility = Anzeige
           Me.BisLieferschein.Visibility = Anzeige
           Me.LVonLieferschein.Visibility = Anzeige
       End Sub

       Private Sub SetNACHTRKZAnzeige(ByVal Anzeige As System.Windows.Visibility)
           Me.VonNACHTRKZ.Visibility = Anzeige
           Me.LVonNACHTRKZ.Visibility = Anzeige
       End Sub

       ''' <summary>
       ''' Requires GewählteNACHTRKZ, which in this control only SetAuftrag creates. Update is
       ''' called first so the displayed text reflects the latest checkbox state.
       ''' </summary>
       Private Sub NACHTRKZ_Checked(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
           CType(m_objGewählteEingrenzung, clsPositionenEingrenzung).GewählteNACHTRKZ.Update()
           Me.VonNACHTRKZ.Text = CType(m_objGewählteEingrenzung, clsPositionenEingrenzung).GewählteNACHTRKZ.GetSelektierteNACHTRKZ

       End Sub


       ''' <summary>
       ''' Same pattern for the Aufmaß position remarks, which are also created only by SetAuftrag.
       ''' </summary>
       Private Sub AufmassPosBem_Checked(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
           CType(m_objGewählteEingrenzung, clsPositionenEingrenzung).AufmaßPosBemerkungen.Update()
           Me.AufmassPosBemerkung.Text = CType(m_objGewählteEingrenzung, clsPositionenEingrenzung).AufmaßPosBemerkungen.GetSelAufmassPosBemerkungen

       End Sub

       ''' <summary>
       ''' The OZ and LfdNr combos show the same rows, so picking a start by OZ writes that row's
       ''' LfdNummer into VonLfdNr. The LfdNr handlers do the reverse, so each from/to pair stays on
       ''' one position.
       ''' </summary>
       Private Sub VonOZ_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles VonOZ.SelectionChanged
           Dim drv As DataRowView = TryCast(Me.VonOZ.SelectedItem, DataRowView)
           If (drv IsNot Nothing) Then
               Me.VonLfdNr.Text = drv.Item("Lfdnummer")
           End If

       End Sub

       Private Sub BisOZ_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles BisOZ.SelectionChanged
           Dim drv As DataRowView = TryCast(Me.BisOZ.SelectedItem, DataRowView)
           If (drv IsNot Nothing) Then
               Me.BisLFdNr.Text = drv.Item("Lfdnummer")
           End If
       End Sub

       Private Sub VonLfdNr_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles VonLfdNr.SelectionChanged
           Dim drv As DataRowView = TryCast(Me.VonLfdNr.SelectedItem, DataRowView)
           If (drv IsNot Nothing) Then
               Me.VonOZ.Text = drv.Item("OZFormatiert")
           End If
       End Sub

       Private Sub BisLFdNr_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles BisLFdNr.SelectionChanged
           Dim drv As DataRowView = TryCast(Me.BisLFdNr.SelectedItem, DataRowView)
           If (drv IsNot Nothing) Then
               Me.BisOZ.Text = drv.Item("OZFormatiert")
           End If
       End Sub

       ''' <summary>
       ''' The three radio buttons choose which kind of limit applies: Aufmaß shows the sheet
       ''' fields, current status shows neither group, and Lieferschein shows the delivery-note
       ''' fields.
       ''' </summary>
       Private Sub RadioButtonAufmaß_Checked(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles RadioButtonAufmaß.Checked
           Me.SetAufmaßAnzeige(System.Windows.Visibility.Visible)
           Me.SetLieferscheinAnzeige(System.Windows.Visibility.Hidden)
       End Sub

       Private Sub RadioButtonAktStatus_Checked(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles RadioButtonAktStatus.Checked
           Me.SetAufmaßAnzeige(System.Windows.Visibility.Hidden)
           Me.SetLieferscheinAnzeige(System.Windows.Visibility.Hidden)
       End Sub

       Private Sub RadioButtonLS_Checked(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles RadioButtonLS.Checked
           Me.SetAufmaßAnzeige(System.Windows.Visibility.Hidden)
           Me.SetLieferscheinAnzeige(System.Windows.Visibility.Visible)
       End Sub
   End Class
