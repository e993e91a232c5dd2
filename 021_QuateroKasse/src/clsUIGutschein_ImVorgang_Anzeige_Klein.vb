' Shows the vouchers booked on the current receipt and lets the cashier pick one to take the
' remaining amount. GefundeneGutscheinAnzeigen loads the rows for the main form's register and
' receipt number. Moving the selected row index reads that row's voucher number into GutschriftNr
' and into the OK button caption. The OK command hands GutschriftNr to the main form's payment
' object and then closes the search the same way SucheAbbrechen does. Closing hides the panel,
' brings back the function buttons and payment area, and re-applies the payment focus.
Option Explicit On

Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.WPF

Public Class clsUIGutschein_ImVorgang_Anzeige_Klein
    Implements INotifyPropertyChanged
    Public Property KassenNr As Integer
    Private m_GutschriftNr As Integer
    Public Property GutschriftNr As Integer
        Get
            Return m_GutschriftNr
        End Get
        Set(value As Integer)
            m_GutschriftNr = value
        End Set
    End Property
    Private m_Rows As clsDaten_Gutscheine_InVorgang

    Public Property Rows As clsDaten_Gutscheine_InVorgang
        Get
            Return m_Rows
        End Get
        Set(value As clsDaten_Gutscheine_InVorgang)
            m_Rows = value
            PropertyChanged("Rows")
        End Set
    End Property

    Private m_HautpForm As clsUiKasseMain
    Private m_dtGefundeneGutscheine As DataTable
    Private m_Gutschein_Vorgang_Gefunden_Visibility As Visibility = Visibility.Visible
    Private Property objGutscheinDaten As clsDaten_Gutscheine_InVorgang
    Private m_AktuelleZeile_Gutschein_SchnellSuche As Object
    Private m_btnOK_Text As String = "OK"
    Private cmddoBtnOK As UiDelegateCommand

    ''' <summary>
    ''' Closes the search without touching RestAufGutscheinNummer, so a cancel leaves the payment
    ''' target as it was.
    ''' </summary>
    Public Sub SucheAbbrechen()
        ' Button END - NUR im Gutschein_Vorgang_Gefunden_ Visibility=Visible ACHTUNG
        GutscheinSuchenEnde()
    End Sub
    ''' <summary>
    ''' Any value other than "OK" is wrapped into a caption; for example 1234 gives "Auf Gutschein:
    ''' 1234 buchen", while "OK" is kept as is.
    ''' </summary>
    Public Property btnOK_Text As String
        Get
            Return m_btnOK_Text
        End Get
        Set(value As String)
            If value <> "OK" Then
                m_btnOK_Text = "Auf Gutschein: " & value & " buchen"
            Else
                m_btnOK_Text = value
            End If

            PropertyChanged("btnOK_Text")
        End Set
    End Property
    ''' <summary>
    ''' Stores the chosen voucher number as the target for the remaining amount before closing the
    ''' search, so GutschriftNr must already have been read from a row.
    ''' </summary>
    Private Sub RestAufGS()
        m_HautpForm.objKassieren.RestAufGutscheinNummer = GutschriftNr
        GutscheinSuchenEnde()
    End Sub
    ''' <summary>
    ''' The command is built once and cached, so every binding gets the same instance.
    ''' </summary>
    Public ReadOnly Property doBtnOK As ICommand
        Get
            If (cmddoBtnOK Is Nothing) Then
                cmddoBtnOK = New Basis.WPF.UiDelegateCommand(AddressOf RestAufGS)
            End If
            Return cmddoBtnOK
        End Get
    End Property
    ''' <summary>
    ''' Reuses an existing Rows object by updating its register and receipt numbers in place, which
    ''' raises no Rows change; only the first call creates it and notifies.
    ''' </summary>
    Public Sub GefundeneGutscheinAnzeigen()
        ' Mit der Gutschein-Daten-Row Gutschein-Objekt anzeigen
        If Rows Is Nothing Then
            Rows = New clsDaten_Gutscheine_InVorgang(m_HautpForm.KassenNr, m_HautpForm.BelegNr)

        Else
            Rows.KassenNr = m_HautpForm.KassenNr
            Rows.BelegNr = m_HautpForm.BelegNr
        End If

        Rows.GutscheineAnzeigen()

    End Sub
    Public Property Gutschein_Vorgang_Gefunden_Visibility As Visibility
        Get
            Return m_Gutschein_Vorgang_Gefunden_Visibility
        End Get
        Set(value As Visibility)
            m_Gutschein_Vorgang_Gefunden_Visibility = value
            PropertyChanged("Gutschein_Vorgang_Gefunden_Visibility")
        End Set
    End Property
    ''' <summary>
    ''' The backing field is an Object; before the first assignment it is Nothing, which reads back
    ''' as 0. Negative indexes are clamped to 0, and every assignment also reloads the voucher
    ''' number and caption for that row.
    ''' </summary>
    Public Property AktuelleZeile_Gutschein_SchnellSuche As Integer
        Get
            Return m_AktuelleZeile_Gutschein_SchnellSuche
        End Get
        Set(value As Integer)
            If value < 0 Then
                value = 0
            End If

            m_AktuelleZeile_Gutschein_SchnellSuche = value
            PropertyChanged("AktuelleZeile_Gutschein_SchnellSuche")
            GutscheinNummerLesen(value)
        End Set
    End Property

    ''' <summary>
    ''' Does nothing while no rows are loaded; otherwise takes the voucher number from the row at
    ''' the current index and shows it on the OK button through btnOK_Text.
    ''' </summary>
    Private Sub GutscheinNummerLesen(Zeile As Integer)

        If Not Rows Is Nothing AndAlso Rows.Rows.Count > 0 Then
            If Not AktuelleZeile_Gutschein_SchnellSuche < 0 Then
                GutschriftNr = CType(Rows.Rows(AktuelleZeile_Gutschein_SchnellSuche), clsDaten_Gutscheine_Row_Definition).GutschriftNr
                btnOK_Text = GutschriftNr
            End If

        End If


    End Sub

    Private Sub GutscheinSuchenEnde()
        ' KassenNr & GutschriftNr ist identifiziertt
        m_HautpForm.FunktionsButtonsEnabled = True

        m_HautpForm.objGutschein_Vorgang_Gefunden.Gutschein_Vorgang_Gefunden_Visibility = Visibility.Hidden
        ' Zahlung wieder einblenden
        m_HautpForm.ZahlungVisibility = Visibility.Visible

        ' Only the first flag that is True is touched; writing False and then True again makes its
        ' setter see a change even though the end value is unchanged.
        If m_HautpForm.objKassieren.Focus_MitBon_setzen = True Then
            m_HautpForm.objKassieren.Focus_MitBon_setzen = False
            m_HautpForm.objKassieren.Focus_MitBon_setzen = True
        ElseIf m_HautpForm.objKassieren.Focus_OhneBon_setzen = True Then
            m_HautpForm.objKassieren.Focus_OhneBon_setzen = False
            m_HautpForm.objKassieren.Focus_OhneBon_setzen = True
        ElseIf m_HautpForm.objKassieren.Focus_A4Bon_setzen = True Then
            m_HautpForm.objKassieren.Focus_A4Bon_setzen = False
            m_HautpForm.objKassieren.Focus_A4Bon_setzen = True
        End If
    End Sub
    ''' <summary>
    ''' The field starts as Visible, so construction switches the panel to Hidden until a search
    ''' shows it.
    ''' </summary>
    Private Sub Init()
        Gutschein_Vorgang_Gefunden_Visibility = Visibility.Hidden
    End Sub

    Public Sub New(hauptForm As clsUiKasseMain)
        m_HautpForm = hauptForm
        Init()
    End Sub

    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

End Class
