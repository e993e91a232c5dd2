' Builds an HTML map page for one booking from a resource template and shows it in a single reused
' window. Coordinates and HTML-encoded text are substituted into fixed placeholders in the
' template. When a registry setting allows it and the work address has coordinates, a second
' location is added. The page is written to a file in the local program folder, and the form's
' browser control is pointed at that file's URL.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry

Public Class BuchungenKarte
    ''' <summary>
    ''' Shared instance reused across calls; it is cleared on FormClosed so the next call builds a
    ''' fresh form.
    ''' </summary>
    Private Shared objBuchungsKarte As BuchungenKarte

    Private Shared Sub Create()
        If IsNothing(objBuchungsKarte) Then objBuchungsKarte = New BuchungenKarte
    End Sub

    Public Shared Sub ShowLocationsOnMap(ByVal monteurNr As Integer, name As String, datum As Date, von As Date, bis As Date, lat As Double, lng As Double, art As String, vorgangsNr As String, ByVal arb As Adresse)
        Dim content As String = My.Resources.MapsTemplate

        content = content.Replace("{Titelplatzhalter}", "Quatero - Buchung")

        ' ToString follows the current culture, so a German "48,137" becomes the JavaScript
        ' literal "48.137".
        content = content.Replace("var locBuchung;", "var locBuchung = { lat: " + lat.ToString().Replace(",", ".") + ", lng: " + lng.ToString().Replace(",", ".") + " };")
        content = content.Replace("{B.MarkerLabel}", Kodieren(GetMonteurInitialen(name)))
        content = content.Replace("{B.Monteur}", Kodieren(String.Format("{0} {1}", monteurNr, name)))
        content = content.Replace("{B.Datum}", datum.ToString("dd.MM.yyyy"))
        content = content.Replace("{B.Von}", von.ToString("HH:mm"))
        content = content.Replace("{B.Bis}", bis.ToString("HH:mm"))

        ' If the setting is off, or the address is missing, the template keeps its own defaults
        ' for the work address.
        If RegistryBool.GetSetting(RegistrySection.medien, "ArbstAufKarteAnzeigen", True) Then
            If arb.Exists Then
                arb.Nachlesen()
                ' A zero in either coordinate counts as not geocoded.
                If arb.Breitengrad <> 0 AndAlso arb.Langengrad <> 0 Then
                    content = content.Replace("var showArbeitsadresse = false;", "var showArbeitsadresse = true;")

                    content = content.Replace("var locArbeitsstelle = { lat: 0, lng: 0 };",
                                              "var locArbeitsstelle = { lat: " + GetKoordinaten(arb.Breitengrad).ToString().Replace(",", ".") + ", lng: " + GetKoordinaten(arb.Langengrad).ToString().Replace(",", ".") + "};")
                    content = content.Replace("{A.Vorgang}", Kodieren(String.Format("{0} {1}", art, vorgangsNr)))
                    content = content.Replace("{A.Name}", Kodieren(String.Format("{0}", arb.Name1)))
                    content = content.Replace("{A.Straße}", Kodieren(String.Format("{0}", arb.Strasse)))
                    content = content.Replace("{A.Ort}", Kodieren(String.Format("{0} {1}", arb.PLZ, arb.Ort)))
                End If
            End If
        End If

        ' The same file is overwritten on every call.
        Dim filepath = UtilString.BackslashAnhängen(App.ProgPfad.LokalerPfad) + "Map_Buchung.html"

        Using outfile = New System.IO.StreamWriter(filepath)
            outfile.Write(content)
        End Using

        Dim url As String = "file:///" & filepath.Replace("\", "/")

        ' Create must run first, because objBuchungsKarte may be Nothing after the form was
        ' closed.
        Create()
        objBuchungsKarte.wbBuchung.Url = New Uri(url)
        objBuchungsKarte.Show()
    End Sub

    Private Shared Function Kodieren(text As String) As String
        Return System.Net.WebUtility.HtmlEncode(text)
    End Function

    ''' <summary>
    ''' Converts stored integer micro-degrees, e.g. 48137154 becomes 48.137154.
    ''' </summary>
    Private Shared Function GetKoordinaten(LBGrad As Integer) As Double
        Return LBGrad / 1000000.0
    End Function

    ''' <summary>
    ''' Uses the first letters of the first two space-separated words as the marker label, e.g. "Max
    ''' Muster" gives "MM".
    ''' </summary>
    Private Shared Function GetMonteurInitialen(name As String) As String
        Dim split = name.Split(" "c)

        If split.Length >= 2 Then
            Return UtilString.Convert(split(0).FirstOrDefault, "B") + UtilString.Convert(split(1).FirstOrDefault, "u")
        End If

        Return GetMonteurFirstLetters(name)
    End Function

    ''' <summary>
    ''' A one-word name yields up to two letters, e.g. "Max" gives "Ma"; an empty name falls back to
    ''' "Bu".
    ''' </summary>
    Private Shared Function GetMonteurFirstLetters(name As String) As String
        If name.Length >= 2 Then Return name.Substring(0, 2)
        If name.Length = 1 Then Return name.Substring(0, 1)
        Return "Bu"
    End Function

    Private Sub BuchungenKarte_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        objBuchungsKarte = Nothing
    End Sub
End Class
