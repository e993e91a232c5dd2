' Exposes receipt printing and receipt-list printing as WPF commands for a shared clsUiBelegeTools
' instance, which supplies the customer, date range, till and receipt number. Flags set through
' the properties (book-keeping format, A4 receipt, preview, transaction type) are read only when a
' command runs, so they must be set before it executes. The list command builds an
' annual-accounting report object and hands it to a report output class for print or preview. The
' receipt commands build a Bon and call its Drucken method. Errors are shown in a message box and
' not rethrown.
Imports System.Net.Mail
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms.EvrovanMsgBox
Imports Quatero.Kasse.Daten
Imports Quatero.Basis

Public Class clsUIBelegeTools_Drucken

    ''' <summary>
    ''' Shared tool passed in the constructor; every command reads its current selection at
    ''' execution time, not at construction.
    ''' </summary>
    Private m_objBelegeTools As clsUiBelegeTools
    Private cmdListegDrucken As UiDelegateCommand
    Private cmdBelegDrucken As UiDelegateCommand
    Private cmdBelegVorschau As UiDelegateCommand
    Private m_AlsFachBuch As Boolean
    Private m_A4Bon As Boolean
    Private m_Vorschau As Boolean
    Private m_VorgangsArt As Int32 = 0

    ''' <summary>
    ''' An error during Preview or Print is caught by the inner Try, which only drops the
    ''' references. Only errors raised while building the output or report objects reach the outer
    ''' message box.
    ''' </summary>
    Private Sub DruckListe(Optional ByVal Vorschau As Boolean = False, Optional ByVal VorgangsArt As Int32 = 0)
        Try
            Dim Drucker As String = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker

            Dim objOutput As New lorreZo.FormAusdrucke(Quatero.Kasse.Daten.Vorgabewerte.SqlConnector.ConnectionString)

            objOutput.Datenpfad = App.ProgPfad.DatenPfad
            objOutput.LokalerPfad = App.ProgPfad.LokalerPfad

            Dim intVorlNr As Int32 = 0
            ' When AlleKassen is set, -1 is passed instead of the current till number. IIf
            ' evaluates both branches, so AktKassenNr is read in either case.
            Dim objJahresabschluss As New lorreZo.clsKasseJahresAbrechnung(m_objBelegeTools.AdrNummer, m_objBelegeTools.AdrGruppe, m_objBelegeTools.VonDatumUndZeit, m_objBelegeTools.BisDatumUndZeit, IIf(m_objBelegeTools.AlleKassen, -1, m_objBelegeTools.AktKassenNr), VorgangsArt)
            objJahresabschluss.VorlageNr = 1


            Try
                If Vorschau Then
                    objOutput.Preview(objJahresabschluss)
                Else
                    objOutput.Print(objJahresabschluss)
                End If

                objJahresabschluss = Nothing
                objOutput = Nothing
                App.AccessDoEvents()

            Catch ex As Exception
                objJahresabschluss = Nothing
                objOutput = Nothing
            End Try
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' The Bon is built from the till number stored on the receipt, not the current till, together
    ''' with the AlsFachBuch and A4Bon flags as they are at call time.
    ''' </summary>
    Private Sub Druck(Optional ByVal Vorschau As Boolean = False)
        Try
            Dim objBeleg As New Bon(m_objBelegeTools.KassenNrVomBeleg, m_objBelegeTools.AktBelegNr, AlsFachBuch, A4Bon)

            If Vorschau Then
                objBeleg.Drucken(Bon.DruckArt.Vorschau)
            Else
                objBeleg.Drucken()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try


    End Sub

    Private Sub ListeDrucken()
        ' Both the list command and BelegDrucken follow the Vorschau property, whereas
        ' BelegVorschau always previews whatever that flag says.
        DruckListe(Vorschau, VorgangsArt)
    End Sub

    Private Sub BelegDrucken()
    Druck(Vorschau)
  End Sub

    Private Sub BelegVorschau()
    Druck(True)
  End Sub

  Public Sub New(ByVal objBelgeTools As clsUiBelegeTools)
    MyBase.New()
    m_objBelegeTools = objBelgeTools
  End Sub

  Public Property AlsFachBuch() As Boolean
    Get
      Return m_AlsFachBuch
    End Get
    Set(ByVal value As Boolean)
      m_AlsFachBuch = value
    End Set
  End Property

  Public Property A4Bon() As Boolean
    Get
      Return m_A4Bon
    End Get
    Set(ByVal value As Boolean)
      m_A4Bon = value
    End Set
  End Property

  Public Property Vorschau() As Boolean
    Get
      Return m_Vorschau
    End Get
    Set(ByVal value As Boolean)
      m_Vorschau = value
    End Set
  End Property

    Public Property VorgangsArt() As Int32
        Get
            Return m_VorgangsArt
        End Get
        Set(ByVal value As Int32)
            m_VorgangsArt = value
            ' The value is also written into the shared tool, so its transaction type stays in
            ' step with this one.
            m_objBelegeTools.VorgangsArt = value
        End Set
    End Property

  Public ReadOnly Property doBelegVorschau As System.Windows.Input.ICommand
    Get
      ' The command is created on first access and then cached, so every binding receives the same
      ' instance.
      If cmdBelegVorschau Is Nothing Then cmdBelegVorschau = New UiDelegateCommand(AddressOf BelegVorschau)
      Return cmdBelegVorschau
    End Get
  End Property

  Public ReadOnly Property doBelegDrucken As System.Windows.Input.ICommand
    Get
      If cmdBelegDrucken Is Nothing Then cmdBelegDrucken = New UiDelegateCommand(AddressOf BelegDrucken)
      Return cmdBelegDrucken
    End Get
  End Property

  Public ReadOnly Property doListeDrucken As System.Windows.Input.ICommand
    Get
      If cmdListegDrucken Is Nothing Then cmdListegDrucken = New UiDelegateCommand(AddressOf ListeDrucken)
      Return cmdListegDrucken
    End Get
  End Property

End Class
