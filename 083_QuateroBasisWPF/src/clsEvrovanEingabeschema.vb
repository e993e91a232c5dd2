' Wraps one input-schema header row and the per-control rows of that schema, and uses them to
' steer keyboard focus through a WPF form. The control, hint-text and default-value tables load
' lazily by SchemaID on first access and are written back through their table adapters. Controls
' also renumbers TabIndex and builds the TabIndex-sorted list that FocusFirst, FocusNext and
' FocusPrev walk. Those methods locate each form element by ControlID with FindChild and skip
' elements that cannot take input; at either end of the list they ask a data context implementing
' IEvrovanEingabeschemaToModel to move to another record. Tab order is edited by calling
' StartTabIndexFestlegen first, then AddToTabIndexList per control, then SaveChanges to write the
' header and drop rows left at TabIndex 0.
Option Compare Text

Imports Quatero.Basis.DataSets
Imports System.Windows
Imports System.Windows.Controls
Imports System.ComponentModel
Imports Quatero.Basis.DataSets.tblAuftrag_EingabeSchemaTableAdapters
Imports Quatero.Basis.Interfaces

''' <summary>
''' Raises PropertyChanged for the header properties so WPF bindings refresh; derived classes supply
''' the frame lookup and focus hooks declared below.
''' </summary>
Public Class clsEvrovanEingabeschema
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Adapter for the control rows, used by Controls to load and renumber and by SaveChanges to
    ''' write TabIndex changes and deletions.
    ''' </summary>
    Private objDA As New tblAuftrag_EingabeSchemaTableAdapter
    ''' <summary>
    ''' Header row behind Modul, Ansicht, SchemaID, Bezeichnung and AlsDefaultSchema; every header
    ''' property reads and writes it directly, so a constructor must have set it first.
    ''' </summary>
    Private objRow As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfRow
    Private blnEditMode As Boolean
    ''' <summary>
    ''' Same rows as Controls ordered by TabIndex; the focus methods index into it, so it must be
    ''' rebuilt by UpdateControlsSortiert after any TabIndex change.
    ''' </summary>
    Private objControlsSortiert As List(Of tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow)

    Public Property EditMode As Boolean
        Get
            Return blnEditMode
        End Get
        Set(value As Boolean)
            blnEditMode = value
            PropertyChanged("EditMode")
        End Set
    End Property

    Public Sub CreateEingabeschema(NeueBez As String)

    End Sub

    Private Sub UpdateControlsSortiert()
        ' Builds a snapshot list, not a live view, so later renumbering is not reflected until
        ' this runs again; ascending order puts rows at TabIndex 0 first.
        objControlsSortiert = (From s As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow In Controls Select s Order By s.TabIndex).ToList
    End Sub

    ''' <summary>
    ''' Cached hint rows for the SchemaID current when HinweisTexte is first read.
    ''' </summary>
    Private objHinweisTexte As tblAuftrag_Eingabeschema_Hinweise.Auftrag_EingabeSchema_HinweiseDataTable

    Public ReadOnly Property HinweisTexte As tblAuftrag_Eingabeschema_Hinweise.Auftrag_EingabeSchema_HinweiseDataTable
        Get
            ' Loaded once; later reads return the same table, including rows added by
            ' SetHinweisText.
            If objHinweisTexte Is Nothing Then
                Using DA As New tblAuftrag_Eingabeschema_HinweiseTableAdapters.Auftrag_EingabeSchema_HinweiseTableAdapter
                    objHinweisTexte = DA.GetDataBySchemaID(SchemaID)
                End Using
            End If
            Return objHinweisTexte
        End Get
    End Property

    Public Function GetHinweisText(ControlID As Integer) As String
        ' Linear scan returning the first row with this ControlID; an unknown ID yields an empty
        ' string rather than Nothing.
        For Each RowHinweis As tblAuftrag_Eingabeschema_Hinweise.Auftrag_EingabeSchema_HinweiseRow In HinweisTexte.Rows
            If RowHinweis.ControlID = ControlID Then
                Return RowHinweis.Hinweis
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Updates an existing hint in place, even to an empty text, but adds a row only for a
    ''' non-empty text, so clearing a hint that never existed adds nothing. The whole cached table
    ''' is then written through a fresh adapter, which also sends any other pending changes in it.
    ''' </summary>
    Public Sub SetHinweisText(ControlID As Integer, T As String)
        Dim blnGefunden As Boolean = False
        For Each RowHinweis As tblAuftrag_Eingabeschema_Hinweise.Auftrag_EingabeSchema_HinweiseRow In HinweisTexte.Rows
            If RowHinweis.ControlID = ControlID Then
                RowHinweis.Hinweis = T
                blnGefunden = True
                Exit For
            End If
        Next
        If blnGefunden = False Then
            If Not T = "" Then
                HinweisTexte.AddAuftrag_EingabeSchema_HinweiseRow(SchemaID, ControlID, T)
            End If
        End If
        Using DA As New tblAuftrag_Eingabeschema_HinweiseTableAdapters.Auftrag_EingabeSchema_HinweiseTableAdapter
            DA.Update(HinweisTexte)
        End Using
    End Sub

    ''' <summary>
    ''' Cached default values per control for the current SchemaID; the SchemaID setter discards it
    ''' so the next read reloads.
    ''' </summary>
    Private objStandardwerte As tblAuftrag_Eingabeschema_Standardwerte.Auftrag_EingabeSchema_StandardwerteDataTable

    Public ReadOnly Property Standardwerte As tblAuftrag_Eingabeschema_Standardwerte.Auftrag_EingabeSchema_StandardwerteDataTable
        Get
            If objStandardwerte Is Nothing Then
                Using DA As New tblAuftrag_Eingabeschema_StandardwerteTableAdapters.Auftrag_EingabeSchema_StandardwerteTableAdapter
                    objStandardwerte = DA.GetDataBySchemaID(SchemaID)
                End Using
            End If
            Return objStandardwerte
        End Get
    End Property

    ''' <summary>
    ''' Same lookup as GetHinweisText against Standardwerte: the first matching ControlID wins, and
    ''' an empty string comes back when none matches.
    ''' </summary>
    Public Function GetStandardwert(ControlID As Integer) As String
        For Each Rowlv As tblAuftrag_Eingabeschema_Standardwerte.Auftrag_EingabeSchema_StandardwerteRow In Standardwerte.Rows
            If Rowlv.ControlID = ControlID Then
                Return Rowlv.Standardwert
            End If
        Next
        Return ""
    End Function


    ''' <summary>
    ''' Mirrors SetHinweisText: update in place if present, add only non-empty values, then write
    ''' the whole table back.
    ''' </summary>
    Public Sub SetStandardwert(ControlID As Integer, T As String)
        Dim blnGefunden As Boolean = False
        For Each Rowlv As tblAuftrag_Eingabeschema_Standardwerte.Auftrag_EingabeSchema_StandardwerteRow In Standardwerte.Rows
            If Rowlv.ControlID = ControlID Then
                Rowlv.Standardwert = T
                blnGefunden = True
                Exit For
            End If
        Next
        If blnGefunden = False Then
            If Not T = "" Then
                Standardwerte.AddAuftrag_EingabeSchema_StandardwerteRow(SchemaID, ControlID, T)
            End If
        End If
        Using DA As New tblAuftrag_Eingabeschema_StandardwerteTableAdapters.Auftrag_EingabeSchema_StandardwerteTableAdapter
            DA.Update(Standardwerte)
        End Using
    End Sub

    ''' <summary>
    ''' Control rows of the schema, one per ControlID, each carrying its TabIndex; 0 marks a control
    ''' outside the tab order.
    ''' </summary>
    Private objControls As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaDataTable

    Public ReadOnly Property Controls As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaDataTable
        Get
            ' First access loads the rows and renumbers TabIndex to 1..n in the order the adapter
            ' returns them, saving only when a value changed. Example: indexes 2, 5, 6 become 1,
            ' 2, 3, and a single Update call writes them.
            If objControls Is Nothing Then
                Dim blnUpdate As Boolean = False
                If objDA Is Nothing Then
                    objDA = New tblAuftrag_EingabeSchemaTableAdapter
                End If
                objControls = objDA.GetDataBySchemaID(SchemaID)
                Dim NewTabIndex As Integer = 0
                For Each rowControl As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow In objControls
                    NewTabIndex += 1
                    If rowControl.TabIndex = NewTabIndex Then
                        'OK
                    Else
                        rowControl.BeginEdit()
                        rowControl.TabIndex = NewTabIndex
                        Call rowControl.EndEdit()
                        blnUpdate = True
                    End If
                Next
                If blnUpdate Then
                    objDA.Update(objControls)
                End If
                ' The sorted list is built here, which is why the focus methods touch Controls
                ' before reading objControlsSortiert.
                Call UpdateControlsSortiert()
            End If
            Return objControls
        End Get
    End Property

    ''' <summary>
    ''' Hook called just before focus moves; CurrentElement is Nothing when the call comes from
    ''' FocusFirst. The default does nothing.
    ''' </summary>
    Protected Overridable Sub BeforeFocusElement(CurrentElement As Windows.FrameworkElement, NextElement As Windows.FrameworkElement)

    End Sub

    ''' <summary>
    ''' Hook returning the container, for example another tab page, that holds a control; the
    ''' default Nothing makes FindChild return Nothing, so such controls are not found.
    ''' </summary>
    Protected Overridable Function GetFrameworkElement(ControlID As Integer) As Windows.FrameworkElement
        Return Nothing
    End Function

    ''' <summary>
    ''' Scans rows in DataTable order, not TabIndex order, and returns the first one present under
    ''' SearchIn; the navigation methods use it to name the element to focus after a record change.
    ''' </summary>
    Public Overridable Function FirstControl(SearchIn As Windows.FrameworkElement) As Windows.FrameworkElement
        If Controls.Rows.Count > 0 Then
            Dim RowAkt As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow
            Dim FoundPrev As Windows.FrameworkElement
            For i As Integer = 0 To Controls.Count - 1
                RowAkt = Controls.Rows(i)
                FoundPrev = FindChild(SearchIn, CStr(RowAkt.ControlID))
                If FoundPrev IsNot Nothing Then Return FoundPrev
            Next
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Looks only at the final row in DataTable order; if that control is not under SearchIn the
    ''' result is Nothing, with no fallback to earlier rows.
    ''' </summary>
    Public Function LastControl(SearchIn As Windows.FrameworkElement) As Windows.FrameworkElement
        Dim FoundPrev As Windows.FrameworkElement

        If Controls.Rows.Count > 0 Then
            Dim RowAkt As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow = Controls.Rows(Controls.Rows.Count - 1)
            FoundPrev = FindChild(SearchIn, CStr(RowAkt.ControlID))
            Return FoundPrev
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Walks the TabIndex-sorted list and focuses the first usable element; reading
    ''' Controls.Rows.Count first forces the lazy load that fills objControlsSortiert.
    ''' </summary>
    Public Sub FocusFirst(SearchIn As Windows.FrameworkElement)
        If Controls.Rows.Count > 0 Then
            Dim Row As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow
            Dim FoundElement As Windows.FrameworkElement
            For i As Integer = 0 To objControlsSortiert.Count - 1
                Row = objControlsSortiert(i)
                ' Without a container, each control is searched in the frame supplied by
                ' GetFrameworkElement.
                If SearchIn Is Nothing Then
                    FoundElement = FindChild(GetFrameworkElement(Row.ControlID), CStr(Row.ControlID))
                Else
                    FoundElement = FindChild(SearchIn, CStr(Row.ControlID))
                End If
                If FoundElement IsNot Nothing Then
                    ' Read-only text boxes and combo boxes and disabled check boxes are skipped;
                    ' any other element is used if it is Visible.
                    If TypeOf FoundElement Is TextBox AndAlso CType(FoundElement, TextBox).IsReadOnly Then
                        Continue For
                    ElseIf TypeOf FoundElement Is ComboBox AndAlso CType(FoundElement, ComboBox).IsReadOnly Then
                        Continue For
                    ElseIf TypeOf FoundElement Is CheckBox AndAlso Not CType(FoundElement, CheckBox).IsEnabled Then
                        Continue For
                    ElseIf FoundElement.Visibility = Visibility.Visible Then
                        BeforeFocusElement(Nothing, FoundElement)
                        ' Only an Ok result stops the loop; otherwise the next control in tab
                        ' order is tried.
                        If VisualTools.Focus(FoundElement, objColAutoChangedValues, False) = VisualTools.TypFocusResults.Ok Then
                            Exit For
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Completes a record change started by FocusNext: when a new data context arrives and the
    ''' one-shot flag is set, focus goes to the first control of the given frame and the flag is
    ''' cleared. A repeat call with the same data context does nothing.
    ''' </summary>
    Public Sub UpdateLastDataContext_SearchIn(NeuerDataContext As Object, SearchIn As Windows.FrameworkElement)
        If NeuerDataContext IsNot Nothing AndAlso SearchIn IsNot Nothing Then
            If objLastFocusedDataContext Is Nothing OrElse Not objLastFocusedDataContext.Equals(NeuerDataContext) Then
                objLastFocusedDataContext = NeuerDataContext
                If blnFocusFirstOnDataContextChanged Then
                    Me.SearchInFrame = SearchIn
                    FocusFirst(SearchIn)
                    blnFocusFirstOnDataContextChanged = False
                End If
            End If
        End If
    End Sub

    Private objLastFocusedDataContext As Object

    Public Property LastFocusedDataContext As Object
        Get
            Return objLastFocusedDataContext
        End Get
        Set(value As Object)
            objLastFocusedDataContext = value
        End Set
    End Property

    ''' <summary>
    ''' Passed to every VisualTools.Focus call and handed to VisualTools.RestoreAutoChangedValues
    ''' when the data context changes or a record change is triggered; it is cleared only on a data
    ''' context change.
    ''' </summary>
    Private objColAutoChangedValues As New Collection
    ''' <summary>
    ''' Set by FocusNext when it moves to another record and consumed by
    ''' UpdateLastDataContext_SearchIn.
    ''' </summary>
    Private blnFocusFirstOnDataContextChanged As Boolean = False
    Public Property SearchInFrame As Windows.FrameworkElement
    ''' <summary>
    ''' Hook deciding whether navigation may continue in another frame when the next control is not
    ''' under SearchIn; returning False makes FocusNext treat that point as the end of the record.
    ''' </summary>
    Protected Overridable Function AllowFrameworkElementWechsel(AktControlID As Integer) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Returns True when focus moved or when a record change was triggered because the frame may
    ''' not be left. Returns False when the end of the list was reached or any exception occurred.
    ''' </summary>
    Public Overridable Function FocusNext(AktDataContext As Object, SearchIn As Windows.FrameworkElement, AktControlID As String) As Boolean
        Dim AktControl As Windows.FrameworkElement
        Dim NextControl As Windows.FrameworkElement
        Dim RowPrev As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow
        Dim RowAkt As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow
        Dim FoundPrev As Windows.FrameworkElement
        Dim FoundAkt As Windows.FrameworkElement
        Dim intStart As Integer

        AktControl = FindChild(SearchIn, AktControlID)

        Try
            If AktControl IsNot Nothing Then
                ' A DataContext different from the last one means another record is shown, so the
                ' collected values go to VisualTools.RestoreAutoChangedValues and the collection
                ' is emptied before the new context is tracked.
                If LastFocusedDataContext Is Nothing OrElse Not LastFocusedDataContext.Equals(AktControl.DataContext) Then
                    'Datacontext wurde gewechselt
                    Call VisualTools.RestoreAutoChangedValues(objColAutoChangedValues)
                    objColAutoChangedValues.Clear()
                    LastFocusedDataContext = AktControl.DataContext
                End If
            End If

            Dim FoundFrameWork As Windows.FrameworkElement

            ' Finds the position of the current control. If it is not in the list, intStart ends
            ' one past the last index, the walk below does not run, and the method returns True
            ' without moving focus.
            For intStart = 0 To Controls.Count - 1
                RowAkt = objControlsSortiert(intStart)
                If RowAkt.ControlID = AktControlID Then
                    Exit For
                End If
            Next
            For i As Integer = intStart To objControlsSortiert.Count - 1
                ' Each position except the last examines the following control; the last position
                ' goes to the end-of-list branch.
                If i < objControlsSortiert.Count - 1 Then
                    RowAkt = objControlsSortiert(i + 1)
                    FoundAkt = FindChild(SearchIn, CStr(RowAkt.ControlID))
                    ' The control is not under SearchIn, so the method either stops here and moves
                    ' to the next record, or looks for the control in another frame through
                    ' GetFrameworkElement.
                    If FoundAkt Is Nothing Then
                        If Not AllowFrameworkElementWechsel(AktControlID) Then
                            Dim MyModel As IEvrovanEingabeschemaToModel = TryCast(AktDataContext, IEvrovanEingabeschemaToModel)
                            If MyModel IsNot Nothing Then
                                Dim FirstElement As Windows.FrameworkElement = FirstControl(SearchIn)
                                ' AddNew is called before MoveNext only when the model reports
                                ' that its last row is selected.
                                If MyModel.LastRowSelected Then
                                    MyModel.AddNew()
                                End If
                                MyModel.MoveNext()
                                If FirstElement IsNot Nothing Then
                                    MyModel.SetLastFocusedElement(FirstElement.Name)
                                End If
                                FocusFirst(SearchIn)
                                Call VisualTools.RestoreAutoChangedValues(objColAutoChangedValues)
                                ' Setting the flag lets UpdateLastDataContext_SearchIn focus the
                                ' first control once the new record's data context arrives.
                                blnFocusFirstOnDataContextChanged = True
                            End If
                            Return True
                        Else
                            'Neues Frameworkelement (Tabpage) holen
                            FoundFrameWork = GetFrameworkElement(RowAkt.ControlID)
                            FoundAkt = FindChild(FoundFrameWork, CStr(RowAkt.ControlID))
                        End If
                    Else
                        FoundFrameWork = SearchIn
                    End If
                    If FoundAkt IsNot Nothing Then
                        ' Controls that cannot take input, and rows at TabIndex 0, are skipped by
                        ' recursing with the candidate as the current control, in the frame where
                        ' it was found. Example: with controls 10, 20, 30 in order and 20
                        ' read-only, FocusNext from 10 recurses from 20 and focuses 30.
                        If RowAkt.TabIndex = 0 OrElse (TypeOf FoundAkt Is TextBox AndAlso CType(FoundAkt, TextBox).IsReadOnly) Then
                            Return FocusNext(AktDataContext, FoundFrameWork, RowAkt.ControlID)
                        ElseIf TypeOf FoundAkt Is ComboBox AndAlso CType(FoundAkt, ComboBox).IsReadOnly Then
                            Return FocusNext(AktDataContext, FoundFrameWork, RowAkt.ControlID)
                        ElseIf TypeOf FoundAkt Is CheckBox AndAlso Not CType(FoundAkt, CheckBox).IsEnabled Then
                            Return FocusNext(AktDataContext, FoundFrameWork, RowAkt.ControlID)
                        ElseIf TypeOf FoundAkt Is EvrovanButton Then
                            Dim BT As EvrovanButton = CType(FoundAkt, EvrovanButton)
                            If Not BT.IsEnabled OrElse (BT.Command IsNot Nothing AndAlso Not BT.Command.CanExecute(BT.CommandParameter)) Then
                                Return FocusNext(AktDataContext, FoundFrameWork, RowAkt.ControlID)
                            Else
                                BeforeFocusElement(AktControl, FoundAkt)
                                If VisualTools.Focus(FoundAkt, objColAutoChangedValues, False) = VisualTools.TypFocusResults.Ok Then
                                    Exit For
                                End If
                            End If
                        ElseIf FoundAkt.IsFocused OrElse FoundAkt.Visibility <> Visibility.Visible Then
                        Else
                            ' Reached only for visible, unfocused elements of other types;
                            ' elements already focused or hidden fall through, and the loop tries
                            ' the following control.
                            BeforeFocusElement(AktControl, FoundAkt)
                            If VisualTools.Focus(FoundAkt, objColAutoChangedValues, False) = VisualTools.TypFocusResults.Ok Then
                                Exit For
                            End If
                        End If
                    End If
                Else
                    ' End of the list: on the last record a new one is added first, focus is set
                    ' to the first control, and the model then moves to the next record.
                    Dim MyModel As IEvrovanEingabeschemaToModel = TryCast(AktDataContext, IEvrovanEingabeschemaToModel)
                    If MyModel IsNot Nothing Then
                        Dim FirstElement As Windows.FrameworkElement = FirstControl(SearchIn)
                        If MyModel.LastRowSelected Then
                            MyModel.AddNew()
                        End If
                        If FirstElement IsNot Nothing Then
                            MyModel.SetLastFocusedElement(FirstElement.Name)
                        End If
                        FocusFirst(SearchIn)
                        Call VisualTools.RestoreAutoChangedValues(objColAutoChangedValues)
                        blnFocusFirstOnDataContextChanged = True
                        MyModel.MoveNext()
                    End If
                    ' False tells the caller that the list wrapped around instead of focus moving
                    ' within the record.
                    Return False
                End If
            Next
            ' Reached after Exit For, or when the current control was not found in the list.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Moves focus backwards in TabIndex order. Unlike FocusNext, it skips only focused or hidden
    ''' controls, and at the start of the list it asks the model to move to the previous record.
    ''' </summary>
    Public Sub FocusPrev(AktDataContext As Object, SearchIn As Windows.FrameworkElement, AktControlID As String)
        Dim RowPrev As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow
        Dim RowAkt As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow
        Dim FoundPrev As Windows.FrameworkElement
        Dim FoundAkt As Windows.FrameworkElement
        Dim intStart As Integer

        FoundAkt = FindChild(SearchIn, AktControlID)
        If FoundAkt IsNot Nothing Then
            If LastFocusedDataContext Is Nothing OrElse Not LastFocusedDataContext.Equals(FoundAkt.DataContext) Then
                'Datacontext wurde gewechselt
                Call VisualTools.RestoreAutoChangedValues(objColAutoChangedValues)
                objColAutoChangedValues.Clear()
                LastFocusedDataContext = FoundAkt.DataContext
            End If
        End If

        ' If the current ID is not found, intStart ends at Controls.Count, so the backward walk
        ' begins with the last control in tab order. With no controls at all, the walk starts at 0
        ' and goes straight to the previous-record branch.
        For intStart = 0 To Controls.Count - 1
            RowAkt = objControlsSortiert(intStart)
            If RowAkt.ControlID = AktControlID Then
                Exit For
            End If
        Next
        For i As Integer = intStart To 0 Step -1
            If i > 0 Then
                RowPrev = objControlsSortiert(i - 1)
                FoundPrev = FindChild(SearchIn, CStr(RowPrev.ControlID))
                If FoundPrev IsNot Nothing Then
                    If FoundPrev.IsFocused OrElse FoundPrev.Visibility <> Visibility.Visible Then
                        'Weitersuchen
                    Else
                        BeforeFocusElement(FoundAkt, FoundPrev)
                        If VisualTools.Focus(FoundPrev, objColAutoChangedValues, False) = VisualTools.TypFocusResults.Ok Then
                            Exit For
                        End If
                    End If
                End If
            Else
                ' Before MovePrev the model is told to focus the last control, so entering the
                ' previous record continues at its end.
                Dim MyModel As IEvrovanEingabeschemaToModel = TryCast(AktDataContext, IEvrovanEingabeschemaToModel)
                If MyModel IsNot Nothing Then
                    Dim LastElement As Windows.FrameworkElement = LastControl(SearchIn)
                    If LastElement IsNot Nothing Then
                        MyModel.SetLastFocusedElement(LastElement.Name)
                    End If
                    Call VisualTools.RestoreAutoChangedValues(objColAutoChangedValues)
                    MyModel.MovePrev()
                End If
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the first focused IEvrovanEingabeschemaControl, searching the logical tree only;
    ''' other focused elements are not reported.
    ''' </summary>
    Private Function ExistsFocusedChild(element As System.Windows.Media.Visual) As UIElement
        Dim foundChild As System.Windows.Media.Visual, refChild As System.Windows.Media.Visual

        ' Kein Element vorhanden --> Keine Suche möglich
        If element Is Nothing Then Return Nothing
        Dim SEC As IEvrovanEingabeschemaControl = TryCast(element, IEvrovanEingabeschemaControl)
        If SEC IsNot Nothing Then
            If CType(element, UIElement).IsFocused Then Return TryCast(element, UIElement)
        End If

        foundChild = Nothing
        If TypeOf element Is FrameworkElement Then CType(element, FrameworkElement).ApplyTemplate()

        ' Logical children that are not Visuals are skipped; the first focused match found
        ' depth-first ends the search.
        For Each objChild As Object In LogicalTreeHelper.GetChildren(element)
            refChild = TryCast(objChild, System.Windows.Media.Visual)
            If refChild IsNot Nothing Then foundChild = ExistsFocusedChild(refChild)
            If foundChild IsNot Nothing Then Exit For
        Next

        ' Gefundenes ControlArray als VisualControl Rückgabe
        Return DirectCast(foundChild, UIElement)
    End Function

    ''' <summary>
    ''' Depth-first search of the visual tree for the IEvrovanEingabeschemaControl with this
    ''' ControlID. ApplyTemplate is called first so that templated children exist.
    ''' </summary>
    Public Shared Function FindChild(element As System.Windows.Media.Visual, ControlID As String) As System.Windows.UIElement
        Dim foundChild As System.Windows.Media.Visual, refChild As System.Windows.Media.Visual

        ' Kein Element vorhanden --> Keine Suche möglich
        If element Is Nothing Then Return Nothing
        Dim SEC As IEvrovanEingabeschemaControl = TryCast(element, IEvrovanEingabeschemaControl)
        If SEC IsNot Nothing Then
            If SEC.ControlID = ControlID Then Return TryCast(element, UIElement)
        End If

        foundChild = Nothing
        If TypeOf element Is FrameworkElement Then CType(element, FrameworkElement).ApplyTemplate()

        ' Children are tried in visual order, and the first subtree that yields a match wins.
        For i As Integer = 0 To System.Windows.Media.VisualTreeHelper.GetChildrenCount(element) - 1
            refChild = TryCast(System.Windows.Media.VisualTreeHelper.GetChild(element, i), System.Windows.Media.Visual)
            If refChild IsNot Nothing Then foundChild = FindChild(refChild, ControlID)
            If foundChild IsNot Nothing Then Exit For
        Next

        ' Gefundenes ControlArray als VisualControl Rückgabe
        If foundChild IsNot Nothing Then
            Return DirectCast(foundChild, UIElement)
        Else
            ' The fallback runs at every level where the visual search failed, so an element
            ' present in the logical tree but not yet in the visual tree can still be found.
            Return FindChildViaLogicalTree(element, ControlID)
        End If

    End Function

    Public Shared Function FindChildViaLogicalTree(element As System.Windows.Media.Visual, ControlID As String) As System.Windows.UIElement
        Dim foundChild As System.Windows.Media.Visual, refChild As System.Windows.Media.Visual

        ' Kein Element vorhanden --> Keine Suche möglich
        If element Is Nothing Then Return Nothing
        Dim SEC As IEvrovanEingabeschemaControl = TryCast(element, IEvrovanEingabeschemaControl)
        If SEC IsNot Nothing Then
            If SEC.ControlID = ControlID Then Return TryCast(element, UIElement)
        End If

        foundChild = Nothing
        If TypeOf element Is FrameworkElement Then CType(element, FrameworkElement).ApplyTemplate()

        ' Only logical children that are Visuals are searched; text or data objects in the logical
        ' tree are ignored.
        For Each objChild As Object In System.Windows.LogicalTreeHelper.GetChildren(element)
            refChild = TryCast(objChild, System.Windows.Media.Visual)
            If refChild IsNot Nothing Then foundChild = FindChildViaLogicalTree(refChild, ControlID)
            If foundChild IsNot Nothing Then Exit For
        Next

        ' Gefundenes ControlArray als VisualControl Rückgabe
        Return DirectCast(foundChild, UIElement)

    End Function

    ''' <summary>
    ''' Writes the header row, then deletes every control row left at TabIndex 0 and writes the
    ''' control table, so controls taken out of the tab order are removed from the database.
    ''' </summary>
    Public Sub SaveChanges()
        Dim colRowsDel As New Collection

        Dim DAKopf As New tblAuftrag_EingabeSchema_KopfTableAdapters.Auftrag_EingabeSchema_KopfTableAdapter
        DAKopf.Update(objRow)
        DAKopf = Nothing

        'Controls korrigieren (Mögl. gelöscht Einträge entferen)
        For Each RowControl As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow In Controls
            If RowControl.TabIndex = 0 Then
                colRowsDel.Add(RowControl)
            End If
        Next
        For Each RowCTD As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow In colRowsDel
            RowCTD.Delete()
        Next
        ' Update sends the deletions, and the sorted list is then rebuilt from the remaining rows.
        objDA.Update(Controls)
        Call UpdateControlsSortiert()
    End Sub

    Public Property Modul As Integer
        Get
            Return objRow.Modul
        End Get
        Set(value As Integer)
            objRow.Modul = value
            PropertyChanged("Modul")
        End Set
    End Property

    Public Property Ansicht As Integer
        Get
            Return objRow.Ansicht

        End Get
        Set(value As Integer)
            objRow.Ansicht = value
            PropertyChanged("Ansicht")
        End Set
    End Property

    ''' <summary>
    ''' Changing the ID discards the cached default values so they reload for the new schema, and
    ''' notifies bindings of HinweisTexte.
    ''' </summary>
    Public Property SchemaID As Integer
        Get
            Return objRow.SchemaID
        End Get
        Set(value As Integer)
            objRow.SchemaID = value
            PropertyChanged("SchemaID")
            objStandardwerte = Nothing
            PropertyChanged("HinweisTexte")
        End Set
    End Property

    Public Property Bezeichnung As String
        Get
            Return objRow.Bezeichnung
        End Get
        Set(value As String)
            objRow.Bezeichnung = value
            PropertyChanged("Bezeichnung")
        End Set
    End Property

    Public Property AlsDefaultSchema As Boolean
        Get
            Return objRow.AlsDefaultSchema
        End Get
        Set(value As Boolean)
            objRow.AlsDefaultSchema = value
            PropertyChanged("AlsDefaultSchema")
        End Set
    End Property

    ''' <summary>
    ''' Next TabIndex counter, reset to 1 by StartTabIndexFestlegen.
    ''' </summary>
    Private intAktTabIndex As Integer
    ''' <summary>
    ''' Rows in the current tab-order editing session, keyed by "K" plus ControlID;
    ''' StartTabIndexFestlegen creates it and must run before AddToTabIndexList.
    ''' </summary>
    Public Property TabindexList As Collection

    ''' <summary>
    ''' Compacts positive indexes to 1..n in their current order and leaves 0 rows at 0; example: 0,
    ''' 2, 3, 7 become 0, 1, 2, 3. Every row, including 0 rows, goes into TabindexList, and a
    ''' duplicate ControlID would make Collection.Add throw.
    ''' </summary>
    Public Sub StartTabIndexFestlegen()
        intAktTabIndex = 1
        TabindexList = New Collection
        Dim lstControls = (From s As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow In Controls Select s Order By s.TabIndex).ToList
        For Each CTR As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow In lstControls
            If CTR.TabIndex > 0 Then
                If Not CTR.TabIndex = intAktTabIndex Then
                    CTR.TabIndex = intAktTabIndex
                End If
                intAktTabIndex += 1
            End If
            TabindexList.Add(CTR, "K" & CTR.ControlID)
        Next
        intAktTabIndex = 1
        UpdateControlsSortiert()
    End Sub

    ''' <summary>
    ''' Toggles a control: if its key is in TabindexList it leaves the tab order, otherwise it is
    ''' appended after the current highest index. Unknown IDs first get a new row through
    ''' AddControl.
    ''' </summary>
    Public Sub AddToTabIndexList(ControlID As String)
        Dim RowCTR As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow = Me(ControlID)
        Dim intAkt As Integer

        If RowCTR Is Nothing Then
            RowCTR = Me.AddControl(ControlID)
        End If
        If TabindexList.Contains("K" & ControlID) Then
            RowCTR.TabIndex = 0
            TabindexList.Remove("K" & ControlID)
            ' Renumbers the remaining positive entries in list order. Example: 1, 2, 3, 4 with 2
            ' removed leaves 1, 3, 4, which become 1, 2, 3.
            intAkt = 0
            For Each RowCTR In TabindexList
                If RowCTR.TabIndex > 0 Then
                    If RowCTR.TabIndex = intAkt Then
                        'OK
                    Else
                        intAkt += 1
                        RowCTR.TabIndex = intAkt
                    End If
                End If
            Next
        Else
            ' Example: if the highest index in the list is 5, the control gets 6.
            intAkt = 0
            'TabIndex Max ermitteln
            For Each rowX As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow In TabindexList
                If rowX.TabIndex > intAkt Then
                    intAkt = rowX.TabIndex
                End If
            Next
            RowCTR.TabIndex = intAkt + 1
            TabindexList.Add(RowCTR, "K" & ControlID)
        End If
        UpdateControlsSortiert()
    End Sub


    ''' <summary>
    ''' Creates a row with TabIndex 0 only when none exists for the ID and returns Nothing if one
    ''' does; CInt throws for a non-numeric ID. The row stays unsaved until SaveChanges, which
    ''' deletes it unless it has been given a TabIndex.
    ''' </summary>
    Public Function AddControl(ControlID As String) As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow
        Dim RowCTR As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow = Me(ControlID)
        If RowCTR Is Nothing Then
            If objDA Is Nothing Then
                objDA = New tblAuftrag_EingabeSchemaTableAdapter
            End If
            RowCTR = Controls.NewAuftrag_EingabeSchemaRow
            RowCTR.SchemaID = SchemaID
            RowCTR.ControlID = CInt(ControlID)
            RowCTR.TabIndex = 0
            Controls.Rows.Add(RowCTR)
            Return RowCTR
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Linear lookup by ControlID through Controls, loading them if needed; the Nothing returned
    ''' for an absent ID is what AddControl and AddToTabIndexList test for.
    ''' </summary>
    Default Public ReadOnly Property Item(ControlID As String) As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow
        Get
            For Each rowAkt As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow In Controls
                If rowAkt.ControlID = ControlID Then
                    Return rowAkt
                End If
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Wraps a header row that is already loaded.
    ''' </summary>
    Public Sub New(Row As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfRow)
        objRow = Row
    End Sub

    ''' <summary>
    ''' Loads the header for SchemaID; when none exists, a new row with that ID is created from the
    ''' table but not added to it.
    ''' </summary>
    Public Sub New(SchemaID As Integer)
        Dim objDAKopf As New tblAuftrag_EingabeSchema_KopfTableAdapters.Auftrag_EingabeSchema_KopfTableAdapter
        Dim dtKopf As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfDataTable
        dtKopf = objDAKopf.GetDataBySchemaID(SchemaID)
        If dtKopf.Rows.Count = 0 Then
            objRow = dtKopf.NewRow
            objRow.SchemaID = SchemaID
        Else
            objRow = dtKopf.Rows(0)
        End If
    End Sub

    ''' <summary>
    ''' With CreateInDB, the new schema gets the next ID after the current maximum, with Nothing
    ''' counting as 0, so an empty table gives 1 and a maximum of 41 gives 42, and it is written at
    ''' once. Without it no header row exists, so the header properties cannot be used.
    ''' </summary>
    Public Sub New(Modul As Integer, Ansicht As Integer, Bezeichnung As String, CreateInDB As Boolean)
        If CreateInDB Then
            Dim DAKopf As New tblAuftrag_EingabeSchema_KopfTableAdapters.Auftrag_EingabeSchema_KopfTableAdapter
            Dim SchemaX As Integer? = DAKopf.GetMaxSchemaID
            Dim dtKopf As New tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfDataTable
            If SchemaX Is Nothing Then SchemaX = 0
            SchemaX += 1
            objRow = dtKopf.NewAuftrag_EingabeSchema_KopfRow
            ' Values go through the property setters, which also raise PropertyChanged and reset
            ' the default-value cache.
            Me.Modul = Modul
            Me.Ansicht = Ansicht
            Me.SchemaID = SchemaX
            Me.Bezeichnung = Bezeichnung
            Me.AlsDefaultSchema = False
            DAKopf.Update(objRow)
        End If
    End Sub

    ''' <summary>
    ''' The interface event is declared under a private name so the helper below can be called
    ''' PropertyChanged; listeners subscribing through INotifyPropertyChanged, as WPF binding does,
    ''' still receive it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


End Class
