' Loads the document settings when an instance is constructed. The scanner folder and scanner
' software are read only when booking documents is enabled. VorgabenLesen also writes the resolved
' scanner folder back through VorgabenSchreiben. VorgabenSchreiben stores a value in either the
' local registry section Programm or the global defaults, depending on a format name.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.App
Imports Quatero.Basis.Registry


Public Class Vorgaben
    Property ReorgGelaufen As Boolean
    Property Verzeichnis_Scanner As String
    Property Prorgamm_Scanner As String
    Property DokumenteBuchen As Boolean


    Public Sub VorgabenLesen()
        Dim ssDokumente_Verzeichnis_Scanner As String

        ' When booking is off, both scanner fields are reset to empty strings instead of being
        ' read.
        DokumenteBuchen = VorgabeBool.GetVorgabewert("Dokumente_Buchen", False)

        If DokumenteBuchen Then
            ' The default scanner folder is the data path, with a trailing backslash ensured, plus
            ' "Scanner". For example, a data path X gives X\Scanner.
            ssDokumente_Verzeichnis_Scanner = BackslashAnhängen(ProgPfad.DatenPfad)
            ssDokumente_Verzeichnis_Scanner = ssDokumente_Verzeichnis_Scanner & "Scanner"

            Verzeichnis_Scanner = VorgabeStr.GetVorgabewert("Dokumente_ScannerVerzeichnis", ssDokumente_Verzeichnis_Scanner)

            ' Covers a stored value that is empty, which would otherwise leave the scanner folder
            ' blank.
            If IsStringLeer(Verzeichnis_Scanner) Then
                Verzeichnis_Scanner = ssDokumente_Verzeichnis_Scanner
            End If

            ' The folder is created while the settings are read, so constructing Vorgaben can
            ' create directories.
            If Not FileIO.FileSystem.DirectoryExists(Verzeichnis_Scanner) Then
                FileIO.FileSystem.CreateDirectory(Verzeichnis_Scanner)
            End If

            ' The resolved folder is saved to the global defaults (LokalerWert is False) with a
            ' trailing backslash.
            VorgabenSchreiben("Dokumente_ScannerVerzeichnis", BackslashAnhängen(Verzeichnis_Scanner), "string")

            Prorgamm_Scanner = VorgabeStr.GetVorgabewert("Dokumente_ScannerSoftware", "")
        Else
            Verzeichnis_Scanner = ""
            Prorgamm_Scanner = ""
        End If


        ' Read regardless of DokumenteBuchen.
        ReorgGelaufen = VorgabeBool.GetVorgabewert("Dokumente_ReorgGelaufen", False)
    End Sub

    ''' <summary>
    ''' DatenFormat is matched case-insensitively against string, int, double and boolean. Value is
    ''' converted with the matching NZ helper before saving. Any other format only shows a message
    ''' and saves nothing.
    ''' </summary>
    Public Sub VorgabenSchreiben(ByVal Key As String,
                                 ByVal Value As Object,
                                 ByVal DatenFormat As String,
                                 Optional LokalerWert As Boolean = False)

        'Lokale Registry-Objekte (hier)
        Dim regStr As New RegistryStr(RegistrySection.Programm)
        Dim regBool As New RegistryBool(RegistrySection.Programm)
        Dim regInt As New RegistryInt(RegistrySection.Programm)
        Dim regDouble As New RegistryDouble(RegistrySection.Programm)

        Dim sseintrag As String
        Dim sniEintrag As Integer
        Dim snDouble As Double
        Dim sbEintrag As Boolean

        'Globale Registry-Objekte
        Dim vgInt As New VorgabeInt
        Dim vgDouble As New VorgabeDouble
        Dim vgBool As New VorgabeBool
        Dim vgStr As New VorgabeStr


        Select Case DatenFormat.ToLower
            Case "string"
                sseintrag = UtilString.NZ(Value)
                If LokalerWert Then
                    regStr.SaveSetting(Key, sseintrag)
                Else
                    vgStr.SaveVorgabewert(Key, sseintrag)
                End If
            Case "int"
                sniEintrag = UtilInt.NZ(Value)
                If LokalerWert Then
                    regInt.SaveSetting(Key, sniEintrag)
                Else
                    vgInt.SaveVorgabewert(Key, sniEintrag)
                End If
            Case "double"
                snDouble = UtilDouble.NZ(Value)
                If LokalerWert Then
                    regDouble.SaveSetting(Key, snDouble)
                Else
                    vgDouble.SaveVorgabewert(Key, snDouble)
                End If
            Case "boolean"
                sbEintrag = UtilBool.NZ(Value)
                If LokalerWert Then
                    regBool.SaveSetting(Key, sbEintrag)
                Else
                    vgBool.SaveVorgabewert(Key, sbEintrag)
                End If
            Case Else
                MsgBox("VorgabenSchreiben: DatenFormat nicht unterstützt:" & DatenFormat.ToLower)
        End Select
    End Sub

    Public Sub New()
        ' VorgabenLesen runs here, so every new instance reads the settings and may write the
        ' scanner folder.
        DokumenteBuchen = False
        VorgabenLesen()
    End Sub

End Class
