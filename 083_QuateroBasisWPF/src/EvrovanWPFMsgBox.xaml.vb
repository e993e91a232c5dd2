' Shows a modal WPF message box with up to three buttons and returns the model's result. It also
' handles an optional embedded info control, export and clipboard callbacks, and save options.
' Every ShowSimple and Show overload fills in defaults and forwards, directly or through another
' overload, to the thirteen-parameter Show. That method builds a MsgBoxModel, which may answer
' without any window. Otherwise it creates the window, binds the model as DataContext, and shows
' it modally. After the window closes, it calls the model's Save. Once rendering finishes, the
' window passes its three buttons to the model's SetSize.
Imports System.Windows
Imports Microsoft.VisualBasic
Imports Quatero.Basis.Datentypen.StringErrBeh
Public Class EvrovanWpfMsgBox
  Inherits EvrovanWindow

  ''' <summary>
  ''' The values are bit-like and are combined by addition. For example, AlleMöglichkeiten = 1 + 2 +
  ''' 4 + 24 = 31 and LöschenDialog = 4 + 8 = 12. The save options and the choices allowed to be
  ''' saved share one value this way.
  ''' </summary>
  Public Enum TypMsgBoxSpeicherOptionen
    KeineSpeichermöglichkeit
    AktuellerArbeitsplatz = 1
    AlleArbeitsplätze = 2
    AktuelleSitzung = 4
    AuswahlJaSpeichern = 8
    ''' <summary>
    ''' Each answer doubles the previous one: Ja is 8, Nein is 16 and Abbruch is 32. The sums
    ''' therefore stay distinct: JaUndNein is 24 and all three together are 56.
    ''' </summary>
    AuswahlNeinSpeichern = AuswahlJaSpeichern * 2
    AuswahlJaUndNeinSpeichern = AuswahlJaSpeichern + AuswahlNeinSpeichern
    AuswahlAbbruchSpeichern = AuswahlNeinSpeichern * 2
    AuswahlJaUndNeinAbbruchSpeichern = AuswahlJaSpeichern + AuswahlNeinSpeichern + AuswahlAbbruchSpeichern
    AlleMöglichkeiten = AktuellerArbeitsplatz + AlleArbeitsplätze + AktuelleSitzung + AuswahlJaUndNeinSpeichern
    ''' <summary>
    ''' VorSchlußZahltextAnhängen and RechnungsNrVergabe both equal 0, the same value as
    ''' KeineSpeichermöglichkeit. The enum cannot tell these three names apart.
    ''' </summary>
    VorSchlußZahltextAnhängen = KeineSpeichermöglichkeit
    RechnungsNrVergabe = KeineSpeichermöglichkeit
    NurJaSpeichernAlleMöglichkeiten = AktuellerArbeitsplatz + AlleArbeitsplätze + AktuelleSitzung + AuswahlJaSpeichern
    LöschenDialog = AktuelleSitzung + AuswahlJaSpeichern
  End Enum

  ''' <summary>
  ''' Numbering starts at 1 and there is no member for 0. The overloads that take no focus argument
  ''' pass Button1.
  ''' </summary>
  Public Enum FocusedButton
    Button1 = 1
    Button2 = 2
    Button3 = 3
  End Enum

  ''' <summary>
  ''' Both callbacks receive the same InfoControl that is shown inside the box.
  ''' </summary>
  Public Delegate Sub DelExcelExport(ByVal InfoControl As Controls.Control)
  Public Delegate Sub DelInZwischenablage(ByVal InfoControl As Controls.Control)

#Region "Vereinfachte Aufrufe"
  ''' <summary>
  ''' The ShowSimple overloads pass "FormName" as the caller name and an empty Tag. Unused buttons
  ''' get empty texts and no info control.
  ''' </summary>
  Public Shared Function ShowSimple(Meldungstext As String, Caption As String, ButtonText1 As String) As Integer
    Return Show("FormName", "", Meldungstext, Caption, ButtonText1, "", "", Nothing, "")
  End Function

  Public Shared Function ShowSimple(Meldungstext As String, Caption As String, ButtonText1 As String, ButtonText2 As String) As Integer
    Return Show("FormName", "", Meldungstext, Caption, ButtonText1, ButtonText2, "", Nothing, "")
  End Function

  Public Shared Function ShowSimple(Meldungstext As String, Caption As String, ButtonText1 As String, ButtonText2 As String, FocusedButtonNumber As FocusedButton) As Integer
    Return Show("FormName", "", Meldungstext, Caption, ButtonText1, ButtonText2, "", Nothing, "", Nothing, Nothing, TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit, FocusedButtonNumber)
  End Function

  Public Shared Function ShowSimple(Meldungstext As String, Caption As String, ButtonText1 As String, ButtonText2 As String, ButtonText3 As String, InfoControl As Controls.Control, ExpanderText As String) As Integer
    Return Show("FormName", "", Meldungstext, Caption, ButtonText1, ButtonText2, ButtonText3, InfoControl, ExpanderText, Nothing, Nothing)
  End Function

  Public Shared Function ShowSimple(Meldungstext As String, Caption As String, ButtonText1 As String, ButtonText2 As String, ButtonText3 As String, InfoControl As Controls.Control, ExpanderText As String, ExcelExportSub As DelExcelExport, InZwischenablageSub As DelInZwischenablage) As Integer
    Return Show("FormName", "", Meldungstext, Caption, ButtonText1, ButtonText2, ButtonText3, InfoControl, ExpanderText, ExcelExportSub, InZwischenablageSub, TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit)
  End Function

  Public Shared Function ShowSimple(Meldungstext As String, Caption As String, ButtonText1 As String, ButtonText2 As String, ButtonText3 As String, InfoControl As Controls.Control, ExpanderText As String, ExcelExportSub As DelExcelExport, InZwischenablageSub As DelInZwischenablage, SpeicherOptionen As TypMsgBoxSpeicherOptionen)
    Return Show("FormName", "", Meldungstext, Caption, ButtonText1, ButtonText2, ButtonText3, InfoControl, ExpanderText, ExcelExportSub, InZwischenablageSub, SpeicherOptionen, FocusedButton.Button1)
  End Function

#End Region

#Region "Umfassende Aufrufe"
  ''' <summary>
  ''' The Show overloads take an explicit caller name and Tag. The short forms use empty texts for
  ''' missing buttons and Nothing for the control and callbacks.
  ''' </summary>
  Public Shared Function Show(AufgerufenVon As String, Tag As String, Meldungstext As String, Caption As String, ButtonText1 As String) As Integer
    Return EvrovanWpfMsgBox.Show(AufgerufenVon, Tag, Meldungstext, Caption, ButtonText1, "", "", Nothing, "")
  End Function

  Public Shared Function Show(AufgerufenVon As String, Tag As String, Meldungstext As String, Caption As String, ButtonText1 As String, ButtonText2 As String) As Integer
    Return EvrovanWpfMsgBox.Show(AufgerufenVon, Tag, Meldungstext, Caption, ButtonText1, ButtonText2, "", Nothing, "")
  End Function

  Public Shared Function Show(AufgerufenVon As String, Tag As String, Meldungstext As String, Caption As String, ButtonText1 As String, ButtonText2 As String, ButtonText3 As String, InfoControl As Controls.Control, ExpanderText As String) As Integer
    Return EvrovanWpfMsgBox.Show(AufgerufenVon, Tag, Meldungstext, Caption, ButtonText1, ButtonText2, ButtonText3, InfoControl, ExpanderText, Nothing, Nothing)
  End Function

  ''' <summary>
  ''' The named argument SpeicherOptionen selects the twelve-parameter overload. That overload
  ''' defaults to no save option, and it in turn defaults the focus to Button1.
  ''' </summary>
  Public Shared Function Show(AufgerufenVon As String, Tag As String, Meldungstext As String, Caption As String, ButtonText1 As String, ButtonText2 As String, ButtonText3 As String, InfoControl As Controls.Control, ExpanderText As String, ExcelExportSub As DelExcelExport, InZwischenablageSub As DelInZwischenablage) As Integer
    Return Show(AufgerufenVon, Tag, Meldungstext, Caption, ButtonText1, ButtonText2, ButtonText3, InfoControl, ExpanderText, ExcelExportSub, InZwischenablageSub, SpeicherOptionen:=TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit)
  End Function

  Public Shared Function Show(AufgerufenVon As String, Tag As String, Meldungstext As String, Caption As String, ButtonText1 As String, ButtonText2 As String, ButtonText3 As String, InfoControl As Controls.Control, ExpanderText As String, ExcelExportSub As DelExcelExport, InZwischenablageSub As DelInZwischenablage, SpeicherOptionen As TypMsgBoxSpeicherOptionen)
    Return EvrovanWpfMsgBox.Show(AufgerufenVon, Tag, Meldungstext, Caption, ButtonText1, ButtonText2, ButtonText3, InfoControl, ExpanderText, ExcelExportSub, InZwischenablageSub, SpeicherOptionen, FocusedButtonNumber:=FocusedButton.Button1)
  End Function

  Public Shared Function Show(AufgerufenVon As String, Tag As String, Meldungstext As String, Caption As String, ButtonText1 As String, ButtonText2 As String, SpeicherOptionen As TypMsgBoxSpeicherOptionen, FocusedButtonNumber As FocusedButton) As Integer
    Return EvrovanWpfMsgBox.Show(AufgerufenVon, Tag, Meldungstext, Caption, ButtonText1, ButtonText2, "", Nothing, "", Nothing, Nothing, SpeicherOptionen, FocusedButtonNumber)
  End Function

  Public Shared Function Show(AufgerufenVon As String, Tag As String, Meldungstext As String, Caption As String, ButtonText1 As String, ButtonText2 As String, ButtonText3 As String, InfoControl As Controls.Control, ExpanderText As String, ExcelExportSub As DelExcelExport, InZwischenablageSub As DelInZwischenablage,
                      SpeicherOptionen As TypMsgBoxSpeicherOptionen, FocusedButtonNumber As FocusedButton) As Integer
    Dim mbm As MsgBoxModel
    Dim VerbundenesForm As EvrovanWpfMsgBox = Nothing
    ' The model is built while VerbundenesForm is still Nothing, because no window exists yet. The
    ' real window is attached later through ParentForm.
    mbm = New MsgBoxModel(AufgerufenVon, Tag, VerbundenesForm, Meldungstext, Caption, ButtonText1, ButtonText2, ButtonText3, InfoControl, ExpanderText, ExcelExportSub, InZwischenablageSub, FocusedButtonNumber)

    ' When the model reports Autoclose, its Result is returned at once. No window is created, the
    ' save options are not assigned and Save is not called.
    If mbm.Autoclose Then
      Return mbm.Result
    End If

    ' The save options are set only on the path that actually shows the box.
    mbm.SpeicherMöglichkeiten = SpeicherOptionen

    VerbundenesForm = New EvrovanWpfMsgBox
    ' The model gets a link back to its window, and the window binds to the model through
    ' DataContext. Window_Loaded relies on this DataContext to find the model.
    mbm.ParentForm = VerbundenesForm
    VerbundenesForm.DataContext = mbm

    ' The caller's control is placed inside AnzeigePanel. A control that already has a visual
    ' parent elsewhere cannot be added here.
    If InfoControl IsNot Nothing Then
      VerbundenesForm.AnzeigePanel.Children.Add(InfoControl)
    End If

    VerbundenesForm.Topmost = True
    ' ShowDialog blocks until the box is closed. Save and Result are read only after that, so they
    ' reflect the user's choice.
    VerbundenesForm.ShowDialog()
    mbm.Save()
    Return mbm.Result
  End Function
#End Region

  ''' <summary>
  ''' The handler is attached to ContentRendered despite its name. It therefore runs after the
  ''' buttons have been rendered, so SetSize sees them in their rendered state.
  ''' </summary>
  Private Sub Window_Loaded(sender As Object, e As EventArgs) Handles Me.ContentRendered
    Dim sender2 As EvrovanWpfMsgBox
    ' The TryCast checks skip the resize when the DataContext is not a MsgBoxModel or the sender
    ' is not this window type.
    Dim mbm2 As MsgBoxModel = TryCast(Me.DataContext, MsgBoxModel)

    If mbm2 IsNot Nothing Then
      sender2 = TryCast(sender, EvrovanWpfMsgBox)
      If sender2 IsNot Nothing Then
        mbm2.SetSize(sender2.Btn1, sender2.Btn2, sender2.Btn3)
      End If
    End If
  End Sub
End Class
