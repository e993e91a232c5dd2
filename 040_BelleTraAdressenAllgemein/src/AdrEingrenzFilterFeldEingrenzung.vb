''' <summary>
''' Holds one field criterion of the extended address filter: the column, its connector to the
''' previous criterion, the comparison type and the compared values. It turns these into SQL pieces,
''' which AdrEingrenzFilterErweitert builds into its WHERE clause. GetVergleichMit and
''' GetFilterVergleichBis adjust the stored values according to field type: numeric and date fields,
''' listed in the arrays below or as UserDef11 and UserDef12, skip the text-only % wrapping and the
''' "Z" suffix.
''' </summary>
Public Class AdrEingrenzFilterFeldEingrenzung
    ''' <summary>
    ''' Field names treated as numbers, so they get neither % wildcards nor the "Z" upper-bound
    ''' suffix.
    ''' </summary>
    Private NumericFelder() As String = {"Nummer", vbNewLine, "MwStSatz", "Regie Zahlungsziel", "Regie Skontoziel", "Regie Skontosatz", "Projekt Zahlungsziel", "Projekt Skontoziel", "Projekt Skontosatz", "Bonität"}
    ''' <summary>
    ''' Field names treated as dates, with the same exemptions as the numeric fields.
    ''' </summary>
    Private DateFelder() As String = {"Anlagedatum"}

    Private m_FilterVerknüpfung As AdrEingrenzFilterVerknüpfungOption = AdrEingrenzFilterVerknüpfungOption.Nix
    Private m_FilterFeldName As String
    ''' <summary>
    ''' -1 means the column is FilterFeldName; any other value n means column UserDefn.
    ''' </summary>
    Private m_FilterFeldUserDefNummer As Integer = -1
    Private m_FilterVergleich As AdrEingrenzFilterVergleichOption = AdrEingrenzFilterVergleichOption.Nix
    Private m_FilterVergleichMit As String
    Private m_FilterVergleichVon As String
    Private m_FilterVergleichBis As String

    ''' <summary>
    ''' Und maps to AND and Oder to OR. Every other value, including Nix, gives "", which
    ''' GetSQLFelder relies on for a leading criterion.
    ''' </summary>
    Public Function GetFilterVerknüpfungSql() As String
        Select Case m_FilterVerknüpfung
            Case AdrEingrenzFilterVerknüpfungOption.Und
                Return "AND"
            Case AdrEingrenzFilterVerknüpfungOption.Oder
                Return "OR"
        End Select

        Return ""
    End Function

    ''' <summary>
    ''' Nix and Gleich both map to LIKE, so wildcards in the value apply. Leer, NichtLeer and VonBis
    ''' give "" because GetSQLFelder writes those tests itself.
    ''' </summary>
    Public Function GetFiterVergleichZeichen() As String
        Select Case m_FilterVergleich
            Case AdrEingrenzFilterVergleichOption.Nix, AdrEingrenzFilterVergleichOption.Gleich
                Return " LIKE "
            Case AdrEingrenzFilterVergleichOption.GroeßerAls
                Return ">"
            Case AdrEingrenzFilterVergleichOption.GroeßerOderGleich
                Return ">="
            Case AdrEingrenzFilterVergleichOption.KleinerAls
                Return "<"
            Case AdrEingrenzFilterVergleichOption.KleinerOderGleich
                Return "<="
            Case AdrEingrenzFilterVergleichOption.Leer
                Return ""
            Case AdrEingrenzFilterVergleichOption.NichtLeer
                Return ""
            Case AdrEingrenzFilterVergleichOption.Ungleich
                Return "<>"
            Case AdrEingrenzFilterVergleichOption.VonBis
                Return ""
        End Select

        Return ""
    End Function

    ''' <summary>
    ''' For example, UserDef number 5 gives "UserDef5", whatever FilterFeldName holds.
    ''' </summary>
    Public Function GetFeldNameInclUserDef() As String
        If m_FilterFeldUserDefNummer <> -1 Then
            Return "UserDef" & m_FilterFeldUserDefNummer
        End If

        Return m_FilterFeldName
    End Function

    ''' <summary>
    ''' For Rabatt, the converted value is written back into m_FilterVergleichMit, and a value that
    ''' fails to parse is left unchanged. With input "15": 15 &gt; 1, so it becomes 15 / 100 = 0.15
    ''' and is stored as "0.15". A later call reads 0.15, which is not above 1, so it stays the
    ''' same.
    ''' </summary>
    Public Function GetVergleichMit() As String
        Dim FieldNameInclUserDef As String = GetFeldNameInclUserDef()
        '--- Rabatt formatieren
        If FieldNameInclUserDef = "Rabatt" Then
            '--- In die Datenbank wird ein Double-Wert eingetragen (z.B. 0.15)
            '--- Der Anwender aber gibt z.B. 15 ein ... also Werte durch 100 teillen und wenn Komma dann Punkt weil es 15 heißen soll
            Try
                If CDbl(m_FilterVergleichMit.Replace(".", ",")) > 1 Then
                    m_FilterVergleichMit = (CDbl(m_FilterVergleichMit.Replace(".", ",")) / 100.0).ToString().Replace(",", ".")
                Else
                    '--- Komma zu Punkt
                    m_FilterVergleichMit = m_FilterVergleichMit.Replace(",", ".")
                End If
            Catch ex As Exception
                'fehler
            End Try
        End If

        '--- Nummernfelder ausnehmen
        If m_FilterVergleich = AdrEingrenzFilterVergleichOption.Nix AndAlso Not Quatero.Basis.Datentypen.UtilArray.IsElementInArray(NumericFelder, m_FilterFeldName) AndAlso Not Quatero.Basis.Datentypen.UtilArray.IsElementInArray(DateFelder, m_FilterFeldName) AndAlso FieldNameInclUserDef <> "UserDef11" AndAlso FieldNameInclUserDef <> "UserDef12" Then
            Return "%" & m_FilterVergleichMit & "%"
        End If

        Return m_FilterVergleichMit
    End Function

    ''' <summary>
    ''' Builds one criterion as a standalone " AND (...)". It always uses AND, whatever
    ''' FilterVerknüpfung holds, and has no Leer, NichtLeer or VonBis form.
    ''' </summary>
    Public Function GetSqlKritKomplett() As String
        If m_FilterFeldUserDefNummer = 11 Or m_FilterFeldUserDefNummer = 12 Then
            Return " AND (convert(varchar(25), MasterTable.[" & GetFeldNameInclUserDef() & "],104) " & GetFiterVergleichZeichen() & " '%" & (GetVergleichMit() & "").Replace("'", "''") & "%')"
        Else
            Return " AND (MasterTable.[" & GetFeldNameInclUserDef() & "] " & GetFiterVergleichZeichen() & " '" & (GetVergleichMit() & "").Replace("'", "''") & "')"
        End If
    End Function

    ''' <summary>
    ''' Text fields get "Z" added so that the inclusive upper bound also covers longer values with
    ''' the same start: Bis "Schmidt" becomes "SchmidtZ", so "Schmidtke" still matches.
    ''' </summary>
    Public Function GetFilterVergleichBis() As String
        Dim FieldNameInclUserDef As String = GetFeldNameInclUserDef()
        If Quatero.Basis.Datentypen.UtilArray.IsElementInArray(NumericFelder, m_FilterFeldName) OrElse Quatero.Basis.Datentypen.UtilArray.IsElementInArray(DateFelder, m_FilterFeldName) OrElse FieldNameInclUserDef = "UserDef11" OrElse FieldNameInclUserDef = "UserDef12" Then
            '--- Bei Zahlenfeldern oder Datumsfeldern hier keine Z-Konvertierung
            Return m_FilterVergleichBis
        End If

        Return m_FilterVergleichBis & "Z"
    End Function

    Public Property FilterVerknüpfung As AdrEingrenzFilterVerknüpfungOption
        Get
            Return m_FilterVerknüpfung
        End Get
        Set(value As AdrEingrenzFilterVerknüpfungOption)
            m_FilterVerknüpfung = value
        End Set
    End Property

    Public Property FilterFeldName As String
        Get
            Return m_FilterFeldName
        End Get
        Set(value As String)
            m_FilterFeldName = value
        End Set
    End Property

    Public Property FilterFeldUserDefNummer As Integer
        Get
            Return m_FilterFeldUserDefNummer
        End Get
        Set(value As Integer)
            m_FilterFeldUserDefNummer = value
        End Set
    End Property

    Public Property FilterVergleich As AdrEingrenzFilterVergleichOption
        Get
            Return m_FilterVergleich
        End Get
        Set(value As AdrEingrenzFilterVergleichOption)
            m_FilterVergleich = value
        End Set
    End Property

    Public Property FilterVergleichMit As String
        Get
            Return m_FilterVergleichMit
        End Get
        Set(value As String)
            m_FilterVergleichMit = value
        End Set
    End Property

    Public Property FilterVergleichVon As String
        Get
            Return m_FilterVergleichVon
        End Get
        Set(value As String)
            m_FilterVergleichVon = value
        End Set
    End Property

    Public Property FilterVergleichBis As String
        Get
            Return m_FilterVergleichBis
        End Get
        Set(value As String)
            m_FilterVergleichBis = value
        End Set
    End Property
End Class
