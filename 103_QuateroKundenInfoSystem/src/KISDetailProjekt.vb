' Shows the details of one project order on a form. ShowProjekt takes a KISProjektauftrag and
' fills the header, date, info text, a positions grid, a grid of process types with dates, and net
' and gross totals. It then enables the documents button only when the project's document folder
' exists. The buttons and the right-click popup share ProjektAnzeigen and DatenBilderÖffnen. Both
' act on the Projekt stored by the last successful ShowProjekt call, and KISBaum controls the
' popup and whether the EK column is visible.
Imports Quatero.Basis.Forms
Imports Quatero.KundenInfoSystem.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Controls

Public Class KISDetailProjekt
    Inherits EvrovanForm
    Implements IKISDetailForm

    ''' <summary>
    ''' Set only in ShowProjekt after its checks pass, so the button and popup actions always use
    ''' the last project shown.
    ''' </summary>
    Public Property Projekt As KISProjektauftrag

    Public Property MainForm As IBaumKISMainForm
    Public Property KISBaum As KISBaumProvider

    ''' <summary>
    ''' Passes Nothing for both arguments, so no help context is set, right-clicks open no popup and
    ''' ProjektAnzeigen does nothing.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal MainForm As IBaumKISMainForm,
                   ByVal KISBaum As KISBaumProvider)

        InitializeComponent()
        Me.MainForm = MainForm
        If Me.MainForm IsNot Nothing Then
            Me.MainForm.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        End If
        Me.KISBaum = KISBaum

        ' Routes mouse-down on the form to Form_MouseDown, which builds the right-click popup.
        EvrovanFormMouseDownEnabled = True
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown
    End Sub


    Private Sub KISDetailProjekt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Public Sub ShowProjekt(ByVal Projekt As KISProjektauftrag)
        ' A null project or an empty AuftragNr returns before any state changes, so the previously
        ' shown project stays on screen.
        If Projekt Is Nothing Then Return

        If UtilString.IsStringLeer(Projekt.AuftragNr) Then Return

        Me.Projekt = Projekt
        ' Nachlesen runs before any value of the project is read for display.
        Me.Projekt.Nachlesen()

        ' The header is built in steps, e.g. AuftragNr "4711", status text "Offen" and
        ' NummerNachArt "R12" give "          Projekt 4711 - Offen R12".
        KisHeaderLabel1.Text = "          Projekt " & Me.Projekt.AuftragNr

        txtDatum.Text = Me.Projekt.GetDatumText()
        txtInfo.Text = Me.Projekt.Bezeichnung

        KisHeaderLabel1.Text &= " - " & Me.Projekt.GetStatusText()
        If Not UtilString.IsStringLeer(Projekt.NummerNachArt) Then
            KisHeaderLabel1.Text &= " " & Projekt.NummerNachArt
        End If

        bsPositionen.DataSource = Me.Projekt.GetPositionen()
        bNavPositionen.BindingSource = bsPositionen
        ' Clearing DataSource first makes the grid rebind and rebuild its columns even when the
        ' same BindingSource is assigned again. The formatting below needs the columns EK, VK,
        ' Rabatt and Menge to exist.
        grdPositionen.DataSource = Nothing
        grdPositionen.DataSource = bsPositionen

        grdPositionen.SetColumnFormat("EK", EvrovanDataGridViewColumnFormat.Betrag)
        grdPositionen.SetColumnFormat("VK", EvrovanDataGridViewColumnFormat.Betrag)
        grdPositionen.SetColumnFormat("Rabatt", EvrovanDataGridViewColumnFormat.Prozent)

        grdPositionen.Columns("Menge").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdPositionen.Columns("Menge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        grdPositionen.SetColumnsSortMode(DataGridViewColumnSortMode.NotSortable)
        ' If KISBaum disallows purchase prices, EK is hidden and also listed in
        ' EvrovanDGVColsNotInvisible.
        If Not KISBaum.EKPreiseAnzeigen Then
            grdPositionen.Columns("EK").Visible = False
            grdPositionen.EvrovanDGVColsNotInvisible = New String() {"EK"}
        End If

        'grdVorgangsarten befüllen
        'dataTAble & column füllen
        Dim dt = New DataTable()
        dt.Columns.Add("Art", GetType(String))
        dt.Columns.Add("Datum", GetType(String))
        Dim statistikData = New clsAuftragStatistikDaten
        'einträge in statistikData füllen
        Dim vorhandeneVorgangsarten = statistikData.VorhandeneVorgangsarten(Projekt.AuftragNr)
        'einträge in dgv wiedergeben
        If vorhandeneVorgangsarten IsNot Nothing Then
            For Each vorgang As clsProjektauftragVorgangsart In vorhandeneVorgangsarten
                If vorgang IsNot Nothing Then

                    Dim ROW As DataRow = dt.NewRow
                    ROW.Item("Art") = KISProjektauftrag.ConvertProjektStatusToKisStatus(vorgang.AuftragStatus)
                    ROW.Item("Datum") = UtilString.NZ(vorgang.AnzeigeDruckdatum)

                    dt.Rows.Add(ROW)

                End If
            Next
        End If
        grdVorgangsarten.DataSource = Nothing
        grdVorgangsarten.DataSource = dt

        Dim ProjektSummen As KISProjektauftrag.ProjektSummen = Projekt.GetProjektSummen()
        ' The format "#,##0.00" turns 12345.6 into "12,345.60", with separators taken from the
        ' current culture.
        lblGesamtNetto.Text = Format(UtilDouble.NZ(ProjektSummen.GesamtNetto), "#,##0.00")
        lblGesamtBrutto.Text = Format(UtilDouble.NZ(ProjektSummen.GesamtBrutto), "#,##0.00")

        ' Runs last because it reads the Projekt set above.
        SetDateBilderStatus()
    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The Daten / Bilder item copies the button's Enabled state, so the popup and the button
        ' agree.
        If e.Button = MouseButtons.Right AndAlso Not KISBaum Is Nothing Then
            Dim popUp As New Basis.Forms.PopUp(Me)
            popUp.AddItem("Projekt anzeigen", "Projekt", AddressOf popUp_ProjektAnzeigen_Click)
            popUp.AddItem("Daten / Bilder", "Dokumente", AddressOf popUp_DatenBilder_Click, btnDatenBilder.Enabled)
            KISBaum.CreatePopUpMenue(popUp)
        End If
    End Sub

    Private Sub btnProjektAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProjektAnzeigen.Click
        ProjektAnzeigen()
    End Sub

    Private Sub btnDatenBilder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatenBilder.Click
        DatenBilderÖffnen()
    End Sub

    Private Sub ProjektAnzeigen()
        If Not KISBaum Is Nothing AndAlso
           Not Projekt Is Nothing Then

            ' Shows a wait cursor while OpenProjekt runs.
            Cursor = Cursors.WaitCursor
            Projekt.OpenProjekt()
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub DatenBilderÖffnen()

        Try
            ' Opens the document path with the shell's default handler. Any exception, such as a
            ' missing path or no project set, is shown in a message box.
            System.Diagnostics.Process.Start(Projekt.GetDokumentenPfad)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Achtung")
        End Try
    End Sub

    Private Sub SetDateBilderStatus()

        ' The button is enabled only when a project is set and its document folder exists.
        ' Otherwise it is disabled.
        If Not Projekt Is Nothing Then
            Dim pfad = Projekt.GetDokumentenPfad
            If IO.Directory.Exists(pfad) Then
                btnDatenBilder.Enabled = True
                Return
            End If
        End If

        btnDatenBilder.Enabled = False
    End Sub


    ''' <summary>
    ''' The popup items call the same routines as the buttons.
    ''' </summary>
    Protected Sub popUp_ProjektAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ProjektAnzeigen()
    End Sub
    Protected Sub popUp_DatenBilder_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DatenBilderÖffnen()
    End Sub
End Class
