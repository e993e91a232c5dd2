' Provides helpers shared by data-handling classes: enumerations for how records are read and how
' they are written, and a check to run before writing a file. SchonDaUndWeiter deletes an existing
' file when overwriting is either pre-approved or confirmed by the user. It stores its answer in
' prop_SchonDaUndWeiter so that later code can read the decision again. The class also inherits
' the shared SqlConnector from its base class.
Imports Quatero.Basis.IxmeTo.UtilSystem
Imports Quatero.Basis.Forms


#Disable Warning IDE1006 ' Namensformat ist nicht zulässig.
Public Class Datenhandling_Tools
    Inherits Artikel_SqlConnector


    Public Enum LeseArt
        Erster = 1
        Naechster = 2
        Vorher = 3
        Letzter = 4
        Wahlfrei = 5
        ArtikelIdent = 6
        HKZ_Bestellnummer = 7
        LaumPosNummer = 8
        LaumPosNrHW = 9
    End Enum

    Public Enum Schreibart
        Anlegen = 1
        Update = 2
    End Enum

    ''' <summary>
    ''' Returns True when the file does not exist or has been deleted, and False only when the user
    ''' picks Abbrechen. Because OrElse short-circuits, a True suppression flag skips the dialog and
    ''' deletes the file directly.
    ''' </summary>
    Public Function SchonDaUndWeiter(ByVal Dateiname As String, Optional ByVal ÜberschreibenFrageUnterdrücken As Boolean = False) As Boolean
        SchonDaUndWeiter = True
        If FileExist(Dateiname) Then
            If ÜberschreibenFrageUnterdrücken OrElse EvrovanMsgBox.Show("Die Datei: " & Dateiname & " existiert bereits.", EvrovanMsgBoxStyle.ButtonYesNo, "Überschreiben", "Abbrechen", "Datei vorhanden") = EvrovanMsgBoxResult.EvrovanYes Then
                Kill(Dateiname)
            Else
                SchonDaUndWeiter = False
            End If
        End If
        ' Keeps the result after the call, so code that did not receive the return value can still
        ' check it.
        prop_SchonDaUndWeiter = SchonDaUndWeiter
    End Function

    Public Property prop_SchonDaUndWeiter As Boolean

End Class
#Enable Warning IDE1006 ' Namensformat ist nicht zulässig.
