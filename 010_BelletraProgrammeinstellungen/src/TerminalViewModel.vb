' Manages the list of tills. The constructor creates the data object, supplies a table adapter if
' it has none, and loads every till. One command adds a till. Another deletes the row at
' Kassen_AktiveZeile after the user confirms, then reloads the list.
Imports System.Windows.Input
Imports Quatero.Basis.WPF

Public Class TerminalViewModel
    Inherits ViewModelNotifyPropertyChanged

    Sub New()
        MyBase.new()

        Me.objKassen = New Quatero.Kasse.Daten.clsDaten_Kassen

        ' Must run before Get_AlleKassen, which reads through this adapter; an adapter the data
        ' object already holds is kept.
        If Me.objKassen.objKassenTableAdapter Is Nothing Then Me.objKassen.objKassenTableAdapter = New Belletra.POS.KassenTableAdapters.KassenTableAdapter

        Me.objKassen.Get_AlleKassen()
    End Sub

    Private m_objKassen As Quatero.Kasse.Daten.clsDaten_Kassen
    Property objKassen As Quatero.Kasse.Daten.clsDaten_Kassen
        Get
            Return m_objKassen
        End Get
        Set(value As Quatero.Kasse.Daten.clsDaten_Kassen)
            If m_objKassen Is value Then Exit Property
            If m_objKassen Is value Then Exit Property
            SetAndNotify(m_objKassen, value, Function() objKassen)
        End Set
    End Property

    Private cmdKasseDazu As UiDelegateCommand
    ReadOnly Property doKasseDazu As ICommand
        Get
            If (cmdKasseDazu) Is Nothing Then
                cmdKasseDazu = New UiDelegateCommand(AddressOf KasseDazu)
            End If

            Return cmdKasseDazu
        End Get
    End Property

    Sub KasseDazu()
        ' Adds a till with an empty string argument; the list is not reloaded here.
        Me.objKassen.KasseDazu("")
    End Sub

    Private cmdKasseLöschen As UiDelegateCommand
    ReadOnly Property doKasseLöschen As ICommand
        Get
            If (cmdKasseLöschen) Is Nothing Then
                cmdKasseLöschen = New UiDelegateCommand(AddressOf KasseLöschen)
            End If

            Return cmdKasseLöschen
        End Get
    End Property

    ''' <summary>
    ''' Row index of the selected till in objKassen.Rows. It must be a valid index when KasseLöschen
    ''' runs, because it is used without a range check.
    ''' </summary>
    Public Property Kassen_AktiveZeile As Integer

    Sub KasseLöschen()
        If objKassen Is Nothing Then Exit Sub
        If objKassen.Rows.Count <= 0 Then Exit Sub

        ' KassenNr is set before the dialog opens and stays set even when the user cancels.
        objKassen.KassenNr = objKassen.Rows.Item(Kassen_AktiveZeile).KassenNr

        Dim result As Integer = EvrovanWpfMsgBox.Show("Kasse_Einstellungen", "Kasse löschen", "Möchten Sie die Kasse " &
                              objKassen.Rows.Item(Kassen_AktiveZeile).KassenNr.ToString & " löschen", "Kasse löschen",
                              "Löschen", "Abbrechen")

        ' Only a dialog result of 6 deletes the row. The list is then reloaded so the rows reflect
        ' the deletion.
        If (result = 6) Then
            objKassen.Rows.Item(Kassen_AktiveZeile).Löschen()
            objKassen.Get_AlleKassen()
        End If

    End Sub

End Class
