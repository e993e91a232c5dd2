' Handles the grid of goods-receipt wizard steps and hands saving on unload to the view model,
' passing the grid so open edits can be committed. Closing an action-type drop-down fills the
' selected step's description according to its type. For types 1 and 2 it first asks for a
' supplier and stores the chosen value as parameter type 1 of that step, keyed by the step's
' Reihenfolge. A flag on the view model can veto a selection change in the grid.
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis.WPF
Imports BelleTra.Adressen.Allgemein
Public Class WareneingangWizzardView
    Inherits Schnittstellen.VorgabeViewControl

#Region " Variablen und Damit verbundene "

    'Verbindung zur Datenbank
    Private objWizzard As Quatero.Basis.Datenbank.SqlConnectResult

#End Region

#Region " Funktionen "

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Same order as the unload of the other settings views: base unload, then save; a False result
    ''' brings this view back as the current content.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        'Speichervorgang im ViewModel durchführen
        If Not HandleSaveValues() Then
            If Me.DataContext IsNot Nothing Then
                Dim objTmp As WareneingangWizzardViewModel
                objTmp = TryCast(Me.DataContext, WareneingangWizzardViewModel)
                If objTmp IsNot Nothing Then
                    Me.MainWindowModel.CurrentContentView = Me
                End If

            End If


        End If

    End Sub

    Private Function HandleSaveValues() As Boolean

        ' The save runs only when the base class asks for it and the DataContext is this view's
        ' model; otherwise True lets the unload go on.
        If MyBase.VorgabeViewSaveValues = True AndAlso Me.DataContext IsNot Nothing Then
            Dim objTmp As WareneingangWizzardViewModel
            objTmp = TryCast(Me.DataContext, WareneingangWizzardViewModel)
            If objTmp IsNot Nothing Then
                Return objTmp.Unload_VorgabewerteSaveValues(Me.grdWizzard)
            End If
        End If
        Return True
    End Function


    Private Sub grdWizzard_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles grdWizzard.SelectionChanged

        Dim objModel As WareneingangWizzardViewModel = TryCast(Me.DataContext, WareneingangWizzardViewModel)

        ' The flag vetoes exactly one selection change: it is reset right after cancelling, so the
        ' next change goes through.
        If objModel IsNot Nothing AndAlso objModel.TexteCancelSelectedChanged Then
            grdWizzard.CancelSelectionChanged(e)
            objModel.TexteCancelSelectedChanged = False
        End If

    End Sub

    ''' <summary>
    ''' Handling der Combobox
    ''' </summary>
    Private Sub SetComboBoxHandler(sender As Object, e As RoutedEventArgs)

        ' sender is converted implicitly, so it has to be a ComboBox; each call adds one more
        ' DropDownClosed handler to it.
        Dim combo As ComboBox = sender
        AddHandler combo.DropDownClosed, AddressOf AktionTypClosed

    End Sub

    ''' <summary>
    ''' Handles a Combobox
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub HandleBeschreibung()

        Dim WizzModel As WareneingangWizzardViewModel = TryCast(Me.DataContext, WareneingangWizzardViewModel)
        ' Nothing happens without a selected step. Types 1 and 2 change the description only when
        ' the user confirms a choice, and any other type value leaves it as it is.
        If WizzModel.ListSelectedItem IsNot Nothing Then
            Select Case WizzModel.ListSelectedItem.AktionsTyp
                Case 1
                    Dim objLieferant As New LieferantenauswahlView
                    If objLieferant.ShowDialog = True Then
                        WizzModel.ListSelectedItem.Beschreibung = objLieferant.LieferantDetails
                        UpdateWizzardPar(WizzModel.ListSelectedItem.Reihenfolge, objLieferant.ZielFormat) 'für Bestellung und Fremdlieferant
                    End If
                Case 2
                    MsgBox("Bitte wählen Sie im folgenden Dialog den Lieferanten bei dem die nicht lieferbaren Titel bestellt werden sollen")
                    Dim objAdr As Adresse = Adresse.Suchen(AdrGruppe.Lieferant)
                    If objAdr IsNot Nothing Then
                        ' The description is cut to 100 characters.
                        WizzModel.ListSelectedItem.Beschreibung = Left("vorhandene ELSe verarbeiten - nicht lieferbare Artikel bei " & objAdr.SuchName & " bestellen", 100)
                        UpdateWizzardPar(WizzModel.ListSelectedItem.Reihenfolge, objAdr.Nummer) 'für Bestellung und Fremdlieferant
                    End If
                Case 3
                    WizzModel.ListSelectedItem.Beschreibung = "im Druckstapel enthaltene Abholschein ausgeben"
                Case 4
                    WizzModel.ListSelectedItem.Beschreibung = "Druckstapel ohne Rückfrage löschen"
                Case 5
                    WizzModel.ListSelectedItem.Beschreibung = "Dialog mit den nicht verarbeitbaren ELS Positionen öffnen"
            End Select
        End If
    End Sub


    Private Sub UpdateWizzardPar(SortId As Integer, Parameter As String)
        ' Delete followed by insert leaves one type-1 parameter per SortID from this path. Single
        ' quotes in the value are doubled for the SQL literal, e.g. a'b becomes 'a''b', while the
        ' Integer SortId is joined in directly.
        Quatero.Basis.Datenbank.SQLConnect.RunSql("DELETE FROM Artikel_WareneingangWizzard_Par WHERE SortID=" & SortId & " AND Parametertyp=1", True, True, 30)
        Quatero.Basis.Datenbank.SQLConnect.RunSql("INSERT INTO Artikel_WareneingangWizzard_Par(SortID,ParameterTyp,Parameter) VALUES(" & SortId & ",1,'" & Replace(Parameter, "'", "''") & "')", True, True, 30)

    End Sub

    ''' <summary>
    ''' Handle Combobox Methode
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AktionTypClosed(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Runs when the drop-down closes and reads AktionsTyp from the selected step.
        HandleBeschreibung()

    End Sub

#End Region



End Class
