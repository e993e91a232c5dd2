''' <summary>
''' Prints project-order evaluations. It publishes list caption, sort text, selection text and the
''' order key as print variables, along with the base variables, four address variable groups and
''' the order header variables. In design mode, missing address providers are created on the fly and
''' the header variables come from a shared design method. In print mode, the providers and
''' AuftragKopfdaten must already exist; they are set by the richer constructors or by DatenLaden.
''' The nested clsDesignVars builds the designer's variable list from address providers that have an
''' empty order key.
''' </summary>
Public Class clsBaseProjekauftragAuswertung : Inherits clsBaseLLDatenProvider

    Public Property ProgID As String
    Public Property AuftragNr As String
    Public Property AuftragStatus As Integer
    Public Property SonstKey As String
    Public Property Listenbezeichnung As String
    Public Property Sortierung As String
    Public Property Auswahlkriterien As String

    Public Property AuftragKopfdaten As Quatero.Projektauftrag.Datenzugriff.clsProjektauftrag

    Public Shared Sub CreateFormulartyp(ByVal Con As System.Data.SqlClient.SqlConnection)

    End Sub

    ''' <summary>
    ''' These stay Nothing until a constructor or DatenLaden assigns them. Print mode dereferences
    ''' all four without checking.
    ''' </summary>
    Private Property objAdr1 As clsProjektauftragAdresse1LLProvider
    Private Property objAdr2 As clsProjektauftragAdresse2LLProvider
    Private Property objAdr3 As clsProjektauftragAdresse3LLProvider
    Private Property objAdr4 As clsProjektauftragAdresse4LLProvider

    Public Overrides Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As quatero.Druckengine.Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)
        DatenEmpfänger.SetVariable("Listenbezeichnung", Listenbezeichnung, "", True, True)
        DatenEmpfänger.SetVariable("Sortierung", Sortierung, "", True, True)
        DatenEmpfänger.SetVariable("Auswahlkriterien", Auswahlkriterien, "", True, True)

        MyBase.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)
        ' In design mode, the provider for Adresse1 is created once and kept in objAdr1 for later
        ' calls. The providers for Adresse2 to Adresse4 are set back to Nothing right after use,
        ' so they are rebuilt on each call.
        If DesignModus Then
            If objAdr1 Is Nothing Then
                objAdr1 = New clsProjektauftragAdresse1LLProvider()
                objAdr1.DruckVariablenDefinieren("Adresse1", DatenEmpfänger, DesignModus, False)
            Else
                objAdr1.DruckVariablenDefinieren("Adresse1", DatenEmpfänger, DesignModus, False)
            End If


            If objAdr2 Is Nothing Then
                objAdr2 = New clsProjektauftragAdresse2LLProvider()
                objAdr2.DruckVariablenDefinieren("Adresse2", DatenEmpfänger, DesignModus, False)
                objAdr2 = Nothing
            Else
                objAdr2.DruckVariablenDefinieren("Adresse2", DatenEmpfänger, DesignModus, False)
            End If

            If objAdr3 Is Nothing Then
                objAdr3 = New clsProjektauftragAdresse3LLProvider()
                objAdr3.DruckVariablenDefinieren("Adresse3", DatenEmpfänger, DesignModus, False)
                objAdr3 = Nothing
            Else
                objAdr3.DruckVariablenDefinieren("Adresse3", DatenEmpfänger, DesignModus, False)
            End If

            If objAdr4 Is Nothing Then
                objAdr4 = New clsProjektauftragAdresse4LLProvider()
                objAdr4.DruckVariablenDefinieren("Adresse4", DatenEmpfänger, DesignModus, False)
                objAdr4 = Nothing
            Else
                objAdr4.DruckVariablenDefinieren("Adresse4", DatenEmpfänger, DesignModus, False)
            End If

            ' Defines the header variables under the prefix "Vorgang" through a shared method, so
            ' no loaded order instance is needed.
            Quatero.Projektauftrag.Datenzugriff.clsProjektauftrag.DruckVariablenDefinierenDesign("Vorgang", DatenEmpfänger)
        Else
            ' This needs all four providers and AuftragKopfdaten to be non-null. After New(),
            ' New(FormNr, VorlageNr) or a Nothing AProjektauftrag, these calls raise a
            ' NullReferenceException.
            objAdr1.DruckVariablenDefinieren("Adresse1", DatenEmpfänger, DesignModus, False)
            objAdr2.DruckVariablenDefinieren("Adresse2", DatenEmpfänger, DesignModus, False)
            objAdr3.DruckVariablenDefinieren("Adresse3", DatenEmpfänger, DesignModus, False)
            objAdr4.DruckVariablenDefinieren("Adresse4", DatenEmpfänger, DesignModus, False)
            AuftragKopfdaten.DruckVariablenDefinieren(DatenEmpfänger, DesignModus, AuftragStatus, SonstKey)

        End If

        DatenEmpfänger.SetVariable("ProgID", ProgID, "", False, False)
        DatenEmpfänger.SetVariable("AuftragNr", AuftragNr, "", True, True)
        DatenEmpfänger.SetVariable("AuftragStatus", AuftragStatus, "", True, True)
        DatenEmpfänger.SetVariable("SonstKey", SonstKey, "", True, True)

    End Sub

    ''' <summary>
    ''' Only the base is set up here. The address providers and header stay Nothing, so this
    ''' instance can only define variables in design mode.
    ''' </summary>
    Public Sub New(ByVal FormNr As Integer, ByVal VorlageNr As Integer)

        MyBase.New(FormNr, VorlageNr)

    End Sub

    ''' <summary>
    ''' Loads the order data first, then replaces DesignData with the nested clsDesignVars and fills
    ''' it for the given form and template.
    ''' </summary>
    Public Sub New(ByVal FormNr As Integer, ByVal VorlageNr As Integer, ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal Bezeichnung As String)

        MyBase.New(FormNr, VorlageNr, Nothing, Nothing, Bezeichnung)
        DatenLaden(AuftragNr, AuftragStatus, SonstKey)

        DesignData = New clsDesignVars()
        DesignData.LoadFormtyp(FormNr, VorlageNr)
    End Sub

    ''' <summary>
    ''' Creates an empty header object and four providers that carry only their prefix and no order
    ''' key.
    ''' </summary>
    Public Sub New(ByVal FormNr As Integer, ByVal VorlageNr As Integer, ByVal ProgID As String, ByVal Bezeichnung As String)
        MyBase.New(FormNr, VorlageNr, Nothing, Nothing, Bezeichnung)
        AuftragKopfdaten = New Quatero.Projektauftrag.Datenzugriff.clsProjektauftrag
        objAdr1 = New clsProjektauftragAdresse1LLProvider("Adresse1")
        objAdr2 = New clsProjektauftragAdresse2LLProvider("Adresse2")
        objAdr3 = New clsProjektauftragAdresse3LLProvider("Adresse3")
        objAdr4 = New clsProjektauftragAdresse4LLProvider("Adresse4")
    End Sub

    ''' <summary>
    ''' When AProjektauftrag is Nothing, nothing is assigned. Otherwise the providers take their key
    ''' from the passed order. The AuftragNr, AuftragStatus and SonstKey properties of this class
    ''' are not set here, so they keep their defaults (Nothing, 0, Nothing).
    ''' </summary>
    Public Sub New(ByVal FormNr As Integer, ByVal VorlageNr As Integer, ByVal Bezeichnung As String, ByVal AProjektauftrag As Quatero.Projektauftrag.Datenzugriff.clsProjektauftrag)

        MyBase.New(FormNr, VorlageNr, Nothing, Nothing, Bezeichnung)

        If Not AProjektauftrag Is Nothing Then
            AuftragKopfdaten = AProjektauftrag
            objAdr1 = New clsProjektauftragAdresse1LLProvider(AProjektauftrag.AuftragNr, AProjektauftrag.AuftragStatus, AProjektauftrag.SonstKey, "Adresse1")
            objAdr2 = New clsProjektauftragAdresse2LLProvider(AProjektauftrag.AuftragNr, AProjektauftrag.AuftragStatus, AProjektauftrag.SonstKey, "Adresse2")
            objAdr3 = New clsProjektauftragAdresse3LLProvider(AProjektauftrag.AuftragNr, AProjektauftrag.AuftragStatus, AProjektauftrag.SonstKey, "Adresse3")
            objAdr4 = New clsProjektauftragAdresse4LLProvider(AProjektauftrag.AuftragNr, AProjektauftrag.AuftragStatus, AProjektauftrag.SonstKey, "Adresse4")
        End If
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Each call replaces the key, all four address providers and the header object, so a second
    ''' call switches the instance to another order.
    ''' </summary>
    Public Sub DatenLaden(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String)

        Me.AuftragNr = AuftragNr
        Me.AuftragStatus = AuftragStatus
        Me.SonstKey = SonstKey

        ProgID = ProgID

        objAdr1 = New clsProjektauftragAdresse1LLProvider(AuftragNr, AuftragStatus, SonstKey, "Adresse1")
        objAdr2 = New clsProjektauftragAdresse2LLProvider(AuftragNr, AuftragStatus, SonstKey, "Adresse2")
        objAdr3 = New clsProjektauftragAdresse3LLProvider(AuftragNr, AuftragStatus, SonstKey, "Adresse3")
        objAdr4 = New clsProjektauftragAdresse4LLProvider(AuftragNr, AuftragStatus, SonstKey, "Adresse4")
        AuftragKopfdaten = New Quatero.Projektauftrag.Datenzugriff.clsProjektauftrag
        ' The header gets its own new connection before SetAuftragDaten loads the order with the
        ' stored key.
        AuftragKopfdaten.Connection = Quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu
        AuftragKopfdaten.SetAuftragDaten(Me.AuftragNr, Me.AuftragStatus, Me.SonstKey)


    End Sub

    ''' <summary>
    ''' Each LoadFormtyp call starts from fresh, empty stores and fills only DataVariablen with the
    ''' four address groups. DataFelder and DataVariablenFaxnummern stay empty, FormNr and VorlageNr
    ''' are not read, and the result is always True.
    ''' </summary>
    Private Class clsDesignVars : Inherits clsFormulartypDesignVarsFields

        Public Overrides Function LoadFormtyp(ByVal FormNr As evrovanFormularTyp, ByVal VorlageNr As Integer) As Boolean
            DataVariablen = New clsFormulartypDesignVarsFields.LLFeldSpeicher()
            DataFelder = New clsFormulartypDesignVarsFields.LLFeldSpeicher()
            DataVariablenFaxnummern = New clsFormulartypDesignVarsFields.LLFeldSpeicher()

            Dim objAdr1 As New clsProjektauftragAdresse1LLProvider("", 0, "", "Adresse1")
            Dim objAdr2 As New clsProjektauftragAdresse2LLProvider("", 0, "", "Adresse2")
            Dim objAdr3 As New clsProjektauftragAdresse3LLProvider("", 0, "", "Adresse3")
            Dim objAdr4 As New clsProjektauftragAdresse4LLProvider("", 0, "", "Adresse4")

            objAdr1.DruckVariablenDefinieren("Adresse1", DataVariablen, True, False)
            objAdr2.DruckVariablenDefinieren("Adresse2", DataVariablen, True, False)
            objAdr3.DruckVariablenDefinieren("Adresse3", DataVariablen, True, False)
            objAdr4.DruckVariablenDefinieren("Adresse4", DataVariablen, True, False)


            Return True
        End Function

    End Class

End Class
