' Exposes the start-key definitions (objTasten) to a grid and edits the row the view marks as
' current. The view writes the selected row index into AktuelleZeile_Tasten. The two commands then
' change that row: one assigns a supplier address number, the other clears the number and
' initials. Each command saves the row and then calls GetTasten. CmdCellChanged is bound but does
' nothing, and the background colour is read from the global settings.
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Kasse.Daten
Imports BelleTra.Adressen


Public Class KurztastenViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged

    Private m_objTasten As cls_Daten_Kasse_StartTasten_Vorgaben

    ''' <summary>
    ''' Assigning through the property runs its equality check and raises the first notification
    ''' during construction.
    ''' </summary>
    Public Sub New()
        objTasten = New cls_Daten_Kasse_StartTasten_Vorgaben
    End Sub

#Region "Tastenzuweisung in Einstellungen"
    Public Property objTasten As cls_Daten_Kasse_StartTasten_Vorgaben
        Get
            Return m_objTasten
        End Get
        Set(value As cls_Daten_Kasse_StartTasten_Vorgaben)
            If EqualityComparer(Of cls_Daten_Kasse_StartTasten_Vorgaben).Default.Equals(m_objTasten, value) Then Return
            SetAndNotify(m_objTasten, value, Function() objTasten)
        End Set
    End Property

    Private _CmdCellChanged As Quatero.Basis.WPF.UiDelegateCommand
    Public ReadOnly Property CmdCellChanged As ICommand
        Get
            If _CmdCellChanged Is Nothing Then
                ' The delegate is empty, so executing this command has no effect. It exists only
                ' so that a binding has a target.
                _CmdCellChanged = New Quatero.Basis.WPF.UiDelegateCommand(Sub()

                                                                           End Sub)
            End If
            Return _CmdCellChanged
        End Get
    End Property

    Dim cmdAdresseSuchen As Quatero.Basis.WPF.UiDelegateCommand
    Public ReadOnly Property doAdresseSuchen As ICommand
        Get
            If cmdAdresseSuchen Is Nothing Then
                ' Like the other commands, it is created on first read and cached, so bindings
                ' always get the same instance.
                cmdAdresseSuchen = New Quatero.Basis.WPF.UiDelegateCommand(AddressOf AdresseSuchen)
            End If
            Return cmdAdresseSuchen
        End Get
    End Property

    Dim cmdTasteEntfernen As Quatero.Basis.WPF.UiDelegateCommand
    Public ReadOnly Property doBtnTasteEntfernen As ICommand
        Get
            If cmdTasteEntfernen Is Nothing Then
                cmdTasteEntfernen = New Quatero.Basis.WPF.UiDelegateCommand(AddressOf StartTasteLöschen)
            End If
            Return cmdTasteEntfernen
        End Get
    End Property

    ''' <summary>
    ''' Row index into objTasten.Rows, used by both commands. It must be a valid index when a
    ''' command runs, because Rows.Item is called without a range check.
    ''' </summary>
    Private _AktuelleZeile_Tasten As Integer
    Public Property AktuelleZeile_Tasten As Integer
        Get
            Return _AktuelleZeile_Tasten
        End Get
        Set(value As Integer)
            If _AktuelleZeile_Tasten = value Then Return
            SetAndNotify(_AktuelleZeile_Tasten, value, Function() AktuelleZeile_Tasten)
        End Set
    End Property

    Private _AktuelleZeile_TastenCell As Integer
    Public Property AktuelleZeile_TastenCell As Integer
        Get
            Return _AktuelleZeile_TastenCell
        End Get
        Set(value As Integer)
            If _AktuelleZeile_TastenCell = value Then Return
            SetAndNotify(_AktuelleZeile_TastenCell, value, Function() AktuelleZeile_TastenCell)
        End Set
    End Property
    ''' <summary>
    ''' The value is re-read from globalVorgaben() on every get and has no notification of its own,
    ''' so the view picks up changes only when it re-reads the property.
    ''' </summary>
    Public ReadOnly Property Hintergrund_Tabelle_Selected As String
        Get
            Return Quatero.Kasse.Daten.VorgabenVerwalten.globalVorgaben().Hintergrund_Tabelle_Selected
        End Get
    End Property


    Private Sub AdresseSuchen()
        ' The search is limited to the supplier address group. A Nothing result leaves the row
        ' untouched.
        Dim adr As BelleTra.Adressen.Allgemein.Adresse = Allgemein.Adresse.Suchen(AdrGruppe.Lieferant)
        If adr IsNot Nothing Then
            ' Each line indexes the row again and casts it to the row definition type. A row of
            ' another type would make the cast fail.
            CType(objTasten.Rows.Item(AktuelleZeile_Tasten), cls_Daten_Kasse_StartTasten_Row_Definition).AdrNummer = adr.Nummer
            CType(objTasten.Rows.Item(AktuelleZeile_Tasten), cls_Daten_Kasse_StartTasten_Row_Definition).Speichern()
            ' Called after Speichern, so whatever GetTasten loads already includes the saved row.
            objTasten.GetTasten()
        End If
    End Sub
    Private Sub StartTasteLöschen()
        ' Clears the assignment with the same save-then-reload order as AdresseSuchen. AdrNummer
        ' is set to Nothing, which is its type's default, and the initials are set to an empty
        ' string.
        CType(objTasten.Rows.Item(AktuelleZeile_Tasten), cls_Daten_Kasse_StartTasten_Row_Definition).AdrNummer = Nothing
        CType(objTasten.Rows.Item(AktuelleZeile_Tasten), cls_Daten_Kasse_StartTasten_Row_Definition).Initialien = ""
        CType(objTasten.Rows.Item(AktuelleZeile_Tasten), cls_Daten_Kasse_StartTasten_Row_Definition).Speichern()
        objTasten.GetTasten()
    End Sub

#End Region
End Class
