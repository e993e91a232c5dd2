' Shows macro headers in grdMakroKopf and the elements of the selected macro in grdMakroElemente,
' filling both grids through an Artikel_FormularControls.MakroControlls helper. The constructor
' runs Init only when a connection string or an Access application is present; Init chooses the
' own-macro view and loads the header grid. Selecting a header row copies its HKZ and number into
' properties and reloads the element grid. The ten numbered buttons instead load the stored macros
' of MonteurNummer into an article table and switch the element grid to that source. Option
' Compare Text makes the string comparisons here case-insensitive.
Option Compare Text

Imports Quatero.Artikel.Daten.Artikel_SqlConnector
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Controls

Public Class ctrlArtikelMakros

    ''' <summary>
    ''' Shared helper that fills both grids; MakroNummer and MakroHKZ are copied into it before each
    ''' element load.
    ''' </summary>
    Private m_MakroFormCtrls As New Artikel_FormularControls.MakroControlls

    Public Property NurEigeneMakros As Boolean
    Public Property MakroNummer As String
    Public Property MakroHKZ As String
    Public Property MonteurNummer As String
    Public Property DoppelteZeilenHöhe As Boolean = False

    Public Property m_grdElemente() As EvrovanDataGridView
        Get
            Return grdMakroElemente
        End Get
        Set(ByVal value As EvrovanDataGridView)
            grdMakroElemente = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up every macro number saved under this label for the mechanic and adds each macro's
    ''' articles through one ArtikelSuche, then shows the result in the element grid.
    ''' </summary>
    Private Sub MakroSpeicherLesen(ByVal SpeicherNummer As String)
        Dim dt As DataTable
        Dim objSuche As New Quatero.Artikel.Daten.ArtikelSuche
        Dim row As DataRow
        ' A non-numeric MonteurNummer becomes the SQL text NULL, so the query compares
        ' PersonalNummer with NULL.
        dt = SqlConnector.GetData("SELECT makronummer" & _
                                  " From Personal_Makros" & _
                                  " WHERE PersonalNummer=" & If(IsNumeric(MonteurNummer), MonteurNummer, "NULL") & " AND Bezeichnung='" & Replace(SpeicherNummer, "'", "''") & "'")
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            ' The flags are set once before the loop, and the marking flag is reset after it, so
            ' marking applies only to articles added for these macros.
            objSuche.Artikel_UGSLöschen = True
            objSuche.ArtikelUGS_Schreiben = True
            objSuche.HKZ = "0000"
            objSuche.GefundeneZumUebernehmenMarkieren = True
            objSuche.SuchBegriff = ""
            For Each row In dt.Rows
                objSuche.MakroNummer = UtilString.NZ(row("Makronummer"))
                objSuche.Artikel_UGSTabelleFüllen(False)
            Next
            objSuche.GefundeneZumUebernehmenMarkieren = False

        End If
        ' The source switches to ArtikelUGS even when no stored macro was found.
        m_MakrodatenQuelle = Artikel_FormularControls.MakroControlls.MakroDatenQuelle.ArtikelUGS
        grdMakroElementeSetzen()


    End Sub


    Private m_MakrodatenQuelle As Artikel_FormularControls.MakroControlls.MakroDatenQuelle

    Private Sub btnMakro01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakro01.Click, btnMakro10.Click, btnMakro09.Click, btnMakro08.Click, btnMakro07.Click, btnMakro06.Click, btnMakro05.Click, btnMakro04.Click, btnMakro03.Click, btnMakro02.Click
        ' Button.ToString ends with the button text, so its last two characters are the slot
        ' label, e.g. a text of "Makro 07" gives "07".
        MakroSpeicherLesen(UtilString.Right(sender.ToString, 2))
    End Sub


    Private Sub grdMakroElementeSetzen()

        If m_MakrodatenQuelle = Artikel_FormularControls.MakroControlls.MakroDatenQuelle.MakroElemente Then
            ' A Nothing string compares equal to an empty one, so an empty macro number also skips
            ' the element load.
            If MakroNummer <> Nothing Then
                m_MakroFormCtrls.MakroNummer = MakroNummer
                m_MakroFormCtrls.MakroHKZ = MakroHKZ
                m_MakroFormCtrls.grd_MakroElementeSetzen(Me.grdMakroElemente, m_MakrodatenQuelle, Me.BS_Artikel)
            End If
        Else
            m_MakroFormCtrls.grd_MakroElementeSetzen(Me.grdMakroElemente, m_MakrodatenQuelle, Me.BS_Artikel)
        End If
        If Not Me.BS_Artikel Is Nothing Then
            bNavArtikel.BindingSource = Me.BS_Artikel
        End If
        If Me.DoppelteZeilenHöhe Then SharedFunctions.MakeWurstFingerGrid(Me.grdMakroElemente)
    End Sub

    ''' <summary>
    ''' Reads HKZ and Makronummer from the first selected header row; on error the message is shown
    ''' and the earlier values remain.
    ''' </summary>
    Private Sub MakroMeberVarSetzen()
        If grdMakroKopf.SelectedRows.Count > 0 Then
            Try

                MakroHKZ = grdMakroKopf.SelectedRows(0).Cells("HKZ").Value
                MakroNummer = grdMakroKopf.SelectedRows(0).Cells("Makronummer").Value
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End If

    End Sub

    Private sqlRe_Makro As SqlConnectResult
    Private sqlDt_Makro As DataTable
    Private BeimLaden As Boolean
    Private MakroDatenAnzeigen As Artikel_FormularControls.MakroControlls.enumAnzeige


    Private Sub KopfDatenSetzen()
        Dim nvg As New EvrovanBindingNavigator
        ' The helper is given a new local navigator, while the visible bnavMakro is bound to
        ' Bs_Makro afterwards.
        m_MakroFormCtrls.grd_MakroKopfSetzen(grdMakroKopf, sqlRe_Makro, Bs_Makro, nvg, MakroDatenAnzeigen)
        bnavMakro.BindingSource = Bs_Makro

        If grdMakroKopf.Rows.Count > 0 Then
            ' Without a known macro number the first row is selected; otherwise the row matching
            ' that number is selected.
            If UtilString.IsStringLeer(MakroNummer) Then
                grdMakroKopf.Rows(0).Selected = True
            Else
                SharedFunktionen.ZeileInGridMarkieren(Me.grdMakroKopf, "MakroNummer", MakroNummer)
            End If

            ' The element grid is reloaded only if a row actually ended up selected.
            If grdMakroKopf.SelectedRows.Count > 0 Then
                MakroMeberVarSetzen()
                m_MakrodatenQuelle = Artikel_FormularControls.MakroControlls.MakroDatenQuelle.MakroElemente
                grdMakroElementeSetzen()
            End If
        End If
        If Me.DoppelteZeilenHöhe Then SharedFunctions.MakeWurstFingerGrid(Me.grdMakroKopf)
        grdMakroKopf.Refresh()
    End Sub

    Private Sub Init()
        EigeneAnzeigen.Checked = True
        MakroDatenAnzeigen = Artikel_FormularControls.MakroControlls.enumAnzeige.Eigene
        m_MakrodatenQuelle = Artikel_FormularControls.MakroControlls.MakroDatenQuelle.MakroElemente
        KopfDatenSetzen()
        ' Cleared only after the first header load, so RowEnter events raised during that load do
        ' not trigger extra element loads.
        BeimLaden = False
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Or does not short-circuit, so both conditions are always evaluated.
        If Not UtilString.IsStringLeer(SqlConnect.ConnectionString) Or Not App.AccessApplication Is Nothing Then
            BeimLaden = True
            NurEigeneMakros = True
            Init()
        End If


        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Both radio buttons share this handler, so one switch raises it twice and can reload the
    ''' header grid twice.
    ''' </summary>
    Private Sub EigeneAnzeigen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EigeneAnzeigen.CheckedChanged, AlleAnzeigen.CheckedChanged
        If AlleAnzeigen.Checked Then
            MakroDatenAnzeigen = Artikel_FormularControls.MakroControlls.enumAnzeige.Alle
        End If
        If EigeneAnzeigen.Checked Then
            MakroDatenAnzeigen = Artikel_FormularControls.MakroControlls.enumAnzeige.Eigene
        End If
        KopfDatenSetzen()

    End Sub

    Private Sub grdMakroKopf_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMakroKopf.RowEnter
        ' Skipped until Init has finished.
        If BeimLaden Then Exit Sub
        m_MakrodatenQuelle = Artikel_FormularControls.MakroControlls.MakroDatenQuelle.MakroElemente
        MakroMeberVarSetzen()
        grdMakroElementeSetzen()

    End Sub

    Delegate Sub ArtikelÜbergabe(ByRef ArtikelNummer As Long, ByRef ArtikelMenge As Double)
End Class
