''' <summary>
''' Each decimal digit place holds one option group: units for buttons, tens for save option,
''' hundreds for view, thousands for default button and ten-thousands for picture.
''' </summary>
Public Enum EvrovanMsgBoxCoreStyle As Integer
	ButtonOKOnly = 0
	ButtonYesNo = 1
	ButtonOKCustom = 2
	ButtonYesNoCustum = 4

	SpeicherOptionJaSpeichern = 10
	SpeicherOptionNeinSpeichern = 20
	SpeicherOptionJaNeinSpeichern = 30

	AnsichtProgendeVisible = 100
	AnsichtProgendeAndArbeitsplatzVisible = 200
	AnsichtAlleVisible = 300

	DefaultButtonYes = 1000
	DefaultButtonNo = 2000

	PictureInformation = 10000
	PictureExclamation = 20000
	PictureCritical = 30000


	''' <summary>
	''' Sums one member from each group, e.g. 21114 = 20000 + 1000 + 100 + 10 + 4, and 22114 differs
	''' only in the default button.
	''' </summary>
	DialogLoeschen = 21114
	DialogLoeschenDefaultButtonNo = 22114
End Enum

Public Enum EvrovanMsgBoxCoreResult As Integer
	EvrovanYes = DialogResult.Yes
	EvrovanNo = DialogResult.No
	EvrovanCancel = DialogResult.Cancel
End Enum
