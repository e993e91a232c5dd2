' Parses text made of entries, each an asterisk, a four-character key and a value, into a keyed VB
' Collection of clsBWAOptionalerWert objects and answers lookups on it. Add, Item and Contains
' reach entries through collection keys formed as "K" plus the numeric key. The day-count and
' Vormerken queries walk the 1-based collection in order, reading a 1202 entry together with the
' 1204 entry right after it.
Option Compare Text
Public Class clsBWAOptionalerWert
    Public Property Key As String
    Public Property Wert As String
    Public Property Art As clsBWAOptionaleWerteCollection.TypBWAOptTeile


    ''' <summary>
    ''' No separator is written between key and value, so the text reads back correctly only when
    ''' Key is four characters, the width the collection constructor takes as key.
    ''' </summary>
    Public Sub Write(FS As IO.StreamWriter)
        FS.Write("*" & Key & Wert)

    End Sub

    Public Sub New(AKey As String, AWert As String)
        Key = AKey
        Wert = AWert
    End Sub
    ''' <summary>
    ''' Stores the enum's number as Key, e.g. ZeitangabeInTagen becomes "1202", and sets Art; the
    ''' string constructor leaves Art at its default 0.
    ''' </summary>
    Public Sub New(AKey As clsBWAOptionaleWerteCollection.TypBWAOptTeile, AWert As String)
        Me.New(CInt(AKey).ToString, AWert)
        Art = AKey
    End Sub
End Class
Public Class clsBWAOptionaleWerteCollection

    Public Enum TypBWAOptTeile
        AnabelTest_OrigReferenzNummer = 8888
        BestellzeichenVorgang = 1001
        Bestellzeichen = 1003
        Auftragsart = 1005
        OptionaleWeiterleitung = 1021
        Meldenummer = 1023
        Vormerkkennzeichen = 1045
        Abteilung = 1051
        Fakturamenge = 1107
        ZeitangabeInTagen = 1202
        QualifierZeitangabeInTagen = 1204
    End Enum


    Public Property objItems As Collection
    Public Property Items As Collection
        Get
            Return objItems
        End Get
        Set(value As Collection)
            objItems = value
        End Set
    End Property

    Public Function Count() As Integer
        Return objItems.Count
    End Function

    Public Sub Add(BWAOptionalerWert As clsBWAOptionalerWert)
        ' The collection key comes from Art, not Key, so an entry made with the string constructor
        ' is stored under "K0"; a second entry with the same Art makes Collection.Add raise an
        ' error.
        Items.Add(BWAOptionalerWert, "K" & CInt(BWAOptionalerWert.Art).ToString)
    End Sub
    Public Function Item(OptionalerWert As TypBWAOptTeile) As clsBWAOptionalerWert
        Return objItems("K" & CInt(OptionalerWert).ToString)
    End Function
    Public Function Item(Key As String) As clsBWAOptionalerWert
        Return objItems("K" & Key)
    End Function

    Public Function ItemDirekt(I As Integer) As clsBWAOptionalerWert
        Return objItems.Item(I)
    End Function

    Public Function Contains(BWAOptionalerWert As TypBWAOptTeile) As Boolean
        Return objItems.Contains("K" & CInt(BWAOptionalerWert).ToString)
    End Function

    ''' <summary>
    ''' Looks the key up as given, without the K prefix that Add and the constructor put in front.
    ''' </summary>
    Public Function Contains(Key As String) As Boolean
        Return objItems.Contains(Key)
    End Function

    Public Function IndexOf(Key As String) As Integer
        If objItems.Contains(Key) Then
            Dim intMax As Integer = objItems.Count
            For I As Integer = 1 To intMax
                If objItems.Item(I).Key = Key Then
                    Return I
                End If
            Next
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Checks adjacent pairs, hence the bound Count - 1, for an entry with Art ZeitangabeInTagen
    ''' followed by one with Art QualifierZeitangabeInTagen and value "RR", and returns Val of the
    ''' first entry's value; fewer than two entries or no match give -1.
    ''' </summary>
    Public Function RemissionsrechtInTagen() As Integer
        Dim Akt, Naechst As clsBWAOptionalerWert
        For I As Integer = 1 To objItems.Count - 1
            Akt = objItems(I)
            If IsNumeric(Akt.Key) Then
                Naechst = objItems(I + 1)
                If Akt.Art = TypBWAOptTeile.ZeitangabeInTagen AndAlso Naechst.Art = TypBWAOptTeile.QualifierZeitangabeInTagen Then
                    If Naechst.Wert = "RR" Then
                        Return Val(Akt.Wert)
                    End If
                End If
            End If
        Next
        Return -1
    End Function

    Public Function ValutaInTagen() As Integer
        Dim Akt, Naechst As clsBWAOptionalerWert
        For I As Integer = 1 To objItems.Count - 1
            Akt = objItems(I)
            If IsNumeric(Akt.Key) Then
                Naechst = objItems(I + 1)
                ' The IsNumeric check above keeps this numeric comparison from failing on the key
                ' "4B01"; parsing "*120230*1204VA" makes this return 30.
                If Akt.Key = 1202 Then
                    If objItems.Item(I + 1).Key = clsBWAOptionaleWerteCollection.TypBWAOptTeile.QualifierZeitangabeInTagen AndAlso objItems.Item(I + 1).Wert = "VA" Then
                        Return Val(Akt.Wert)
                    End If
                End If
            End If
        Next
        Return -1
    End Function

    Public Function ZielInTagen() As Integer
        Dim Akt, Naechst As clsBWAOptionalerWert
        For I As Integer = 1 To objItems.Count - 1
            Akt = objItems(I)
            If IsNumeric(Akt.Key) Then
                Naechst = objItems(I + 1)
                If Akt.Key = 1202 Then
                    If objItems.Item(I + 1).Key = clsBWAOptionaleWerteCollection.TypBWAOptTeile.QualifierZeitangabeInTagen AndAlso objItems.Item(I + 1).Wert = "ZI" Then
                        Return Val(Akt.Wert)
                    End If
                End If
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Compares with "J" regardless of case under Option Compare Text; any exception ends the
    ''' search with False.
    ''' </summary>
    Public Function Vormerken() As Boolean
        Try
            Dim Akt As clsBWAOptionalerWert
            Dim I As Integer
            I = objItems.Count
            For J As Integer = 1 To I
                Akt = objItems(J)
                If IsNumeric(Akt.Key) Then
                    If Akt.Key = 1045 Then
                        Return Akt.Wert = "J"
                    End If
                End If
            Next
        Catch exc As Exception
        End Try
        Return False
    End Function

    Public Shared Function GueltigerOptionalerWertKey(Key As String) As Boolean
        ' Decides in the constructor whether an asterisk starts a new entry.
        Return IsNumeric(Key) OrElse Key = "4B01"
    End Function

    ''' <summary>
    ''' For "*120230*1204RR" the first pass finds the asterisk at 8, takes key Mid(2,4) = "1202" and
    ''' value Mid(6, 8-6) = "30" and keeps "*1204RR"; the second finds no asterisk, so iEnd = 8 and
    ''' the value is "RR".
    ''' </summary>
    Public Sub New(strH As String)
        objItems = New Collection
        Dim iEnd As Integer
        Dim i2 As Integer = 0
        Do Until strH = ""
            ' Text not starting with an asterisk, or shorter than five characters, ends parsing
            ' and is dropped.
            If strH.Substring(0, 1) = "*" AndAlso strH.Length > 4 Then
                iEnd = InStr(2, strH, "*")
                If iEnd = 0 Then
                    iEnd = strH.Length + 1
                Else
                    ' An asterisk not followed by a valid key stays part of the current value.
                    Do While iEnd > 0 AndAlso Not GueltigerOptionalerWertKey(Mid(strH, iEnd + 1, 4))
                        iEnd = InStr(iEnd + 1, strH, "*")
                    Loop
                End If
                ' A repeated key gets a numeric suffix, e.g. K1202 then K12021; i2 is not reset
                ' between entries, so after one repeat later keys carry the suffix as well.
                Do While objItems.Contains("K" & Mid(strH, 2, 4) & IIf(i2 = 0, "", i2))
                    i2 += 1
                Loop
                objItems.Add(New clsBWAOptionalerWert(Mid(strH, 2, 4), Mid(strH, 6, iEnd - 6)), "K" & Mid(strH, 2, 4) & IIf(i2 = 0, "", i2))

                ' Keeps the text from the next asterisk on; Mid past the end gives an empty
                ' string, which ends the loop.
                strH = Mid(strH, iEnd, strH.Length)
            Else
                Exit Do
            End If
        Loop
    End Sub

End Class
