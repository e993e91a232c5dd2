''' <summary>
''' Checks the stored access credentials for several bibliographic services and writes one success
''' or failure line per service into list_info. TestAlleZugangsdaten creates one API object per
''' service. Five are tested by opening and closing a connection through clsBaseBibliographieAPI,
''' and two by passing the user name and password from ObjectHandler.Grunddaten. AddEntry appends
''' and selects each line and repaints, so progress stays visible while the checks run one after
''' another.
''' </summary>
Public Class TestZugang

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Testet alle Zugangsdaten die LocalDBInterface zur Verfügung stellt.
    ''' Für jeden Zugang wird ein Status in der Liste ausgegeben
    ''' </summary>
    ''' <remarks>Testet Zugänge:
    ''' - KNV
    ''' - Könemann
    ''' - VLB
    ''' - Bratavan
    ''' - Libras
    ''' - ZVAB
    ''' - Umbreit
    ''' </remarks>
    Public Sub TestAlleZugangsdaten()
        AddEntry("Die Zugangsdaten werden gestetet, bitte warten...")
        Me.AddEntry(" ")
        ' Repaints before the blocking tests start, so the wait message appears first.
        Me.list_info.Update()
        Dim objKNVTest As New clsKNVAPI
        ' Könemann and Bratavan share clsBratavanApi; only the constructor flag tells them apart.
        Dim objKönnemanTest As New clsBratavanApi(True)
        Dim objVLBTest As New clsVLBAPI
        ' The stored ZVAB region is cast to AbeBooksRegion for the AbeBooks client.
        Dim objZVABTest As New clsAbeBooksAPI(CType(ObjectHandler.Grunddaten.ZVABZugang.Region, AbeBooksRegion))
        Dim objBratavanTest As New clsBratavanApi(False)
        Dim objLibrasTest As New clsLibrasAPI
        Dim objUmbreitTest As New clsUmbreitAPI


        Me.TestViaWSDL(objKNVTest, "KNV")
        Me.TestViaWSDL(objKönnemanTest, "Könemann")
        Me.TestViaWSDL(objVLBTest, "VLB")
        Me.TestViaWSDL(objBratavanTest, "Bratavan")
        Me.TestViaWSDL(objLibrasTest, "Libras")
        Me.testViaURL(objZVABTest, ObjectHandler.Grunddaten.ZVABZugang.propBenutzer, ObjectHandler.Grunddaten.ZVABZugang.propPassword, "ZVAB")
        Me.testViaURL(objUmbreitTest, ObjectHandler.Grunddaten.UmbreitZugang.propBenutzer, ObjectHandler.Grunddaten.UmbreitZugang.propPassword, "Umbreit")
        objKNVTest = Nothing
        objKönnemanTest = Nothing
        objVLBTest = Nothing
        objZVABTest = Nothing
        objBratavanTest = Nothing
        objLibrasTest = Nothing
        objUmbreitTest = Nothing
    End Sub

    Private Sub testViaURL(ByVal tmp As Object, ByVal benutzername As String, ByVal passwort As String, ByVal Bezeichnung As String)

        Dim blnStatusUmbreit As Boolean
        ' This is a late-bound call on Object, so tmp must provide TestZugangsdaten(String,
        ' String) returning Boolean, or the call fails at run time.
        blnStatusUmbreit = tmp.TestZugangsdaten(benutzername, passwort)
        If blnStatusUmbreit = True Then
            AddEntry("Verbindungstest " + Bezeichnung + ": erfolgreich")
        Else
            AddEntry("Verbindungstest " + Bezeichnung + ": fehlgeschlagen")
        End If
        Me.list_info.Update()
        tmp = Nothing
    End Sub

    Public Sub TestViaWSDL(ByVal tmp As Object, ByVal Bezeichnung As String)
        ' If tmp does not derive from clsBaseBibliographieAPI, this cast throws. When it succeeds,
        ' CloseDatabase runs after the result line in both branches.
        If CType(tmp, clsBaseBibliographieAPI).OpenDatabase() = True Then
            AddEntry("Verbindungstest " + Bezeichnung + ": erfolgreich")
        Else
            AddEntry("Verbindungstest " + Bezeichnung + ": fehlgeschlagen")
        End If
        Me.list_info.Update()
        CType(tmp, clsBaseBibliographieAPI).CloseDatabase()
    End Sub

    Private Sub TestZugang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub AddEntry(ByVal strText As String)
        Me.list_info.Items.Add(strText)
        ' Selecting the last item scrolls the list to the newest entry.
        Me.list_info.SelectedIndex = Me.list_info.Items.Count - 1
        Me.list_info.Select()
        Me.Update()
        Me.list_info.Update()
    End Sub

End Class
