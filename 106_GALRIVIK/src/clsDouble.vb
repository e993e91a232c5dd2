''' <summary>
''' Provides number and currency helpers for prices. GetXth_Number pulls the n-th number out of free
''' text, and SetNachkomma rounds to a given decimal place. Both currency conversions use
''' SetNachkomma to turn USD, GBP or SFR prices into euros with a VAT factor, controlled by the
''' switch and rates in Grunddaten.Allgemein. getECBCurrencyExchanges reads the daily reference-rate
''' XML at CurrencyURL, labels each currency code through CurrencyName, and returns a two-row string
''' array of labels and values. The conversions and the feed reader swallow their exceptions, so
''' callers get unchanged or partial results instead of errors.
''' </summary>
Public Class clsDouble

    ''' <summary>
    ''' Returns the xNumber-th run of digits, commas and dots in St as a Double, or 0 when there is
    ''' no such run. Each pass starts one character after the previous run, so runs are counted left
    ''' to right. Example: for "Preis 12,50 EUR" with xNumber 1, the run is positions 7 to 11 and
    ''' the slice "12,50 " becomes "12.50 ", which Val reads as 12.5. With xNumber 2 no further
    ''' digit is found and the result is 0.
    ''' </summary>
    Public Function GetXth_Number(ByVal St As String, _
                                  ByVal xNumber As Integer) As Double

        Dim StVar As String
        Dim nIndxVon As Integer = 0
        ' nIndxBis starts at 0, so the first search begins at position 1; afterwards it holds the
        ' position just past the last run found.
        Dim nIndxBis As Integer
        Dim nNummer As Integer
        Dim lb As Double

        StVar = St
        For nNummer = 1 To xNumber
            ' Skips every character outside "0" to "9" by string comparison and stops at the first
            ' digit.
            nIndxVon = nIndxBis + 1
            Do While nIndxVon < Len(StVar)

                If Mid$(StVar, nIndxVon, 1) > "9" Then
                    nIndxVon = nIndxVon + 1
                ElseIf Mid$(StVar, nIndxVon, 1) >= "0" Then
                    Exit Do
                Else
                    nIndxVon = nIndxVon + 1
                End If

            Loop

            ' The run is extended only when a digit was found. Otherwise nIndxBis keeps its old
            ' value, which lies below nIndxVon, so the final check returns 0.
            If nIndxVon < Len(StVar) Then
                nIndxBis = nIndxVon
                Do While nIndxBis < Len(StVar)
                    ' Commas and dots count as part of the number, so "12,50" and "12.50" each
                    ' stay one run; nIndxBis stops on the first character that is none of these.
                    If InStr("1234567890,.", Mid$(StVar, nIndxBis, 1)) > 0 Then
                        nIndxBis = nIndxBis + 1
                    Else
                        Exit Do
                    End If
                Loop

            End If

        Next ' xNumber
        If nIndxVon < nIndxBis Then
            ' The length also takes in the character at nIndxBis, one past the run. Commas become
            ' dots because Val reads only the dot as decimal separator.
            lb = Val(Replace$(Mid$(StVar, nIndxVon, nIndxBis - nIndxVon + 1), ",", "."))
        Else
            lb = 0
        End If
        GetXth_Number = lb
    End Function

    ''' <summary>
    ''' Compares with &gt;=, so on a tie W1 is returned.
    ''' </summary>
    Function Maximum(ByVal W1 As VariantType, ByVal W2 As VariantType) As VariantType

        If W1 >= W2 Then
            Maximum = W1
        Else
            Maximum = W2
        End If

    End Function

    ''' <summary>
    ''' Compares with &lt;=, so on a tie W1 is returned.
    ''' </summary>
    Function Minimum(ByVal W1 As VariantType, ByVal W2 As VariantType) As VariantType
        If W1 <= W2 Then
            Minimum = W1
        Else
            Minimum = W2
        End If
    End Function

    ''' <summary>
    ''' Rounds d half away from zero to N decimal places. For N &gt; 0 it adds half a unit of the
    ''' next place and cuts the formatted text. For N &lt;= 0 it scales by 10^N, adds or subtracts
    ''' 0.5 and takes Int.
    ''' </summary>
    Function SetNachkomma(ByVal d As Double, ByVal N As Integer) As Double

        Dim d0 As Double
        Dim d1 As Double
        Dim lzk As Double

        Dim strtmp As String

        Dim n1 As Double
        Dim zkString As String
        Dim zk As Integer

        d0 = d
        zk = N

        If zk > 0 Then
            If d0 < 0 Then
                ' Example with N 2: 1.234 becomes 1.239 and is cut to 1.23, while 2.345 becomes
                ' 2.35 and stays 2.35.
                d0 = d0 - (5 * 10 ^ -(zk + 1))
            Else
                d0 = d0 + (5 * 10 ^ -(zk + 1))
            End If
            ' The text is cut at the first comma plus zk characters, so this branch relies on the
            ' current culture writing a comma as decimal separator; CDbl reads the result back in
            ' the same culture.
            strtmp = Format(d0, "0.0##############")
            zkString = Left(strtmp, InStr(strtmp, ",") + zk)
            d0 = CDbl(zkString)
            d1 = d0
        Else

            d0 = d
            ' Example: d 1234 with N -1 gives lzk 0.1; then 123.4 + 0.5 = 123.9, Int gives 123,
            ' and 123 / 0.1 gives 1230. With N 0, 2.5 becomes 3.
            lzk = (10 ^ N)
            n1 = 0.5
            Dim t As Integer
            If d0 < 0 Then
                ' The result passes through an Int32, so values outside that range make
                ' Convert.ToInt32 throw OverflowException.
                t = Convert.ToInt32(Int((d0 * lzk) - n1) / lzk)
            Else
                t = Convert.ToInt32(Int((d0 * lzk) + n1) / lzk)
            End If
            d1 = t

        End If

        SetNachkomma = d1
    End Function

    ''' <summary>
    ''' Converts one price when Grunddaten.Allgemein.WaehrungUmrechnen is on and WKZ contains USD,
    ''' GBP or SFR, checked in that order. The converted amount is rounded to 2 places before the
    ''' factor 1.07 (Halb) or 1.19 (Voll) is applied, and the product is not rounded again. WKZ is
    ''' ByRef and gets the converted label, so the caller sees the new currency. Example: 10 USD
    ''' with DollarInEuro 0.9 and Voll gives 9 * 1.19 = 10.71.
    ''' </summary>
    Function WaehrungUmrechnen(ByVal Preis As Double, ByRef WKZ As String, ByVal MWSTArt As TypMWSTArt) As Double
        Dim result As Double = Preis
        ' Any exception, such as WKZ being Nothing, is swallowed, and result keeps the last value
        ' it reached.
        Try
            If Grunddaten.Allgemein.WaehrungUmrechnen = True Then

                If WKZ.Contains("USD") Then
                    result = SetNachkomma(result * Grunddaten.Allgemein.DollarInEuro, 2)
                    ' Any other MWSTArt value leaves the converted amount without a VAT factor.
                    Select Case MWSTArt
                        Case TypMWSTArt.Halb
                            result = result * 1.07
                        Case TypMWSTArt.Voll
                            result = result * 1.19
                    End Select
                    WKZ = "EUR (umgerechnet)"
                ElseIf WKZ.Contains("GBP") Then
                    result = SetNachkomma(result * Grunddaten.Allgemein.PfundInEuro, 2)
                    Select Case MWSTArt
                        Case TypMWSTArt.Halb
                            result = result * 1.07
                        Case TypMWSTArt.Voll
                            result = result * 1.19
                    End Select
                    WKZ = "EUR (umgerechnet)"
                ElseIf WKZ.Contains("SFR") Then
                    result = SetNachkomma(result * Grunddaten.Allgemein.FrankenInEuro, 2)
                    Select Case MWSTArt
                        Case TypMWSTArt.Halb
                            result = result * 1.07
                        Case TypMWSTArt.Voll
                            result = result * 1.19
                    End Select
                    WKZ = "EUR (umgerechnet)"
                End If

            End If
        Catch ex As Exception
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Applies the same conversion in place to each price in the collection, writing VKBrutto and
    ''' WKZ and skipping items that are Nothing. An exception ends the whole loop, so earlier items
    ''' stay converted and later ones stay untouched.
    ''' </summary>
    Sub WaehrungUmrechnen(ByRef aPreisCol As clsArtikelPreisCollection)

        Try
            If Grunddaten.Allgemein.WaehrungUmrechnen = True Then
                For i = 0 To aPreisCol.Count - 1
                    If aPreisCol(i) Is Nothing = False Then
                        With aPreisCol(i)
                            ' Items whose WKZ matches none of the three codes keep their price and
                            ' currency.
                            If .WKZ.Contains("USD") Then
                                .VKBrutto = SetNachkomma(.VKBrutto * Grunddaten.Allgemein.DollarInEuro, 2)
                                Select Case .MWSTArt
                                    Case TypMWSTArt.Halb
                                        .VKBrutto = .VKBrutto * 1.07
                                    Case TypMWSTArt.Voll
                                        .VKBrutto = .VKBrutto * 1.19
                                End Select
                                .WKZ = "EUR (umgerechnet)"
                            ElseIf .WKZ.Contains("GBP") Then
                                .VKBrutto = SetNachkomma(.VKBrutto * Grunddaten.Allgemein.PfundInEuro, 2)
                                Select Case .MWSTArt
                                    Case TypMWSTArt.Halb
                                        .VKBrutto = .VKBrutto * 1.07
                                    Case TypMWSTArt.Voll
                                        .VKBrutto = .VKBrutto * 1.19
                                End Select
                                .WKZ = "EUR (umgerechnet)"
                            ElseIf .WKZ.Contains("SFR") Then
                                .VKBrutto = SetNachkomma(.VKBrutto * Grunddaten.Allgemein.FrankenInEuro, 2)
                                Select Case .MWSTArt
                                    Case TypMWSTArt.Halb
                                        .VKBrutto = .VKBrutto * 1.07
                                    Case TypMWSTArt.Voll
                                        .VKBrutto = .VKBrutto * 1.19
                                End Select
                                .WKZ = "EUR (umgerechnet)"
                            End If
                        End With
                    End If
                Next
          
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Address of the daily reference-rate XML read by getECBCurrencyExchanges.
    ''' </summary>
    Private CurrencyURL As String = "http://www.ecb.europa.eu/stats/eurofxref/eurofxref-daily.xml"

    ''' <summary>
    ''' Returns a String array with two rows, a label in row 0 and its value in row 1, one column
    ''' per entry. A Cube with only a time attribute writes the last name read with the short date.
    ''' A Cube with currency and rate writes the CurrencyName label with the rate text as read.
    ''' Columns are added one at a time, and the spare last column is cut off at the end.
    ''' </summary>
    Public Function getECBCurrencyExchanges() As Array

        ' Result-Array
        Dim result(1, 1) As String

        ' Gesmes-Name bzw. Währungsname von der EZB
        Dim gdName As String
        ' Das Datum, an dem das Wechselkursverhältnis gültig ist
        Dim ecbdate As String

        gdName = Nothing
        ecbdate = Nothing

        Try
            Dim xtr As New Xml.XmlTextReader(CurrencyURL)
            ' With no resolver, the reader does not fetch external DTDs or entities that the
            ' document refers to.
            xtr.XmlResolver = Nothing

            With xtr
                Dim i As Integer
                Dim j As Short
                While xtr.Read()
                    ' Nodes without a name, such as text, are skipped; end elements have no
                    ' attributes, so the loop below does nothing for them.
                    If xtr.Name <> "" Then
                        If xtr.Name = "gesmes:name" Then
                            ' Gesmes:Name eintragen
                            gdName = xtr.ReadString()
                        End If
                        ' Only at i = 0 is the reader still on the element, so a Cube is
                        ' recognised only then; the MoveToAttribute calls leave it on an
                        ' attribute, and later passes see that attribute's name.
                        For i = 0 To xtr.AttributeCount - 1

                            If xtr.Name = "Cube" Then
                                If xtr.AttributeCount = 1 Then
                                    ' Das Cube-Node hat nur ein Attribut, also tragen wir das Datum für das Cube-Element ein
                                    xtr.MoveToAttribute("time")
                                    ' The time attribute is parsed and written back in the current
                                    ' culture's short date form.
                                    ecbdate = Date.Parse(xtr.Value).ToShortDateString()
                                End If
                                If xtr.AttributeCount = 2 Then
                                    ' Das Cube-Node hat 2 Attribute, also tragen wir name und rate ein
                                    gdName = ""
                                    ecbdate = ""

                                    xtr.MoveToAttribute("currency")

                                    ' For a code that CurrencyName does not know, gdName becomes
                                    ' Nothing, and the check below skips this rate.
                                    gdName = CurrencyName(xtr.Value)

                                    xtr.MoveToAttribute("rate")

                                    ecbdate = xtr.Value

                                End If
                            End If

                            ' Example: after three entries, j is 3 and result has columns 0 to 3,
                            ' and the last column stays empty until the next write.
                            If i Mod 2 = 0 AndAlso gdName IsNot Nothing Then
                                ' Wenn der Zähler der Attribute gerade ist, 
                                ' holen wird uns mit j die nächste 
                                ' Stelle im Array
                                ' und tragen die Daten aus der vorherigen Operation ein
                                result(0, j) = gdName
                                result(1, j) = ecbdate

                                j += 1
                                ' ReDim Preserve can only resize the last dimension, which is why
                                ' entries run along columns.
                                ReDim Preserve result(1, j)

                            End If
                            xtr.MoveToNextAttribute()

                        Next
                    End If
                End While
            End With

            ' Drops the empty trailing column: with columns 0 to 3, Length is 8 and 8 / 2 - 2 = 2.
            ' With no entries, the array is cut to one empty column. If an exception occurred
            ' earlier, this step is skipped and the empty column remains.
            ReDim Preserve result(1, result.Length / 2 - 2)

        Catch ex As Exception
        End Try

        Return result

    End Function


    ''' <summary>
    ''' Maps a currency code to "country;English name;code", for example "USD" to "USA;US
    ''' Dollar;USD". Unknown codes return Nothing.
    ''' </summary>
    Public Function CurrencyName(ByVal shortName As String) As String

        CurrencyName = Nothing

        Select Case shortName

            Case "DKK"
                CurrencyName = "Dänemark;" & "Danish Krone"

            Case "EUR"
                CurrencyName = "EU;" & "Euro"

            Case "USD"
                CurrencyName = "USA;" & "US Dollar"

            Case "GBP"
                CurrencyName = "Großbritannien;" & "Pound Sterling"

            Case "SEK"
                CurrencyName = "Schweden;" & "Swedish Krona"

            Case "NOK"
                CurrencyName = "Norwegen;" & "Norwegian Krona"

            Case "CNY"
                CurrencyName = "China;" & "Chinese Yuan Renminbi"

            Case "ISK"
                CurrencyName = "Island;" & "Icelandic Krona"

            Case "IDR"
                CurrencyName = "Indonesien;" & "Indonesian Rupiah"

            Case "CHF"
                CurrencyName = "Schweiz;" & "Swiss franc"

            Case "CAD"
                CurrencyName = "Kanada;" & "Canadian Dollar"

            Case "JPY"
                CurrencyName = "Japan;" & "Japanese Yen"

            Case "RUB"
                CurrencyName = "Russland;" & "Russian Rouble"

            Case "HRK"
                CurrencyName = "Kroatien;" & "Croatian Kuna"

            Case "MYR"
                CurrencyName = "Malaysia;" & "Malaysian Ringgit"

            Case "PHP"
                CurrencyName = "Philippinen;" & "Philippine Peso"

            Case "THB"
                CurrencyName = "Thailand;" & "Thai Baht"

            Case "AUD"
                CurrencyName = "Australien;" & "Australian Dollar"

            Case "NZD"
                CurrencyName = "Neuseeland;" & "New Zealand Dollar"

            Case "EEK"
                CurrencyName = "Estland;" & "Estonian Kroon"


            Case "LVL"
                CurrencyName = "Lettland;" & "Latvian Lats"

            Case "LTL"
                CurrencyName = "Litauen;" & "Lithuanian Litas"

            Case "PLN"
                CurrencyName = "Polen;" & "Polish Zloty"

            Case "CZK"
                CurrencyName = "Tschechien;" & "Czech Koruna"

            Case "HUF"
                CurrencyName = "Ungarn;" & "Hungarian Forint"

            Case "HKD"
                CurrencyName = "Hongkong;" & "Hong Kong Dollar"

            Case "SGD"
                CurrencyName = "Singapur;" & "Singapore Dollar"

            Case "SDR"
                CurrencyName = "Spezial;" & "Special Drawing Rights"

            Case "BGN"
                CurrencyName = "Bulgarien;" & "Bulgarian Lev"

            Case "CYP"
                CurrencyName = "Zypern;" & "Cypriotic Pund"

            Case "MTL"
                CurrencyName = "Malta;" & "Maltesic Lira"

            Case "ROL"
                CurrencyName = "Rumänien;" & "Romanian Leu"

            Case "SIT"
                CurrencyName = "Slowenien;" & "Slovenscy Tolar"

            Case "SKK"
                CurrencyName = "Slowakei;" & "Slovakic Koruna"

            Case "TRY"
                CurrencyName = "Türkei;" & "Turkish Lira"

            Case "KRW"
                CurrencyName = "Südkorea;" & "South Korean Won"

            Case "ZAR"
                CurrencyName = "Südafrika;" & "South African Rand"

            Case "BRL"
                CurrencyName = "Brasilien;" & "Brasilian Real"

            Case "IDR"
                CurrencyName = "Indonesien;" & "Indonesian Rupiah"

            Case "INR"
                CurrencyName = "Indien;" & "Indian Rupee"

            Case "MXN"
                CurrencyName = "Mexiko;" & "Mexican Peso"

        End Select

        ' The code is appended only for known entries, so an unknown code still returns Nothing.
        If CurrencyName IsNot Nothing Then CurrencyName += ";" & shortName

        Return CurrencyName

    End Function

End Class
