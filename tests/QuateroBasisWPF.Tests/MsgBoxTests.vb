Imports System.IO
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' EvrovanWpfMsgBox shows its model (MsgBoxModel, its DataContext) through the bindings of its
''' XAML: WPF does not run under Mono, so the window's markup is read as the build compiles it and
''' each binding is followed to the model.
''' </summary>
Public Class MsgBoxTests

    <Fact>
    Public Sub TheBoxBindsItsModelsCaptionTextAndButtons()
        Dim Wurzel = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", ".."))
        Dim Xaml = File.ReadAllText(Path.Combine(Wurzel, "083_QuateroBasisWPF", "src", "EvrovanWPFMsgBox.xaml"))
        Dim Pfade = Regex.Matches(Xaml, "\{Binding (\w+)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
        Dim Modell = GetType(Quatero.Basis.WPF.EvrovanWCFCommunication).Assembly.GetType("Quatero.Basis.WPF.MsgBoxModel")
        Dim Eigenschaften = Modell.GetProperties().Select(Function(p) p.Name).ToList()
        Assert.Empty(Pfade.Except(Eigenschaften))
        Assert.Empty({"FormCaption", "MeldungsText", "ButtonText1", "ButtonCommand1", "ButtonText2", "ButtonCommand2", "ButtonText3", "ButtonCommand3"}.Except(Pfade))
    End Sub
End Class
