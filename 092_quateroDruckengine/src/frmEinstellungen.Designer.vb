<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEinstellungen))
        Me.cmdZurück = New Quatero.Controls.EvrovanButton()
        Me.cmdSpeichern = New Quatero.Controls.EvrovanButton()
        Me.EingesetzteABDruckenDLL = New Quatero.Controls.evrovanLabel()
        Me.DefaultZoomProzent = New System.Windows.Forms.NumericUpDown()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.blnVermerkAufKopie = New System.Windows.Forms.CheckBox()
        Me.blnFalzstriche = New System.Windows.Forms.CheckBox()
        Me.blnEinheitInExtraFeld = New System.Windows.Forms.CheckBox()
        Me.blnUserVarsAktiv = New System.Windows.Forms.CheckBox()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.LLFitToPage = New System.Windows.Forms.CheckBox()
        Me.blnBenutzerSchachtsteuerung = New System.Windows.Forms.CheckBox()
        Me.strDatenPfad = New Quatero.Controls.evrovanLabel()
        Me.strLokalerPfad = New Quatero.Controls.evrovanLabel()
        Me.Programmverzeichnis = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.cmdCombitMAPI = New System.Windows.Forms.Button()
        Me.cmdCombitOptionen = New System.Windows.Forms.Button()
        Me.blnCombit = New System.Windows.Forms.RadioButton()
        Me.blnThunderbird = New System.Windows.Forms.RadioButton()
        Me.blnOutlook = New System.Windows.Forms.RadioButton()
        Me.blnMailÜberMAPI = New System.Windows.Forms.RadioButton()
        Me.ThunderBirdEXE = New Quatero.Controls.evrovanFileSelectionTextBox()
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
        Me.strZUGFeRD = New System.Windows.Forms.TextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.blnEMailWieAusdruck = New System.Windows.Forms.CheckBox()
        Me.blnPDFWieAusdruck = New System.Windows.Forms.CheckBox()
        Me.EvrovanGroupBox4 = New Quatero.Controls.EvrovanGroupBox()
        Me.strFaxAbteilung = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.strFaxFirmenbez = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.strFaxAbsendername = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.blnFaxnummerInZwischenablage = New System.Windows.Forms.CheckBox()
        Me.DebugOutput = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanGroupBox5 = New Quatero.Controls.EvrovanGroupBox()
        Me.AlteFußzeilen = New System.Windows.Forms.CheckBox()
        Me.AlteKopfzeilen = New System.Windows.Forms.CheckBox()
        Me.blnEMailPerShell = New System.Windows.Forms.CheckBox()
        CType(Me.DefaultZoomProzent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.EvrovanGroupBox4.SuspendLayout()
        Me.EvrovanGroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdZurück
        '
        Me.cmdZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdZurück.Location = New System.Drawing.Point(590, 432)
        Me.cmdZurück.Name = "cmdZurück"
        Me.cmdZurück.Size = New System.Drawing.Size(105, 32)
        Me.cmdZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdZurück.EvrovanClickOnEnter = False
        Me.cmdZurück.EvrovanImageKey = ""
        Me.cmdZurück.TabIndex = 2
        Me.cmdZurück.Text = "Zurück"
        Me.cmdZurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdZurück.UseVisualStyleBackColor = True
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Image = CType(resources.GetObject("cmdSpeichern.Image"), System.Drawing.Image)
        Me.cmdSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSpeichern.Location = New System.Drawing.Point(479, 432)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(105, 32)
        Me.cmdSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdSpeichern.EvrovanClickOnEnter = False
        Me.cmdSpeichern.EvrovanImageKey = "Speichern"
        Me.cmdSpeichern.TabIndex = 3
        Me.cmdSpeichern.Text = "Speichern"
        Me.cmdSpeichern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSpeichern.UseVisualStyleBackColor = True
        '
        'EingesetzteABDruckenDLL
        '
        Me.EingesetzteABDruckenDLL.AutoSize = True
        Me.EingesetzteABDruckenDLL.Location = New System.Drawing.Point(21, 409)
        Me.EingesetzteABDruckenDLL.Name = "EingesetzteABDruckenDLL"
        Me.EingesetzteABDruckenDLL.Size = New System.Drawing.Size(157, 13)
        Me.EingesetzteABDruckenDLL.EvrovanWährungAnzeigen = False
        Me.EingesetzteABDruckenDLL.TabIndex = 5
        Me.EingesetzteABDruckenDLL.Text = "eingesetzte ABDrucken Version"
        '
        'DefaultZoomProzent
        '
        Me.DefaultZoomProzent.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.DefaultZoomProzent.Location = New System.Drawing.Point(462, 327)
        Me.DefaultZoomProzent.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.DefaultZoomProzent.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.DefaultZoomProzent.Name = "DefaultZoomProzent"
        Me.DefaultZoomProzent.Size = New System.Drawing.Size(64, 20)
        Me.DefaultZoomProzent.TabIndex = 1
        Me.DefaultZoomProzent.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(351, 329)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(45, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 6
        Me.EvrovanLabel2.Text = "Zoom %"
        '
        'blnVermerkAufKopie
        '
        Me.blnVermerkAufKopie.AutoSize = True
        Me.blnVermerkAufKopie.Location = New System.Drawing.Point(12, 19)
        Me.blnVermerkAufKopie.Name = "blnVermerkAufKopie"
        Me.blnVermerkAufKopie.Size = New System.Drawing.Size(157, 17)
        Me.blnVermerkAufKopie.TabIndex = 0
        Me.blnVermerkAufKopie.Text = "Kennzeichnung von Kopien"
        Me.blnVermerkAufKopie.UseVisualStyleBackColor = True
        '
        'blnFalzstriche
        '
        Me.blnFalzstriche.AutoSize = True
        Me.blnFalzstriche.Location = New System.Drawing.Point(12, 42)
        Me.blnFalzstriche.Name = "blnFalzstriche"
        Me.blnFalzstriche.Size = New System.Drawing.Size(76, 17)
        Me.blnFalzstriche.TabIndex = 1
        Me.blnFalzstriche.Text = "Falzstriche"
        Me.blnFalzstriche.UseVisualStyleBackColor = True
        '
        'blnEinheitInExtraFeld
        '
        Me.blnEinheitInExtraFeld.AutoSize = True
        Me.blnEinheitInExtraFeld.Location = New System.Drawing.Point(12, 65)
        Me.blnEinheitInExtraFeld.Name = "blnEinheitInExtraFeld"
        Me.blnEinheitInExtraFeld.Size = New System.Drawing.Size(206, 17)
        Me.blnEinheitInExtraFeld.TabIndex = 2
        Me.blnEinheitInExtraFeld.Text = "Mengeneinheit in extra Feld ausgeben"
        Me.blnEinheitInExtraFeld.UseVisualStyleBackColor = True
        '
        'blnUserVarsAktiv
        '
        Me.blnUserVarsAktiv.AutoSize = True
        Me.blnUserVarsAktiv.Location = New System.Drawing.Point(12, 88)
        Me.blnUserVarsAktiv.Name = "blnUserVarsAktiv"
        Me.blnUserVarsAktiv.Size = New System.Drawing.Size(278, 17)
        Me.blnUserVarsAktiv.TabIndex = 3
        Me.blnUserVarsAktiv.Text = "statusabhängige benutzerdefinierte Variablen aktiviert"
        Me.blnUserVarsAktiv.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.LLFitToPage)
        Me.EvrovanGroupBox1.Controls.Add(Me.blnBenutzerSchachtsteuerung)
        Me.EvrovanGroupBox1.Controls.Add(Me.blnFalzstriche)
        Me.EvrovanGroupBox1.Controls.Add(Me.blnUserVarsAktiv)
        Me.EvrovanGroupBox1.Controls.Add(Me.blnVermerkAufKopie)
        Me.EvrovanGroupBox1.Controls.Add(Me.blnEinheitInExtraFeld)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(292, 159)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 12
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Druckeinstellungen"
        '
        'LLFitToPage
        '
        Me.LLFitToPage.AutoSize = True
        Me.LLFitToPage.Location = New System.Drawing.Point(12, 134)
        Me.LLFitToPage.Name = "LLFitToPage"
        Me.LLFitToPage.Size = New System.Drawing.Size(216, 17)
        Me.LLFitToPage.TabIndex = 5
        Me.LLFitToPage.Text = "Senden an Drucker über LL (FitToPage)"
        Me.LLFitToPage.UseVisualStyleBackColor = True
        '
        'blnBenutzerSchachtsteuerung
        '
        Me.blnBenutzerSchachtsteuerung.AutoSize = True
        Me.blnBenutzerSchachtsteuerung.Location = New System.Drawing.Point(12, 111)
        Me.blnBenutzerSchachtsteuerung.Name = "blnBenutzerSchachtsteuerung"
        Me.blnBenutzerSchachtsteuerung.Size = New System.Drawing.Size(208, 17)
        Me.blnBenutzerSchachtsteuerung.TabIndex = 4
        Me.blnBenutzerSchachtsteuerung.Text = "Benutzerabhängige Schachtsteuerung"
        Me.blnBenutzerSchachtsteuerung.UseVisualStyleBackColor = True
        '
        'strDatenPfad
        '
        Me.strDatenPfad.AutoSize = True
        Me.strDatenPfad.Location = New System.Drawing.Point(134, 385)
        Me.strDatenPfad.Name = "strDatenPfad"
        Me.strDatenPfad.Size = New System.Drawing.Size(57, 13)
        Me.strDatenPfad.EvrovanWährungAnzeigen = False
        Me.strDatenPfad.TabIndex = 13
        Me.strDatenPfad.Text = "Datenpfad"
        '
        'strLokalerPfad
        '
        Me.strLokalerPfad.AutoSize = True
        Me.strLokalerPfad.Location = New System.Drawing.Point(134, 361)
        Me.strLokalerPfad.Name = "strLokalerPfad"
        Me.strLokalerPfad.Size = New System.Drawing.Size(63, 13)
        Me.strLokalerPfad.EvrovanWährungAnzeigen = False
        Me.strLokalerPfad.TabIndex = 14
        Me.strLokalerPfad.Text = "lokaler Pfad"
        '
        'Programmverzeichnis
        '
        Me.Programmverzeichnis.AutoSize = True
        Me.Programmverzeichnis.Location = New System.Drawing.Point(21, 361)
        Me.Programmverzeichnis.Name = "Programmverzeichnis"
        Me.Programmverzeichnis.Size = New System.Drawing.Size(97, 13)
        Me.Programmverzeichnis.EvrovanWährungAnzeigen = False
        Me.Programmverzeichnis.TabIndex = 15
        Me.Programmverzeichnis.Text = "lokales Verzeichnis"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(21, 385)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(89, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 16
        Me.EvrovanLabel3.Text = "Datenverzeichnis"
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.cmdCombitMAPI)
        Me.EvrovanGroupBox2.Controls.Add(Me.cmdCombitOptionen)
        Me.EvrovanGroupBox2.Controls.Add(Me.blnCombit)
        Me.EvrovanGroupBox2.Controls.Add(Me.blnThunderbird)
        Me.EvrovanGroupBox2.Controls.Add(Me.blnOutlook)
        Me.EvrovanGroupBox2.Controls.Add(Me.blnMailÜberMAPI)
        Me.EvrovanGroupBox2.Controls.Add(Me.ThunderBirdEXE)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(12, 192)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(292, 164)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 17
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "eMail Einstellungen"
        '
        'cmdCombitMAPI
        '
        Me.cmdCombitMAPI.Location = New System.Drawing.Point(264, 136)
        Me.cmdCombitMAPI.Name = "cmdCombitMAPI"
        Me.cmdCombitMAPI.Size = New System.Drawing.Size(25, 20)
        Me.cmdCombitMAPI.TabIndex = 8
        Me.cmdCombitMAPI.Text = "..."
        Me.cmdCombitMAPI.UseVisualStyleBackColor = True
        Me.cmdCombitMAPI.Visible = False
        '
        'cmdCombitOptionen
        '
        Me.cmdCombitOptionen.Location = New System.Drawing.Point(264, 110)
        Me.cmdCombitOptionen.Name = "cmdCombitOptionen"
        Me.cmdCombitOptionen.Size = New System.Drawing.Size(25, 20)
        Me.cmdCombitOptionen.TabIndex = 5
        Me.cmdCombitOptionen.Text = "..."
        Me.cmdCombitOptionen.UseVisualStyleBackColor = True
        '
        'blnCombit
        '
        Me.blnCombit.AutoSize = True
        Me.blnCombit.Location = New System.Drawing.Point(12, 113)
        Me.blnCombit.Name = "blnCombit"
        Me.blnCombit.Size = New System.Drawing.Size(84, 17)
        Me.blnCombit.TabIndex = 4
        Me.blnCombit.TabStop = True
        Me.blnCombit.Text = "combit - Mail"
        Me.blnCombit.UseVisualStyleBackColor = True
        '
        'blnThunderbird
        '
        Me.blnThunderbird.AutoSize = True
        Me.blnThunderbird.Location = New System.Drawing.Point(12, 65)
        Me.blnThunderbird.Name = "blnThunderbird"
        Me.blnThunderbird.Size = New System.Drawing.Size(147, 17)
        Me.blnThunderbird.TabIndex = 2
        Me.blnThunderbird.TabStop = True
        Me.blnThunderbird.Text = "Thunderbird - Direktzugriff"
        Me.blnThunderbird.UseVisualStyleBackColor = True
        '
        'blnOutlook
        '
        Me.blnOutlook.AutoSize = True
        Me.blnOutlook.Location = New System.Drawing.Point(12, 42)
        Me.blnOutlook.Name = "blnOutlook"
        Me.blnOutlook.Size = New System.Drawing.Size(127, 17)
        Me.blnOutlook.TabIndex = 1
        Me.blnOutlook.TabStop = True
        Me.blnOutlook.Text = "Outlook - Direktzugriff"
        Me.blnOutlook.UseVisualStyleBackColor = True
        '
        'blnMailÜberMAPI
        '
        Me.blnMailÜberMAPI.AutoSize = True
        Me.blnMailÜberMAPI.Location = New System.Drawing.Point(12, 19)
        Me.blnMailÜberMAPI.Name = "blnMailÜberMAPI"
        Me.blnMailÜberMAPI.Size = New System.Drawing.Size(177, 17)
        Me.blnMailÜberMAPI.TabIndex = 0
        Me.blnMailÜberMAPI.TabStop = True
        Me.blnMailÜberMAPI.Text = "Versand über MAPI Schnittstelle"
        Me.blnMailÜberMAPI.UseVisualStyleBackColor = True
        '
        'ThunderBirdEXE
        '
        Me.ThunderBirdEXE.AllowDrop = True
        Me.ThunderBirdEXE.AllowMultiSelect = False
        Me.ThunderBirdEXE.FileFilters = "Ausführbare Dateien (*.exe)|*.exe"
        Me.ThunderBirdEXE.FileSelectTitel = "Thunderbird Anwendung wählen"
        Me.ThunderBirdEXE.Location = New System.Drawing.Point(30, 86)
        Me.ThunderBirdEXE.Margin = New System.Windows.Forms.Padding(0)
        Me.ThunderBirdEXE.Name = "ThunderBirdEXE"
        Me.ThunderBirdEXE.SelectedFiles = Nothing
        Me.ThunderBirdEXE.Size = New System.Drawing.Size(259, 21)
        Me.ThunderBirdEXE.evrovanDatenPfad = ""
        Me.ThunderBirdEXE.TabIndex = 3
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Controls.Add(Me.strZUGFeRD)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox3.Controls.Add(Me.blnEMailWieAusdruck)
        Me.EvrovanGroupBox3.Controls.Add(Me.blnPDFWieAusdruck)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(342, 12)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(342, 86)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 18
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Einstellungen für Weiterverarbeitung"
        '
        'strZUGFeRD
        '
        Me.strZUGFeRD.Location = New System.Drawing.Point(73, 60)
        Me.strZUGFeRD.Name = "strZUGFeRD"
        Me.strZUGFeRD.Size = New System.Drawing.Size(254, 20)
        Me.strZUGFeRD.TabIndex = 21
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(9, 64)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(58, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 2
        Me.EvrovanLabel1.Text = "ZUGFeRD"
        '
        'blnEMailWieAusdruck
        '
        Me.blnEMailWieAusdruck.AutoSize = True
        Me.blnEMailWieAusdruck.Location = New System.Drawing.Point(12, 42)
        Me.blnEMailWieAusdruck.Name = "blnEMailWieAusdruck"
        Me.blnEMailWieAusdruck.Size = New System.Drawing.Size(277, 17)
        Me.blnEMailWieAusdruck.TabIndex = 1
        Me.blnEMailWieAusdruck.Text = "eMail Senden wie tatsächlichen Ausdruck behandeln"
        Me.blnEMailWieAusdruck.UseVisualStyleBackColor = True
        '
        'blnPDFWieAusdruck
        '
        Me.blnPDFWieAusdruck.AutoSize = True
        Me.blnPDFWieAusdruck.Location = New System.Drawing.Point(12, 19)
        Me.blnPDFWieAusdruck.Name = "blnPDFWieAusdruck"
        Me.blnPDFWieAusdruck.Size = New System.Drawing.Size(282, 17)
        Me.blnPDFWieAusdruck.TabIndex = 0
        Me.blnPDFWieAusdruck.Text = "PDF Erstellung wie tatsächlichen Ausdruck behandeln"
        Me.blnPDFWieAusdruck.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox4
        '
        Me.EvrovanGroupBox4.Controls.Add(Me.strFaxAbteilung)
        Me.EvrovanGroupBox4.Controls.Add(Me.strFaxFirmenbez)
        Me.EvrovanGroupBox4.Controls.Add(Me.strFaxAbsendername)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel6)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox4.Controls.Add(Me.blnFaxnummerInZwischenablage)
        Me.EvrovanGroupBox4.Location = New System.Drawing.Point(342, 192)
        Me.EvrovanGroupBox4.Name = "EvrovanGroupBox4"
        Me.EvrovanGroupBox4.Size = New System.Drawing.Size(341, 113)
        Me.EvrovanGroupBox4.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox4.TabIndex = 19
        Me.EvrovanGroupBox4.TabStop = False
        Me.EvrovanGroupBox4.Text = "Faxeinstellungen"
        '
        'strFaxAbteilung
        '
        Me.strFaxAbteilung.Location = New System.Drawing.Point(108, 86)
        Me.strFaxAbteilung.Name = "strFaxAbteilung"
        Me.strFaxAbteilung.Size = New System.Drawing.Size(186, 20)
        Me.strFaxAbteilung.EvrovanDataBoundAutoReplaceBlanks = False
        Me.strFaxAbteilung.TabIndex = 6
        Me.strFaxAbteilung.VorgabeDefaultValue = Nothing
        Me.strFaxAbteilung.VorgabeInfoText = Nothing
        Me.strFaxAbteilung.VorgabeKey = "DRKE_Fax_Senderdept"
        Me.strFaxAbteilung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Druckengine
        Me.strFaxAbteilung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'strFaxFirmenbez
        '
        Me.strFaxFirmenbez.Location = New System.Drawing.Point(108, 64)
        Me.strFaxFirmenbez.Name = "strFaxFirmenbez"
        Me.strFaxFirmenbez.Size = New System.Drawing.Size(186, 20)
        Me.strFaxFirmenbez.EvrovanDataBoundAutoReplaceBlanks = False
        Me.strFaxFirmenbez.TabIndex = 4
        Me.strFaxFirmenbez.VorgabeDefaultValue = Nothing
        Me.strFaxFirmenbez.VorgabeInfoText = Nothing
        Me.strFaxFirmenbez.VorgabeKey = "DRKE_Fax_Sendercompany"
        Me.strFaxFirmenbez.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Druckengine
        Me.strFaxFirmenbez.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'strFaxAbsendername
        '
        Me.strFaxAbsendername.Location = New System.Drawing.Point(108, 41)
        Me.strFaxAbsendername.Name = "strFaxAbsendername"
        Me.strFaxAbsendername.Size = New System.Drawing.Size(186, 20)
        Me.strFaxAbsendername.EvrovanDataBoundAutoReplaceBlanks = False
        Me.strFaxAbsendername.TabIndex = 2
        Me.strFaxAbsendername.VorgabeDefaultValue = ""
        Me.strFaxAbsendername.VorgabeInfoText = Nothing
        Me.strFaxAbsendername.VorgabeKey = "DRKE_Fax_Sendername"
        Me.strFaxAbsendername.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Druckengine
        Me.strFaxAbsendername.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Location = New System.Drawing.Point(9, 86)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(51, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 5
        Me.EvrovanLabel6.Text = "Abteilung"
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Location = New System.Drawing.Point(9, 65)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(58, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 3
        Me.EvrovanLabel5.Text = "Firmenbez."
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(9, 44)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(78, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 1
        Me.EvrovanLabel4.Text = "Absendername"
        '
        'blnFaxnummerInZwischenablage
        '
        Me.blnFaxnummerInZwischenablage.AutoSize = True
        Me.blnFaxnummerInZwischenablage.Location = New System.Drawing.Point(12, 19)
        Me.blnFaxnummerInZwischenablage.Name = "blnFaxnummerInZwischenablage"
        Me.blnFaxnummerInZwischenablage.Size = New System.Drawing.Size(226, 17)
        Me.blnFaxnummerInZwischenablage.TabIndex = 0
        Me.blnFaxnummerInZwischenablage.Text = "Faxnummer in Zwischenablage übertragen"
        Me.blnFaxnummerInZwischenablage.UseVisualStyleBackColor = True
        '
        'DebugOutput
        '
        Me.DebugOutput.BackColor = System.Drawing.SystemColors.Control
        Me.DebugOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DebugOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DebugOutput.FormattingEnabled = True
        Me.DebugOutput.Items.AddRange(New Object() {"keine Debug Ausgabe", "Debug in Fenster"})
        Me.DebugOutput.Location = New System.Drawing.Point(24, 443)
        Me.DebugOutput.Name = "DebugOutput"
        Me.DebugOutput.Size = New System.Drawing.Size(225, 21)
        Me.DebugOutput.TabIndex = 20
        '
        'EvrovanGroupBox5
        '
        Me.EvrovanGroupBox5.Controls.Add(Me.AlteFußzeilen)
        Me.EvrovanGroupBox5.Controls.Add(Me.AlteKopfzeilen)
        Me.EvrovanGroupBox5.Location = New System.Drawing.Point(342, 104)
        Me.EvrovanGroupBox5.Name = "EvrovanGroupBox5"
        Me.EvrovanGroupBox5.Size = New System.Drawing.Size(342, 67)
        Me.EvrovanGroupBox5.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox5.TabIndex = 19
        Me.EvrovanGroupBox5.TabStop = False
        Me.EvrovanGroupBox5.Text = "Projekt-/Regie Formulareinstellungen"
        '
        'AlteFußzeilen
        '
        Me.AlteFußzeilen.AutoSize = True
        Me.AlteFußzeilen.Location = New System.Drawing.Point(12, 42)
        Me.AlteFußzeilen.Name = "AlteFußzeilen"
        Me.AlteFußzeilen.Size = New System.Drawing.Size(315, 17)
        Me.AlteFußzeilen.TabIndex = 1
        Me.AlteFußzeilen.Text = "verwende Fußzeilen aus Datenbank (alte Formulargestaltung)"
        Me.AlteFußzeilen.UseVisualStyleBackColor = True
        '
        'AlteKopfzeilen
        '
        Me.AlteKopfzeilen.AutoSize = True
        Me.AlteKopfzeilen.Location = New System.Drawing.Point(12, 19)
        Me.AlteKopfzeilen.Name = "AlteKopfzeilen"
        Me.AlteKopfzeilen.Size = New System.Drawing.Size(302, 17)
        Me.AlteKopfzeilen.TabIndex = 0
        Me.AlteKopfzeilen.Text = "verwende Kopfzeilen aus Datenbank (alte Formgestaltung)"
        Me.AlteKopfzeilen.UseVisualStyleBackColor = True
        '
        'blnEMailPerShell
        '
        Me.blnEMailPerShell.AutoSize = True
        Me.blnEMailPerShell.Location = New System.Drawing.Point(24, 328)
        Me.blnEMailPerShell.Name = "blnEMailPerShell"
        Me.blnEMailPerShell.Size = New System.Drawing.Size(208, 17)
        Me.blnEMailPerShell.TabIndex = 0
        Me.blnEMailPerShell.Text = "eMail Client per Kommandozeilenaufruf"
        Me.blnEMailPerShell.UseVisualStyleBackColor = True
        '
        'frmEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 475)
        Me.Controls.Add(Me.blnEMailPerShell)
        Me.Controls.Add(Me.EvrovanGroupBox5)
        Me.Controls.Add(Me.DebugOutput)
        Me.Controls.Add(Me.EvrovanGroupBox4)
        Me.Controls.Add(Me.EvrovanGroupBox3)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanLabel3)
        Me.Controls.Add(Me.Programmverzeichnis)
        Me.Controls.Add(Me.strLokalerPfad)
        Me.Controls.Add(Me.strDatenPfad)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.DefaultZoomProzent)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.EingesetzteABDruckenDLL)
        Me.Controls.Add(Me.cmdSpeichern)
        Me.Controls.Add(Me.cmdZurück)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmEinstellungen"
        Me.Text = "Druckengine Einstellungen"
        CType(Me.DefaultZoomProzent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox3.PerformLayout()
        Me.EvrovanGroupBox4.ResumeLayout(False)
        Me.EvrovanGroupBox4.PerformLayout()
        Me.EvrovanGroupBox5.ResumeLayout(False)
        Me.EvrovanGroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdZurück As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents EingesetzteABDruckenDLL As Quatero.Controls.evrovanLabel
    Friend WithEvents DefaultZoomProzent As System.Windows.Forms.NumericUpDown
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents blnVermerkAufKopie As System.Windows.Forms.CheckBox
    Friend WithEvents blnFalzstriche As System.Windows.Forms.CheckBox
    Friend WithEvents blnEinheitInExtraFeld As System.Windows.Forms.CheckBox
    Friend WithEvents blnUserVarsAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents strDatenPfad As Quatero.Controls.evrovanLabel
    Friend WithEvents strLokalerPfad As Quatero.Controls.evrovanLabel
    Friend WithEvents Programmverzeichnis As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents ThunderBirdEXE As Quatero.Controls.evrovanFileSelectionTextBox
    Friend WithEvents blnThunderbird As System.Windows.Forms.RadioButton
    Friend WithEvents blnOutlook As System.Windows.Forms.RadioButton
    Friend WithEvents blnMailÜberMAPI As System.Windows.Forms.RadioButton
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents blnEMailWieAusdruck As System.Windows.Forms.CheckBox
    Friend WithEvents blnPDFWieAusdruck As System.Windows.Forms.CheckBox
    Friend WithEvents EvrovanGroupBox4 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents blnFaxnummerInZwischenablage As System.Windows.Forms.CheckBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents strFaxAbteilung As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents strFaxFirmenbez As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents strFaxAbsendername As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents blnBenutzerSchachtsteuerung As System.Windows.Forms.CheckBox
    Friend WithEvents DebugOutput As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanGroupBox5 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents AlteFußzeilen As System.Windows.Forms.CheckBox
    Friend WithEvents AlteKopfzeilen As System.Windows.Forms.CheckBox
    Friend WithEvents LLFitToPage As System.Windows.Forms.CheckBox
    Friend WithEvents blnEMailPerShell As System.Windows.Forms.CheckBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents strZUGFeRD As System.Windows.Forms.TextBox
    Friend WithEvents blnCombit As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCombitOptionen As System.Windows.Forms.Button
    Friend WithEvents cmdCombitMAPI As System.Windows.Forms.Button
End Class
