Imports System.Data.SqlClient
Imports System.IO
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' The set-up steps the settings program runs when a module is switched on: the Buchbutler
    ''' supplier, the move of a stand-alone GALRIVIK into the LiBraS folder and the desktop links.
    ''' </summary>
    Public Class LiBraSUpdateHandler
        ''' <summary>Answer of a step: ok, or the reason it failed.</summary>
        Public Class Ergebnis
            Public Property ok As Boolean
            Public Property Message As String = ""
        End Class

        ''' <summary>The Buchbutler supplier (wholesaler profile 10) is created once, active.</summary>
        Public Sub CreateBuchButlerLieferant()
            Dim con As SqlConnection = SQLConnect.GetSqlCon
            Dim cmd As New SqlCommand("SELECT COUNT(*) FROM Adressen WHERE Gruppe=3 AND BarsortimentProfil=10", con)
            If CInt(cmd.ExecuteScalar()) > 0 Then Return
            cmd.CommandText = "INSERT INTO Adressen (Gruppe, Nummer, Name1, SuchName, BarsortimentProfil, Kunde_Deaktiv) " &
                "SELECT 3, ISNULL(MAX(Nummer),0)+1, @Name, @Name, 10, 0 FROM Adressen WHERE Gruppe=3"
            cmd.Parameters.AddWithValue("@Name", "Buchbutler")
            cmd.ExecuteNonQuery()
        End Sub

        Private Shared ReadOnly Property GalrivikPfad As String
            Get
                Return Path.Combine(Quatero.Basis.App.ProgPfad.LokalerPfad, "GALRIVIK")
            End Get
        End Property

        ''' <summary>Copies the stand-alone GALRIVIK (program and settings files) into the LiBraS folder.</summary>
        Public Shared Function MigrateGalrivikV2FromStandaloneToLibras(StandAlonePfad As String) As Ergebnis
            Try
                UtilDienst.CopyAll(StandAlonePfad, GalrivikPfad)
                Return New Ergebnis With {.ok = True}
            Catch ex As Exception
                Return New Ergebnis With {.ok = False, .Message = ex.Message}
            End Try
        End Function

        ''' <summary>Writes a desktop link (internet shortcut file) to a program, with the program's icon.</summary>
        Private Shared Sub DesktopLink(Name As String, Programm As String, Ueberschreiben As Boolean)
            Dim Datei As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), Name & ".url")
            If File.Exists(Datei) AndAlso Not Ueberschreiben Then Return
            File.WriteAllText(Datei, "[InternetShortcut]" & vbCrLf & "URL=file:///" & Programm.Replace("\", "/") & vbCrLf &
                              "IconFile=" & Programm & vbCrLf & "IconIndex=0" & vbCrLf)
        End Sub

        Public Shared Sub GenerateGALRIVIKDesktopLink(Ueberschreiben As Boolean)
            DesktopLink("GALRIVIK V2", Path.Combine(GalrivikPfad, "GALRIVIK.exe"), Ueberschreiben)
        End Sub

        ''' <summary>Renews the LiBraS desktop link with the program's icon and notes that this was done.</summary>
        Public Shared Sub UpdateLiBraSShortcutIcons()
            DesktopLink("LiBraS", Path.Combine(Quatero.Basis.App.ProgPfad.LokalerPfad, "LiBraS.exe"), True)
            RegistryBool.SaveSetting(RegistrySection.Einstellungen_Not_PC_Spezifisch, "LibrasIconGetauscht2022", True)
        End Sub
    End Class
End Namespace
