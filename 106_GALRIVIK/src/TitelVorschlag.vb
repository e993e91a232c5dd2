''' <summary>
''' Users cannot add or delete grid rows; code must fill them.
''' </summary>
Public Class TitelVorschlag

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

End Class
