' STAND-IN: AvalonDock's XAML namespace and its LayoutRoot (a control suite that can't be had here).
' Called members only: the layout root is the docking manager's content, an empty layout.
Imports System.Windows.Markup

<Assembly: XmlnsDefinition("http://schemas.xceed.com/wpf/xaml/avalondock", "Xceed.Wpf.AvalonDock")>
<Assembly: XmlnsDefinition("http://schemas.xceed.com/wpf/xaml/avalondock", "Xceed.Wpf.AvalonDock.Layout")>

Namespace Global.Xceed.Wpf.AvalonDock.Layout

    Public Class LayoutRoot
    End Class

End Namespace
