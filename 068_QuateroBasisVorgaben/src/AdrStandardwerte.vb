''' <summary>
''' Vorgaben Adreßwerte Regie und Projekt
''' </summary>
Public Class AdrStandardwerte
#Region "usingl. . . . ."

#End Region
#Region "declarations . ."

#End Region
#Region "TypeConstructor"

#End Region
#Region "ClassConstructor"

#End Region
#Region "properties. . . ."

#End Region
#Region "constructors . ."
    ''' <summary>
    ''' The discount rates are stored as fractions but shown as percent, so a stored 0.025 appears
    ''' as 2.5.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungsfunktionen nach dem InitializeComponent()-Aufruf ein.
        ' SkontoSatz
        Me.txtReSkontosatz.Text = VorgabeDouble.GetVorgabewert("REGIE_SkontoSatz", 0) * 100
        Me.txtPrSkontosatz.Text = VorgabeDouble.GetVorgabewert("Auftr_SkontoSatz", 0) * 100
    End Sub
#End Region
#Region "destructors. . ."

#End Region
#Region "methods. . . . ."
    ''' <summary>
    ''' speichern der einegebenen Skontosätze
    ''' </summary>
    Private Sub AdrStandardwerte_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'SkontoSatz
        Dim obt_Double As Double
        ' Rates are written only when VorgabeFormSaveValues is True, and each is divided by 100
        ' again, so 2.5 is stored as 0.025.
        If VorgabeFormSaveValues = True Then
            obt_Double = CDbl(Me.txtReSkontosatz.Text) / 100
            VorgabeDouble.SaveVorgabewert("REGIE_SkontoSatz", obt_Double)
            obt_Double = CDbl(Me.txtPrSkontosatz.Text) / 100
            VorgabeDouble.SaveVorgabewert("Auftr_SkontoSatz", obt_Double)
        End If
    End Sub

#End Region
#Region "EVENTs . . . . ."

#End Region

End Class
