' Holds one placeholder with its value and replaces it in a text in one of three ways. For
' directory names the value is first passed through MakeValidDirName. For RTF text the placeholder
' is converted with ANSI2RTF so it matches the RTF source. For placeholders with input, the span
' up to the closing text is handled before replacing. Except for input placeholders, the other
' bracket form is replaced too, and Option Compare Text makes comparisons here ignore case.
Option Compare Text

Imports Quatero.Basis.Datentypen

Public Class clsPlatzhalterItem
    Public Wählbar As Boolean = True
    Public Property Platzhalter As String
    Public Property IsPlatzhalterMitEingabe As Boolean = False
    Public Property PlatzhalterDefaultWert As String = ""
    Public Property PlatzhalterAbschluß As String = ""

    Public Wert As Object
    ''' <summary>
    ''' Swaps the outer brackets: [Datum] (7 characters) gives Mid(2, 5) = Datum, so the result is
    ''' &lt;Datum&gt;, and &lt;Datum&gt; gives [Datum]. The last character is dropped without being
    ''' checked, and any other text is returned unchanged.
    ''' </summary>
    Public ReadOnly Property PlatzhalterAlternativ As String
        Get
            If Left(Platzhalter, 1) = "[" Then
                Return "<" & Mid(Platzhalter, 2, Platzhalter.Length - 2) & ">"
            ElseIf Left(Platzhalter, 1) = "<" Then
                Return "[" & Mid(Platzhalter, 2, Platzhalter.Length - 2) & "]"
            Else
                Return Platzhalter
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only this constructor sets IsPlatzhalterMitEingabe, so only items built with it take the
    ''' input path in PlatzhalterErsetzen.
    ''' </summary>
    Public Sub New(Platzhalter As String, Wert As Object, Wählbar As Boolean, DefaultEingabeWert As String, PlatzhalterAbschluß As String)
        Me.Platzhalter = Platzhalter
        Me.Wert = Wert
        Me.Wählbar = Wählbar
        ' Platzhalter mit Eingabemöglichkeit und mit festen Ende
        IsPlatzhalterMitEingabe = True
        PlatzhalterDefaultWert = DefaultEingabeWert
        Me.PlatzhalterAbschluß = PlatzhalterAbschluß
    End Sub
    Public Sub New(Platzhalter As String, Wert As Object, Wählbar As Boolean)
        Me.Platzhalter = Platzhalter
        Me.Wert = Wert
        Me.Wählbar = Wählbar
    End Sub
    Public Sub New(Platzhalter As String, Wert As Object)
        Me.Platzhalter = Platzhalter
        Me.Wert = Wert
    End Sub
    Public Sub New()
    End Sub

    ''' <summary>
    ''' FürVerzeichnisAufbereiten selects the directory-name path; otherwise IsRTFText decides
    ''' between RTF and plain text.
    ''' </summary>
    Public Overridable Function PlatzhalterErsetzen(strH As String, FürVerzeichnisAufbereiten As Boolean) As String
        If FürVerzeichnisAufbereiten Then
            ' Spezieller Vorlauf für Erzeugung des Kundenpfadnamens
            If Me.IsPlatzhalterMitEingabe Then
                ' Eingabe bei Verzeichnis via DefaultWert möglich:
                Return Replace(strH, Me.Platzhalter, UtilString.MakeValidDirName(Me.Wert))
            Else
                strH = Replace(strH, Me.Platzhalter, UtilString.MakeValidDirName(Me.Wert))
                Return Replace(strH, Me.PlatzhalterAlternativ, UtilString.MakeValidDirName(Me.Wert))
            End If
        Else
            If Me.IsPlatzhalterMitEingabe Then
                ' muss zum Abschluß hin ersetzt werden, weil Replace gegen den Platzhalter arbeitet
                Dim lngSuchPos As Integer = InStr(strH, Me.Platzhalter)
                Dim lngAbschlußPos As Integer
                Do While lngSuchPos > 0
                    lngAbschlußPos = InStr(lngSuchPos, strH, Me.PlatzhalterAbschluß)
                    strH = Left(strH, lngSuchPos - 1) + Mid(strH, lngSuchPos + Len(Me.PlatzhalterAbschluß), lngAbschlußPos - (lngSuchPos + Len(Me.PlatzhalterAbschluß))) + Mid(strH, lngAbschlußPos + 1, Len(strH))
                    lngSuchPos = InStr(strH, Me.Platzhalter)
                Loop
                Return Replace(strH, Me.Platzhalter, Me.Wert)
            Else
                If UtilString.IsRTFText(strH) Then
                    strH = Replace(strH, UtilString.ANSI2RTF(Me.Platzhalter), Me.Wert)
                    Return Replace(strH, UtilString.ANSI2RTF(Me.PlatzhalterAlternativ), Me.Wert)
                Else
                    ' In plain text, both [Name] and <Name> are replaced by Wert.
                    strH = Replace(strH, Me.Platzhalter, Me.Wert)
                    Return Replace(strH, Me.PlatzhalterAlternativ, Me.Wert)
                End If
            End If
        End If
    End Function

End Class
