' A WPF user control for record navigation, with add and delete position buttons, print, preview
' and export buttons and a print-template list. The buttons do no work themselves. Their click
' handlers pass the action on to ICommand dependency properties that the host supplies.
' PrintFormnummer and PrintVorlagenummer share one change callback. Setting a form number above
' zero resets the template number, may reload the default templates, looks up the first matching
' template in Auftrag_Formular_Neu and selects it in the list. The inner root element's
' DataContext points at the control itself, so the XAML binds to these properties.
Option Compare Text
Imports System.Windows.Input
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.DataSets.tblAuftrag_Formular_Neu
Imports Quatero.Basis.DataSets.tblAuftrag_Formular_NeuTableAdapters
Imports Quatero.Basis.App
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis.Registry
''' <summary>
''' Defines a WpfFrame for navigation through DataSets.
''' </summary>
Partial Public Class ctlDatensatzNavigation
    Inherits UserControl

    ''' <summary>
    ''' Caches the template rows for the form number that was current when LoadDefaultVorlagen first
    ''' loaded them. Once filled it is reused and never refilled, even if PrintFormnummer changes
    ''' later.
    ''' </summary>
    Private objDTDetailVorlagen As Auftrag_Formular_NeuDataTable
    ''' <summary>
    ''' Backing field for LoadDefaultVorlagen. It is a plain CLR property, so loading happens only
    ''' in its setter and never from a WPF change notification.
    ''' </summary>
    Private blnLoadDefaultVorlagen As Boolean
    ''' <summary>
    ''' RecordCount and CurrentRecord are registered without metadata, so they default to 0 and have
    ''' no change callback. They only carry values for display.
    ''' </summary>
    Public Shared ReadOnly RecordCountProperty As DependencyProperty = _
    DependencyProperty.Register("RecordCount", GetType(Integer), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly CurrentRecordProperty As DependencyProperty = _
    DependencyProperty.Register("CurrentRecord", GetType(Integer), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly ListeVorlagenProperty As DependencyProperty = _
    DependencyProperty.Register("ListeVorlagen", GetType(DataView), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly MoveFirstCommandProperty As DependencyProperty = _
    DependencyProperty.Register("MoveFirstCommand", GetType(ICommand), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly MovePrevCommandProperty As DependencyProperty = _
    DependencyProperty.Register("MovePrevCommand", GetType(ICommand), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly MoveNextCommandProperty As DependencyProperty = _
    DependencyProperty.Register("MoveNextCommand", GetType(ICommand), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly MoveLastCommandProperty As DependencyProperty = _
    DependencyProperty.Register("MoveLastCommand", GetType(ICommand), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly AddNewCommandProperty As DependencyProperty = _
    DependencyProperty.Register("AddNewCommand", GetType(ICommand), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly DelPosCommandProperty As DependencyProperty = _
    DependencyProperty.Register("DelPosCommand", GetType(ICommand), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly PrintCommandProperty As DependencyProperty = _
    DependencyProperty.Register("PrintCommand", GetType(ICommand), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly PrintPreviewCommandProperty As DependencyProperty = _
    DependencyProperty.Register("PrintPreviewCommand", GetType(ICommand), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly OpenFormgestaltungCommandProperty As DependencyProperty = _
    DependencyProperty.Register("OpenFormgestaltungCommand", GetType(ICommand), GetType(ctlDatensatzNavigation))
    Public Shared ReadOnly ExportCommandProperty As DependencyProperty = _
    DependencyProperty.Register("ExportCommand", GetType(ICommand), GetType(ctlDatensatzNavigation))
    Public Property AllowPosAppend As Boolean
        Get
            Return DirectCast(Me.GetValue(AllowPosAppendProperty), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me.SetValue(AllowPosAppendProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' Zeigt oder verbirgt den AddNew Commandbutton.
    ''' </summary>
    ''' <remarks>
    ''' - Pos erzeugen kann nur in einem Activen Datensatz geschehen!<br/>
    ''' - Pos erzeugen ist per PropertyChanged Event gekoppelt an Datensatz Eigenschaften!
    ''' </remarks>
    Private Shared Sub AllowPosAppendChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        ' TryCast yields Nothing for any other DependencyObject, and then nothing happens.
        Dim objRoot As ctlDatensatzNavigation
        objRoot = TryCast(d, ctlDatensatzNavigation)
        If (objRoot IsNot Nothing) Then
            ' e.NewValue is an Object, converted to Boolean by late binding. The callback does not
            ' run for the registered default False, so the button keeps its XAML visibility until
            ' the property is first set.
            If e.NewValue Then
                ' Only the AddNew button is toggled here.
                objRoot.AddNew.Visibility = Visibility.Visible
            Else
                objRoot.AddNew.Visibility = Visibility.Collapsed
            End If
        End If
    End Sub
    Public Shared ReadOnly AllowPosAppendProperty As DependencyProperty = _
    DependencyProperty.Register("AllowPosAppend", GetType(Boolean), GetType(ctlDatensatzNavigation), _
    New PropertyMetadata(AddressOf AllowPosAppendChanged))
    Public Property AllowPosDelete As Boolean
        Get
            Return DirectCast(Me.GetValue(AllowPosDeleteProperty), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me.SetValue(AllowPosDeleteProperty, value)
        End Set
    End Property
    Public Shared ReadOnly AllowPosDeleteProperty As DependencyProperty = _
    DependencyProperty.Register("AllowPosDelete", GetType(Boolean), GetType(ctlDatensatzNavigation), _
    New PropertyMetadata(AddressOf AllowPosAppendChanged))

    ''' <summary>
    ''' Zeigt die Anzahl der Datensätze an.
    ''' </summary>
    Public Property RecordCount() As Integer
        Get
            Return DirectCast(Me.GetValue(RecordCountProperty), Integer)
        End Get
        Set(ByVal value As Integer)
            Me.SetValue(RecordCountProperty, value)
        End Set
    End Property

    Public Property CurrentRecord() As Integer
        Get
            Return DirectCast(Me.GetValue(CurrentRecordProperty), Integer)
        End Get
        Set(ByVal value As Integer)
            Me.SetValue(CurrentRecordProperty, value)
        End Set
    End Property

    ''' <summary>Lädt die Standardvorlagen für die Auswahlliste.</summary>
    ''' <value>True=Lade Standardvorlagen</value>
    ''' <remarks>
    ''' Vorlagen Listen werden in LoadDefaultVorlagen anhand der PrintFormnummer geladen und die Vorlagennr. festgelegt.</br>Eine eigene Liste kann auch von außen angegeben werden. 
    ''' </remarks>
    Public Property LoadDefaultVorlagen() As Boolean
        Get
            Return blnLoadDefaultVorlagen
        End Get
        Set(ByVal value As Boolean)
            ' Loading happens only when True is assigned while PrintFormnummer is above 0.
            ' Assigning False just stores the flag and leaves ListeVorlagen unchanged. Example:
            ' with PrintFormnummer 0, assigning True stores the flag but loads nothing. When the
            ' form number later becomes 5, PrintFormnummerChanged assigns True again and the rows
            ' for 5 are loaded.
            If value = True Then
                If PrintFormnummer > 0 Then
                    'a) prüfen, ob die Standardvorlagen schon geladen wurden und bereitstehen, wenn nicht, dann laden.
                    If objDTDetailVorlagen Is Nothing Then
                        ' The typed table adapter's FillBy takes PrintFormnummer as its parameter.
                        Dim da As New Auftrag_Formular_NeuTableAdapter
                        objDTDetailVorlagen = New tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
                        da.FillBy(objDTDetailVorlagen, PrintFormnummer)
                    End If
                    ' The default view of the cached table is assigned again on every qualifying
                    ' set, even when nothing was reloaded.
                    ListeVorlagen = objDTDetailVorlagen.DefaultView
                End If
            End If
            blnLoadDefaultVorlagen = value
        End Set
    End Property
    ''' <summary>
    ''' Liste der verfügbaren Vorlagen.
    ''' </summary>
    ''' <remarks>
    ''' a) - wenn PrintFormnummer.Value gesetzt ist, Vorlagen laden</br>
    ''' b) - wählbare Formularvorlagen anzeigen</br>
    ''' c) - wenn keine Vorlagen vorhanden optisch ausweisen</br>
    ''' </remarks>
    Public Property ListeVorlagen As DataView
        Get
            ' GetValue returns Object, which is converted to DataView implicitly.
            Return Me.GetValue(ListeVorlagenProperty)
        End Get
        Set(ByVal Value As DataView)
            Me.SetValue(ListeVorlagenProperty, Value)
        End Set
    End Property

    Public Property MoveFirstCommand As ICommand
        Get
            Return Me.GetValue(MoveFirstCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            Me.SetValue(MoveFirstCommandProperty, value)
        End Set
    End Property

    Public Property MovePrevCommand() As ICommand
        Get
            Return Me.GetValue(MovePrevCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            Me.SetValue(MovePrevCommandProperty, value)
        End Set
    End Property

    Public Property MoveNextCommand() As ICommand
        Get
            Return Me.GetValue(MoveNextCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            Me.SetValue(MoveNextCommandProperty, value)
        End Set
    End Property

    Public Property MoveLastCommand() As ICommand
        Get
            Return Me.GetValue(MoveLastCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            Me.SetValue(MoveLastCommandProperty, value)
        End Set
    End Property

    Public Property AddNewCommand() As ICommand
        Get
            Return Me.GetValue(AddNewCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            Me.SetValue(AddNewCommandProperty, value)
        End Set
    End Property

    Public Property DelPosCommand() As ICommand
        Get
            Return Me.GetValue(DelPosCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            Me.SetValue(DelPosCommandProperty, value)
        End Set
    End Property


    Public Property PrintCommand() As ICommand
        Get
            Return Me.GetValue(PrintCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            Me.SetValue(PrintCommandProperty, value)
        End Set
    End Property

    Public Property PrintPreviewCommand() As ICommand
        Get
            Return Me.GetValue(PrintPreviewCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            Me.SetValue(PrintPreviewCommandProperty, value)
        End Set
    End Property

    Public Property ExportCommand() As ICommand
        Get
            Return Me.GetValue(ExportCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            Me.SetValue(ExportCommandProperty, value)
        End Set
    End Property

    Public Property OpenFormgestaltungCommand() As ICommand
        Get
            Return Me.GetValue(OpenFormgestaltungCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            Me.SetValue(OpenFormgestaltungCommandProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The wrapper both stores the value and sets the Print button's visibility directly. The
    ''' property has no change callback, so only assignments made through this wrapper reach the
    ''' button.
    ''' </summary>
    Public Property PrintCommandVisibility() As Visibility
        Get
            Return DirectCast(Me.GetValue(PrintCommandVisibilityProperty), Visibility)
        End Get
        Set(ByVal value As Visibility)
            Me.SetValue(PrintCommandVisibilityProperty, value)
            Me.Print.Visibility = value
        End Set
    End Property
    Public Shared ReadOnly ExportCommandVisibilityProperty As DependencyProperty = _
    DependencyProperty.Register("ExportCommandVisibility", GetType(Visibility), GetType(ctlDatensatzNavigation))

    Public Property PrintPreviewCommandVisibility() As Visibility
        Get
            Return DirectCast(Me.GetValue(PrintPreviewCommandVisibilityProperty), Visibility)
        End Get
        Set(ByVal value As Visibility)
            Me.SetValue(PrintPreviewCommandVisibilityProperty, value)
            ' Same pattern as PrintCommandVisibility, for the PrintPreview button.
            Me.PrintPreview.Visibility = value
        End Set
    End Property

    Public Property ExportCommandVisibility() As Visibility
        Get
            Return DirectCast(Me.GetValue(ExportCommandVisibilityProperty), Visibility)
        End Get
        Set(ByVal value As Visibility)
            Me.SetValue(ExportCommandVisibilityProperty, value)
            ' Same pattern, for the Export button.
            Me.Export.Visibility = value
        End Set
    End Property
    Public Shared ReadOnly PrintCommandVisibilityProperty As DependencyProperty = _
    DependencyProperty.Register("PrintCommandVisibility", GetType(Visibility), GetType(ctlDatensatzNavigation))

    Public Shared ReadOnly PrintPreviewCommandVisibilityProperty As DependencyProperty = _
    DependencyProperty.Register("PrintPreviewCommandVisibility", GetType(Visibility), GetType(ctlDatensatzNavigation))

    ''' <summary>
    ''' Visibility (nicht undefined, oder hidden) für Auswahlliste benötigt.
    ''' </summary>
    Public Property PrintVorlageAuswahlVisibility() As Visibility
        Get
            Return DirectCast(Me.GetValue(PrintVorlageAuswahlVisibilityProperty), Visibility)
        End Get
        Set(ByVal Value As Visibility)
            Me.SetValue(PrintVorlageAuswahlVisibilityProperty, Value)
        End Set
    End Property
    Public Shared ReadOnly PrintVorlageAuswahlVisibilityProperty As DependencyProperty =
    DependencyProperty.Register("PrintVorlageAuswahlVisibility", GetType(Visibility), GetType(ctlDatensatzNavigation))


    ''' <summary>Diese Eigenschaften wird als PBind von außen (Form oder Unterformular) festgelegt.</summary>
    ''' <param name="d"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' Chk if "PrintFormnummer" ist größer als 0. Wenn JA Buttons anzeigen<br/>
    ''' </remarks>
    Private Shared Sub PrintFormnummerChanged(ByVal d As System.Windows.DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        Dim objRoot As ctlDatensatzNavigation
        objRoot = TryCast(d, ctlDatensatzNavigation)
        '- leeres DataContext verhindern
        If objRoot.DataContext IsNot Nothing Then
            ' Option Compare Text makes this name comparison case-insensitive. The same callback
            ' serves PrintFormnummer and PrintVorlagenummer, and the property name picks the
            ' branch.
            If (e.Property.Name = "PrintFormnummer") Then
                'Nur verarbeiten, wenn "PrintFormnummer" größer als 0 ist.
                If e.NewValue > 0 Then
                    ' Assigning the value the property already has raises no further change in
                    ' WPF, so this does not re-enter the callback.
                    objRoot.PrintFormnummer = CInt(e.NewValue)
                    ' Resetting the template number to 0 re-enters this callback through the
                    ' PrintVorlagenummer branch, which looks for a list row with FormNummer 0.
                    If objRoot.PrintVorlagenummer > 0 Then objRoot.PrintVorlagenummer = 0
                    ' Assigning True again runs the LoadDefaultVorlagen setter now that the form
                    ' number is above 0. This loads the cache on first use and always reassigns
                    ' ListeVorlagen.
                    If objRoot.LoadDefaultVorlagen = True Then objRoot.LoadDefaultVorlagen = True
                    objRoot.VorlageAuswahl.Visibility = Visibility.Visible
                    ' The new form number is concatenated into the filter on FormStatus. Example:
                    ' form number 5 gives "WHERE FormStatus=5 AND FormNummer>0". If the first
                    ' returned row has FormNummer 12, PrintVorlagenummer becomes 12, and that
                    ' re-enters the callback and selects row 12 in the list.
                    Dim dt As DataTable = SqlConnect.OpenDataset("SELECT FormNummer, VorlagenBez FROM Auftrag_Formular_Neu WHERE FormStatus=" & e.NewValue & " AND FormNummer>0").Tables(0)
                    If dt.Rows.Count > 0 Then objRoot.PrintVorlagenummer = CInt(dt.Rows(0).Item("FormNummer")) Else objRoot.VorlageAuswahl.Visibility = Visibility.Hidden
                Else
                    ' Zero or negative form numbers hide the list, but PrintFormnummer keeps the
                    ' new value.
                    objRoot.VorlageAuswahl.Visibility = Visibility.Hidden
                End If
            ElseIf (e.Property.Name = "PrintVorlagenummer") Then
                'Hier die Auswahl markieren!
                If objRoot.VorlageAuswahl.ItemsSource IsNot Nothing Then
                    ' Each item of ItemsSource is cast to DataRowView, and the first row whose
                    ' FormNummer equals the new number is selected. Setting SelectedItem raises
                    ' SelectionChanged, which writes back the same number, so the loop ends there.
                    For Each objRowView As DataRowView In objRoot.VorlageAuswahl.ItemsSource
                        If objRowView.Row("FormNummer") = e.NewValue Then objRoot.VorlageAuswahl.SelectedItem = objRowView : Exit For
                    Next
                End If
            End If
        End If
    End Sub
    Public Property PrintFormnummer As Integer
        Get
            Return DirectCast(Me.GetValue(PrintFormnummerProperty), Integer)
        End Get
        Set(ByVal Value As Integer)
            Me.SetValue(PrintFormnummerProperty, Value)
        End Set
    End Property
    Public Property PrintVorlagenummer As Integer
        Get
            Return DirectCast(Me.GetValue(PrintVorlagenummerProperty), Integer)
        End Get
        Set(ByVal Value As Integer)
            Me.SetValue(PrintVorlagenummerProperty, Value)
        End Set
    End Property
    ''' <summary>
    ''' PrintFormnummer defaults to 0. A default value never invokes the callback, so the template
    ''' list is left as the XAML sets it until a form number is assigned.
    ''' </summary>
    Public Shared ReadOnly PrintFormnummerProperty As DependencyProperty = _
    DependencyProperty.Register("PrintFormnummer", GetType(Integer), GetType(ctlDatensatzNavigation), _
   New PropertyMetadata(0, AddressOf PrintFormnummerChanged))
    ''' <summary>
    ''' PrintVorlagenummer defaults to 1. Until a form number is set, the design tool opens with
    ''' template 1.
    ''' </summary>
    Public Shared ReadOnly PrintVorlagenummerProperty As DependencyProperty = _
    DependencyProperty.Register("PrintVorlagenummer", GetType(Integer), GetType(ctlDatensatzNavigation), _
    New PropertyMetadata(1, AddressOf PrintFormnummerChanged))

    ''' <summary>
    ''' MoveFirst, MoveLast, AddNew and DelPos only check that a command is present. MoveNext and
    ''' MovePrev also ask CanExecute.
    ''' </summary>
    Private Sub MoveFirst_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles MoveFirst.Click
        ' Commands are executed with a Nothing parameter, so the host's command must work out its
        ' target from its own state.
        If Me.MoveFirstCommand IsNot Nothing Then
            Me.MoveFirstCommand.Execute(Nothing)
        End If
    End Sub

    Private Sub MoveLast_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles MoveLast.Click
        If Me.MoveLastCommand IsNot Nothing Then
            Me.MoveLastCommand.Execute(Nothing)
        End If
    End Sub

    Private Sub MoveNext_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles MoveNext.Click
        If Me.MoveNextCommand IsNot Nothing Then
            ' CanExecute lets the host block stepping past the last or first record without the
            ' button being disabled.
            If Me.MoveNextCommand.CanExecute(Nothing) Then
                Me.MoveNextCommand.Execute(Nothing)
            End If
        End If
    End Sub

    Private Sub MovePrev_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles MovePrev.Click
        If Me.MovePrevCommand IsNot Nothing Then
            If Me.MovePrevCommand.CanExecute(Nothing) Then
                Me.MovePrevCommand.Execute(Nothing)
            End If
        End If
    End Sub

    Private Sub AddNew_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles AddNew.Click
        If Me.AddNewCommand IsNot Nothing Then
            Me.AddNewCommand.Execute(Nothing)
        End If
    End Sub


    Private Sub VorlageAuswahl_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles VorlageAuswahl.SelectionChanged

        ' Clicks that only clear the selection (AddedItems empty) or leave SelectedValue Nothing
        ' do not change PrintVorlagenummer.
        If e.AddedItems.Count > 0 AndAlso Me.VorlageAuswahl.SelectedValue IsNot Nothing Then
            ' The write-back re-enters PrintFormnummerChanged, which selects the same row again.
            ' No further change follows, because the value is unchanged.
            Me.PrintVorlagenummer = CInt(Me.VorlageAuswahl.SelectedValue)
        End If

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'DataContext auf sich selbst setzen.
        Me.RootControl.DataContext = Me
    End Sub

    ''' <summary>
    ''' Reapplied on Loaded, so the inner bindings point at the control again if RootControl's
    ''' DataContext was replaced between construction and loading.
    ''' </summary>
    Private Sub ctlDatensatzNavigation_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        'DataContext auf sich selbst setzen.
        Me.RootControl.DataContext = Me
    End Sub
    Private Sub DeletePos_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles DeletePos.Click
        If Me.DelPosCommand IsNot Nothing Then
            Me.DelPosCommand.Execute(Nothing)
        End If
    End Sub

    Private Sub cmdOpenLLDesign_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles cmdOpenLLDesign.Click
        Dim sCmd As Button
        ' DirectCast throws if the handler is attached to anything other than a Button.
        sCmd = DirectCast(sender, Button)
        Dim objLLDesign As New quatero.Druckengine.evrovanDruckengine
        ' When a Command is bound to the button, WPF runs that command, and this handler
        ' deliberately does nothing. Otherwise the design tool is opened here.
        If sCmd.Command Is Nothing Then
            ' The print engine instance is created per click and must get the firm key and both
            ' paths before OpenFormgestaltung, which receives the current form and template
            ' numbers.
            objLLDesign.RegistryFirma = RegistryStr.RegistryFirma
            objLLDesign.Datenpfad = ProgPfad.DatenPfad
            objLLDesign.LokalerPfad = ProgPfad.LokalerPfad
            objLLDesign.OpenFormgestaltung(PrintFormnummer, PrintVorlagenummer, True)
        End If
    End Sub

End Class
