' Fills discount (Skonto) placeholders in a text with formatted amounts and defines a chain of RTF
' text fragments. clsSkontobetragPlatzhalter first replaces the deductible-amount tags, then
' resolves every "<SkontoSatz=n>" segment with its own rate, and finally passes the text to the
' base class's PlatzhalterErsetzen. clsTextElement links fragments through PrevElement and
' NextElement, and GetRTFText walks that chain forward. Option Compare Text makes InStr calls
' without an explicit compare mode, and the Like and relational operators, case-insensitive
' throughout the file.
Option Compare Text
Imports Quatero.Basis.Datentypen

Public Class clsSkontobetragPlatzhalter
    Inherits clsPlatzhalterItem
    Private Const PlatzhalterSkontoSatz As String = "<SkontoSatz="

    Private Const PlatzhalterSkontobetrag As String = "<SkontoBetrag>"
    Private Const PlatzhalterSkontoEndbetrag As String = "<SkontoEndBetrag>"
    Private Const PlatzhalterSkontoBetrag_Lohn As String = "<SkontoBetrag_Lohn>"
    Private Const PlatzhalterSkontoBetrag_Material As String = "<SkontoBetrag_Material>"
    Private Const PlatzhalterSkontoEndbetrag_Lohn As String = "<SkontoEndBetrag_Lohn>"
    Private Const PlatzhalterSkontoEndbetrag_Material As String = "<SkontoEndBetrag_Material>"
    Private Const PlatzhalterSkontoAbzugfähig As String = "<SkontoAbzugFähig>"
    ''' <summary>
    ''' The same tag as it appears in RTF source, where the umlaut is written as a hex escape, so
    ''' the tag is also found in RTF-encoded text.
    ''' </summary>
    Private Const PlatzhalterSkontoAbzugfähigRTF As String = "<SkontoAbzugF\'e4hig>"

    Public Property FormatSkontosatz As String
    Public Property FormatBeträge As String
    Public Property SkontoSatz As Double
    Public Property GesamtBetrag As Double
    Public Property BetragFürSkontoBerechnung As Double
    Public Property MaterialBetragFürSkontoBerechnung As Double
    Public Property LohnBetragFürSkontoBerechnung As Double


    Public Overrides Function PlatzhalterErsetzen(ByVal T As String, _
                                                  ByVal FürVerzeichnisAufbereiten As Boolean) As String

        Dim dblSkontoSatz As Double = SkontoSatz

        ' Replaces every occurrence (count -1), case-insensitively, with the deductible base
        ' amount formatted by FormatBeträge.
        T = Replace(T, PlatzhalterSkontoAbzugfähig, Format(BetragFürSkontoBerechnung, FormatBeträge), 1, -1, CompareMethod.Text)
        T = Replace(T, PlatzhalterSkontoAbzugfähigRTF, Format(BetragFürSkontoBerechnung, FormatBeträge), 1, -1, CompareMethod.Text)
        ' The rate-specific tags are resolved before the base call. The constructor sets the base
        ' Platzhalter to "<SkontoSatz>", so the base class receives the text with the rate tags
        ' already replaced.
        T = SkontoBeträgeNachTextAufbereiten(T, GesamtBetrag)
        Return MyBase.PlatzhalterErsetzen(T, FürVerzeichnisAufbereiten)
    End Function

    ''' <summary>
    ''' Loops once per "&lt;SkontoSatz=" tag, or once in total if there is none. In each pass it
    ''' builds a segment (Suchstring), computes the discount from that segment's rate and replaces
    ''' the amount tags inside the segment. It then writes the segment back into T and searches
    ''' again.
    ''' </summary>
    Public Function SkontoBeträgeNachTextAufbereiten(ByVal T As String, ByVal dblGesamtSumme As Double) As String

        '### Ersetzung  <SkontoSatz=n>   durch Skontobetrag gemäß Satz in Klammer
        Dim dblSkontobetrag As Double
        Dim dblSkontoBerechnung As Double
        Dim MeineStelle As Integer
        Dim dblZähler As Integer
        Dim Suchstring As String
        Dim ZwischenSuchstring As String
        Dim ZwischenText As String
        Dim strSkonto As String
        Dim F As Boolean

        ' F forces at least one pass, so a text without any rate tag still gets its amount tags
        ' filled using the SkontoSatz property.
        F = True
        MeineStelle = InStr(T, PlatzhalterSkontoSatz)

        Do While MeineStelle > 0 Or F
            F = False
            If MeineStelle > 0 Then
                ' The segment starts with the prefix, so positions from here on are relative to
                ' the segment, not to T.
                MeineStelle = 1
                Suchstring = PlatzhalterSkontoSatz & UtilString.CutBetweenChar(T, PlatzhalterSkontoSatz, PlatzhalterSkontoSatz)
                ZwischenText = Suchstring
                ' 12 is the length of "<SkontoSatz=", so this takes the text between "=" and the
                ' first ">". Example: "<SkontoSatz=3>" has ">" at position 14, giving Mid(…, 13,
                ' 1) = "3".
                strSkonto = Mid(ZwischenText, MeineStelle + 12, InStr(MeineStelle, ZwischenText, ">") - MeineStelle - (12))

                ' Val parses only a leading number with a period as decimal separator. "3" gives
                ' 0.03, and the tag is then replaced by 3 formatted with FormatSkontosatz.
                dblSkontoBerechnung = Val(strSkonto) / 100
                ZwischenText = Replace(ZwischenText, PlatzhalterSkontoSatz & strSkonto & ">", Format(dblSkontoBerechnung * 100, FormatSkontosatz), 1, 1, CompareMethod.Text)
            Else
                ZwischenText = T
                Suchstring = T
                ' Without a tag the property is used directly as the factor, whereas tag values
                ' are divided by 100, so SkontoSatz is expected as a fraction such as 0.03.
                dblSkontoBerechnung = SkontoSatz
            End If

            ' Example: a base of 1000 at factor 0.03 gives a discount of 30, which is passed
            ' through UtilDouble.SetNachkomma with 2.
            dblSkontobetrag = UtilDouble.SetNachkomma(BetragFürSkontoBerechnung * dblSkontoBerechnung, 2)

            ' Only the first occurrence is replaced (count 1). With a total of 1190, the end
            ' amount on the next line becomes 1160.
            ZwischenText = Replace(ZwischenText, PlatzhalterSkontobetrag, Format(dblSkontobetrag, FormatBeträge), 1, 1, CompareMethod.Text)
            ZwischenText = Replace(ZwischenText, PlatzhalterSkontoEndbetrag, Format(dblGesamtSumme - dblSkontobetrag, FormatBeträge), 1, 1, CompareMethod.Text)
            Dim strZwischenSkonto As String = ""
            ' Pass 1 handles the Material tags and pass 2 the Lohn tags, both selected through
            ' Choose with the counter.
            For dblZähler = 1 To 2
                ZwischenSuchstring = Choose(dblZähler, PlatzhalterSkontoBetrag_Material, PlatzhalterSkontoBetrag_Lohn)

                ' Errors inside this block skip the failing statement instead of aborting the
                ' replacement.
                On Error Resume Next

                '---- Material
                If InStr(ZwischenText, ZwischenSuchstring) > 0 Then

                    strZwischenSkonto = ""
                    strZwischenSkonto = Format(Choose(dblZähler, MaterialBetragFürSkontoBerechnung, LohnBetragFürSkontoBerechnung) * dblSkontoBerechnung, FormatBeträge)
                    ZwischenText = Replace(ZwischenText, _
                        ZwischenSuchstring, _
                        strZwischenSkonto, _
                        1, 1, CompareMethod.Text)
                End If
                ' Every end-amount tag is replaced by the total minus the partial discount. That
                ' discount is parsed back from its formatted string, and 0 is used if the string
                ' is not numeric.
                ZwischenText = Replace(ZwischenText, _
                        Choose(dblZähler, PlatzhalterSkontoEndbetrag_Material, PlatzhalterSkontoEndbetrag_Lohn), _
                         Format(dblGesamtSumme - IIf(IsNumeric(strZwischenSkonto), CDbl(strZwischenSkonto), 0), FormatBeträge), _
                                1, -1, CompareMethod.Text)
                On Error GoTo 0
            Next

            ' Puts the processed segment back into T. The rate tag inside it has now become the
            ' formatted rate, so the search on the next line moves on to the next remaining tag
            ' and the loop ends when none is left.
            T = Replace(T, Suchstring, ZwischenText, 1, -1, CompareMethod.Text)
            MeineStelle = InStr(T, PlatzhalterSkontoSatz)
        Loop
        Return T
    End Function

    ''' <summary>
    ''' Sets the base placeholder to "&lt;SkontoSatz&gt;" and stores the rate, the amounts and the
    ''' two format strings used by the replacement methods.
    ''' </summary>
    Public Sub New(ByVal SkontoSatz As Double, _
                   ByVal GesamtBetrag As Double, _
                   ByVal BetragFürSkonto As Double, _
                    ByVal MaterialBetragFürSkonto As Double, _
                    ByVal LohnBetragFürSkonto As Double, _
                ByVal FormatSkontoSatz As String, _
                   ByVal FormatBeträge As String)
        MyBase.Platzhalter = "<SkontoSatz>"
        Me.SkontoSatz = SkontoSatz
        Me.GesamtBetrag = GesamtBetrag
        Me.BetragFürSkontoBerechnung = BetragFürSkonto
        Me.MaterialBetragFürSkontoBerechnung = MaterialBetragFürSkonto
        Me.LohnBetragFürSkontoBerechnung = LohnBetragFürSkonto
        Me.FormatBeträge = FormatBeträge
        Me.FormatSkontosatz = FormatSkontoSatz
    End Sub
End Class


''' <summary>
''' One fragment in a doubly linked chain of RTF text. Calling GetRTFText on an element concatenates
''' its own output and that of every element after it.
''' </summary>
Public Class clsTextElement
    Private intStartPos As Integer
    Private strText As String
    Public Property PrevElement As clsTextElement = Nothing
    Public Property NextElement As clsTextElement = Nothing
    Public Property HighLightText As Boolean = False

    ''' <summary>
    ''' Recurses along NextElement, so the result covers this element and all following ones. A
    ''' cycle in the links would recurse without end.
    ''' </summary>
    Public Function GetRTFText() As String
        If IsNothing(NextElement) Then
            Return HighlightTextStart() & RTFText() & HighlightTextEnde()
        Else
            Return HighlightTextStart() & RTFText() & HighlightTextEnde() & NextElement.GetRTFText()
        End If
    End Function

    Protected Function HighlightTextStart() As String
        If HighLightText Then
            ' RTF control word that switches on background highlighting with colour-table entry 1.
            ' The trailing space ends the control word.
            Return "\highlight1 "
        Else
            Return ""
        End If
    End Function

    Protected Function HighlightTextEnde() As String
        If HighLightText Then
            ' \highlight0 switches highlighting off again, so only this fragment's text is marked.
            Return "\highlight0 "
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns empty text here, so a plain clsTextElement contributes only its highlight markers.
    ''' Derived classes supply the content by overriding this.
    ''' </summary>
    Public Overridable Function RTFText() As String
        Return ""
    End Function

    Public Sub New(ByVal S As String, ByVal Highlight As Boolean)
        HighLightText = Highlight
        strText = S
    End Sub
End Class
