' Opens the settings tree window and holds the shared services that the host application assigns
' for this module. Each OpenVorgabewerte variant checks the ZugriffRecht right unless
' IgnoreZugriffRecht is set. It then either hands off to ProgramOptionsAufruf, when
' IsProgramOptionsNeuAktiv says the newer options UI is on, or builds a VorgabeMainForm. That form
' is expanded to a parent, optional node and optional subnode, then shown modally or modelessly.
' The enum overloads turn the parent into its member name, while the string overloads pass names
' through unchanged. Embedded resources are found by a suffix match on their manifest names.
Imports Microsoft.Office.Interop
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Forms

Public Class VorgabeApp
  ''' <summary>
  ''' Setting this to True skips the right check in every OpenVorgabewerte variant, including
  ''' OpenVorgabewerteAltDotNet.
  ''' </summary>
  Public Shared Property IgnoreZugriffRecht As Boolean = False
  Private Shared s_AccessApplication As Access.Application
  Private Shared s_ZugriffRecht As Datentypen.IZugriffRecht
  Private Shared s_ProgPfad As IProgPfad
  Private Shared s_ProgLog As IProgLog
  Private Shared s_App As IAppProvider

  Public Overloads Shared Sub OpenVorgabewerte(ByVal parentNode As VorgabeParentNode, _
      Optional ByVal ExpandAll As Boolean = False, Optional ByVal Dialog As Boolean = False, _
      Optional ByVal CloseCallBack As DelVorgabeMainFormClosedCallback = Nothing, Optional ByVal BaumConfigFile As VorgabeBaumConfigFile = VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    Dim FormVorgabenMain As VorgabeMainForm

    If Not IgnoreZugriffRecht Then
      ' Without the right the call simply returns: no window opens and the callback is not
      ' involved. ZugriffRecht must have been assigned before this point.
      If Not ZugriffRecht.Berechtigt(RechtId.VorgabeAendern, True) Then Return
    End If

    ' This check runs before any VorgabeMainForm is built, so when it is true the legacy form is
    ' never created.
    If IsProgramOptionsNeuAktiv(BaumConfigFile) Then
      ' parentNode.ToString yields the enum member's name, the same string Enum.GetName produces
      ' for the legacy form below.
      ProgramOptionsAufruf.OpenProgramOptions(parentNode.ToString, Nothing, Nothing, Nothing, Dialog, CloseCallBack, ProgramOptionsAufruf.ConvertToNavBaum(BaumConfigFile))
      Exit Sub
    End If

    FormVorgabenMain = New VorgabeMainForm(CloseCallBack, BaumConfigFile)
    ' The parent is passed by enum member name, not by numeric value; Nothing for node and subnode
    ' expands only the parent level.
    FormVorgabenMain.ExpandNodeParent(System.Enum.GetName(GetType(VorgabeParentNode), parentNode), Nothing, Nothing)

    ' ExpandAll exists only in the overloads that stop at the parent level; in the new options
    ' path it has no effect.
    If ExpandAll Then
      FormVorgabenMain.ExpandAllSubNodes(System.Enum.GetName(GetType(VorgabeParentNode), parentNode))
    End If

    If Dialog Then
      ' ShowDialog blocks until the window closes, while Show returns at once.
      FormVorgabenMain.ShowDialog()
    Else
      ' The modeless window is kept from staying in front of other windows.
      FormVorgabenMain.TopMost = False
      FormVorgabenMain.Show()
    End If
  End Sub

  ''' <summary>
  ''' Opens the tree down to a named node under the parent; this form offers no expand-all option.
  ''' </summary>
  Public Overloads Shared Sub OpenVorgabewerte(ByVal parentNode As VorgabeParentNode, ByVal NodeName As String, Optional ByVal Dialog As Boolean = False, _
      Optional ByVal CloseCallBack As DelVorgabeMainFormClosedCallback = Nothing, Optional ByVal BaumConfigFile As VorgabeBaumConfigFile = VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    Dim FormVorgabenMain As VorgabeMainForm

    If Not IgnoreZugriffRecht Then
      If Not ZugriffRecht.Berechtigt(RechtId.VorgabeAendern, True) Then Return
    End If

    If IsProgramOptionsNeuAktiv(BaumConfigFile) Then
      ProgramOptionsAufruf.OpenProgramOptions(parentNode.ToString, NodeName, Nothing, Nothing, Dialog, CloseCallBack, ProgramOptionsAufruf.ConvertToNavBaum(BaumConfigFile))
      Exit Sub
    End If

    FormVorgabenMain = New VorgabeMainForm(CloseCallBack, BaumConfigFile)
    FormVorgabenMain.ExpandNodeParent(System.Enum.GetName(GetType(VorgabeParentNode), parentNode), NodeName, Nothing)

    If Dialog Then
      FormVorgabenMain.ShowDialog()
    Else
      FormVorgabenMain.TopMost = False
      FormVorgabenMain.Show()
    End If
  End Sub

  ''' <summary>
  ''' Opens the tree down to a subnode under the named node.
  ''' </summary>
  Public Overloads Shared Sub OpenVorgabewerte(ByVal parentNode As VorgabeParentNode, ByVal NodeName As String, ByVal SubNodeName As String, Optional ByVal Dialog As Boolean = False, _
      Optional ByVal CloseCallBack As DelVorgabeMainFormClosedCallback = Nothing, Optional ByVal BaumConfigFile As VorgabeBaumConfigFile = VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    Dim FormVorgabenMain As VorgabeMainForm

    If Not IgnoreZugriffRecht Then
      If Not ZugriffRecht.Berechtigt(RechtId.VorgabeAendern, True) Then Return
    End If

    If IsProgramOptionsNeuAktiv(BaumConfigFile) Then
      ProgramOptionsAufruf.OpenProgramOptions(parentNode.ToString, NodeName, SubNodeName, Nothing, Dialog, CloseCallBack, ProgramOptionsAufruf.ConvertToNavBaum(BaumConfigFile))
      Exit Sub
    End If

    FormVorgabenMain = New VorgabeMainForm(CloseCallBack, BaumConfigFile)
    FormVorgabenMain.ExpandNodeParent(System.Enum.GetName(GetType(VorgabeParentNode), parentNode), NodeName, SubNodeName)

    If Dialog Then
      FormVorgabenMain.ShowDialog()
    Else
      FormVorgabenMain.TopMost = False
      FormVorgabenMain.Show()
    End If
  End Sub

  ''' <summary>
  ''' Same flow as the enum overload, but the parent name string is passed to both paths unchanged.
  ''' </summary>
  Public Overloads Shared Sub OpenVorgabewerte(ByVal parentNodeName As String, _
      Optional ByVal ExpandAll As Boolean = False, Optional ByVal Dialog As Boolean = False, _
      Optional ByVal CloseCallBack As DelVorgabeMainFormClosedCallback = Nothing, Optional ByVal BaumConfigFile As VorgabeBaumConfigFile = VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    Dim FormVorgabenMain As VorgabeMainForm

    If Not IgnoreZugriffRecht Then
      If Not ZugriffRecht.Berechtigt(RechtId.VorgabeAendern, True) Then Return
    End If

    If IsProgramOptionsNeuAktiv(BaumConfigFile) Then
      ProgramOptionsAufruf.OpenProgramOptions(parentNodeName, Nothing, Nothing, Nothing, Dialog, CloseCallBack, ProgramOptionsAufruf.ConvertToNavBaum(BaumConfigFile))
      Exit Sub
    End If

    FormVorgabenMain = New VorgabeMainForm(CloseCallBack, BaumConfigFile)
    FormVorgabenMain.ExpandNodeParent(parentNodeName, Nothing, Nothing)

    If ExpandAll Then
      FormVorgabenMain.ExpandAllSubNodes(parentNodeName)
    End If

    If Dialog Then
      FormVorgabenMain.ShowDialog()
    Else
      FormVorgabenMain.TopMost = False
      FormVorgabenMain.Show()
    End If
  End Sub

  Public Overloads Shared Sub OpenVorgabewerte(ByVal parentNodeName As String, ByVal NodeName As String, _
      Optional ByVal Dialog As Boolean = False, Optional ByVal CloseCallBack As DelVorgabeMainFormClosedCallback = Nothing, Optional ByVal BaumConfigFile As VorgabeBaumConfigFile = VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    Dim FormVorgabenMain As VorgabeMainForm

    If Not IgnoreZugriffRecht Then
      If Not ZugriffRecht.Berechtigt(RechtId.VorgabeAendern, True) Then Return
    End If

    If IsProgramOptionsNeuAktiv(BaumConfigFile) Then
      ProgramOptionsAufruf.OpenProgramOptions(parentNodeName, NodeName, Nothing, Nothing, Dialog, CloseCallBack, ProgramOptionsAufruf.ConvertToNavBaum(BaumConfigFile))
      Exit Sub
    End If

    FormVorgabenMain = New VorgabeMainForm(CloseCallBack, BaumConfigFile)
    FormVorgabenMain.ExpandNodeParent(parentNodeName, NodeName, Nothing)

    If Dialog Then
      FormVorgabenMain.ShowDialog()
    Else
      FormVorgabenMain.TopMost = False
      FormVorgabenMain.Show()
    End If
  End Sub

  Public Overloads Shared Sub OpenVorgabewerte(ByVal parentNodeName As String, ByVal NodeName As String, ByVal SubNodeName As String, _
      Optional ByVal Dialog As Boolean = False, Optional ByVal CloseCallBack As DelVorgabeMainFormClosedCallback = Nothing, Optional ByVal BaumConfigFile As VorgabeBaumConfigFile = VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    Dim FormVorgabenMain As VorgabeMainForm

    If Not IgnoreZugriffRecht Then
      If Not ZugriffRecht.Berechtigt(RechtId.VorgabeAendern, True) Then Return
    End If

    If IsProgramOptionsNeuAktiv(BaumConfigFile) Then
      ProgramOptionsAufruf.OpenProgramOptions(parentNodeName, NodeName, SubNodeName, Nothing, Dialog, CloseCallBack, ProgramOptionsAufruf.ConvertToNavBaum(BaumConfigFile))
      Exit Sub
    End If

    FormVorgabenMain = New VorgabeMainForm(CloseCallBack, BaumConfigFile)
    FormVorgabenMain.ExpandNodeParent(parentNodeName, NodeName, SubNodeName)

    If Dialog Then
      FormVorgabenMain.ShowDialog()
    Else
      FormVorgabenMain.TopMost = False
      FormVorgabenMain.Show()
    End If
  End Sub

  ''' <summary>
  ''' Always uses the legacy VorgabeMainForm with the standard tree config and no close callback,
  ''' and never checks for the newer options UI.
  ''' </summary>
  Public Shared Sub OpenVorgabewerteAltDotNet(ByVal parentNodeName As String, ByVal NodeName As String, ByVal SubNodeName As String, _
      Optional ByVal Dialog As Boolean = False)
    Dim FormVorgabenMain As VorgabeMainForm

    If Not IgnoreZugriffRecht Then
      If Not ZugriffRecht.Berechtigt(RechtId.VorgabeAendern, True) Then Return
    End If

    FormVorgabenMain = New VorgabeMainForm(Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    ' Names that IsStringLeer judges empty become Nothing, so callers can pass "" to stop at a
    ' higher level.
    FormVorgabenMain.ExpandNodeParent(parentNodeName, If(IsStringLeer(NodeName), Nothing, NodeName), If(IsStringLeer(SubNodeName), Nothing, SubNodeName))

    If Dialog Then
      FormVorgabenMain.ShowDialog()
    Else
      FormVorgabenMain.TopMost = False
      FormVorgabenMain.Show()
    End If
  End Sub

  Public Shared Function GetRessource(ByVal Name As String) As IO.Stream
    ' The short name is first resolved to a full manifest resource name from this assembly.
    Return System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(GetResourceName(Name))
  End Function

  ''' <summary>
  ''' Returns the first manifest name that ends with the trimmed name, in the order
  ''' GetManifestResourceNames gives. For example, " Icon.PNG " becomes "icon.png" and matches a
  ''' name ending in ".Icon.png". Blank input or an assembly without resources gives Nothing.
  ''' </summary>
  Private Shared Function GetResourceName(ByVal name As String, Optional ByVal caseSensitive As Boolean = False) As String
    If name Is Nothing OrElse name.Trim().Length = 0 Then Return Nothing
    Dim resnames As String() = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceNames()
    If resnames.Length = 0 Then Return Nothing
    name = name.Trim()
    If Not caseSensitive Then name = name.ToLower()
    For i As Integer = 0 To resnames.GetUpperBound(0)
      If caseSensitive Then
        ' EndsWith matches any suffix, so a short name can match the tail of a longer file name.
        If resnames(i).Trim().EndsWith(name) Then Return resnames(i).Trim()
      Else
        If resnames(i).Trim().ToLower().EndsWith(name) Then Return resnames(i).Trim()
      End If
    Next
    Return Nothing
  End Function

  ''' <summary>
  ''' Public form of the check, evaluated for the standard tree config.
  ''' </summary>
  Public Shared Function IsProgramOptionsNeuAktiv() As Boolean
    Return IsProgramOptionsNeuAktiv(VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
  End Function

  Private Shared Function IsProgramOptionsNeuAktiv(ByVal BaumConfigFile As VorgabeBaumConfigFile) As Boolean
    ' Comes first, so when this Softwarehaus option is set, even the WPF beta config does not
    ' switch to the new options UI.
    If UtilForm.Softwarehaus = BaseSoftwarehausOption.Evrovan Then Return False
    ' This config always selects the new options UI and does not consult the database.
    If BaumConfigFile = VorgabeBaumConfigFile.VorgabeBaumConfigEvrovanBetaWpf Then Return True
    ' Otherwise the stored boolean setting decides, and a missing row counts as False.
    Return VorgabeBool.GetVorgabewert("EvrovanProgramOptionsNeuAktiv", False)
  End Function

#Region " Eigenschaften "

  Public Shared Property AccessApplication() As Access.Application
    Get
      Return s_AccessApplication
    End Get
    Set(ByVal Value As Access.Application)
      s_AccessApplication = Value
    End Set
  End Property

  ''' <summary>
  ''' Read by every OpenVorgabewerte variant unless IgnoreZugriffRecht is set.
  ''' </summary>
  Public Shared Property ZugriffRecht() As Datentypen.IZugriffRecht
    Get
      Return s_ZugriffRecht
    End Get
    Set(ByVal Value As Datentypen.IZugriffRecht)
      s_ZugriffRecht = Value
    End Set
  End Property

  Public Shared Property ProgPfad() As IProgPfad
    Get
      Return s_ProgPfad
    End Get
    Set(ByVal Value As IProgPfad)
      s_ProgPfad = Value
    End Set
  End Property

  Public Shared Property ProgLog() As IProgLog
    Get
      Return s_ProgLog
    End Get
    Set(ByVal Value As IProgLog)
      s_ProgLog = Value
    End Set
  End Property

  Public Shared Property App() As IAppProvider
    Get
      Return s_App
    End Get
    Set(ByVal Value As IAppProvider)
      s_App = Value
    End Set
  End Property

#End Region
End Class
