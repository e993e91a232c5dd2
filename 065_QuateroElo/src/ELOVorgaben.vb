' Gathers the ELO archiving settings behind properties, each reading one value either from the
' registry section SectionELODok through the Registry* helpers or from the Vorgabe* helpers by a
' setting name. Nothing is cached, so every property read goes back to its store. Only two members
' write: SetVersionNrNeu stores the key that VersionNrNeu reads, and the ScanProfil setter stores
' the key its getter reads. Most getters pass a default value alongside the key.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Elo.ELO

Public Class ELOVorgaben

       ''' <summary>
       ''' Writes ELO_VersionNrNeu, the key VersionNrNeu reads, so the next read of that property
       ''' returns the new value; the trailing "0" is the same value that getter passes as its
       ''' default.
       ''' </summary>
       Public Sub SetVersionNrNeu(ByVal VersionNrNeu As String)
           RegistryStr.SaveSetting(RegistrySection.SectionELODok, _
                                    "ELO_VersionNrNeu", _
                                     VersionNrNeu, _
                                     "0")
       End Sub

       ''' <summary>
       ''' The Vorgabe store yields an integer with default 0, which is returned as the version type
       ''' through an implicit conversion.
       ''' </summary>
       Public ReadOnly Property Version() As version
           Get
               Return VorgabeInt.GetVorgabewert("bytVersion", 0)
           End Get
       End Property

       ''' <summary>
       ''' This flag comes from the registry, while the versioning and status flag switches below
       ''' come from the Vorgabe store, so they are changed in different places.
       ''' </summary>
       Public ReadOnly Property ArchivierungAktiv() As Boolean
           Get
               Return RegistryBool. _
                   GetSetting(RegistrySection.SectionELODok, _
                              "blnArchivierung", _
                              False)
           End Get
       End Property

       Public ReadOnly Property ELOVersionierungAktiv() As Boolean
           Get
               Return VorgabeBool. _
                  GetVorgabewert("ELODokVersionierungAktiv", _
                                 False)
           End Get
       End Property

       Public ReadOnly Property ELOStatusFlagAktiv() As Boolean
           Get
               Return VorgabeBool. _
                  GetVorgabewert("ELOStatusFlagAktiv", _
                                 False)
           End Get
       End Property

       ''' <summary>
       ''' Each of the three status flag names passes its own fixed default to the lookup, so
       ''' debtor, creditor and the third flag never share a default name.
       ''' </summary>
       Public ReadOnly Property ELOStatusFlagNameDebitor() As String
           Get
               Return VorgabeStr. _
                  GetVorgabewert("ELOStatusFlagNameDebitor", _
                                 "DEBSTATUS")
           End Get
       End Property

       Public ReadOnly Property ELOStatusFlagNameKreditor() As String
           Get
               Return VorgabeStr. _
                  GetVorgabewert("ELOStatusFlagNameKreditor", _
                                 "KREDSTATUS")
           End Get
       End Property

       Public ReadOnly Property ELOStatusFlagNameEvrovanWord() As String
           Get
               Return VorgabeStr. _
                  GetVorgabewert("ELOStatusFlagNameEvrovanWord", _
                                 "SKWSTATUS")
           End Get
       End Property

       Public ReadOnly Property Archiv() As String
           Get
               Return VorgabeStr.GetVorgabewert("txtArchiv", _
                                                 "")
           End Get
       End Property

       ''' <summary>
       ''' Members are numbered by declaration order, 0 and 1. ArchivOption returns the raw Integer
       ''' from bytConfig rather than this enum, so its default 0 matches ArchivierenFragen, 1
       ''' matches AutomatischArchivieren, and any other stored number matches neither.
       ''' </summary>
       Public Enum ArchivOptionAuswahl
           ArchivierenFragen
           AutomatischArchivieren
       End Enum

       Public ReadOnly Property Register() As RegisterAblage
           Get
               ' The setting is read as text with "2" as its default, passed to UtilInt.NZ
               ' together with RegisterAblage.SuchName, and the resulting number is cast to
               ' RegisterAblage. CType to an enum does not check the range, so a stored number
               ' outside RegisterAblage is returned unchanged as that number.
               Return CType(UtilInt.NZ(VorgabeStr. _
                   GetVorgabewert("bytRegister", _
                                   CStr(2)), _
                                   RegisterAblage.SuchName), RegisterAblage)
           End Get
       End Property

       Public ReadOnly Property Name() As String
           Get
               Return RegistryStr. _
                  GetSetting(RegistrySection.SectionELODok, _
                             "txtName", _
                             "")
           End Get
       End Property

       Public ReadOnly Property Passwort() As String
           Get
               Return RegistryStr. _
                   GetSetting(RegistrySection.SectionELODok, _
                              "txtPasswort", _
                              "")
           End Get
       End Property

       Public ReadOnly Property ArchivOption() As Integer
           Get
               Return RegistryInt. _
                   GetSetting(RegistrySection.SectionELODok, _
                              "bytConfig", _
                              0)
           End Get
       End Property

       Public ReadOnly Property NewLogin() As Boolean
           Get
               Return RegistryBool. _
                  GetSetting(RegistrySection.SectionELODok, _
                             "blnNewLogin", _
                             False)
           End Get
       End Property

       Public ReadOnly Property VersionNr() As String
           Get
               Return RegistryStr. _
                    GetSetting(RegistrySection.SectionELODok, _
                               "txtVersionNr")
           End Get
       End Property

       Public ReadOnly Property VersionNrNeu() As String
           Get
               Return RegistryStr. _
                   GetSetting(RegistrySection.SectionELODok, _
                              "ELO_VersionNrNeu", _
                              "0")
           End Get
       End Property

       Public ReadOnly Property ScanDialog() As Boolean
           Get
               Return RegistryBool. _
                   GetSetting(RegistrySection.SectionELODok, _
                              "blnScanDialog", _
                              True)
           End Get
       End Property

       ''' <summary>
       ''' Getter and setter use the same key, bytScanProfil, so a value set here is what the next
       ''' get returns; the getter passes no default.
       ''' </summary>
       Public Property ScanProfil() As Integer
           Get
               Return RegistryInt. _
                  GetSetting(RegistrySection.SectionELODok, _
                             "bytScanProfil")
           End Get
           Set(ByVal value As Integer)
               RegistryInt.SaveSetting(RegistrySection.SectionELODok, _
                                       "bytScanProfil", value)
           End Set
       End Property

       Public ReadOnly Property StapelOderEinzel() As ScanOption
           Get
               ' The stored integer, with default 1, is cast to ScanOption without a range check,
               ' as with Register.
               Return CType(RegistryInt. _
                   GetSetting(RegistrySection.SectionELODok, _
                              "bytStapelOderEinzel", 1), scanoption)
           End Get
       End Property

       Public ReadOnly Property EloProgrammFile() As String
           Get
               Return RegistryStr.GetSetting(RegistrySection.SectionELODok, _
                   "strEloFile", "")
           End Get
       End Property
End Class
