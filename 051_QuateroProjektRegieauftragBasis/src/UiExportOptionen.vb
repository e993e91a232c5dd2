' Holds the export options for the UGL and UGS interfaces and keeps them in the Vorgaben table.
' Four single-digit option codes are packed into one four-character value, stored under a separate
' key for each format. clsUiUGLExportOptionen serves a UI through INotifyPropertyChanged and
' passes its paths through to the parent clsUGLImportExportModel. clsUGSExportOptionen reads its
' path and file name from the registry and its comments from Vorgaben. In both classes each option
' setter calls SaveOptionen at once, so a change is persisted before its notification goes out;
' only the UGS class calls LoadOptionen in its constructor.
Option Compare Text
Imports Quatero.Basis.DataSets.tblVorgabenTableAdapters
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.DataSets.tblVorgaben
Imports System.ComponentModel
Imports Quatero.Basis.WPF

''' <summary>
''' Option object bound by the UGL export screen; it needs a parent model, since the path properties
''' read and write straight through to it.
''' </summary>
Public Class clsUiUGLExportOptionen
    Implements INotifyPropertyChanged

#Region "Felder"
    Private objParentModel As clsUGLImportExportModel
#End Region

#Region "Properties"

    ''' <summary>
    ''' Fixed flags that mark this instance as the UGL variant rather than the UGS one.
    ''' </summary>
    Public ReadOnly Property IsUGL As Boolean
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property IsUGS As Boolean
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property FormCaption() As String
        Get
            Return "UGL Optionen"
        End Get
    End Property

    Public ReadOnly Property ParentModel() As clsUGLImportExportModel
        Get
            Return objParentModel
        End Get
    End Property

    ''' <summary>
    ''' Comment text loaded by LoadOptionen and written by SaveOptionen; its setter only notifies,
    ''' so an edit is stored when the next save runs.
    ''' </summary>
    Private strVorgabeKommentar1 As String = ""
    Public Property VorgabeKommentar1() As String
        Get
            Return strVorgabeKommentar1
        End Get
        Set(ByVal Value As String)
            strVorgabeKommentar1 = Value
            PropertyChanged("VorgabeKommentar1")
        End Set
    End Property

    ''' <summary>
    ''' Has no storage of its own: the value lives in ParentModel.UGLUploadPfad, so a change made
    ''' directly on the model shows here but raises no notification here.
    ''' </summary>
    Public Property Ablagepfad() As String
        Get
            Return ParentModel.UGLUploadPfad
        End Get
        Set(ByVal Value As String)
            ParentModel.UGLUploadPfad = Value
            PropertyChanged("Ablagepfad")
        End Set
    End Property


    Public Property UGLDownloadPfad() As String
        Get
            Return ParentModel.UGLDownloadPfad
        End Get
        Set(ByVal Value As String)
            ParentModel.UGLDownloadPfad = Value
            PropertyChanged("UGLDownloadPfad")
        End Set
    End Property

    ''' <summary>
    ''' Stored as the enum but exposed as Integer; the value is converted implicitly on assignment,
    ''' so any digit read from the stored string lands here unchecked.
    ''' </summary>
    Private intAlternativ As clsUGSExportOptionen.TypUGSExportOption = clsUGSExportOptionen.TypUGSExportOption.Immer
    Public Property Alternativ As Integer
        Get
            Return intAlternativ
        End Get
        Set(ByVal Value As Integer)
            ' The value is persisted before listeners are notified, so anything that reloads on
            ' the notification already finds it saved.
            intAlternativ = Value
            SaveOptionen()
            PropertyChanged("Alternativ")
        End Set
    End Property

    Private intEventual As clsUGSExportOptionen.TypUGSExportOption = clsUGSExportOptionen.TypUGSExportOption.Immer
    Public Property Eventual As Integer
        Get
            Return intEventual
        End Get
        Set(ByVal Value As Integer)
            intEventual = Value
            SaveOptionen()
            PropertyChanged("Eventual")
        End Set
    End Property


    Private intIgnorieren As clsUGSExportOptionen.TypUGSExportOption = clsUGSExportOptionen.TypUGSExportOption.Immer
    Public Property Ignorieren As Integer
        Get
            Return intIgnorieren
        End Get
        Set(ByVal Value As Integer)
            intIgnorieren = Value
            SaveOptionen()
            PropertyChanged("Ignorieren")
        End Set
    End Property

    Private intUnterposAusgeben As clsUGSExportOptionen.TypUGSExportOption = clsUGSExportOptionen.TypUGSExportOption.Immer
    Public Property UnterposAusgeben As Integer
        Get
            Return intUnterposAusgeben
        End Get
        Set(ByVal Value As Integer)
            intUnterposAusgeben = Value
            SaveOptionen()
            PropertyChanged("UnterposAusgeben")
        End Set
    End Property

    ''' <summary>
    ''' Command wrapper around Exec_CmdSave, which saves the options and the UGL comment on demand.
    ''' </summary>
    Private objCmdSave As New UiDelegateCommand(AddressOf Exec_CmdSave)

#End Region

#Region "Konstanten"

    ''' <summary>
    ''' Vorgaben field name under which the four option digits are kept; the UGS class uses its own
    ''' key.
    ''' </summary>
    Private Const cVorgabenOptionenKey As String = "AUFTR_UGLSchnittstelle"

#End Region

#Region "Methoden"

    Private Sub Exec_CmdSave()
        SaveOptionen()
    End Sub

#End Region

    ''' <summary>
    ''' The interface event carries a different name because the public Sub PropertyChanged already
    ''' takes that name.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Reads the packed option string and splits it by position into one digit per option, e.g. a
    ''' stored "1203" gives Alternativ 1 (Immer), Eventual 2 (MitRückfrageDefault0), Ignorieren 0
    ''' (Nie) and UnterposAusgeben 3.
    ''' </summary>
    Public Sub LoadOptionen()
        Dim objAdapter As New VorgabenTableAdapter
        Dim objTable As VorgabenDataTable = objAdapter.GetDataByFeldname(cVorgabenOptionenKey)
        ' Default used when no row, or more than one row, matches the key: every option set to
        ' Immer.
        Dim strOptionen As String = "1111"
        If objTable.Rows.Count = 1 Then
            Dim objVorgabe As VorgabenRow = objTable.Rows(0)
            strOptionen = objVorgabe.Wert
        End If
        ' Assigning through the properties runs each setter, so loading writes the options back to
        ' the table four times.
        Alternativ = Left(strOptionen, 1)
        Eventual = Mid(strOptionen, 2, 1)
        Ignorieren = Mid(strOptionen, 3, 1)
        UnterposAusgeben = Mid(strOptionen, 4, 1)
        ' Set on the field, bypassing the setter, so no change notification is raised for the
        ' comment.
        strVorgabeKommentar1 = VorgabeStr.GetVorgabewert("AUFTR_UGLKommentar", "")
    End Sub

    ''' <summary>
    ''' Packs the four values back into one string in the fixed order Alternativ, Eventual,
    ''' Ignorieren, UnterposAusgeben; e.g. 1, 2, 0, 3 become "1203", which LoadOptionen splits again
    ''' by position.
    ''' </summary>
    Public Sub SaveOptionen()
        Dim objAdapter As New VorgabenTableAdapter
        Dim objTable As VorgabenDataTable = objAdapter.GetDataByFeldname(cVorgabenOptionenKey)
        Dim strOptionen As String = Alternativ & Eventual & Ignorieren & UnterposAusgeben & ""
        ' Inserts a row on the first save; otherwise only the first matching row is updated.
        If objTable.Rows.Count = 0 Then
            objTable.AddVorgabenRow(cVorgabenOptionenKey, strOptionen)
        Else
            Dim objVorgabe As VorgabenRow = objTable.Rows(0)
            objVorgabe.Wert = strOptionen
        End If
        objAdapter.Update(objTable)
        VorgabeStr.SaveVorgabewert("AUFTR_UGLKommentar", strVorgabeKommentar1)
    End Sub

    Public Sub New(P As clsUGLImportExportModel)
        objParentModel = P
    End Sub
End Class

''' <summary>
''' UGS counterpart of the option object; it has no parent model and loads its stored options on
''' construction.
''' </summary>
Public Class clsUGSExportOptionen

#Region "Konstanten"

    Private Const cVorgabenOptionenKey As String = "AUFTR_UGSSchnittstelle"

#End Region

#Region "Felder"


    ''' <summary>
    ''' Field initialisers run before the constructor body, so path, file name and both comments are
    ''' read from the registry and Vorgaben before LoadOptionen runs.
    ''' </summary>
    Private strAblagepfad As String = RegistryStr.GetSetting(RegistrySection.UGSAblageExport, "UGSPfad", "C:\UGS\")
    Private strVorgabeDateiname As String = RegistryStr.GetSetting(RegistrySection.UGSAblageExport, "UGSDateiname", "[AuftragNr].UGS")
    Private strVorgabeKommentar1 As String = VorgabeStr.GetVorgabewert("AUFTR_UGSKomm1", "Projekt: [AuftragNr]")
    Private strVorgabeKommentar2 As String = VorgabeStr.GetVorgabewert("AUFTR_UGSKomm2", "Datei erstellt am: [Tagesdatum]")

#End Region

#Region "Properties"

    ''' <summary>
    ''' The getter also ensures a trailing backslash, so a file name can be appended directly, e.g.
    ''' "C:\UGS" becomes "C:\UGS\".
    ''' </summary>
    Public Property Ablagepfad As String
        Get
            If Right(strAblagepfad, 1) <> "\" Then
                strAblagepfad = strAblagepfad & "\"
            End If
            Return strAblagepfad
        End Get
        Set(value As String)
            strAblagepfad = value
            ' Nothing is stored and written to the registry unchanged; only non-null paths get the
            ' backslash.
            If value IsNot Nothing AndAlso Right(value, 1) <> "\" Then
                strAblagepfad &= "\"
            End If
            RegistryStr.SaveSetting(RegistrySection.UGSAblageExport, "UGSPfad", strAblagepfad)
            PropertyChanged("Ablagepfad")
        End Set
    End Property

    Public Property VorgabeDateiname As String
        Get
            Return strVorgabeDateiname
        End Get
        Set(value As String)
            strVorgabeDateiname = value
            RegistryStr.SaveSetting(RegistrySection.UGSAblageExport, "UGSDateiname", strVorgabeDateiname)
            PropertyChanged("VorgabeDateiname")
        End Set
    End Property


    ''' <summary>
    ''' Both comment setters only change the field and notify.
    ''' </summary>
    Public Property VorgabeKommentar1 As String
        Get
            Return strVorgabeKommentar1
        End Get
        Set(ByVal Value As String)
            strVorgabeKommentar1 = Value
            PropertyChanged("VorgabeKommentar1")
        End Set
    End Property


    Public Property VorgabeKommentar2 As String
        Get
            Return strVorgabeKommentar2
        End Get
        Set(ByVal Value As String)
            strVorgabeKommentar2 = Value
            PropertyChanged("VorgabeKommentar2")
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as the UGL class: the enum field is exposed as Integer and each assignment is
    ''' saved immediately.
    ''' </summary>
    Private intAlternativ As TypUGSExportOption = TypUGSExportOption.Immer
    Public Property Alternativ As Integer
        Get
            Return intAlternativ
        End Get
        Set(ByVal Value As Integer)
            intAlternativ = Value
            SaveOptionen()
            PropertyChanged("Alternativ")
        End Set
    End Property

    Private intEventual As TypUGSExportOption = TypUGSExportOption.Immer
    Public Property Eventual As Integer
        Get
            Return intEventual
        End Get
        Set(ByVal Value As Integer)
            intEventual = Value
            SaveOptionen()
            PropertyChanged("Eventual")
        End Set
    End Property


    Private intIgnorieren As TypUGSExportOption = TypUGSExportOption.Immer
    Public Property Ignorieren As Integer
        Get
            Return intIgnorieren
        End Get
        Set(ByVal Value As Integer)
            intIgnorieren = Value
            SaveOptionen()
            PropertyChanged("Ignorieren")
        End Set
    End Property

    Private intUnterposAusgeben As TypUGSExportOption = TypUGSExportOption.Immer
    Public Property UnterposAusgeben As Integer
        Get
            Return intUnterposAusgeben
        End Get
        Set(ByVal Value As Integer)
            intUnterposAusgeben = Value
            SaveOptionen()
            PropertyChanged("UnterposAusgeben")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' These codes are the single digits 0 to 3 that make up the packed option string.
    ''' </summary>
    Public Enum TypUGSExportOption
        Nie = 0
        Immer = 1
        MitRückfrageDefault0 = 2
        MitRückfrageDefault1 = 3
    End Enum

    ''' <summary>
    ''' Same packing as in the UGL class but under the UGS key and without a comment.
    ''' </summary>
    Public Sub LoadOptionen()
        Dim objAdapter As New VorgabenTableAdapter
        Dim objTable As VorgabenDataTable = objAdapter.GetDataByFeldname(cVorgabenOptionenKey)
        Dim strOptionen As String = "1111"
        If objTable.Rows.Count = 1 Then
            Dim objVorgabe As VorgabenRow = objTable.Rows(0)
            strOptionen = objVorgabe.Wert
        End If
        Alternativ = Left(strOptionen, 1)
        Eventual = Mid(strOptionen, 2, 1)
        Ignorieren = Mid(strOptionen, 3, 1)
        UnterposAusgeben = Mid(strOptionen, 4, 1)
    End Sub

    Public Sub SaveOptionen()
        Dim objAdapter As New VorgabenTableAdapter
        Dim objTable As VorgabenDataTable = objAdapter.GetDataByFeldname(cVorgabenOptionenKey)
        Dim strOptionen As String = Alternativ & Eventual & Ignorieren & UnterposAusgeben & ""
        If objTable.Rows.Count = 0 Then
            objTable.AddVorgabenRow(cVorgabenOptionenKey, strOptionen)
        Else
            Dim objVorgabe As VorgabenRow = objTable.Rows(0)
            objVorgabe.Wert = strOptionen
        End If
        objAdapter.Update(objTable)
    End Sub

    ''' <summary>
    ''' Empty hook: the setters call it, but no event is raised unless a derived class overrides it.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String)

    End Sub

    ''' <summary>
    ''' Loading here runs the option setters, which call SaveOptionen, so creating an instance also
    ''' writes to the Vorgaben table.
    ''' </summary>
    Public Sub New()
        LoadOptionen()
    End Sub
End Class
