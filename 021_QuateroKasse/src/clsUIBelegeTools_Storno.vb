' Cancels (Storno) or returns the receipt currently selected in a shared clsUiBelegeTools, exposed
' as two WPF commands that both run StornoDurchführen. When the settings require cancellations
' with a receipt, a reason text is mandatory. The user then confirms in a yes/no box. On
' confirmation the receipt is cancelled through clsDaten_Belege, the daily turnover statistics for
' that till and receipt are rewritten, and the shared tool refreshes its display.
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Kasse.Daten
Imports Quatero.Kasse.Daten.VorgabenVerwalten
Imports Quatero.Basis.Forms.EvrovanMsgBox
Imports Quatero.Kasse.Daten.clsDaten_Belege
Imports Quatero.Kasse.Daten.Bon

Public Class clsUIBelegeTools_Storno


  Private m_objBelegeTools As clsUiBelegeTools
  Private cmdStornoAbbrechen As UiDelegateCommand
  Private cmdStornoOK As UiDelegateCommand
  Private cmdRueckgabeOK As UiDelegateCommand

  Private m_Grund As String
    ''' <summary>
    ''' Passed to clsDaten_Belege.Storno; while StornoMitBelegMuss is set the user cannot change it,
    ''' because MitBeleg_Enabled is then false.
    ''' </summary>
    Private m_MitBeleg As Boolean = True

    Public Sub New(ByVal objBelgeTools As clsUiBelegeTools)
        MyBase.New()
        m_objBelegeTools = objBelgeTools
    End Sub


    Public Property Grund() As String
        Get
            Return m_Grund
        End Get
        Set(ByVal value As String)
            m_Grund = value
        End Set
    End Property
    Public Property MitBeleg() As Boolean
        Get
            Return m_MitBeleg
        End Get
        Set(ByVal value As Boolean)
            m_MitBeleg = value
        End Set
    End Property

    Public ReadOnly Property MitBeleg_Enabled() As Boolean
        Get
            Return Not globalVorgaben.StornoMitBelegMuss
        End Get
    End Property

    Private Sub RueckgabeDurchführen()
        StornoDurchführen(True)
    End Sub
    ''' <summary>
    ''' NurRückgabe switches the dialog title and the validation text between cancellation and
    ''' return, and is forwarded to Storno as its last argument.
    ''' </summary>
    Private Sub StornoDurchführen(Optional ByVal NurRückgabe As Boolean = False)
        Dim stext As String = "Stornieren"
        If NurRückgabe Then stext = "Rückgabe"

        ' MitBeleg_Enabled is false exactly when StornoMitBelegMuss is set, so an empty Grund
        ' blocks the action only in that configuration.
        If Not MitBeleg_Enabled AndAlso IsStringLeer(Grund) Then
            If NurRückgabe Then
                Show("Bitte geben Sie eine Begründung für die Rückgabe ein")
            Else
                Show("Bitte geben Sie eine Begründung für den Storno ein")
            End If
            Exit Sub
        End If


        ' No is the default button, and only EvrovanYes proceeds; any other result leaves the
        ' receipt untouched.
        Select Case Show("Beleg: " & m_objBelegeTools.AktBelegNr, EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.DefaultButtonNo _
        + EvrovanMsgBoxStyle.PictureInformation, stext, "Abbrechen", "Storno")
            Case EvrovanMsgBoxResult.EvrovanYes
                Dim objBeleg As New clsDaten_Belege(m_objBelegeTools.KassenNrVomBeleg, m_objBelegeTools.AktBelegNr)
                Dim ZahlDaten As Boolean = True
                Dim objZahlDaten As New clsDaten_Zahlungen(m_objBelegeTools.KassenNrVomBeleg, m_objBelegeTools.AktBelegNr)
                ' A cancellation of a receipt with zero payment rows passes ZahlDaten = False. For
                ' a return, ZahlDaten stays True even when there are no rows.
                If objZahlDaten.Rows.Count = 0 AndAlso Not NurRückgabe Then
                    ZahlDaten = False
                End If
                objBeleg.Storno(Grund, False, ZahlDaten, MitBeleg, False, NurRückgabe)
                ' The statistics are rewritten for the till and receipt numbers taken from the
                ' cancelled receipt object.
                Dim ksDt As New Kasse_Statistik()
                ksDt.KassenNr = objBeleg.KassenNr
                ksDt.BelegNr = objBeleg.BelegNr
                ksDt.TagesUmsatzSchreiben()
                m_objBelegeTools.AnzeigeAkt()


        End Select
    End Sub

  Public ReadOnly Property doStornoOK As System.Windows.Input.ICommand
    Get
      ' StornoDurchführen's optional parameter takes its default of False here, so this command
      ' cancels; doRuekgabeOK goes through RueckgabeDurchführen to pass True.
      If cmdStornoOK Is Nothing Then cmdStornoOK = New UiDelegateCommand(AddressOf StornoDurchführen)
      Return cmdStornoOK
    End Get
  End Property

  Public ReadOnly Property doRuekgabeOK As System.Windows.Input.ICommand
    Get
      If cmdRueckgabeOK Is Nothing Then cmdRueckgabeOK = New UiDelegateCommand(AddressOf RueckgabeDurchführen)
      Return cmdRueckgabeOK
    End Get
  End Property

End Class
