' Keeps one catalogue client and one session per object, and walks the hits of the last search
' with a cursor. OpenDatabase must run first because it creates the client and the session that
' StartISBNSearch sends. Without it, the search fails inside its Try and reports no hits.
' StartISBNSearch stores the answer array and sets the cursor to 0. A caller then calls
' GefundeneDatenÜbernehmen, which fills objCurArtikel from the current hit and moves the cursor,
' until EndISBNSearch returns True. getVerlagsname runs the open and the search itself and reads
' only the first hit.
Imports LiBraSBiblio.Bratavan

''' <summary>
''' Imports title data from the Bratavan catalogue service (Bratavan.Katalog, SOAP; its address is
''' the setting LiBraSBiblio_Bratavan_Katalog). OpenDatabase logs in and keeps the session; a search
''' asks the catalogue (WebDB, else CDDB) for the EAN or ISBN and takes over each hit's title data.
''' </summary>
Public Class clsBratavanApi
    Inherits clsBaseLiBraSArtikelImport

    Private objKatalog As Katalog
    ''' <summary>
    ''' Empty means not logged in; OpenDatabase and CloseDatabase test this value, not the client.
    ''' </summary>
    Private objSession As String = ""
    Private objTreffer() As XkatDocumentData
    ''' <summary>
    ''' Index of the next hit in objTreffer to take over; StartISBNSearch resets it to 0.
    ''' </summary>
    Private intSatz As Integer

    Private ReadOnly Property Katalogname As String
        Get
            ' WebDB wins when set; CDDB is used only when WebDB is empty.
            Return If(WebDB <> "", WebDB, CDDB)
        End Get
    End Property

    Public Overrides Function OpenDatabase() As Boolean
        If objSession <> "" Then Return True
        Try
            If objKatalog Is Nothing Then objKatalog = New Katalog
            Dim res As XkatCallResponse = objKatalog.XkatCall(New XkatCallParam With {.SoapLogin = WebLogin, .SoapPwd = WebPwd})
            ' The session is kept only on SoapErr 0 with a non-empty session id. Otherwise
            ' objSession stays empty and the result is False.
            If res IsNot Nothing AndAlso res.SoapErr = 0 AndAlso Not String.IsNullOrEmpty(res.SoapSession) Then objSession = res.SoapSession
        Catch ex As Exception
            Logging.Anlegen("Bratavan Login: " & ex.Message, Logging.LibrasModul.OnlineBib, Logging.Wichtigkeit.Mittel, Logging.LogEintragDebugLevel.Standard)
        End Try
        Return objSession <> ""
    End Function

    Public Overrides Sub CloseDatabase()
        If objSession = "" Then Exit Sub
        Try
            ' Logout errors are swallowed, so the local session is dropped in every case.
            objKatalog.XkatCall(New XkatCallParam With {.SoapSession = objSession, .SoapLogout = True, .SoapLogoutSpecified = True})
        Catch ex As Exception
        End Try
        objSession = ""
    End Sub

    Public Overrides Function StartISBNSearch(ByVal ISBN As String) As Boolean
        intSatz = 0
        objTreffer = Nothing
        ' Hyphens are removed. 3-16-148410-0 becomes 3161484100, has length 10 and is searched in
        ' the ISBN field; any other length, such as 13 digits, goes to the EAN field.
        Dim Nr As String = Replace(ISBN, "-", "")
        Try
            Dim res As XkatCallResponse = objKatalog.XkatCall(New XkatCallParam With {.SoapSession = objSession,
                .Qry = New XkatQuery With {.Kat = Katalogname, .Fields = {If(Len(Nr) = 10, "ISBN", "EAN")}, .Search = Nr},
                .Data = {New XkatGetData With {.Kat = Katalogname, .From = 1, .FromSpecified = True}}})
            ' A SoapErr other than 0, or an exception, leaves objTreffer Nothing, so the search
            ' reports no hits.
            If res IsNot Nothing AndAlso res.SoapErr = 0 Then objTreffer = res.Data
        Catch ex As Exception
            objTreffer = Nothing
        End Try
        Return objTreffer IsNot Nothing AndAlso objTreffer.Length > 0
    End Function

    Public Overrides Function EndISBNSearch(ByVal ISBN As String) As Boolean
        Return objTreffer Is Nothing OrElse intSatz >= objTreffer.Length
    End Function

    ''' <summary>
    ''' Takes over the current hit: title, publisher, EAN, binding and VAT from the title info, the
    ''' price from the hit's ONIX record (PriceAmount).
    ''' </summary>
    Friend Overrides Sub GefundeneDatenÜbernehmen(Optional ByVal mitBild As Boolean = False)
        ' The cursor moves before the checks, so a hit without title info is skipped, not retried.
        Dim Treffer As XkatDocumentData = objTreffer(intSatz)
        intSatz += 1
        If Treffer.Titel Is Nothing OrElse Treffer.Titel.Length = 0 OrElse Treffer.Titel(0).Info Is Nothing Then Exit Sub
        With Treffer.Titel(0).Info
            objCurArtikel.Titel = .Text
            objCurArtikel.Verlag = .Vlg
            objCurArtikel.EAN.Value = .Ean
            objCurArtikel.Einband = .Einb
            If .MwstSpecified Then objCurArtikel.MWST = .Mwst
        End With
        Dim Preis As String = ParseOnix(If(Treffer.Onix, ""), "<PriceAmount>", "</PriceAmount>", "")
        If Preis <> "" Then
            ' The ONIX amount uses a decimal point, so it is parsed with the invariant culture:
            ' 12.50 gives 12.5.
            objCurArtikel.VK = Double.Parse(Preis, Globalization.CultureInfo.InvariantCulture)
            objCurArtikel.WKZ = "€"
        End If
    End Sub

    Public Overrides Function getVerlagsname(ByVal ISBN As String, ByRef Verlagsname As String) As String
        If OpenDatabase() AndAlso StartISBNSearch(ISBN) AndAlso objTreffer(0).Titel IsNot Nothing AndAlso objTreffer(0).Titel(0).Info IsNot Nothing Then
            Verlagsname = Trim(objTreffer(0).Titel(0).Info.Vlg)
            Return Verlagsname
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Left empty: no publisher address is taken over from this catalogue.
    ''' </summary>
    Friend Overrides Sub GetVerlagsdaten(ByVal objAdr As clsBaseLiBraSAdresse)
    End Sub
End Class
