''' <summary>
''' Help for the setting "Archiv Ordner ID": where the number is found.
''' </summary>
Public Class DocboxVorgababenOrdnerIDHelp
    Inherits Quatero.Basis.Forms.EvrovanForm

    Public Sub New()
        Text = "Docbox - Archiv Ordner ID"
        Size = New Size(460, 160)
        Controls.Add(New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(10),
            .Text = "Öffnen Sie im Docbox Portal den Archivordner, in dem Quatero ablegt. Die Ordner ID ist die Zahl " &
                    "am Ende der Adresse hinter dem '#', z.B. 42 bei '.../docbox/docs/main.xhtml?archive#42'." & vbNewLine &
                    "Mit 0 öffnet die Suche und das Archiv ohne Ordner."})
    End Sub

End Class
