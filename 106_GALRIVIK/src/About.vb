Imports System.Reflection
Imports System.IO
Imports ObjectHandler
Imports System.Math
Imports combit.ListLabel25

Public Class About
    ''' <summary>
    ''' Only created on load when regData.xml is absent and the program is not registered, to get
    ''' the remaining demo days.
    ''' </summary>
    Dim objDemo As clsDemo
    Private Sub About_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim myAssembly As AssemblyName
        Dim myAssembly2 As Assembly
        myAssembly = Assembly.GetExecutingAssembly.GetName

        Dim _assemblyDescriptionAttribute As Reflection.AssemblyDescriptionAttribute

        'Versions-Informationen aus Projekt->add<ASSEMBLY..>->Assembly Information auslesen
        myAssembly2 = System.Reflection.Assembly.GetExecutingAssembly()
        ' Takes the first matching attribute; if the assembly has no description attribute, the
        ' empty array makes the (0) index throw.
        _assemblyDescriptionAttribute = _
            CType(myAssembly2.GetCustomAttributes(GetType(Reflection.AssemblyDescriptionAttribute), _
                                                  False)(0), Reflection.AssemblyDescriptionAttribute)

        lblCompany.Text = "Firma:   " & _
          Application.CompanyName
        lblVersion.Text = "Version: " & _
          Application.ProductVersion & " - " & _assemblyDescriptionAttribute.Description
        Dim _assemblyCopyrightAttribute As Reflection.AssemblyCopyrightAttribute

        'Versions-Informationen aud Projekt->add<ASSEMBLY..>->Assembly Information auslesen
        'custom attributes get copyright
        myAssembly2 = System.Reflection.Assembly.GetExecutingAssembly()
        _assemblyCopyrightAttribute = _
                CType(myAssembly2.GetCustomAttributes(GetType(Reflection.AssemblyCopyrightAttribute), _
                            False)(0), Reflection.AssemblyCopyrightAttribute)

        If Year(Now) > 2015 Then
            lblCopyright.Text = _assemblyCopyrightAttribute.Copyright.ToString & " - " & Year(Now).ToString
        Else
            lblCopyright.Text = _assemblyCopyrightAttribute.Copyright.ToString & " - 2015"
        End If

        ' Online registration data is used only when regData.xml exists. Otherwise the username
        ' label is hidden and the local flag or demo countdown decides the text.
        If File.Exists(Application.StartupPath & "\regData.xml") Then

            If GlobaleVariablen.online_isRegistered Then
                lbl_RegOrDem.Text = "Vollversion Registriert auf " & GlobaleVariablen.RegDataOnline.EMail_Adresse
                lbl_Username.Text = "Registriert auf Firma: " & GlobaleVariablen.RegDataOnline.Firmenname
            Else
                lbl_RegOrDem.Text = "Demo Version läuft in " & GlobaleVariablen.online_DaysLeft & " Tagen ab"
                lbl_Username.Text = "Registriert auf Firma: " & GlobaleVariablen.RegDataOnline.Firmenname
            End If

        Else
            lbl_Username.Visible = False
            If GlobaleVariablen.isRegistred Then

                lbl_RegOrDem.Text = "Registrierte Version"
            Else
                objDemo = New clsDemo
                lbl_RegOrDem.Text = "Demo Version läuft in " & objDemo.getDemoExpirationInDays & " Tagen ab"
            End If

        End If

        ' The customer ID label stays in its designer state unless an online customer ID is set.
        If GlobaleVariablen.Online_KundenID <> "" Then
            lbl_KundenID.Text = "Kunden ID: " & GlobaleVariablen.Online_KundenID
            lbl_KundenID.Visible = True
        End If

        ' The WaitHandler display runs only while a debugger is attached.
        If Debugger.IsAttached Then
            test()
        End If


    End Sub

    Private Sub test()
        WaitHandler.show(Me)
    End Sub

    Private Sub cmd_Exit_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Exit.Click
        Me.Close()
    End Sub

    Private Sub About_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Handles double-clicks on both registration labels. The session logout runs before
    ''' regData.xml is deleted, while RegDataOnline is still populated. Afterwards the demo check is
    ''' rerun and the stored customer number and listing flag are cleared.
    ''' </summary>
    Private Sub lbl_Username_Click(sender As System.Object, e As System.EventArgs) Handles lbl_Username.DoubleClick, lbl_RegOrDem.DoubleClick
        Dim objUtils As New clsUtils
        Dim msgResult As Integer
        msgResult = objUtils.showMessageYesNo("Wollen Sie die Registrierungsdaten wirklich ändern? Die alten Registrierungsdaten werden dabei aus dem System entfernt.", "Registrierung", "Daten ändern", "Daten nicht ändern", MessageBoxStyle.Standard)

        ' Only a Yes answer changes anything; any other result leaves registration untouched.
        If msgResult = DialogResult.Yes Then
            Grunddaten.doSessionLogout(GlobaleVariablen.RegDataOnline, objUtils)
            If File.Exists(Application.StartupPath & "\regData.xml") Then
                File.Delete(Application.StartupPath & "\regData.xml")
            End If

            Grunddaten.checkDemoV2()
            Grunddaten.BelletraZugang.RegistrierteKundenNr = ""
            Grunddaten.BelletraZugang.AngeboteGesucheEinstellenAktiv = False

        End If

    End Sub

    Private Sub pic_dorderel_Click(sender As System.Object, e As System.EventArgs) Handles pic_dorderel.Click
        ' Hands the address to the shell, which opens it in the default browser.
        System.Diagnostics.Process.Start("http://www.partner.example")
    End Sub

    Private Sub pic_GALRIVIK_Click(sender As System.Object, e As System.EventArgs) Handles pic_GALRIVIK.Click
        System.Diagnostics.Process.Start("http://www.product.example")
    End Sub

  
End Class
