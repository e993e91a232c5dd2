' Wraps order header rows for display and loads filtered lists of them.
' clsDaten_BestellKopf_Anzeige_Row adds read-only values derived from a BestellKopfRow: the
' discount as a percentage, the dealer name looked up by HKZ, the origin parsed from BestellInfo,
' and enum names. clsDaten_BestellKopf_Anzeige holds the search criteria as public properties.
' Each Get_ method queries with those criteria, clears the single ObservableCollection and refills
' it with one wrapper per returned row. The query helpers write "*" back into empty criteria and
' show errors in a message box instead of throwing.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Vorgabewerte


Public Class clsDaten_BestellKopf_Anzeige_Row
    Inherits clsDaten_BestellKopf_Row_Definition

    Public ReadOnly Property Skonto_Anzeige() As Double
        Get
            ' Skonto is kept as a fraction (the net amount below multiplies by 1 - Skonto), so a
            ' stored 0.03 displays as 3.
            Return UtilDouble.NZ(Row.Skonto) * 100
        End Get
    End Property


    Public ReadOnly Property HKZ_Name() As String
        Get
            ' An empty HKZ skips the database lookup entirely and shows "n.v.".
            If Not UtilString.IsStringLeer(Row.HKZ) Then
                ' Doubling single quotes keeps an HKZ such as O'Neil inside the SQL string
                ' literal. A dealer that is not found comes back through UtilString.NZ.
                Return UtilString.NZ(SqlConnector.DLookUp("Name", "Händler", "Nummer='" & Row.HKZ.Replace("'", "''") & "'"))
            Else
                Return "n.v."
            End If
        End Get
    End Property


    Public ReadOnly Property Projekt_Vorgang_Text() As String
        Get
            If Not UtilString.IsStringLeer(Row.BestellInfo) Then
                ' BestellInfo holds a two-letter origin prefix, one separator character and the
                ' reference number. For example, "AB 4711" yields "4711" and "RG 0815" yields
                ' "0815".
                If UtilString.Left(Row.BestellInfo, 2) = "AB" OrElse UtilString.Left(Row.BestellInfo, 2) = "RG" Then
                    Return Row.BestellInfo.Substring(3)
                Else
                    Return String.Empty
                End If
            Else
                Return String.Empty
            End If
        End Get
    End Property


    Public ReadOnly Property DatenVon_Text() As String
        Get
            If Not UtilString.IsStringLeer(Row.BestellInfo) Then
                ' Uses the same prefixes as Projekt_Vorgang_Text: "AB" means project, "RG" means
                ' Regie, and anything else, including an empty value, counts as free.
                If UtilString.Left(Row.BestellInfo, 2) = "AB" Then
                    Return "Projekt"
                ElseIf UtilString.Left(Row.BestellInfo, 2) = "RG" Then
                    Return "Regie"
                Else
                    Return "Frei"
                End If
            Else
                Return "Frei"
            End If
        End Get
    End Property


    Public ReadOnly Property BestellBetragNettoSkonto() As Double
        Get
            ' Starts at 0, so a row without an order amount reports 0.
            BestellBetragNettoSkonto = 0
            If Not UtilDouble.NumLeer(Row.BestellBetrag) Then
                BestellBetragNettoSkonto = Row.BestellBetrag
                ' The discounted amount is rounded to two decimals. For example, 1000 with Skonto
                ' 0.03 gives 1000 * 0.97 = 970.00.
                If Not UtilDouble.NZ(Row.Skonto) Then BestellBetragNettoSkonto = UtilDouble.SetNachkomma(BestellBetragNettoSkonto * (1 - UtilDouble.NZ(Row.Skonto, 0)), 2)
            Else

            End If

        End Get

    End Property

    Public ReadOnly Property Art_Text() As String
        Get
            ' Casts the stored number to eArt and turns underscores in the member name into spaces
            ' for display. A number with no matching member prints as its digits.
            Return CType(UtilInt.NZ(Row.Art), eArt).ToString().Replace("_", " ")
        End Get
    End Property

    Public ReadOnly Property LieferAnschrift_Text() As String
        Get
            ' Joins the delivery name, street, postcode and town with commas, including a trailing
            ' comma. Empty parts still leave their comma.
            Return UtilString.NZ(Row.L_Name1) & "," & UtilString.NZ(Row.L_Strasse) & "," & UtilString.NZ(Row.L_PLZ) & "," & UtilString.NZ(Row.L_Ort) & ","
        End Get
    End Property

    Public ReadOnly Property BestellStatus_Text() As String
        Get
            Return CType(UtilInt.NZ(Row.BestellStatus), eBearbeitungsStatus).ToString().Replace("_", " ")
        End Get
    End Property


    Public Sub New(r As BestellKopf.BestellKopfRow)
        ' Passes the row to the base class and also sets Row here, because every display property
        ' reads from Row.
        MyBase.New(r)
        Me.Row = r
    End Sub

    Public Sub New()
        ' Leaves Row as Nothing, so the display properties can only be read after a row has been
        ' assigned.
        Me.New(Nothing)
    End Sub
End Class

Public Class clsDaten_BestellKopf_Anzeige
    Inherits clsDaten_BestellKopf

    ''' <summary>
    ''' Created once in the constructor and never replaced. The load methods only clear and refill
    ''' it, so anything bound to Rows keeps the same collection instance.
    ''' </summary>
    Private objCol As System.Collections.ObjectModel.ObservableCollection(Of clsDaten_BestellKopf_Anzeige_Row)

    Public Property MitEk() As Boolean
    Public Property SuchBegriff() As String
    Public Property MitDatum() As Boolean
    Public Property VonDatum() As DateTime
    Public Property BisDatum() As DateTime
    Public Property BestellStatus() As Vorgabewerte.eBearbeitungsStatus
    Public Property BestellInfo() As String
    Public Property Von_VorgangNummer() As String
    Public Property Bis_VorgangNummer() As String
    Public Property Von_Lieferant_HKZ() As String
    Public Property Bis_Lieferant_HKZ() As String
    Public Property Art() As Vorgabewerte.eArt
    Public Property Artikel_HKZ() As String
    Public Property Artikel_Bestellnr() As String
    Public Property NurAbrufAuftrag() As Boolean
    Public Property AnzahlTageVorTermin() As Integer

    ''' <summary>
    ''' Holds the table from the last load. The wrappers in objCol point at its rows.
    ''' </summary>
    Private dt As BestellKopf.BestellKopfDataTable

    ''' <summary>
    ''' Shadows the base Rows so that callers get the display wrappers instead of the raw rows.
    ''' </summary>
    Public Shadows ReadOnly Property Rows() As System.Collections.ObjectModel.ObservableCollection(Of clsDaten_BestellKopf_Anzeige_Row)
        Get
            Return objCol
        End Get
    End Property

    ''' <summary>
    ''' Ensures ItemsCollectionChanged is attached only once, although the load methods run
    ''' repeatedly on the same collection.
    ''' </summary>
    Private Property HandlerGesetzt() As Boolean

    Public Sub Get_Bestellungen_FuerVorgang()
        dt = Nothing

        ' Loads by the inherited Nummer when BestellInfo is empty, "FREI" or "Lager". Any other
        ' value is used as the lookup key, so "AB 4711" loads every order carrying that
        ' BestellInfo.
        If Not (Not UtilString.IsStringLeer(Me.BestellInfo) AndAlso Me.BestellInfo <> "FREI") OrElse Me.BestellInfo = "Lager" Then
            dt = objTableAdapter.GetDataBy_Nummer(Nummer)
        Else
            dt = objTableAdapter.GetDataBy_BestellInfo(Me.BestellInfo)
        End If

        objCol.Clear()

        For Each r As BestellKopf.BestellKopfRow In dt.Rows
            Dim Neu As New clsDaten_BestellKopf_Anzeige_Row(r)
            objCol.Add(Neu)
        Next

        If Not HandlerGesetzt Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If

    End Sub

    Public Sub Get_Bestellungen()

        dt = Nothing

        ' Empty criteria become "*" for the search query. The assignments stay on the object, so
        ' the properties read "*" after the call.
        If UtilString.IsStringLeer(Artikel_Bestellnr) Then Artikel_Bestellnr = "*"
        If UtilString.IsStringLeer(Nummer) Then Nummer = "*"
        If UtilString.IsStringLeer(Von_Lieferant_HKZ) Then Von_Lieferant_HKZ = "*"
        If UtilString.IsStringLeer(Artikel_HKZ) Then Artikel_HKZ = "*"

        ' MitDatum is passed along with the dates, so the 01.01.1900 defaults only matter when it
        ' is True.
        dt = objTableAdapter.GetBestellungen_Fuer_Suche(Nummer, Me.BestellStatus, Me.Art, Me.VonDatum, BisDatum, Me.SuchBegriff, Von_Lieferant_HKZ, Artikel_HKZ, Artikel_Bestellnr, MitDatum)

        objCol.Clear()

        For Each r As BestellKopf.BestellKopfRow In dt.Rows
            Dim Neu As New clsDaten_BestellKopf_Anzeige_Row(r)
            objCol.Add(Neu)
        Next

        If Not HandlerGesetzt Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If

    End Sub


    Public Function GetDatatable_Details_DruckVorschau() As DataTable
        Try
            ' Empty range bounds become "*" and remain set on the properties after the call.
            If UtilString.IsStringLeer(Von_VorgangNummer) Then Von_VorgangNummer = "*"
            If UtilString.IsStringLeer(Bis_VorgangNummer) Then Bis_VorgangNummer = "*"
            If UtilString.IsStringLeer(Von_Lieferant_HKZ) Then Von_Lieferant_HKZ = "*"
            If UtilString.IsStringLeer(Bis_Lieferant_HKZ) Then Bis_Lieferant_HKZ = "*"


            ' An Art value of 4 is sent as eArt.Alle, and Art keeps that value afterwards.
            If Me.Art = 4 Then
                Me.Art = Vorgabewerte.eArt.Alle
            End If

            Dim strSQl As String = "Get_Bestellungen_Fuer_DruckenVorschau_Details"

            Dim sqlCom As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand()
            ' Allows the report procedure up to 3600 seconds, which is one hour.
            sqlCom.CommandTimeout = 3600
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandText = strSQl

            ' The parameter names must match those declared by the stored procedure named in
            ' strSQl.
            sqlCom.Parameters.AddWithValue("@Von_Nummer", Von_VorgangNummer)
            sqlCom.Parameters.AddWithValue("@Bis_Nummer", Bis_VorgangNummer)
            sqlCom.Parameters.AddWithValue("@BestellStatus", Me.BestellStatus)
            sqlCom.Parameters.AddWithValue("@Art", Me.Art)
            sqlCom.Parameters.AddWithValue("@Von_Lieferant_HKZ", Von_Lieferant_HKZ)
            sqlCom.Parameters.AddWithValue("@Bis_Lieferant_HKZ", Bis_Lieferant_HKZ)

            sqlCom.Parameters.AddWithValue("@MitDatum", Me.MitDatum)
            sqlCom.Parameters.AddWithValue("@VonDatum", Me.VonDatum)
            sqlCom.Parameters.AddWithValue("@BisDatum", Me.BisDatum)

            sqlCom.Parameters.AddWithValue("@MitEk", Me.MitEk)

            Return SqlConnector.GetData(sqlCom)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try

    End Function

    Public Function GetDatatable_Überwachung_DruckVorschau() As DataTable
        Try
            If UtilString.IsStringLeer(Von_VorgangNummer) Then Von_VorgangNummer = "*"
            If UtilString.IsStringLeer(Bis_VorgangNummer) Then Bis_VorgangNummer = "*"
            If UtilString.IsStringLeer(Von_Lieferant_HKZ) Then Von_Lieferant_HKZ = "*"
            If UtilString.IsStringLeer(Bis_Lieferant_HKZ) Then Bis_Lieferant_HKZ = "*"
            If Me.Art = 4 Then
                Me.Art = Vorgabewerte.eArt.Alle
            End If
            ' Treats an empty day count as 0 before it is passed to the monitoring query.
            If UtilInt.NumLeer(AnzahlTageVorTermin) Then AnzahlTageVorTermin = 0

            Return objTableAdapter.Get_Bestellungen_Fuer_DruckenVorschau_Überwachung(Von_VorgangNummer, Bis_VorgangNummer, Me.BestellStatus, Me.Art, Von_Lieferant_HKZ, Bis_Lieferant_HKZ, Me.MitDatum, Me.VonDatum, Me.BisDatum, Me.NurAbrufAuftrag, Me.AnzahlTageVorTermin, Me.MitEk)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try

    End Function
    Public Function GetDatatable_Finanzbericht_DruckVorschau() As DataTable
        Try
            If UtilString.IsStringLeer(Von_VorgangNummer) Then Von_VorgangNummer = "*"
            If UtilString.IsStringLeer(Bis_VorgangNummer) Then Bis_VorgangNummer = "*"
            If UtilString.IsStringLeer(Von_Lieferant_HKZ) Then Von_Lieferant_HKZ = "*"
            If UtilString.IsStringLeer(Bis_Lieferant_HKZ) Then Bis_Lieferant_HKZ = "*"
            If Me.Art = 4 Then
                Me.Art = Vorgabewerte.eArt.Alle
            End If

            Return objTableAdapter.Get_Bestellungen_Fuer_DruckenVorschau_FinanzPlanung(Von_VorgangNummer, Bis_VorgangNummer, Me.BestellStatus, Me.Art, Von_Lieferant_HKZ, Bis_Lieferant_HKZ, Me.MitDatum, Me.VonDatum, Me.BisDatum, Me.MitEk)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try

    End Function

    Public Function GetDatatable_DruckVorschau() As DataTable
        Try
            If UtilString.IsStringLeer(Von_VorgangNummer) Then Von_VorgangNummer = "*"
            If UtilString.IsStringLeer(Bis_VorgangNummer) Then Bis_VorgangNummer = "*"
            If UtilString.IsStringLeer(Von_Lieferant_HKZ) Then Von_Lieferant_HKZ = "*"
            If UtilString.IsStringLeer(Bis_Lieferant_HKZ) Then Bis_Lieferant_HKZ = "*"
            If Me.Art = 4 Then
                Me.Art = Vorgabewerte.eArt.Alle
            End If

            Return objTableAdapter.GetBestellungen_Fuer_DruckenVorschau(Von_VorgangNummer, Bis_VorgangNummer, Me.BestellStatus, Me.Art, Von_Lieferant_HKZ, Bis_Lieferant_HKZ, Me.MitDatum, Me.VonDatum, Me.BisDatum, Me.MitEk)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try

    End Function


    Public Sub Get_Bestellungen_DruckVorschau_Überwachung()

        dt = Nothing

        dt = Me.GetDatatable_Überwachung_DruckVorschau()

        ' Clears before the Nothing check, so a failed query leaves the bound list empty instead
        ' of stale.
        objCol.Clear()
        If Not dt Is Nothing Then


            ' Each row of the returned table is cast to BestellKopfRow, so the query must return
            ' that typed table.
            For Each r As BestellKopf.BestellKopfRow In dt.Rows
                Dim Neu As New clsDaten_BestellKopf_Anzeige_Row(r)
                objCol.Add(Neu)
            Next

            If Not HandlerGesetzt Then
                AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
                HandlerGesetzt = True
            End If
        End If
    End Sub


    Public Sub Get_Bestellungen_DruckVorschau_FinanzBericht()

        dt = Nothing

        dt = Me.GetDatatable_Finanzbericht_DruckVorschau()

        ' Same flow as the monitoring load: clear first, then fill only when the query succeeded.
        objCol.Clear()
        If Not dt Is Nothing Then


            For Each r As BestellKopf.BestellKopfRow In dt.Rows
                Dim Neu As New clsDaten_BestellKopf_Anzeige_Row(r)
                objCol.Add(Neu)
            Next

            If Not HandlerGesetzt Then
                AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
                HandlerGesetzt = True
            End If
        End If
    End Sub


    Public Sub Get_Bestellungen_DruckVorschau()

        dt = Nothing

        dt = Me.GetDatatable_DruckVorschau()

        ' Same flow again, using the general print preview query.
        objCol.Clear()
        If Not dt Is Nothing Then


            For Each r As BestellKopf.BestellKopfRow In dt.Rows
                Dim Neu As New clsDaten_BestellKopf_Anzeige_Row(r)
                objCol.Add(Neu)
            Next

            If Not HandlerGesetzt Then
                AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
                HandlerGesetzt = True
            End If
        End If
    End Sub

    Public Sub Löschen(Von As String, Bis As String, Optional MitFrage As Boolean = True)
        Dim objTemp As New clsDaten_BestellKopf
        ' Deletes the number range through a separate base instance, optionally asking the user
        ' first. It then reloads with the current search criteria.
        objTemp.Löschen(Von, Bis, MitFrage)
        Me.Get_Bestellungen()
    End Sub

    ''' <summary>
    ''' Attached once through HandlerGesetzt. Adding or removing entries currently triggers nothing.
    ''' </summary>
    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
    End Sub


    Public Sub New()
        MitEk = False
        SuchBegriff = ""
        MitDatum = False
        ' The string is converted to a DateTime at runtime. Both dates start equal and are only
        ' used once MitDatum is set.
        VonDatum = "01.01.1900"
        BisDatum = "01.01.1900"
        BestellInfo = ""
        Von_VorgangNummer = ""
        Bis_VorgangNummer = ""
        Von_Lieferant_HKZ = ""
        Bis_Lieferant_HKZ = ""
        Artikel_HKZ = ""
        Artikel_Bestellnr = ""
        NurAbrufAuftrag = False
        AnzahlTageVorTermin = 0

        ' Must exist before any load method runs, since every one of them calls objCol.Clear.
        objCol = New System.Collections.ObjectModel.ObservableCollection(Of clsDaten_BestellKopf_Anzeige_Row)
    End Sub


End Class
