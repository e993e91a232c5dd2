' Binds one address of a project order (customer, operator, site or postal address, chosen by
' AdrArtNr) to a row of the order-address table, keyed by order status, SonstKey and
' AuftragAdrGruppe, and falls back to the inherited base-class values whenever no row is bound.
' The constructors and LoadAdresse locate that row through Projektauftrag.AuftragAdrRow. Setting
' Nummer or calling ReadFromAdresse fills the fields from the master address and creates the row
' on demand. SaveChanges writes the row through a table adapter and pushes the result into the
' order's partial invoices and credit notes, while SaveTo copies the address to another status.
' Projektauftrag must be assigned before almost any member is used, and objAuftragAdrRow is the
' shared state that decides whether a getter reads the row or the base class.
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports Quatero.Basis.IxmeTo
Imports Quatero.CFG.Service
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF

Public Class clsAuftragAdresse
    Inherits ProjektRegieauftrag.Basis.clsBaseAdresse

    ''' <summary>
    ''' Property name passed to PropertyChanged after SaveTo and Delete, so that bindings re-read
    ''' IsStatusabhaengig once the row's status may have changed.
    ''' </summary>
    Private Const cIsStatusabhaengig = "IsStatusabhaengig"

    ''' <summary>
    ''' Raised only from the PropertyChanged override, and only for AdrArtNr 2 and 3, so listeners
    ''' hear about edits to those two address types.
    ''' </summary>
    Public Event DatenGeaendert()
    Friend objDA As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' The bound order-address row. When it is Nothing, the overridden getters return the
    ''' base-class values and most setters store only into the base class.
    ''' </summary>
    Friend objAuftragAdrRow As tblAuftrag_Adr.Auftrag_AdrRow
    ''' <summary>
    ''' Set by LoadAdresse when the master address has a user-defined row. The UserDef indexer reads
    ''' and writes its columns, and uses the base class while this is Nothing.
    ''' </summary>
    Friend objUserDefRow As Quatero.Basis.DataSets.tblAdressenUserdef.AdressenUserdefRow

    ''' <summary>
    ''' Cache behind AdrRow. The Nummer setter clears it, and AdrRow reloads it when the cached
    ''' Nummer no longer matches.
    ''' </summary>
    Dim objAdrRow As tblAdressen.AdressenRow

    Public Overrides ReadOnly Property IsEchteAdresse As Boolean
        Get
            ' SaveChanges creates free-text rows with AdrNummer -1, so those rows, like rows with
            ' number 0, do not count as a real address.
            Return ((Not objAuftragAdrRow Is Nothing) AndAlso (objAuftragAdrRow.AdrNummer > 0))
        End Get
    End Property

    Public ReadOnly Property IsStatusabhaengig As Boolean
        Get
            ' True only for a row that belongs to a non-zero order status whose SonstKey is not a
            ' temporary key according to IsTempSonstKey. Rows at status 0 are never
            ' status-dependent.
            Return ((Not objAuftragAdrRow Is Nothing) AndAlso (objAuftragAdrRow.AuftragStatus <> 0) AndAlso (Not evrovanProjektauftrag.IsTempSonstKey(objAuftragAdrRow.SonstKey)))
        End Get
    End Property
    ''' <summary>
    ''' Loads the master address lazily with group 1 and the current Nummer, and gives Nothing when
    ''' no row matches. Repeated reads with an unchanged Nummer return the cached row without a
    ''' query.
    ''' </summary>
    Public ReadOnly Property AdrRow As tblAdressen.AdressenRow
        Get
            If objAdrRow Is Nothing OrElse objAdrRow.Nummer <> Nummer Then
                Dim objTa As New tblAdressenTableAdapters.AdressenTableAdapter()
                Dim objAdrDataTable As tblAdressen.AdressenDataTable
                objAdrDataTable = objTa.GetDataBy(1, Nummer)
                If objAdrDataTable.Rows.Count > 0 Then
                    objAdrRow = objAdrDataTable.Rows(0)
                Else
                    objAdrRow = Nothing
                End If
                objTa = Nothing
            End If
            Return objAdrRow
        End Get
    End Property

    ' Adressarten:
    '1 = Kunde
    '2 = Betreiber
    '3 = Baustelle
    '4 = Postanschrift
    Public Overrides Property AdrArtNr As Integer
        Get
            Return MyBase.AdrArtNr
        End Get
        Set(intValue As Integer)
            MyBase.AdrArtNr = intValue
            ' Maps the address type to its order-address group: type 1 to 21, 2 to 1, 3 to 2, 4 to
            ' 22, and any other type to its own number. For example, AdrArtNr 4 stores group 22 in
            ' both the bound row and the base class.
            If MyBase.AdrArtNr = 2 Then
                AuftragAdrGruppe = 1
            ElseIf MyBase.AdrArtNr = 3 Then 'Objekt
                AuftragAdrGruppe = 2
            ElseIf MyBase.AdrArtNr = 1 Then 'Kunde
                AuftragAdrGruppe = 21
            ElseIf MyBase.AdrArtNr = 4 Then 'Auftragsanschrift
                AuftragAdrGruppe = 22
            Else
                AuftragAdrGruppe = intValue
            End If
        End Set
    End Property
    Public Overrides Property AdrArtBezeichnung As String
        Get
            If AdrArtNr >= 1 AndAlso AdrArtNr <= 4 Then
                ' The label comes from the default-value key "ABAdr" & n & "Label", and the Choose
                ' entry is the fallback. For AdrArtNr 3 the key is "ABAdr3Label" and the fallback
                ' is "Bauherr". Every ampersand is stripped from the result.
                Return Replace(VorgabeStr.GetVorgabewert("ABAdr" & AdrArtNr & "Label", Choose(AdrArtNr, "Kunde", "Projekt", "Bauherr", "Postanschrift")), "&", "")
            Else
                Return MyBase.AdrArtBezeichnung
            End If
        End Get
        Set(value As String)
            MyBase.AdrArtBezeichnung = value
        End Set
    End Property

    ''' <summary>
    ''' Parent order. Almost every member dereferences it without a null check, so both constructors
    ''' assign it before anything else.
    ''' </summary>
    Public Property Projektauftrag() As clsProjektauftrag
    Public Property Row As tblAuftrag_Adr.Auftrag_AdrRow
        Get
            Return objAuftragAdrRow
        End Get
        Set(value As tblAuftrag_Adr.Auftrag_AdrRow)
            objAuftragAdrRow = value
            PropertyChanged("Row")
        End Set
    End Property

    Public Overrides Property gesperrt As Boolean
        Get
            If objAuftragAdrRow IsNot Nothing Then
                ' Locked if the order is locked in the database and its status is not the
                ' credit-note status. It is also locked if this row belongs to a non-zero status
                ' and either the row's gesperrt flag or the order's editing lock is set. A
                ' status-0 row is locked only through the first clause.
                Return (Projektauftrag.GoDBGesperrt AndAlso Projektauftrag.AuftragStatus <> evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift) OrElse (objAuftragAdrRow.AuftragStatus <> 0 AndAlso (objAuftragAdrRow.gesperrt OrElse Projektauftrag.BearbeitungGesperrt))
            Else
                ' Without a bound row, only the order's editing lock decides.
                Return Projektauftrag.BearbeitungGesperrt
            End If
        End Get
        Set(value As Boolean)
            ' Without a bound row the value is discarded and no notification is raised.
            If objAuftragAdrRow IsNot Nothing Then
                objAuftragAdrRow.gesperrt = value
                PropertyChanged("gesperrt")
                PropertyChanged("IsReadOnly")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Optional callback. When it is set, it replaces the gesperrt-based rule in IsReadOnly
    ''' completely.
    ''' </summary>
    Public Property CheckIsReadOnly As DelAdresseIsReadOnly = Nothing
    Public Overrides ReadOnly Property IsReadOnly As Boolean
        Get
            If CheckIsReadOnly IsNot Nothing Then
                Return CheckIsReadOnly.Invoke()
            Else
                Return gesperrt
            End If
        End Get
    End Property

    Public Overrides Property AuftragAdrGruppe As Integer
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.AuftragAdrGruppe
            Else
                ' The row's Gruppe wins over the base value, so the group shown always matches the
                ' row that is actually bound.
                Return objAuftragAdrRow.Gruppe
            End If
        End Get
        Set(value As Integer)
            If objAuftragAdrRow IsNot Nothing Then
                objAuftragAdrRow.Gruppe = value
            End If
            ' Also written to the base class, so that the value survives when the row is later
            ' cleared or not yet created.
            MyBase.AuftragAdrGruppe = value
        End Set
    End Property
    Public Overrides Property Nummer As Integer
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Nummer
            Else
                ' Reading AdrNummer can throw, for example on a database null, and in that case
                ' the number is reported as 0.
                Try
                    Return UtilInt.NZ(objAuftragAdrRow.AdrNummer)
                Catch ex As Exception
                    Return 0
                End Try
            End If
        End Get
        Set(intValue As Integer)
            ' Acts only when the number really changes. Any exception inside the block ends the
            ' update at that point, so the notifications below are then not raised.
            If Nummer <> intValue Then
                Try
                    ' Only the order-level address (status 0, empty SonstKey) also updates the
                    ' matching address field of the project data. Addresses of invoices and other
                    ' documents leave the project data unchanged.
                    If AuftragStatus = 0 AndAlso SonstKey = "" Then
                        'Im Projektauftrag Adresse setzen:
                        Select Case AdrArtNr
                            Case 1
                                Projektauftrag.ProjektDaten.AdrKunde = intValue
                            Case 2
                                Projektauftrag.ProjektDaten.AdrBetreiber = intValue
                            Case 3
                                Projektauftrag.ProjektDaten.AdrBaustelle = intValue
                            Case 4
                                Projektauftrag.ProjektDaten.AdrAuftragAnschrift = intValue
                        End Select
                    End If
                    If objAuftragAdrRow Is Nothing Then
                        ' Looks for an existing row for this status, key and group. If none exists
                        ' yet, ReadFromAdresse below creates one.
                        objAuftragAdrRow = Projektauftrag.AuftragAdrRow(AuftragStatus, SonstKey, AuftragAdrGruppe)
                    End If
                    If Not objAuftragAdrRow Is Nothing Then
                        objAuftragAdrRow.AdrNummer = intValue
                    End If
                    MyBase.Nummer = intValue
                    If intValue > 0 Then
                        ' A positive number reads master address group 1. The contact field
                        ' (ZuHaenden) is taken over only when no row existed before this call.
                        ReadFromAdresse(1, intValue, objAuftragAdrRow Is Nothing)
                    ElseIf intValue = 0 Then
                        'Projektauftrag aktualisieren bzw. Textbegleitadresse AufAdr löschen:
                        If Not objAuftragAdrRow Is Nothing Then
                            ' With number 0, customer (1) and postal (4) addresses keep their row
                            ' with AdrNummer 0. The other types delete the row, save through the
                            ' order and then remove it from its table.
                            If AdrArtNr = 1 OrElse AdrArtNr = 4 Then
                            Else
                                objAuftragAdrRow.Delete()
                                Projektauftrag.SaveChanges()
                                objAuftragAdrRow.Table.Rows.Remove(objAuftragAdrRow)
                                objAuftragAdrRow = Nothing
                            End If
                        End If
                    End If
                    ' Dropping the cache makes the next AdrRow read query the master address for
                    ' the new number.
                    objAdrRow = Nothing
                    PropertyChanged("AdrRow")
                    PropertyChanged("IsReadOnly")
                    PropertyChanged("IsEchteAdresse")
                    PropertyChanged(cDatenUnterschiedlich)
                Catch ex As Exception

                End Try

            End If
        End Set
    End Property

    Public Overrides Property AuftragNr As String
        Get
            ' The column check means that a table without an AuftragNr column falls back to the
            ' base value instead of failing.
            If Not (objAuftragAdrRow Is Nothing) AndAlso objAuftragAdrRow.Table.Columns.Contains("AuftragNr") Then
                Return objAuftragAdrRow.AuftragNr.ToString()
            Else
                Return MyBase.AuftragNr
            End If
        End Get
        Set(value As String)
            If Not (objAuftragAdrRow Is Nothing) Then
                objAuftragAdrRow.AuftragNr = value
            End If
            MyBase.AuftragNr = value
        End Set
    End Property
    Dim intAuftragStatus As Integer = 0
    ''' <summary>
    ''' Status is held in the row when one is bound, otherwise in intAuftragStatus. The setter
    ''' writes to both, so the value carries over when a row is attached later.
    ''' </summary>
    Public Property AuftragStatus As Integer
        Get
            If objAuftragAdrRow Is Nothing Then
                Return intAuftragStatus
            Else
                Return objAuftragAdrRow.AuftragStatus
            End If
        End Get
        Set(intValue As Integer)
            If Not (objAuftragAdrRow Is Nothing) Then objAuftragAdrRow.AuftragStatus = intValue
            intAuftragStatus = intValue
            PropertyChanged("AuftragStatus")
        End Set
    End Property
    Dim strSonstKey As String = ""
    ''' <summary>
    ''' Same two-place storage as AuftragStatus. The constructors set SonstKey before any row
    ''' lookup, because the lookup is keyed on it.
    ''' </summary>
    Public Property SonstKey As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return strSonstKey
            Else
                Return objAuftragAdrRow.SonstKey
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.SonstKey = value
            End If
            strSonstKey = value
            PropertyChanged("SonstKey")
        End Set
    End Property


    Public Overrides Property EigeneKundennummer() As String
        Get
            ' Stored as order extra data at status 0, with the address type as text for its key.
            ' For example, AdrArtNr 1 uses the key "1". The value is therefore shared by all
            ' statuses of the order.
            Dim objDR As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Projektauftrag.GetSonstDatenRow(0, AdrArtNr.ToString, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.EigeneKundennummer)
            If Not (objDR Is Nothing) Then
                Return objDR.Wert
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            Projektauftrag.SetSonstDaten(0, AdrArtNr.ToString, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.EigeneKundennummer, value)
            MyBase.EigeneKundennummer() = value
        End Set
    End Property


    Public Property ZUGFeRDVariante() As Quatero.Adressen.Allgemein.AdrElektronRechArt
        Get
            ' Read from the same status-0 extra data as EigeneKundennummer. A missing record means
            ' 0.
            Dim objDR As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Projektauftrag.GetSonstDatenRow(0, AdrArtNr.ToString, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRDVariante)
            If Not (objDR Is Nothing) Then
                Return objDR.Wert
            Else
                Return 0
            End If
        End Get
        Set(value As Quatero.Adressen.Allgemein.AdrElektronRechArt)
            ' 0 is not stored: an existing record is deleted and the extra data is saved at once.
            If value = 0 Then
                Dim objDR As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Projektauftrag.GetSonstDatenRow(0, AdrArtNr.ToString, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRDVariante)
                If Not (objDR Is Nothing) Then
                    objDR.Delete()
                    Projektauftrag.SaveChangesSonstDaten()
                    objDR = Projektauftrag.GetSonstDatenRow(0, AdrArtNr.ToString, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRDVariante)
                End If
            Else
                Projektauftrag.SetSonstDaten(0, AdrArtNr.ToString, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRDVariante, CInt(value))
                Try
                    ' Only the customer address also updates the order's variant, through Choose.
                    ' For example, value 2 gives 5 and value 6 gives 17. Value 0 never reaches
                    ' this branch, and values above 6 leave the order's variant unchanged.
                    If AdrArtNr = 1 AndAlso value >= 0 AndAlso value <= 6 Then  'uiARZF_n: n=1-6, 3=code BASIC, 5=comfort, 9=Extended
                        Projektauftrag.ZUGFeRD_Variante = CInt(Choose(value, 3, 5, 9, 8, 0, 17))
                    End If
                Catch ex As Exception
                End Try

            End If
            ' Raised for both the delete path and the store path.
            PropertyChanged("ZUGFeRDVariante")
        End Set
    End Property


    Public Overrides Property Suchname As String
        Get
            ' Pattern shared by the field properties below: the getter reads the row column when a
            ' row is bound and the base value otherwise, and the setter writes the row when bound
            ' and always updates the base value.
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Suchname
            Else
                Return objAuftragAdrRow.SuchName.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.SuchName = value
            End If
            MyBase.Suchname = value
            ' Suchname and Anrede additionally raise cDatenUnterschiedlich, so views comparing
            ' this address with other documents refresh.
            PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property

    'Begleitadressen besitzen KEINE Namensfelder •VertretenDurch_Anschrift •vertretenDurch_Kunde
    'Dies wird aus evrovanProjektauftrag.tblauftragdaten geholt (auch für AdresseStamm)
    Public Overrides Property VertretenDurch As String
        Get
            ' The order-address table has no such column, so the postal address (type 4) keeps
            ' this value in the order data. All other types keep it only in the base class.
            If AdrArtNr = 4 Then
                Return Projektauftrag.AuftragDaten.VertretenDurch_Anschrift
            Else
                Return MyBase.VertretenDurch
            End If
        End Get
        Set(value As String)
            MyBase.VertretenDurch = value
            If AdrArtNr = 4 Then
                Projektauftrag.AuftragDaten.VertretenDurch_Anschrift = value
            End If
        End Set
    End Property

    Public Overrides Property Anrede As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Anrede
            Else
                ' ToString turns a database null into an empty string instead of failing.
                Return objAuftragAdrRow.Anrede.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Anrede = value
            End If
            MyBase.Anrede = value
            PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Public Overrides Property Name1 As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Name1
            Else
                Return objAuftragAdrRow.Name1.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Name1 = value
            End If
            MyBase.Name1 = value
        End Set
    End Property
    Public Overrides Property Name2 As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Name2
            Else
                Return objAuftragAdrRow.Name2.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Name2 = value
            End If
            MyBase.Name2 = value
        End Set
    End Property

    Public Overrides Property Strasse As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Strasse
            Else
                ' The property Strasse maps to the row column "Straße".
                Return objAuftragAdrRow.Straße.ToString
            End If
        End Get
        Set(value As String)
            If Not (objAuftragAdrRow Is Nothing) Then
                objAuftragAdrRow.Straße = value
            End If
            MyBase.Strasse = value
        End Set
    End Property

    Public Overrides Property Land As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Land
            Else
                Return objAuftragAdrRow.Land.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Land = value
            End If
            MyBase.Land = value
        End Set
    End Property

    Public Overrides Property PLZ As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.PLZ
            Else
                Return objAuftragAdrRow.PLZ.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.PLZ = value
            End If
            MyBase.PLZ = value
        End Set
    End Property
    Public Overrides Property Ort As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Ort
            Else
                Return objAuftragAdrRow.Ort.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Ort = value
            End If
            MyBase.Ort = value
        End Set
    End Property

    Public Overrides Property Telefon As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Telefon
            Else
                Return objAuftragAdrRow.Telefon.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Telefon = value
            End If
            MyBase.Telefon = value
        End Set
    End Property

    Public Overrides Property Fax As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Fax
            Else
                Return objAuftragAdrRow.Fax.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Fax = value
            End If
            MyBase.Fax = value
        End Set
    End Property


    Public Overrides Property Mobil As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Mobil
            Else
                ' The property Mobil maps to the row column "Handy".
                Return objAuftragAdrRow.Handy.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Handy = value
            End If
            MyBase.Mobil = value
        End Set
    End Property

    Public Overrides Property Bemerkung As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Bemerkung
            Else
                Return objAuftragAdrRow.Bemerkung.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Bemerkung = value
            End If
            MyBase.Bemerkung = value
        End Set
    End Property


    Public ReadOnly Property InterneBemerkung As String
        Get
            ' Without a positive number there is no master address to ask, so an empty text is
            ' returned.
            If Nummer <= 0 Then
                Return ""
            Else
                ' Reads the remark of master address group 1 directly from the database on every
                ' access. The number is concatenated into the criterion text.
                Return UtilString.NZ(SqlConnect.DLookUp("Bemerkung", "Adressen", "Nummer=" & Nummer & " AND Gruppe=1"))

            End If
        End Get
    End Property
    Public Overrides Property ZuHaenden As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.ZuHaenden
            Else
                ' For the order-level customer and postal addresses, the contact person comes from
                ' the order data, not from the row. Other types and statuses fall through to the
                ' row column.
                If AuftragStatus = 0 Then
                    If AdrArtNr = 1 Then
                        Return Projektauftrag.AuftragDaten.ZuHänden_Kunde
                    ElseIf AdrArtNr = 4 Then
                        Return Projektauftrag.AuftragDaten.ZuHänden_Anschrift
                    End If
                End If
                Return objAuftragAdrRow.zuHänden.ToString
            End If
        End Get
        Set(value As String)
            ' Mirrors the getter: at status 0 the value also goes to the order data for types 1
            ' and 4, and it is always written to the row and the base class.
            If AdrArtNr = 1 OrElse AdrArtNr = 4 Then
                If AuftragStatus = 0 Then
                    If AdrArtNr = 1 Then
                        Projektauftrag.AuftragDaten.ZuHänden_Kunde = value
                    Else
                        Projektauftrag.AuftragDaten.ZuHänden_Anschrift = value
                    End If
                End If
            End If

            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.zuHänden = value
            End If
            MyBase.ZuHaenden = value
        End Set
    End Property
    Public Overrides Property Name3 As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Name3
            Else
                Return objAuftragAdrRow.Name3.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Name3 = value
            End If
            MyBase.Name3 = value
        End Set
    End Property


    Public Overrides Property Name4 As String
        Get
            If objAuftragAdrRow Is Nothing Then
                ' Unlike most fields, there is no base fallback: without a row the value is empty.
                Return ""
            Else
                Try
                    Return objAuftragAdrRow.Name4.ToString
                Catch ex As Exception
                    Return ""
                End Try
            End If
        End Get
        Set(value As String)
            ' Without a row the assignment fails inside the Try, and only the notification is
            ' raised.
            Try
                objAuftragAdrRow.Name4 = value
            Catch ex As Exception
            End Try
            PropertyChanged("Name4")
        End Set
    End Property

    Public Overrides Property LandBez As String
        Get
            Try
                ' There is no row check here: without a row, or without the column, the Try yields
                ' an empty text.
                Return objAuftragAdrRow.LandBez.ToString
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(value As String)
            Try
                objAuftragAdrRow.LandBez = value
                PropertyChanged("LandBez")
            Catch ex As Exception
            End Try
        End Set
    End Property
    Public Overrides Property ILN As String
        Get
            ' Without a row an empty text is returned, even though the setter still stores the
            ' value in the base class.
            If objAuftragAdrRow Is Nothing Then
                Return ""
            Else
                Try
                    Return objAuftragAdrRow.ILN.ToString
                Catch ex As Exception
                    Return ""
                End Try
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.ILN = value
            End If
            MyBase.ILN = value
        End Set
    End Property
    Public Overrides Property AnsprPartner As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return ""
            Else
                Try
                    Return objAuftragAdrRow.AnsprPartner.ToString
                Catch ex As Exception
                    Return ""
                End Try
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.AnsprPartner = value
            End If
            MyBase.AnsprPartner = value
        End Set
    End Property
    Public Overrides Property eMail As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.eMail
            Else
                Return objAuftragAdrRow.eMail.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.eMail = value
            End If
            MyBase.eMail = value
        End Set
    End Property
    Public Overrides Property UStIdent As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.UStIdent
            Else
                Return objAuftragAdrRow.UStIdent.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.UStIdent = value
            End If
            MyBase.UStIdent = value
        End Set
    End Property

    Public Overrides Property Steuernummer As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Steuernummer
            Else
                Return objAuftragAdrRow.Steuernummer
            End If
        End Get
        Set(value As String)
            ' Unlike the other fields, the value goes to either the row or the base class, never
            ' both.
            If objAuftragAdrRow Is Nothing Then
                MyBase.Steuernummer = value
            Else
                objAuftragAdrRow.Steuernummer = value
            End If
            PropertyChanged("Steuernummer")
        End Set
    End Property

    Public Overrides Property Bankname As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Bankname
            Else
                Return objAuftragAdrRow.Bankname.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Bankname = value
            End If
            MyBase.Bankname = value
        End Set
    End Property

    Public Overrides Property Kontoinhaber As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.Kontoinhaber
            Else
                Return objAuftragAdrRow.Kontoinhaber.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.Kontoinhaber = value
            End If
            MyBase.Kontoinhaber = value
        End Set
    End Property

    Public Overrides Property AdrGruppe() As Byte
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.AdrGruppe
            Else
                ' The column is read through ToString and converted back to Byte implicitly on
                ' return.
                Return objAuftragAdrRow.AdrGruppe.ToString
            End If
        End Get
        Set(value As Byte)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.AdrGruppe = value
            End If
            MyBase.AdrGruppe = value
        End Set
    End Property
    Public Overrides Property IBAN As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.IBAN
            Else
                Return objAuftragAdrRow.IBAN.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.IBAN = value
            End If
            MyBase.IBAN = value
        End Set
    End Property
    Public Overrides Property BIC As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.BIC
            Else
                Return objAuftragAdrRow.BIC.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.BIC = value
            End If
            MyBase.BIC = value
        End Set
    End Property
    Public Overrides Property MandatsDatum As Date
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.MandatsDatum
            Else
                ' A database null is reported as the 12/31/1899 sentinel date, which the rest of
                ' the class treats as "no date".
                If objAuftragAdrRow.IsMandatsDatumNull Then
                    Return #12/31/1899#
                Else
                    Return objAuftragAdrRow.MandatsDatum
                End If
            End If
        End Get
        Set(value As Date)
            If Not objAuftragAdrRow Is Nothing Then
                ' Any earlier date is clamped to the sentinel. For example, 1/1/1800 is stored as
                ' 12/31/1899, while the base class keeps the value as passed.
                If value < #12/31/1899# Then
                    objAuftragAdrRow.MandatsDatum = #12/31/1899#
                Else
                    objAuftragAdrRow.MandatsDatum = value
                End If
            End If
            MyBase.MandatsDatum = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable view of MandatsDatum for input: the sentinel date reads as Nothing, and setting
    ''' Nothing writes the sentinel back through MandatsDatum.
    ''' </summary>
    Public Property EingabeMandatsDatum As Nullable(Of Date)
        Get
            If MandatsDatum = #12/31/1899# Then Return Nothing
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.MandatsDatum
            Else
                Return objAuftragAdrRow.MandatsDatum
            End If
        End Get
        Set(value As Nullable(Of Date))
            If value.HasValue Then
                MandatsDatum = value.Value
            Else
                MandatsDatum = #12/31/1899#
            End If
            PropertyChanged("EingabeMandatsDatum")
        End Set
    End Property


    Public Overrides Property MandatsNummer As String
        Get
            If objAuftragAdrRow Is Nothing Then
                Return MyBase.MandatsNummer
            Else
                Return objAuftragAdrRow.MandatsNummer.ToString
            End If
        End Get
        Set(value As String)
            If Not objAuftragAdrRow Is Nothing Then
                objAuftragAdrRow.MandatsNummer = value
            End If
            MyBase.MandatsNummer = value
        End Set
    End Property

    ''' <summary>
    ''' Builds an UPDATE on table Auftrag for the named column, with the value and the order number
    ''' (VarChar 10) as parameters. The column name is concatenated into the SQL text. Size is used
    ''' only when it is positive, and the command runs on the connection returned by GetSqlConNeu.
    ''' </summary>
    Private Sub UpdateAuftragFeld(NeuerWert As Object, FeldName As String, FeldTyp As SqlDbType, Optional Size As Integer = 0)
        Dim objCmd As New SqlClient.SqlCommand("UPDATE Auftrag SET " & FeldName & "=@F WHERE AuftragNr=@A", SqlConnect.GetSqlConNeu)
        If Size > 0 Then objCmd.Parameters.Add("@F", FeldTyp, Size) Else objCmd.Parameters.Add("@F", FeldTyp)
        objCmd.Parameters.Add("@A", SqlDbType.VarChar, 10)
        objCmd.Parameters("@F").Value = NeuerWert
        objCmd.Parameters("@A").Value = Projektauftrag.AuftragNr
        objCmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Same scheme for table Projekte: the order number is bound as the ProjektNr criterion.
    ''' </summary>
    Private Sub UpdateProjektFeld(NeuerWert As Object, FeldName As String, FeldTyp As SqlDbType, Optional Size As Integer = 0)
        Dim objCmd As New SqlClient.SqlCommand("UPDATE Projekte SET " & FeldName & "=@F WHERE ProjektNr=@A", SqlConnect.GetSqlConNeu)
        If Size > 0 Then objCmd.Parameters.Add("@F", FeldTyp, Size) Else objCmd.Parameters.Add("@F", FeldTyp)
        objCmd.Parameters.Add("@A", SqlDbType.VarChar, 10)
        objCmd.Parameters("@F").Value = NeuerWert
        objCmd.Parameters("@A").Value = Projektauftrag.AuftragNr
        objCmd.ExecuteNonQuery()
        If FeldName = "AdrBaustelle" Then
            If NeuerWert = -1 Then

            End If
        ElseIf FeldName = "AdrBetreiber" Then
        End If
    End Sub

    Default Public Overrides Property UserDef(I As Integer) As String
        Get
            If objUserDefRow Is Nothing Then
                Return MyBase.UserDef(I)
            Else
                ' The column name is built from the index: for example, I = 3 reads "Userdef3".
                Return objUserDefRow("Userdef" & I).ToString
            End If
        End Get
        Set(value As String)
            If objUserDefRow Is Nothing Then
                MyBase.UserDef(I) = value
            Else
                objUserDefRow("Userdef" & I) = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The assignment order matters: Projektauftrag is needed for AuftragNr, and AuftragStatus and
    ''' SonstKey must be set before LoadAdresse, because the Nummer setter looks up the row by them.
    ''' </summary>
    Sub New(AProjektauftrag As clsProjektauftrag, AdrArtNr As Integer, AdrNummer As Integer,
            AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ASonstKey As String)
        MyBase.New(AdrArtNr)

        Me.Projektauftrag = AProjektauftrag

        Me.AdrArtNr = AdrArtNr
        Me.AuftragNr = Projektauftrag.AuftragNr
        Me.AuftragStatus = AAuftragStatus
        Me.SonstKey = ASonstKey

        LoadAdresse(AdrNummer, True)
    End Sub
    ''' <summary>
    ''' Setting Nummer may already find or create the row and read the master address. When the
    ''' master address exists in AdrGruppe, the address is read again with the caller's ZuHaenden
    ''' choice, and its user-defined row is loaded. Otherwise the row is unbound, so the getters
    ''' fall back to the base class.
    ''' </summary>
    Public Sub LoadAdresse(AdrNummer As Integer, ZuHaendenUebernehmen As Boolean)
        Me.Nummer = AdrNummer
        Me.objUserDefRow = Nothing
        If Quatero.Adressen.Allgemein.Adresse.Exists(AdrNummer, AdrGruppe) Then

            ReadFromAdresse(AdrGruppe, Nummer, ZuHaendenUebernehmen)
            Dim objTa As New Quatero.Basis.DataSets.tblAdressenUserdefTableAdapters.AdressenUserdefTableAdapter
            Dim objDT As Quatero.Basis.DataSets.tblAdressenUserdef.AdressenUserdefDataTable = objTa.GetDataByGruppeNummer(Me.AdrGruppe, Me.Nummer)
            objTa = Nothing
            If objDT.Rows.Count > 0 Then Me.objUserDefRow = objDT.Rows(0)

        Else
            Me.objAuftragAdrRow = Nothing
        End If
        PropertyChanged("Suchname", False)
        PropertyChanged("Name1", False)
        PropertyChanged("Name2", False)
    End Sub
    ''' <summary>
    ''' Liest die Adresse AAdrGruppe/AAdrNummer in die AuftragAdresse ein
    ''' </summary>
    ''' <param name="AAdrGruppe"></param>
    ''' <param name="AAdrNummer"></param>
    ''' <param name="ZuHaendenUebernehmen">Entscheidung, ob die gelesene Adresse auch als Namenszusatzfeld 1 (=zuHaenden) verwendet werden soll</param>
    Public Sub ReadFromAdresse(AAdrGruppe As Byte, AAdrNummer As Integer, ZuHaendenUebernehmen As Boolean)
        ' Outside status 0 this does nothing unless the order allows editing, which protects rows
        ' of locked documents.
        If Projektauftrag.BearbeitungErlaubt OrElse AuftragStatus = 0 Then
            objAdresseStamm = New Quatero.Adressen.Allgemein.Adresse(AAdrNummer, AAdrGruppe)
            objAdresseStamm.Nachlesen()
            If Not objAdresseStamm Is Nothing Then

                If objAuftragAdrRow Is Nothing Then
                    ' Reuses an existing row for this status, key and group. Only if none exists
                    ' is a blank row added, with empty texts, the sentinel date and this
                    ' instance's group, order number, status and key.
                    objAuftragAdrRow = Projektauftrag.AuftragAdrRow(AuftragStatus, SonstKey, AuftragAdrGruppe)
                    If objAuftragAdrRow Is Nothing Then
                        objAuftragAdrRow = Projektauftrag.TableAuftragAdr.AddAuftrag_AdrRow(AuftragAdrGruppe, AuftragNr, "", "", "", "", "", "", "",
                                                                                    "", "", "", "", "", "", "",
                                                                                    "", "", "", "", "", "", "", "", #12/31/1899#, "", AuftragStatus, SonstKey, 0, 0, False, "", "", "")

                    End If
                End If
                ' The base class copies the master fields through the overridden setters, so they
                ' land in the row that was just bound.
                ReadFromAdressenRow(objAdresseStamm, ZuHaendenUebernehmen)
                PropertyChanged("IsEchteAdresse")

                ' The invoice e-mail is always taken from master group 1, whatever AAdrGruppe is.
                ' The setter only writes when the value differs from what the getter reports.
                eMail_Rechnung = UtilString.NZ(SqlConnect.DLookUp("RechnungsMail", "Adressen", "Gruppe=1 AND Nummer=" & AAdrNummer), "")
            End If
            PropertyChanged("AdresseStamm")
        End If
    End Sub

    ''' <summary>
    ''' Constructor that finds its row from the order instead of from a given number.
    ''' </summary>
    Public Sub New(AProjektauftrag As clsProjektauftrag, AdrArtNr As Integer, AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String)
        MyBase.New(AdrArtNr)

        Me.Projektauftrag = AProjektauftrag

        Me.AuftragNr = Projektauftrag.AuftragNr
        ' A partial invoice with a temporary SonstKey is treated as the order-level address
        ' (status 0, empty key), so it shows the order's current address.
        If AAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung AndAlso evrovanProjektauftrag.IsTempSonstKey(SonstKey) Then
            AuftragStatus = 0
            Me.SonstKey = ""
        Else
            Me.AuftragStatus = AAuftragStatus
            Me.SonstKey = SonstKey
        End If
        Me.AdrArtNr = AdrArtNr
        ' Same group mapping as the AdrArtNr setter, repeated so the row lookup below uses the
        ' intended group.
        If AdrArtNr = 1 Then
            Me.AuftragAdrGruppe = 21
        ElseIf AdrArtNr = 2 Then
            Me.AuftragAdrGruppe = 1
        ElseIf AdrArtNr = 3 Then 'Objekt
            Me.AuftragAdrGruppe = 2
        ElseIf AdrArtNr = 4 Then 'Auftragsanschrift
            Me.AuftragAdrGruppe = 22
        End If
        Me.objAuftragAdrRow = Projektauftrag.AuftragAdrRow(AuftragStatus, Me.SonstKey, AuftragAdrGruppe)
        If objAuftragAdrRow Is Nothing Then
            ' Without a row, the customer and postal addresses fall back to the numbers stored in
            ' the project data. Every other case ends with number 0.
            If Me.AdrArtNr = 1 AndAlso UtilInt.NZ(Projektauftrag.ProjektDaten.AdrKunde) > 0 Then
                ReadFromAdresse(1, Projektauftrag.ProjektDaten.AdrKunde, True)
            ElseIf Me.AdrArtNr = 4 AndAlso UtilInt.NZ(Projektauftrag.ProjektDaten.AdrAuftragAnschrift) > 0 Then
                ReadFromAdresse(1, Projektauftrag.ProjektDaten.AdrAuftragAnschrift, True)
            Else
                Me.Nummer = 0
            End If

        Else

            If AuftragStatus = 0 AndAlso Me.SonstKey = "" AndAlso Projektauftrag.BearbeitungErlaubt Then
                If Me.Nummer > 0 Then
                    Try

                    Catch ex As Exception

                    End Try
                End If
            End If

        End If


    End Sub

    ''' <summary>
    ''' Writes the bound row to the database and, for a status-dependent address, pushes it to
    ''' related documents.
    ''' </summary>
    Public Overrides Sub SaveChanges()
        Dim B As Boolean = False
        If objAuftragAdrRow Is Nothing Then
            ' Only the operator (2) and site (3) addresses may exist as free text without a master
            ' address. The row is created only if a name field or the place holds something.
            If AdrArtNr = 2 OrElse AdrArtNr = 3 Then
                If (Not (Suchname = "" AndAlso Name1 = "" AndAlso Name2 = "")) OrElse Ort <> "" Then
                    objAuftragAdrRow = Projektauftrag.TableAuftragAdr.NewAuftrag_AdrRow
                    'Adresse neu anlegen, in der nur der Zusatz bearbeitet wird, der Rest bleibt leer, bis später ein Neueinlesen z.B. 
                    'aus Telefonadressverzeichnis erfolgt
                    CopyFromMyBase()
                    ' CopyFromMyBase has already pushed the base values into the new row. These
                    ' lines then fix its identity as an order-level row with no master link:
                    ' AdrGruppe 0 and AdrNummer -1.
                    objAuftragAdrRow.AuftragNr = Projektauftrag.AuftragNr
                    objAuftragAdrRow.AuftragStatus = 0
                    objAuftragAdrRow.SonstKey = ""
                    If AdrArtNr = 1 Then
                        objAuftragAdrRow.Gruppe = 21
                    ElseIf AdrArtNr = 2 Then
                        objAuftragAdrRow.Gruppe = 1
                    ElseIf AdrArtNr = 3 Then 'Objekt
                        objAuftragAdrRow.Gruppe = 2
                    ElseIf AdrArtNr = 4 Then 'Auftragsanschrift
                        objAuftragAdrRow.Gruppe = 22
                    End If
                    objAuftragAdrRow.AdrGruppe = 0
                    objAuftragAdrRow.AdrNummer = -1
                    Projektauftrag.TableAuftragAdr.AddAuftrag_AdrRow(objAuftragAdrRow)
                    Projektauftrag.SaveChanges()
                End If
            End If

        End If
        If Not objAuftragAdrRow Is Nothing Then
            Dim objTa As New tblAuftrag_AdrTableAdapters.Auftrag_AdrTableAdapter
            ' B is true for any row state other than Unchanged or Deleted, which marks the rows
            ' that need an update and a later propagation.
            B = (objAuftragAdrRow.RowState <> DataRowState.Unchanged AndAlso (Not objAuftragAdrRow.RowState = DataRowState.Deleted))
            If B Then
                Try
                    If objAuftragAdrRow.RowState = DataRowState.Added Then
                        ' If another row already exists for the same status, key and group, the
                        ' new row is dropped and the existing one is adopted, so no duplicate is
                        ' written.
                        Dim objCheck = Projektauftrag.AuftragAdrRow(AuftragStatus, SonstKey, AuftragAdrGruppe)

                        If Not (objCheck Is Nothing) AndAlso (Not objCheck.Equals(objAuftragAdrRow)) Then

                            objAuftragAdrRow.Table.Rows.Remove(objAuftragAdrRow)
                            objAuftragAdrRow = objCheck
                        End If
                    End If
                    objTa.Update(objAuftragAdrRow)
                    ' The commission text depends on the order-level addresses, so it is rebuilt
                    ' after any change at status 0.
                    If AuftragStatus = 0 Then Projektauftrag.KommissionTextAufbauen()
                Catch ex As Exception
                End Try
            Else
                ' A deleted row is sent by updating the whole table, because the row reference is
                ' cleared first.
                If objAuftragAdrRow.RowState = DataRowState.Deleted Then
                    objAuftragAdrRow = Nothing
                    objTa.Update(Projektauftrag.TableAuftragAdr)
                    If AuftragStatus = 0 Then Projektauftrag.KommissionTextAufbauen()
                End If
            End If
            objTa = Nothing
            If B Then
                ' Propagation runs only for a row that is still attached to its table.
                If Not Projektauftrag Is Nothing AndAlso objAuftragAdrRow.RowState <> DataRowState.Detached Then
                    Select Case AuftragStatus
                        Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                            If Not Projektauftrag.objABRechnungen Is Nothing Then
                                For Each objRe As clsABRechnungModel In Projektauftrag.ListeABRechnungen
                                    ' For a partial invoice, the address is copied into every
                                    ' other unlocked partial invoice. The one whose number equals
                                    ' this SonstKey is skipped.
                                    If objRe.RechnungNr <> SonstKey AndAlso objRe.BearbeitungGesperrt = False Then
                                        If AdrArtNr = 1 Then
                                            objRe.Adresse1.CopyFrom(Me)
                                        ElseIf AdrArtNr = 4 Then
                                            objRe.Adresse4.CopyFrom(Me)
                                        End If
                                    End If
                                Next
                            End If
                        Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                            If Not Projektauftrag.objLieferscheine Is Nothing Then
                            End If
                        Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                            If Not Projektauftrag.objGutschriften Is Nothing Then
                                For Each objRe As clsGutschriftModel In Projektauftrag.ListeGutschriften
                                    ' For a credit note, only the unlocked credit note whose
                                    ' number equals the order's SonstKey receives the copy.
                                    If objRe.GutschriftNr = Projektauftrag.SonstKey AndAlso objRe.BearbeitungGesperrt = False Then
                                        If AdrArtNr = 1 Then
                                            objRe.Adresse1.CopyFrom(Me)
                                        ElseIf AdrArtNr = 4 Then
                                            objRe.Adresse4.CopyFrom(Me)
                                        End If
                                    End If
                                Next
                            End If
                        Case evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
                    End Select
                    ' Every loaded partial invoice, credit note and delivery note is told to
                    ' re-check whether its addresses differ.
                    If Not Projektauftrag.objABRechnungen Is Nothing Then
                        For Each objRe As clsABRechnungModel In Projektauftrag.ListeABRechnungen
                            objRe.PropertyChanged("Adresse1Unterschiedlich")
                            objRe.PropertyChanged("Adresse4Unterschiedlich")
                        Next
                    End If
                    If Not Projektauftrag.objGutschriften Is Nothing Then
                        For Each objRe As clsGutschriftModel In Projektauftrag.ListeGutschriften
                            objRe.PropertyChanged("Adresse1Unterschiedlich")
                            objRe.PropertyChanged("Adresse4Unterschiedlich")
                        Next
                    End If
                    If Not Projektauftrag.objLieferscheine Is Nothing Then
                        For Each objRe As clsLieferscheinModel In Projektauftrag.ListeLieferscheine
                            objRe.PropertyChanged("Adresse1Unterschiedlich")
                            objRe.PropertyChanged("Adresse4Unterschiedlich")
                        Next
                    End If

                End If

            End If
        End If
        ' Cleared even when the update threw, because those exceptions are caught above.
        Dirty = False
    End Sub

    ''' <summary>
    ''' Copies this address to the given status and key. The lock flag ZielAdrSperren is applied
    ''' only in the branch that builds the target row from the base values.
    ''' </summary>
    Public Sub SaveTo(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String, Optional ZielAdrSperren As Boolean = False)
        'objAuftragAdrRow ist die Quelle!
        Dim objDR As tblAuftrag_Adr.Auftrag_AdrRow
        ' An order-level source (or no row at all) is cloned from the freshly reloaded table,
        ' column by column. Only status and key are replaced, and the group is reset to this
        ' instance's group.
        If (objAuftragAdrRow Is Nothing OrElse objAuftragAdrRow.AuftragStatus = 0) Then
            Projektauftrag.ReloadTableAuftragAdr()
            objDR = Projektauftrag.AuftragAdrRow(AuftragStatus, SonstKey, AuftragAdrGruppe)
            If Not (objDR Is Nothing) AndAlso objDR.AuftragStatus = 0 Then
                objAuftragAdrRow = objDR 'Vom AB übernehmen!
                objDR = Projektauftrag.TableAuftragAdr.NewAuftrag_AdrRow
                For Each objDC As DataColumn In Projektauftrag.TableAuftragAdr.Columns
                    Select Case objDC.ColumnName
                        Case "AuftragStatus"
                            objDR.AuftragStatus = AuftragStatus
                        Case "SonstKey"
                            objDR.SonstKey = SonstKey
                        Case Else
                            objDR(objDC.ColumnName) = objAuftragAdrRow(objDC.ColumnName)
                    End Select
                Next
                objDR.Gruppe = AuftragAdrGruppe
                Projektauftrag.TableAuftragAdr.AddAuftrag_AdrRow(objDR)

                Projektauftrag.SaveChanges()
                If eMail_Rechnung <> "" Then
                    ' eMail_Rechnung is non-empty only for type 4 with a cached extra-data row, so
                    ' objeMail_RechnungRow is set whenever this line runs.
                    Projektauftrag.DTAuftragSonstDaten.AddAuftrag_SonstDatenRow(AuftragNr, AuftragStatus, SonstKey, objeMail_RechnungRow.WertID, objeMail_RechnungRow.Wert)
                End If
                If EigeneKundennummer <> "" Then
                    Projektauftrag.SetSonstDaten(AuftragStatus, SonstKey, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.EigeneKundennummer, EigeneKundennummer)
                End If

            End If
            ' Afterwards this instance points at the clone, or at whatever the lookup returned
            ' when no status-0 row was found.
            objAuftragAdrRow = objDR
        Else
            ' A status-bound source gets a new target row filled from the base values, after
            ' identity and lock flag are set.
            Dim intGruppe As Integer = AuftragAdrGruppe
            objAuftragAdrRow = Projektauftrag.TableAuftragAdr.NewAuftrag_AdrRow
            objAuftragAdrRow.Gruppe = intGruppe
            objAuftragAdrRow.AuftragNr = Projektauftrag.AuftragNr
            objAuftragAdrRow.AuftragStatus = AuftragStatus
            objAuftragAdrRow.SonstKey = SonstKey
            objAuftragAdrRow.gesperrt = ZielAdrSperren
            CopyFromMyBase()
            Projektauftrag.TableAuftragAdr.AddAuftrag_AdrRow(objAuftragAdrRow)
            If eMail_Rechnung <> "" Then
                Projektauftrag.DTAuftragSonstDaten.AddAuftrag_SonstDatenRow(AuftragNr, AuftragStatus, SonstKey, objeMail_RechnungRow.WertID, objeMail_RechnungRow.Wert)
            End If

            Projektauftrag.SaveChanges()
        End If
        PropertyChanged(cIsStatusabhaengig)
    End Sub

    ''' <summary>
    ''' Needs a bound row on this instance as well, because the indexer writes into
    ''' objAuftragAdrRow.
    ''' </summary>
    Public Sub CopyFrom(Src As clsAuftragAdresse)
        'Wenn Datenzeilen vorhanden sind, die physischen Felder kopieren, in Datenzeile: 
        'MyBase brauche ich hier nicht -> die Properties kopieren, die in Bsv. nur von Row kommen, 
        'so ist es AuftragAdresse!!!
        If Not Src.objAuftragAdrRow Is Nothing Then
            For Each objC As DataColumn In Src.objAuftragAdrRow.Table.Columns
                ' The four identity columns are skipped, so the target keeps its own order,
                ' status, key and group and only the address contents change.
                If Not {"AuftragNr", "AuftragStatus", "SonstKey", "Gruppe"}.Contains(objC.ColumnName) Then
                    objAuftragAdrRow(objC.ColumnName) = Src.objAuftragAdrRow(objC.ColumnName)
                End If
            Next
            eMail_Rechnung = Src.eMail_Rechnung
            Me.ZUGFeRDVariante = Src.ZUGFeRDVariante
            Me.EigeneKundennummer = Src.EigeneKundennummer
        End If
        NotifyAllPropertiesChanged()
    End Sub
    ''' <summary>
    ''' Pushes every base-held value through the overriding setters, so it must run after a row has
    ''' been bound. Because Nummer is assigned too, a positive base number that differs from the
    ''' row's number triggers the Nummer setter and its master-address read.
    ''' </summary>
    Private Sub CopyFromMyBase()
        Suchname = MyBase.Suchname
        AdrGruppe = MyBase.AdrGruppe
        Nummer = MyBase.Nummer
        Anrede = MyBase.Anrede
        Name1 = MyBase.Name1
        Name2 = MyBase.Name2
        Strasse = MyBase.Strasse
        Land = MyBase.Land
        PLZ = MyBase.PLZ
        Ort = MyBase.Ort
        Telefon = MyBase.Telefon
        Fax = MyBase.Fax
        Mobil = MyBase.Mobil
        Bemerkung = MyBase.Bemerkung
        ZuHaenden = MyBase.ZuHaenden
        Name3 = MyBase.Name3
        eMail = MyBase.eMail
        UStIdent = MyBase.UStIdent
        Steuernummer = MyBase.Steuernummer
        Bankname = MyBase.Bankname
        IBAN = MyBase.IBAN
        BIC = MyBase.BIC
        MandatsDatum = MyBase.MandatsDatum
        MandatsNummer = MyBase.MandatsNummer
        Kontoinhaber = MyBase.Kontoinhaber
        Briefanrede = MyBase.Briefanrede
    End Sub
    ''' <summary>
    ''' Cached extra-data row holding the invoice e-mail. The getter searches for it again when it
    ''' is Nothing or detached.
    ''' </summary>
    Dim objeMail_RechnungRow As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow
    Public Overrides Property eMail_Rechnung As String
        Get
            If objeMail_RechnungRow Is Nothing OrElse objeMail_RechnungRow.RowState = DataRowState.Detached Then
                Dim objDRC As List(Of tblAuftrag_SonstDaten.Auftrag_SonstDatenRow)
                ' For final and partial invoices the match ignores SonstKey and takes the first
                ' row with this status. Other statuses also match SonstKey.
                If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung OrElse AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
                    objDRC = (From s As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow In Projektauftrag.DTAuftragSonstDaten Where s.Status = AuftragStatus _
                    AndAlso s.WertID = evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.eMailAdresseRechnung Select s).ToList
                Else
                    objDRC = (From s As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow In Projektauftrag.DTAuftragSonstDaten Where s.Status = AuftragStatus _
                    AndAlso s.SonstKey = SonstKey AndAlso s.WertID = evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.eMailAdresseRechnung Select s).ToList
                End If
                If objDRC.Count > 0 Then
                    objeMail_RechnungRow = objDRC.First
                End If
            End If
            ' Only the postal address (type 4) reports the value. Every other type reads an empty
            ' text even if a row was found.
            If AdrArtNr = 4 AndAlso Not objeMail_RechnungRow Is Nothing Then 'Nur in Begleitadr AuftragsAnschrift darf eine abweichende eMail-Rechnungsadresse angegeben werden!
                Return objeMail_RechnungRow.Wert
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If Not Projektauftrag Is Nothing Then
                ' The comparison goes through the getter, so for types other than 4 any non-empty
                ' value counts as a change. A new extra-data row is added for this status and key
                ' when none is cached.
                If eMail_Rechnung <> value Then
                    If objeMail_RechnungRow Is Nothing Then
                        objeMail_RechnungRow = Projektauftrag.DTAuftragSonstDaten.AddAuftrag_SonstDatenRow(AuftragNr, AuftragStatus, SonstKey, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.eMailAdresseRechnung, value)
                    Else
                        objeMail_RechnungRow.Wert = value
                    End If
                    MyBase.eMail_Rechnung = value
                End If

            End If
        End Set
    End Property
    Public ReadOnly Property Adresse_eMail_Rechnung() As String
        Get
            ' Always queries master group 1 for the current Nummer, ignoring any order-specific
            ' e-mail.
            Return UtilString.NZ(SqlConnect.DLookUp("RechnungsMail", "Adressen", "Gruppe=1 AND Nummer=" & Nummer), "")
            'nur aus Stammadresse!
        End Get
    End Property
    Public Overrides Sub Delete()
        If Nummer > 0 Then
            ' At status 0, clearing the number lets the Nummer setter decide: types 2 and 3 lose
            ' their row, while types 1 and 4 keep a row with number 0. SaveChanges then writes the
            ' result.
            If AuftragStatus = 0 Then
                Nummer = 0
                SaveChanges()
                objAuftragAdrRow = Nothing
            Else
                Dim intGruppe = AuftragAdrGruppe
                ' The table is captured before the reference is cleared, because the adapter needs
                ' it to send the delete.
                Dim objDT = objAuftragAdrRow.Table
                objAuftragAdrRow.Delete()
                objAuftragAdrRow = Nothing
                Dim objTaAuftragAdr As New tblAuftrag_AdrTableAdapters.Auftrag_AdrTableAdapter
                objTaAuftragAdr.Update(objDT)
                objTaAuftragAdr = Nothing
                ' A cached invoice e-mail row belongs to this status, so it is deleted and saved
                ' together with the address.
                If Not objeMail_RechnungRow Is Nothing Then

                    objeMail_RechnungRow.Delete()
                    objeMail_RechnungRow = Nothing
                    Projektauftrag.SaveChangesSonstDaten()
                End If

            End If
            MyBase.Nummer = 0
        End If
        ' Runs whether or not a number was set, so an address without a master number is still
        ' reset.
        Init()
        PropertyChanged(cIsStatusabhaengig)
        MyBase.Delete()
    End Sub

    Public Overrides Sub PropertyChanged(Name As String)
        ' The base notification is raised first. DatenGeaendert then follows only for the operator
        ' and site addresses.
        MyBase.PropertyChanged(Name)
        If AdrArtNr = 2 OrElse AdrArtNr = 3 Then
            RaiseEvent DatenGeaendert()
        End If
    End Sub

    Public Function Gleich(A As clsAuftragAdresse) As Boolean

        ' Without a bound row the result is always True, whatever A holds.
        If objAuftragAdrRow Is Nothing Then
            Return True
        Else
            Return ProjektRegieauftrag.Basis.clsBaseAdresse.Gleich(CType(Me, ProjektRegieauftrag.Basis.clsBaseAdresse), CType(A, ProjektRegieauftrag.Basis.clsBaseAdresse))
        End If
    End Function

    Public Overrides Sub CFG_AddToDataTable(DT As DataTable, ByRef objR As DataRow)
        ' Column names carry the address type as a prefix. For example, AdrArtNr 4 writes
        ' "Adresse4.AuftragStatus" and "Adresse4.SonstKey".
        Dim StrP As String = "Adresse" & AdrArtNr & "."
        ' These columns exist only after CFG_CreateDataTableColumns has run for the same
        ' DataTable.
        MyBase.CFG_AddToDataTable(DT, objR)
        objR(StrP & "AuftragStatus") = AuftragStatus
        objR(StrP & "SonstKey") = SonstKey

    End Sub

    Public Overrides Sub CFG_CreateDataTableColumns(DT As DataTable)
        Dim StrP As String = "Adresse" & AdrArtNr & "."
        MyBase.CFG_CreateDataTableColumns(DT)
        ' The status is stored as Int16 here, although the property is an Integer.
        DT.Columns.Add(New DataColumn(StrP & "AuftragStatus", GetType(Int16)))
        DT.Columns.Add(New DataColumn(StrP & "SonstKey", GetType(String)))

    End Sub

    ''' <summary>
    ''' Signature of the callback that CheckIsReadOnly holds.
    ''' </summary>
    Public Delegate Function DelAdresseIsReadOnly() As Boolean
End Class
