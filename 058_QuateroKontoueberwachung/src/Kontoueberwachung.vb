' Main account-monitoring form that shows one subform at a time in panelFormHolder, switched by
' toolbar buttons through LoadAnsicht. Create hands out a single shared instance, and FormClosed
' clears it so the next Create builds a new form. On load the opening balances are checked, then
' the last saved view is read from the registry and shown. The settings button saves the overview,
' opens the settings dialog, rechecks balances and reloads the current view with the account tree
' rebuilt.
Option Explicit On
Option Infer On
Option Strict On

Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Kreditoren
Imports Quatero.Debitoren
Imports Quatero.Allgemein

Partial Public Class Kontoüberw

    ''' <summary>
    ''' Shared instance returned by Create; reset to Nothing when the form closes.
    ''' </summary>
    Private Shared s_Kontoüberw As Kontoüberw

    ''' <summary>
    ''' Current view; the settings handler reloads it and the Ansicht property exposes it.
    ''' </summary>
    Private m_Ansicht As KontoüberwAnsicht = KontoüberwAnsicht.Tabellenansicht

    Public Shared Function Create() As Kontoüberw

        ' A disposed form cannot be shown again, so a closed instance is replaced rather than
        ' returned.
        If s_Kontoüberw Is Nothing OrElse s_Kontoüberw.IsDisposed Then
            s_Kontoüberw = New Kontoüberw
        End If
        Return s_Kontoüberw

    End Function

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Me.Text = Me.Text & " - Version vom " & Quatero.Basis.App.Globals.VersionDatum

    End Sub

    Private Sub Kontoüberw_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Closes the forms tied to this module, then drops the shared reference so the next Create
        ' makes a fresh form.
        Quatero.Basis.App.CloseForms(Quatero.Basis.FormsCore.EvrovanFormModul.Kontoueberwachung)
        s_Kontoüberw = Nothing

    End Sub

    Private Sub Kontoüberw_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        KontoüConnect.CheckKontenAnfangsbestand()

        ' The stored integer is cast to the enum as is; 1 is used when no value has been saved
        ' yet.
        m_Ansicht = CType(RegistryInt.GetSetting(RegistrySection.Kontoüberw, "LetzteAnsicht", 1), KontoüberwAnsicht)
        LoadAnsicht(m_Ansicht)

    End Sub

    Private Sub LoadAnsicht(Ansicht As KontoüberwAnsicht, Optional BaumNeuLaden As Boolean = False)

        ' All four toggle buttons are cleared first, so only the button for the chosen view ends
        ' up checked.
        btnEinzelansicht.Checked = False
        btnTabellenansicht.Checked = False
        btnBankkontobew.Checked = False
        btnListenDrucken.Checked = False

        Select Case Ansicht
            Case KontoüberwAnsicht.Einzelansicht
                btnEinzelansicht.Checked = True
                ' An open overview subform is reused and only switched between single and table
                ' view, keeping its state; BaumNeuLaden also reloads its account tree first.
                If panelFormHolder.SubForm IsNot Nothing AndAlso TypeOf panelFormHolder.SubForm Is KontoüberwÜbersicht Then
                    If BaumNeuLaden Then CType(panelFormHolder.SubForm, KontoüberwÜbersicht).LoadKontenInBaum()
                    CType(panelFormHolder.SubForm, KontoüberwÜbersicht).Ansicht = KontoüberwÜbersicht.KontoAnsicht.Einzelansicht
                Else
                    panelFormHolder.SubForm = New KontoüberwÜbersicht(KontoüberwÜbersicht.KontoAnsicht.Einzelansicht)
                End If

            Case KontoüberwAnsicht.Tabellenansicht
                btnTabellenansicht.Checked = True
                If panelFormHolder.SubForm IsNot Nothing AndAlso TypeOf panelFormHolder.SubForm Is KontoüberwÜbersicht Then
                    If BaumNeuLaden Then CType(panelFormHolder.SubForm, KontoüberwÜbersicht).LoadKontenInBaum()
                    CType(panelFormHolder.SubForm, KontoüberwÜbersicht).Ansicht = KontoüberwÜbersicht.KontoAnsicht.Tabellenansicht
                Else
                    panelFormHolder.SubForm = New KontoüberwÜbersicht(KontoüberwÜbersicht.KontoAnsicht.Tabellenansicht)
                End If

            Case KontoüberwAnsicht.Bankkontobewegung
                btnBankkontobew.Checked = True
                ' Replaced only when another subform is showing, so a repeated click keeps the
                ' current one.
                If Not TypeOf panelFormHolder.SubForm Is KontoüberwKontoBew Then
                    panelFormHolder.SubForm = New KontoüberwKontoBew
                End If

            Case KontoüberwAnsicht.DruckenExport
                btnListenDrucken.Checked = True
                If Not TypeOf panelFormHolder.SubForm Is KontoüberwDruckExport Then
                    ' Coming from the overview, its Konto is handed to the print/export form so it
                    ' starts with that account.
                    If TypeOf panelFormHolder.SubForm Is KontoüberwÜbersicht Then
                        panelFormHolder.SubForm = New KontoüberwDruckExport(CType(panelFormHolder.SubForm, KontoüberwÜbersicht).Konto)
                    Else
                        panelFormHolder.SubForm = New KontoüberwDruckExport
                    End If
                End If

        End Select

    End Sub

    Private Sub btnEinzelansicht_Click(sender As System.Object, e As System.EventArgs) Handles btnEinzelansicht.Click

        m_Ansicht = KontoüberwAnsicht.Einzelansicht
        LoadAnsicht(KontoüberwAnsicht.Einzelansicht)
        ' Only the single and table views are saved; after bank movements or print/export the next
        ' start restores the previously saved view.
        RegistryInt.SaveSetting(RegistrySection.Kontoüberw, "LetzteAnsicht", CInt(m_Ansicht))

    End Sub

    Private Sub btnTabellenansicht_Click(sender As System.Object, e As System.EventArgs) Handles btnTabellenansicht.Click

        m_Ansicht = KontoüberwAnsicht.Tabellenansicht
        LoadAnsicht(KontoüberwAnsicht.Tabellenansicht)
        RegistryInt.SaveSetting(RegistrySection.Kontoüberw, "LetzteAnsicht", CInt(m_Ansicht))

    End Sub

    Private Sub btnBankkontobew_Click(sender As System.Object, e As System.EventArgs) Handles btnBankkontobew.Click

        m_Ansicht = KontoüberwAnsicht.Bankkontobewegung
        LoadAnsicht(KontoüberwAnsicht.Bankkontobewegung)

    End Sub

    Private Sub btnListenDrucken_Click(sender As System.Object, e As System.EventArgs) Handles btnListenDrucken.Click

        m_Ansicht = KontoüberwAnsicht.DruckenExport
        LoadAnsicht(KontoüberwAnsicht.DruckenExport)

    End Sub

    Private Sub btnLiquidität_Click(sender As System.Object, e As System.EventArgs) Handles btnLiquidität.Click

        ' Opens modally and changes neither the hosted subform nor m_Ansicht.
        Dim frm As New KontoüberwLiquidität
        frm.ShowDialog()

    End Sub

    Private Sub btnEinstellungen_Click(sender As System.Object, e As System.EventArgs) Handles btnEinstellungen.Click

        ' The overview is saved before the dialog opens; afterwards balances are rechecked and the
        ' same view is reloaded with BaumNeuLaden True, so the tree reflects changed settings.
        If panelFormHolder.SubForm IsNot Nothing AndAlso TypeOf panelFormHolder.SubForm Is KontoüberwÜbersicht Then
            CType(panelFormHolder.SubForm, KontoüberwÜbersicht).Speichern()
        End If

        KontoüConnect.OpenEinstellungenDialog()

        KontoüConnect.CheckKontenAnfangsbestand()

        LoadAnsicht(m_Ansicht, True)

    End Sub

    ''' <summary>
    ''' Read-only view for callers; set by Load and the four view buttons.
    ''' </summary>
    Public ReadOnly Property Ansicht As KontoüberwAnsicht
        Get
            Return m_Ansicht
        End Get
    End Property

End Class
