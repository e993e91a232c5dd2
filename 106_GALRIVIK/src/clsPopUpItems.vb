''' <summary>
''' Entry points that each pass one fixed site key to the clsUtils.InternetSucheAufbauen method of
''' the helper given at construction. Two handlers do not use the helper: one opens a URL looked up
''' by the sender's text, and one copies InternetSuchbegriff to the clipboard.
''' </summary>
Public Class clsPopUpItems
    Private objUtil As clsUtils

    ''' <summary>
    ''' The helper must be non-null before any site handler runs, since each one calls it without a
    ''' check.
    ''' </summary>
    Sub New(ByVal Util As clsUtils)

        objUtil = Util

    End Sub


    Sub popUp_SuchenGoogle()
        objUtil.InternetSucheAufbauen("Google")
    End Sub
    Sub popUp_SuchenAmazon()
        objUtil.InternetSucheAufbauen("Amazon")
    End Sub
    Sub popUp_SuchenEbay()
        objUtil.InternetSucheAufbauen("Ebay")
    End Sub
    Sub popUp_SuchenWiki()
        objUtil.InternetSucheAufbauen("Wiki")
    End Sub
    Sub popUp_SuchenPerlentaucher()
        objUtil.InternetSucheAufbauen("Perlentaucher")
    End Sub

#Region "Couchsuche"

    Sub popUp_KrimiCouch()
        objUtil.InternetSucheAufbauen("Krimicouch")
    End Sub
    Sub popUp_BelletristikCouch()
        objUtil.InternetSucheAufbauen("Belletristikcouch")
    End Sub
    Sub popUp_HistoCouch()
        objUtil.InternetSucheAufbauen("Histocouch")
    End Sub
    Sub popUp_JugendbuchCouch()
        objUtil.InternetSucheAufbauen("Jugendbuchcouch")
    End Sub
    Sub popUp_KinderbuchCouch()
        objUtil.InternetSucheAufbauen("Kinderbuchcouch")
    End Sub
    Sub popUp_KochbuchCouch()
        objUtil.InternetSucheAufbauen("Kochbuchcouch")
    End Sub
    Sub popUp_PhantastikCouch()
        objUtil.InternetSucheAufbauen("Phantastikcouch")
    End Sub
    Sub popUp_Edelweiss()
        objUtil.InternetSucheAufbauen("Edelweiss")
    End Sub
#End Region

    Sub popUp_CustomPage(ByVal sender As Object, ByVal e As EventArgs)

        Try
            ' Any exception from the lookup or the process start is caught and ignored, so an
            ' unknown key does nothing visible.
            System.Diagnostics.Process.Start(GlobaleVariablen.CustomPages.getURL(sender.ToString))
        Catch ex As Exception

        End Try

    End Sub

    Sub popup_Kopieren()
        ' In VB, Nothing compares equal to "", so both a null and an empty term are skipped;
        ' Clipboard.SetText throws on either.
        If InternetSuchbegriff <> "" Then
            Clipboard.SetText(InternetSuchbegriff)
        End If

    End Sub
End Class
