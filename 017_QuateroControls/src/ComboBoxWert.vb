' Turns a semicolon-separated string of alternating values and display texts into combo box items,
' either as a list of ComboBoxWert pairs or as a DataTable with Value and Display columns. Both
' parsers follow the same pairing rule. The member-name constants match the property and column
' names, so either result can be bound by name. The typed Value properties convert the stored text
' on each read.
Imports Quatero.Basis.DatenTypen

Public Class ComboBoxWert

    Private m_Display As String
    ''' <summary>
    ''' Declared as String, so the constructor stores any value object as its text, and the typed
    ''' properties below convert that text back on every read.
    ''' </summary>
    Private m_Value As String

    Public Const DISPLAY_MEMBER As String = "Display"
    Public Const VALUE_MEMBER As String = "Value"
    Public Const VALUE_MEMBERINT As String = "ValueInt"
    Public Const VALUE_MEMBERBYTE As String = "ValueByte"
    Public Const VALUE_MEMBERDOUBLE As String = "ValueDouble"
    Public Const VALUE_MEMBERDATE As String = "ValueDate"

    Public Sub New(Display As String, Value As Object)
        Me.m_Display = Display
        Me.m_Value = Value
    End Sub

    ''' <summary>
    ''' Even positions hold values and odd positions hold display texts. A pair is emitted once both
    ''' are set, and then both are cleared. For "1;Eins;2;Zwei" this yields (1, Eins) and (2, Zwei).
    ''' For "1;;2;Zwei" the empty text at position 1 emits nothing, position 2 overwrites the value,
    ''' and only (2, Zwei) is kept. A trailing value without text is dropped, and an empty string
    ''' gives an empty list.
    ''' </summary>
    Public Shared Function GetComboBoxWerte(WerteListe As String) As ArrayList
        Dim WerteArray() As String
        Dim SchleifeInt As Integer
        Dim Liste As New ArrayList
        Dim entDisplay As String = ""
        Dim entValue As Object = Nothing

        WerteArray = WerteListe.Split(";")
        For SchleifeInt = 0 To WerteArray.Count - 1
            If SchleifeInt Mod 2 = 0 Then
                entValue = WerteArray(SchleifeInt)
            Else
                entDisplay = WerteArray(SchleifeInt)
            End If
            If entDisplay <> "" And entValue IsNot Nothing Then
                Liste.Add(New ComboBoxWert(entDisplay, entValue))
                entDisplay = ""
                entValue = Nothing
            End If
        Next

        Return Liste
    End Function

    ''' <summary>
    ''' Uses the same pairing as GetComboBoxWerte, but each pair becomes a row. The columns are
    ''' added untyped, so both hold the split strings.
    ''' </summary>
    Public Shared Function GetComboBoxDataTable(WerteListe As String) As DataTable
        Dim WerteArray() As String
        Dim SchleifeInt As Integer
        Dim Tabelle As New DataTable
        Dim Zeile As DataRow
        Dim entDisplay As String = ""
        Dim entValue As Object = Nothing

        Tabelle.Columns.Add(VALUE_MEMBER)
        Tabelle.Columns.Add(DISPLAY_MEMBER)

        WerteArray = WerteListe.Split(";")
        For SchleifeInt = 0 To WerteArray.Count - 1
            If SchleifeInt Mod 2 = 0 Then
                entValue = WerteArray(SchleifeInt)
            Else
                entDisplay = WerteArray(SchleifeInt)
            End If
            If entDisplay <> "" And entValue IsNot Nothing Then
                Zeile = Tabelle.NewRow
                Zeile(VALUE_MEMBER) = entValue
                Zeile(DISPLAY_MEMBER) = entDisplay
                Tabelle.Rows.Add(Zeile)
                entDisplay = ""
                entValue = Nothing
            End If
        Next

        Return Tabelle
    End Function

    ''' <summary>
    ''' Display
    ''' Der Anzeigetext der ComboBox
    ''' </summary>
    Public ReadOnly Property Display() As String
        Get
            Return Me.m_Display
        End Get
    End Property
    ''' <summary>
    ''' Value
    ''' Der Wert als Objekt (String, Integer, Byte, Date u.a.)
    ''' </summary>
    Public ReadOnly Property Value() As Object
        Get
            Return Me.m_Value
        End Get
    End Property
    Public ReadOnly Property ValueInt() As Integer
        Get
            Return CInt(Me.m_Value)
        End Get
    End Property
    Public ReadOnly Property ValueByte() As Byte
        Get
            Return CByte(Me.m_Value)
        End Get
    End Property
    Public ReadOnly Property ValueDouble() As Double
        Get
            Return CDbl(Me.m_Value)
        End Get
    End Property
    Public ReadOnly Property ValueDate() As Double
        Get
            Return CDbl(Me.m_Value)
        End Get
    End Property

End Class
