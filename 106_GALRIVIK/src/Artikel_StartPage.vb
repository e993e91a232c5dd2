' Builds a start page from two hosted subforms. The constructor takes a slideshow page from
' ObjectHandler, styles a frmWeb info page, and assigns both to subform controls. Separately,
' loadArtikel asks a clsBelletraWebserviceAPI for top articles with the argument 20 and hands each
' result to the slideshow.
Partial Public Class Artikel_StartPage

    ''' <summary>
    ''' Created by the field initialiser, which runs before the constructor body, so initInfoPage
    ''' can already configure it.
    ''' </summary>
    Private objInfoPage As New frmWeb("http://www.softwarehaus.example/download/XP/test/index.html", False)

    Private Sub Artikel_StartPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        objartikelPage = ObjectHandler.getNewArtikel_Suche_SlideShow


        Call initArtikelPage()
        Call initInfoPage()

        Me.subform_Artikel.SubForm = objartikelPage
        Me.subform_InfoPage.SubForm = objInfoPage
    End Sub



    Private Sub initInfoPage()

        objInfoPage.BackColor = Color.FromArgb(237, 240, 224)
        objInfoPage.BELLETRA_ExitVisible = False
        objInfoPage.BELLETRA_OnPaintRefresh = True
        objInfoPage.BELLETRA_AllowMovingForm = False
        objInfoPage.BELLETRA_MiniMaxiVisible = False
        objInfoPage.lbl_Überschrift.Visible = False
        objInfoPage.webbrowser.Location = New Point(1, 1)
    End Sub
    Private objartikelPage As Artikel_Suchen_SlideShow
    Private Sub initArtikelPage()

    End Sub
    Sub loadArtikel()
        Dim arrtopArtikel As List(Of clsBaseArtikel)
        Dim objVierB As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Angebote, SuchArt.DB_BELLETRA_LIBRASANGEBOTE, False, False)
        arrtopArtikel = objVierB.getTopArtikel(20)
        If Not arrtopArtikel Is Nothing Then
            ' Each article is passed together with the total count. A Nothing result adds nothing
            ' and leaves the slideshow as it was.
            For i As Integer = 0 To arrtopArtikel.Count - 1
                objartikelPage.addStartPageArticle(arrtopArtikel(i), arrtopArtikel.Count)

            Next
        End If
    End Sub

End Class
