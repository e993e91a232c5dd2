' Imports fixed-width UGL text files, or semicolon-separated CSV lines, into the ArtikelUGS table.
' Laum_EinlesenInArtikelUGS clears the table, picks the files, asks whether to delete them
' afterwards and calls DatenAbgleichen for each file. DatenAbgleichen reads the file line by line
' into the shared field Zeile and hands each line to DatenSchreiben, which sends POA and POT
' records to NeuenAnlegen. NeuenAnlegen fills the shared record buffer objArtikelUGS from fixed
' column positions, either creating a new row or reading and updating the row of the previous
' article. Option Compare Text makes every "=" and "<>" string test here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text
Imports Quatero.Artikel
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class UGL_InArtikelUGS_Einlesen

    Private Const S_AnzahlConst As Integer = 49

    ''' <summary>
    ''' Bit flags for the record's Vkz field, combined by addition, so S_BO is 6 and the
    ''' package-start marker with "A" is S_B + S_A = &amp;H14.
    ''' </summary>
    Private Const S_Init As Integer = &H0 'Makro wurde noch nicht durchlaufen
    Private Const S_E As Integer = &H1
    Private Const S_O As Integer = &H2
    Private Const S_B As Integer = &H4
    Private Const S_BO As Integer = S_B + S_O
    Private Const S_V As Integer = &H8
    Private Const S_A As Integer = &H10
    Private Const S_P As Integer = &H20
    Private Const S_L As Integer = &H40
    Private Const S_I As Integer = &H80
    Private Const S_D As Integer = &H100
    Private Const S_F As Integer = &H200
    Private Const S_K As Integer = &H400
    Private Const S_U As Integer = &H800


    ''' <summary>
    ''' Single record buffer reused for every imported line; each record starts with InitUgsSatz and
    ''' is then filled and written.
    ''' </summary>
    Dim objArtikelUGS As New Quatero.Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten With {.opt_Sortierung = "ID"}
    Public Property HKZ As String
    Public Property OhneDateiAuswahl As Boolean = False
    Public Property TargetTable As String = "ArtikelUGS"
    Public Property OhneFrage As Boolean = False
    Public Property ImportCSV As Boolean = False
    ''' <summary>
    ''' Set per file from the header line in DatenAbgleichen; selects which price columns
    ''' NeuenAnlegen reads for POA records.
    ''' </summary>
    Dim IsUGLModifizeiert As Boolean = False
    ''' <summary>
    ''' Current input line, shared by DatenAbgleichen, DatenSchreiben, IsPaketChecken and
    ''' NeuenAnlegen, which all read it by 1-based Mid column positions.
    ''' </summary>
    Dim Zeile As String
    Dim m_ProgID As String = Utilities.Artikel_GlobalVar.GetProgId
    Public Property DateiName As String
    Public Property VorherLöschen As Boolean
    Public Property Kommission As String = ""

    Public fs As StreamReader
    Public Property Pfad As String
    ''' <summary>
    ''' IsPaketAnfang stays True from the package marker line until the next POA record consumes it;
    ''' PaketArtikel stays True after the marker and makes DatenAbgleichen stop at an END line.
    ''' </summary>
    Dim IsPaketAnfang As Boolean = False
    Dim PaketArtikel As Boolean = False
    ''' <summary>
    ''' True when the line's columns 14-23 are blank or all zeros; it forces a POT line to start its
    ''' own record instead of extending the previous one.
    ''' </summary>
    Dim FehlerhaftenSatzAnlegen As Boolean = False
    Private Property PositionsNummer As String = ""
    ''' <summary>
    ''' Running line count for CSV import, used as the three-digit position number; only
    ''' Laum_EinlesenInArtikelUGS resets it.
    ''' </summary>
    Dim zeilenZähler As Integer = 0
    Private Property Zähler As Integer = 0
    ''' <summary>
    ''' Sort order for new records; only POA, POZ and record-starting POT lines advance it, and it
    ''' is not reset between imports on the same instance.
    ''' </summary>
    Private Property AnzZeilen As Integer = 0
    ''' <summary>
    ''' Incremented only by POA and POZ lines and written as LaumPosNummer, so following POT text
    ''' lines find and extend the last article's row through this number.
    ''' </summary>
    Private Property FehlerhaftenSatzPosNummer As Integer = 0
    ''' <summary>
    ''' Columns 14-23 of the previously processed line; a POT line with the same value is appended
    ''' to the existing record.
    ''' </summary>
    Private Property MerkeNummer As String
    Private Property objUGL_DatenVerabeiten As UGL_Daten_Verarbeiten = New UGL_Daten_Verarbeiten

    Dim LaumElementeRS As DataSet
    ''' <summary>
    ''' Filled by GetUGL_Collection with one separate ArtikelUGS_Verarbeiten object per table row.
    ''' </summary>
    Public col_UGL As New Collection

    Private Enum InternetOpenType
        IOTPreconfig = 0
        IOTDirect = 1
        IOTProxy = 3
    End Enum

    ''' <summary>
    ''' Uses its own buffer object so the shared objArtikelUGS keeps its state; called at the start
    ''' of every import.
    ''' </summary>
    Public Sub ArtikelUGS_Löschen()
        Dim objArtikelUGS As New Quatero.Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten
        objArtikelUGS.ArtikelUGSLöschen(True)
    End Sub


    ''' <summary>
    ''' Removes only CR+LF pairs; a lone CR or LF stays in the text.
    ''' </summary>
    Private Function MakeUGLText(ByVal str As String) As String
        MakeUGLText = str.Replace(vbCrLf, "")
    End Function

    ''' <summary>
    ''' Appends the trimmed short text plus a line break to the long text. An empty short text adds
    ''' just a line break when ErsteZeile is True and nothing otherwise, e.g. ("", "Kabel", True)
    ''' gives "Kabel" &amp; vbCrLf and ("", "", True) gives vbCrLf.
    ''' </summary>
    Private Function TextBasteln(ByVal strLangtext As String, ByVal Kurztext As String, Optional ByVal ErsteZeile As Boolean = False) As String

        If UtilString.IsStringLeer(Kurztext) = False Then
            TextBasteln = strLangtext & MakeUGLText(Trim(Kurztext)) & vbCrLf
        Else
            If ErsteZeile = True And UtilString.IsStringLeer(Kurztext) = True Then
                TextBasteln = strLangtext & vbCrLf
            Else
                TextBasteln = strLangtext
            End If
        End If
    End Function


    ''' <summary>
    ''' Returns False if the file does not exist or opening it throws; the exception text is shown
    ''' in a message box. On success the reader is left open in fs for DatenAbgleichen.
    ''' </summary>
    Public Function Opentbl(ByVal fileName As String) As Boolean
        If FileIO.FileSystem.FileExists(fileName) Then
            Try

                ' ASCII decoding turns every byte above 127 into "?", so non-ASCII characters in
                ' the file do not survive the import.
                fs = New StreamReader(fileName, Encoding.ASCII)
                Opentbl = Not fs Is Nothing
            Catch e As Exception
                MsgBox(e.ToString)
                Opentbl = False
            End Try
        Else
            Opentbl = False
        End If
    End Function


    Private Sub PaketEndeSetzen()

    End Sub

    ''' <summary>
    ''' Column 182 marks packages: "J" starts one and sets IsPaketAnfang for the next POA, and any
    ''' value other than "U" during an open package calls PaketEndeSetzen.
    ''' </summary>
    Private Sub IsPaketChecken()
        If UCase(UtilString.NZ(Mid(Zeile, 182, 1))) <> "U" Then
            If Me.PaketArtikel = True Then
                PaketEndeSetzen()
            End If
        End If

        If UCase(UtilString.NZ(Mid(Zeile, 182, 1))) = "J" Then
            Me.PaketArtikel = True
            IsPaketAnfang = True
        End If
    End Sub


    ''' <summary>
    ''' Builds or extends one ArtikelUGS row from Zeile. POA and POZ always create a new row. POT
    ''' creates one only when its columns 14-23 differ from MerkeNummer or the line was flagged
    ''' FehlerhaftenSatzAnlegen; otherwise it reads the row whose LaumPosNummer is the current
    ''' FehlerhaftenSatzPosNummer and appends its texts. Neu True means the row was read and is
    ''' written back as an update, False means a new row is created.
    ''' </summary>
    Private Sub NeuenAnlegen()
        Dim Text As String
        Dim Kosten As Double = 0
        Dim Aufschlag As Double = 0

        IsPaketChecken()
        Dim Neu As Boolean = False
        ' POA articles and POZ surcharges each start a new record and advance both counters.
        If Left(Zeile, 3) = "POA" Then
            Neu = False
            objArtikelUGS.InitUgsSatz()
            AnzZeilen += 1
            objArtikelUGS.Sortierung = AnzZeilen
            FehlerhaftenSatzPosNummer = FehlerhaftenSatzPosNummer + 1
        ElseIf Left(Zeile, 3) = "POZ" Then
            Neu = False
            objArtikelUGS.InitUgsSatz()
            AnzZeilen += 1
            objArtikelUGS.Sortierung = AnzZeilen
            FehlerhaftenSatzPosNummer = FehlerhaftenSatzPosNummer + 1

        ElseIf Left(Zeile, 3) = "POT" Then
            ' MerkeNummer still holds the previous line's columns 14-23, so this compares the
            ' current line with its predecessor.
            If MerkeNummer <> Mid(Zeile, 14, 10) Or FehlerhaftenSatzAnlegen = True Then
                Neu = False
                objArtikelUGS.InitUgsSatz()
                AnzZeilen += 1
                objArtikelUGS.Sortierung = AnzZeilen
                FehlerhaftenSatzAnlegen = False
            Else

                objArtikelUGS.InitUgsSatz()
                Neu = True
                objArtikelUGS.LeseArt = Datenhandling_Tools.LeseArt.LaumPosNummer
                objArtikelUGS.LaumPosNummer = Trim(Str(FehlerhaftenSatzPosNummer))
                ' If no row with this position number exists, the line is dropped and MerkeNummer
                ' is not updated.
                If objArtikelUGS.Lesen("") = False Then
                    Exit Sub
                End If
            End If
        Else
            ' Any other record type is treated as a continuation of the current article row.
            Neu = True
            objArtikelUGS.InitUgsSatz()
            objArtikelUGS.LeseArt = Datenhandling_Tools.LeseArt.LaumPosNummer
            objArtikelUGS.LaumPosNummer = Trim(Str(FehlerhaftenSatzPosNummer))
            If objArtikelUGS.Lesen("") = False Then
                Exit Sub
            End If
        End If
        ' Str puts a leading space before positive numbers, which Trim removes, so position 3 is
        ' stored as "3".
        objArtikelUGS.LaumPosNummer = Trim(Str(FehlerhaftenSatzPosNummer))
        If Left(Zeile, 3) = "POA" Then
            objArtikelUGS.LaumPosNrHW = UtilString.NZ(Mid(Zeile, 4, 10))
            objArtikelUGS.KZ = "0"

            ' Column 181 "A" sets the S_A flag; a package start below overwrites Vkz completely.
            If UtilString.NZ(Mid(Zeile, 181, 1)) = "A" Then objArtikelUGS.Vkz = S_A

            ' Quantity has three implied decimals: "00000002500" in columns 39-49 gives 2.5.
            objArtikelUGS.Menge = UtilString.NZ(Val(Mid(Zeile, 39, 11)), 0) / 1000

            ' The third text line comes from columns 163-180 and is used only when that field is
            ' not blank.
            If UtilString.IsStringLeer(Mid(Zeile, 163, 18)) = False Then
                objArtikelUGS.Text1 = Trim(Mid(Zeile, 50, 40))
                objArtikelUGS.Text2 = Trim(Mid(Zeile, 90, 40))
                objArtikelUGS.Text3 = Trim(Mid(Zeile, 163, 18))

                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), UtilString.NZ(objArtikelUGS.Text1), True)
                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), UtilString.NZ(objArtikelUGS.Text2))
                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), UtilString.NZ(objArtikelUGS.Text3))
            Else
                objArtikelUGS.Text1 = Trim(Mid(Zeile, 50, 40))
                objArtikelUGS.Text2 = Trim(Mid(Zeile, 90, 40))

                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), UtilString.NZ(objArtikelUGS.Text1), True)
                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), UtilString.NZ(objArtikelUGS.Text2))
            End If

            objArtikelUGS.BestellNr = Trim(Mid(Zeile, 24, 15))


            objArtikelUGS.MengenEinheit = Trim(UtilString.NZ(Mid(Zeile, 184, 3)))

            ' The standard format takes the list price from columns 130-140; the modified format
            ' (header "MO", file name starting with "M") carries extra price, wage and minute
            ' columns read in the Else branch.
            If Me.IsUGLModifizeiert = False Then

                If UtilString.IsStringLeer(HKZ) = False Then objArtikelUGS.HKZ = HKZ

                ' Prices have two implied decimals: "00000012345" gives 123.45.
                objArtikelUGS.ListenVk = UtilDouble.NZ(Val(Mid(Zeile, 130, 11)), 0) / 100
                objArtikelUGS.Brutto = UtilDouble.NZ(objArtikelUGS.ListenVk, 0)
                objArtikelUGS.PreisArt = "Brutto"

                If UtilDouble.NumLeer(objArtikelUGS.Menge) = False Then
                    ' The purchase price column holds the price for the whole quantity, so it is
                    ' divided by Menge and rounded to two places, e.g. 123.45 / 2.5 = 49.38;
                    ' without a quantity the raw value is used.
                    objArtikelUGS.EK = UtilDouble.SetNachkomma(UtilString.NZ(Val(Mid(Zeile, 142, 11)), 0) / 100 / objArtikelUGS.Menge, 2)
                Else
                    objArtikelUGS.EK = UtilDouble.NZ(Val(Mid(Zeile, 142, 11)), 0) / 100
                End If

                Kosten = 0
                Aufschlag = 0
                ' Columns 153-157 and 158-162 are percentages with four implied decimals: "01000"
                ' gives 0.1, i.e. 10 %.
                If UtilString.IsStringLeer(Mid(Zeile, 153, 5)) = False Then Kosten = UtilDouble.NZ(Mid(Zeile, 153, 5), 0) / 10000

                If UtilString.IsStringLeer(Mid(Zeile, 158, 5)) = False Then Aufschlag = UtilDouble.NZ(Mid(Zeile, 158, 5), 0) / 10000

                ' With no purchase price the list price is used and reduced by Kosten and then by
                ' Aufschlag, each step also dividing by Menge when one is set; e.g. list price
                ' 100, Kosten 0.1, Menge 1 gives 90.
                If UtilDouble.NumLeer(objArtikelUGS.EK) = True And UtilDouble.NumLeer(objArtikelUGS.ListenVk) = False Then
                    objArtikelUGS.EK = objArtikelUGS.ListenVk
                    If UtilDouble.NumLeer(Kosten) = False Then
                        If UtilDouble.NumLeer(objArtikelUGS.Menge) = False Then
                            objArtikelUGS.EK = UtilDouble.SetNachkomma((objArtikelUGS.EK - (objArtikelUGS.EK * Kosten)) / objArtikelUGS.Menge, 2)
                        Else
                            objArtikelUGS.EK = UtilDouble.SetNachkomma((objArtikelUGS.EK - (objArtikelUGS.EK * Kosten)), 2)
                        End If
                    End If
                    If UtilDouble.NumLeer(Aufschlag) = False Then
                        If UtilDouble.NumLeer(objArtikelUGS.Menge) = False Then
                            objArtikelUGS.EK = UtilDouble.SetNachkomma((objArtikelUGS.EK - (objArtikelUGS.EK * Aufschlag)) / objArtikelUGS.Menge, 2)
                        Else
                            objArtikelUGS.EK = UtilDouble.SetNachkomma((objArtikelUGS.EK - (objArtikelUGS.EK * Aufschlag)), 2)
                        End If
                    End If
                End If
                ' "=" marks a record whose list price equals its purchase price, "X" any other.
                objArtikelUGS.MakroSetMerker = "X"
                If objArtikelUGS.ListenVk = objArtikelUGS.EK Then
                    objArtikelUGS.MakroSetMerker = "="
                End If
            Else
                objArtikelUGS.MakroSetMerker = "X"

                ' The modified format supplies its own HKZ in columns 189-192; the HKZ property is
                ' used only when that is blank.
                objArtikelUGS.HKZ = UtilString.NZ(Mid(Zeile, 189, 4))
                If UtilString.IsStringLeer(HKZ) = False And UtilString.IsStringLeer(objArtikelUGS.HKZ) = True Then objArtikelUGS.HKZ = HKZ

                objArtikelUGS.Brutto = UtilDouble.NZ(Val(Mid(Zeile, 130, 11)), 0) / 100

                ' A zero or missing purchase price falls back to the gross price.
                If UtilInt.NumLeer(Val(Mid(Zeile, 142, 11))) = False Then

                    If UtilDouble.NumLeer(objArtikelUGS.Menge) = False Then
                        objArtikelUGS.EK = UtilDouble.NZ(Val(Mid(Zeile, 142, 11)), 0) / 100 / objArtikelUGS.Menge
                    Else
                        objArtikelUGS.EK = UtilDouble.NZ(Val(Mid(Zeile, 142, 11)), 0) / 100
                    End If
                Else
                    objArtikelUGS.EK = objArtikelUGS.Brutto
                End If

                ' Selling price is the sum of columns 199-209 and the wage share in columns
                ' 210-220, e.g. 100.00 + 20.00 = 120.00; the wage share is also stored on its own.
                objArtikelUGS.ListenVk = UtilDouble.NZ(Val(Mid(Zeile, 199, 11)), 0) / 100 + UtilDouble.NZ(Val(Mid(Zeile, 210, 11)), 0) / 100
                objArtikelUGS.Lohnanteil = UtilDouble.NZ(Val(Mid(Zeile, 210, 11)), 0) / 100
                objArtikelUGS.LohnMinuten = UtilDouble.NZ(Val(Mid(Zeile, 221, 5)), 0)

                ' The multiplier is selling price over purchase price, e.g. 120 / 80 = 1.5; it is
                ' left unset when EK is zero to avoid dividing by zero.
                If UtilDouble.NumLeer(objArtikelUGS.EK) = False Then
                    objArtikelUGS.VKMulti = objArtikelUGS.ListenVk / objArtikelUGS.EK
                    objArtikelUGS.VKMultiKleinteile = objArtikelUGS.ListenVk / objArtikelUGS.EK

                End If
            End If

            ' The first POA after a "J" package marker becomes the package header: Vkz S_B, or S_B
            ' + S_A with "BA" when column 181 is "A".
            If IsPaketAnfang = True Then
                If UtilString.NZ(Mid(Zeile, 181, 1)) = "A" Then
                    objArtikelUGS.Vkz = S_B + S_A
                    objArtikelUGS.VKZ_String = "BA"
                Else
                    objArtikelUGS.Vkz = S_B
                    objArtikelUGS.VKZ_String = "B"
                End If
                IsPaketAnfang = False
            End If

        ElseIf Left(Zeile, 3) = "POZ" Then

            ' Columns 24-25 hold the surcharge key; its label becomes the text when the line has
            ' no text of its own.
            Dim ZusatzSchlüssel As String = Trim(Mid(Zeile, 24, 2))
            Dim Zusatztext1 As String
            Dim Zusatztext2 As String
            Dim Preis As Double
            Dim Menge As Double
            Dim KZText As String

            Select Case UtilString.NZ(ZusatzSchlüssel, "")
                Case "01" : KZText = "Verpackung"
                Case "02" : KZText = "Versicherung"
                Case "03" : KZText = "Teuerung"
                Case "04" : KZText = "Recycling, Entsorgung"
                Case "05" : KZText = "Schnittlängenzuschlag"
                Case "06" : KZText = "Mindermengenzuschlag"
                Case "07" : KZText = "Fracht"
                Case "99" : KZText = "undefiniert"
                Case Else : KZText = "undefiniert"
            End Select

            Zusatztext1 = UtilString.NZ(Trim(Mid(Zeile, 26, 40)), "")
            Zusatztext2 = UtilString.NZ(Trim(Mid(Zeile, 66, 40)), "")

            ' Menge and Preis both have two implied decimals; the record itself always gets
            ' quantity 1.
            Menge = UtilDouble.NZ(Trim(Mid(Zeile, 106, 11)), 0) / 100

            Preis = UtilDouble.NZ(Trim(Mid(Zeile, 117, 11)), 0) / 100

            objArtikelUGS.Menge = 1

            ' Text1 from columns 26-65 takes precedence over the key label, and Text2 from columns
            ' 66-105 is used only alongside it.
            If UtilString.IsStringLeer(Zusatztext1) = False Then
                objArtikelUGS.Text1 = Zusatztext1
                objArtikelUGS.Text2 = UtilString.NZ(Zusatztext2, "")

                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), UtilString.NZ(objArtikelUGS.Text1), True)
                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), UtilString.NZ(objArtikelUGS.Text2))
            Else
                objArtikelUGS.Text1 = UtilString.NZ(KZText, "")
                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), UtilString.NZ(objArtikelUGS.Text1), True)
            End If

            ' A surcharge has no order number and is priced one to one: purchase, list and gross
            ' price all equal Preis.
            objArtikelUGS.BestellNr = ""
            objArtikelUGS.EK = Preis
            objArtikelUGS.VKMulti = 1
            objArtikelUGS.VKMultiKleinteile = 1
            objArtikelUGS.MakroSetMerker = "X"
            objArtikelUGS.ListenVk = objArtikelUGS.EK
            objArtikelUGS.Brutto = objArtikelUGS.EK

        ElseIf Left(Zeile, 3) = "POT" Then
            ' POT lines carry three 40-character text blocks in columns 24-63, 64-103 and 104-143.
            objArtikelUGS.KZ = "0"

            ' A new text-only record gets zero quantity and price; otherwise the three blocks are
            ' only appended to the existing long text.
            If MerkeNummer <> Mid(Zeile, 14, 10) Or FehlerhaftenSatzAnlegen = True Then

                objArtikelUGS.Menge = 0
                objArtikelUGS.EK = 0
                objArtikelUGS.Text1 = Trim(Mid(Zeile, 24, 40))
                objArtikelUGS.Text2 = Trim(Mid(Zeile, 64, 40))
                objArtikelUGS.Text3 = Trim(Mid(Zeile, 104, 40))


                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), UtilString.NZ(objArtikelUGS.Text1), True)
                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), UtilString.NZ(objArtikelUGS.Text2))
                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), UtilString.NZ(objArtikelUGS.Text3))
            Else

                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), Trim(Mid(UtilString.NZ(Zeile), 24, 40)), True)
                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), Trim(Mid(UtilString.NZ(Zeile), 64, 40)))
                objArtikelUGS.Langtext = TextBasteln(UtilString.NZ(objArtikelUGS.Langtext), Trim(Mid(UtilString.NZ(Zeile), 104, 40)))

            End If

            ' The flag is cleared here so that only the flagged line itself forces a new record.
            FehlerhaftenSatzAnlegen = False

        End If

        ' Rows read above are written back as updates; rows started with InitUgsSatz are inserted.
        If Neu = True Then
            objArtikelUGS.Schreiben(Quatero.Artikel.Daten.Sätze.Schreibart.Update)

        Else

            objArtikelUGS.Schreiben(Quatero.Artikel.Daten.Sätze.Schreibart.Anlegen)
        End If

        ' Remembered only after a successful write so the next POT line can compare against it.
        MerkeNummer = Mid(Zeile, 14, 10)

    End Sub


    Private Sub DatenSchreiben()
        ' Sets per-line state before dispatch; a line with blank or "0000000000" in columns 14-23
        ' gets FehlerhaftenSatzAnlegen.
        Zähler = Val(Mid(Zeile, 163, 18))
        PositionsNummer = Mid(Zeile, 4, 10)
        FehlerhaftenSatzAnlegen = UtilString.IsStringLeer(Mid(Zeile, 14, 10)) Or Mid(UtilString.NZ(Zeile), 14, 10) = "0000000000"

        Dim strID As String
        Dim boID As Boolean

        ' In fixed-width mode only POA and POT lines reach NeuenAnlegen; every other record type,
        ' including the END line, is skipped.
        If ImportCSV = False Then
            strID = Left(Zeile, 3)
            boID = (strID = "POA")
            If boID = True Then
                NeuenAnlegen()
            Else
                boID = (strID = "POT")
                If boID = True Then
                    NeuenAnlegen()
                End If
            End If
        Else

            Dim StartIDX As Integer
            Dim LineResult As String
            Dim SplittedArray() As String
            Dim BlankPos As Integer
            Dim i As Integer

            If UtilString.IsStringLeer(Zeile) = False Then
                zeilenZähler += 1
                ' CSV fields used: 3 order number (first 15 characters), 4 quantity, 6 text, 7
                ' list price.
                SplittedArray = Zeile.Split(";"c)

                If SplittedArray.Count = 0 Then

                Else

                    objArtikelUGS.InitUgsSatz()
                    objArtikelUGS.LaumPosNrHW = UtilString.NZ(Mid(Zeile, 4, 10))
                    ' Position numbers follow the non-empty CSV line count as three digits: the
                    ' fifth line gives "005".
                    objArtikelUGS.LaumPosNummer = Format(zeilenZähler, "000")
                    objArtikelUGS.KZ = "0"
                    ' Quantity and list price carry six implied decimals, e.g. "2500000" gives
                    ' 2.5.
                    objArtikelUGS.Menge = CDbl(SplittedArray(4)) / 1000000
                    objArtikelUGS.EK = 0
                    ' Text longer than 40 characters is split into two 40-character lines;
                    ' anything past 80 characters is dropped.
                    If Len(UtilString.NZ(SplittedArray(6))) > 40 Then
                        objArtikelUGS.Text1 = Trim(Mid(SplittedArray(6), 1, 40))
                        objArtikelUGS.Text2 = Trim(Mid(SplittedArray(6), 41, 40))
                    Else
                        objArtikelUGS.Text1 = UtilString.NZ(SplittedArray(6))
                    End If
                    objArtikelUGS.ListenVk = UtilDouble.NZ(SplittedArray(7)) / 1000000
                    objArtikelUGS.Brutto = objArtikelUGS.ListenVk
                    objArtikelUGS.PreisArt = "Brutto"
                    objArtikelUGS.BestellNr = Left(Trim(UtilString.NZ(SplittedArray(3))), 15)

                    If UtilString.IsStringLeer(HKZ) = False Then objArtikelUGS.HKZ = HKZ

                    objArtikelUGS.MakroSetMerker = "X"
                    If i > 7 Then
                        Dim intAnz As Integer
                        Dim enmResult As InternetOpenType = InternetOpenType.IOTPreconfig
                        For intAnz = 8 To i
                            enmResult += 1
                            If UtilString.IsStringLeer(SplittedArray(intAnz)) = False Then
                                LineResult = UtilString.NZ(objUGL_DatenVerabeiten.ArtikelBilderKopieren(SplittedArray(intAnz), "", "", "", False, True))
                            Else
                                Exit For
                            End If
                        Next
                    End If
                    ' Each CSV line always creates a new row; no existing row is read or updated.
                    objArtikelUGS.Schreiben(Quatero.Artikel.Daten.Sätze.Schreibart.Anlegen)

                End If
            End If
        End If

    End Sub

    Private Sub DatenAbgleichen(ByVal Dateiname As String)
        Dim PosNr As Double
        Dim dateiname_short As String

        If Opentbl(Dateiname) = True Then

            Zeile = CType(UtilString.NZ(fs.ReadLine), String)
            ' The header line decides the format: "MO" in columns 24-25 together with a file name
            ' starting with "M" (either case, because of Option Compare Text) selects the modified
            ' layout for the whole file.
            IsUGLModifizeiert = Mid(Zeile, 24, 2) = "MO" And Left(UtilString.GetFileName(Dateiname), 1) = "M"

            ' The header is not a data line; processing starts with the second line.
            Zeile = CType(UtilString.NZ(fs.ReadLine), String)
            ' The loop ends at the first empty line or end of file (ReadLine then yields Nothing,
            ' passed through NZ), or at an END line while a package is open.
            Do
                Call DatenSchreiben()

                Zeile = UtilString.NZ(fs.ReadLine)
                If UtilString.Left(Zeile, 3) = "END" Then
                    If Me.PaketArtikel = True Then
                        PaketEndeSetzen()
                        Exit Do
                    End If
                End If
            Loop While UtilString.IsStringLeer(Zeile) = False
            fs.Close()
        End If
    End Sub

    Public Function GetUGL_Collection() As Collection
        Dim objElem As Quatero.Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten

        ' Runs the complete import first and then loads the table back in ID order, one new buffer
        ' per row, continuing from the last ID read.
        If Laum_EinlesenInArtikelUGS() = True Then
            objElem = New Quatero.Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten With {.opt_Sortierung = "ID"}
            objElem.LeseArt = Quatero.Artikel.Daten.Datenhandling_Tools.LeseArt.Erster
            If objElem.Lesen("") = True Then

                ' The collection is cleared only when at least one row can be read; otherwise its
                ' previous contents are returned.
                col_UGL.Clear()
                Do

                    Dim intID As Integer

                    intID = objElem.ID
                    col_UGL.Add(objElem)

                    objElem = New Quatero.Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten With {.opt_Sortierung = "ID"}
                    objElem.LeseArt = Quatero.Artikel.Daten.Datenhandling_Tools.LeseArt.Naechster
                    objElem.ID = intID
                Loop While objElem.Lesen("") = True
            End If
        End If
        GetUGL_Collection = col_UGL

    End Function

    Public Function Laum_EinlesenInArtikelUGS() As Boolean
        Dim Sprache As String = ""
        Dim AnzGruppen As Integer = 0
        Dim MakroName As String
        Dim Leer As Boolean
        Dim InhaltDatei As Boolean
        Dim Zeile As String
        Dim Anz As Long
        Dim s As String
        Dim strTxt As String
        Dim AnzNeuesArr As Integer
        Dim boNeues As Boolean
        Dim aExcel
        Dim wbExcel As Object
        Dim shtExcelNeuSpeichern As Object
        Dim intZeile As Integer
        Dim intSpalte As Integer
        Dim intOffset As Integer
        Dim strGLockent As String
        Dim ArtKopftext As String
        Dim blnGeaendert As Boolean
        Dim blnOK, blnEinzel As Boolean
        Dim rsoRecord As Long
        Dim objRec As Object
        Dim counter As Integer
        Dim ArtPos As Integer
        Dim Lageranteil As Double
        Dim Lohnanteil As Double
        Dim strPos As String
        Dim Text As String
        Dim Dateityp As String
        Dim intAnz As Integer
        Dim strScan As String
        Dim objKuinfo As Object
        Dim TextEinheit As Integer
        Dim Gruppe As String
        Dim PosNr As Integer
        Dim Werksnummer As String
        Dim ProjektName As String
        Dim Durchschnitt As Boolean
        Dim Konzern As Boolean
        Dim Privat As Boolean

        ' Resets only the CSV line counter; AnzZeilen, FehlerhaftenSatzPosNummer and the package
        ' flags keep their values from earlier runs.
        zeilenZähler = 0
        ' The ArtikelUGS table is emptied before any file is read, so each run replaces its
        ' contents.
        ArtikelUGS_Löschen()

        Laum_EinlesenInArtikelUGS = True
        Dim objForm As UGLDateiAuswahl
        Dim strCmd As String
        Dim rsDateien As DataTable

        Dim datei As String
        Dim boFileAdded As Boolean
        Dim boOhneDateiname As Boolean = False
        Dim aDateien() As String

        ' Without a preset DateiName the file-selection dialog is shown modally; the file list
        ' then comes from GC_Dateien for this program ID.
        If UtilString.IsStringLeer(DateiName) Then
            objForm = New UGLDateiAuswahl
            objForm.ShowDialog()
        Else
            boOhneDateiname = True
        End If

        ' Single quotes in the program ID are doubled so the value stays inside the SQL string
        ' literal.
        strCmd = "SELECT * FROM GC_Dateien WHERE ProgID='" & Replace(m_ProgID, "'", "''") & "'"
        rsDateien = Utilities.Artikel_GlobalVar.SqlConnector.GetData(strCmd)

        ' The single preset file is imported even when GC_Dateien has no rows for this program.
        If rsDateien.Rows.Count > 0 Or boOhneDateiname = True Then
            Dim boLöschen As Boolean

            ' With OhneFrage set no question is asked and files are never deleted; otherwise
            ' "Löschen" in the dialog deletes each file after its import.
            If OhneFrage Then
                boLöschen = False
            Else
                boLöschen = EvrovanMsgBox.Show("UGL Datei(en) nach dem Einspielen ... ", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "nicht Löschen", "UGLEINLESEN", "Löschen", "Nach Einspielen der Datei ...") = EvrovanMsgBoxResult.EvrovanYes
            End If

            If boOhneDateiname = False Then

                ' Only rows whose Einspielen column is True are imported; the rest are skipped and
                ' never deleted.
                For Each rowDatei As DataRow In rsDateien.Rows

                    If UtilBool.NZ(rowDatei("Einspielen")) = True Then
                        blnOK = True
                        Anz = 1
                        InhaltDatei = False
                        blnGeaendert = False

                        Call DatenAbgleichen(CStr(rowDatei("Dateiname")))

                        ' DatenAbgleichen has already closed the reader when the file opened;
                        ' clearing fs stops the next file from seeing the old reader.
                        fs = Nothing

                        ' The file is deleted only after DatenAbgleichen has returned.
                        If boLöschen And UtilString.IsStringLeer(rowDatei("Dateiname")) = False Then

                            Call FileIO.FileSystem.DeleteFile(CStr(rowDatei("Dateiname")))

                        End If
                    End If

                Next
            Else

                blnOK = True
                Anz = 1
                InhaltDatei = False
                blnGeaendert = False

                ' Preset path: the file named by the DateiName property is imported and optionally
                ' deleted in the same way as a listed file.
                Call DatenAbgleichen(DateiName)
                If boLöschen And UtilString.IsStringLeer(DateiName) = False Then
                    Call FileIO.FileSystem.DeleteFile(DateiName)
                End If

            End If

        End If
        rsDateien = Nothing
    End Function

    Public Sub New()
    End Sub
End Class
