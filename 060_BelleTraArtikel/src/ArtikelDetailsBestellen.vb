' Detail form for ordering, tied to one article and the main article form. ShowArtikel first
' writes pending edits back to the main form when the same article is shown again during editing
' or creation, then switches to the new article. SetDataChangesToMain commits the main form's
' binding source and hands it the current article.
Imports Belletra.Artikel.Allgemein
Imports BelleTra.Artikel.Daten
Imports Quatero.Basis.Datenbank
Imports Belletra.Basis.FormGenerator
Imports BelleTra.Adressen

Public Class ArtikelDetailsBestellen
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelDetailForm
    ''' <summary>
    ''' Holds the last article shown. A Nothing argument to ShowArtikel keeps the previous one.
    ''' </summary>
    Private m_Artikel As Artikel
    Private m_MainForm As ArtikelMain

    Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormControlsEnabledSetzen = True 'Dadurch verwendet BelletraForm die Farben der VierObject
        Me.EvrovanFormMouseDownEnabled = True 'Auch das muss eingeschaltet sein, wenn BelletraFormControlsEnabledSetzen= True
        Me.BackColor = Color.Transparent

        m_Artikel = nArtikel
        m_MainForm = nMainForm
    End Sub

    Public Sub ShowArtikel(ByVal nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        ' Changes are written back only when the incoming article has the same ArtikelIdent and
        ' the main form is in edit or create mode.
        If m_Artikel IsNot Nothing AndAlso nArtikel IsNot Nothing AndAlso
            (m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse
                m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) AndAlso
            nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then
            SetDataChangesToMain()
        End If

        If nArtikel IsNot Nothing Then
            m_Artikel = nArtikel
        End If
    End Sub

    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
        ' EndEdit commits pending control edits into the binding source before the article is
        ' passed on.
        m_MainForm.bsArt.EndEdit()
        m_MainForm.ArtikelCurrentArtikel = m_Artikel
    End Sub

    ''' <summary>
    ''' Auto-property kept separately from m_Artikel.
    ''' </summary>
    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel

    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel
    End Sub

    Public Property SqlRe As SqlConnectResult Implements IArtikelDetailForm.SqlRe
End Class
