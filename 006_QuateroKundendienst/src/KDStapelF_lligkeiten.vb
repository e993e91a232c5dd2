' A customer-service batch form that runs two bulk operations on the batch selected in its parent
' window's preview subform: raising due dates, and setting the maintenance/invoice fields. Each
' button handler takes the batch creation option from that preview subform and saves the parent's
' restriction selection before calling KDConnect. The option object must be supplied through
' SetAnsicht or KDStapelOption before any button is used, because every lookup goes through its
' FormStapelParent.
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Forms

Public Class KDStapelFälligkeiten
    Implements IKDStapelForm

#Region " Formsteuerung "

    Private Sub KDStapelRegie_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

#End Region

#Region " Initialisierung "

    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Both handlers and both helpers reach the parent window through the object stored here.
    ''' </summary>
    Public Sub SetAnsicht(ByVal nKDStapelOption As KDStapelOption) Implements IKDStapelForm.SetAnsicht
        m_KDStapelOption = nKDStapelOption
    End Sub

#End Region

#Region " Fälligkeiten hochsetzen "

    ''' <summary>
    ''' Raises due dates for the current batch, then reloads the preview subform so its grid shows
    ''' the updated values.
    ''' </summary>
    Private Sub btnFälligkeitenBearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFälligkeitenBearbeiten.Click
        Dim mAktuellerStapelErstellOption As KDStapelProvider.KDStapelErstellenOption
        mAktuellerStapelErstellOption = GetAktuelleStapelErstellOption()

        ' Datagrid muss geleert werden, bevor etwas passiert, sonst werden die Einträge mehrfach angefügt
        m_KDStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()

        KDConnect.KD_StapelFälligkeitenHochsetzen(mAktuellerStapelErstellOption, True)
        StapelShowData()
    End Sub

    ''' <summary>
    ''' Counts the batch records first and stops with a warning when the count is zero or negative.
    ''' Otherwise it opens the maintenance/invoice dialog modally, and only on OK logs the change
    ''' and applies the dialog's ResultOptionen.
    ''' </summary>
    Private Sub btnWartungRechnungBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWartungRechnungBearbeiten.Click
        Dim mAktuellerStapelErstellOption As KDStapelProvider.KDStapelErstellenOption = GetAktuelleStapelErstellOption()

        ' Datagrid muss geleert werden, bevor etwas passiert, sonst werden die Einträge mehrfach angefügt
        m_KDStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()

        Dim DatensatzAnzahl As Integer = KDConnect.KD_GetArbeitsaufträgeStapelAnzahl(mAktuellerStapelErstellOption, True, False)
        If DatensatzAnzahl <= 0 Then
            MsgBox("Im Stapel sind keine Datensätze. Selektieren Sie zuerst Datenätze und klicken dann auf Stapel erstellen.", MsgBoxStyle.Exclamation, "Kundendienst Stapel eintragen")
            Exit Sub
        End If

        Dim mMsgCaption As String = "Kundendienst Stapel Wartung/Rechnung eintragen"

        Dim mParamWartungRechnung As New KDStapelFälligkeitenWartung(mAktuellerStapelErstellOption)
        Dim result As System.Windows.Forms.DialogResult = mParamWartungRechnung.ShowDialog()
        If result = System.Windows.Forms.DialogResult.OK Then
            ' The log uses the count taken before the dialog, not the number actually changed; for
            ' example, 12 counted records are logged as 12 even if fewer change.
            Dim strMsg As String = String.Format("Es wurde bei {0} Datensätze das Feld 'Wartung und/oder Rechnung' verändert.", DatensatzAnzahl)
            Quatero.Basis.ProgLog.Anlegen(Quatero.Basis.ProgLog.EvrovanModul.Kundendienst, strMsg, Quatero.Basis.ProgLog.Wichtigkeit.unkritisch)

            Dim EinträgeChanged As Integer
            ' The success message appears only when this call returns True, and it shows
            ' EinträgeChanged as it stands after the call.
            If KDConnect.KD_StapelSetWartungRechnung(mAktuellerStapelErstellOption, mParamWartungRechnung.ResultOptionen, EinträgeChanged) Then
                MsgBox(String.Format("Es wurden {0} Datensätze verändert.", EinträgeChanged), MsgBoxStyle.Information, mMsgCaption)
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Follows parent, SubFormHolder1 and SubForm, and returns the preview's option only when the
    ''' subform is a KDStapelEingrVorschau. On any missing link or other subform type the function
    ''' ends without Return and yields the type's default value.
    ''' </summary>
    Private Function GetAktuelleStapelErstellOption() As KDStapelProvider.KDStapelErstellenOption
        If m_KDStapelOption IsNot Nothing AndAlso _
        m_KDStapelOption.FormStapelParent IsNot Nothing AndAlso _
        m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm IsNot Nothing Then
            Dim mKDStapelEingrVorschau As KDStapelEingrVorschau
            mKDStapelEingrVorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If mKDStapelEingrVorschau IsNot Nothing Then
                Return mKDStapelEingrVorschau.StapelErstellOption
            End If
        End If
    End Function

    ''' <summary>
    ''' Uses the same chain as the option lookup; if the preview subform is absent or of another
    ''' type, nothing is reloaded.
    ''' </summary>
    Private Sub StapelShowData()
        If m_KDStapelOption IsNot Nothing AndAlso _
        m_KDStapelOption.FormStapelParent IsNot Nothing AndAlso _
        m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm IsNot Nothing Then
            Dim mKDStapelEingrVorschau As KDStapelEingrVorschau
            mKDStapelEingrVorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If mKDStapelEingrVorschau IsNot Nothing Then
                mKDStapelEingrVorschau.ShowData(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Liefert die aktuellen Daten des Stapel eintrags
    ''' </summary>
    Public Property KDStapelOption() As KDStapelOption
        Get
            Return m_KDStapelOption
        End Get
        Set(ByVal value As KDStapelOption)
            m_KDStapelOption = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field shared by SetAnsicht and the KDStapelOption property.
    ''' </summary>
    Private m_KDStapelOption As KDStapelOption


End Class
