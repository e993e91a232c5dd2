Namespace Global.Quatero.Artikel

    ''' <summary>
    ''' Drop-down of the dealers (Händler) by their code HKZ. HändlerMarkieren fills it (with an empty
    ''' first entry when AlleHändler is set) and marks HKZ; with StandartHKZ_AusVorgaben an empty HKZ
    ''' marks the own dealer code of the article defaults. HKZ reads the dealer picked.
    ''' </summary>
    Public Class Evrovan_HändlerDropDown
        Inherits ComboBox

        Private m_HKZ As String = ""

        Public Property AlleHändler As Boolean
        Public Property ID As Integer
        Public Property StandartHKZ_AusVorgaben As Boolean

        Public Property HKZ As String
            Get
                If SelectedValue IsNot Nothing Then Return SelectedValue.ToString()
                Return m_HKZ
            End Get
            Set(value As String)
                m_HKZ = If(value, "")
            End Set
        End Property

        Public Sub HändlerMarkieren()
            If DataSource Is Nothing Then
                Call New Quatero.Artikel.Suchen.Artikel_FormularControls().HändlerComboSetzen(Me, AlleHändler)
            End If
            Dim Markieren As String = m_HKZ
            If Markieren = "" AndAlso StandartHKZ_AusVorgaben Then
                Markieren = If(Quatero.Artikel.VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ, "")
            End If
            SelectedValue = Markieren
        End Sub

    End Class

End Namespace
