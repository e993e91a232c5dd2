' Dialog that lets the user choose which parts of an address are copied. On load it reads the
' stored defaults into the check boxes, and on Kopieren it writes them back, saves them and closes
' with OK. Any other way of closing yields Cancel. AdrKopieAuswahlOption holds the choices and
' stores them as boolean registry settings. Kunde uses section Adresse and every other group uses
' Konkurrenz, so each of the two sections keeps its own defaults. The caller reads AuswahlOption
' after an OK result.
Imports Quatero.Basis

Public Class AdrKopieAuswahl
	Private m_Gruppe As AdrGruppe
	
	''' <summary>
	''' Without an argument, the dialog works for customers and their registry section.
	''' </summary>
	Public Sub New ()
		MyClass.new(AdrGruppe.Kunde)
	End Sub
	
	Public Sub New (nGruppe As AdrGruppe)
		' This call is required by the designer.
		InitializeComponent()
		
		' Add any initialization after the InitializeComponent() call.
		m_Gruppe = nGruppe
	End Sub
	
	Private Sub AdrKopieAuswahl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Created in Load, not in the constructor, so AuswahlOption stays Nothing until the form
		' has been loaded.
		AuswahlOption = new AdrKopieAuswahlOption(m_Gruppe)
		AuswahlOption.LoadLocalDefaultOptionen
		
		chkKontakte.Checked 		= AuswahlOption.CopyAdrKontakte
		chkNotizen.Checked 			= AuswahlOption.CopyAdrNotizen
		chkSelektion.Checked 		= AuswahlOption.CopyAdrSelektion
		chkInteressen.Checked 		= AuswahlOption.CopyAdrInteressen
		chkHyperlinks.Checked 		= AuswahlOption.CopyAdrHyperlinks
		chkDokumente.Checked 		= AuswahlOption.CopyAdrDokumente
		
		' While grpKD is disabled, its check box keeps its designer value and CopyKDAnlagen is
		' neither shown nor written back in btnKopieren_Click.
		If grpKD.Enabled Then
			chkKundendienstAnlage.Checked = AuswahlOption.CopyKDAnlagen
		End If
		
		If m_Gruppe = AdrGruppe.Personal Then
			' This only hides the group and does not disable it, so for Personal the value is
			' still loaded and saved.
			grpKD.Visible = False
		End If
	End Sub

    Private Sub AdrKopieAuswahl_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing by Abbrechen or by the window's close box leaves any result other than OK, and
        ' that result becomes Cancel.
        If DialogResult <> DialogResult.OK Then DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnKopieren_Click(sender As Object, e As EventArgs) Handles btnKopieren.Click
		' Lokale Default Optionen in Klass übernehmen
		AuswahlOption.CopyAdrKontakte 		= chkKontakte.Checked
		AuswahlOption.CopyAdrNotizen 		= chkNotizen.Checked
		AuswahlOption.CopyAdrSelektion 		= chkSelektion.Checked
		AuswahlOption.CopyAdrInteressen 	= chkInteressen.Checked
		AuswahlOption.CopyAdrHyperlinks 	= chkHyperlinks.Checked
		AuswahlOption.CopyAdrDokumente 		= chkDokumente.Checked
		If grpKD.Enabled Then
			AuswahlOption.CopyKDAnlagen 	= chkKundendienstAnlage.Checked
		End If
		
		' Lokale Default Optionen Speichern
		AuswahlOption.SaveLocalDefaultOptionen
		
		DialogResult = DialogResult.OK
		
		Close
	End Sub
	
	Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
		Close()
	End Sub

	Public Property AuswahlOption As AdrKopieAuswahlOption
End Class

Public Class AdrKopieAuswahlOption
    Property Gruppe As AdrGruppe
    Property CopyAdrKontakte As Boolean
    Property CopyAdrNotizen As Boolean
    Property CopyAdrSelektion As Boolean
    Property CopyAdrInteressen As Boolean
    Property CopyAdrHyperlinks As Boolean
    Property CopyAdrDokumente As Boolean
    Property CopyKDAnlagen As Boolean

    ''' <summary>
    ''' The constructor always overwrites this field, so its initial value is never used.
    ''' </summary>
    Private m_RegSection As Quatero.Basis.Registry.RegistrySection = Quatero.Basis.Registry.RegistrySection.Adresse

    Public Sub New(nGruppe As AdrGruppe)
        Gruppe = nGruppe
        ' E.g. Personal is not Kunde and therefore reads and writes the Konkurrenz section.
        If Gruppe = AdrGruppe.Kunde Then
            m_RegSection = Quatero.Basis.Registry.RegistrySection.Adresse
        Else
            m_RegSection = Quatero.Basis.Registry.RegistrySection.Konkurrenz
        End If
    End Sub
    Public Sub LoadLocalDefaultOptionen()
        CopyAdrKontakte = Quatero.Basis.Registry.RegistryBool.GetSetting(m_RegSection, "CopyAdrKontakte", True)
        CopyAdrNotizen = Quatero.Basis.Registry.RegistryBool.GetSetting(m_RegSection, "CopyAdrNotizen", True)
        CopyAdrSelektion = Quatero.Basis.Registry.RegistryBool.GetSetting(m_RegSection, "CopyAdrSelektion", True)
        CopyAdrInteressen = Quatero.Basis.Registry.RegistryBool.GetSetting(m_RegSection, "CopyAdrInteressen", True)
        CopyAdrHyperlinks = Quatero.Basis.Registry.RegistryBool.GetSetting(m_RegSection, "CopyAdrHyperlinks", True)
        ' Only CopyAdrDokumente is read with False as the default argument; every other option
        ' passes True.
        CopyAdrDokumente = Quatero.Basis.Registry.RegistryBool.GetSetting(m_RegSection, "CopyAdrDokumente", False)
        CopyKDAnlagen = Quatero.Basis.Registry.RegistryBool.GetSetting(m_RegSection, "CopyKDAnlagen", True)
    End Sub

    Public Sub SaveLocalDefaultOptionen()
        Quatero.Basis.Registry.RegistryBool.SaveSetting(m_RegSection, "CopyAdrKontakte", CopyAdrKontakte)
        Quatero.Basis.Registry.RegistryBool.SaveSetting(m_RegSection, "CopyAdrNotizen", CopyAdrNotizen)
        Quatero.Basis.Registry.RegistryBool.SaveSetting(m_RegSection, "CopyAdrSelektion", CopyAdrSelektion)
        Quatero.Basis.Registry.RegistryBool.SaveSetting(m_RegSection, "CopyAdrInteressen", CopyAdrInteressen)
        Quatero.Basis.Registry.RegistryBool.SaveSetting(m_RegSection, "CopyAdrHyperlinks", CopyAdrHyperlinks)
        Quatero.Basis.Registry.RegistryBool.SaveSetting(m_RegSection, "CopyAdrDokumente", CopyAdrDokumente)
        Quatero.Basis.Registry.RegistryBool.SaveSetting(m_RegSection, "CopyKDAnlagen", CopyKDAnlagen)
    End Sub

End Class
