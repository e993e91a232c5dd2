' Wraps the rows of the order detail table and its bundle sub-table in bindable objects, and adds
' a collection that loads the positions of one order. clsArtikelBestellPos and
' clsArtikelBestellPos_BundlePos each work in two modes. With a typed row attached, their
' properties read and write that row; without one, they use private fields. The
' CopyToTemp/CopyFromTemp pairs move values between a row-bound instance and a detached one. The
' getters of EKBrutto, EKNetto and GesamtEKBrutto compute their values on each read from
' Einzelpreis, Rabatt, MWSTSatz and Menge, and their setters work backwards into Rabatt.
' clsArtikelBestellPosCollection loads the order's articles first and then builds one position per
' detail row.
Option Strict Off
Option Explicit On

Imports Quatero.Basis.Base.Tools.clsEventTools
Imports System.Collections.ObjectModel
Imports Libras.Artikel.Allgemein.clsClassBase

''' <summary>
''' An instance made with New() has no row and starts in field mode. The two-argument constructor
''' binds a row and the owning clsArtikelBestellVorgang, which AnzahlKundenreservierungen needs.
''' Each row-backed setter reports its change through the base class's PropertyChanged after
''' writing, in either mode.
''' </summary>
Public Class clsArtikelBestellPos
    Inherits clsBaseDBDaten

    ''' <summary>
    ''' When not Nothing, this row is the only source and target of the row-backed properties, and
    ''' those properties then ignore the private fields below. Only CopyToTemp and CopyFromTemp
    ''' touch the fields directly.
    ''' </summary>
    Private objRow As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow

    Private objBundlePos As List(Of clsArtikelBestellPos_BundlePos)

    ''' <summary>
    ''' Detached-mode storage, one field per row-backed property. The properties read and write
    ''' these fields only while objRow is Nothing, and another instance's CopyToTemp fills them
    ''' directly.
    ''' </summary>
    Private intVorgangNr As Integer
    Private shtLfdNr As Int16
    Private intArtikelident As Integer
    Private objArtikel As clsArtikel
    Private dblMenge As Double
    Private strBestellSchlüssel As String
    Private datErfasstDatum As Date
    Private datErledigtDatum As Date
    Private dblRemittierbar As Double
    Private datRemittierbarBis As Date
    Private dblPartie As Double
    Private shtVersandart As Int16
    Private bytBedingung As Byte
    Private strVerlagsauslieferung As String
    Private dblRabatt As Double
    Private dblEinzelpreis As Double
    Private shtAdressat As Int16
    Private dblMengeZugewiesen As Double
    ''' <summary>
    ''' Unlike the other string fields, this one is initialised, so Abholername on a detached
    ''' instance is not Nothing before anything is assigned.
    ''' </summary>
    Private strAbholername As String = ""
    Private dblMengeRemittiert As Double
    Private blnVormerken As Boolean
    Private strBemerkung As String
    Private intUrLieferantNr As Integer
    Private strRückmeldung As String
    Private intParentVorgangNr As Integer
    Private shtParentLfdNr As Int16
    Private intTmpLieferantNr As Integer
    Private blnTMPGeändert As Boolean
    Private strTmpStatus As String
    Private shtAbteilung As Int16
    Private dblMWSTSatz As Double
    Private strUnserZeichen As String
    Private strReferenzNummer As String

    ''' <summary>
    ''' Switches the instance between modes. A row makes every row-backed property use it, and
    ''' Nothing returns them to the private fields. The field values are left untouched either way,
    ''' so values set while detached reappear after SetRow(Nothing). No PropertyChanged is raised
    ''' here.
    ''' </summary>
    Public Sub SetRow(R As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow)
        Me.objRow = R
    End Sub

    Public ReadOnly Property BundlePos As List(Of clsArtikelBestellPos_BundlePos)
        Get
            If Me.objBundlePos Is Nothing Then
                Dim dt As New tblArtikel_LieferantBestellungen_Details_BundlesTableAdapters.Artikel_LieferantBestellungen_Details_BundlesTableAdapter
                ' Bundle rows are looked up by the position's key, VorgangNr plus LfdNr. The key
                ' is read through the properties, so the attached row's key is used when a row is
                ' attached.
                Dim DtWorker As tblArtikel_LieferantBestellungen_Details_Bundles.Artikel_LieferantBestellungen_Details_BundlesDataTable = dt.GetDataByVorgangNr_LfdNr(Me.VorgangNr, Me.LfdNr)
                dt = Nothing

                For Each R As tblArtikel_LieferantBestellungen_Details_Bundles.Artikel_LieferantBestellungen_Details_BundlesRow In DtWorker

                Next
            End If
            Return objBundlePos
        End Get
    End Property
    ''' <summary>
    ''' Pushes this instance's private fields into Dest through Dest's property setters. A row-bound
    ''' Dest therefore gets the values written into its row and raises one change notification per
    ''' property. The fields are read directly, so for a row-bound source the values come from its
    ''' last CopyToTemp or detached edits, not from its row. Artikel, Parent and bundle data are not
    ''' copied.
    ''' </summary>
    Public Sub CopyFromTemp(ByVal Dest As clsArtikelBestellPos)

        Dest.VorgangNr = intVorgangNr
        Dest.LfdNr = shtLfdNr
        Dest.Artikelident = intArtikelident
        Dest.Menge = dblMenge
        Dest.BestellSchluessel = strBestellSchlüssel
        Dest.ErfasstDatum = datErfasstDatum
        Dest.ErledigtDatum = datErledigtDatum
        Dest.Remittierbar = dblRemittierbar
        Dest.RemittierbarBis = datRemittierbarBis
        Dest.Partie = dblPartie
        Dest.Versandart = shtVersandart
        Dest.Bedingung = bytBedingung
        Dest.Verlagsauslieferung = strVerlagsauslieferung
        Dest.Rabatt = dblRabatt
        Dest.Einzelpreis = dblEinzelpreis
        Dest.Adressat = shtAdressat
        Dest.MengeZugewiesen = dblMengeZugewiesen
        Dest.Abholername = strAbholername
        Dest.MengeRemittiert = dblMengeRemittiert
        Dest.Vormerken = blnVormerken
        Dest.Bemerkung = strBemerkung
        Dest.UrLieferantNr = intUrLieferantNr
        Dest.Rueckmeldung = strRückmeldung
        Dest.ParentVorgangNr = intParentVorgangNr
        Dest.ParentLfdNr = shtParentLfdNr
        Dest.TmpLieferantNr = intTmpLieferantNr
        Dest.TMPGeaendert = blnTMPGeändert
        Dest.TmpStatus = strTmpStatus
        Dest.Abteilung = shtAbteilung
        Dest.MWSTSatz = dblMWSTSatz
        Dest.UnserZeichen = strUnserZeichen
        Dest.ReferenzNummer = strReferenzNummer
    End Sub

    ''' <summary>
    ''' Snapshots this instance into Dest's private fields, reading through the properties so that a
    ''' bound row supplies the values. Nothing happens when this instance has no row. Dest's setters
    ''' are bypassed, so no notifications fire, and the copied values show through Dest's properties
    ''' only while Dest is detached. A round trip that fits these rules:
    ''' rowBound.CopyToTemp(detached), edit detached, then detached.CopyFromTemp(rowBound).
    ''' </summary>
    Public Sub CopyToTemp(ByVal Dest As clsArtikelBestellPos)
        If Me.objRow Is Nothing Then Exit Sub

        Dest.intVorgangNr = Me.VorgangNr
        Dest.shtLfdNr = Me.LfdNr
        Dest.intArtikelident = Me.Artikelident
        Dest.dblMenge = Me.Menge
        Dest.strBestellSchlüssel = Me.BestellSchluessel
        Dest.datErfasstDatum = Me.ErfasstDatum
        Dest.datErledigtDatum = Me.ErledigtDatum
        Dest.dblRemittierbar = Me.Remittierbar
        Dest.datRemittierbarBis = Me.RemittierbarBis
        Dest.dblPartie = Me.Partie
        Dest.shtVersandart = Me.Versandart
        Dest.bytBedingung = Me.Bedingung
        Dest.strVerlagsauslieferung = Me.Verlagsauslieferung
        Dest.dblRabatt = Me.Rabatt
        Dest.dblEinzelpreis = Me.Einzelpreis
        Dest.shtAdressat = Me.Adressat
        Dest.dblMengeZugewiesen = Me.MengeZugewiesen
        Dest.strAbholername = Me.Abholername
        Dest.dblMengeRemittiert = Me.MengeRemittiert
        Dest.blnVormerken = Me.Vormerken
        Dest.strBemerkung = Me.Bemerkung
        Dest.intUrLieferantNr = Me.UrLieferantNr
        Dest.strRückmeldung = Me.Rueckmeldung
        Dest.intParentVorgangNr = Me.ParentVorgangNr
        Dest.shtParentLfdNr = Me.ParentLfdNr
        Dest.intTmpLieferantNr = Me.TmpLieferantNr
        Dest.blnTMPGeändert = Me.TMPGeaendert
        Dest.strTmpStatus = Me.TmpStatus
        Dest.shtAbteilung = Me.Abteilung
        Dest.dblMWSTSatz = Me.MWSTSatz
        Dest.strUnserZeichen = Me.UnserZeichen
        Dest.strReferenzNummer = Me.ReferenzNummer
    End Sub

    ''' <summary>
    ''' The same pattern holds for the row-backed properties below. The getter reads objRow if one
    ''' is attached and otherwise the private field. The setter writes to the same place and then
    ''' calls PropertyChanged with the property's name.
    ''' </summary>
    Public Property VorgangNr As Integer
        Get
            If Me.objRow Is Nothing Then
                VorgangNr = intVorgangNr
            Else
                VorgangNr = Me.objRow.VorgangNr
            End If
        End Get
        Set(ByVal Value As Integer)
            If Me.objRow Is Nothing Then
                intVorgangNr = Value
            Else
                Me.objRow.VorgangNr = Value
            End If
            Me.PropertyChanged("VorgangNr")
        End Set
    End Property

    Public Property LfdNr As Short
        Get
            If Me.objRow Is Nothing Then
                LfdNr = shtLfdNr
            Else
                LfdNr = Me.objRow.LfdNr
            End If
        End Get
        Set(ByVal Value As Short)
            If Me.objRow Is Nothing Then
                shtLfdNr = Value
            Else
                Me.objRow.LfdNr = Value
            End If
            Me.PropertyChanged("LfdNr")
        End Set
    End Property

    Public Property Artikelident As Integer
        Get
            If Me.objRow Is Nothing Then
                Artikelident = intArtikelident
            Else
                Artikelident = Me.objRow.Artikelident
            End If
        End Get
        Set(ByVal Value As Integer)
            If Me.objRow Is Nothing Then
                intArtikelident = Value
            Else
                Me.objRow.Artikelident = Value
            End If
            Me.PropertyChanged("Artikelident")
        End Set
    End Property

    ''' <summary>
    ''' Not kept in the row and not copied by CopyToTemp or CopyFromTemp. It is assigned from
    ''' outside, for example by clsArtikelBestellPosCollection.CreateArtikelBestellPos. It is
    ''' Overridable, so a subclass can change how the article is held.
    ''' </summary>
    Public Overridable Property Artikel As clsArtikel
        Get
            Return objArtikel
        End Get
        Set(ByVal Value As clsArtikel)
            objArtikel = Value
            Me.PropertyChanged("Artikel")
        End Set
    End Property

    Public Property Menge As Double
        Get
            If Me.objRow Is Nothing Then
                Menge = dblMenge
            Else
                Menge = Me.objRow.Menge
            End If
        End Get
        Set(ByVal Value As Double)
            If Me.objRow Is Nothing Then
                dblMenge = Value
            Else
                Me.objRow.Menge = Value
            End If
            Me.PropertyChanged("Menge")
        End Set
    End Property

    Public Property BestellSchluessel As String
        Get
            If Me.objRow Is Nothing Then
                BestellSchluessel = strBestellSchlüssel
            Else
                BestellSchluessel = Me.objRow.BestellSchlüssel
            End If
        End Get
        Set(ByVal Value As String)
            If Me.objRow Is Nothing Then
                strBestellSchlüssel = Value
            Else
                Me.objRow.BestellSchlüssel = Value
            End If
            ' Both spellings are announced, so bindings to BestellSchluessel and to the alias
            ' BestellSchlüssel both refresh.
            Me.PropertyChanged("BestellSchluessel")
            Me.PropertyChanged("BestellSchlüssel")
        End Set
    End Property

    ''' <summary>
    ''' Alias that delegates to BestellSchluessel in both directions, so mode handling and
    ''' notifications stay in one place.
    ''' </summary>
    Public Property BestellSchlüssel As String
        Get
            Return BestellSchluessel
        End Get
        Set(value As String)
            BestellSchluessel = value
        End Set
    End Property

    Public Property ErfasstDatum As Date
        Get
            If Me.objRow Is Nothing Then
                ErfasstDatum = datErfasstDatum
            Else
                ErfasstDatum = Me.objRow.ErfasstDatum
            End If
        End Get
        Set(ByVal Value As Date)
            If Me.objRow Is Nothing Then
                datErfasstDatum = Value
            Else
                Me.objRow.ErfasstDatum = Value
            End If
            Me.PropertyChanged("ErfasstDatum")
        End Set
    End Property

    Public Property ErledigtDatum As Date
        Get
            If Me.objRow Is Nothing Then
                ErledigtDatum = datErledigtDatum
            Else
                ErledigtDatum = Me.objRow.ErledigtDatum
            End If
        End Get
        Set(ByVal Value As Date)
            If Me.objRow Is Nothing Then
                datErledigtDatum = Value
            Else
                Me.objRow.ErledigtDatum = Value
            End If
            Me.PropertyChanged("ErledigtDatum")
        End Set
    End Property

    Public Property Remittierbar As Double
        Get
            If Me.objRow Is Nothing Then
                Remittierbar = dblRemittierbar
            Else
                Remittierbar = Me.objRow.Remittierbar
            End If
        End Get
        Set(ByVal Value As Double)
            If Me.objRow Is Nothing Then
                dblRemittierbar = Value
            Else
                Me.objRow.Remittierbar = Value
            End If
            Me.PropertyChanged("Remittierbar")
        End Set
    End Property

    Public Property RemittierbarBis As Date
        Get
            If Me.objRow Is Nothing Then
                RemittierbarBis = datRemittierbarBis
            Else
                RemittierbarBis = Me.objRow.RemittierbarBis
            End If
        End Get
        Set(ByVal Value As Date)
            If Me.objRow Is Nothing Then
                datRemittierbarBis = Value
            Else
                Me.objRow.RemittierbarBis = Value
            End If
            Me.PropertyChanged("RemittierbarBis")
        End Set
    End Property

    Public Property Partie As Double
        Get
            If Me.objRow Is Nothing Then
                Partie = dblPartie
            Else
                Partie = Me.objRow.Partie
            End If
        End Get
        Set(ByVal Value As Double)
            If Me.objRow Is Nothing Then
                dblPartie = Value
            Else
                ' In row mode the value goes through CShort before it is stored. CShort rounds to
                ' the nearest whole number with ties to even, so 2.5 gives 2 and 3.5 gives 4. It
                ' throws OverflowException outside -32768 to 32767. Detached mode keeps the Double
                ' unchanged, so the same assignment can read back differently depending on the
                ' mode.
                Me.objRow.Partie = CShort(Value)
            End If
            Me.PropertyChanged("Partie")
        End Set
    End Property

    Public Property Versandart As Short
        Get
            If Me.objRow Is Nothing Then
                Versandart = shtVersandart
            Else
                Versandart = Me.objRow.Versandart
            End If
        End Get
        Set(ByVal Value As Short)
            If Me.objRow Is Nothing Then
                shtVersandart = Value
            Else
                Me.objRow.Versandart = Value
            End If
            Me.PropertyChanged("Versandart")
        End Set
    End Property

    Public Property Bedingung As Byte
        Get
            If Me.objRow Is Nothing Then
                Bedingung = bytBedingung
            Else
                Bedingung = Me.objRow.Bedingung
            End If
        End Get
        Set(ByVal Value As Byte)
            If Me.objRow Is Nothing Then
                bytBedingung = Value
            Else
                Me.objRow.Bedingung = Value
            End If
            Me.PropertyChanged("Bedingung")
        End Set
    End Property

    Public Property Verlagsauslieferung As String
        Get
            If Me.objRow Is Nothing Then
                Verlagsauslieferung = strVerlagsauslieferung
            Else
                Verlagsauslieferung = Me.objRow.Verlagsauslieferung
            End If
        End Get
        Set(ByVal Value As String)
            If Me.objRow Is Nothing Then
                strVerlagsauslieferung = Value
            Else
                Me.objRow.Verlagsauslieferung = Value
            End If
            Me.PropertyChanged("Verlagsauslieferung")
        End Set
    End Property

    Public Property Rabatt As Double
        Get
            If Me.objRow Is Nothing Then
                Rabatt = dblRabatt
            Else
                Rabatt = Me.objRow.Rabatt
            End If
        End Get
        Set(ByVal Value As Double)
            If Me.objRow Is Nothing Then
                dblRabatt = Value
            Else
                Me.objRow.Rabatt = Value
            End If
            Me.PropertyChanged("Rabatt")
        End Set
    End Property

    Public Property Einzelpreis As Double
        Get
            If Me.objRow Is Nothing Then
                Einzelpreis = dblEinzelpreis
            Else
                Einzelpreis = Me.objRow.Einzelpreis
            End If
        End Get
        Set(ByVal Value As Double)
            If Me.objRow Is Nothing Then
                dblEinzelpreis = Value
            Else
                Me.objRow.Einzelpreis = Value
            End If
            Me.PropertyChanged("Einzelpreis")
        End Set
    End Property

    Public Property Adressat As Short
        Get
            If Me.objRow Is Nothing Then
                Adressat = shtAdressat
            Else
                Adressat = Me.objRow.Adressat
            End If
        End Get
        Set(ByVal Value As Short)
            If Me.objRow Is Nothing Then
                shtAdressat = Value
            Else
                Me.objRow.Adressat = Value
            End If
            Me.PropertyChanged("Adressat")
        End Set
    End Property

    Public Property MengeZugewiesen As Double
        Get
            If Me.objRow Is Nothing Then
                MengeZugewiesen = dblMengeZugewiesen
            Else
                MengeZugewiesen = Me.objRow.MengeZugewiesen
            End If
        End Get
        Set(ByVal Value As Double)
            If Me.objRow Is Nothing Then
                dblMengeZugewiesen = Value
            Else
                Me.objRow.MengeZugewiesen = Value
            End If
            Me.PropertyChanged("MengeZugewiesen")
        End Set
    End Property

    Public Property Abholername As String
        Get
            If Me.objRow Is Nothing Then
                Abholername = strAbholername
            Else
                Abholername = Me.objRow.Abholername.ToString
            End If
        End Get
        Set(ByVal Value As String)
            If Me.objRow Is Nothing Then
                strAbholername = Value
            Else
                Me.objRow.Abholername = Value
            End If
            Me.PropertyChanged("Abholername")
        End Set
    End Property

    Public Property MengeRemittiert As Double
        Get
            If Me.objRow Is Nothing Then
                MengeRemittiert = dblMengeRemittiert
            Else
                MengeRemittiert = Me.objRow.MengeRemittiert
            End If
        End Get
        Set(ByVal Value As Double)
            If Me.objRow Is Nothing Then
                dblMengeRemittiert = Value
            Else
                Me.objRow.MengeRemittiert = Value
            End If
            Me.PropertyChanged("MengeRemittiert")
        End Set
    End Property

    Public Property Vormerken As Boolean
        Get
            If Me.objRow Is Nothing Then
                Vormerken = blnVormerken
            Else
                Vormerken = Me.objRow.Vormerken
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Me.objRow Is Nothing Then
                blnVormerken = Value
            Else
                Me.objRow.Vormerken = Value
            End If
            Me.PropertyChanged("Vormerken")
        End Set
    End Property

    Public Property Bemerkung As String
        Get
            If Me.objRow Is Nothing Then
                Bemerkung = strBemerkung
            Else
                Bemerkung = Me.objRow.Bemerkung.ToString
            End If
        End Get
        Set(ByVal Value As String)
            If Me.objRow Is Nothing Then
                strBemerkung = Value
            Else
                Me.objRow.Bemerkung = Value
            End If
            Me.PropertyChanged("Bemerkung")
        End Set
    End Property

    Public Property UrLieferantNr As Integer
        Get
            If Me.objRow Is Nothing Then
                UrLieferantNr = intUrLieferantNr
            Else
                UrLieferantNr = Me.objRow.UrLieferantNr
            End If
        End Get
        Set(ByVal Value As Integer)
            If Me.objRow Is Nothing Then
                intUrLieferantNr = Value
            Else
                Me.objRow.UrLieferantNr = Value
            End If
            Me.PropertyChanged("UrLieferantNr")
        End Set
    End Property

    Public Property Rueckmeldung As String
        Get
            If Me.objRow Is Nothing Then
                Rueckmeldung = strRückmeldung
            Else
                Rueckmeldung = Me.objRow.Rückmeldung.ToString
            End If
        End Get
        Set(ByVal Value As String)
            If Me.objRow Is Nothing Then
                strRückmeldung = Value
            Else
                Me.objRow.Rückmeldung = Value
            End If
            Me.PropertyChanged("Rueckmeldung")
        End Set
    End Property

    ''' <summary>
    ''' Alias for Rueckmeldung. Its setter goes through Rueckmeldung, which announces only the name
    ''' Rueckmeldung.
    ''' </summary>
    Public Property Rückmeldung As String
        Get
            Return Rueckmeldung
        End Get
        Set(ByVal value As String)
            Rueckmeldung = value
        End Set
    End Property

    Public Property ParentVorgangNr As Integer
        Get
            If Me.objRow Is Nothing Then
                ParentVorgangNr = intParentVorgangNr
            Else
                ParentVorgangNr = Me.objRow.ParentVorgangNr
            End If
        End Get
        Set(ByVal Value As Integer)
            If Me.objRow Is Nothing Then
                intParentVorgangNr = Value
            Else
                Me.objRow.ParentVorgangNr = Value
            End If
            Me.PropertyChanged("ParentVorgangNr")
        End Set
    End Property

    Public Property ParentLfdNr As Short
        Get
            If Me.objRow Is Nothing Then
                ParentLfdNr = shtParentLfdNr
            Else
                ParentLfdNr = Me.objRow.ParentLfdNr
            End If
        End Get
        Set(ByVal Value As Short)
            If Me.objRow Is Nothing Then
                shtParentLfdNr = Value
            Else
                Me.objRow.ParentLfdNr = Value
            End If
            Me.PropertyChanged("ParentLfdNr")
        End Set
    End Property

    Public Property TmpLieferantNr As Integer
        Get
            If Me.objRow Is Nothing Then
                TmpLieferantNr = intTmpLieferantNr
            Else
                TmpLieferantNr = Me.objRow.TmpLieferantNr
            End If
        End Get
        Set(ByVal Value As Integer)
            If Me.objRow Is Nothing Then
                intTmpLieferantNr = Value
            Else
                Me.objRow.TmpLieferantNr = Value
            End If
            Me.PropertyChanged("TmpLieferantNr")
        End Set
    End Property

    Public Property TMPGeaendert As Boolean
        Get
            If Me.objRow Is Nothing Then
                TMPGeaendert = blnTMPGeändert
            Else
                TMPGeaendert = Me.objRow.TmpGeändert
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Me.objRow Is Nothing Then
                blnTMPGeändert = Value
            Else
                Me.objRow.TmpGeändert = Value
            End If
            Me.PropertyChanged("TMPGeaendert")
        End Set
    End Property

    ''' <summary>
    ''' Alias for TMPGeaendert that uses the row column's spelling. Its notifications carry the name
    ''' TMPGeaendert.
    ''' </summary>
    Public Property TmpGeändert As Boolean
        Get
            Return TMPGeaendert
        End Get
        Set(value As Boolean)
            TMPGeaendert = value
        End Set
    End Property


    Public Property TmpStatus As String
        Get
            If Me.objRow Is Nothing Then
                TmpStatus = strTmpStatus
            Else
                TmpStatus = Me.objRow.TmpStatus.ToString
            End If
        End Get
        Set(ByVal Value As String)
            If Me.objRow Is Nothing Then
                strTmpStatus = Value
            Else
                Me.objRow.TmpStatus = Value
            End If
            Me.PropertyChanged("TmpStatus")
        End Set
    End Property

    Public Property Abteilung As Short
        Get
            If Me.objRow Is Nothing Then
                Abteilung = shtAbteilung
            Else
                Abteilung = Me.objRow.Abteilung
            End If
        End Get
        Set(ByVal Value As Short)
            If Me.objRow Is Nothing Then
                shtAbteilung = Value
            Else
                Me.objRow.Abteilung = Value
            End If
            Me.PropertyChanged("Abteilung")
        End Set
    End Property

    Public Property MWSTSatz As Double
        Get
            If Me.objRow Is Nothing Then
                MWSTSatz = dblMWSTSatz
            Else
                MWSTSatz = Me.objRow.MWSTSatz
            End If
        End Get
        Set(ByVal Value As Double)
            If Me.objRow Is Nothing Then
                dblMWSTSatz = Value
            Else
                Me.objRow.MWSTSatz = Value
            End If
            Me.PropertyChanged("MWSTSatz")
        End Set
    End Property

    Public Property UnserZeichen As String
        Get
            If Me.objRow Is Nothing Then
                UnserZeichen = strUnserZeichen
            Else
                UnserZeichen = Me.objRow.UnserZeichen.ToString
            End If
        End Get
        Set(ByVal Value As String)
            If Me.objRow Is Nothing Then
                strUnserZeichen = Value
            Else
                Me.objRow.UnserZeichen = Value
            End If
            Me.PropertyChanged("UnserZeichen")
        End Set
    End Property

    Public Property ReferenzNummer As String
        Get
            If Me.objRow Is Nothing Then
                ReferenzNummer = strReferenzNummer
            Else
                ReferenzNummer = Me.objRow.ReferenzNummer.ToString
            End If
        End Get
        Set(ByVal Value As String)
            If Me.objRow Is Nothing Then
                strReferenzNummer = Value
            Else
                Me.objRow.ReferenzNummer = Value
            End If
            Me.PropertyChanged("ReferenzNummer")
        End Set
    End Property

    ''' <summary>
    ''' MWSTSatz is treated as a fraction: 0.07 gives a factor of 1.07, the multiplier from net to
    ''' gross.
    ''' </summary>
    Public ReadOnly Property MWSTFaktor As Double
        Get
            MWSTFaktor = Me.MWSTSatz + 1
        End Get
    End Property

    ''' <summary>
    ''' Re-entry guard for the EKNetto setter. While it is set, a nested assignment to EKNetto, such
    ''' as one from a listener reacting to the notifications raised during the update, is ignored
    ''' instead of recursing.
    ''' </summary>
    Private blnEKNettoUpdate As Boolean = False
    Private dblEKNetto As Double

    ''' <summary>
    ''' Computed on each read: net purchase price = EKBrutto / MWSTFaktor. With Einzelpreis 20,
    ''' Rabatt 0.251 and MWSTSatz 0.07, EKBrutto = 20 * 0.749 = 14.98 and EKNetto = 14.98 / 1.07 =
    ''' 14.
    ''' </summary>
    Public Property EKNetto As Double
        Get
            Return Me.EKBrutto / Me.MWSTFaktor
        End Get
        Set(ByVal value As Double)
            If Me.blnEKNettoUpdate Then Exit Property

            Me.blnEKNettoUpdate = True
            Me.dblEKNetto = value

            ' Assigning EKBrutto makes its setter derive Rabatt, and the rounded assignment below
            ' then overwrites that Rabatt. Trace: EKNetto 14 with factor 1.07 gives EKBrutto
            ' 14.98, and with Einzelpreis 20 that gives Rabatt = 1 - 14.98 / 20 = 0.251.
            Me.EKBrutto = Me.dblEKNetto * Me.MWSTFaktor
            If Me.Einzelpreis <> 0 Then
                ' Rounding to four places keeps Rabatt at a fixed precision, so 0.25123 becomes
                ' 0.2512. Reading EKNetto back may then differ slightly from the value that was
                ' assigned. When Einzelpreis is 0 this step is skipped, and Rabatt keeps whatever
                ' the EKBrutto setter left.
                Me.Rabatt = Math.Round(1 - Me.EKBrutto / Me.Einzelpreis, 4)
            End If
            Me.PropertyChanged("EKNetto")
            Me.blnEKNettoUpdate = False
        End Set
    End Property

    ''' <summary>
    ''' Re-entry guard for the EKBrutto setter, with the same purpose as blnEKNettoUpdate.
    ''' </summary>
    Private blnEKBruttoUpdate As Boolean = False

    ''' <summary>
    ''' Computed on each read: gross purchase price = Einzelpreis * (1 - Rabatt), so 20 * (1 - 0.25)
    ''' = 15. Rabatt is a fraction here, not a percentage.
    ''' </summary>
    Public Property EKBrutto As Double
        Get
            Return Me.Einzelpreis * (1 - Me.Rabatt)
        End Get
        Set(ByVal value As Double)
            If Me.blnEKBruttoUpdate Then Exit Property

            Me.blnEKBruttoUpdate = True
            ' The price is kept only through Rabatt, by solving EKBrutto = Einzelpreis * (1 -
            ' Rabatt) for Rabatt. For example, 15 on an Einzelpreis of 20 gives 0.25. Einzelpreis
            ' itself is not changed by this setter.
            Me.Rabatt = 1 - value / Me.Einzelpreis

            Me.PropertyChanged("EKBrutto")
            ' EKNetto is derived from EKBrutto, so it is announced together with it.
            Me.PropertyChanged("EKNetto")
            Me.blnEKBruttoUpdate = False
        End Set
    End Property

    ''' <summary>
    ''' Line total = Menge * EKBrutto, for example 10 * 14.98 = 149.8. The setter divides back to a
    ''' unit price (149.8 / 10 = 14.98) and hands it to EKBrutto, which turns it into Rabatt. With
    ''' Menge 0 no unit price can be derived, so nothing changes, but the notification is still
    ''' raised.
    ''' </summary>
    Public Property GesamtEKBrutto As Double
        Get
            Return Me.Menge * Me.EKBrutto
        End Get
        Set(ByVal value As Double)
            If Me.Menge <> 0 Then
                Me.EKBrutto = value / Me.Menge
            End If
            Me.PropertyChanged("GesamtEKBrutto")
        End Set
    End Property

    ''' <summary>
    ''' The owning order process. It is set by the two-argument constructor, and
    ''' AnzahlKundenreservierungen reads it.
    ''' </summary>
    Public Property Parent As clsArtikelBestellVorgang
    ''' <summary>
    ''' Counts the parent's customer reservation detail rows that point at this position, meaning
    ''' they have the same Artikelident and a Best_LfdNr equal to this LfdNr. Returns 0 when there
    ''' is no Parent.
    ''' </summary>
    Public ReadOnly Property AnzahlKundenreservierungen As Integer
        Get
            If Me.Parent IsNot Nothing Then
                Dim Worker = (From s As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow In Me.Parent.DTReservierungenDetails() Where s.ArtikelIdent = Me.Artikelident AndAlso s.Best_LfdNr = Me.LfdNr)

                ' The first query is deferred, and Count enumerates it here.
                ' DTReservierungenDetails() is therefore called and scanned on every read of this
                ' property.
                Return (From s As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow In Worker Select s).Count
            End If

            Return 0
        End Get
    End Property

    Public ReadOnly Property Kundenreservierungen As List(Of clsArtikel_Kundenreservierung_Details)
        Get
            If Me.Parent IsNot Nothing Then
                Dim Worker = (From s As clsArtikel_Kundenreservierung In Me.Parent.Kundenreservierungen Select s)
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Binds the position to an existing detail row and to its owning order. Passing Nothing as the
    ''' row gives a detached instance that still has a Parent.
    ''' </summary>
    Public Sub New(ByVal AParent As clsArtikelBestellVorgang, ByVal BestPosRow As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow)
        MyBase.New()

        Me.objRow = BestPosRow
        Me.Parent = AParent
    End Sub

    ''' <summary>
    ''' Creates a detached instance with no row and no Parent, suitable as the target of CopyToTemp.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Observable list of the positions of one order, filled in the constructor from that order's
''' detail rows.
''' </summary>
Public Class clsArtikelBestellPosCollection
    Inherits ObservableCollection(Of clsArtikelBestellPos)

    ''' <summary>
    ''' The table adapters are created with each collection instance and kept for its lifetime.
    ''' </summary>
    Protected objDAArtikel As New tblArtikelTableAdapters.ArtikelTableAdapter
    Protected objDABestPos As New tblArtikel_LieferantBestellungen_DetailsTableAdapters.Artikel_LieferantBestellungen_DetailsTableAdapter

    ''' <summary>
    ''' Holds the articles of the whole order, loaded once so that each position looks up its
    ''' article in memory rather than with a query per row.
    ''' </summary>
    Protected objDTArtikel As tblArtikel.ArtikelDataTable

    Public Property ParentVorgang As clsArtikelBestellVorgang

    ''' <summary>
    ''' Builds one position and is Overridable, so a derived collection can return a subclass of
    ''' clsArtikelBestellPos. The position is bound to row R and to the collection's ParentVorgang.
    ''' It gets a clsArtikel built from the preloaded article row whose Artikelident matches R's, so
    ''' objDTArtikel must already be filled.
    ''' </summary>
    Public Overridable Function CreateArtikelBestellPos(ByVal BestVorgang As clsArtikelBestellVorgang, ByVal R As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow) As clsArtikelBestellPos
        Dim B As New clsArtikelBestellPos(Me.ParentVorgang, R)

        B.Artikel = New clsArtikel(Me.objDTArtikel.FindByArtikelident(R.Artikelident))

        Return B
    End Function


    Public Sub New(ByVal Vorgang As clsArtikelBestellVorgang)
        Me.ParentVorgang = Vorgang
        ' The articles must be loaded before the loop below, because CreateArtikelBestellPos looks
        ' them up in objDTArtikel.
        Me.objDTArtikel = Me.objDAArtikel.GetDataByBestellVorgang(Vorgang.VorgangNr)
        Dim dt As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsDataTable = Me.objDABestPos.GetDataByVorgangNr(Vorgang.VorgangNr)
        ' Clears the inner list directly, which raises no CollectionChanged, whereas Add below
        ' notifies once per position.
        Items.Clear()

        For Each R As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow In dt.Rows

            ' The call goes through Me, so an override of CreateArtikelBestellPos is used. Because
            ' this runs inside the base constructor, the override executes before a derived
            ' class's own constructor body has run.
            Me.Add(Me.CreateArtikelBestellPos(Me.ParentVorgang, R))

        Next R
    End Sub
End Class

''' <summary>
''' One bundle component of an order position, keyed by VorgangNr and LfdNr. It uses the same
''' row-or-field scheme as clsArtikelBestellPos, but none of its setters call PropertyChanged.
''' </summary>
Public Class clsArtikelBestellPos_BundlePos
    Inherits clsBaseDBDaten

    ''' <summary>
    ''' When set, the properties read and write this bundle row; otherwise they use the private
    ''' fields below.
    ''' </summary>
    Private objRow As tblArtikel_LieferantBestellungen_Details_Bundles.Artikel_LieferantBestellungen_Details_BundlesRow

    Private intVorgangNr As Integer
    Private intLfdNr As Int16
    Private strEAN As String
    Private bytMWST As Byte
    ''' <summary>
    ''' These defaults make a detached bundle position start with zero amounts, rate and price, and
    ''' an empty Bezeichnung.
    ''' </summary>
    Private dblMWSTSatz As Double = 0.0
    Private dblRabatt As Double = 0.0
    Private dblAnzahl As Double = 0.0
    Private strBezeichnung As String = ""
    Private dblVK As Double = 0.0

    ''' <summary>
    ''' Switches between row-backed and detached mode without touching the private fields.
    ''' </summary>
    Public Sub SetRow(R As tblArtikel_LieferantBestellungen_Details_Bundles.Artikel_LieferantBestellungen_Details_BundlesRow)
        Me.objRow = R
    End Sub

    ''' <summary>
    ''' Copies in the opposite direction from clsArtikelBestellPos.CopyFromTemp. It reads Quelle's
    ''' private fields and writes them through this instance's setters, so a row bound here receives
    ''' them. Bezeichnung goes through its 200-character cut again on the way.
    ''' </summary>
    Public Sub CopyFromTemp(Quelle As clsArtikelBestellPos_BundlePos)
        Me.VorgangNr = Quelle.intVorgangNr
        Me.LfdNr = Quelle.intLfdNr
        Me.EAN = Quelle.strEAN
        Me.MWST = Quelle.bytMWST
        Me.MWSTSatz = Quelle.dblMWSTSatz
        Me.Rabatt = Quelle.dblRabatt
        Me.Anzahl = Quelle.dblAnzahl
        Me.Bezeichnung = Quelle.strBezeichnung
        Me.VK = Quelle.dblVK
    End Sub

    ''' <summary>
    ''' Snapshots this instance, from its row or its fields, into Ziel's private fields and bypasses
    ''' Ziel's setters. Unlike clsArtikelBestellPos.CopyToTemp, there is no row check here, so a
    ''' detached source copies its own fields.
    ''' </summary>
    Public Sub CopyToTemp(Ziel As clsArtikelBestellPos_BundlePos)
        Ziel.intVorgangNr = Me.VorgangNr
        Ziel.intLfdNr = Me.LfdNr
        Ziel.strEAN = Me.EAN
        Ziel.bytMWST = Me.MWST
        Ziel.dblMWSTSatz = Me.MWSTSatz
        Ziel.dblRabatt = Me.Rabatt
        Ziel.dblAnzahl = Me.Anzahl
        Ziel.strBezeichnung = Me.Bezeichnung
        Ziel.dblVK = Me.VK
    End Sub

    Public Property VorgangNr As Integer
        Get
            If Me.objRow Is Nothing Then
                VorgangNr = Me.intVorgangNr
            Else
                VorgangNr = Me.objRow.VorgangNr
            End If
        End Get
        Set(ByVal value As Integer)
            If Me.objRow Is Nothing Then
                Me.intVorgangNr = value
            Else
                Me.objRow.VorgangNr = value
            End If
        End Set
    End Property

    Public Property LfdNr As Int16
        Get
            If Me.objRow Is Nothing Then
                LfdNr = Me.intLfdNr
            Else
                LfdNr = Me.objRow.LfdNr
            End If
        End Get
        Set(ByVal value As Int16)
            If Me.objRow Is Nothing Then
            Else
            End If
        End Set
    End Property

    Public Property EAN As String
        Get
            If Me.objRow Is Nothing Then
                EAN = Me.strEAN
            Else
                EAN = Me.objRow.EAN
            End If
        End Get
        Set(ByVal value As String)
            If Me.objRow Is Nothing Then
                Me.strEAN = value
            Else
                Me.objRow.EAN = value
            End If
        End Set
    End Property

    Public Property MWST As Byte
        Get
            If Me.objRow Is Nothing Then
                MWST = Me.bytMWST
            Else
                MWST = Me.objRow.MWST
            End If
        End Get
        Set(ByVal value As Byte)
            If Me.objRow Is Nothing Then
                Me.bytMWST = value
            Else
                Me.objRow.MWST = value
            End If
        End Set
    End Property

    Public Property MWSTSatz As Double
        Get
            If Me.objRow Is Nothing Then
                MWSTSatz = Me.dblMWSTSatz
            Else
                MWSTSatz = Me.objRow.MWSTSatz
            End If
        End Get
        Set(ByVal value As Double)
            If Me.objRow Is Nothing Then
                Me.dblMWSTSatz = value
            Else
                Me.objRow.MWSTSatz = value
            End If
        End Set
    End Property

    Public Property Rabatt As Double
        Get
            If Me.objRow Is Nothing Then
                Rabatt = Me.dblRabatt
            Else
                Rabatt = Me.objRow.Rabatt
            End If
        End Get
        Set(ByVal value As Double)
            If Me.objRow Is Nothing Then
                Me.dblRabatt = value
            Else
                Me.objRow.Rabatt = value
            End If
        End Set
    End Property

    Public Property Anzahl As Double
        Get
            If Me.objRow Is Nothing Then
                Anzahl = Me.dblAnzahl
            Else
                Anzahl = Me.objRow.Anzahl
            End If
        End Get
        Set(ByVal value As Double)
            If Me.objRow Is Nothing Then
                Me.dblAnzahl = value
            Else
                Me.objRow.Anzahl = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the only constructor, so every bundle position is created with a row argument.
    ''' Passing Nothing gives a detached instance.
    ''' </summary>
    Public Sub New(ByVal R As tblArtikel_LieferantBestellungen_Details_Bundles.Artikel_LieferantBestellungen_Details_BundlesRow)
        Me.objRow = R
    End Sub

    Public Property Bezeichnung As String
        Get
            If Me.objRow Is Nothing Then
                Bezeichnung = Me.strBezeichnung
            Else
                Bezeichnung = Me.objRow.Bezeichnung
            End If
        End Get
        Set(ByVal value As String)
            If Me.objRow Is Nothing Then
                ' Stored text is cut to its first 200 characters, so a 250-character name keeps
                ' characters 1 to 200. The row path and the detached path cut the text the same
                ' way.
                Me.strBezeichnung = Left(value, 200)
            Else
                Me.objRow.Bezeichnung = Left(value, 200)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Sales price, following the same row-or-field pattern without a change notification.
    ''' </summary>
    Public Property VK As Double
        Get
            If Me.objRow Is Nothing Then
                VK = Me.dblVK
            Else
                VK = Me.objRow.VK
            End If
        End Get
        Set(ByVal value As Double)
            If Me.objRow Is Nothing Then
                Me.dblVK = value
            Else
                Me.objRow.VK = value
            End If
        End Set
    End Property

End Class
