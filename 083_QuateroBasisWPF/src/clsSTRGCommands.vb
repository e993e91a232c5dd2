' Recognises short typed key sequences as commands: each single-character key extends a running
' sequence, which is compared with the registered strings in registration order. Most matches
' return their registered number; number 10 instead edits a Double property across all selected
' rows through a dialog, and some numbers only show a message box. Reset starts a new sequence,
' and Option Compare Text makes every string comparison here, including the command match, ignore
' case.
Option Compare Text

Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows.Data

Public Class clsSTRGCommands
	
	Public Enum TypSTRGCommand
		NichtDefiniert=0
		InZwischenablageAusschneiden
		EinfügenAusZwischenablage
		MarkierenBisZumAnfang
		MarkierenBisZumEnde
	End Enum
	
	''' <summary>
	''' Pairs one trigger string with the number CheckKeyDown reports for it; matching is
	''' whole-sequence equality, so "sb" matches only that exact sequence, not a longer one ending
	''' in it.
	''' </summary>
	Private Class clsCommand
		
		Public ReadOnly Property CommandNr As Integer
			Get
				Return intCommandNr
			End Get
		End Property
		
		Public Function CommandGefunden(AktCommandString As String) As Boolean
			Return strZeichen = AktCommandString
		End Function
		
		Private strZeichen As String	
		Private intCommandNr As Integer	
			
		Sub New(_Zeichen As String, _CommandNr As Integer)
			Me.strZeichen = _Zeichen
			Me.intCommandNr = _CommandNr
		End Sub
			
	End Class
	
	Private objCommandList As List(Of clsCommand)	
	''' <summary>
	''' Created on the first key; only its running state is read, as the marker for whether the next
	''' key continues the sequence or starts a new one.
	''' </summary>
	Private objSW As Stopwatch	
	Private strAktKeyFolge As String	
	Public AktColumnHeader As String
	
	''' <summary>
	''' Entries are appended, so for a string registered twice the earlier number wins among
	''' returning commands, since the loop returns at the first such match.
	''' </summary>
	Public Sub RegisterCommand(Zeichen As String, CommandNr As Integer)
		Me.objCommandList.Add(new clsCommand(Zeichen, CommandNr))		
	End Sub
	
	Public Sub New(CreateSystemCommands As Boolean)		
		Me.objCommandList = new List (Of clsCommand)()
				
		If CreateSystemCommands Then
			'Systemkommandos
			Me.RegisterCommand("x", 1)
			Me.RegisterCommand("dz", 2)
			Me.RegisterCommand("v", 3)
			Me.RegisterCommand("sb", 4)
			Me.RegisterCommand("se", 5)
			Me.RegisterCommand("karl", 6)
			Me.RegisterCommand("hugo", 7)
			Me.RegisterCommand("otto", 8)
			Me.RegisterCommand("paul", 9)
			Me.RegisterCommand("m", 10)
			Me.RegisterCommand("swb", 11)
		End If
	End Sub
		
	Public Sub Reset()
		If Not Me.objSW Is Nothing Then
			Me.objSW.Stop()			
		End If		
		Me.strAktKeyFolge = ""
	End Sub
	
	''' <summary>
	''' Returns 0 when nothing matched or the key is longer than one character, -1 when command 10
	''' handled the key, otherwise the matched command's number; AktKeyFolge receives the trimmed
	''' sequence typed so far.
	''' </summary>
	Public Function CheckKeyDown(key As String, SelectedItems As System.Collections.IList, ByRef AktKeyFolge As String) As Integer
		If key.Length = 1
            If Me.objSW Is Nothing Then
	            Me.objSW = new Stopwatch()
                Me.objSW.Start()
                Me.strAktKeyFolge = key 
	        Else
	            ' A running stopwatch means no Reset since the last key, so the key extends the
	            ' sequence; elapsed time is not checked, so a pause alone never starts a new one.
	            If Me.objSW.IsRunning Then
	                Me.strAktKeyFolge = Me.strAktKeyFolge & key
	            Else
	                Me.strAktKeyFolge = key
	            End If
	            Me.objSW.Restart()
	        End If        
	        Me.strAktKeyFolge = Me.strAktKeyFolge.Trim()
            AktKeyFolge = Me.strAktKeyFolge

            ' A sequence that has outgrown every command, such as "xx", matches nothing here until
            ' Reset, because later keys only lengthen it.
            For Each objCommand As clsCommand In Me.objCommandList
	            If objCommand.CommandGefunden(Me.strAktKeyFolge) Then	
                    Select Case objCommand.CommandNr
                        Case 10
                            'm-Command um einen Wert in der ganzen Spalte zu setzen
                            Try

                                ' Acts only when the focused element is an enabled, writable
                                ' TextBox with a binding on Text; any other focus falls through to
                                ' Reset and -1.
                                If Not System.Windows.Input.Keyboard.FocusedElement Is Nothing Then

                                    Dim objTextbox As TextBox = TryCast(System.Windows.Input.Keyboard.FocusedElement, TextBox)
                                    If Not objTextbox Is Nothing Then
                                        Dim objAktBinding As BindingExpression = objTextbox.GetBindingExpression(TextBox.TextProperty)

                                        If Not (objAktBinding Is Nothing Or objTextbox.IsReadOnly Or Not objTextbox.IsEnabled) Then
                                            Dim AktType As Type = objAktBinding.DataItem.GetType
                                            Dim pi As Reflection.PropertyInfo
                                            If objAktBinding.ParentBinding Is Nothing = False AndAlso objAktBinding.ParentBinding.Path Is Nothing = False Then
                                                ' A dotted path such as A.B is walked from the row
                                                ' object, so the final PropertyInfo belongs to the
                                                ' type that owns the last segment.
                                                If InStr(objAktBinding.ParentBinding.Path.Path, ".", CompareMethod.Text) > 0 Then
                                                    Dim Rest As String = objAktBinding.ParentBinding.Path.Path
                                                    Dim Part As String

                                                    Dim aktObj As Object = objAktBinding.DataItem
                                                    Do
                                                        ' Each pass takes one segment from Rest; while Rest
                                                        ' still holds more, that segment is resolved as a
                                                        ' declared public instance property whose value
                                                        ' becomes the next object, and the last segment is
                                                        ' looked up after the loop.
                                                        Part = Datentypen.UtilString.CutBeforeChar(Rest, ".", "l")

                                                        If Rest <> "" Then
                                                            pi = AktType.GetProperty(Part, Reflection.BindingFlags.DeclaredOnly Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                            aktObj = pi.GetValue(aktObj, Nothing) 'wird für nächsten Durchlauf gebraucht

                                                            AktType = aktObj.GetType
                                                        End If
                                                    Loop While Rest <> ""

                                                    pi = AktType.GetProperty(Part)

                                                Else
                                                    pi = AktType.GetProperty(objAktBinding.ParentBinding.Path.Path)
                                                End If
                                                ' Only Double and nullable Double properties open
                                                ' the dialog; other types fall through to Reset and
                                                ' -1.
                                                If pi.PropertyType Is GetType(Double) OrElse pi.PropertyType Is GetType(Double?) Then

                                                    Dim objWahlFenster As New frmMultiArtWahl()
                                                    Dim vm As New frmMultiArtWahl.clsMultiArtWahlModel
                                                    objWahlFenster.DataContext = vm
                                                    objWahlFenster.ShowDialog()

                                                    Dim objAktObj = objAktBinding.DataItem

                                                    ' A zero input or the no-change choice skips the
                                                    ' edit, which also rules out division by zero below.
                                                    If Not (vm.KeineAenderung OrElse vm.EingabeWert = 0) Then

                                                        ' The selection is copied and cleared before editing
                                                        ' and re-added afterwards in its original order, so
                                                        ' the same rows stay selected after the values
                                                        ' change.
                                                        Dim objSelected As New Collection
                                                        For Each obj As Object In SelectedItems
                                                            objSelected.Add(obj)
                                                        Next

                                                        SelectedItems.Clear()

                                                        For Each obj As Object In objSelected
                                                            ' Rows of the base position type whose
                                                            ' IsHierarchiestufe is True are left unchanged but
                                                            ' still re-selected; objects of any other type are
                                                            ' edited without that check.
                                                            Dim objBasepos As Datentypen.clsBasePosition = TryCast(obj, Datentypen.clsBasePosition)
                                                            If Not objBasepos Is Nothing Then
                                                                If Not objBasepos.IsHierarchiestufe Then
                                                                    ' The first set option wins, in the order absolute,
                                                                    ' multiply, divide, add; for example a value of 10
                                                                    ' with input 1.5 becomes 1.5, 15, about 6.67 or 11.5
                                                                    ' respectively.
                                                                    If vm.Absolutwert Then
                                                                        pi.SetValue(obj, vm.EingabeWert, Nothing)
                                                                    ElseIf vm.Multiplizieren Then
                                                                        pi.SetValue(obj, pi.GetValue(obj, Nothing) * vm.EingabeWert, Nothing)
                                                                    ElseIf vm.Dividieren Then
                                                                        pi.SetValue(obj, pi.GetValue(obj, Nothing) / vm.EingabeWert, Nothing)
                                                                    ElseIf vm.Addieren Then
                                                                        pi.SetValue(obj, pi.GetValue(obj, Nothing) + vm.EingabeWert, Nothing)
                                                                    End If
                                                                End If
                                                            Else
                                                                If vm.Absolutwert Then
                                                                    pi.SetValue(obj, vm.EingabeWert, Nothing)
                                                                ElseIf vm.Multiplizieren Then
                                                                    pi.SetValue(obj, pi.GetValue(obj, Nothing) * vm.EingabeWert, Nothing)
                                                                ElseIf vm.Dividieren Then
                                                                    pi.SetValue(obj, pi.GetValue(obj, Nothing) / vm.EingabeWert, Nothing)
                                                                ElseIf vm.Addieren Then
                                                                    pi.SetValue(obj, pi.GetValue(obj, Nothing) + vm.EingabeWert, Nothing)
                                                                End If
                                                            End If
                                                        Next

                                                        For Each item In objSelected
                                                            SelectedItems.Add(item)
                                                        Next
                                                        Return -1    'Debug-Anzeige abschalten
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                                Me.Reset() 'in alle anderen Fällen wieder die Tastenfolge zurücksetzen
                                Return -1
                            Catch ex As Exception
                                'passiert z.B. bei readonly Properties
                            End Try
                        ' If command 10 throws, the empty handler lets execution leave the case
                        ' without Reset, so the loop continues; commands 6 to 9 and 11 likewise
                        ' only show a message and keep both the loop and the sequence going.
                        Case 6
                            EvrovanWpfMsgBox.ShowSimple("Hallo " & System.Environment.UserName & "!", "", "Ok, Ich schaff endlich was")
                        Case 7                            
                            EvrovanWpfMsgBox.ShowSimple("Servus Hugo! Du bist als " & System.Environment.UserName & " angemeldet !", "", "Ich schaff endlich was")
                        Case 8
                            EvrovanWpfMsgBox.ShowSimple("Suche nach einer freien Nummer, die möglichst frei ist, läuft...", "", "Ok, Ich schaff endlich was")
                        Case 9
                            EvrovanWpfMsgBox.ShowSimple("Gut gewürzt schmeckt alles (PK)", "", "Ok, Ich schaff endlich was")
                        Case 11
                            EvrovanWpfMsgBox.ShowSimple("Schweinfurt ist der geilste Club der Welt!", "", "Ok, Ich schaff endlich was")

                        ' Every other matched number, including 1 to 5 and caller-registered ones,
                        ' goes straight back without resetting the sequence, so the caller decides
                        ' when to call Reset.
                        Case Else
                            Return(objCommand.CommandNr)              
                    End Select
	            End If
	        Next
		End If
        Return 0
    End Function
	
	
End Class
