' Defines an abstract receiver for print data and extends the project print tray with its header
' texts. Derived receivers implement the typed SetField and SetVariable overloads. The base class
' feeds a whole DataRow into SetField, keeps per-variable help texts in a database table, and
' holds the form number, template number and design data set by SetAusgabeOptionen.
' SetAusgabeOptionen has to run before SetHilfetext, because the help rows are loaded and keyed by
' intFormNummer. clsProjektRegieDruckerSchacht reads each header text from objFormKopfDaten,
' writes it through SetKopfItem and pushes the texts into any IVariablenÜbergabe receiver as
' variables; Option Compare Text makes string comparisons here ignore case.
Option Compare Text

Imports Quatero.Druckengine.Interfaces
Imports Quatero.Druckengine.tblDruck_Formulartypen_VarFields_HilfeTableAdapters
Imports Quatero.Druckengine.tblDruck_Formulartypen_VarFields_Hilfe

Public MustInherit Class clsDruckDatenEmpfänger
    Implements IVariablenÜbergabe, IFelderÜbergabe

    ''' <summary>
    ''' Form type number, set by SetAusgabeOptionen; SetHilfetext uses it both to load help rows and
    ''' as the first half of each row's key.
    ''' </summary>
    Friend intFormNummer As Integer
    ''' <summary>
    ''' Template number, set together with intFormNummer by either SetAusgabeOptionen overload.
    ''' </summary>
    Friend intVorlageNr As Integer

    ''' <summary>
    ''' Replaced as a whole on every SetAusgabeOptionen call and Nothing until the first one.
    ''' </summary>
    Public Property DesignData As clsFormulartypDesignVarsFields

    ''' <summary>
    ''' The property setters keep these two flags apart. VariablenFürDateinameerzeugung sets the
    ''' other flag to its opposite, while VariablenFürFormGestaltung only clears the file-name flag
    ''' when set to True. Both can therefore be False at once, but never both True.
    ''' </summary>
    Private blnFürDateinameErzeugung As Boolean
    Private blnFürFormGestaltung As Boolean
    ''' <summary>
    ''' Created on the first SetHilfetext call and kept with its table for the object's lifetime.
    ''' Later help texts therefore use the rows loaded for the form number that was current at that
    ''' first call.
    ''' </summary>
    Private objDAHilfetexte As Druck_Formulartypen_VarFields_HilfeTableAdapter
    Private objDTHilfetexte As Druck_Formulartypen_VarFields_HilfeDataTable

    ''' <summary>
    ''' Protected, so only derived receivers create instances.
    ''' </summary>
    Protected Sub New()
        ' empty,
    End Sub
    Public MustOverride Sub InitVariablen() Implements IVariablenÜbergabe.InitVariablen
    Public MustOverride Sub InitFelder() Implements IFelderÜbergabe.InitFelder

    ''' <summary>
    ''' Each typed overload receives one field value. SetFields passes values as Object, so the
    ''' overload used there is picked at run time from the value's actual type.
    ''' </summary>
    Public MustOverride Sub SetField(Fieldname As String, Wert As Double) Implements IFelderÜbergabe.SetField
    Public MustOverride Sub SetField(Fieldname As String, Wert As Date) Implements IFelderÜbergabe.SetField
    Public MustOverride Sub SetField(Fieldname As String, Wert As Integer) Implements IFelderÜbergabe.SetField
    Public MustOverride Sub SetField(Fieldname As String, Wert As String) Implements IFelderÜbergabe.SetField
    Public MustOverride Sub SetField(Fieldname As String, Wert As Boolean) Implements IFelderÜbergabe.SetField
    Public MustOverride Sub SetField(Fieldname As String, Wert As Image) Implements IFelderÜbergabe.SetField

    ''' <summary>
    ''' These overloads carry the placeholder text, whether it can be chosen, and whether it may
    ''' appear in file names. The six-flag overloads below add InListUndLabelAnzeigen in front of
    ''' those flags.
    ''' </summary>
    Public MustOverride Sub SetVariable(VariablenName As String, Wert As Date, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    Public MustOverride Sub SetVariable(VariablenName As String, Wert As Double, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    Public MustOverride Sub SetVariable(VariablenName As String, Wert As Integer, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    Public MustOverride Sub SetVariable(VariablenName As String, Wert As String, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    Public MustOverride Sub SetVariable(VariablenName As String, Wert As Boolean, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    Public MustOverride Sub SetVariable(VariablenName As String, Wert As Image, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable

    Public MustOverride Sub SetVariable(VariablenName As String, Wert As Date, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    Public MustOverride Sub SetVariable(VariablenName As String, Wert As Double, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    Public MustOverride Sub SetVariable(VariablenName As String, Wert As Integer, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    Public MustOverride Sub SetVariable(VariablenName As String, Wert As String, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    Public MustOverride Sub SetVariable(VariablenName As String, Wert As Boolean, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable
    Public MustOverride Sub SetVariable(VariablenName As String, Wert As Image, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean) Implements IVariablenÜbergabe.SetVariable

    ''' <summary>
    ''' Variable whose placeholder takes an input: DefaultEingabeWert is the preset entry and
    ''' PlatzhalterAbschluß the text that closes the placeholder.
    ''' </summary>
    Public MustOverride Sub SetVariableMitEingabe(VariablenName As String, Wert As String, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean, DefaultEingabeWert As String, PlatzhalterAbschluß As String) Implements IVariablenÜbergabe.SetVariableMitEingabe

    ''' <summary>
    ''' Paging hooks do nothing by default: no page break, page 0, and every line fits. Receivers
    ''' that lay out pages override them.
    ''' </summary>
    Public Overridable Sub NewPage()

    End Sub
    Public Overridable Sub DruckZeileAbschließen()

    End Sub
    Public Overridable Function CurrentPage() As Integer
        Return 0
    End Function
    Public Overridable Function FitsOnPage() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Reports every name as used unless overridden, so a caller that asks before sending would
    ''' send all fields; VariableUsed below behaves the same way.
    ''' </summary>
    Public Overridable Function FieldUsed(FieldName As String) As Boolean Implements IFelderÜbergabe.FieldUsed
        Return True
    End Function

    Public Overridable Function VariableUsed(Name As String) As Boolean Implements IVariablenÜbergabe.VariableUsed
        Return True
    End Function

    ''' <summary>
    ''' Sends every column of AusgabeRow to SetField under the column name. DT supplies only the
    ''' column list, so AusgabeRow must contain each of DT's columns.
    ''' </summary>
    Public Sub SetFields(DT As DataTable, AusgabeRow As DataRow)
        For Each objCol As DataColumn In DT.Columns
            ' A null value is replaced by a default picked from the column's .NET type name: the
            ' current date and time, an empty string, Integer 0 or Double 0. Any other type, for
            ' example a null Boolean or Int64 column, ends up as SetField(name, 0.0) with a
            ' Double.
            If IsDBNull(AusgabeRow(objCol.ColumnName)) Then
                Select Case objCol.DataType.Name
                    Case "DateTime", "Date"
                        SetField(objCol.ColumnName, Date.Now())
                    Case "String"
                        SetField(objCol.ColumnName, "")
                    Case "Int32", "Int16", "Byte"
                        SetField(objCol.ColumnName, CInt(0))
                    Case "Double", "Decimal"
                        SetField(objCol.ColumnName, CDbl(0))
                    Case Else
                        SetField(objCol.ColumnName, CDbl(0))
                End Select
            Else
                SetField(objCol.ColumnName, AusgabeRow(objCol.ColumnName))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Inserts or updates the help text for one variable of the current form type. The first call
    ''' loads all help rows for intFormNummer, and each row is then found by the pair
    ''' (intFormNummer, Varname).
    ''' </summary>
    Public Sub SetHilfetext(Varname As String, Hilfetext As String) Implements IVariablenÜbergabe.SetHilfetext
        If objDAHilfetexte Is Nothing Then
            objDAHilfetexte = New Druck_Formulartypen_VarFields_HilfeTableAdapter()
            objDTHilfetexte = objDAHilfetexte.GetDataByFormTypID(intFormNummer)
        End If
        Dim objDRHilfe As Druck_Formulartypen_VarFields_HilfeRow
        objDRHilfe = objDTHilfetexte.FindByFormTypIDFeldName(intFormNummer, Varname)
        If objDRHilfe Is Nothing Then
            ' A new row is written by updating the whole table, which also saves any other pending
            ' rows in it.
            objDTHilfetexte.AddDruck_Formulartypen_VarFields_HilfeRow(intFormNummer, Varname, Hilfetext)
            objDAHilfetexte.Update(objDTHilfetexte)
        Else
            ' Under Option Compare Text this comparison ignores case, so a change only in letter
            ' case, such as from Datum to datum, is not saved.
            If objDRHilfe.Beschreibung <> Hilfetext Then
                objDRHilfe.Beschreibung = Hilfetext
                objDAHilfetexte.Update(objDRHilfe)
            End If
        End If
    End Sub

#Region "Standardoptionen bei Druckausgabe"
    ''' <summary>
    ''' Stores the form and template numbers and builds fresh design data from them and TabPrefix;
    ''' the overload below takes ready-made design data instead.
    ''' </summary>
    Public Sub SetAusgabeOptionen(FormularNummer As Integer, VorlageNr As Integer, TabPrefix As String)
        intFormNummer = FormularNummer
        intVorlageNr = VorlageNr
        DesignData = New clsFormulartypDesignVarsFields(FormularNummer, VorlageNr, TabPrefix)
    End Sub
    Public Sub SetAusgabeOptionen(FormularNummer As Integer, VorlageNr As Integer, DesingWerte As clsFormulartypDesignVarsFields)
        intFormNummer = FormularNummer
        intVorlageNr = VorlageNr
        DesignData = DesingWerte
    End Sub
#End Region

    ''' <summary>
    ''' Hands P to modDruckengine before the cleanup, so the module gets it even if deleting fails.
    ''' LokalerPfad is joined to the pattern with no separator, so it has to end with one for the
    ''' pattern to match inside that folder.
    ''' </summary>
    Public Sub SetProgVars(P As clsProgVars)
        ' Deletes files matching evrovanTMP*.LL* in the local path. Kill throws when no file
        ' matches or when a file is in use, and both cases are ignored.
        modDruckengine.SetProgVars(P)
        Try
            Kill(P.LokalerPfad & "evrovanTMP*.LL*")
        Catch ex As Exception
        End Try
    End Sub

    Public Property VariablenFürDateinameerzeugung As Boolean Implements IVariablenÜbergabe.VariablenFürDateinameerzeugung
        Get
            Return blnFürDateinameErzeugung
        End Get
        Set(value As Boolean)
            blnFürDateinameErzeugung = value
            blnFürFormGestaltung = Not value
        End Set
    End Property

    Public Property VariablenFürFormGestaltung As Boolean Implements IVariablenÜbergabe.VariablenFürFormGestaltung
        Get
            Return blnFürFormGestaltung
        End Get
        Set(value As Boolean)
            blnFürFormGestaltung = value
            If value Then blnFürDateinameErzeugung = False
        End Set
    End Property

End Class
Partial Public Class clsProjektRegieDruckerSchacht
    Inherits clsBaseDruckerSchacht

    ''' <summary>
    ''' Lets the base class define its variables first, then adds the sender text, an empty Vorlage2
    ''' and six block labels. Only BlockLabel01 is passed as selectable.
    ''' </summary>
    Public Overloads Sub DruckvariablenDefinieren(DatenEmpfänger As IVariablenÜbergabe, DesignModus As Boolean)
        ' Formulararten:
        MyBase.DruckvariablenDefinieren(DatenEmpfänger, DesignModus)
        DatenEmpfänger.SetVariable("AbsenderSichtfenster", Absender, "", False, False)
        DatenEmpfänger.SetVariable("Vorlage2", "", "", False, False)
        ' BlockLabel01 is sent twice with the same text, once under the placeholder [Gewerk] and
        ' once under [BlockLabel01]. What a second call for the same name does depends on the
        ' receiver.
        DatenEmpfänger.SetVariable("BlockLabel01", GewerkText, "[Gewerk]", True, False)
        DatenEmpfänger.SetVariable("BlockLabel01", GewerkText, "[BlockLabel01]", True, False)
        ' Choose is 1-based, so I - 1 maps I = 2 to 6 onto AngebotNr, ProjektNr, KundenNr,
        ' Sachbearbeiter and Datum. For example, I = 4 gives BlockLabel04 with KundenNrText and
        ' placeholder [BlockLabel04]. CStr turns Choose's Object result into a String so the
        ' String overload is bound.
        For I As Integer = 2 To 6
            DatenEmpfänger.SetVariable("BlockLabel0" & I, CStr(Choose(I - 1, AngebotNrText, ProjektNrText, KundenNrText, SachbearbeiterText, DatumText)), "[BlockLabel0" & I & "]", False, False)
        Next
    End Sub
    ''' <summary>
    ''' Each header property reads objFormKopfDaten under a fixed key and writes through
    ''' SetKopfItem(value, key). The key need not match the property name: DokumentTitel uses
    ''' ÜberschriftText and MwStText uses MWStText.
    ''' </summary>
    Public Property FormatdateiDeckblatt As String
        Get
            Return objFormKopfDaten("FormatdateiDeckblatt")
        End Get
        Set(value As String)
            SetKopfItem(value, "FormatdateiDeckblatt")
        End Set
    End Property
    Public Property DokumentTitel As String
        Get
            Return objFormKopfDaten("ÜberschriftText")
        End Get
        Set(value As String)
            SetKopfItem(value, "ÜberschriftText")
        End Set
    End Property
    Public Property Absender As String
        Get
            Return objFormKopfDaten("Absender")
        End Get
        Set(value As String)
            SetKopfItem(value, "Absender")
        End Set
    End Property
    Public Property Kopftext As String
        Get
            Return objFormKopfDaten("Kopftext")
        End Get
        Set(value As String)
            SetKopfItem(value, "Kopftext")
        End Set
    End Property
    Public Property ProjektText As String
        Get
            Return objFormKopfDaten("ProjektText")
        End Get
        Set(value As String)
            SetKopfItem(value, "ProjektText")
        End Set
    End Property
    Public Property BauherrText As String
        Get
            Return objFormKopfDaten("BauherrText")
        End Get
        Set(value As String)
            SetKopfItem(value, "BauherrText")
        End Set
    End Property
    Public Property GewerkText As String
        Get
            Return objFormKopfDaten("GewerkText")
        End Get
        Set(value As String)
            SetKopfItem(value, "GewerkText")
        End Set
    End Property
    Public Property KundenNrText As String
        Get
            Return objFormKopfDaten("KundenNrText")
        End Get
        Set(value As String)
            SetKopfItem(value, "KundenNrText")
        End Set
    End Property
    Public Property AngebotNrText As String
        Get
            Return objFormKopfDaten("AngebotNrText")
        End Get
        Set(value As String)
            SetKopfItem(value, "AngebotNrText")
        End Set
    End Property
    Public Property SachbearbeiterText As String
        Get
            Return objFormKopfDaten("SachbearbeiterText")
        End Get
        Set(value As String)
            SetKopfItem(value, "SachbearbeiterText")
        End Set
    End Property
    Public Property DatumText As String
        Get
            Return objFormKopfDaten("DatumText")
        End Get
        Set(value As String)
            SetKopfItem(value, "DatumText")
        End Set
    End Property
    Public Property ProjektNrText As String
        Get
            Return objFormKopfDaten("ProjektNrText")
        End Get
        Set(value As String)
            SetKopfItem(value, "ProjektNrText")
        End Set
    End Property
    Public Property NettoBetragText As String
        Get
            Return objFormKopfDaten("NettoBetragText")
        End Get
        Set(value As String)
            SetKopfItem(value, "NettoBetragText")
        End Set
    End Property
    Public Property EndBetragText As String
        Get
            Return objFormKopfDaten("EndBetragText")
        End Get
        Set(value As String)
            SetKopfItem(value, "EndBetragText")
        End Set
    End Property
    Public Property MwStText As String
        Get
            Return objFormKopfDaten("MWStText")
        End Get
        Set(value As String)
            SetKopfItem(value, "MWStText")
        End Set
    End Property
    Public Property AllgemeinSchlussText As String
        Get
            Return objFormKopfDaten("AllgemeinSchlussText")
        End Get
        Set(value As String)
            SetKopfItem(value, "AllgemeinSchlussText")
        End Set
    End Property

    ''' <summary>
    ''' Loads the form data for the given numbers via LoadDruckForm; the base class's parameterless
    ''' constructor runs implicitly before it.
    ''' </summary>
    Sub New(FormNummer As Integer, VorlageNr As Integer)
        LoadDruckForm(FormNummer, VorlageNr)
    End Sub
    Sub New()
        MyBase.New()
    End Sub


End Class
