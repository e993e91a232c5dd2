' Holds the settings for exporting positions to OPD files. The storage folder and file name
' pattern live in the registry licence section. The two comment templates come from Vorgaben
' defaults. The four TypOPDExportOption switches are stored together as one string in the Vorgaben
' table under cVorgabenOptionenKey. The constructor calls LoadOptionen, and every switch setter
' calls SaveOptionen, so each change reaches the database at once. PropertyChanged is an empty
' overridable hook that each setter calls with the property name.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

Public Class clsOPDExportOptionen
    Const cVorgabenOptionenKey = "AUFTR_OPDSchnittstelle"
    ''' <summary>
    ''' These field initialisers run before the constructor calls LoadOptionen; the second argument
    ''' is the fallback when nothing is stored.
    ''' </summary>
    Private strAblagepfad As String = RegistryStr.GetSetting(RegistrySection.Lizenz, "OPDPfad", "C:\UGS\")
    Private strVorgabeDateiname As String = RegistryStr.GetSetting(RegistrySection.Lizenz, "OPDDateiname", "[AuftragNr].xml")
    Private strVorgabeKommentar1 As String = VorgabeStr.GetVorgabewert("AUFTR_OPDKomm1", "Projekt: [AuftragNr]")
    Private strVorgabeKommentar2 As String = VorgabeStr.GetVorgabewert("AUFTR_OPDKomm2", "Datei erstellt am: [Tagesdatum]")

    ''' <summary>
    ''' The getter appends a missing trailing backslash and keeps it in the field, so "D:\Export"
    ''' comes back as "D:\Export\"; a Nothing field comes back as "\", since Right on Nothing yields
    ''' an empty string.
    ''' </summary>
    Public Property Ablagepfad() As String
        Get
            If Right(strAblagepfad, 1) <> "\" Then strAblagepfad = strAblagepfad & "\"
            Return strAblagepfad
        End Get
        Set(ByVal value As String)
            strAblagepfad = value
            If value IsNot Nothing Then
                If Right(value, 1) <> "\" Then
                    strAblagepfad &= "\"
                End If
            End If
            RegistryStr.SaveSetting(RegistrySection.Lizenz, "OPDPfad", strAblagepfad)
            PropertyChanged("Ablagepfad")
        End Set
    End Property
    Public Property VorgabeDateiname() As String
        Get
            Return strVorgabeDateiname
        End Get
        Set(ByVal value As String)
            strVorgabeDateiname = value
            RegistryStr.SaveSetting(RegistrySection.Lizenz, "OPDDateiname", strVorgabeDateiname)
            PropertyChanged("VorgabeDateiname")
        End Set
    End Property
    ''' <summary>
    ''' Unlike the folder and file name, the comment templates are changed only in memory; nothing
    ''' here writes them back.
    ''' </summary>
    Public Property VorgabeKommentar1() As String
        Get
            Return strVorgabeKommentar1
        End Get
        Set(ByVal value As String)
            strVorgabeKommentar1 = value
            PropertyChanged("VorgabeKommentar1")
        End Set
    End Property
    Public Property VorgabeKommentar2() As String
        Get
            Return strVorgabeKommentar2
        End Get
        Set(ByVal value As String)
            strVorgabeKommentar2 = value
            PropertyChanged("VorgabeKommentar2")
        End Set
    End Property

    ''' <summary>
    ''' Exposed as Integer but backed by a TypOPDExportOption field that defaults to Immer; every
    ''' set rewrites the combined option string.
    ''' </summary>
    Public Property Alternativ() As Integer
        Get
            Return intAlternativ
        End Get
        Set(ByVal value As Integer)
            intAlternativ = value
            SaveOptionen()
            PropertyChanged("Alternativ")
        End Set
    End Property
    Private intAlternativ As TypOPDExportOption = TypOPDExportOption.Immer
    Public Property Eventual() As Integer
        Get
            Return intEventual
        End Get
        Set(ByVal value As Integer)
            intEventual = value
            SaveOptionen()
            PropertyChanged("Eventual")
        End Set
    End Property
    Private intEventual As TypOPDExportOption = TypOPDExportOption.Immer
    Public Property Ignorieren() As Integer

        Get
            Return intIgnorieren
        End Get
        Set(ByVal value As Integer)
            intIgnorieren = value
            SaveOptionen()
            PropertyChanged("Ignorieren")
        End Set
    End Property
    Private intIgnorieren As TypOPDExportOption = TypOPDExportOption.Immer
    Public Property UnterposAusgeben() As Integer
        Get
            Return intUnterposAusgeben
        End Get
        Set(ByVal value As Integer)
            intUnterposAusgeben = value
            SaveOptionen()
            PropertyChanged("UnterposAusgeben")
        End Set
    End Property
    Private intUnterposAusgeben As TypOPDExportOption = TypOPDExportOption.Immer

    ''' <summary>
    ''' Splits the value of the single matching row into one digit per switch, in the order
    ''' Alternativ, Eventual, Ignorieren, UnterposAusgeben; with no row, or more than one, "1111" is
    ''' used. For example "0312" gives 0, 3, 1 and 2. A shorter value yields an empty substring,
    ''' which cannot convert to Integer.
    ''' </summary>
    Public Sub LoadOptionen()
        Dim VorgabenTblAdp As New DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
        Dim VorgabenTbl As DataSets.tblVorgaben.VorgabenDataTable = VorgabenTblAdp.GetDataByFeldname(cVorgabenOptionenKey)
        Dim VRow As DataSets.tblVorgaben.VorgabenRow
        Dim OptionenStr As String = "1111"

        If VorgabenTbl.Rows.Count = 1 Then
            VRow = VorgabenTbl.Rows(0)
            OptionenStr = VRow.Wert
        End If
        ' Each setter calls SaveOptionen, so loading writes the row four times, mixing already
        ' loaded digits with switches not yet loaded.
        Alternativ = Left(OptionenStr, 1)
        Eventual = Mid(OptionenStr, 2, 1)
        Ignorieren = Mid(OptionenStr, 3, 1)
        UnterposAusgeben = Mid(OptionenStr, 4, 1)
    End Sub

    ''' <summary>
    ''' Inserts a row when none exists, otherwise overwrites the first. The format needs single
    ''' digits, as the enum's 0 to 3 are; a larger value would shift the positions LoadOptionen
    ''' reads.
    ''' </summary>
    Public Sub SaveOptionen()
        Dim VorgabenTblAdp As New DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
        Dim VorgabenTbl As DataSets.tblVorgaben.VorgabenDataTable = VorgabenTblAdp.GetDataByFeldname(cVorgabenOptionenKey)
        Dim VRow As DataSets.tblVorgaben.VorgabenRow
        Dim OptionenStr As String = (Alternativ & Eventual & Ignorieren & UnterposAusgeben) & ""

        If VorgabenTbl.Rows.Count = 0 Then
            VorgabenTbl.AddVorgabenRow(cVorgabenOptionenKey, OptionenStr)
        Else
            VRow = DirectCast(VorgabenTbl.Rows(0), DataSets.tblVorgaben.VorgabenRow)
            VRow.Wert = OptionenStr
        End If
        VorgabenTblAdp.Update(VorgabenTbl)
    End Sub
    Public Overridable Sub PropertyChanged(ByVal Name As String)

    End Sub

    Public Sub New()
        LoadOptionen()
    End Sub
    Public Enum TypOPDExportOption
        Nie = 0
        Immer = 1
        MitRückfrageDefault0 = 2
        MitRückfrageDefault1 = 3
    End Enum
End Class
