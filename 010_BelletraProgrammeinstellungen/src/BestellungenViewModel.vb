' Loads the form templates for form number 102 once at construction and exposes them as a bindable
' DataView. It also holds the print-engine flag, and each change to that flag is followed by a
' refresh of a visibility value derived from it.
Imports Quatero.Basis
Imports Quatero.Basis.WPF

Public Class BestellungenViewModel : Inherits ViewModelNotifyPropertyChanged



    Private objAuftrag_Formular_VorlagenAdapter As tblAuftrag_Formular_VorlagenTableAdapters.Auftrag_Formular_VorlagenTableAdapter
    Private dtAuftrag_Formular_VorlagenTable As tblAuftrag_Formular_Vorlagen.Auftrag_Formular_VorlagenDataTable

    Private _DruckengineVerwenden As Boolean
    Private _BestellvorlagenList As IEnumerable

    Public Sub New()

        If objAuftrag_Formular_VorlagenAdapter Is Nothing Then objAuftrag_Formular_VorlagenAdapter = New tblAuftrag_Formular_VorlagenTableAdapters.Auftrag_Formular_VorlagenTableAdapter
        ' The DataTable stays in the field, so the DefaultView handed to the UI keeps reflecting
        ' that table.
        dtAuftrag_Formular_VorlagenTable = objAuftrag_Formular_VorlagenAdapter.GetDataByFormularNr(102)   'Liste aller Ausgabevorlagen
        BestellvorlagenList = dtAuftrag_Formular_VorlagenTable.DefaultView

    End Sub

    Public Property DruckengineVerwenden As Boolean
        Get
            Return _DruckengineVerwenden
        End Get
        Set(value As Boolean)
            If Object.Equals(_DruckengineVerwenden, value) Then Return
            ' SetAndNotify runs only after the equality check, so setting the same value raises no
            ' notification and no visibility refresh.
            SetAndNotify(_DruckengineVerwenden, value, Function() DruckengineVerwenden)
            ToggleGroupBoxVisiblity()
        End Set
    End Property

    Public Property BestellvorlagenList As IEnumerable
        Get
            Return _BestellvorlagenList
        End Get
        Set(value As IEnumerable)
            If _BestellvorlagenList Is value Then Return
            SetAndNotify(_BestellvorlagenList, value, Function() BestellvorlagenList)
        End Set
    End Property

    Private Sub ToggleGroupBoxVisiblity()
        ' DruckengineVerwendenVisibility has no backing field, so bindings learn of its change
        ' only through this explicit notification.
        Me.Notify(Function() DruckengineVerwendenVisibility)
    End Sub

    Public ReadOnly Property DruckengineVerwendenVisibility As Visibility
        Get
            ' This is the inverse of the flag. True gives Hidden, which keeps the layout space,
            ' and False gives Visible.
            Return If(DruckengineVerwenden, Visibility.Hidden, Visibility.Visible)
        End Get
    End Property


End Class
