' Builds a web address from the chosen search provider and search term, then opens it through the
' operating system. Callers set SuchAnbieter and InternetSuchBegriff first, then call
' InternetSucheStart, which picks the address and hands it to InternetSucheAufrufen.
Imports Quatero.Basis.DataSets.MSGExportPipes
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets

Public Class Internet
    Public Property InternetSuchBegriff As String
    Public Property SuchAnbieter As String

    Private Sub InternetSucheAufrufen(ByVal Suchstring As String)
        ' Process.Start receives a URL here, so the shell opens it in the default handler; the
        ' returned process is not used.
        Dim MyProcess As Process = Process.Start(Suchstring)
    End Sub

    Public Sub InternetSucheStart()
        ' This default is kept when SuchAnbieter matches no case.
        Dim Suchstring As String = "http://www.quatero.de"
        Select Case Me.SuchAnbieter
            Case "EVROVAN"
                Suchstring = "http://www.quatero.de"
            Case "Google"
                ' When UtilString.IsStringLeer reports the term as empty, the provider's start
                ' page is used instead.
                If Not UtilString.IsStringLeer(Me.InternetSuchBegriff) Then
                    ' Only spaces are replaced, e.g. "rote Schuhe" gives q=rote+Schuhe; the other
                    ' providers append the term unchanged.
                    Suchstring = "http://www.google.de/search?q=" & Me.InternetSuchBegriff.Replace(" ", "+")
                Else
                    Suchstring = "http://www.google.de/"
                End If

            Case "Amazon"
                If Not UtilString.IsStringLeer(Me.InternetSuchBegriff) Then
                    Suchstring = "http://www.amazon.de/s/ref=nb_sb_ss_i_0_13?__mk_de_DE=%C5M%C5Z%D5%D1&url=search-alias%3Daps&field-keywords=" & Me.InternetSuchBegriff
                Else
                    Suchstring = "http://www.amazon.de/"
                End If
            Case "Ebay"
                If Not UtilString.IsStringLeer(Me.InternetSuchBegriff) Then
                    Suchstring = "http://shop.ebay.de/?_from=R40&_trksid=p5197.m570.l1313&_nkw=" & Me.InternetSuchBegriff & _
                        "&_sacat=See-All-Categories"
                Else
                    Suchstring = "http://www.ebay.de/"
                End If
            Case "Wiki"
                If Not UtilString.IsStringLeer(Me.InternetSuchBegriff) Then
                    Suchstring = "http://de.wikipedia.org/wiki/" & Me.InternetSuchBegriff
                Else
                    Suchstring = "http://www.wikipedia.org/"
                End If
        End Select
        InternetSucheAufrufen(Suchstring)
    End Sub

End Class
