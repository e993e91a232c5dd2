Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis.Variables
    ''' <summary>
    ''' The settings of the register and its prints (receipts, closings, lists) that the print
    ''' classes (lorreZo) read, under their own names in the settings table. Kasse_BelegMitBild and
    ''' Kasse_ElektronischeUmsätzeNachMWST can be set for the running program.
    ''' </summary>
    Partial Public NotInheritable Class GlobalVar
        Private Shared s_BelegMitBild As Boolean?
        Private Shared s_ElektronischeUmsätzeNachMWST As Boolean?

        ''' <summary>The registry section of a program's own settings.</summary>
        Public Enum ProgramCode
            Vollversion = Quatero.Basis.Registry.RegistrySection.Allgemein
            Kasse = Quatero.Basis.Registry.RegistrySection.Kasse
        End Enum

        ''' <summary>The local folder of the program (ProgPfad.LokalerPfad).</summary>
        Public Shared ReadOnly Property LokalerPfad As String
            Get
                Return Quatero.Basis.App.ProgPfad.LokalerPfad
            End Get
        End Property

        ''' <summary>A file name with $Daten$ and the like resolved (ProgPfad).</summary>
        Public Shared Function GetDateinameAllgemein(Dateiname As String) As String
            Return Quatero.Basis.App.ProgPfad.GetDateinameAllgemein(Dateiname)
        End Function

        Public Shared ReadOnly Property HausWährung As String
            Get
                Return Variablen.HausWährung
            End Get
        End Property

        Public Shared ReadOnly Property Bondrucker As String
            Get
                Return VorgabeStr.GetVorgabewert("Bondrucker", "")
            End Get
        End Property
        Public Shared ReadOnly Property KassenAbschlussDrucker As String
            Get
                Return VorgabeStr.GetVorgabewert("KassenAbschlussDrucker", "")
            End Get
        End Property
        ''' <summary>Printers reached through a remote session: their names carry this text.</summary>
        Public Shared ReadOnly Property RemoteDruckerAktiv As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("RemoteDruckerAktiv", False)
            End Get
        End Property
        Public Shared ReadOnly Property RemoteDruckernameErkennungstext As String
            Get
                Return VorgabeStr.GetVorgabewert("RemoteDruckernameErkennungstext", "")
            End Get
        End Property
        Public Shared ReadOnly Property AdrEtikettAlsVorschau As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("AdrEtikettAlsVorschau", False)
            End Get
        End Property

        Public Shared Property Kasse_BelegMitBild As Boolean
            Get
                Return If(s_BelegMitBild, VorgabeBool.GetVorgabewert("Kasse_BelegMitBild", False))
            End Get
            Set(value As Boolean)
                s_BelegMitBild = value
            End Set
        End Property
        Public Shared Property Kasse_ElektronischeUmsätzeNachMWST As Boolean
            Get
                Return If(s_ElektronischeUmsätzeNachMWST, VorgabeBool.GetVorgabewert("Kasse_ElektronischeUmsätzeNachMWST", False))
            End Get
            Set(value As Boolean)
                s_ElektronischeUmsätzeNachMWST = value
            End Set
        End Property
        Public Shared ReadOnly Property Kasse_RabattSummenAufAbschluss As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Kasse_RabattSummenAufAbschluss", False)
            End Get
        End Property
        ''' <summary>A receipt printer whose default paper is A4, A5 or A6 prints the receipt in that layout.</summary>
        Public Shared ReadOnly Property Kasse_BonDruck_NoPageFormat_SwitchingEnabled As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Kasse_BonDruck_NoPageFormat_SwitchingEnabled", False)
            End Get
        End Property
        Public Shared ReadOnly Property Kasse_Adresse_UstID_Drucken As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Kasse_Adresse_UstID_Drucken", False)
            End Get
        End Property
        Public Shared ReadOnly Property Kasse_Quittung_Adresse As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Kasse_Quittung_Adresse", False)
            End Get
        End Property
        ''' <summary>From this amount on a receipt prints the customer's address.</summary>
        Public Shared ReadOnly Property Kasse_AdrGrenzBetrag As Double
            Get
                Return VorgabeDouble.GetVorgabewert("Kasse_AdrGrenzBetrag", 0)
            End Get
        End Property
        Public Shared ReadOnly Property Kasse_Quittungstext_Header As String
            Get
                Return VorgabeStr.GetVorgabewert("Kasse_Quittungstext_Header", "")
            End Get
        End Property
        Public Shared ReadOnly Property Kasse_EasyZVT_ZahlungsDatenDrucken As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Kasse_EasyZVT_ZahlungsDatenDrucken", False)
            End Get
        End Property
        Public Shared ReadOnly Property Kasse_EasyZVT_HaendlerbelegOptional As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Kasse_EasyZVT_HaendlerbelegOptional", False)
            End Get
        End Property
        Public Shared ReadOnly Property KassenSichV_QRCodeSize As Integer
            Get
                Return VorgabeInt.GetVorgabewert("KassenSichV_QRCodeSize", 0)
            End Get
        End Property
        Public Shared ReadOnly Property KundenkartenPunkte_Aktiv As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("KundenkartenPunkte_Aktiv", False)
            End Get
        End Property
        ''' <summary>The branch module keeps customer card points in this database, not centrally.</summary>
        Public Shared ReadOnly Property Filialmodul_KundenkartenPunkte_Offline As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Filialmodul_KundenkartenPunkte_Offline", False)
            End Get
        End Property
        ''' <summary>The branch module keeps vouchers in this database, not centrally.</summary>
        Public Shared ReadOnly Property Filialmodul_Gutschein_Offline As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Filialmodul_Gutschein_Offline", False)
            End Get
        End Property
        ''' <summary>The accounts (FiBu_Konto) of cash withdrawals without, with reduced and with full VAT.</summary>
        Public Shared ReadOnly Property FiBu_Auszahlung_Ohne As String
            Get
                Return VorgabeStr.GetVorgabewert("FiBu_Auszahlung_Ohne", "")
            End Get
        End Property
        Public Shared ReadOnly Property FiBu_Auszahlung_Halb As String
            Get
                Return VorgabeStr.GetVorgabewert("FiBu_Auszahlung_Halb", "")
            End Get
        End Property
        Public Shared ReadOnly Property FiBu_Auszahlung_Voll As String
            Get
                Return VorgabeStr.GetVorgabewert("FiBu_Auszahlung_Voll", "")
            End Get
        End Property
    End Class
End Namespace
