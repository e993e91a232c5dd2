''' <summary>
''' In der Klasse and SQL-Ergebnis mit der TAbelle
''' alle Werte durch den
''' eigentlichen Inhalt ersetzt
''' </summary>
Public Class Platzhalter
    Private m_dataTable As DataTable
    Property DatumFormat As String = "dd.MM.yy"

#Region "Konstruktoren"
    ''' <summary>
    ''' Klassenkonstruktor: Hier wird die Datentabelle initialisiert
    ''' </summary>
    ''' <param name="dataTable">Objekt DataTable</param>
    Public Sub New(ByVal dataTable As DataTable)
        m_dataTable = dataTable
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Funktion ersetzt im übergebenen String
    ''' die Datenbankplatzhalter durch die Inhalte
    ''' aus der Tabelle
    ''' </summary>
    ''' <param name="strToReplace">Zu Bearbeitender String</param>
    ''' <returns>Fertiggestellter String</returns>
    Function PlatzhalterErsetzen(strToReplace As String) As String
        ' Only the first row is used. With no table or no rows the text is returned unchanged.
        If Not m_dataTable Is Nothing AndAlso m_dataTable.Rows.Count > 0 Then
            For Each col As DataColumn In m_dataTable.Columns
                Dim words = col.ColumnName.Split(CType(".", Char))
                ' The placeholder is the part after the last dot in brackets, e.g. column "k.Name"
                ' fills "[Name]". Columns sharing that part fill it from the first one only.
                Dim strColumnName As String = "[" & words(UBound(words)) & "]"

                ' This check ignores case, but String.Replace matches case exactly, so a
                ' placeholder spelled differently from the column name stays.
                If InStr(strToReplace, strColumnName, CompareMethod.Text) > 0 Then
                    Dim strValue As String = UtilString.NZ(m_dataTable.Rows(0)(col.ColumnName))

                    If col.DataType Is GetType(DateTime) Then
                        Dim datValue As Date = UtilDate.NZ(strValue, DateSerial(1901, 12, 31))
                        ' A result equal to the fallback passed to UtilDate.NZ leaves strValue
                        ' unformatted.
                        If datValue <> DateSerial(1901, 12, 31) Then
                            strValue = Format(CDate(strValue), DatumFormat)
                        End If
                    End If

                    ' Replacements run in column order, so a value containing another column's
                    ' placeholder is filled by a later column.
                    strToReplace = strToReplace.Replace(strColumnName, strValue)
                End If
             Next

        End If

        Return strToReplace
    End Function
#End Region

#Region "Properties"
    ''' <summary>
    ''' Getter/Setter für Datentabelle
    ''' </summary>
    ''' <returns>Objekt Datatable</returns>
    Property DataTable() As DataTable
        Get
            Return m_dataTable
        End Get
        Set(ByVal value As DataTable)
            m_dataTable = value
        End Set
    End Property

#End Region

End Class
