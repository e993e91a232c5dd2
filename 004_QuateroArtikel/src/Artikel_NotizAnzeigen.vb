Option Strict On

Imports Quatero.Basis

Public Class Artikel_NotizAnzeigen


    ''' <summary>
    ''' The note is shown read-only; the designer disables editing.
    ''' </summary>
    Public Sub New(ByVal strNotiz As String)

        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        ArtikelMemo.Text = Datentypen.UtilString.NZ(strNotiz)


    End Sub

End Class
