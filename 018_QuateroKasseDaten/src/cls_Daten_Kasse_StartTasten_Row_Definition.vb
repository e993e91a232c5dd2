' Wraps one Kasse_StartTasten row for binding, forwarding Taste, AdrNummer and Initialien straight
' to the row and raising a change notification for each. Only a change to Initialien writes the
' row back through the table adapter at once. Other edits reach the database only when Speichern
' is called.
Option Explicit On
Option Strict On
Public Class cls_Daten_Kasse_StartTasten_Row_Definition
Implements System.ComponentModel.INotifyPropertyChanged
''' <summary>
''' Must be set before Speichern runs, since Speichern calls Update on it; the constructor sets it.
''' </summary>
Public Property objStartTastenTableAdapter As Quatero.Kasse.Daten.Kasse_StartTastenTableAdapters.Kasse_StartTastenTableAdapter

    Private m_Row As Quatero.Kasse.Daten.Kasse_StartTasten.Kasse_StartTastenRow
    Public Property Row() As Quatero.Kasse.Daten.Kasse_StartTasten.Kasse_StartTastenRow
        Get
            Return m_Row
        End Get
        Set(ByVal value As Quatero.Kasse.Daten.Kasse_StartTasten.Kasse_StartTastenRow)
            Me.m_Row = value
            Me.PropertyChanged("Row")
        End Set
    End Property

    Private m_Taste As String
    ''' <summary>
    ''' Reads and writes the row itself, not a field of this class, so Row must be set first.
    ''' </summary>
    Public Property Taste() As String
        Get
            Return Me.Row.Taste
        End Get
        Set(ByVal value As String)
            Me.Row.Taste = value
            Me.PropertyChanged("Taste")
        End Set
    End Property

    Private m_AdrNummer As Integer
    Public Property AdrNummer() As Integer
        Get
            Return Me.Row.AdrNummer
        End Get
        Set(ByVal value As Integer)
            Me.Row.AdrNummer = value
            Me.PropertyChanged("AdrNummer")
        End Set
    End Property

    Private m_Initialien As String
    Public Property Initialien() As String
        Get
            Return Me.Row.Initialien
        End Get
        Set(ByVal value As String)
            Me.Row.Initialien = value
            Me.PropertyChanged("Initialien")
            ' The notification is raised before the row is written back.
            Me.Speichern()
        End Set
    End Property

    Private BeimSpeichern As Boolean
    Public Sub Löschen()

    End Sub
    ''' <summary>
    ''' BeimSpeichern keeps a nested call from starting a second Update while one is already
    ''' running.
    ''' </summary>
    Public Sub Speichern()
        If BeimSpeichern = False Then
            BeimSpeichern = True
            Me.objStartTastenTableAdapter.Update(Row)
            BeimSpeichern = False
        End If
    End Sub

    ''' <summary>
    ''' Row is assigned before the adapter, so the Row notification fires while the adapter is still
    ''' unset.
    ''' </summary>
    Public Sub New(ByVal R As Quatero.Kasse.Daten.Kasse_StartTasten.Kasse_StartTastenRow, ByVal objStartTastenTableAdapter As Quatero.Kasse.Daten.Kasse_StartTastenTableAdapters.Kasse_StartTastenTableAdapter)
        Me.Row = R
        Me.objStartTastenTableAdapter = objStartTastenTableAdapter
    End Sub

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
End Class
