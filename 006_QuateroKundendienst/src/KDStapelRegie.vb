' Hands the current batch over to Regie. The batch options are read from the preview subform in
' the parent batch form, and the parent's selection is saved. Then KD_StapelFälligkeitenHochsetzen
' runs, a KDRegieProvider performs the handover at list prices, and the preview is reloaded.
' SetAnsicht or the KDStapelOption property must supply the option object first; without it the
' lookups find no preview.
Imports Quatero.Basis
Imports Quatero.Kundendienst.Allgemein

Public Class KDStapelRegie
    Implements IKDStapelForm

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub KDStapelRegie_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    ''' <summary>
    ''' Only stores the option; nothing is loaded here.
    ''' </summary>
    Public Sub SetAnsicht(ByVal nKDStapelOption As KDStapelOption) Implements IKDStapelForm.SetAnsicht

        m_KDStapelOption = nKDStapelOption

    End Sub

    Private m_KDStapelOption As KDStapelOption

    Private Sub btnRegieÜbergabe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegieÜbergabe.Click
        ' Read once up front so the Fälligkeiten call and the handover both use the same options;
        ' it is the return type's default when no KDStapelEingrVorschau is the parent's current
        ' subform.
        Dim vErstellOption As KDStapelProvider.KDStapelErstellenOption = GetAktuelleStapelErstellOption()

        m_KDStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()

        KDConnect.KD_StapelFälligkeitenHochsetzen(vErstellOption, True)

        ' Änderung 16.12.2009 - Die Übergabe erfolgt jetzt über eine eigene Logik, ähnlich Kostenüberwachung
        Dim vKDRegieProvider As New KDRegieProvider
        vKDRegieProvider.KD_StapelAnRegieÜbergeben(vErstellOption, True, KDRegieÜbergabeParameter.KalkulationsArt.Listenpreise)

        ' Reloads the preview so it shows the batch after the handover.
        StapelShowData()

    End Sub

    ' Ergibt aktuelle Stapeloptionen aus dem "StapelEingrVorschau"
    Private Function GetAktuelleStapelErstellOption() As KDStapelProvider.KDStapelErstellenOption
        ' Walks option, then parent form, then subform holder; if any link is missing the function
        ' falls through and returns the default value of its return type.
        If Not (m_KDStapelOption Is Nothing) AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing Then
            If Not m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm Is Nothing Then
                Dim vEingrVorschauForm As KDStapelEingrVorschau
                vEingrVorschauForm = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
                If Not vEingrVorschauForm Is Nothing Then
                    Return vEingrVorschauForm.StapelErstellOption()

                End If
            End If
        End If

    End Function

    ' Aktuelle StapelEingrVorschau aktualisieren
    Private Sub StapelShowData()
        ' Same guarded lookup as in GetAktuelleStapelErstellOption; nothing is refreshed when the
        ' current subform is not a KDStapelEingrVorschau.
        If Not (m_KDStapelOption Is Nothing) AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing Then
            If Not m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm Is Nothing Then
                Dim vEingrVorschauForm As KDStapelEingrVorschau
                vEingrVorschauForm = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
                If Not vEingrVorschauForm Is Nothing Then
                    vEingrVorschauForm.ShowData(True)

                End If
            End If
        End If

    End Sub

    Public Property KDStapelOption() As KDStapelOption
        Get
            Return m_KDStapelOption
        End Get
        Set(ByVal value As KDStapelOption)
            m_KDStapelOption = value
        End Set
    End Property

End Class
