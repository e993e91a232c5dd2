' Works out the folders and files the program uses: a per-user local folder under My Documents, a
' data folder chosen by the program's net mode, the application and program-file paths, and the
' command for the external ZUGFeRD call. The constructor sets the local and data folders once,
' from the mode passed in. The other path properties are recomputed on every read and check the
' shared App object's mode instead. Folders built from these, such as CFG and wstmp, are plain
' string joins, so they only form valid paths when the stored folder ends in a backslash.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports System.IO
Imports Access = Microsoft.Office.Interop.Access
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.IxmeTo.UtilDienst
Public Class ProgPfad
    Implements Quatero.Basis.Datentypen.IProgPfad

    Private m_ProgrammModus As ProgrammModus
    ''' <summary>
    ''' The local folder is resolved first and then the data folder. DatenPfad may still be Nothing
    ''' when construction ends.
    ''' </summary>
    Sub New(ByVal nProgrammModus As ProgrammModus)
        Me.m_ProgrammModus = nProgrammModus
        LoadLokalerPfad()
        LoadDatenPfad()
    End Sub
    Private Sub LoadLokalerPfad()
        ' Creates the Quatero folder under My Documents if it is missing, so later temp-file paths
        ' under it have a parent folder.
        Dim strPfad As String = GetPathName(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Quatero\")
        If Not Directory.Exists(strPfad) Then
            Directory.CreateDirectory(strPfad)
        End If
        LokalerPfad = strPfad
    End Sub
    Private Sub LoadDatenPfad()
        ' Only NetAndMSAccess and NetOnly assign DatenPfad. In any other mode it stays Nothing,
        ' and CFGPfad then becomes just "CFG\".
        If Me.m_ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetAndMSAccess Then
            DatenPfad = GetDatenDbPath()
        ElseIf Me.m_ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnly Then
            Dim strPfad As String = RegistryStr.GetSetting(RegistrySection.AllUsers, "DatenMDB")
            ' The registry value may name a .mdb file or a folder. A value ending in .mdb, in any
            ' letter case, is left as it is. A folder such as D:\Daten gets a backslash appended,
            ' giving D:\Daten\.
            If Strings.Right(strPfad, 4).ToUpper <> ".MDB" Then
                If Strings.Right(strPfad, 1) <> "\" Then
                    strPfad = strPfad & "\"
                End If
            End If
            strPfad = GetPathName(strPfad)
            ' If the folder does not exist, DatenPfad is not assigned and keeps its previous
            ' value.
            If Directory.Exists(strPfad) Then
                DatenPfad = strPfad
            End If
        End If
    End Sub
    Public Property LokalerPfad As String Implements IProgPfad.LokalerPfad
    Public Property DatenPfad As String Implements IProgPfad.DatenPfad
    ReadOnly Property CFGPfad As String
        Get
            Return DatenPfad & "CFG\"
        End Get
    End Property

    ReadOnly Property WebServiceTempPfad As String
        Get
            Return LokalerPfad & "wstmp\"
        End Get
    End Property

    Function CreateWebServiceTempFilename(Optional ByVal DateinamePrefix As String = "", _
                       Optional ByVal DateinameSuffix As String = ".tmp") As String
        ' The name carries a timestamp accurate only to the second, so two calls with the same
        ' prefix and suffix in the same second give the same name. The wstmp folder is not created
        ' here.
        Return WebServiceTempPfad & DateinamePrefix & Format(Date.Now, "yyMMddhhmmss") & DateinameSuffix
    End Function
    ReadOnly Property AnwendungsPfad() As String Implements IProgPfad.AnwendungsPfad
        Get
            ' In the net-only modes the folder of the running executable is used. Otherwise the
            ' open Access instance is asked through a named procedure; a blank answer, or no
            ' Access instance, falls back to the executable's folder.
            If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnly _
            Or App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnlyWPF Then
                Return GetPathName(Application.ExecutablePath)
            Else
                If App.AccessApplication IsNot Nothing Then
                    Dim strPath As String = App.AccessApplication.Run("GetAccessCurrentProject")
                    If Not UtilString.IsStringLeer(strPath) Then
                        Return strPath
                    End If
                End If
                Return GetPathName(Application.ExecutablePath)
            End If
        End Get
    End Property
    ReadOnly Property AnwendungsPfad_MitDateiName As String Implements IProgPfad.AnwendungsPfad_MitDateiName
        Get
            If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnly _
            Or App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnlyWPF Then
                Return Application.ExecutablePath
            Else
                If App.AccessApplication IsNot Nothing Then
                    Dim strPath As String = App.AccessApplication.Run("GetAccessCurrentDBName")
                    If Not UtilString.IsStringLeer(strPath) Then
                        Return strPath
                    End If
                End If
                Return Application.ExecutablePath
            End If
        End Get
    End Property
    ReadOnly Property ProgrammMdePfad() As String Implements IProgPfad.ProgrammMdePfad
        Get
            ' Only NetOnly derives the folder from the registry-configured program file, with a
            ' trailing backslash. NetOnlyWPF takes the else branch and so gets AnwendungsPfad.
            If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnly Then
                Return UtilString.BackslashAnhängen(UtilString.GetPathName(ProgrammMdePfad_MitDateiName))
            Else
                Return AnwendungsPfad
            End If
        End Get
    End Property

    ReadOnly Property ProgrammMdePfad_MitDateiName() As String Implements IProgPfad.ProgrammMdePfad_MitDateiName
        Get
            If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnly _
            Or App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnlyWPF Then
                Dim strPfad As String = RegistryStr.GetSetting(RegistrySection.AllUsers, "ProgrammMDE")
                ' Only in WPF mode is a missing registry file replaced by Sykaprog.mde next to the
                ' application. NetOnly returns the registry value even if that file does not
                ' exist.
                If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnlyWPF Then
                    If Not File.Exists(strPfad) Then
                        Return String.Format("{0}Sykaprog.mde", UtilString.BackslashAnhängen(AnwendungsPfad))
                    End If
                End If
                Return strPfad
            Else
                Return AnwendungsPfad_MitDateiName
            End If
        End Get
    End Property

    Const ZUGFeRDAufruf_Default As String = "quateroZUGFeRD.exe"

    ReadOnly Property ZUGFeRDAufruf As String
        Get
            ' A non-empty per-user registry entry takes precedence. Otherwise the global default
            ' stored through VorgabeStr is used, which falls back to quateroZUGFeRD.exe.
            Dim strZUGFeRD As String = RegistryStr.GetSetting(RegistrySection.CurrentUser, "ZUGFeRDAufruf", "")
            If UtilString.IsStringLeer(strZUGFeRD) Then
                Return ZUGFeRDAufrufGlobal
            Else
                Return strZUGFeRD
            End If
        End Get
    End Property

    Property ZUGFeRDAufrufGlobal As String
        Set(value As String)
            VorgabeStr.SaveVorgabewert("ZUGFeRDAufruf", value, ZUGFeRDAufruf_Default)
        End Set
        Get
            Return VorgabeStr.GetVorgabewert("ZUGFeRDAufruf", ZUGFeRDAufruf_Default)
        End Get
    End Property

    Public Sub SetPfade(ByVal E As IEvrovanPfadübergabe)
        E.LokalerPfad = LokalerPfad
        E.DatenPfad = DatenPfad
    End Sub
    Public Function GetDateinameAllgemein(ByVal strDateiName As String) As String
        ' This reverses MakeDateinameAllgemein: every "$Daten$" token is swapped for the current
        ' data folder, so stored names follow the data folder when it moves.
        Return Replace(strDateiName, "$Daten$", DatenPfad)
    End Function
    Public Function MakeDateinameAllgemein(ByVal strDateiName As String) As String
        Return Replace(strDateiName, DatenPfad, "$Daten$")
    End Function
    Public Function GetDestDateinameFromShortcut(ByVal ADateiname As String) As String
        Try
            ' The shell object is late-bound, and CreateShortcut loads the shortcut file so its
            ' TargetPath can be read. Any failure along the way, such as a missing file or no
            ' shell object, yields an empty string.
            Dim WScriptShell As Object = CreateObject("WScript.Shell")
            Dim shortcut As Object = WScriptShell.CreateShortcut(GetDateinameAllgemein(ADateiname))
            Return shortcut.TargetPath
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function GetMSAccess10Path() As String
        ' Throws if the Access 10 command key is absent. The command value has the form "exe path"
        ' followed by arguments, so splitting on quotes makes element 1 the text inside the first
        ' pair of quotes.
        Using Access2002ApplicationKey As Microsoft.Win32.RegistryKey = _
        Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("Access.Application.10\shell\open\command", False)
            If Access2002ApplicationKey Is Nothing Then
                Throw New System.Exception("Access 2002 (Version 10) ist nicht installiert!")
            End If

            'Get the Access Application subkey.
            Dim AccessAppPath As String = _
            DirectCast(Access2002ApplicationKey.GetValue(""), String)

            'Extract out the Application's path.
            Return AccessAppPath.Split(New Char() {""""c})(1)
        End Using
    End Function


End Class
