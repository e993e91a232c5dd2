' Describes one restriction on an article field and turns it into a SQL fragment against
' MasterTable. Callers set the join option, the field name or UserDef number, the comparison
' option and the comparison values through the properties. GetSqlKritKomplett then combines
' GetFeldNameInclUserDef, GetFiterVergleichZeichen and GetVergleichMit into one AND clause. The
' NumericFelder and DateFelder lists, plus UserDef11 and UserDef12, mark the fields that skip
' wildcard handling in GetVergleichMit and the bound suffix in GetFilterVergleichBis.
Imports LiBraS.Artikel.Datenzugriff
Imports Quatero.Basis.Datentypen

Public Class ArtikelEingrenzFilterFeldEingrenzung

    ''' <summary>
    ''' Fields named here are compared by value: GetVergleichMit adds no wildcards to them and
    ''' GetFilterVergleichBis appends no suffix. Both checks use the plain FilterFeldName, not the
    ''' UserDef name.
    ''' </summary>
    Private NumericFelder As String() = New String() {"Nummer", "MwSt", "MwStSatz", "Regie Zahlungsziel", "Regie Skontoziel", "Regie Skontosatz", "Projekt Zahlungsziel", "Projekt Skontoziel", "Projekt Skontosatz", "Bonität"}
    Private DateFelder As String() = New String() {"Anlagedatum"}

    ''' <summary>
    ''' Both options start at Nix. With Nix the connector is empty, and the comparison is LIKE with
    ''' wildcards added to text values.
    ''' </summary>
    Private m_FilterVerknüpfung As ArtikelEingrenzFilterVerknüpfungOption = ArtikelEingrenzFilterVerknüpfungOption.Nix
    Private m_FilterFeldName As String
    ''' <summary>
    ''' A value of -1 means no user-defined field. Any other value makes GetFeldNameInclUserDef
    ''' return UserDef plus this number instead of FilterFeldName.
    ''' </summary>
    Private m_FilterFeldUserDefNummer As Integer = -1
    Private m_FilterVergleich As ArtikelEingrenzFilterVergleichOption = ArtikelEingrenzFilterVergleichOption.Nix

    Private m_FilterVergleichMit As String
    Private m_FilterVergleichVon As String
    Private m_FilterVergleichBis As String

    Public Property FilterVerknüpfung() As ArtikelEingrenzFilterVerknüpfungOption
        Get
            Return m_FilterVerknüpfung
        End Get
        Set(nArtikelEingrenzFilterVerknüpfungOption As ArtikelEingrenzFilterVerknüpfungOption)
            m_FilterVerknüpfung = nArtikelEingrenzFilterVerknüpfungOption
        End Set
    End Property

    Public Property FilterFeldName() As String
        Get
            Return m_FilterFeldName
        End Get
        Set(ByVal Value As String)
            m_FilterFeldName = Value
        End Set
    End Property

    ''' <summary>
    ''' Only Und and Oder produce a keyword; Nix and any other value give an empty string.
    ''' GetSqlKritKomplett does not call this and always emits AND.
    ''' </summary>
    Public Function GetFilterVerknüpfungSql() As String
        Select Case m_FilterVerknüpfung
            Case ArtikelEingrenzFilterVerknüpfungOption.Und
                Return "AND"
            Case ArtikelEingrenzFilterVerknüpfungOption.Oder
                Return "OR"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Nix and Gleich both map to LIKE padded with spaces. Leer, NichtLeer, VonBis and unknown
    ''' values give an empty operator.
    ''' </summary>
    Public Function GetFiterVergleichZeichen() As String
        Select Case m_FilterVergleich
            Case ArtikelEingrenzFilterVergleichOption.Nix
                Return " LIKE "
            Case ArtikelEingrenzFilterVergleichOption.Gleich
                Return " LIKE "
            Case ArtikelEingrenzFilterVergleichOption.GroeßerAls
                Return ">"
            Case ArtikelEingrenzFilterVergleichOption.GroeßerOderGleich
                Return ">="
            Case ArtikelEingrenzFilterVergleichOption.KleinerAls
                Return "<"
            Case ArtikelEingrenzFilterVergleichOption.KleinerOderGleich
                Return "<="
            Case ArtikelEingrenzFilterVergleichOption.Leer
                Return ""
            Case ArtikelEingrenzFilterVergleichOption.NichtLeer
                Return ""
            Case ArtikelEingrenzFilterVergleichOption.Ungleich
                Return "<>"
            Case ArtikelEingrenzFilterVergleichOption.VonBis
                Return ""
            Case Else
                Return ""
        End Select
    End Function

    Public Function GetFeldNameInclUserDef() As String
        If Me.m_FilterFeldUserDefNummer = -1 Then
            Return m_FilterFeldName
        Else
            Return "UserDef" & m_FilterFeldUserDefNummer
        End If
    End Function

    ''' <summary>
    ''' The value changes only with the Nix comparison on a text field. Without a %, it is wrapped,
    ''' so Rohr becomes %Rohr%; with a %, it is passed as typed. VK, EK and Bestand are never
    ''' wrapped, but their decimal commas become dots, so 12,5 becomes 12.5. Every other case
    ''' returns the stored value unchanged. A Nothing value throws at Contains when that branch is
    ''' reached.
    ''' </summary>
    Public Function GetVergleichMit() As String
        Dim FeldNameInclUserDef As String = Me.GetFeldNameInclUserDef()
        If m_FilterVergleich = ArtikelEingrenzFilterVergleichOption.Nix Then
            If Not UtilArray.IsElementInArray(Me.NumericFelder, m_FilterFeldName) Then
                If Not UtilArray.IsElementInArray(Me.DateFelder, m_FilterFeldName) Then
                    If FeldNameInclUserDef <> "UserDef11" Then
                        If FeldNameInclUserDef <> "UserDef12" Then
                            If Not m_FilterVergleichMit.Contains("%") Then
                                Select Case (m_FilterFeldName)
                                    Case "VK", "EK", "Bestand"
                                        Return m_FilterVergleichMit.Replace(",", ".")
                                    Case Else
                                End Select
                                Return "%" & m_FilterVergleichMit & "%"
                            Else
                                Select Case (m_FilterFeldName)
                                    Case "VK", "EK", "Bestand"
                                        Return m_FilterVergleichMit.Replace(",", ".")
                                    Case Else
                                End Select
                                Return m_FilterVergleichMit
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return m_FilterVergleichMit
    End Function

    Public Function GetSqlKritKomplett() As String
        ' Closing brackets in the column name and single quotes in the value are doubled before
        ' they are embedded. Example: field Bezeichnung with Nix and value Rohr gives AND
        ' (MasterTable.[Bezeichnung]  LIKE  '%Rohr%').
        Return " AND (MasterTable.[" & Replace(Me.GetFeldNameInclUserDef(), "]", "]]") & "] " & Me.GetFiterVergleichZeichen() & " '" & Replace(Me.GetVergleichMit(), "'", "''") & "')"
    End Function

    Public Property FilterFeldUserDefNummer() As Integer
        Get
            Return m_FilterFeldUserDefNummer
        End Get
        Set(ByVal Value As Integer)
            m_FilterFeldUserDefNummer = Value
        End Set
    End Property

    Public Property FilterVergleich() As ArtikelEingrenzFilterVergleichOption
        Get
            Return m_FilterVergleich
        End Get
        Set(ByVal Value As ArtikelEingrenzFilterVergleichOption)
            m_FilterVergleich = Value
        End Set
    End Property

    Public Property FilterVergleichMit() As String
        Get
            Return m_FilterVergleichMit
        End Get
        Set(ByVal Value As String)
            m_FilterVergleichMit = Value
        End Set
    End Property

    Public Property FilterVergleichVon() As String
        Get
            Return m_FilterVergleichVon
        End Get
        Set(ByVal Value As String)
            m_FilterVergleichVon = Value
        End Set
    End Property

    ''' <summary>
    ''' Numeric, date, UserDef11 and UserDef12 fields return the upper bound as stored. Any other
    ''' field gets Z appended, so Mei becomes MeiZ.
    ''' </summary>
    Public Function GetFilterVergleichBis() As String
        Dim FeldNameInclUserDef As String = Me.GetFeldNameInclUserDef()
        If (UtilArray.IsElementInArray(Me.NumericFelder, m_FilterFeldName)) OrElse _
                    (UtilArray.IsElementInArray(Me.DateFelder, m_FilterFeldName)) OrElse _
                    FeldNameInclUserDef = "UserDef11" OrElse FeldNameInclUserDef = "UserDef12" Then
            Return m_FilterVergleichBis
        Else
            Return m_FilterVergleichBis & "Z"
        End If
    End Function

    Public Property FilterVergleichBis() As String
        Get
            Return m_FilterVergleichBis
        End Get
        Set(ByVal Value As String)
            m_FilterVergleichBis = Value
        End Set
    End Property

End Class
