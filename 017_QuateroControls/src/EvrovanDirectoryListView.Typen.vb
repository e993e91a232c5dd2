Partial Public Class EvrovanDirectoryListView

    ''' <summary>What a list entry stands for, kept as number text in its ElementTyp sub item.</summary>
    Private Enum ListViewTyp
        Ordner = 1
        Datei = 2
    End Enum

End Class
