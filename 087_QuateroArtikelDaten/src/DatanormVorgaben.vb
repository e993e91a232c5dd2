' Holds the Datanorm import settings for one dealer, selected by the key passed to the
' constructor. The constructor stores that key, resolves the source folder from the dealer's
' Händler row or the registry, reloads the global defaults and then copies the dealer row into
' flags. Every query and update filters on the key, so it must be set before anything is read or
' written. The setters of SourceVerzeichnis and KundenNrBeiHändler write their value straight back
' to the dealer row. The SourceVerzeichnis getter can prompt the user to create a missing folder.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry


Public Class DatanormVorgaben

    Dim m_HKZ As String

    Dim m_LagerLöschen As Boolean
    Dim m_LohnMinutenErsetzen As Boolean
    Dim m_KurztextÄndern As Boolean
    ''' <summary>
    ''' Starts at 1 but is replaced on every reload: first by the registry value, then by the dealer
    ''' column when a row is found. A null column in the dealer row gives 0.
    ''' </summary>
    Dim m_FaktorLohnÄndern As Double = 1
    Dim m_GesperrtePreiseNichtÄndern As Boolean
    Dim m_MatchcodeÄndern As Boolean
    Dim m_MitHistorie As Boolean
    Dim m_ProzAbweichung As Double
    Dim m_RechnerName As String
    Dim m_PfadLokal As String
    Dim m_PfadServer As String

    Dim m_SätzeÜbernehmen As Boolean

    Dim m_SourceVerzeichnis As String

    Dim m_VorEinspielenLöschen As Boolean

    Dim m_DatanormDatei As String
    Dim m_DatanormDateiMitPfad As String

    Dim m_KundenNummer As String

    Public Property DatanormDateiMitPfad() As String
        Get
            Return m_DatanormDateiMitPfad
        End Get
        Set(ByVal value As String)
            m_DatanormDateiMitPfad = value
        End Set
    End Property
    Public Property VorEinspielenLöschen() As Boolean
        Get
            Return m_VorEinspielenLöschen
        End Get
        Set(ByVal value As Boolean)
            m_VorEinspielenLöschen = value
        End Set
    End Property

    Public Property DatanormDatei() As String
        Get
            Return m_DatanormDatei
        End Get
        Set(ByVal value As String)
            m_DatanormDatei = value
        End Set
    End Property

    Public Property VorEinspielenPrüfen As Boolean

    ''' <summary>
    ''' Set only when the user declines to create a missing folder. After that, the getter stops
    ''' asking for the rest of this instance's lifetime.
    ''' </summary>
    Public Property PfadNichtgefundenFrageGestellt As Boolean = False

    Private Function DatanormPfadErmitteln() As String
        ' Single quotes in the key are doubled so it stays inside the SQL string literal. A null
        ' lookup result becomes an empty string, which sends the code to the registry fallback.
        Dim DatanormPfad As String = UtilString.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("DatanormPfad", "Händler", "Nummer='" & Replace(m_HKZ, "'", "''") & "'"), "")
        ' Without a stored folder, the registry value CDPfad is used, falling back to C:\QUATERO.
        If UtilString.IsStringLeer(DatanormPfad) Then
            Dim cdreg As New RegistryStr(RegistrySection.ARTIKELAPP)
            DatanormPfad = cdreg.GetSetting("CDPfad", "C:\QUATERO")
        End If
        Return DatanormPfad
    End Function


    ''' <summary>
    ''' Global defaults are reloaded first because DatanormVorgabenLesen copies the client/server
    ''' and server paths out of globalVorgaben.
    ''' </summary>
    Public Sub VorgabenNachlesen()
        VorgabenVerwalten.globalVorgabenNachlesen()
        DatanormVorgabenLesen()
    End Sub

    Private Sub DatanormVorgabenLesen()
        Dim Registryb As New RegistryBool(RegistrySection.ARTIKELAPP)
        Dim Registryd As New RegistryDouble(RegistrySection.ARTIKELAPP)
        Dim Registrys As New RegistryStr(RegistrySection.ARTIKELAPP)
        Dim tblHändler As DataTable
        Dim cGlobals As New Globals

        ' This registry value only survives when no dealer row is found, because the dealer column
        ' overwrites it further down.
        Me.FaktorLohnÄndern = Registryd.GetSetting("Data_FaktorLohn", 1)

        Me.PfadLokal = VorgabenVerwalten.globalVorgaben.Datanorm_PfadClientServer
        Me.PfadServer = VorgabenVerwalten.globalVorgaben.Datanorm_PfadServer

        tblHändler = Artikel_GlobalVar.SqlConnector.GetData("SELECT * FROM Händler WHERE Nummer='" & Replace(m_HKZ, "'", "''") & "'")


        ' SätzeÜbernehmen is reset to True on every reload, whatever the caller set before.
        Me.SätzeÜbernehmen = True
        Me.VorEinspielenPrüfen = Registryb.GetSetting("DatanormVorEinspielenPrüfen", True)

        ' Only the first matching row is used, even if several rows share the key.
        If UtilInt.NZ(tblHändler.Rows.Count) > 0 Then
            ProzAbweichung = UtilDouble.NZ(tblHändler.Rows(0)("ProzAbweichung"), 0)
            ' A default of 0 means a null column is read as False.
            LagerLöschen = UtilBool.NZ(tblHändler.Rows(0)("Data_LagerLöschen"), 0)
            LohnMinutenErsetzen = UtilBool.NZ(tblHändler.Rows(0)("Data_LohnMinutenErsetzen"), 0)
            KurztextÄndern = UtilBool.NZ(tblHändler.Rows(0)("Data_KurztextÄndern"), 0)
            FaktorLohnÄndern = UtilDouble.NZ(tblHändler.Rows(0)("Data_FaktorLohnÄndern"), 0)
            GesperrtePreiseNichtÄndern = UtilBool.NZ(tblHändler.Rows(0)("Data_GesperrtePreiseNichtÄndern"), 0)
            MatchcodeÄndern = UtilBool.NZ(tblHändler.Rows(0)("Data_MatchcodeÄndern"), 0)
            MitHistorie = UtilBool.NZ(tblHändler.Rows(0)("Data_MitHistorie"), 0)
            ' RechnerName comes from the program globals, not from the dealer row, but it is only
            ' assigned when the dealer exists.
            RechnerName = cGlobals.ProgID
            ' This goes through the property setter, so each reload also issues an UPDATE that
            ' writes the same customer number back to the dealer row.
            KundenNrBeiHändler = UtilString.NZ(tblHändler.Rows(0)("NummerBeiLieferant"), "")
        Else
            ' When no dealer is found, every flag keeps its previous value. On first construction
            ' that is the field default or the registry factor.
            EvrovanMsgBox.Show("Der angegebene Händler konnte nicht gefunden werden")
        End If
    End Sub

    Public Property SourceVerzeichnis() As String
        Get
            If Not UtilString.IsStringLeer(m_SourceVerzeichnis) Then
                ' The existence check only runs for paths with a drive letter, such as
                ' "D:\Datanorm". UNC paths like "\\server\share" skip the check and are returned
                ' unchanged.
                If Mid(m_SourceVerzeichnis, 2, 1) = ":" Then  ' Kontrolle Laufwerkskennung
                    If Not FileIO.FileSystem.DirectoryExists(m_SourceVerzeichnis) Then
                        If Not PfadNichtgefundenFrageGestellt Then
                            Dim res = EvrovanMsgBox.Show("Der Datanormpfad " & m_SourceVerzeichnis & " konnte nicht gefunden werden", EvrovanMsgBoxStyle.ButtonYesNo, "Pfad anlegen", "Nicht anlegen", "Verzeichnis erstellen")
                            ' If creation fails, the exception text is shown and the flag stays
                            ' False, so the next read asks again.
                            If res = EvrovanMsgBoxResult.EvrovanYes Then
                                Try
                                    FileIO.FileSystem.CreateDirectory(m_SourceVerzeichnis)
                                Catch ex As Exception
                                    MsgBox(ex.ToString)
                                End Try
                            Else
                                PfadNichtgefundenFrageGestellt = True
                            End If
                        End If
                    End If
                End If
            End If
            ' The path is returned whether or not the folder now exists.
            Return m_SourceVerzeichnis
        End Get
        Set(ByVal value As String)
            ' Besides the field, the new value is persisted at once to the dealer's DatanormPfad
            ' column, with the key escaped the same way as in the queries.
            m_SourceVerzeichnis = value

            Dim SqlUpdate As New SqlShortUpdate("Händler", "Nummer='" & Replace(m_HKZ, "'", "''") & "'")
            SqlUpdate.AddFeldWithValue("DatanormPfad", UtilString.NZ(m_SourceVerzeichnis))
            SqlUpdate.Execute()
        End Set
    End Property

    Public Property SätzeÜbernehmen() As Boolean
        Get
            Return m_SätzeÜbernehmen
        End Get
        Set(ByVal value As Boolean)
            m_SätzeÜbernehmen = value
        End Set
    End Property


    Public Property PfadServer() As String
        Get
            Return m_PfadServer
        End Get
        Set(ByVal value As String)
            m_PfadServer = value
        End Set
    End Property
    Public Property PfadLokal() As String
        Get
            Return m_PfadLokal
        End Get
        Set(ByVal value As String)
            m_PfadLokal = value
        End Set
    End Property

    Public Property RechnerName() As String
        Get
            Return m_RechnerName
        End Get
        Set(ByVal value As String)
            m_RechnerName = value
        End Set
    End Property

    Public Property ProzAbweichung() As Double
        Get
            Return m_ProzAbweichung
        End Get
        Set(ByVal value As Double)
            m_ProzAbweichung = value
        End Set
    End Property

    Public Property MitHistorie() As Boolean
        Get
            Return m_MitHistorie
        End Get
        Set(ByVal value As Boolean)
            m_MitHistorie = value
        End Set
    End Property

    Public Property MatchcodeÄndern() As Boolean
        Get
            Return m_MatchcodeÄndern
        End Get
        Set(ByVal value As Boolean)
            m_MatchcodeÄndern = value
        End Set
    End Property
    Public Property GesperrtePreiseNichtÄndern() As Boolean
        Get
            Return m_GesperrtePreiseNichtÄndern
        End Get
        Set(ByVal value As Boolean)
            m_GesperrtePreiseNichtÄndern = value
        End Set
    End Property

    ''' <summary>
    ''' Changing the key does not reload the settings or the source folder. Call VorgabenNachlesen
    ''' afterwards, or the flags still belong to the previous dealer.
    ''' </summary>
    Public Property Hkz() As String
        Get
            Return m_HKZ
        End Get
        Set(ByVal value As String)
            m_HKZ = value
        End Set
    End Property

    Public Property LagerLöschen() As Boolean
        Get
            Return m_LagerLöschen
        End Get
        Set(ByVal value As Boolean)
            m_LagerLöschen = value
        End Set
    End Property

    Public Property LohnMinutenErsetzen() As Boolean
        Get
            Return m_LohnMinutenErsetzen
        End Get
        Set(ByVal value As Boolean)
            m_LohnMinutenErsetzen = value
        End Set
    End Property

    Public Property KurztextÄndern() As Boolean
        Get
            Return m_KurztextÄndern
        End Get
        Set(ByVal value As Boolean)
            m_KurztextÄndern = value
        End Set
    End Property

    Public Property FaktorLohnÄndern() As Double
        Get
            Return m_FaktorLohnÄndern
        End Get
        Set(ByVal value As Double)
            m_FaktorLohnÄndern = value
        End Set
    End Property

    Public Property KundenNrBeiHändler() As String
        Get
            Return m_KundenNummer
        End Get
        Set(ByVal value As String)
            m_KundenNummer = value

            ' The customer number is written back to the dealer row, matched by the current key
            ' with its quotes doubled.
            Dim SqlUpdate As New SqlShortUpdate("Händler", "Nummer='" & Replace(m_HKZ, "'", "''") & "'")
            SqlUpdate.AddFeldWithValue("NummerBeiLieferant", UtilString.NZ(m_KundenNummer))
            SqlUpdate.Execute()
        End Set
    End Property

    ''' <summary>
    ''' The key is stored first because both the folder lookup and the reload query by it. The
    ''' folder goes into the field directly, bypassing the setter, so construction does not write
    ''' DatanormPfad back to the database.
    ''' </summary>
    Public Sub New(ByVal Hkz As String)
        m_HKZ = Hkz
        m_SourceVerzeichnis = DatanormPfadErmitteln()
        VorgabenNachlesen()
    End Sub

End Class
