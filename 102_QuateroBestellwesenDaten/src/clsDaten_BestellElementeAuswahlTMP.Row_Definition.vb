' Wraps one typed BestellElementeAuswahlTMP data row and exposes its columns as bindable
' properties that raise INotifyPropertyChanged on every set. Each getter hands the column value to
' a UtilString, UtilDouble, UtilInt or UtilBool NZ call with a fallback. Each setter passes the
' incoming value through the same call before writing it back. Edits therefore change only the
' in-memory DataRow; writing them to the database is left to a table adapter Update, as in
' Speichern of the derived row class. Row must be assigned before any column property is used,
' because every accessor dereferences it.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen

Public Class clsDaten_BestellElementeAuswahlTMP_Row_Definition
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Replacing the row raises a notification only for the name "Row"; listeners bound to a column
    ''' property such as Bezeichnung get no event from this setter.
    ''' </summary>
    Property Row As BestellElementeAuswahlTMP.BestellElementeAuswahlTMPRow
        Get
            Return m_Row
        End Get
        Set(value As BestellElementeAuswahlTMP.BestellElementeAuswahlTMPRow)
            m_Row = value
            Me.PropertyChanged("Row")
        End Set
    End Property
    ''' <summary>
    ''' String columns all follow this pattern: the getter passes Row's value to UtilString.NZ with
    ''' "" as fallback, and the setter sends the value through the same call before storing it. It
    ''' then raises the notification with the literal property name, which must match the property
    ''' name exactly for bindings to react.
    ''' </summary>
    Public Property ProgID As String
        Get
            Return UtilString.NZ(Row.ProgID, "")
        End Get
        Set(value As String)
            Row.ProgID = UtilString.NZ(value, "")
            Me.PropertyChanged("ProgID")
        End Set
    End Property
    Public Property Sort As String
        Get
            Return UtilString.NZ(Row.Sort, "")
        End Get
        Set(value As String)
            Row.Sort = UtilString.NZ(value, "")
            Me.PropertyChanged("Sort")
        End Set
    End Property
    Public Property MatchCode As String
        Get
            Return UtilString.NZ(Row.MatchCode, "")
        End Get
        Set(value As String)
            Row.MatchCode = UtilString.NZ(value, "")
            Me.PropertyChanged("MatchCode")
        End Set
    End Property
    Public Property ArtikelNummer As String
        Get
            Return UtilString.NZ(Row.ArtikelNummer, "")
        End Get
        Set(value As String)
            Row.ArtikelNummer = UtilString.NZ(value, "")
            Me.PropertyChanged("ArtikelNummer")
        End Set
    End Property
    Public Property HKZ As String
        Get
            Return UtilString.NZ(Row.HKZ, "")
        End Get
        Set(value As String)
            Row.HKZ = UtilString.NZ(value, "")
            Me.PropertyChanged("HKZ")
        End Set
    End Property
    Public Property Bezeichnung As String
        Get
            Return UtilString.NZ(Row.Bezeichnung, "")
        End Get
        Set(value As String)
            Row.Bezeichnung = UtilString.NZ(value, "")
            Me.PropertyChanged("Bezeichnung")
        End Set
    End Property
    Public Property BestellNummer As String
        Get
            Return UtilString.NZ(Row.BestellNummer, "")
        End Get
        Set(value As String)
            Row.BestellNummer = UtilString.NZ(value, "")
            Me.PropertyChanged("BestellNummer")
        End Set
    End Property
    Public Property Text1 As String
        Get
            Return UtilString.NZ(Row.Text1, "")
        End Get
        Set(value As String)
            Row.Text1 = UtilString.NZ(value, "")
            Me.PropertyChanged("Text1")
        End Set
    End Property
    Public Property Text2 As String
        Get
            Return UtilString.NZ(Row.Text2, "")
        End Get
        Set(value As String)
            Row.Text2 = UtilString.NZ(value, "")
            Me.PropertyChanged("Text2")
        End Set
    End Property
    Public Property Text3 As String
        Get
            Return UtilString.NZ(Row.Text3, "")
        End Get
        Set(value As String)
            Row.Text3 = UtilString.NZ(value, "")
            Me.PropertyChanged("Text3")
        End Set
    End Property
    Public Property Langtext As String
        Get
            Return UtilString.NZ(Row.Langtext, "")
        End Get
        Set(value As String)
            Row.Langtext = UtilString.NZ(value, "")
            Me.PropertyChanged("Langtext")
        End Set
    End Property
    ''' <summary>
    ''' Double columns use UtilDouble.NZ with fallback 0 in the same way; the value is stored as
    ''' given, with no rounding or range check in this class.
    ''' </summary>
    Public Property Ek As Double
        Get
            Return UtilDouble.NZ(Row.Ek, 0)
        End Get
        Set(value As Double)
            Row.Ek = UtilDouble.NZ(value, 0)
            Me.PropertyChanged("Ek")
        End Set
    End Property
    Public Property Vk1 As Double
        Get
            Return UtilDouble.NZ(Row.Vk1, 0)
        End Get
        Set(value As Double)
            Row.Vk1 = UtilDouble.NZ(value, 0)
            Me.PropertyChanged("Vk1")
        End Set
    End Property
    Public Property Vk2 As Double
        Get
            Return UtilDouble.NZ(Row.Vk2, 0)
        End Get
        Set(value As Double)
            Row.Vk2 = UtilDouble.NZ(value, 0)
            Me.PropertyChanged("Vk2")
        End Set
    End Property
    Public Property Multi As Double
        Get
            Return UtilDouble.NZ(Row.Multi, 0)
        End Get
        Set(value As Double)
            Row.Multi = UtilDouble.NZ(value, 0)
            Me.PropertyChanged("Multi")
        End Set
    End Property
    Public Property Rabatt As Double
        Get
            Return UtilDouble.NZ(Row.Rabatt, 0)
        End Get
        Set(value As Double)
            Row.Rabatt = UtilDouble.NZ(value, 0)
            Me.PropertyChanged("Rabatt")
        End Set
    End Property
    Public Property Stueck As Double
        Get
            Return UtilDouble.NZ(Row.Stueck, 0)
        End Get
        Set(value As Double)
            Row.Stueck = UtilDouble.NZ(value, 0)
            Me.PropertyChanged("Stueck")
        End Set
    End Property
    Public Property LohnMinuten As Double
        Get
            Return UtilDouble.NZ(Row.LohnMinuten, 0)
        End Get
        Set(value As Double)
            Row.LohnMinuten = UtilDouble.NZ(value, 0)
            Me.PropertyChanged("LohnMinuten")
        End Set
    End Property
    Public Property Kennziffer As String
        Get
            Return UtilString.NZ(Row.Kennziffer, "")
        End Get
        Set(value As String)
            Row.Kennziffer = UtilString.NZ(value, "")
            Me.PropertyChanged("Kennziffer")
        End Set
    End Property
    ''' <summary>
    ''' Integer columns use UtilInt.NZ with fallback 0. Nothing here relates VonPos to BisPos, so
    ''' any ordering between the two must be kept by callers.
    ''' </summary>
    Public Property VonPos As Integer
        Get
            Return UtilInt.NZ(Row.VonPos, 0)
        End Get
        Set(value As Integer)
            Row.VonPos = UtilInt.NZ(value, 0)
            Me.PropertyChanged("VonPos")
        End Set
    End Property
    Public Property BisPos As Integer
        Get
            Return UtilInt.NZ(Row.BisPos, 0)
        End Get
        Set(value As Integer)
            Row.BisPos = UtilInt.NZ(value, 0)
            Me.PropertyChanged("BisPos")
        End Set
    End Property
    Public Property Paket As String
        Get
            Return UtilString.NZ(Row.Paket, "")
        End Get
        Set(value As String)
            Row.Paket = UtilString.NZ(value, "")
            Me.PropertyChanged("Paket")
        End Set
    End Property
    ''' <summary>
    ''' Boolean columns go through UtilBool.NZ. Here the fallback is False, while Bestellen,
    ''' Geliefert, Bestellt, OK and ProjektEKVerwenden pass 0 as the fallback instead.
    ''' </summary>
    Public Property Kopieren As Boolean
        Get
            Return UtilBool.NZ(Row.Kopieren, False)
        End Get
        Set(value As Boolean)
            Row.Kopieren = UtilBool.NZ(value, False)
            Me.PropertyChanged("Kopieren")
        End Set
    End Property
    Public Property Gedruckt As Boolean
        Get
            Return UtilBool.NZ(Row.Gedruckt, False)
        End Get
        Set(value As Boolean)
            Row.Gedruckt = UtilBool.NZ(value, False)
            Me.PropertyChanged("Gedruckt")
        End Set
    End Property
    Public Property Verarbeitet As Boolean
        Get
            Return UtilBool.NZ(Row.Verarbeitet, False)
        End Get
        Set(value As Boolean)
            Row.Verarbeitet = UtilBool.NZ(value, False)
            Me.PropertyChanged("Verarbeitet")
        End Set
    End Property
    Public Property Mwst As String
        Get
            Return UtilString.NZ(Row.Mwst, "")
        End Get
        Set(value As String)
            Row.Mwst = UtilString.NZ(value, "")
            Me.PropertyChanged("Mwst")
        End Set
    End Property
    Public Property Ware_Gekommen As Boolean
        Get
            Return UtilBool.NZ(Row.Ware_Gekommen, False)
        End Get
        Set(value As Boolean)
            Row.Ware_Gekommen = UtilBool.NZ(value, "")
            Me.PropertyChanged("Ware_Gekommen")
        End Set
    End Property
    Public Property MengenEinheit As String
        Get
            Return UtilString.NZ(Row.MengenEinheit, "")
        End Get
        Set(value As String)
            Row.MengenEinheit = UtilString.NZ(value, "")
            Me.PropertyChanged("MengenEinheit")
        End Set
    End Property
    Public Property LieferMenge As Double
        Get
            Return UtilDouble.NZ(Row.LieferMenge, 0)
        End Get
        Set(value As Double)
            Row.LieferMenge = UtilDouble.NZ(value, 0)
            Me.PropertyChanged("LieferMenge")
        End Set
    End Property
    ''' <summary>
    ''' LieferDatum is typed Double both in the row and here, and this class does no date
    ''' conversion. Callers must therefore use the same numeric form that the column holds.
    ''' </summary>
    Public Property LieferDatum As Double
        Get
            Return UtilDouble.NZ(Row.LieferDatum, 0)
        End Get
        Set(value As Double)
            Row.LieferDatum = UtilDouble.NZ(value, 0)
            Me.PropertyChanged("LieferDatum")
        End Set
    End Property
    Public Property PreisPer As Integer
        Get
            Return UtilInt.NZ(Row.PreisPer, 0)
        End Get
        Set(value As Integer)
            Row.PreisPer = UtilInt.NZ(value, 0)
            Me.PropertyChanged("PreisPer")
        End Set
    End Property
    Public Property Stueck_Bestellt As Double
        Get
            Return UtilDouble.NZ(Row.Stueck_Bestellt, 0)
        End Get
        Set(value As Double)
            Row.Stueck_Bestellt = UtilDouble.NZ(value, 0)
            Me.PropertyChanged("Stueck_Bestellt")
        End Set
    End Property
    Public Property Bestellen As Boolean
        Get
            Return UtilBool.NZ(Row.Bestellen, 0)
        End Get
        Set(value As Boolean)
            Row.Bestellen = UtilBool.NZ(value, 0)
            Me.PropertyChanged("Bestellen")
        End Set
    End Property
    Public Property ArtikelIdent As Integer
        Get
            Return UtilInt.NZ(Row.ArtikelIdent, 0)
        End Get
        Set(value As Integer)
            Row.ArtikelIdent = UtilInt.NZ(value, 0)
            Me.PropertyChanged("ArtikelIdent")
        End Set
    End Property
    Public Property Geliefert As Boolean
        Get
            Return UtilBool.NZ(Row.Geliefert, 0)
        End Get
        Set(value As Boolean)
            Row.Geliefert = UtilBool.NZ(value, 0)
            Me.PropertyChanged("Geliefert")
        End Set
    End Property
    Public Property AlternativeArtikelNr As String
        Get
            Return UtilString.NZ(Row.AlternativeArtikelNr, "")
        End Get
        Set(value As String)
            Row.AlternativeArtikelNr = UtilString.NZ(value, "")
            Me.PropertyChanged("AlternativeArtikelNr")
        End Set
    End Property
    Public Property Bestellt As Boolean
        Get
            Return UtilBool.NZ(Row.Bestellt, 0)
        End Get
        Set(value As Boolean)
            Row.Bestellt = UtilBool.NZ(value, 0)
            Me.PropertyChanged("Bestellt")
        End Set
    End Property
    Public Property PosAusProjekt As String
        Get
            Return UtilString.NZ(Row.PosAusProjekt, "")
        End Get
        Set(value As String)
            Row.PosAusProjekt = UtilString.NZ(value, "")
            Me.PropertyChanged("PosAusProjekt")
        End Set
    End Property
    Public Property PositionsNummer As String
        Get
            Return UtilString.NZ(Row.PositionsNummer, "")
        End Get
        Set(value As String)
            Row.PositionsNummer = UtilString.NZ(value, "")
            Me.PropertyChanged("PositionsNummer")
        End Set
    End Property
    Public Property OK As Boolean
        Get
            Return UtilBool.NZ(Row.OK, 0)
        End Get
        Set(value As Boolean)
            Row.OK = UtilBool.NZ(value, 0)
            Me.PropertyChanged("OK")
        End Set
    End Property
    Public Property LagerMenge As Double
        Get
            Return UtilDouble.NZ(Row.LagerMenge, 0)
        End Get
        Set(value As Double)
            Row.LagerMenge = UtilDouble.NZ(value, 0)
            Me.PropertyChanged("LagerMenge")
        End Set
    End Property
    Public Property ProjektEKVerwenden As Boolean
        Get
            Return UtilBool.NZ(Row.ProjektEKVerwenden, 0)
        End Get
        Set(value As Boolean)
            Row.ProjektEKVerwenden = UtilBool.NZ(value, 0)
            Me.PropertyChanged("ProjektEKVerwenden")
        End Set
    End Property
    Public Property UPosLfdZaehler As Integer
        Get
            Return UtilInt.NZ(Row.UPosLfdZaehler, 0)
        End Get
        Set(value As Integer)
            Row.UPosLfdZaehler = UtilInt.NZ(value, 0)
            Me.PropertyChanged("UPosLfdZaehler")
        End Set
    End Property

#Region "Membervariablen"
    ''' <summary>
    ''' Backing field for Row. Only the Row property writes it, so every replacement passes through
    ''' the "Row" notification.
    ''' </summary>
    Private m_Row As BestellElementeAuswahlTMP.BestellElementeAuswahlTMPRow
#End Region

#Region "Eigenschaften"
#End Region

#Region "Geerbte Properties"
#End Region

    ''' <summary>
    ''' Private event that implements INotifyPropertyChanged.PropertyChanged; listeners subscribe
    ''' through the interface. The public PropertyChanged method is the route shown for raising it,
    ''' which derived classes need because they cannot raise a base-class event themselves.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Sends Me as sender and Name unchanged. A misspelled name still raises an event, but no
    ''' binding will match it.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Assigning through the Row property rather than m_Row raises the "Row" notification, but no
    ''' handler can be attached during construction. Passing Nothing is accepted and leaves the
    ''' column properties unusable until Row is set.
    ''' </summary>
    Sub New(ByVal R As BestellElementeAuswahlTMP.BestellElementeAuswahlTMPRow)
        Row = R
    End Sub


End Class
