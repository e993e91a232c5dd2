Namespace Global.Quatero.Basis.Vorgaben
    ''' <summary>
    ''' A setting (a layout such as a grid header) that is kept per program, section and key,
    ''' either in the user's registry or for all users: the storage is chosen separately for the
    ''' global and the local value.
    ''' </summary>
    Public Class GlobalLocalVorgabe
        Public Enum TypSpeicherMoeglichkeiten
            Standard = 0
            DB_Image_serialized = 1
        End Enum

        Public ReadOnly ProgID As String
        Public ReadOnly Section As String
        Public ReadOnly Key As String
        Public ReadOnly DefaultWert As String
        Public ReadOnly SpeicherGlobal As TypSpeicherMoeglichkeiten
        Public ReadOnly SpeicherLokal As TypSpeicherMoeglichkeiten

        Public Sub New(ByVal ProgID As String, ByVal Section As String, ByVal Key As String, Optional ByVal DefaultWert As String = "", Optional ByVal SpeicherGlobal As TypSpeicherMoeglichkeiten = TypSpeicherMoeglichkeiten.Standard, Optional ByVal SpeicherLokal As TypSpeicherMoeglichkeiten = TypSpeicherMoeglichkeiten.Standard)
            Me.ProgID = ProgID
            Me.Section = Section
            Me.Key = Key
            Me.DefaultWert = DefaultWert
            Me.SpeicherGlobal = SpeicherGlobal
            Me.SpeicherLokal = SpeicherLokal
        End Sub
    End Class
End Namespace
