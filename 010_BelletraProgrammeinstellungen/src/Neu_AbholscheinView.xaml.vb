' Backs the pickup-slip settings page. The view writes an empty AbholscheinDrucker registry
' setting when it is created, and AbholscheinViewModel gathers the data the page binds to. The
' model's constructor loads the form templates for one form number, copies each row into a
' VorlagenObjekt in an observable collection, and reads the names of the installed printers. The
' boolean options are plain bindable flags, except BarcodeDruckstapel_OhneFrageLöschen, which also
' copies its value into a global variable so other code reads the same setting. Two read-only
' properties set the visibility of parts of the page, one from a file on disk and one from a
' global flag.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Registry

Public Class Neu_AbholscheinView
    Private objVorlage As SqlConnectResult

#Region "Events"
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        RegistryStr.SaveSetting(RegistrySection.sectionLogistik, "AbholscheinDrucker", "")
    End Sub


#End Region


End Class

Public Class AbholscheinViewModel
    Inherits WPF.ViewModelNotifyPropertyChanged

    Dim objAuftrag_Formular_VorlagenAdapter As tblAuftrag_Formular_VorlagenTableAdapters.Auftrag_Formular_VorlagenTableAdapter
    Dim dtAuftrag_Formular_VorlagenTable As tblAuftrag_Formular_Vorlagen.Auftrag_Formular_VorlagenDataTable

    Public Sub New()
        If objAuftrag_Formular_VorlagenAdapter Is Nothing Then objAuftrag_Formular_VorlagenAdapter = New tblAuftrag_Formular_VorlagenTableAdapters.Auftrag_Formular_VorlagenTableAdapter

        ' Only templates with form number 1001 are loaded, and the list is filled once here and
        ' not reloaded later.
        dtAuftrag_Formular_VorlagenTable = objAuftrag_Formular_VorlagenAdapter.GetDataByFormularNr(1001)

        Dim fvc As New AuftragFormularVorlagenCollection
        Dim drow As DataRow
        Dim drVorl As tblAuftrag_Formular_Vorlagen.Auftrag_Formular_VorlagenRow
        ' Each untyped DataRow is converted to the typed template row so that its FormularNr and
        ' FormularText columns can be read directly; only those two values are copied.
        For Each drow In dtAuftrag_Formular_VorlagenTable.Rows
            drVorl = drow
            fvc.Add(New VorlagenObjekt() With {.FormularNr = drVorl.FormularNr, .FormularText = drVorl.FormularText})
        Next
        ' The collection is filled completely before it is assigned, so listeners get one property
        ' notification for the whole list.
        Formular_Vorlagen = fvc

        ' Printer names are read once, when the model is constructed; a printer installed later
        ' appears only in a new model.
        Dim l As List(Of String) = UtilDrucker.getInstalledPrinters()
        Drucker = l
    End Sub

    Private _Formular_Vorlagen As AuftragFormularVorlagenCollection
    Public Property Formular_Vorlagen As AuftragFormularVorlagenCollection
        Get
            Return Me._Formular_Vorlagen
        End Get
        Set(value As AuftragFormularVorlagenCollection)
            If Me._Formular_Vorlagen Is value Then Return
            Me.SetAndNotify(Of AuftragFormularVorlagenCollection)(Me._Formular_Vorlagen, value, Function() Formular_Vorlagen)
        End Set
    End Property


    Private _Drucker As System.Collections.Generic.List(Of String)
    Public Property Drucker As System.Collections.Generic.List(Of String)
        Get
            Return Me._Drucker
        End Get
        Set(value As System.Collections.Generic.List(Of String))
            If Me._Drucker Is value Then Return
            Me.SetAndNotify(Of System.Collections.Generic.List(Of String))(Me._Drucker, value, Function() Drucker)
        End Set
    End Property

    Private _ResBestätigungÜberDruckEngine As Boolean
    Public Property ResBestätigungÜberDruckEngine As Boolean
        Get
            Return Me._ResBestätigungÜberDruckEngine
        End Get
        Set(value As Boolean)
            ' Object.Equals compares the boxed Boolean values, so setting the current value again
            ' returns without notifying.
            If Object.Equals(Me._ResBestätigungÜberDruckEngine, value) Then Return
            Me.SetAndNotify(Of Boolean)(Me._ResBestätigungÜberDruckEngine, value, Function() ResBestätigungÜberDruckEngine)
        End Set
    End Property


    Private _AbholscheinÜberDruckEngine As Boolean
    Public Property AbholscheinÜberDruckEngine As Boolean
        Get
            Return Me._AbholscheinÜberDruckEngine
        End Get
        Set(value As Boolean)
            If Object.Equals(Me._AbholscheinÜberDruckEngine, value) Then Return
            Me.SetAndNotify(Of Boolean)(Me._AbholscheinÜberDruckEngine, value, Function() AbholscheinÜberDruckEngine)
        End Set
    End Property


    Private _BarcodeDruckstapel_OhneFrageLöschen As Boolean
    Public Property BarcodeDruckstapel_OhneFrageLöschen As Boolean
        Get
            Return Me._BarcodeDruckstapel_OhneFrageLöschen
        End Get
        Set(value As Boolean)
            If Object.Equals(Me._BarcodeDruckstapel_OhneFrageLöschen, value) Then Return
            Me.SetAndNotify(Of Boolean)(Me._BarcodeDruckstapel_OhneFrageLöschen, value, Function() BarcodeDruckstapel_OhneFrageLöschen)
            ' This runs after the notification and only when the value changed, so repeated
            ' assignments of the same value leave the global variable untouched.
            GlobalVar.BarcodeDruckstapel_OhneFrageLöschen = value
        End Set
    End Property

    Public ReadOnly Property AusgabeAufDruckerVisibility As Windows.Visibility
        Get
            ' The file check runs on every read of the property; Hidden keeps the control's layout
            ' space reserved, while Collapsed, used below, removes it.
            If FileIO.FileSystem.FileExists(App.ProgPfad.DatenPfad & "DLLs\4bitdrke.exe") Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Hidden
            End If
        End Get

    End Property

    Public ReadOnly Property BenachrichtigungOptionenVisibility As Windows.Visibility
        Get
            If Belletra.Basis.Variables.GlobalVar.DotNetAktiv_KundenBenachrichtigungenWPF Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Collapsed
            End If
        End Get

    End Property

End Class

Public Class AuftragFormularVorlagenCollection
    Inherits WPF.EvrovanUIModelBaseObservableCollection(Of VorlagenObjekt)

End Class


''' <summary>
''' Holds the two template columns shown on the page; both are auto-properties that raise no change
''' notification of their own.
''' </summary>
Public Class VorlagenObjekt
    Inherits WPF.EvrovanUIModelBase

    Public Property FormularNr As Integer
    Public Property FormularText As String

End Class
