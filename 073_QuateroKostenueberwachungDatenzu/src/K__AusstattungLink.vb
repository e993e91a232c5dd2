' Links an equipment record to a cost-monitoring booking in the table
' Projekt_KST_AusstattungVerknüpfung, keyed by address group, address number and equipment number.
' The short constructor works out the address number itself. It finds the KD_Baum node whose Typ
' is Beschreibung and whose ObjektID is the equipment number, then climbs ParentID until it
' reaches a node of Typ Adresse and takes that node's ObjektID. Both constructors register all
' three keys as foreign keys and switch off automatic adjustment of existing bookings.
Option Compare Text

Public Class KÜ_AusstattungLink
    Inherits KostenüberwachungBuchungslink

    ''' <summary>
    ''' Values of the Typ column in KD_Baum; this class uses only Adresse and Beschreibung.
    ''' </summary>
    Private Const ObjectTyp_Adresse = 1
    Private Const ObjectTyp_Beschreibung = 2
    Private Const ObjectTyp_Meßwerte = 3
    Private Const ObjectTyp_Fälligkeiten = 4
    Private Const ObjectTyp_Vertrag = 5
    Private Const ObjectTyp_Positionen = 6
    Private Const ObjectTyp_Hyperlinks = 7
    Private Const ObjectTyp_Checkliste = 8
    Private Const ObjectTyp_Bilder = 9
    Private Const ObjectTyp_individuelleCheckliste = 10

    ''' <summary>
    ''' Runs one query per tree level, following ParentID until the current node's Typ equals
    ''' ObjectTyp_Adresse. Example: node 40 with parent 12, where node 12 has Typ 1 and ObjektID 7,
    ''' yields AdrNr 7 after two queries.
    ''' </summary>
    Private Sub kd_sql_GetAdresseFromBaumID_sql(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal BaumID As Integer, ByRef AdrNr As Integer)
        Dim objAnlagen As DataSet
        Dim intBaumID As Integer

        intBaumID = BaumID

        '------------ Datensätze über den Baum suchen ---------------------
        Do
            objAnlagen = KostenüberwachungDatenzugriff.OpenDataset("SELECT ParentID, Typ, ObjektID FROM KD_Baum WHERE BaumID=" & intBaumID, Con)
            If objAnlagen.Tables(0).Rows.Count > 0 Then
                If objAnlagen.Tables(0).Rows(0)("Typ") = ObjectTyp_Adresse Then Exit Do
            End If
            intBaumID = objAnlagen.Tables(0).Rows(0)("ParentID")
        Loop

        '---------- jetzt haben wir den übergeordneten Adressknoten gefunden, liefern die AdressNummer
        AdrNr = objAnlagen.Tables(0).Rows(0)("ObjektID")
    End Sub
    ''' <summary>
    ''' Returns the BaumID of the first matching KD_Baum row, or 0 when no row matches.
    ''' </summary>
    Private Function kd_sql_GetBaumIDFromObjektID(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal Typ As Integer, ByVal ObjektID As Integer) As Integer
        Dim objBaum As DataSet

        objBaum = KostenüberwachungDatenzugriff.OpenDataset("SELECT BaumID FROM KD_Baum WHERE Typ=" & Typ & " AND ObjektID=" & ObjektID, Con)
        If objBaum.Tables(0).Rows.Count > 0 Then
            Return objBaum.Tables(0).Rows(0)("BaumID")
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Finds the equipment's tree node first, then its nearest Adresse ancestor; the function's own
    ''' return value is passed ByRef as AdrNr.
    ''' </summary>
    Private Function kd_sql_GetAdrNrFromAnlageID(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal AnlageID As Long) As Long
        Dim BaumID As Integer
        BaumID = kd_sql_GetBaumIDFromObjektID(Con, ObjectTyp_Beschreibung, AnlageID)

        Call kd_sql_GetAdresseFromBaumID_sql(Con, BaumID, kd_sql_GetAdrNrFromAnlageID)

    End Function

    ''' <summary>
    ''' The caller supplies the address keys, so no tree lookup is made.
    ''' </summary>
    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal AdrGruppe As Byte, ByVal AdrNummer As Integer, ByVal AusstattungNr As Integer)
        MyBase.New(Con)
        Me.LinkTabelle = "Projekt_KST_AusstattungVerknüpfung"
        BestehendeBuchungAutomatischAnpassen = False

        SetLinkFeld(New SqlClient.SqlParameter("AdrGruppe", SqlDbType.TinyInt), AdrGruppe, True)
        SetLinkFeld(New SqlClient.SqlParameter("AdrNummer", SqlDbType.Int), AdrNummer, True)
        SetLinkFeld(New SqlClient.SqlParameter("Ausstattung", SqlDbType.Int), AusstattungNr, True)
    End Sub

    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal AusstattungNr As Integer)
        MyBase.New(Con)
        BestehendeBuchungAutomatischAnpassen = False

        Me.LinkTabelle = "Projekt_KST_AusstattungVerknüpfung"

        Dim AdrNr As Integer
        AdrNr = kd_sql_GetAdrNrFromAnlageID(Con, AusstattungNr)

        ' AdrGruppe is fixed at 1 here, while AdrNummer comes from the tree walk.
        SetLinkFeld(New SqlClient.SqlParameter("AdrGruppe", SqlDbType.TinyInt), 1, True)
        SetLinkFeld(New SqlClient.SqlParameter("AdrNummer", SqlDbType.Int), AdrNr, True)
        SetLinkFeld(New SqlClient.SqlParameter("Ausstattung", SqlDbType.Int), AusstattungNr, True)
    End Sub

End Class
