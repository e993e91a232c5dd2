' STAND-IN: the Xceed WPF toolkit's RichTextBox and AvalonDock's DockingManager with its layout
' serializer, a control suite that can't be had here. Called members only. The docking manager
' is a plain content host; its "layout" is the size it was given, which the serializer writes as
' XML and reads back.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Xml.Linq

Namespace Global.Xceed.Wpf.Toolkit

    ''' <summary>A WPF RichTextBox (the toolkit adds text formatters, which the project doesn't use).</summary>
    Public Class RichTextBox
        Inherits System.Windows.Controls.RichTextBox
    End Class

End Namespace

Namespace Global.Xceed.Wpf.AvalonDock

    Public Class DockingManager
        Inherits ContentControl
    End Class

End Namespace

Namespace Global.Xceed.Wpf.AvalonDock.Layout.Serialization

    Public Class XmlLayoutSerializer
        Private ReadOnly objManager As DockingManager

        Public Sub New(manager As DockingManager)
            objManager = manager
        End Sub

        Public Sub Serialize(writer As IO.TextWriter)
            Dim doc As New XElement("LayoutRoot",
                                    New XAttribute("Width", objManager.Width.ToString(Globalization.CultureInfo.InvariantCulture)),
                                    New XAttribute("Height", objManager.Height.ToString(Globalization.CultureInfo.InvariantCulture)))
            writer.Write(doc.ToString())
        End Sub

        Public Sub Deserialize(reader As IO.TextReader)
            Dim doc As XElement = XElement.Parse(reader.ReadToEnd())
            objManager.Width = Double.Parse(CStr(doc.Attribute("Width")), Globalization.CultureInfo.InvariantCulture)
            objManager.Height = Double.Parse(CStr(doc.Attribute("Height")), Globalization.CultureInfo.InvariantCulture)
        End Sub
    End Class

End Namespace
