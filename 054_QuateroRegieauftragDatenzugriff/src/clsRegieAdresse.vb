' Presents one address of a Regie order through the clsBaseAdresse properties, with the kind of
' address held in AdrArtNr and labelled "Kunde", "WoBau", "Arbeitsstelle" or "Postanschrift". Each
' overridden getter reads first from the Kleinteil_Adr row in objRow, then from the order header
' field for that kind in RegieDaten, and finally from the base class, while setters write to each
' of these that exists. The constructor finds or creates this kind's row and copies in the master
' Adresse when the row is new, stale or a reload is requested. The invoice e-mail and own customer
' number live in separate Kleinteil_SonstDaten entries keyed by the kind. Option Compare Text
' makes every string = and <> here case-insensitive.
Option Compare Text
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datentypen

''' <summary>
''' AdrArtNr selects the header fields: 1 uses the unprefixed ones, 2 the WB_ ones, 3 the B_ ones
''' and 4 the P_ ones. Any other value matches no Case, so header-backed getters fall through to the
''' base class.
''' </summary>
Public Class clsRegieAdresse
    Inherits clsBaseAdresse
    ''' <summary>
    ''' Kleinteil_Adr row that backs this address. While it is Nothing, getters fall back to header
    ''' and base values, and ReadFromKleinteilKopf clears it on purpose to use exactly that
    ''' fallback.
    ''' </summary>
    Public objRow As tblKleinteil_Adr.Kleinteil_AdrRow
    ''' <summary>
    ''' Cached Kleinteil_SonstDaten row holding the invoice e-mail (WertID 63) for this address
    ''' kind. The eMail_Rechnung getter finds it lazily, or its setter creates it.
    ''' </summary>
    Private objeMail_RechnungRow As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow
    Public Overrides Property eMail_Rechnung As String
        Get
            ' The table is searched only while nothing is cached. Once a row is found, the same
            ' row object is reused on every later read.
            If objeMail_RechnungRow Is Nothing Then
                ' Status is matched against the address kind, not the order number. If several
                ' rows match, the first in table order is used.
                Dim ddrows = From s In Regieauftrag.TableKleinteil_SonstDaten Where s.Status = Me.AdrArtNr AndAlso s.WertID = 63
                                  Select s
                ' ToList runs the query once, so the count check and First work on the same
                ' snapshot.
                Dim lst As List(Of tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow) = ddrows.ToList
                If lst.Count > 0 Then
                    objeMail_RechnungRow = lst.First
                End If
            End If
            If Not objeMail_RechnungRow Is Nothing Then
                Return objeMail_RechnungRow.Wert
            Else
                ' A missing row reads as empty, and the setter's equality check depends on this.
                Return ""
            End If
        End Get
        Set(value As String)

            ' Without an order there is no table to hold the row, so the value is dropped,
            ' including the base copy.
            If Regieauftrag Is Nothing Then
                Exit Property
            End If
            If eMail_Rechnung = value Then
                Exit Property
            End If
            ' A new row is created only for a non-empty value. An empty value with no row never
            ' passes the check above, because the getter then returns "", so the Else branch
            ' always finds a cached row.
            If objeMail_RechnungRow Is Nothing AndAlso value <> "" Then
                ' The new row is keyed by the current AuftragNr and AdrArtNr. The AuftragNr setter
                ' keeps its order number in step afterwards.
                objeMail_RechnungRow = Regieauftrag.TableKleinteil_SonstDaten.AddKleinteil_SonstDatenRow(Me.AuftragNr,
                                                                                                         Me.AdrArtNr, "", 63, value)
            Else
                objeMail_RechnungRow.Wert = value
            End If
            MyBase.eMail_Rechnung = value
        End Set
    End Property
    Public Overrides Property EigeneKundennummer As String
        Get
            ' Kept as a separate Kleinteil_SonstDaten entry of type EigeneKundennummer for this
            ' address kind. It is fetched on every read with no caching, and a missing entry reads
            ' as empty.
            Dim row As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow = Me.Regieauftrag.GetSonstDatenRow(0, Me.AdrArtNr, evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.EigeneKundennummer)
            If Not row Is Nothing Then
                Return row.Wert
            End If
            Return ""
        End Get
        Set(value As String)
            ' SetSonstDaten stores the value under the same key the getter reads.
            Me.Regieauftrag.SetSonstDaten(0, Me.AdrArtNr, evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.EigeneKundennummer, value)

            MyBase.EigeneKundennummer = value
        End Set
    End Property
    Public Overrides Property AuftragNr As String
        Get
            ' Once a row is attached, its KopfNummer takes precedence over the base value.
            If Not objRow Is Nothing Then
                Return objRow.KopfNummer
            Else
                Return MyBase.AuftragNr
            End If
        End Get
        Set(value As String)
            If Not objRow.KopfNummer Is Nothing Then objRow.KopfNummer = value
            ' This keeps the cached invoice e-mail row on the same order number. The
            ' EigeneKundennummer entry is not touched here.
            If Not objeMail_RechnungRow Is Nothing Then
                objeMail_RechnungRow.AuftragNr = value
            End If
            MyBase.AuftragNr = value
        End Set
    End Property

    Public Overrides Property AuftragAdrGruppe As Integer
        Get
            If Not objRow Is Nothing Then
                Return objRow.AdrGruppe
            Else
                Return MyBase.AuftragAdrGruppe
            End If
        End Get
        Set(value As Integer)
            ' The group is mirrored into the header only when a row exists. Without a row, only
            ' the base value changes.
            If Not objRow Is Nothing Then
                objRow.AdrGruppe = value
                If Not Me.Regieauftrag Is Nothing Then
                    If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                        ' Kind 1 writes Gruppe, 2 WB_Gruppe, 3 B_Gruppe and 4 P_Gruppe. Other
                        ' kinds update no header field.
                        Select Case Me.AdrArtNr
                            Case 1
                                Me.Regieauftrag.RegieDaten.Gruppe = value
                            Case 2
                                Me.Regieauftrag.RegieDaten.WB_Gruppe = value
                            Case 3
                                Me.Regieauftrag.RegieDaten.B_Gruppe = value
                            Case 4
                                Me.Regieauftrag.RegieDaten.P_Gruppe = value
                        End Select
                    End If
                End If
            End If
            MyBase.AuftragAdrGruppe = value
        End Set
    End Property

    Public Overrides Property AdrArtNr As Integer
        Get
            If Not objRow Is Nothing Then
                ' Gruppe is tested as a Boolean. A nonzero value is returned, while a row whose
                ' Gruppe is 0 falls through to the base kind passed to the constructor.
                If objRow.Gruppe Then Return objRow.Gruppe
            End If
            Return MyBase.AdrArtNr
        End Get
        Set(value As Integer)
            If Not objRow Is Nothing Then
                ' The kind is written into the row, where it then takes precedence in the getter.
                objRow.Gruppe = value
            End If
            MyBase.AdrArtNr = value
        End Set
    End Property

    Public Overrides Property AdrArtBezeichnung As String
        Get
            ' Choose is 1-based, so kind 3 yields "Arbeitsstelle". A kind outside 1 to 4 yields
            ' Nothing.
            Return Choose(Me.AdrArtNr, "Kunde", "WoBau", "Arbeitsstelle", "Postanschrift")
        End Get
        Set(value As String)
            ' The setter only stores into the base. The getter ignores that value and always
            ' derives the label from AdrArtNr.
            MyBase.AdrArtBezeichnung = value
        End Set
    End Property
    ''' <summary>
    ''' Owning order, which supplies the header data (RegieDaten) and the Kleinteil tables. The
    ''' parameterless constructor leaves it unset.
    ''' </summary>
    Public Property Regieauftrag As clsRegieauftrag
    Public Overrides Property Nummer As Integer
        Get
            ' This lookup order is shared by the address getters: row first, then the header field
            ' for this kind, then the base value.
            If Not objRow Is Nothing Then
                Return objRow.AdrNummer
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.KundenNummer
                        Case 2
                            Return Me.Regieauftrag.RegieDaten.WB_KundenNummer
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_KundenNummer
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.P_KundenNummer
                    End Select
                End If
            End If
            ' This is reached without a row when there is no order, no header data, or a kind
            ' outside 1 to 4.
            Return MyBase.Nummer
        End Get
        Set(value As Integer)

            ' Re-entry guard: ReadFromAdresse assigns Me.Nummer, which would otherwise load and
            ' copy the same master address again without end.
            If blnNummerUpdateLäuft Then Exit Property
            ' Only the row's number changes here. The other row fields are refreshed by
            ' ReadFromAdresse below.
            If Not objRow Is Nothing Then objRow.AdrNummer = value

            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Dim Adr As Adresse = Nothing
                    ' A number of zero or below clears the reference without loading a master
                    ' address, so all other fields keep their old values.
                    If value > 0 Then
                        ' The master record is always looked up in the Kunde group, whatever the
                        ' kind. The constructor instead uses WB_Gruppe for kind 2.
                        Adr = New Adresse(value, Quatero.Adressen.Allgemein.AdrGruppe.Kunde)
                        If Not Adr Is Nothing Then
                            Adr.Nachlesen()
                        End If
                    End If
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.KundenNummer = value
                        Case 2
                            Me.Regieauftrag.RegieDaten.WB_KundenNummer = value
                            ' Choosing a number for kind 2 also resets WB_Gruppe to 1.
                            Me.Regieauftrag.RegieDaten.WB_Gruppe = 1
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_KundenNummer = value
                        Case 4
                            Me.Regieauftrag.RegieDaten.P_KundenNummer = value
                    End Select
                    ' The flag stays set during the copy, so the nested Nummer assignment inside
                    ' ReadFromAdresse returns at the guard.
                    If Not Adr Is Nothing Then
                        blnNummerUpdateLäuft = True
                        Me.ReadFromAdresse(Adr)
                        blnNummerUpdateLäuft = False
                    End If
                End If
            End If
            MyBase.Nummer = value
        End Set
    End Property

    Public Overrides Property Suchname As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.SuchName
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    ' Kind 2 matches an empty Case and leaves the Select without returning, so the
                    ' getter returns the base value. The same holds in the other getters with an
                    ' empty Case 2.
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.Suchname
                        Case 2
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_Suchname
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.P_Suchname
                    End Select
                End If
            End If
            Return MyBase.Suchname
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.SuchName = value
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    ' Kind 2 matches an empty Case, so for it only the row and the base are
                    ' updated.
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.Suchname = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_Suchname = value
                        Case 4
                            Me.Regieauftrag.RegieDaten.P_Suchname = value
                    End Select
                End If
            End If
            MyBase.Suchname = value
        End Set
    End Property

    Public Overrides Property Anrede As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.Anrede
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.Anrede
                        ' Kind 2 returns the base value explicitly, which is the same result the
                        ' empty Case reaches in the other getters.
                        Case 2
                            Return MyBase.Anrede
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_Anrede
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.P_Anrede
                    End Select
                End If
            End If
            Return MyBase.Anrede
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Anrede = value
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.Anrede = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_Anrede = value
                        Case 4
                            Me.Regieauftrag.RegieDaten.P_Anrede = value
                    End Select
                End If
            End If
            MyBase.Anrede = value
        End Set
    End Property
    Public Overrides Property Land As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.Land
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.Land
                        Case 2
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_Land
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.P_Land
                    End Select
                End If
            End If
            Return MyBase.Land
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Land = value
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.Land = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_Land = value
                        Case 4
                            Me.Regieauftrag.RegieDaten.P_Land = value
                    End Select
                End If
            End If
            MyBase.Land = value
        End Set
    End Property
    Public Overrides Property Name1 As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.Name1
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.Name1
                        Case 2
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_Name1
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.P_Name1
                    End Select
                End If
            End If
            Return MyBase.Name1
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Name1 = value
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.Name1 = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_Name1 = value
                        Case 4
                            Me.Regieauftrag.RegieDaten.P_Name1 = value
                    End Select
                End If
            End If
            MyBase.Name1 = value
        End Set
    End Property

    Public Overrides Property Name2 As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.Name2
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.Name2
                        Case 2
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_Name2
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.P_Name2
                    End Select
                End If
            End If
            Return MyBase.Name2
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Name2 = value
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.Name2 = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_Name2 = value
                        Case 4
                            Me.Regieauftrag.RegieDaten.P_Name2 = value
                    End Select
                End If
            End If
            MyBase.Name2 = value
        End Set
    End Property
    Public Overrides Property Name3 As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.Name3
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    ' The address Name3 maps to the header's Name4 fields (Name4, B_Name4), while
                    ' the header's Name3 fields back ZuHaenden. Kind 4 has no such field and reads
                    ' as empty.
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.Name4
                        Case 2
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_Name4
                        Case 4
                            Return ""
                    End Select
                End If
            End If
            Return MyBase.Name3
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Name3 = value
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.Name4 = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_Name4 = value
                        ' Kind 4 has no header field for this value, so only the row and the base
                        ' keep it.
                        Case 4
                    End Select
                End If
            End If
            MyBase.Name3 = value
        End Set
    End Property
    Public Overrides Property Strasse As String
        Get
            If Not objRow Is Nothing Then
                ' The row column is named Straße, while the property and header fields use
                ' Strasse.
                Return objRow.Straße
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.Strasse
                        Case 2
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_Strasse
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.P_Strasse
                    End Select
                End If
            End If
            Return MyBase.Strasse
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Straße = value
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.Strasse = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_Strasse = value
                        Case 4
                            Me.Regieauftrag.RegieDaten.P_Strasse = value
                    End Select
                End If
            End If
            MyBase.Strasse = value
        End Set
    End Property
    Public Overrides Property PLZ As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.PLZ
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.PLZ
                        Case 2
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_PLZ
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.P_PLZ
                    End Select
                End If
            End If
            Return MyBase.PLZ
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.PLZ = value
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.PLZ = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_PLZ = value
                        Case 4
                            Me.Regieauftrag.RegieDaten.P_PLZ = value
                    End Select
                End If
            End If
            MyBase.PLZ = value
        End Set
    End Property
    Public Overrides Property Ort As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.Ort
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.Ort
                        Case 2
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_Ort
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.P_Ort
                    End Select
                End If
            End If
            Return MyBase.Ort
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Ort = value
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.Ort = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_Ort = value
                        Case 4
                            Me.Regieauftrag.RegieDaten.P_Ort = value
                    End Select
                End If
            End If
            MyBase.Ort = value
        End Set
    End Property
    Public Overrides Property ZuHaenden As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.zuHänden
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            ' ZuHaenden reads the header's Name3 fields rather than a separate
                            ' column.
                            Return Me.Regieauftrag.RegieDaten.Name3
                        Case 2
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_Name3
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.P_Name3
                    End Select
                End If
            End If
            Return MyBase.ZuHaenden
        End Get
        Set(value As String)
            ' Only the row copy is cut to 40 characters. A 45-character value is stored as its
            ' first 40 in the row but in full in the header and base.
            If Not objRow Is Nothing Then objRow.zuHänden = Left(value, 40)
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.Name3 = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_Name3 = value
                        Case 4
                            Me.Regieauftrag.RegieDaten.P_Name3 = value
                    End Select
                End If
            End If
            MyBase.ZuHaenden = value
        End Set
    End Property

    Public Property ZuHaendenDrucken As Boolean
        Get
            ' Only the customer address (kind 1) has a stored flag, and every other kind always
            ' reports True and ignores assignments. Kind 1 reads the header directly, so
            ' Regieauftrag and RegieDaten must be set for it.
            If Me.AdrArtNr = 1 Then
                Return Me.Regieauftrag.RegieDaten.ZuHändenDrucken
            End If
            Return True
        End Get
        Set(value As Boolean)
            If Me.AdrArtNr = 1 Then
                Me.Regieauftrag.RegieDaten.ZuHändenDrucken = value
            End If
            ' The change notification is raised for every kind, even when nothing was stored.
            PropertyChanged("ZuHaendenDrucken")
        End Set
    End Property
    Public Overrides Property Telefon As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.Telefon
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.Telefon
                        Case 2
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_Telefon
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.P_Telefon
                    End Select
                End If
            End If
            Return MyBase.Telefon
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Telefon = value
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.Telefon = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_Telefon = value
                        Case 4
                            Me.Regieauftrag.RegieDaten.P_Telefon = value
                    End Select
                End If
            End If
            MyBase.Telefon = value
        End Set
    End Property
    Public Overrides Property Mobil As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.Handy
            End If
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.Handy
                        Case 2
                        Case 3
                            Return Me.Regieauftrag.RegieDaten.B_Handy
                        Case 4
                            ' Kind 4 has no mobile field in the header. It reads as empty here,
                            ' and the setter keeps the value only in the row and base.
                            Return ""
                    End Select
                End If
            End If
            Return MyBase.Mobil
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Handy = value
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.Handy = value
                        Case 2
                        Case 3
                            Me.Regieauftrag.RegieDaten.B_Handy = value
                        Case 4
                    End Select
                End If
            End If
            MyBase.Mobil = value
        End Set
    End Property
    Public Overrides Property Bankname As String
        Get
            ' Bank details, like eMail, UStIdent and Steuernummer, exist only on the row and in
            ' the base class, with no header copy.
            If Not objRow Is Nothing Then
                Return objRow.Bankname
            End If
            Return MyBase.Bankname
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Bankname = value
            MyBase.Bankname = value
        End Set
    End Property
    Public Overrides Property Kontoinhaber As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.Kontoinhaber
            End If
            Return MyBase.Kontoinhaber
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Kontoinhaber = value
            MyBase.Kontoinhaber = value
        End Set
    End Property
    Public Overrides Property IBAN As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.IBAN
            End If
            Return MyBase.IBAN
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.IBAN = value
            MyBase.IBAN = value
        End Set
    End Property
    Public Overrides Property BIC As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.BIC
            End If
            Return MyBase.BIC
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.BIC = value
            MyBase.BIC = value
        End Set
    End Property
    Public Overrides Property VertretenDurch As String
        Get
            ' Kinds 1 and 4 share the single header field VertretenDurch, and kinds 2 and 3 fall
            ' through to the base. There is no row column for this value.
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Return Me.Regieauftrag.RegieDaten.VertretenDurch
                        Case 2
                        Case 3
                        Case 4
                            Return Me.Regieauftrag.RegieDaten.VertretenDurch
                    End Select
                End If
            End If
            Return MyBase.VertretenDurch
        End Get
        Set(value As String)
            ' Unlike the other setters, this one never updates the base value, and it raises the
            ' notification only when header data exists.
            If Not Me.Regieauftrag Is Nothing Then
                If Not Me.Regieauftrag.RegieDaten Is Nothing Then
                    Select Case Me.AdrArtNr
                        Case 1
                            Me.Regieauftrag.RegieDaten.VertretenDurch = value
                        Case 2
                        Case 3
                        Case 4
                            Me.Regieauftrag.RegieDaten.VertretenDurch = value
                    End Select
                    PropertyChanged("VertretenDurch")
                End If
            End If
        End Set
    End Property
    Public Overrides Property eMail As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.eMail
            End If
            Return MyBase.eMail
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.eMail = value
            MyBase.eMail = value
        End Set
    End Property
    Public Overrides Property UStIdent As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.UStIdent
            End If
            Return MyBase.UStIdent
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.UStIdent = value
            MyBase.UStIdent = value
        End Set
    End Property
    Public Overrides Property Steuernummer As String
        Get
            If Not objRow Is Nothing Then
                Return objRow.Steuernummer
            End If
            Return MyBase.Steuernummer
        End Get
        Set(value As String)
            If Not objRow Is Nothing Then objRow.Steuernummer = value
            MyBase.Steuernummer = value
        End Set
    End Property
    ''' <summary>
    ''' Copies a master Adresse into this object through the property setters, so each value lands
    ''' in the row, the header fields and the base as those setters decide. Nummer is assigned
    ''' first, and when this is called from the Nummer setter the guard stops that assignment from
    ''' recursing.
    ''' </summary>
    Public Sub ReadFromAdresse(Adr As Adresse)
        Me.Nummer = Adr.Nummer
        Me.AuftragAdrGruppe = Adr.Gruppe
        Me.Anrede = NZ(Adr.Anrede)
        Me.Suchname = NZ(Adr.SuchName)
        Me.Name1 = NZ(Adr.Name1)
        Me.Name2 = NZ(Adr.Name2)
        ' The master Name3 goes to Name4, which this class does not override. The Name3 property
        ' itself is not set here.
        Me.Name4 = NZ(Adr.Name3)
        Me.ZuHaenden = NZ(Adr.zuHänden)
        Me.Strasse = NZ(Adr.Strasse)
        Me.PLZ = NZ(Adr.PLZ)
        Me.Ort = NZ(Adr.Ort)
        Me.Land = NZ(Adr.Land)
        Me.Bemerkung = NZ(Adr.InterneBemerkung)
        ' Telefon and Handy are assigned without NZ, unlike the neighbouring fields.
        Me.Telefon = Adr.Telefon
        Me.Mobil = Adr.Handy
        Me.eMail = NZ(Adr.eMail)
        Me.Fax = NZ(Adr.Fax)

        Me.UStIdent = NZ(Adr.UStIdNr)
        Me.IBAN = NZ(Adr.IBAN)
        Me.BIC = NZ(Adr.BIC)
        Me.Kontoinhaber = NZ(Adr.KontoInhaber)
        Me.Bankname = NZ(Adr.Bankname)

        ' MandatsDatum is copied only when it is later than the cut-off; otherwise the current
        ' value is kept.
        If Adr.MandatsDatum > DateSerial(1899, 31, 12) Then
            Me.MandatsDatum = Adr.MandatsDatum
        End If
        Me.MandatsNummer = Adr.Mandatsnummer
        Me.Steuernummer = Adr.Steuernummer

        ' The invoice e-mail is looked up in the Adressen table by group 1 and the master number.
        ' It is then stored through eMail_Rechnung, which creates or updates the SonstDaten row.
        Me.eMail_Rechnung = DLookUp("RechnungsMail", "Adressen", "Gruppe=1 AND Nummer=" & Adr.Nummer)
    End Sub

    ''' <summary>
    ''' Input-facing view of MandatsDatum: the 12/31/1899 sentinel becomes Nothing, so an unset date
    ''' shows as blank.
    ''' </summary>
    Public Property EingabeMandatsDatum As Nullable(Of Date)
        Get
            ' The sentinel is checked through MandatsDatum, which maps a null row value to it.
            If Me.MandatsDatum = #12/31/1899# Then Return Nothing
            If objRow Is Nothing Then
                Return MyBase.MandatsDatum
            Else
                Return objRow.MandatsDatum
            End If
        End Get
        Set(value As Nullable(Of Date))
            ' Writing through MandatsDatum keeps the row and the base in step.
            Me.MandatsDatum = value
            PropertyChanged("EingabeMandatsDatum")
        End Set
    End Property

    Public Overrides Property MandatsDatum As Date
        Get
            If Not objRow Is Nothing Then
                ' A database null is reported as 12/31/1899, which EingabeMandatsDatum turns back
                ' into Nothing.
                If objRow.IsMandatsDatumNull Then Return #12/31/1899#
                Return objRow.MandatsDatum
            Else
                Return MyBase.MandatsDatum
            End If
        End Get
        Set(value As Date)
            ' The row receives whatever date is given, so the sentinel assigned here is stored as
            ' a real date rather than as null.
            If Not objRow Is Nothing Then
                objRow.MandatsDatum = value
            End If
            MyBase.MandatsDatum = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the order header's values for this kind into the attached row. The row reference is
    ''' cleared first so the getters below skip the row and read header or base values, and it is
    ''' restored afterwards.
    ''' </summary>
    Public Sub ReadFromKleinteilKopf(K As clsRegieauftrag)
        Dim row As tblKleinteil_Adr.Kleinteil_AdrRow = objRow
        ' Without clearing it, each Me.X getter would return the row's own current value and
        ' nothing would change.
        objRow = Nothing
        With row
            .AdrNummer = Me.Nummer
            .AdrGruppe = Me.AuftragAdrGruppe
            .Anrede = NZ(Me.Anrede)
            .SuchName = NZ(Me.Suchname)

            .Name1 = NZ(Me.Name1)
            .Name2 = NZ(Me.Name2)

            ' The row's Name4 column receives Name3, which here reads the header's Name4 field,
            ' cut to 40 characters.
            .Name4 = Left(NZ(Me.Name3), 40)

            .zuHänden = NZ(Me.ZuHaenden)

            .Straße = NZ(Me.Strasse)
            .PLZ = NZ(Me.PLZ)
            .Ort = NZ(Me.Ort)
            .Land = NZ(Me.Land)
            .Bemerkung = NZ(Me.Bemerkung)
            .eMail = NZ(Me.eMail)
            .Fax = NZ(Me.Fax)
        End With
        ' The row is restored before the e-mail step so that AuftragNr and later reads use it
        ' again. Bank and tax columns are left untouched.
        objRow = row
        ' This is the same lookup as in ReadFromAdresse, keyed by the number now held in this
        ' object.
        Me.eMail_Rechnung = DLookUp("RechnungsMail", "Adressen", "Gruppe=1 AND Nummer=" & Me.Nummer)
    End Sub

    ''' <summary>
    ''' Builds the address for kind AdrArt of the given order. AdrReload forces the master address
    ''' to be copied again even when the stored row still matches.
    ''' </summary>
    Public Sub New(ARegieauftrag As clsRegieauftrag, AdrArt As Integer, AdrReload As Boolean)
        MyBase.New(AdrArt)
        ' The flag is cleared before any setter runs, because the setters called below check it.
        blnNummerUpdateLäuft = False
        Me.Regieauftrag = ARegieauftrag
        objRow = Nothing
        Dim Adr As Adresse = Nothing
        Dim AddNew As Boolean = False

        ' Finds this kind's row among the order's address rows by Gruppe.
        Dim rw = (From row In Regieauftrag.TableKleinteil_Adr.Rows Select r = CType(row, tblKleinteil_Adr.Kleinteil_AdrRow) Where r.Gruppe = AdrArt Select r)
        ' AddNew marks a stored row whose AdrNummer no longer matches the header's number for the
        ' kind, for example 4711 in the row against 4712 in the header. Such a row is refreshed in
        ' place, not replaced.
        If Not rw Is Nothing AndAlso rw.Count > 0 Then
            objRow = rw.First
            Select Case AdrArt
                Case 1
                    If objRow.AdrNummer <> Regieauftrag.RegieDaten.KundenNummer Then
                        AddNew = True
                    End If
                Case 2
                    If objRow.AdrNummer <> Regieauftrag.RegieDaten.WB_KundenNummer Then
                        AddNew = True
                    End If
                Case 3
                    If objRow.AdrNummer <> Regieauftrag.RegieDaten.B_KundenNummer Then
                        AddNew = True
                    End If
                Case 4
                    If objRow.AdrNummer <> Regieauftrag.RegieDaten.P_KundenNummer Then
                        AddNew = True
                    End If
            End Select
        End If
        ' Master data is loaded when there is no row, when the row's number disagrees with the
        ' header, or when a reload was requested.
        If objRow Is Nothing OrElse AddNew OrElse AdrReload Then
            rw = Nothing
            Select Case AdrArt
                Case 1
                    Adr = New Adresse(Regieauftrag.RegieDaten.KundenNummer, Quatero.Adressen.Allgemein.AdrGruppe.Kunde)
                Case 2
                    ' Kind 2 uses the header's WB_Gruppe as the lookup group, while kinds 1, 3 and
                    ' 4 use Kunde.
                    Adr = New Adresse(Regieauftrag.RegieDaten.WB_KundenNummer, Regieauftrag.RegieDaten.WB_Gruppe)
                Case 3
                    Adr = New Adresse(Regieauftrag.RegieDaten.B_KundenNummer, Quatero.Adressen.Allgemein.AdrGruppe.Kunde)
                Case 4
                    Adr = New Adresse(Regieauftrag.RegieDaten.P_KundenNummer, Quatero.Adressen.Allgemein.AdrGruppe.Kunde)
            End Select
            If Not Adr Is Nothing Then
                Adr.Nachlesen()
            End If
            ' With no existing row, a new one is built. It is filled while detached and added to
            ' the table only at the end.
            If Not AddNew AndAlso objRow Is Nothing Then
                objRow = Regieauftrag.TableKleinteil_Adr.NewKleinteil_AdrRow
                ' This sets the new row's Gruppe, so AdrArtNr, which prefers a nonzero row value,
                ' resolves to AdrArt in the copies that follow.
                Me.AdrArtNr = AdrArt
                If Not Adr Is Nothing Then
                    ' Bank and tax data come from the master address because the header has no
                    ' fields for them. ReadFromKleinteilKopf below does not touch these columns.
                    With objRow
                        .UStIdent = NZ(Adr.UStIdNr)
                        .IBAN = NZ(Adr.IBAN)
                        .BIC = NZ(Adr.BIC)
                        .Kontoinhaber = NZ(Adr.KontoInhaber)
                        .Bankname = NZ(Adr.Bankname)
                        If Adr.MandatsDatum > DateSerial(1899, 12, 31) Then
                            .MandatsDatum = Adr.MandatsDatum
                        End If
                        .MandatsNummer = Adr.Mandatsnummer
                        .Steuernummer = Adr.Steuernummer
                    End With
                End If
                ' Name, street and contact fields come from the header, not from the master
                ' address.
                Me.ReadFromKleinteilKopf(Regieauftrag)
                Me.AuftragNr = Regieauftrag.AuftragNr
                ' A row created here starts with status RegieAngebot.
                Me.objRow.AuftragStatus = TypAuftragStatus.RegieAngebot
                Regieauftrag.TableKleinteil_Adr.AddKleinteil_AdrRow(objRow)
            ElseIf Not Adr Is Nothing Then
                If objRow Is Nothing Then
                    objRow = Regieauftrag.TableKleinteil_Adr.NewKleinteil_AdrRow
                    Me.AdrArtNr = AdrArt
                    Me.ReadFromAdresse(Adr)
                    Me.AuftragNr = Regieauftrag.AuftragNr
                    Me.objRow.AuftragStatus = TypAuftragStatus.RegieAngebot
                    Regieauftrag.TableKleinteil_Adr.AddKleinteil_AdrRow(objRow)
                Else
                    Me.ReadFromAdresse(Adr)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' True while the Nummer setter copies a master address, so the nested Nummer assignment exits
    ''' immediately.
    ''' </summary>
    Private blnNummerUpdateLäuft As Boolean
    ''' <summary>
    ''' Creates an address of kind 0 with no order and no row. Getters that check for these fall
    ''' back to the base values.
    ''' </summary>
    Public Sub New()
        MyBase.New(0)
        blnNummerUpdateLäuft = False
    End Sub
End Class
