' Message box styles keep each group in its own decimal digit (buttons in the units, save option
' in the tens, view in the hundreds, default button in the thousands, picture in the
' ten-thousands), so a style is the sum of one value per group; the results 6, 7 and 2 match the
' Visual Basic MsgBoxResult values Yes, No and Cancel.
Option Explicit On
Imports System.Windows.Forms
Imports register = Quatero.Basis.Registry

Public Enum EvrovanMsgBoxStyle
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
    ''' Sums to 100 + 4 + 10 + 20000 + 1000 = 21114; the variant below differs only in the thousands
    ''' digit, giving 22114.
    ''' </summary>
    DialogLoeschen = AnsichtProgendeVisible + ButtonYesNoCustum + _
            SpeicherOptionJaSpeichern + PictureExclamation + DefaultButtonYes
    DialogLoeschenDefaultButtonNo = AnsichtProgendeVisible + ButtonYesNoCustum _
            + SpeicherOptionJaSpeichern + PictureExclamation + DefaultButtonNo
    ''' <summary>Added to a style: the message is also written to the trace log.</summary>
    Protokoll = 100000
End Enum

Public Enum EvrovanMsgBoxResult
    EvrovanYes = 6
    EvrovanNo = 7
    EvrovanCancel = 2
End Enum
