' Supplies cost-monitoring print forms with the fields Art and ProjektNr for the current detail
' row, plus four address blocks prefixed Adresse1 to Adresse4 taken from the project. In design
' mode it writes fixed sample values and uses address providers built without a project, so the
' designer sees every field without data. Subclasses such as clsSollIstSummenUebersicht call this
' DruckfelderDefinieren first and then add their own fields for the same row.
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class clsBaseKostenüberwachungLLDatenprovider
    Inherits clsAllgemeinerLLDatenProvider

    Public Overrides Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)
        MyBase.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)
    End Sub

    Public Overrides Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        Dim drCurrent As DataRow = GetCurrentDetailRow()

        Dim Adresse1DatenProvider As clsBaseAdressenLLProvider = Nothing
        Dim Adresse2DatenProvider As clsBaseAdressenLLProvider = Nothing
        Dim Adresse3DatenProvider As clsBaseAdressenLLProvider = Nothing
        Dim Adresse4DatenProvider As clsBaseAdressenLLProvider = Nothing
        MyBase.DruckfelderDefinieren(DatenEmpfänger, DesignModus)
        If DesignModus Then
            Adresse1DatenProvider = New clsProjektauftragAdresse1LLProvider()
            Adresse2DatenProvider = New clsProjektauftragAdresse2LLProvider()
            Adresse3DatenProvider = New clsProjektauftragAdresse3LLProvider()
            Adresse4DatenProvider = New clsProjektauftragAdresse4LLProvider()
            DatenEmpfänger.SetField("Art", "P")
            DatenEmpfänger.SetField("ProjektNr", "TESTPROJEKT")
        Else
            drCurrent = GetCurrentDetailRow()
            DatenEmpfänger.SetField("Art", drCurrent("Art"))
            DatenEmpfänger.SetField("ProjektNr", drCurrent("ProjektNr"))

            ' Option Compare Text makes this comparison case-insensitive, so an Art of "p" also
            ' selects the project address providers. Each provider is built from the row's
            ' ProjektNr together with the name it later uses as its field prefix.
            If (drCurrent("Art") = "P") Then
                Adresse1DatenProvider = New clsProjektauftragAdresse1LLProvider(CStr(drCurrent("ProjektNr")), 0, "", "Adresse1")
                Adresse2DatenProvider = New clsProjektauftragAdresse2LLProvider(CStr(drCurrent("ProjektNr")), 0, "", "Adresse2")
                Adresse3DatenProvider = New clsProjektauftragAdresse3LLProvider(CStr(drCurrent("ProjektNr")), 0, "", "Adresse3")
                Adresse4DatenProvider = New clsProjektauftragAdresse4LLProvider(CStr(drCurrent("ProjektNr")), 0, "", "Adresse4")
            ElseIf (drCurrent("Art") = "R") Then
            End If
            Adresse1DatenProvider.DruckFelderDefinieren("Adresse1", DatenEmpfänger, True)
            Adresse2DatenProvider.DruckFelderDefinieren("Adresse2", DatenEmpfänger, True)
            Adresse3DatenProvider.DruckFelderDefinieren("Adresse3", DatenEmpfänger, True)
            Adresse4DatenProvider.DruckFelderDefinieren("Adresse4", DatenEmpfänger, True)
        End If
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' KopfDaten and DetailDaten are passed as Nothing, so a subclass must fill DetailDaten itself
    ''' before GetCurrentDetailRow can return rows, as clsSollIstSummenUebersicht does in its
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal Ausgabebezeichnung As String)
        MyBase.New(FormNummer, VorlageNr, Nothing, Nothing, Ausgabebezeichnung)
    End Sub


End Class
