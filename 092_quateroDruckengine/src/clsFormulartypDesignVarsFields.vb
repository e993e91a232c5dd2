' Stores the description of one print form type in SQL tables, reloads it, and passes it to a List
' & Label design session. CreateDesignVariablen writes the form's title row and one row per column
' of a header DataSet (Datenbereich 1) and a detail DataSet (Datenbereich 2) into
' Druck_Formulartypen and its _Felder table. LoadFormtyp reads these rows back into three
' LLFeldSpeicher stores of clsVariableFeld entries: variables, fields, and fax numbers
' (Datenbereich 4). The design-mode methods walk those stores to add DataSet columns or to push
' typed values through IVariablenÜbergabe, then append the user-defined rows from
' Druck_Formulartypen_VarUserDef. Call LoadFormtyp, or a constructor that calls it, first, because
' it sets the form and template numbers those methods use. Option Compare Text makes every string
' = and <> in this file ignore case, for example the "Zeitmarke" test and the VorlagenBez change
' check.
Option Compare Text
Imports combit.ListLabel25
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.Datentypen


''' <summary>
''' Klasse beinhaltet die Formulartypen-Identifizierung und entsprechende Serialisierung/Deserialisierung in die bzw. aus der Datenbank
''' </summary>
Public Class clsFormulartypDesignVarsFields
    'Codierung der Formulartypen
    Public Enum evrovanFormularTyp
        'Formulare
        StatusBlankett = 10
        ''' <summary>
        ''' The values rise in steps of 10 and are stored directly as FormTypID. LoadFormtyp
        ''' converts the enum with CInt, so StatusAngebot selects the rows with FormTypID=20.
        ''' </summary>
        StatusAngebot = 20
        StatusMaterialBedarf = 30
        StatusAuftragBestätigung = 40
        StatusLieferschein = 50
        StatusAbschlagRechnung = 60
        StatusSchlußRechnung = 70
        StatusGutschrift = 80
        StatusBestellung = 90
        KleinteileRechung = 100
        KleinteileSammelRechnung = 110
        KleinteileWartungRechnung = 120
        StatusMahnung = 130
        KleinteileArbeitsAuftrag = 140
        KleinteileWartungsAuftrag = 150
    End Enum
    ''' <summary>
    ''' These are bit flags combined with Or. The three template bits add up to 1+2+4=7
    ''' (KeineEinschränkungen), and the three user-defined bits add up to 8+16+32=56.
    ''' </summary>
    Public Enum TypVorlagenBearbeitungsFlags As Integer
        VorlageLöschen = 1
        VorlageAnlegen = 2
        VorlageUmbenennen = 4
        VorlageUserDefLöschen = 8
        VorlageUserDefAnlegen = 16
        VorlageUserDefUmbenennen = 32
        'If only not all flags are set then something is allowed
        UserDefKeineEinschränkungen = VorlageUserDefLöschen Or VorlageUserDefAnlegen Or VorlageUserDefUmbenennen
        ''' <summary>
        ''' KeineEinschränkungen is the default for BearbeitungsFlags. It is also the fallback when
        ''' the database Flags column holds Null.
        ''' </summary>
        KeineEinschränkungen = VorlageLöschen Or VorlageAnlegen Or VorlageUmbenennen
    End Enum
    ''' <summary>
    ''' Holds one variable or field: its name, its type, the text it shows in design mode, its
    ''' default as text, its placeholder, and flags that decide where it is offered.
    ''' </summary>
    Class clsVariableFeld
        Public Name As String
        'text of the field in the design version
        Public DesignWert As String
        ''' <summary>
        ''' The default is always kept as text, and DefaultWert converts it according to LLTyp when
        ''' asked. Add fills it with "0" for numeric or boolean entries and with the text of
        ''' 01.01.1900 for date entries when no default is given.
        ''' </summary>
        Public DefaultWertString As String
        Public FürDateinameErzeugung As Boolean
        'can the variable value chosen as string token in the text
        Public FürTextWählbar As Boolean
        'is the vairable value available in the data design
        Public FürFormGestaltung As Boolean = True
        ''' <summary>
        ''' This is the token users type into texts. Add builds it as "[" + Name + "]" when the
        ''' caller passes an empty string, so the name Kunde gives "[Kunde]".
        ''' </summary>
        Public Platzhalter As String
        Public LLTyp As LlFieldType
        ''' <summary>
        ''' Holds the runtime value that Replace substitutes for the placeholder. If it is never
        ''' set, CStr turns Nothing into an empty string there.
        ''' </summary>
        Private objValue As Object
        Public Property Value() As Object
            Get
                Value = objValue
            End Get
            Set(ByVal value As Object)
                objValue = value
            End Set
        End Property
        'Shall this column or row be visible in the data entry
        Public Property InListUndLabelAnzeigen As Boolean
        ''' <summary>
        ''' Converts DefaultWertString to the CLR type that matches LLTyp. For example, "0" with
        ''' Numeric gives 0.0 and "True" with Boolean gives True. Text that does not convert makes
        ''' CDbl, CDate or CBool raise an InvalidCastException, because this method has no check of
        ''' its own.
        ''' </summary>
        Public Function DefaultWert() As Object
            If LLTyp = LlFieldType.Numeric Then
                Return CDbl(DefaultWertString)
            ElseIf LLTyp = LlFieldType.Date Or LLTyp = LlFieldType.Date_OLE Then
                Return CDate(DefaultWertString)
            ElseIf LLTyp = LlFieldType.Boolean Then
                Return CBool(DefaultWertString)
            Else
                Return DefaultWertString
            End If
        End Function
    End Class


    ''' <summary>
    ''' Keeps variables in a VB Collection keyed by name. It is enumerable and implements
    ''' IVariablenÜbergabe, so the design-mode methods can also fill it directly through
    ''' SetVariable.
    ''' </summary>
    Class LLFeldSpeicher
        Implements System.Collections.IEnumerator
        Implements System.Collections.IEnumerable
        Implements IVariablenÜbergabe
        ''' <summary>
        ''' This enumeration cursor is one instance field shared by every For Each over this store,
        ''' because GetEnumerator returns the store itself. Starting from 0, MoveNext moves it
        ''' through 1..Count, which matches the 1-based Collection.
        ''' </summary>
        Private m_intCurFeld As Integer = 0
        Dim objCol As New Collection
        Public Sub Clear()
            ' Replacing the Collection drops all entries at once. The enumeration cursor is left
            ' unchanged.
            objCol = New Collection
        End Sub
        Public Function Count() As Integer
            Return objCol.Count
        End Function
        ''' <summary>
        ''' The single value serves as both the design text and the default text. For example,
        ''' Add("Menge", "5", Numeric) stores "5" in both.
        ''' </summary>
        Sub Add(ByVal Name As String, ByVal Wert As String, ByVal LLTyp As LlFieldType)
            Add(Name, Wert, Wert, LLTyp)
        End Sub
        ''' <summary>
        ''' Omitted design and default texts start empty. The placeholder becomes "[Name]", and the
        ''' entry is shown, selectable in texts and usable for file names.
        ''' </summary>
        Sub Add(ByVal Name As String, Optional ByVal DesignWert As String = "", Optional ByVal DefaultWert As String = "", Optional ByVal LLTyp As LlFieldType = LlFieldType.Text)
            Add(Name, DesignWert, DefaultWert, LLTyp, "[" + Name + "]", True, True, True)
        End Sub
        Sub Add(ByVal Name As String, ByVal DesignWert As String, ByVal DefaultWert As String, ByVal LLTyp As LlFieldType, ByVal Platzhalter As String)
            Add(Name, DesignWert, DefaultWert, LLTyp, Platzhalter, True, True, True)
        End Sub
        ''' <summary>
        ''' This overload fixes InListUndLabelAnzeigen to True and forwards every other argument
        ''' unchanged to the full overload.
        ''' </summary>
        Sub Add(ByVal Name As String, ByVal DesignWert As String, ByVal DefaultWert As String, ByVal LLTyp As LlFieldType, ByVal Platzhalter As String, ByVal PlatzhalterWählbar As Boolean, ByVal FürDateinameErzeugung As Boolean)
            Add(Name, DesignWert, DefaultWert, LLTyp, Platzhalter, True, PlatzhalterWählbar, FürDateinameErzeugung)
        End Sub
        ''' <summary>
        ''' All other Add overloads and all SetVariable overloads end here. This method normalises
        ''' the placeholder and the default, then stores the entry under its name.
        ''' </summary>
        Sub Add(ByVal Name As String, ByVal DesignWert As String, ByVal DefaultWert As String, ByVal LLTyp As LlFieldType, ByVal Platzhalter As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal FürDateinameErzeugung As Boolean)
            Dim objVar As New clsVariableFeld
            If Platzhalter = "" Then Platzhalter = "[" + Name + "]"
            objVar.Name = Name
            objVar.DesignWert = DesignWert
            objVar.InListUndLabelAnzeigen = InListUndLabelAnzeigen
            objVar.FürDateinameErzeugung = FürDateinameErzeugung
            objVar.FürTextWählbar = PlatzhalterWählbar
            ' Numeric and boolean entries get "0" as their default when none is given, so
            ' DefaultWert and the outer GetDefaultWert methods can convert it without failing.
            If LLTyp = LlFieldType.Numeric Or LLTyp = LlFieldType.Boolean Then
                If DefaultWert = "" Then
                    objVar.DefaultWertString = CStr(0)
                Else
                    objVar.DefaultWertString = DefaultWert
                End If
            ElseIf LLTyp = LlFieldType.Date Or LLTyp = LlFieldType.Date_OLE Then
                If DefaultWert = "" Then
                    ' The text is produced by converting and then re-stringifying the date, so its
                    ' format follows the current culture's date format.
                    objVar.DefaultWertString = CStr(CDate("01.01.1900"))
                Else
                    objVar.DefaultWertString = DefaultWert
                End If
            Else
                objVar.DefaultWertString = DefaultWert
            End If
            objVar.LLTyp = LLTyp
            objVar.Platzhalter = Platzhalter
            Try
                ' A second Add with the same name replaces the first entry, so the latest
                ' definition wins and moves to the end of the iteration order. Collection keys
                ' ignore case, so "Kunde" and "KUNDE" count as one entry.
                If objCol.Contains(Name) Then
                    objCol.Remove(Name)
                End If
                ' Any exception from the Collection, for example a Nothing key, is swallowed, and
                ' that entry is simply not stored.
                objCol.Add(objVar, Name)
            Catch ex As Exception
            End Try
        End Sub
        ''' <summary>
        ''' When the name is absent, the function result is never assigned, so the caller receives
        ''' Nothing. Field_GetDefaultWert(DataColumn) relies on this.
        ''' </summary>
        Function Item(ByVal Name As String) As clsVariableFeld
            Try
                If objCol.Contains(Name) Then
                    Item = CType(objCol.Item(Name), clsVariableFeld)
                End If
            Catch ex As Exception
            End Try
        End Function
        ''' <summary>
        ''' Collection positions start at 1. GetFelderFürDesignmodus and GetVariablenFürDesignModus
        ''' therefore loop from 1 to Count when reading by index.
        ''' </summary>
        Function Item(ByVal Index As Integer) As clsVariableFeld
            If Contains(Index) Then
                Item = CType(objCol.Item(Index), clsVariableFeld)
            Else
                Return Nothing
            End If
        End Function
        Public Function Contains(ByVal Name As String) As Boolean
            Contains = objCol.Contains(Name)
        End Function
        Function Contains(ByVal I As Integer) As Boolean
            ' This compares only against Count. For example, with three entries, 3 passes and 4
            ' fails.
            Contains = objCol.Count >= I
        End Function
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me
        End Function

        Public ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return CType(objCol.Item(m_intCurFeld), Object)
            End Get
        End Property

        ''' <summary>
        ''' The cursor moves up only while it is below Count. With two entries, calls starting from
        ''' 0 return True, True and then False, and Current gives items 1 and 2.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            If m_intCurFeld < objCol.Count And objCol.Count > 0 Then
                m_intCurFeld += 1
                Return True
            Else
                Return False
            End If

        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            m_intCurFeld = -1
        End Sub
        ''' <summary>
        ''' This uses square brackets as placeholder delimiters, the same form that Add builds by
        ''' default.
        ''' </summary>
        Function Replace(ByVal S As String) As Object
            Return Replace(S, "[", "]")
        End Function
        ''' <summary>
        ''' Each stored name, wrapped in the given delimiters, is replaced by the text of its Value,
        ''' in insertion order. For example, "Nr [Auftrag]" with Auftrag.Value=17 becomes "Nr 17".
        ''' String.Replace matches exactly, so Option Compare Text does not make it ignore case
        ''' here.
        ''' </summary>
        Function Replace(ByVal S As String, ByVal PlatzhalterKennungAnfang As String, ByVal PlatzhalterKennungEnde As String) As String
            Dim strText As String
            Dim I As Integer
            Dim objVar As clsVariableFeld

            strText = S
            For I = 1 To objCol.Count
                objVar = CType(objCol.Item(I), clsVariableFeld)
                strText = strText.Replace(PlatzhalterKennungAnfang + objVar.Name + PlatzhalterKennungEnde, CStr(objVar.Value))
            Next
            Return strText
        End Function
        ''' <summary>
        ''' Starts a fresh Collection so that a new set of variables can be pushed in through the
        ''' SetVariable overloads.
        ''' </summary>
        Sub InitVariablen() Implements IVariablenÜbergabe.InitVariablen
            objCol = New Collection
        End Sub

        ''' <summary>
        ''' The caller reads this flag in GetVariablenFürDesignModus to offer only the variables
        ''' marked for file-name building.
        ''' </summary>
        Public Property VariablenFürDateinameerzeugung As Boolean Implements IVariablenÜbergabe.VariablenFürDateinameerzeugung

        ''' <summary>
        ''' The five-argument overloads store the value's text as the design text and leave the
        ''' default empty, so Add supplies the default for the type. For example, Wert=True gives
        ''' DesignWert "True" and default "0".
        ''' </summary>
        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Boolean, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, CStr(Wert), "", LlFieldType.Boolean, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As DateTime, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, CStr(Wert), "", LlFieldType.Date_OLE, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Double, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, CStr(Wert), "", LlFieldType.Numeric, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Integer, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, CStr(Wert), "", LlFieldType.Numeric, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, Wert, "", LlFieldType.Text, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        ''' <summary>
        ''' An image has no text form, so the design text is stored empty and only the Drawing type
        ''' and the flags are kept.
        ''' </summary>
        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As System.Drawing.Image, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, "", "", LlFieldType.Drawing, PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        ''' <summary>
        ''' The six-argument overloads also carry InListUndLabelAnzeigen. The True/False value is
        ''' converted to text and stored as the design text.
        ''' </summary>
        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Boolean, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, CStr(Wert), "", LlFieldType.Boolean, PlatzhalterFürText, InListUndLabelAnzeigen, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        ''' <summary>
        ''' This overload and the following six-argument overloads store an empty design text. Only
        ''' the name, type, placeholder and flags of the argument are recorded.
        ''' </summary>
        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As DateTime, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, "", "", LlFieldType.Date_OLE, PlatzhalterFürText, InListUndLabelAnzeigen, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Double, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, "", "", LlFieldType.Numeric, PlatzhalterFürText, InListUndLabelAnzeigen, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Integer, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, "", "", LlFieldType.Numeric, PlatzhalterFürText, InListUndLabelAnzeigen, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, "", "", LlFieldType.Text, PlatzhalterFürText, InListUndLabelAnzeigen, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        Sub SetVariable(ByVal VariablenName As String, ByVal Wert As System.Drawing.Image, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
            Add(VariablenName, "", "", LlFieldType.Drawing, PlatzhalterFürText, InListUndLabelAnzeigen, PlatzhalterWählbar, PlatzhalterFürDateiname)
        End Sub

        Public Sub SetVariableMitEingabe(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean, ByVal DefaultEingabeWert As String, ByVal PlatzhalterAbschluß As String) Implements IVariablenÜbergabe.SetVariableMitEingabe

        End Sub

        Public Sub SetHilfetext(Varname As String, Hilfetext As String) Implements IVariablenÜbergabe.SetHilfetext

        End Sub

        ''' <summary>
        ''' GetVariablenFürDesignModus checks this flag when the file-name flag is off. When it is
        ''' set, every variable is offered, not only the selectable ones.
        ''' </summary>
        Public Property VariablenFürFormGestaltung As Boolean Implements IVariablenÜbergabe.VariablenFürFormGestaltung
        ''' <summary>
        ''' Reports every name as used.
        ''' </summary>
        Public Function VariableUsed(Name As String) As Boolean Implements IVariablenÜbergabe.VariableUsed
            Return True
        End Function
    End Class
    ''' <summary>
    ''' Set by LoadFormtyp, even when loading fails. The user-defined variable lookups use it as
    ''' FormStatus.
    ''' </summary>
    Friend intFormNr As Integer
    ''' <summary>
    ''' Set together with intFormNr. The user-defined variable lookups use it as VorlageNr.
    ''' </summary>
    Friend intVorlageNr As Integer
    Friend strFormBezeichnung As String
    ''' <summary>
    ''' LoadFormtyp overwrites this from the Flags column, but only when the table has that column.
    ''' </summary>
    Public BearbeitungsFlags As TypVorlagenBearbeitungsFlags = TypVorlagenBearbeitungsFlags.KeineEinschränkungen
    ''' <summary>
    ''' Holds the header variables (Datenbereich 1). It is Nothing after a loading constructor whose
    ''' form has no stored field rows.
    ''' </summary>
    Public DataVariablen As LLFeldSpeicher
    ''' <summary>
    ''' Holds the detail fields (Datenbereich 2). It is Nothing in the same cases as DataVariablen.
    ''' </summary>
    Public DataFelder As LLFeldSpeicher
    ''' <summary>
    ''' Holds the fax-number variables (Datenbereich 4).
    ''' </summary>
    Public DataVariablenFaxnummern As LLFeldSpeicher

    ''' <summary>
    ''' Creates empty stores only for the flags that are set. The other stores keep their current
    ''' contents, or Nothing.
    ''' </summary>
    Sub Init(ByVal InitVars As Boolean, ByVal InitFields As Boolean, ByVal InitFaxNummern As Boolean)
        If InitVars Then
            DataVariablen = New LLFeldSpeicher
        End If
        If InitFields Then
            DataFelder = New LLFeldSpeicher
        End If
        If InitFaxNummern Then
            DataVariablenFaxnummern = New LLFeldSpeicher
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when the field is unknown. It returns Text when the lookup throws, for example
    ''' when DataFelder is Nothing.
    ''' </summary>
    Public Function Field_DesignType(ByVal FeldName As String) As LlFieldType
        Try
            If DataFelder.Contains(FeldName) Then
                Dim objVar As clsVariableFeld = DataFelder.Item(FeldName)
                Return objVar.LLTyp
            Else
                Return 0
            End If
        Catch ex As Exception
            Return LlFieldType.Text
        End Try
    End Function
    ''' <summary>
    ''' Gives a fill value for a DataTable column. A stored definition wins; otherwise the value
    ''' follows the column's CLR type. For example, an Int32 column without a definition gives 0,
    ''' and a Date column gives 1900-01-01.
    ''' </summary>
    Function Field_GetDefaultWert(ByVal Feld As DataColumn) As Object
        ' A form type without stored fields (LoadFormtyp leaves DataFelder Nothing) has no definition either.
        Dim objVar As clsVariableFeld = If(DataFelder Is Nothing, Nothing, DataFelder.Item(Feld.ColumnName))
        If objVar Is Nothing Then
            Select Case Feld.DataType
                ' Integer types and Single all get the integer 0. Types not listed, such as
                ' Decimal, fall through to Case Else and get an empty string.
                Case GetType(Byte), GetType(Short), GetType(Integer), GetType(Long), GetType(UShort), GetType(UInteger), GetType(ULong), GetType(SByte), GetType(Single)
                    Return 0
                Case GetType(Double)
                    Return 0.0
                Case GetType(String)
                    Return ""
                Case GetType(Date)
                    Return #1/1/1900#
                Case GetType(Boolean)
                    Return False
                Case Else
                    Return ""
            End Select
        Else
            ' The definition exists, so the name overload's conversion by LLTyp applies, not the
            ' column's CLR type.
            Return Field_GetDefaultWert(Feld.ColumnName)
        End If
    End Function
    ''' <summary>
    ''' Assumes the field exists. There is no guard, so an unknown name or a Nothing DataFelder
    ''' raises a NullReferenceException instead of returning a fallback.
    ''' </summary>
    Public Function Field_GetDefaultWert(ByVal FeldName As String) As Object
        Dim objVar As clsVariableFeld = DataFelder.Item(FeldName)
        Select Case objVar.LLTyp
            Case LlFieldType.Date, LlFieldType.Date_OLE
                ' Text that is not a date gives 01.01.1900 instead of an error. For example, an
                ' empty DesignWert default from a loaded row has already been set to that date by
                ' Add.
                If IsDate(objVar.DefaultWertString) Then
                    Return CDate(objVar.DefaultWertString)
                Else
                    Return CDate("01.01.1900")
                End If
            Case LlFieldType.Numeric
                ' Text that is not numeric gives 0, so "abc" results in 0 and not an exception.
                If IsNumeric(objVar.DefaultWertString) Then
                    Return CDbl(objVar.DefaultWertString)
                Else
                    Return 0
                End If
            Case Else
                'Default behavoir for strings ende yes no fields
                Return objVar.DefaultWertString
        End Select
    End Function
    ''' <summary>
    ''' Same conversion as Field_GetDefaultWert, applied to the variables. Any failure, including an
    ''' unknown name or a Nothing store, returns an empty string.
    ''' </summary>
    Public Function Variable_GetDefaultWert(ByVal VarName As String) As Object
        Try
            Dim objVar As clsVariableFeld = DataVariablen.Item(VarName)
            Select Case objVar.LLTyp
                Case LlFieldType.Date, LlFieldType.Date_OLE
                    If IsDate(objVar.DefaultWertString) Then
                        Variable_GetDefaultWert = CDate(objVar.DefaultWertString)
                    Else
                        Variable_GetDefaultWert = CDate("01.01.1900")
                    End If
                Case LlFieldType.Numeric
                    If IsNumeric(objVar.DefaultWertString) Then
                        Variable_GetDefaultWert = CDbl(objVar.DefaultWertString)
                    Else
                        Variable_GetDefaultWert = 0
                    End If
                Case Else
                    Variable_GetDefaultWert = objVar.DefaultWertString
            End Select
        Catch ex As Exception
            Variable_GetDefaultWert = ""
        End Try
    End Function
    ''' <summary>
    ''' An unknown name makes Item return Nothing. The member access then throws, and the Catch
    ''' reports Text.
    ''' </summary>
    Public Function VariableLLTyp(ByVal VarName As String) As LlFieldType
        Try
            Dim objVar As clsVariableFeld = DataVariablen.Item(VarName)
            VariableLLTyp = objVar.LLTyp
        Catch ex As Exception
            VariableLLTyp = LlFieldType.Text
        End Try
    End Function
    ''' <summary>
    ''' Registers a form type in one call. It first writes the definition rows, then makes sure the
    ''' template and printer-tray rows exist.
    ''' </summary>
    Public Shared Sub CreateFormularTyp(ByVal Con As SqlConnection, _
                                        ByVal FormNummer As Integer, _
                                        ByVal VorlageNr As Integer, _
                                        ByVal BerichtArt As Integer, _
                                        ByVal FormatDatei As String, _
                                        ByVal FormBezeichnung As String, _
                                        ByVal Beschreibung As String, _
                                        ByVal VorlagenBez As String, _
                                        ByVal KopfDaten As DataSet, _
                                        ByVal DetailDaten As DataSet, _
                                        ByVal VariablenFürDateinameErzeugung() As String, _
                                        Optional ByVal Flags As quatero.Druckengine.clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags = TypVorlagenBearbeitungsFlags.KeineEinschränkungen, _
                                        Optional ByVal DesignVariablenNeuSpeichern As Boolean = True)

        Dim cmd As New SqlCommand
        Dim Erfassung_Ds As DataSet = New DataSet

        ' Form numbers must fit in four digits. A larger number only shows a message box and
        ' returns before any database work is done.
        If FormNummer >= 10000 Then
            MsgBox("Achtung die Formularnummer darf maximal 9999 betragen!")
            Exit Sub
        End If

        'Hauptstrings etc festlegen
        evrovanDruckengine.SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
        CreateDesignVariablen(Con, _
                              FormNummer, _
                              FormBezeichnung, _
                              Beschreibung, _
                              KopfDaten, _
                              DetailDaten, _
                              "Druck_Formulartypen", _
                              VariablenFürDateinameErzeugung, _
                              Flags <> 0, quatero.Druckengine.clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.KeineEinschränkungen)
        ' The template description is rewritten only when the form type is given restrictions,
        ' meaning any Flags other than KeineEinschränkungen.
        SchachtUndFormEinstellungenPruefen(BerichtArt, FormNummer, VorlageNr, FormatDatei, VorlagenBez, Flags <> quatero.Druckengine.clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.KeineEinschränkungen)
    End Sub
    ''' <summary>
    ''' Creates the template row and the default tray rows when none exist for the pair of form
    ''' number and template number. It never deletes existing rows.
    ''' </summary>
    Public Shared Sub SchachtUndFormEinstellungenPruefen(ByVal Berichtart As Integer, ByVal FormNummer As Integer, VorlageNr As Integer, ByVal FormatDatei As String, ByVal VorlagenBez As String, Optional ByVal VorlagenBezPruefen As Boolean = False)

        Dim objCmd As New SqlCommand
        objCmd.Connection = SqlConnect.GetSqlCon
        objCmd.CommandType = CommandType.Text
        Dim tbl As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
        Dim tblFormularschacht As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable
        Using adp As New quatero.Druckengine.tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
            tbl = adp.GetDataByFormVorlageNr(FormNummer, VorlageNr)
        End Using
        Using adp As New quatero.Druckengine.tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter
            tblFormularschacht = adp.GetDataByFormNrVorlageNr(FormNummer, VorlageNr)
        End Using
        If tbl.Rows.Count = 0 Then
            'In diesem Fall erhalten die neuen Formulare für die Anzeige untereinander eine fortlaufende Nummer
            'Die Werte für Formstatus und Vorlagennummer verhalten sich also genauso wie bei den alten Datensätzen siehe Dokumentation
            objCmd.CommandText = "INSERT INTO Auftrag_Formular_Neu(FormNummer,FormStatus,BerichtArt,FormatDatei,VorlagenBez)" + _
                                    "Values(" + CStr(VorlageNr) + "," + CStr(FormNummer) + "," + CStr(Berichtart) + ",'" + FormatDatei.Replace("'", "''") + "','" + VorlagenBez.Replace("'", "''") + "')"
            objCmd.ExecuteNonQuery()
        Else
            Dim Row As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow
            Row = tbl.Rows(0)
            ' Because of Option Compare Text, a description that differs only in upper or lower
            ' case counts as unchanged and is not saved.
            If VorlagenBezPruefen AndAlso Row.VorlagenBez <> VorlagenBez Then
                Row.VorlagenBez = VorlagenBez
                Using adp As New quatero.Druckengine.tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
                    adp.Update(tbl)
                End Using
            End If
        End If
        'format bindet den Schacht so einstellen das immer der letzte Schacht
        'dasselbe Formular druckt
        If tblFormularschacht.Rows.Count = 0 Then
            ' Two rows are written with the same command and reused parameters. The first covers
            ' page 1 only, and the second covers pages 2 to 9999. Both cover copies 1 to 99 and
            ' use the '$GLOBAL$' computer name and the 'Standard' printer and tray.
            objCmd.CommandText = "INSERT INTO Auftrag_Formular_Druckerschacht_Neu(RechnerName,FormNummer,FormStatus,VonExemplar,BisExemplar,VonSeite,BisSeite,Drucker,SchachtText,SchachtNr,LetzteSeiteZuerst)" + _
                                            "VALUES('$GLOBAL$'," + CStr(VorlageNr) + "," + CStr(FormNummer) + ",1,99,@VonSeite,@BisSeite,'Standard','Standard',0,0)"
            objCmd.Parameters.Add("@VonSeite", SqlDbType.Int)
            objCmd.Parameters.Add("@BisSeite", SqlDbType.Int)
            'Für die Erste Seite
            objCmd.Parameters("@VonSeite").Value = 1
            objCmd.Parameters("@BisSeite").Value = 1
            objCmd.ExecuteNonQuery()
            'Für die folgenden Seiten
            objCmd.Parameters("@VonSeite").Value = 2
            objCmd.Parameters("@BisSeite").Value = 9999
            objCmd.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' This function creates the new variable definition if they does not exists
    ''' </summary>
    Public Shared Sub CreateDesignVariablen(ByVal Con As SqlConnection,
                                            ByVal FormNummer As Integer,
                                            ByVal FormBezeichnung As String,
                                            ByVal Beschreibung As String,
                                            ByVal KopfDaten As DataSet,
                                            ByVal DetailDaten As DataSet,
                                            ByVal TabPrefixTabelle As String,
                                            ByVal VariablenFürDateinameErzeugung() As String,
                                            Optional ByVal DesignVariablenNeuSpeichern As Boolean = True,
                                            Optional ByVal Flags As quatero.Druckengine.clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags = TypVorlagenBearbeitungsFlags.KeineEinschränkungen)
        ' Writes the form type's title row first, then rebuilds the rows in the _Felder table from
        ' the first row of each DataSet. Reads use SqlConnect.GetSqlConNeu, and writes go through
        ' Con.
        Dim objCmd As New SqlCommand
        'Erfassung abfragen
        Dim tmpDS As DataSet = New DataSet
        Dim col As DataColumn
        'Felder aus dem Kopfdatensatz übertragen
        Dim KopfRow As DataRow = Nothing
        objCmd.Connection = Con
        objCmd.CommandType = CommandType.Text

        'Prüfen, ob es überhaupt den neuen Formulartyp schon gibt.Wenn nicht Einfügen

        tmpDS = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM " + TabPrefixTabelle + " WHERE FormTypID=" + CStr(FormNummer))
        If tmpDS.Tables(0).Rows.Count = 0 Then
            'Einfügen mit FormNummer und Bezeichner und Beschreibung
            Try
                If tmpDS.Tables(0).Columns.Contains("Flags") Then
                    objCmd.CommandText = "INSERT INTO " + TabPrefixTabelle + "(FormTypID,Bezeichnung,Beschreibung,Flags) VALUES(" + CStr(FormNummer) + ",@Bez,@Bes," + CStr(Flags) + ")"
                Else
                    objCmd.CommandText = "INSERT INTO " + TabPrefixTabelle + "(FormTypID,Bezeichnung,Beschreibung) VALUES(" + CStr(FormNummer) + ",@Bez,@Bes)"
                End If
            Catch ex As Exception
            End Try
        Else
            If tmpDS.Tables(0).Columns.Contains("Flags") Then
                objCmd.CommandText = "UPDATE " + TabPrefixTabelle + " SET Bezeichnung=@Bez,Beschreibung=@Bes,Flags=" + CStr(Flags) + " WHERE FormTypID=" + CStr(FormNummer)
            Else
                objCmd.CommandText = "UPDATE " + TabPrefixTabelle + " SET Bezeichnung=@Bez,Beschreibung=@Bes WHERE FormTypID=" + CStr(FormNummer)
            End If

        End If
        ' The title and description are sent as parameters. Only the numeric form number and the
        ' flags are placed directly into the SQL text.
        objCmd.Parameters.Add("@Bez", SqlDbType.VarChar, 50)
        objCmd.Parameters.Add("@Bes", SqlDbType.Text)
        objCmd.Parameters("@Bez").Value = FormBezeichnung
        objCmd.Parameters("@Bes").Value = Beschreibung
        objCmd.ExecuteNonQuery()

        'Wenn bereits Variablen zu dem Formulartypen exisiteneren, dann keine neuen Variablen anfügen
        'Eine Ausnahme davon ist, wenn Feldersatz neu geschrieben wird, dann gerade umgekehrt,
        'da ja neue Variablen hinzugefügt werden können
        tmpDS = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM " + TabPrefixTabelle + "_Felder WHERE FormTypID=" + CStr(FormNummer))
        ' Existing _Felder rows are kept unless none exist or a rewrite is requested. A rewrite
        ' deletes all rows of this form type and inserts them again, so columns that were dropped
        ' from the DataSets disappear.
        If tmpDS.Tables(0).Rows.Count = 0 OrElse DesignVariablenNeuSpeichern Then
            'Felder schreiben zuerst etwaige vorhandene Felder löschen und als neue Variable einfügen
            objCmd.CommandText = "DELETE FROM " + TabPrefixTabelle + "_Felder WHERE FormTypID=" + CStr(FormNummer)
            objCmd.ExecuteNonQuery()

            objCmd.CommandText = "INSERT INTO " + TabPrefixTabelle + "_Felder(FormTypID,Datenbereich,Feldname,Datentyp,DesignWert,FürDateinameErzeugung)" + _
                                "VALUES (" + CStr(FormNummer) + ",@Datenbereich,@Feldname,@Datentyp,@DesignWert,@FürDateinameErzeugung)"
            With objCmd.Parameters
                .Add("@Datenbereich", SqlDbType.TinyInt)
                .Add("@Feldname", SqlDbType.VarChar, 50)
                .Add("@Datentyp", SqlDbType.Int)
                .Add("@DesignWert", SqlDbType.VarChar, 150)
                .Add("@FürDateinameErzeugung", SqlDbType.Bit)
            End With
            If Not IsNothing(KopfDaten) AndAlso KopfDaten.Tables(0).Rows.Count > 0 Then
                KopfRow = CType(KopfDaten.Tables(0).Rows(0), DataRow)
                ' Header columns are stored as Datenbereich 1, which LoadFormtyp loads into
                ' DataVariablen.
                objCmd.Parameters("@Datenbereich").Value = 1
                For Each col In KopfDaten.Tables(0).Columns
                    ' The Zeitmarke column is never stored as a variable or field.
                    If col.ColumnName <> "Zeitmarke" Then
                        With objCmd.Parameters
                            .Item("@Feldname").Value = col.ColumnName
                            .Item("@Datentyp").Value = DBDatentypToLLDatenTyp(col)
                            ' The first row's value becomes the design sample, cut to 150
                            ' characters to fit the VarChar(150) parameter.
                            .Item("@Designwert").Value = Left(KopfRow.Item(col.ColumnName).ToString, 150)
                            ' An empty name list marks every header column for file-name building.
                            ' Otherwise only columns named in the list are marked. For example,
                            ' {"KundenNr"} marks only KundenNr, compared without regard to case.
                            .Item("@FürDateinameErzeugung").Value = (UBound(VariablenFürDateinameErzeugung) = -1)
                            For Each VarName In VariablenFürDateinameErzeugung
                                If VarName = col.ColumnName Then
                                    .Item("@FürDateinameErzeugung").Value = True
                                    Exit For
                                End If
                            Next
                        End With
                        objCmd.ExecuteNonQuery()
                    End If
                Next
            End If
            If Not IsNothing(DetailDaten) AndAlso DetailDaten.Tables(0).Rows.Count > 0 Then
                KopfRow = DetailDaten.Tables(0).Rows(0)
                ' Detail columns are stored as Datenbereich 2, which LoadFormtyp loads into
                ' DataFelder.
                objCmd.Parameters("@Datenbereich").Value = 2
                For Each col In DetailDaten.Tables(0).Columns
                    If col.ColumnName <> "Zeitmarke" Then
                        With objCmd.Parameters
                            .Item("@Feldname").Value = col.ColumnName
                            .Item("@Datentyp").Value = DBDatentypToLLDatenTyp(col)
                            .Item("@Designwert").Value = Left(KopfRow.Item(col.ColumnName).ToString, 150)
                        End With
                        objCmd.ExecuteNonQuery()
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the live store, not a copy, so changes made by the caller affect this instance.
    ''' </summary>
    Public Function GetDesignVariablen() As LLFeldSpeicher
        Return (DataVariablen)
    End Function
    Public Function GetDesignFelder() As LLFeldSpeicher
        GetDesignFelder = DataFelder
    End Function
    Public Overridable Function LoadFormtyp(ByVal FormNr As evrovanFormularTyp, ByVal VorlageNr As Integer) As Boolean
        Return LoadFormtyp(FormNr, VorlageNr, "Druck_Formulartypen")
    End Function
    ''' <summary>
    ''' Reads the title row and the _Felder rows in one two-statement batch, using its own
    ''' connection. It returns True only when both the form type and at least one field row exist.
    ''' </summary>
    Public Overridable Function LoadFormtyp(ByVal FormNr As evrovanFormularTyp, ByVal VorlageNr As Integer, ByVal TabPrefixTabelle As String) As Boolean
        Dim ds As New DataSet
        Dim row As DataRow
        Dim con As SqlConnection = New SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
        Dim objFeldSpeicher As LLFeldSpeicher
        con.Open()
        intFormNr = FormNr
        intVorlageNr = VorlageNr
        ' The first SELECT lands in ds.Tables(0) and the second in ds.Tables(1). The code below
        ' relies on that order.
        ds = SqlConnect.OpenDataset(con, "SELECT * FROM " + TabPrefixTabelle + " WHERE FormTypID=" + CStr(CInt(FormNr)) + ";SELECT * FROM " + TabPrefixTabelle + "_Felder WHERE FormTypID=" + CStr(CInt(FormNr)))
        If ds.Tables(0).Rows.Count > 0 Then
            row = ds.Tables(0).Rows(0)
            strFormBezeichnung = row.Item("Bezeichnung")
            ' A Null Flags value falls back to KeineEinschränkungen.
            If ds.Tables(0).Columns.Contains("Flags") Then BearbeitungsFlags = CType(Quatero.Basis.Datentypen.UtilInt.NZ(row("Flags"), CInt(TypVorlagenBearbeitungsFlags.KeineEinschränkungen)), TypVorlagenBearbeitungsFlags)
            If ds.Tables(1).Rows.Count > 0 Then
                ' The stores are replaced only here. When there are no field rows, they keep their
                ' previous state, which is Nothing for the loading constructors.
                DataVariablen = New LLFeldSpeicher
                DataFelder = New LLFeldSpeicher
                DataVariablenFaxnummern = New LLFeldSpeicher
                objFeldSpeicher = Nothing
                For Each row In ds.Tables(1).Rows
                    ' Datenbereich selects the target store: 1 for variables, 2 for fields and 4
                    ' for fax numbers.
                    If row.Item("Datenbereich") = 1 Then
                        objFeldSpeicher = DataVariablen
                    ElseIf row.Item("Datenbereich") = 2 Then
                        objFeldSpeicher = DataFelder
                    ElseIf row.Item("Datenbereich") = 4 Then
                        objFeldSpeicher = DataVariablenFaxnummern
                    End If
                    ' The empty default and empty placeholder let Add apply the type-based default
                    ' and "[Feldname]". Every loaded entry is shown and selectable.
                    objFeldSpeicher.Add(CStr(row.Item("Feldname")), CStr(row.Item("Designwert").ToString), "", CType(row.Item("Datentyp"), LlFieldType), "", True, CBool(row("FürDateinameErzeugung")))
                Next
                ds.Clear()
                LoadFormtyp = True
            Else
                LoadFormtyp = False
            End If
        Else
            LoadFormtyp = False
        End If
        ds = Nothing
        con.Close()
    End Function
    ''' <summary>
    ''' prepares the output to the LL object during designmode
    ''' </summary>
    Public Overridable Sub GetFelderFürDesignmodus(ByVal Dest As clsDruckDatenEmpfänger)
        ' Each field's design text is converted to the value type of its LLTyp before being handed
        ' to the receiver, so the designer sees typed sample data.
        Dim LLData As LLFeldSpeicher = Me.GetDesignFelder
        If LLData IsNot Nothing Then
            Dim cnt As Integer = LLData.Count
            Dim I As Integer
            Dim objVar As clsVariableFeld
            ' Reads by 1-based index, not with For Each, so the store's shared enumeration cursor
            ' is not used.
            For I = 1 To cnt
                objVar = LLData.Item(I)
                With Dest
                    .SetField(objVar.Name, modDruckengine.ConvertLLStringToProperTyp(objVar.DesignWert, objVar.LLTyp))
                End With
            Next
        End If
    End Sub
    ''' <summary>
    ''' Adds one column per detail field to the first table of DestDS, typed according to LLTyp. A
    ''' name that already exists as a column makes Columns.Add throw.
    ''' </summary>
    Public Sub AddDesignFelder(ByVal DestDS As DataSet)
        Dim LLData As LLFeldSpeicher
        LLData = Me.GetDesignFelder
        If LLData IsNot Nothing Then
            Dim objVar As clsVariableFeld
            For Each objVar In LLData
                DestDS.Tables(0).Columns.Add(objVar.Name, ConvertLLTypToSystemTyp(objVar.LLTyp))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Chooses which variables to offer from the receiver's mode flags. The file-name mode takes
    ''' priority over the form-design mode, and otherwise only selectable variables are sent. Each
    ''' variable is sent through the typed SetVariable overload for its LLTyp.
    ''' </summary>
    Public Overridable Sub GetVariablenFürDesignModus(ByVal Dest As IVariablenÜbergabe)
        Dim LLData As LLFeldSpeicher
        LLData = GetDesignVariablen()
        If LLData IsNot Nothing Then
            Dim cnt As Integer = LLData.Count
            Dim I As Integer
            Dim objVar As clsVariableFeld
            Dim blnShow As Boolean
            For I = 1 To cnt
                objVar = LLData.Item(I)
                blnShow = False
                ' For example, with the file-name flag set, a variable marked only as selectable
                ' is skipped, while one marked for file names is sent.
                If Dest.VariablenFürDateinameerzeugung Then
                    blnShow = objVar.FürDateinameErzeugung
                Else
                    If Dest.VariablenFürFormGestaltung Then
                        blnShow = True
                    Else
                        blnShow = objVar.FürTextWählbar
                    End If
                End If
                If blnShow Then
                    With Dest
                        Select Case objVar.LLTyp
                            Case LlFieldType.Numeric
                                .SetVariable(objVar.Name, ConvertToDouble(objVar.DesignWert), objVar.Platzhalter, objVar.FürTextWählbar, objVar.FürDateinameErzeugung)
                            Case LlFieldType.Date, LlFieldType.Date_OLE
                                .SetVariable(objVar.Name, ConvertToDate(objVar.DesignWert), objVar.Platzhalter, objVar.FürTextWählbar, objVar.FürDateinameErzeugung)
                            Case LlFieldType.Boolean
                                .SetVariable(objVar.Name, ConvertToBoolean(objVar.DesignWert), objVar.Platzhalter, objVar.FürTextWählbar, objVar.FürDateinameErzeugung)
                            Case Else
                                .SetVariable(objVar.Name, objVar.DesignWert, objVar.Platzhalter, objVar.FürTextWählbar, objVar.FürDateinameErzeugung)
                        End Select
                    End With
                End If
            Next
        End If
        'benutzerdefinierte Variablen neu aufnehmen

        On Error Resume Next
        Me.BenutzerdefinierteVariablenÜbergeben(Dest, intFormNr, intVorlageNr, True)
        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Builds the DataSet columns for the header variables, followed by the user-defined variables
    ''' of the current form and template.
    ''' </summary>
    Public Sub AddDesignVariablen(ByVal DestDS As DataSet)
        Dim LLData As LLFeldSpeicher
        LLData = Me.GetDesignVariablen
        If LLData IsNot Nothing Then
            Dim objVar As clsVariableFeld
            For Each objVar In LLData
                DestDS.Tables(0).Columns.Add(objVar.Name, ConvertLLTypToSystemTyp(objVar.LLTyp))
            Next
        End If
        'benutzerdefinierte Variablen neu aufnehmen

        On Error Resume Next
        Me.AddBenutzerdefinierteVariablen(DestDS, intFormNr, intVorlageNr, True)
        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Adds one column per user-defined variable, named "BenutzerVar." plus its name. For example,
    ''' Rabatt becomes "BenutzerVar.Rabatt", typed from its stored Datentyp.
    ''' </summary>
    Private Sub AddBenutzerdefinierteVariablen(ByVal DestDS As DataSet, ByVal FormStatus As Integer, ByVal VorlageNr As Integer, ByVal NurVarAusAktVorlage As Boolean)
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim u As Short
        Dim conn As New SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
        conn.Open()
        ' When this flag is off, the definitions of all other forms and templates are also added,
        ' ahead of the global and current ones.
        If Not NurVarAusAktVorlage Then
            ds = SqlConnect.OpenDataset(conn, "SELECT * FROM Druck_Formulartypen_VarUserDef WHERE FormStatus<>" + CStr(FormStatus) + " or VorlageNr<>" + CStr(VorlageNr))
            For Each dr In ds.Tables(0).Rows
                DestDS.Tables(0).Columns.Add("BenutzerVar." & dr.Item("VariablenName"), ConvertLLTypToSystemTyp(dr.Item("Datentyp")))
            Next
            ds.Clear()
        End If
        ' The global definitions (FormStatus and VorlageNr both -1) come first in Tables(0), and
        ' the current form's definitions follow in Tables(1). The same name in both makes
        ' Columns.Add throw.
        ds = SqlConnect.OpenDataset(conn, "SELECT * FROM Druck_Formulartypen_VarUserDef WHERE FormStatus=-1 AND VorlageNr=-1;SELECT * FROM Druck_Formulartypen_VarUserDef WHERE FormStatus=" + CStr(FormStatus) + " AND VorlageNr=" + CStr(VorlageNr))
        For u = 0 To 1
            For Each dr In ds.Tables(u).Rows
                DestDS.Tables(0).Columns.Add("BenutzerVar." & dr.Item("VariablenName"), ConvertLLTypToSystemTyp(dr.Item("Datentyp")))
            Next
        Next
        ds = Nothing
        conn.Close()
    End Sub
    ''' <summary>
    ''' Pushes each user-defined variable's stored value to the receiver with the placeholder
    ''' "[BenutzerVar.Name]". These variables are always selectable and usable for file names.
    ''' </summary>
    Sub BenutzerdefinierteVariablenÜbergeben(ByVal LL As quatero.Druckengine.Interfaces.IVariablenÜbergabe, ByVal FormStatus As Integer, ByVal VorlageNr As Integer, ByVal NurVarAusAktVorlage As Boolean)
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim u As Short
        Dim conn As New SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
        conn.Open()
        Dim PropType As Object
        Dim blnToGo As Boolean
        If Not NurVarAusAktVorlage Then
            ds = SqlConnect.OpenDataset(conn, "SELECT * FROM Druck_Formulartypen_VarUserDef WHERE FormStatus<>" + CStr(FormStatus) + " or VorlageNr<>" + CStr(VorlageNr))
            For Each dr In ds.Tables(0).Rows
                PropType = dr.Item("Datentyp")
                ' The stored Datentyp chooses the SetVariable overload. For example, Numeric with
                ' Wert "3,5" is passed as a Double, and unknown types are passed as text.
                blnToGo = (PropType = LlFieldType.Numeric)
                If blnToGo Then
                    LL.SetVariable("BenutzerVar." & dr.Item("VariablenName"), ConvertToDouble(CStr(dr.Item("Wert"))), "[BenutzerVar." & dr.Item("VariablenName") & "]", True, True)
                Else
                    blnToGo = (PropType = LlFieldType.Date OrElse PropType = LlFieldType.Date_OLE)
                    If blnToGo Then
                        LL.SetVariable("BenutzerVar." & dr.Item("VariablenName"), ConvertToDate(CStr(dr.Item("Wert"))), "[BenutzerVar." & dr.Item("VariablenName") & "]", True, True)
                    Else
                        blnToGo = (PropType = LlFieldType.Boolean)
                        If blnToGo Then
                            LL.SetVariable("BenutzerVar." & dr.Item("VariablenName"), ConvertToBoolean(CStr(dr.Item("Wert"))), "[BenutzerVar." & dr.Item("VariablenName") & "]", True, True)
                        Else
                            LL.SetVariable("BenutzerVar." & dr.Item("VariablenName"), CStr(dr.Item("Wert")), "[BenutzerVar." & dr.Item("VariablenName") & "]", True, True)
                        End If
                    End If
                End If
            Next
            ds.Clear()
        End If
        ' The same query pair and order as in AddBenutzerdefinierteVariablen. Global definitions
        ' are sent first, so for a repeated name the current template's entry, sent later,
        ' replaces the global one in an LLFeldSpeicher receiver.
        ds = SqlConnect.OpenDataset(conn, "SELECT * FROM Druck_Formulartypen_VarUserDef WHERE FormStatus=-1 AND VorlageNr=-1;SELECT * FROM Druck_Formulartypen_VarUserDef WHERE FormStatus=" + CStr(FormStatus) + " AND VorlageNr=" + CStr(VorlageNr))
        For u = 0 To 1
            For Each dr In ds.Tables(u).Rows
                PropType = dr.Item("Datentyp")
                blnToGo = (PropType = LlFieldType.Numeric)
                If blnToGo Then
                    LL.SetVariable("BenutzerVar." & dr.Item("VariablenName"), ConvertToDouble(CStr(dr.Item("Wert"))), "[BenutzerVar." & dr.Item("VariablenName") & "]", True, True)
                Else
                    blnToGo = (PropType = LlFieldType.Date OrElse PropType = LlFieldType.Date_OLE)
                    If blnToGo Then
                        LL.SetVariable("BenutzerVar." & dr.Item("VariablenName"), ConvertToDate(CStr(dr.Item("Wert"))), "[BenutzerVar." & dr.Item("VariablenName") & "]", True, True)
                    Else
                        blnToGo = (PropType = LlFieldType.Boolean)
                        If blnToGo Then
                            LL.SetVariable("BenutzerVar." & dr.Item("VariablenName"), ConvertToBoolean(CStr(dr.Item("Wert"))), "[BenutzerVar." & dr.Item("VariablenName") & "]", True, True)
                        Else
                            LL.SetVariable("BenutzerVar." & dr.Item("VariablenName"), CStr(dr.Item("Wert")), "[BenutzerVar." & dr.Item("VariablenName") & "]", True, True)
                        End If
                    End If
                End If
            Next
        Next
        ds = Nothing
        conn.Close()
    End Sub

    ''' <summary>
    ''' The form number is converted implicitly to evrovanFormularTyp. When nothing is found, the
    ''' three stores stay Nothing.
    ''' </summary>
    Public Sub New(ByVal FormNr As Integer, VorlageNr As Integer)
        'load the form from database definition
        Me.LoadFormtyp(FormNr, VorlageNr)
    End Sub
    Public Sub New(ByVal FormNr As Integer, VorlageNr As Integer, ByVal TabPrefix As String)
        'load the form from database definition
        Me.LoadFormtyp(FormNr, VorlageNr, TabPrefix)
    End Sub
    ''' <summary>
    ''' Leaves the form and template numbers at 0 and starts with three empty stores, so the Add and
    ''' SetVariable paths can be used without loading.
    ''' </summary>
    Public Sub New()
        DataVariablen = New LLFeldSpeicher
        DataFelder = New LLFeldSpeicher
        DataVariablenFaxnummern = New LLFeldSpeicher
    End Sub
End Class
