' Provides a WPF record-navigation bar with first, previous, next and last buttons, add and delete
' buttons, print, preview and export buttons, a form-design button, and a combo box for choosing a
' print template. Navigation clicks move a CollectionView assigned to ItemsSource directly and
' fall back to the bound ICommand properties only when ItemsSource is Nothing. A CurrentChanged
' subscription keeps the position and count text boxes in step with the view, and typing a number
' into the position box moves the view back. Templates are read from the database for the current
' PrintFormnummer; the shared callback then picks the first template number, and a change of
' PrintVorlagenummer selects the matching combo row. The constructor makes the control its own
' DataContext, which the template callback needs before it does anything.
Option Compare Text

Imports System.Data
Imports System.ComponentModel
Imports System.Collections.Specialized
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank



Public Class ctlDatensatzNavigation

    ''' <summary>
    ''' Cached template rows for the form number; LoadVorlagen fills it only while it is Nothing, so
    ''' later loads reuse the same rows even when PrintFormnummer has changed.
    ''' </summary>
    Dim objDTDetailVorlagen As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
    ''' <summary>
    ''' Backing field for LoadDefaultVorlagen; because it is a plain field and not a dependency
    ''' property, the flag cannot be the target of a binding.
    ''' </summary>
    Dim blnLoadDefaultVorlagen As Boolean



#Region "DependencyProperties"

    ''' <summary>
    ''' RecordCount and CurrentRecord share RecordCountInfoChanged, which copies each new value into
    ''' its text box.
    ''' </summary>
    Public Shared ReadOnly RecordCountProperty As DependencyProperty = DependencyProperty.Register("RecordCount", GetType(Integer), _
         GetType(ctlDatensatzNavigation), New PropertyMetadata(AddressOf RecordCountInfoChanged))

    Public Shared ReadOnly CurrentRecordProperty As DependencyProperty = DependencyProperty.Register("CurrentRecord", GetType(Integer), _
         GetType(ctlDatensatzNavigation), New PropertyMetadata(AddressOf RecordCountInfoChanged))

    ''' <summary>
    ''' Holds the template view published by LoadVorlagen, so that it can be bound.
    ''' </summary>
    Public Shared ReadOnly ListeVorlagenProperty As DependencyProperty = DependencyProperty.Register("ListeVorlagen", GetType(DataView), _
           GetType(ctlDatensatzNavigation))

    ''' <summary>
    ''' The move commands are used only when ItemsSource is Nothing; the add and delete commands are
    ''' used on every click.
    ''' </summary>
    Public Shared ReadOnly MoveFirstCommandProperty As DependencyProperty = DependencyProperty.Register("MoveFirstCommand", GetType(System.Windows.Input.ICommand), _
        GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly MovePrevCommandProperty As DependencyProperty = DependencyProperty.Register("MovePrevCommand", GetType(System.Windows.Input.ICommand), _
         GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly MoveNextCommandProperty As DependencyProperty = _
        DependencyProperty.Register("MoveNextCommand", GetType(System.Windows.Input.ICommand), GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly MoveLastCommandProperty As DependencyProperty = _
        DependencyProperty.Register("MoveLastCommand", GetType(System.Windows.Input.ICommand), GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly AddNewCommandProperty As DependencyProperty = _
        DependencyProperty.Register("AddNewCommand", GetType(System.Windows.Input.ICommand), GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly DelPosCommandProperty As DependencyProperty = _
        DependencyProperty.Register("DelPosCommand", GetType(System.Windows.Input.ICommand), GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly PrintCommandProperty As DependencyProperty = _
         DependencyProperty.Register("PrintCommand", GetType(System.Windows.Input.ICommand), _
         GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly PrintPreviewCommandProperty As DependencyProperty = _
        DependencyProperty.Register("PrintPreviewCommand", GetType(System.Windows.Input.ICommand), _
        GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly OpenFormgestaltungCommandProperty As DependencyProperty = _
         DependencyProperty.Register("OpenFormgestaltungCommand", GetType(System.Windows.Input.ICommand), _
         GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly ExportCommandProperty As DependencyProperty = _
         DependencyProperty.Register("ExportCommand", GetType(System.Windows.Input.ICommand), _
         GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly PrintCommandVisibilityProperty As DependencyProperty = _
            DependencyProperty.Register("PrintCommandVisibility", GetType(Visibility), _
            GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly PrintPreviewCommandVisibilityProperty As DependencyProperty = _
           DependencyProperty.Register("PrintPreviewCommandVisibility", GetType(Visibility), _
           GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly PrintVorlageAuswahlVisibilityProperty As DependencyProperty = _
           DependencyProperty.Register("PrintVorlageAuswahlVisibility", GetType(Visibility), _
           GetType(ctlDatensatzNavigation), New PropertyMetadata(AddressOf PrintVorlageVisibilityChanged))
    ''' <summary>
    ''' Because a binding or style sets the property without passing through the CLR setter, this
    ''' callback mirrors the new Visibility onto both the design button and the template combo.
    ''' </summary>
    Private Shared Sub PrintVorlageVisibilityChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim ctlNavigation As ctlDatensatzNavigation

        ctlNavigation = TryCast(d, ctlDatensatzNavigation)
        If ctlNavigation IsNot Nothing Then
            ctlNavigation.cmdOpenLLDesign.Visibility = e.NewValue
            ctlNavigation.VorlageAuswahl.Visibility = e.NewValue
        End If
    End Sub


    Public Shared ReadOnly ExportCommandVisibilityProperty As DependencyProperty = _
           DependencyProperty.Register("ExportCommandVisibility", GetType(Visibility), _
           GetType(ctlDatensatzNavigation))

    ''' <summary>
    ''' PrintFormnummer defaults to 0 and PrintVorlagenummer to 1; both go to
    ''' PrintFormnummerChanged, which tells them apart by property name.
    ''' </summary>
    Public Shared ReadOnly PrintFormnummerProperty As DependencyProperty = _
              DependencyProperty.Register("PrintFormnummer", GetType(Integer), _
              GetType(ctlDatensatzNavigation), New PropertyMetadata(0, New PropertyChangedCallback(AddressOf PrintFormnummerChanged)))

    Public Shared ReadOnly PrintVorlagenummerProperty As DependencyProperty = _
            DependencyProperty.Register("PrintVorlagenummer", GetType(Integer), _
            GetType(ctlDatensatzNavigation), New PropertyMetadata(1, New PropertyChangedCallback(AddressOf PrintFormnummerChanged)))

    ''' <summary>
    ''' Append and delete share one callback; the callback runs only on a change, so until the first
    ''' change the buttons keep the visibility they were given in the XAML.
    ''' </summary>
    Public Shared ReadOnly AllowPosAppendProperty As DependencyProperty =
            DependencyProperty.Register("AllowPosAppend", GetType(Boolean), _
            GetType(ctlDatensatzNavigation), New PropertyMetadata(AddressOf AllowPosAppendChanged))

    Public Shared ReadOnly AllowPosDeleteProperty As DependencyProperty =
            DependencyProperty.Register("AllowPosDelete", GetType(Boolean), _
            GetType(ctlDatensatzNavigation), New PropertyMetadata(AddressOf AllowPosAppendChanged))

    ''' <summary>
    ''' ItemsSource is typed Object, and the code calls count, SelectedIndex and the MoveCurrentTo
    ''' methods on it late-bound.
    ''' </summary>
    Public Shared ReadOnly ItemsSourceProperty As DependencyProperty = _
            DependencyProperty.Register("ItemsSource", GetType(Object), _
            GetType(ctlDatensatzNavigation), New PropertyMetadata(AddressOf ItemsSourceChanged))

#End Region

    Public Property ItemsSource As Object
        Get
            Return GetValue(ItemsSourceProperty)
        End Get
        Set(value As Object)
            ' The handler is removed before the value changes and added again afterwards, so the
            ' CurrentChanged subscription belongs to the view that is current after the call.
            AddRemoveItemsSourceHandler(False)
            SetValue(ItemsSourceProperty, value)
            AddRemoveItemsSourceHandler(True)
            If value IsNot Nothing Then
                ' Shows the total at once instead of waiting for the first CurrentChanged event.
                AnzeigeRecordCount.Text = value.count
            End If

        End Set
    End Property
    Private Shared Sub RecordCountInfoChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)

        Dim ctlRecordCount As ctlDatensatzNavigation

        ctlRecordCount = TryCast(d, ctlDatensatzNavigation)

        If ctlRecordCount IsNot Nothing Then
            ' One callback serves both properties, so the property name decides which text box
            ' receives the value.
            Select Case e.Property.Name
                Case "RecordCount" : ctlRecordCount.AnzeigeRecordCount.Text = e.NewValue
                Case "CurrentRecord" : ctlRecordCount.CurrentRecordNr.Text = e.NewValue
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Bindings bypass the CLR setter, so this callback passes the value through the setter to get
    ''' its handler wiring and count display.
    ''' </summary>
    Private Shared Sub ItemsSourceChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)

        Dim ctlRecordCount As ctlDatensatzNavigation


        ctlRecordCount = TryCast(d, ctlDatensatzNavigation)

        If ctlRecordCount IsNot Nothing Then
            ' SetValue with an unchanged value raises no new callback, so this assignment does not
            ' recurse.
            ctlRecordCount.ItemsSource = e.NewValue
            ' A CollectionView has no SelectedIndex member, so for such sources the late-bound
            ' call throws and the empty Catch leaves the text unchanged.
            Try
                ctlRecordCount.CurrentRecordNr.Text = ctlRecordCount.ItemsSource.SelectedIndex
            Catch ex As Exception

            End Try

        End If

    End Sub

    Private Sub HandleCollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)

    End Sub

    ''' <summary>
    ''' Only CollectionView sources are wired; Nothing or any other type is ignored, and removing a
    ''' handler that is not attached has no effect.
    ''' </summary>
    Public Sub AddRemoveItemsSourceHandler(Add As Boolean)

        If Me.ItemsSource Is Nothing Then Exit Sub
        If TypeOf (Me.ItemsSource) Is CollectionView Then
            Dim CollView As CollectionView
            CollView = DirectCast(Me.ItemsSource, CollectionView)
            If (Add) Then
                AddHandler CollView.CurrentChanged, AddressOf Me.HandleCurrentChanged
            Else
                RemoveHandler CollView.CurrentChanged, AddressOf Me.HandleCurrentChanged
            End If

            CollView = Nothing
        End If


    End Sub
    ''' <summary>
    ''' Shows the 1-based position; for example, CurrentPosition 0 displays 1, and -1 (before the
    ''' first item) displays 0.
    ''' </summary>
    Private Sub HandleCurrentChanged(sender As Object, e As EventArgs)
        Dim cvListe As CollectionView
        If TypeOf (Me.ItemsSource) Is CollectionView Then
            cvListe = CType(Me.ItemsSource, CollectionView)
            CurrentRecordNr.Text = cvListe.CurrentPosition + 1
            ' The count is written only when it differs from the text shown, which avoids an extra
            ' TextChanged on every move.
            If Me.AnzeigeRecordCount.Text <> cvListe.Count Then
                AnzeigeRecordCount.Text = cvListe.Count
            End If
            cvListe = Nothing
        End If

    End Sub

    Public Property AllowPosAppend As Boolean
        Get
            Return GetValue(AllowPosAppendProperty)
        End Get
        Set(value As Boolean)
            SetValue(AllowPosAppendProperty, value)
            ' The AllowPosAppendChanged callback makes the same change, so the setter and a
            ' binding leave the button in the same state.
            If value Then
                AddNew.Visibility = Visibility.Visible
            Else
                AddNew.Visibility = Visibility.Collapsed
            End If

        End Set
    End Property

    Private Shared Sub AllowPosAppendChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)

        Dim ctlRecordCount As ctlDatensatzNavigation


        ctlRecordCount = TryCast(d, ctlDatensatzNavigation)

        If ctlRecordCount IsNot Nothing Then
            Select Case e.Property.Name
                ' e.NewValue is a boxed Boolean that is evaluated late-bound in the If.
                Case "AllowPosAppend" : If e.NewValue Then ctlRecordCount.AddNew.Visibility = Visibility.Visible Else ctlRecordCount.AddNew.Visibility = Visibility.Collapsed
                Case "AllowPosDelete" : If e.NewValue Then ctlRecordCount.DeletePos.Visibility = Visibility.Visible Else ctlRecordCount.DeletePos.Visibility = Visibility.Collapsed
            End Select
        End If

    End Sub
    Public Property AllowPosDelete As Boolean
        Get
            Return GetValue(AllowPosDeleteProperty)
        End Get
        Set(value As Boolean)
            ' Mirrors AllowPosAppend for the delete button; the shared callback covers values set
            ' by binding.
            SetValue(AllowPosDeleteProperty, value)
            If value Then
                DeletePos.Visibility = Visibility.Visible
            Else
                DeletePos.Visibility = Visibility.Collapsed
            End If

        End Set
    End Property

    'These are wrapper properties for interacting with RecordCountProperty
    Public Property RecordCount() As String
        Get
            Return DirectCast(Me.GetValue(RecordCountProperty), String)
        End Get
        Set(ByVal value As String)
            SetValue(RecordCountProperty, value)
        End Set
    End Property

    Public Property CurrentRecord() As Integer
        Get
            Return Me.GetValue(CurrentRecordProperty)
        End Get
        Set(ByVal value As Integer)
            SetValue(CurrentRecordProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Runs only for a positive PrintFormnummer: it fills the cache once through the table adapter,
    ''' filtered by that number, and then publishes the cache's DefaultView.
    ''' </summary>
    Private Sub LoadVorlagen()
        Dim objTA As tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
        Dim objOLV As Object
        If Me.PrintFormnummer > 0 Then
            If objDTDetailVorlagen Is Nothing Then
                objTA = New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
                objDTDetailVorlagen = New tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable

                objTA.FillBy(objDTDetailVorlagen, Me.PrintFormnummer)
            End If
            objOLV = Me.ListeVorlagen
            Me.ListeVorlagen = objDTDetailVorlagen.DefaultView
            ' When the cache already existed, the same DefaultView is assigned again and SetValue
            ' sees no change, so this explicit notification with the old and new values still
            ' reaches dependents.
            OnPropertyChanged(New System.Windows.DependencyPropertyChangedEventArgs(ListeVorlagenProperty, _
                                                                                    objOLV, Me.ListeVorlagen))
        End If
    End Sub

    Public Property LoadDefaultVorlagen As Boolean
        Get
            Return blnLoadDefaultVorlagen
        End Get
        Set(value As Boolean)
            ' Setting True loads the templates at once; setting False only stores the flag and
            ' leaves any loaded list in place.
            blnLoadDefaultVorlagen = value
            If value Then
                LoadVorlagen()
            End If
        End Set
    End Property
    Public Property ListeVorlagen As DataView
        Get
            Return GetValue(ListeVorlagenProperty)
        End Get
        Set(value As DataView)
            SetValue(ListeVorlagenProperty, value)
        End Set
    End Property

    Public Property MoveFirstCommand As System.Windows.Input.ICommand
        Get
            Return GetValue(MoveFirstCommandProperty)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(MoveFirstCommandProperty, value)
        End Set
    End Property
    Public Property MovePrevCommand As System.Windows.Input.ICommand
        Get
            Return GetValue(MovePrevCommandProperty)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(MovePrevCommandProperty, value)
        End Set
    End Property
    Public Property MoveNextCommand As System.Windows.Input.ICommand
        Get
            Return GetValue(MoveNextCommandProperty)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(MoveNextCommandProperty, value)
        End Set
    End Property
    Public Property MoveLastCommand As System.Windows.Input.ICommand
        Get
            Return GetValue(MoveLastCommandProperty)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(MoveLastCommandProperty, value)
        End Set
    End Property
    Public Property AddNewCommand As System.Windows.Input.ICommand
        Get
            Return GetValue(AddNewCommandProperty)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(AddNewCommandProperty, value)
        End Set
    End Property
    Public Property DelPosCommand As System.Windows.Input.ICommand
        Get
            Return GetValue(DelPosCommandProperty)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(DelPosCommandProperty, value)
        End Set
    End Property

    Public Property PrintCommand As System.Windows.Input.ICommand
        Get
            Return GetValue(PrintCommandProperty)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(PrintCommandProperty, value)
        End Set
    End Property

    Public Property PrintPreviewCommand As System.Windows.Input.ICommand
        Get
            Return GetValue(PrintPreviewCommandProperty)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(PrintPreviewCommandProperty, value)
        End Set
    End Property

    Public Property ExportCommand As System.Windows.Input.ICommand
        Get
            Return GetValue(ExportCommandProperty)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(ExportCommandProperty, value)
        End Set
    End Property
    Public Property OpenFormgestaltungCommand As System.Windows.Input.ICommand
        Get
            Return GetValue(OpenFormgestaltungCommandProperty)
        End Get
        Set(value As System.Windows.Input.ICommand)
            SetValue(OpenFormgestaltungCommandProperty, value)
        End Set
    End Property

    Private Sub ChangeOpenLLDesign(sender As Object, e As EventArgs)
        ' Enables the design button only while OpenFormgestaltungCommand reports that it can run
        ' with a Nothing parameter.
        cmdOpenLLDesign.IsEnabled = OpenFormgestaltungCommand.CanExecute(Nothing)
    End Sub

    Public Property PrintCommandVisibility As Visibility
        Get
            Return GetValue(PrintCommandVisibilityProperty)
        End Get
        Set(value As Visibility)
            ' These visibility properties register no callback, so only this CLR setter copies the
            ' value onto the button.
            SetValue(PrintCommandVisibilityProperty, value)
            Print.Visibility = value
        End Set
    End Property
    Public Property PrintPreviewCommandVisibility As Visibility
        Get
            Return GetValue(PrintPreviewCommandVisibilityProperty)
        End Get
        Set(value As Visibility)
            SetValue(PrintPreviewCommandVisibilityProperty, value)
            PrintPreview.Visibility = value
        End Set
    End Property
    Public Property ExportCommandVisibility As Visibility
        Get
            Return GetValue(ExportCommandVisibilityProperty)
        End Get
        Set(value As Visibility)
            SetValue(ExportCommandVisibilityProperty, value)
            Export.Visibility = value
        End Set
    End Property

    Public Property PrintVorlageAuswahlVisibility As Visibility
        Get
            Return GetValue(PrintVorlageAuswahlVisibilityProperty)
        End Get
        Set(value As Visibility)
            ' The registered callback does the same work for values that come from a binding.
            SetValue(PrintVorlageAuswahlVisibilityProperty, value)
            cmdOpenLLDesign.Visibility = value
            VorlageAuswahl.Visibility = value
        End Set
    End Property



    Private Shared Sub PrintFormnummerChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)

        Dim ctlRecordCount As ctlDatensatzNavigation
        Dim dtVorlage As DataTable
        Dim drVorlage As DataRowView


        ctlRecordCount = TryCast(d, ctlDatensatzNavigation)


        ' Does nothing until RootControl has a DataContext; the constructor sets it to the control
        ' itself.
        If ctlRecordCount.RootControl.DataContext IsNot Nothing Then

            Select Case e.Property.Name
                Case "PrintFormnummer"
                    If e.NewValue > 0 Then
                        ctlRecordCount.PrintFormnummer = e.NewValue
                        ' Resetting to 0 makes the later assignment a real change. For example, if
                        ' the old template was 5 and the new form's first template is also 5, then
                        ' without the reset SetValue(5) would raise nothing and the combo would
                        ' not be reselected.
                        If ctlRecordCount.PrintVorlagenummer > 0 Then ctlRecordCount.PrintVorlagenummer = 0
                        If ctlRecordCount.LoadDefaultVorlagen Then
                            ctlRecordCount.LoadDefaultVorlagen = True
                        End If
                        ' The combo is shown first and hidden again further down if no template
                        ' exists.
                        ctlRecordCount.VorlageAuswahl.Visibility = Visibility.Visible
                        ' Reads the template rows whose FormStatus equals the new form number and
                        ' whose FormNummer is positive; the first row's FormNummer becomes the
                        ' selected template.
                        dtVorlage = SqlConnect.OpenDataset("SELECT FormNummer, VorlagenBez FROM Auftrag_Formular_Neu WHERE FormStatus=" & e.NewValue & " AND FormNummer>0").Tables(0)
                        If dtVorlage.Rows.Count > 0 Then
                            ctlRecordCount.PrintVorlagenummer = dtVorlage.Rows(0)("FormNummer")
                        Else
                            ctlRecordCount.VorlageAuswahl.Visibility = Visibility.Hidden
                        End If
                    Else
                        ' A form number of 0 or below hides the template choice.
                        ctlRecordCount.VorlageAuswahl.Visibility = Visibility.Hidden


                    End If

                Case "PrintVorlagenummer"


                    ' Walks the combo's items as DataRowView rows and selects the first row whose
                    ' FormNummer equals the new value; with no match, or with no item source yet,
                    ' the selection stays as it was.
                    If ctlRecordCount.VorlageAuswahl.ItemsSource IsNot Nothing Then
                        For Each drVorlage In ctlRecordCount.VorlageAuswahl.ItemsSource
                            If drVorlage.Row("FormNummer") = e.NewValue Then
                                ctlRecordCount.VorlageAuswahl.SelectedItem = drVorlage
                                Exit For
                            End If
                        Next
                    End If

            End Select
        End If

    End Sub

    Public Property PrintFormnummer As Integer
        Get
            Return GetValue(PrintFormnummerProperty)
        End Get
        Set(value As Integer)
            SetValue(PrintFormnummerProperty, value)
            ' Template loading here depends on the LoadDefaultVorlagen flag, so the list is only
            ' reloaded when the flag is set and the number is positive.
            If LoadDefaultVorlagen AndAlso value > 0 Then LoadVorlagen()
        End Set
    End Property
    Public Property PrintVorlagenummer As Integer
        Get
            Return GetValue(PrintVorlagenummerProperty)
        End Get
        Set(value As Integer)
            ' The change callback, not this setter, updates the combo selection.
            SetValue(PrintVorlagenummerProperty, value)

        End Set
    End Property

    ''' <summary>
    ''' A non-Nothing ItemsSource takes precedence: a CollectionView is moved, and any other source
    ''' type makes the click do nothing, without falling back to the command.
    ''' </summary>
    Private Sub MoveFirst_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles MoveFirst.Click
        If Me.ItemsSource IsNot Nothing Then
            If TypeOf Me.ItemsSource Is CollectionView Then
                Me.ItemsSource.MoveCurrentToFirst()
            End If
        Else
            ' First and last run their commands without consulting CanExecute, while next and
            ' previous check it first.
            If MoveFirstCommand IsNot Nothing Then MoveFirstCommand.Execute(Nothing)
        End If

    End Sub
    Private Sub MoveLast_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles MoveLast.Click
        If Me.ItemsSource IsNot Nothing Then
            If TypeOf Me.ItemsSource Is CollectionView Then
                Me.ItemsSource.MoveCurrentToLast()
            End If
        Else
            If MoveLastCommand IsNot Nothing Then MoveLastCommand.Execute(Nothing)
        End If
    End Sub

    Private Sub MoveNext_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles MoveNext.Click
        If Me.ItemsSource IsNot Nothing Then
            If TypeOf Me.ItemsSource Is CollectionView Then
                ' At the last item this moves past the end, so CurrentPosition equals Count; with
                ' 10 items, HandleCurrentChanged then displays 11.
                Me.ItemsSource.MoveCurrentToNext()
            End If
        Else
            If MoveNextCommand IsNot Nothing Then
                If MoveNextCommand.CanExecute(Nothing) Then
                    MoveNextCommand.Execute(Nothing)
                End If
            End If
        End If

    End Sub
    Private Sub MovePrev_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles MovePrev.Click
        If Me.ItemsSource IsNot Nothing Then
            If TypeOf Me.ItemsSource Is CollectionView Then
                ' Before the first item CurrentPosition becomes -1, and the position box shows 0.
                Me.ItemsSource.MoveCurrentToPrevious()
            End If
        Else
            If MovePrevCommand IsNot Nothing Then
                If MovePrevCommand.CanExecute(Nothing) Then
                    MovePrevCommand.Execute(Nothing)
                End If
            End If
        End If
    End Sub

    Private Sub AddNew_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles AddNew.Click
        ' Runs the command without a CanExecute check; appending itself is left to the command.
        If AddNewCommand IsNot Nothing Then
            AddNewCommand.Execute(Nothing)
        End If
    End Sub

    Private Sub VorlageAuswahl_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles VorlageAuswahl.SelectionChanged
        ' Copies the combo's SelectedValue into PrintVorlagenummer only when something was added
        ' to the selection, so clearing the selection keeps the previous number.
        If e.AddedItems.Count > 0 AndAlso Me.VorlageAuswahl.SelectedValue IsNot Nothing Then
            Me.PrintVorlagenummer = Me.VorlageAuswahl.SelectedValue
        End If
    End Sub

    ''' <summary>
    ''' Making RootControl's DataContext the control itself lets the XAML bindings inside resolve
    ''' against its own properties rather than the host's data.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.RootControl.DataContext = Me
    End Sub

    Private Sub ctlDatensatzNavigation_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' Sets the self DataContext again when the control is loaded.
        Me.RootControl.DataContext = Me
    End Sub

    Private Sub DeletePos_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles DeletePos.Click
        ' Runs the command without a CanExecute check, and does nothing when no command is bound.
        If Me.DelPosCommand IsNot Nothing Then Me.DelPosCommand.Execute(Nothing)
    End Sub

    ''' <summary>
    ''' Wired to TextChanged, so it also runs when HandleCurrentChanged writes the position. For a
    ''' CollectionView, the text "3" moves to index 2, and writing back the same position is a round
    ''' trip to the same record.
    ''' </summary>
    Private Sub CurrentRecordNr_LostFocus(sender As Object, e As System.Windows.RoutedEventArgs) Handles CurrentRecordNr.TextChanged
        If IsNumeric(CurrentRecordNr.Text) Then
            If TypeOf Me.ItemsSource Is CollectionView Then
                DirectCast(Me.ItemsSource, CollectionView).MoveCurrentToPosition(Val(CurrentRecordNr.Text) - 1)
            Else
                Try
                    ' For other sources the typed number goes to CurrentRecord, and any conversion
                    ' error is swallowed.
                    CurrentRecord = CurrentRecordNr.Text
                Catch ex As Exception
                End Try

            End If
        End If
    End Sub

End Class
