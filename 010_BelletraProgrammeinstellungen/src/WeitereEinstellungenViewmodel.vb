' Holds two VAT-rate settings for vouchers, each loaded in the constructor with eMwsSatz.Voll as
' fallback. Each setter writes straight to the stored default values instead of raising a change
' notification, so nothing needs a separate save step.
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten
Imports Quatero.Kasse.Daten.Vorgabewerte

Public Class WeitereEinstellungenViewModel
    Inherits ViewModelNotifyPropertyChanged

    Sub New()
        MyBase.new()
        ' The fields start at 0, so loading any other value runs the setter and writes the loaded
        ' value back to the store unchanged.
        MwstGutschein = Datentypen.UtilInt.NZ(Vorgaben.VorgabeInt.GetVorgabewert("Kasse_MwstGutschein", CInt(eMwsSatz.Voll)))
        LehrmittelGutscheinMWST = Datentypen.UtilInt.NZ(Vorgaben.VorgabeInt.GetVorgabewert("LehrmittelGutscheinMWST", CInt(eMwsSatz.Voll)))
    End Sub


    Private m_MwstGutschein As Integer
    ''' <summary>
    ''' Stored as Integer and converted to eMwsSatz with CType on every read.
    ''' </summary>
    Property MwstGutschein As eMwsSatz
        Get
            Return CType(m_MwstGutschein, eMwsSatz)
        End Get
        Set(value As eMwsSatz)
            If Equals(m_MwstGutschein, value) Then Exit Property

            m_MwstGutschein = value
            ' Saved immediately on each change. No notification is raised, so bound controls are
            ' not told about changes made from code.
            Vorgaben.VorgabeInt.SaveVorgabewert("Kasse_MwstGutschein", CInt(value))
        End Set
    End Property

    Private m_LehrmittelGutscheinMWST As Integer
    Property LehrmittelGutscheinMWST As eMwsSatz
        Get
            Return CType(m_LehrmittelGutscheinMWST, eMwsSatz)
        End Get
        Set(value As eMwsSatz)
            If Equals(m_MwstGutschein, value) Then Exit Property

            m_LehrmittelGutscheinMWST = value
            Vorgaben.VorgabeInt.SaveVorgabewert("LehrmittelGutscheinMWST", CInt(value))
        End Set
    End Property

End Class
