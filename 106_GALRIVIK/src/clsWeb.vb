''' <summary>
''' Opens web pages either inside the application or in the system's default browser. Each show
''' method passes a fixed address to showWebsite; the two login variants append user and account
''' values read from ObjectHandler.Grunddaten at call time, so settings changes take effect on the
''' next call. When openViaBrowser is False, showWebsite creates an frmWeb, positions it relative to
''' the parent form through the clsUtils helper and shows it; otherwise it hands the address to
''' Process.Start. The constructor without a form falls back to ObjectHandler.MainForm as parent,
''' which must exist before construction.
''' </summary>
Public Class clsWeb
    Private objParent As Form
    Private objUtil As clsUtils

    Public Sub New(ByVal ParentForm As Form, ByVal util As clsUtils)
        objParent = ParentForm
        objUtil = util
    End Sub

    Public Sub New(ByVal util As clsUtils)
        objParent = ObjectHandler.MainForm
        objUtil = util
    End Sub

    Public Sub showKOEWebsite()
        showWebsite("http://www.koenemann-bs.de/")
    End Sub

    Public Sub showKOEConnect()
        showWebsite("https://connect.koenemann-bs.de/home/home.jsf?loginuser=" & ObjectHandler.Grunddaten.KOEZugang.ConnectBenutzer & "&loginvd=2" & ObjectHandler.Grunddaten.KOEZugang.ConnectVKN, True)
    End Sub

    Public Sub showBratavanWebsite()
        showWebsite("http://www.home.bratavan.de/")
    End Sub
    Public Sub showBratavanConnect()
        showWebsite("https://www.librinet.de/connect/common/login.jsf?loginuser=" & ObjectHandler.Grunddaten.BratavanZugang.ConnectBenutzer & "&loginvd=" & ObjectHandler.Grunddaten.BratavanZugang.ConnectVKN, True)
    End Sub
    Public Sub showVLBWebsite()
        showWebsite("http://www.vlb.de/")
    End Sub

    Public Sub showUmbreitWebsite()
        showWebsite("http://www.umbreit.de/")
    End Sub

    Public Sub showUbitWeb()
        showWebsite("http://www.ubitweb5.de/", True)
    End Sub

    Public Sub showPCBIS()
        showWebsite("https://www.pcbis.de/", True)
    End Sub
    Public Sub showKNVWebsite()
        showWebsite("http://www.knv.de/_content/page_2229_de.htm")
    End Sub

    Public Sub showEdelweissWebsite()
        showWebsite("http://www.edelweiss-de.com", True)
    End Sub

    Public Sub showWebsite(ByVal URL As String, Optional ByVal openViaBrowser As Boolean = False)
        If openViaBrowser = False Then
            Dim frm As New frmWeb(URL, False)
            objUtil.setlocation(frm, objParent)
            frm.Show(2, 3)
        Else
            System.Diagnostics.Process.Start(URL)
        End If
    End Sub

End Class
