''' <summary>
''' Keeps module-wide settings shared by every caller in the process: a cover picture path, whether
''' editions are entered, and whether product groups may be changed. Each setting is written and
''' read through its own paired set and get members.
''' </summary>
Public Module modCon
    ''' <summary>
    ''' Stays Nothing until SetCoverPath is called.
    ''' </summary>
    Dim PicturePath As String
    Dim blnAuflagenEintragen As Boolean = False
    ' Warengruppen änderbar oder nicht
    Dim Warengruppe_Neu As Boolean = True
    Public Sub SetCoverPath(ByVal path As String)
        PicturePath = path
    End Sub

    Public Function getCoverPath() As String
        Return PicturePath
    End Function


    Public Sub SetWarengruppe_Neu(ByVal neu As Boolean)
        Warengruppe_Neu = neu
    End Sub


    ' selbe Funktion für das alte System.
    ' Gibt vor ob eine Warengruppe geändert werden kann
    Public Function getWarengruppe_NeuAlt() As String
        If Warengruppe_Neu Then
            getWarengruppe_NeuAlt = "YES"
        Else
            getWarengruppe_NeuAlt = "NO"
        End If
    End Function

    Public Sub SetAuflagenEintragen(ByVal value As Boolean)
        blnAuflagenEintragen = value
    End Sub

    Public Function get_AuflagenEintragen() As Boolean
        get_AuflagenEintragen = blnAuflagenEintragen
    End Function

End Module
