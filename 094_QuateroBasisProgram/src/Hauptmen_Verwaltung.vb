' Loads the main menu's button definitions from the System_Hauptmenü table and sets the
' VisibleEinstellungen flag of its rows according to the program module mode. HauptmenüButton
' holds one row's columns, and HauptmenüVerwaltung fills a list of them in Position order. The
' same class rewrites the flag with UPDATE statements. The two methods share state only through
' the table, so a read after the update returns the new flags.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Data
Imports Quatero.Basis.Datentypen

Public Class HauptmenüButton



    Public Property ID As Integer
    Public Property ButtonKey As String
    Public Property ButtonText As String
    Public Property ButtonImageKey As String
    Public Property Position As Integer
    Public Property Umbruch As Boolean
    Public Property Visible As Boolean
    Public Property VisibleEinstellungen As Boolean
    Public Property NeuesFenster As Boolean

End Class

Public Class HauptmenüVerwaltung

    Public Function GetHauptmenüButtons() As List(Of HauptmenüButton)
        Dim lisHauptmenüButtons As New List(Of HauptmenüButton)
        Dim hauptmenüButton As HauptmenüButton
        ' The profile comes from the computer-level registry value HauptmenüProfilID, with 1
        ' passed as its default. ORDER BY Position makes the list order match the stored Position,
        ' so callers need not sort.
        With DbConnect.SqlConnector.GetData("SELECT ID, ButtonKey, ButtonText, ButtonImageKey,  Position, Umbruch, Visible, VisibleEinstellungen, NeuesFenster FROM System_Hauptmenü WHERE ProfilID=" & RegistryInt.GetSetting(RegistrySection.Computer, "HauptmenüProfilID", 1) & " ORDER BY Position")
            For Each row As DataRow In .Rows
                hauptmenüButton = New HauptmenüButton
                hauptmenüButton.ID = UtilInt.NZ(row("ID"))
                hauptmenüButton.ButtonKey = UtilString.NZ(row("ButtonKey"))
                hauptmenüButton.ButtonText = UtilString.NZ(row("ButtonText"))
                hauptmenüButton.ButtonImageKey = UtilString.NZ(row("ButtonImageKey"))
                hauptmenüButton.Position = UtilInt.NZ(row("Position"))
                hauptmenüButton.Umbruch = UtilBool.NZ(row("Umbruch"))
                hauptmenüButton.Visible = UtilBool.NZ(row("Visible"))
                hauptmenüButton.VisibleEinstellungen = UtilBool.NZ(row("VisibleEinstellungen"))
                hauptmenüButton.NeuesFenster = UtilBool.NZ(row("NeuesFenster"))
                lisHauptmenüButtons.Add(hauptmenüButton)
            Next
        End With
        Return lisHauptmenüButtons
    End Function

    Public Sub SetHauptmenüBottonsVisible(nModulModus As ProgrammModulModusTyp)
        Select Case nModulModus
            Case ProgrammModulModusTyp.EinstellungenModulModus
                DbConnect.SqlConnector.RunSql("UPDATE System_Hauptmenü SET VisibleEinstellungen=1")
            Case ProgrammModulModusTyp.KundeModulModus
                ' Every row is reset to 0 before the chosen keys are set to 1; without this first
                ' statement, buttons enabled by an earlier mode would stay flagged. These updates
                ' have no ProfilID filter, so they affect all profiles.
                DbConnect.SqlConnector.RunSql("UPDATE System_Hauptmenü SET VisibleEinstellungen=0")
                DbConnect.SqlConnector.RunSql("UPDATE System_Hauptmenü SET VisibleEinstellungen=1 WHERE ButtonKey='Adressen' OR ButtonKey='Personal' OR ButtonKey='Terminplaner' OR ButtonKey='Onlineaufträge'")
            Case ProgrammModulModusTyp.ShopModulModus
                DbConnect.SqlConnector.RunSql("UPDATE System_Hauptmenü SET VisibleEinstellungen=0")
                DbConnect.SqlConnector.RunSql("UPDATE System_Hauptmenü SET VisibleEinstellungen=1 WHERE ButtonKey='Onlineaufträge' ")

        End Select
        ' This runs after the Select for any mode, so support mode adds Bugliste on top of the
        ' mode's set. A mode not matched above leaves the existing flags unchanged, apart from
        ' this line.
        If CBool(Vorgabe.GetVorgabewert("SupportModus", False)) Then DbConnect.SqlConnector.RunSql("UPDATE System_Hauptmenü SET VisibleEinstellungen=1 WHERE ButtonKey='Bugliste' ")

    End Sub

End Class
