' A dialog that lets the user tick options from check boxes added at run time. AddOption places
' each new box one 20-pixel row below the previous ones and moves the buttons down. In
' single-selection mode, ticking one box clears the others. OK stores the choice in
' GewählteOptionen: a bit mask when MultipleSelection is on, otherwise the 1-based position of the
' first ticked box. Cancel stores 0.
#Region " Entscheidungsbox "

Public Class evrovanOptionenAuswahl

	Private intGewählteOptionen As Integer
       Public ReadOnly Property GewählteOptionen() As Integer
           Get
               Return intGewählteOptionen
           End Get
       End Property

       Public Property MultipleSelection() As Boolean
	Private objColOptions As New Collection

	Public Property FormCaption() As String
		Get
			FormCaption = Me.Text
		End Get
		Set(ByVal Value As String)
			Me.Text = Value
		End Set
	End Property


	Public Property OptionCaption() As String
		Get
			OptionCaption = Me.LabelAuswahl.Text
		End Get
		Set(ByVal Value As String)
			Me.LabelAuswahl.Text = Value
		End Set
	End Property

	Public Sub AddOption(ByVal Bez As String, ByVal Checked As Boolean, ByVal Enabled As Boolean)
		Dim NewOption As New CheckBox

		Me.Height += objColOptions.Count * 20
		Me.cmdOK.Top += objColOptions.Count * 20
		Me.cmdZurück.Top = Me.cmdOK.Top

		NewOption.Text = Bez
		NewOption.Checked = Checked
		NewOption.AutoSize = True
		' The first box sits at y = 40, and each later box sits 20 pixels lower, by its position
		' in the collection.
		NewOption.Location = New System.Drawing.Point(35, 40 + objColOptions.Count * 20)
		' The name comes from the collection count, so it is unique per box. CheckedChanged
		' compares boxes by this name.
		NewOption.Name = "CheckBox" + CStr(objColOptions.Count)
		NewOption.Size = New System.Drawing.Size(81, 17)
		NewOption.TabIndex = objColOptions.Count + 1
		NewOption.UseVisualStyleBackColor = True
		NewOption.Enabled = Enabled

		Me.Controls.Add(NewOption)

		AddHandler NewOption.CheckedChanged, AddressOf CheckBox_CheckedChanged

		objColOptions.Add(NewOption)
	End Sub

	Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
           Dim clickedCheckBox As CheckBox = TryCast(sender, CheckBox)

		' Clearing the other boxes fires this handler again for each of them. Because they are
		' unchecked, that second pass does nothing.
		If Not Me.MultipleSelection Then
               If clickedCheckBox.Checked Then
                   If Not IsNothing(clickedCheckBox) then
                       For Each cBox As CheckBox In objColOptions
                           If cBox.Name <> clickedCheckBox.Name Then
                               cBox.Checked = False
                           End If
                       Next
                   End If
               End If
           End If
	End Sub

	''' <summary>
	''' Detaches the handlers that AddOption attached, one per box.
	''' </summary>
	Private Sub evrovanOptionenAuswahl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim CheckBox As CheckBox

		For Each CheckBox In objColOptions
			RemoveHandler CheckBox.CheckedChanged, AddressOf CheckBox_CheckedChanged
		Next CheckBox
	End Sub

	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
		Dim intCounter As Integer
		Dim objCurrentOption As CheckBox

		intGewählteOptionen = 0

		If Me.MultipleSelection Then
			For intCounter = 1 To objColOptions.Count
				objCurrentOption = objColOptions.Item(intCounter)

				If objCurrentOption.Checked = True Then
					' Bit n-1 stands for option n. If options 1 and 3 are ticked, the result is 1
					' + 4 = 5.
					intGewählteOptionen += 2 ^ (intCounter - 1)
				End If
			Next intCounter
		Else
			For intCounter = 1 To objColOptions.Count
				objCurrentOption = objColOptions.Item(intCounter)

				If objCurrentOption.Checked = True Then
					' If no box is ticked, the value stays 0, the same as cancelling.
					intGewählteOptionen += intCounter
					Exit For
				End If
			Next intCounter
		End If

		Me.Close()
	End Sub

	Private Sub cmdZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZurück.Click
		' 0 means nothing was chosen in both modes.
		intGewählteOptionen = 0
		Me.Close()
	End Sub
End Class

#End Region
