''' <summary>
''' Property layer over one typed BestellElementeAuswahlRow. Each column property reads and writes a
''' single column of Row, passing the value through the matching UtilString, UtilDouble, UtilInt or
''' UtilBool NZ call in both directions. After each write it raises PropertyChanged with its own
''' name. Setters change only the in-memory row; persisting it is left to subclasses, whose
''' Speichern methods call the table adapter's Update. Row must be set before any column property is
''' used, or the access throws NullReferenceException.
''' </summary>
Public Class clsDaten_BestellElementeAuswahl_Row_Definition
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' All column properties act directly on this DataRow, so two wrappers built on the same row
    ''' see each other's changes.
    ''' </summary>
    Dim m_Row As Quatero.Bestellwesen.Daten.BestellElementeAuswahl.BestellElementeAuswahlRow

#Region "Eigenschaften"
    Public Property Row As Quatero.Bestellwesen.Daten.BestellElementeAuswahl.BestellElementeAuswahlRow
        Get
            Return m_Row
        End Get
        Set(value As Quatero.Bestellwesen.Daten.BestellElementeAuswahl.BestellElementeAuswahlRow)
            ' Replacing the row raises a notification for Row only; bindings to the individual
            ' column properties get no notification of their own.
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property

    Public Property ProgID() As String
        Get
            ' Getter and setter both pass the value through UtilString.NZ with "" as the second
            ' argument; every String column below follows this pattern.
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.ProgID, "")
        End Get
        Set(ByVal Value As String)
            ' The column is written before the event is raised, so a listener reading the property
            ' during the notification already gets the new value.
            Row.ProgID = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("ProgID")
        End Set
    End Property

    Public Property Sort() As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.Sort, "")
        End Get
        Set(ByVal Value As String)
            Row.Sort = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("Sort")
        End Set
    End Property

    Public Property MatchCode As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.MatchCode, "")
        End Get
        Set(ByVal Value As String)
            Row.MatchCode = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("MatchCode")
        End Set
    End Property


    Public Property ArtikelNummer As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.ArtikelNummer, "")
        End Get
        Set(ByVal Value As String)
            Row.ArtikelNummer = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("ArtikelNummer")
        End Set
    End Property


    ''' <summary>
    ''' HKZ and BestellNummer, together with ArtikelIdent, are the values the display row passes to
    ''' the stock lookup and to the booking.
    ''' </summary>
    Public Property HKZ As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.HKZ, "")
        End Get
        Set(ByVal Value As String)
            Row.HKZ = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("HKZ")
        End Set
    End Property


    Public Property Bezeichnung As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.Bezeichnung, "")
        End Get
        Set(ByVal Value As String)
            Row.Bezeichnung = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("Bezeichnung")
        End Set
    End Property


    Public Property BestellNummer As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.BestellNummer, "")
        End Get
        Set(ByVal Value As String)
            Row.BestellNummer = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("BestellNummer")
        End Set
    End Property


    ''' <summary>
    ''' Text1, Text2 and Text3 are joined into KurzText by the display row.
    ''' </summary>
    Public Property Text1 As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.Text1, "")
        End Get
        Set(ByVal Value As String)
            Row.Text1 = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("Text1")
        End Set
    End Property


    Public Property Text2 As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.Text2, "")
        End Get
        Set(ByVal Value As String)
            Row.Text2 = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("Text2")
        End Set
    End Property


    Public Property Text3 As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.Text3, "")
        End Get
        Set(ByVal Value As String)
            Row.Text3 = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("Text3")
        End Set
    End Property


    Public Property Langtext As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.Langtext, "")
        End Get
        Set(ByVal Value As String)
            Row.Langtext = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("Langtext")
        End Set
    End Property


    ''' <summary>
    ''' Double columns pass through UtilDouble.NZ with 0 as the second argument. Ek is also written
    ''' through EingabeEk in the display row, which saves the row afterward.
    ''' </summary>
    Public Property Ek As Double
        Get
            Return Quatero.Basis.Datentypen.UtilDouble.NZ(Row.Ek, 0)
        End Get
        Set(ByVal Value As Double)
            Row.Ek = Quatero.Basis.Datentypen.UtilDouble.NZ(Value, 0)
            PropertyChanged("Ek")
        End Set
    End Property


    Public Property Vk1 As Double
        Get
            Return Quatero.Basis.Datentypen.UtilDouble.NZ(Row.Vk1, 0)
        End Get
        Set(ByVal Value As Double)
            Row.Vk1 = Quatero.Basis.Datentypen.UtilDouble.NZ(Value, 0)
            PropertyChanged("Vk1")
        End Set
    End Property


    Public Property Vk2 As Double
        Get
            Return Quatero.Basis.Datentypen.UtilDouble.NZ(Row.Vk2, 0)
        End Get
        Set(ByVal Value As Double)
            Row.Vk2 = Quatero.Basis.Datentypen.UtilDouble.NZ(Value, 0)
            PropertyChanged("Vk2")
        End Set
    End Property


    Public Property Multi As Double
        Get
            Return Quatero.Basis.Datentypen.UtilDouble.NZ(Row.Multi, 0)
        End Get
        Set(ByVal Value As Double)
            Row.Multi = Quatero.Basis.Datentypen.UtilDouble.NZ(Value, 0)
            PropertyChanged("Multi")
        End Set
    End Property


    Public Property Rabatt As Double
        Get
            Return Quatero.Basis.Datentypen.UtilDouble.NZ(Row.Rabatt, 0)
        End Get
        Set(ByVal Value As Double)
            Row.Rabatt = Quatero.Basis.Datentypen.UtilDouble.NZ(Value, 0)
            PropertyChanged("Rabatt")
        End Set
    End Property


    ''' <summary>
    ''' Stueck is set together with Stueck_Bestellt by EingabeStueck. It is shifted by the booked
    ''' difference whenever EingabeLagerMenge changes.
    ''' </summary>
    Public Property Stueck As Double
        Get
            Return Quatero.Basis.Datentypen.UtilDouble.NZ(Row.Stueck, 0)
        End Get
        Set(ByVal Value As Double)
            Row.Stueck = Quatero.Basis.Datentypen.UtilDouble.NZ(Value, 0)
            PropertyChanged("Stueck")
        End Set
    End Property

    Public Property LohnMinuten As Double
        Get
            Return Quatero.Basis.Datentypen.UtilDouble.NZ(Row.LohnMinuten, 0)
        End Get
        Set(ByVal Value As Double)
            Row.LohnMinuten = Quatero.Basis.Datentypen.UtilDouble.NZ(Value, 0)
            PropertyChanged("LohnMinuten")
        End Set
    End Property


    Public Property Kennziffer As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.Kennziffer, "")
        End Get
        Set(ByVal Value As String)
            Row.Kennziffer = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("Kennziffer")
        End Set
    End Property


    ''' <summary>
    ''' Integer columns such as VonPos and BisPos pass through UtilInt.NZ with 0 as the second
    ''' argument.
    ''' </summary>
    Public Property VonPos As Integer
        Get
            Return Quatero.Basis.Datentypen.UtilInt.NZ(Row.VonPos, 0)
        End Get
        Set(ByVal Value As Integer)
            Row.VonPos = Quatero.Basis.Datentypen.UtilInt.NZ(Value, 0)
            PropertyChanged("VonPos")
        End Set
    End Property

    Public Property BisPos As Integer
        Get
            Return Quatero.Basis.Datentypen.UtilInt.NZ(Row.BisPos, 0)
        End Get
        Set(ByVal Value As Integer)
            Row.BisPos = Quatero.Basis.Datentypen.UtilInt.NZ(Value, 0)
            PropertyChanged("BisPos")
        End Set
    End Property


    Public Property Paket As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.Paket, "")
        End Get
        Set(ByVal Value As String)
            Row.Paket = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("Paket")
        End Set
    End Property


    ''' <summary>
    ''' Boolean columns from here to Ware_Gekommen pass False as the second argument to UtilBool.NZ.
    ''' </summary>
    Public Property Kopieren As Boolean
        Get
            Return Quatero.Basis.Datentypen.UtilBool.NZ(Row.Kopieren, False)
        End Get
        Set(ByVal Value As Boolean)
            Row.Kopieren = Quatero.Basis.Datentypen.UtilBool.NZ(Value, False)
            PropertyChanged("Kopieren")
        End Set
    End Property


    Public Property Gedruckt As Boolean
        Get
            Return Quatero.Basis.Datentypen.UtilBool.NZ(Row.Gedruckt, False)
        End Get
        Set(ByVal Value As Boolean)
            Row.Gedruckt = Quatero.Basis.Datentypen.UtilBool.NZ(Value, False)
            PropertyChanged("Gedruckt")
        End Set
    End Property


    Public Property Verarbeitet As Boolean
        Get
            Return Quatero.Basis.Datentypen.UtilBool.NZ(Row.Verarbeitet, False)
        End Get
        Set(ByVal Value As Boolean)
            Row.Verarbeitet = Quatero.Basis.Datentypen.UtilBool.NZ(Value, False)
            PropertyChanged("Verarbeitet")
        End Set
    End Property

    Public Property Mwst As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.Mwst, "")
        End Get
        Set(ByVal Value As String)
            Row.Mwst = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("Mwst")
        End Set
    End Property
    

    Public Property Ware_Gekommen As Boolean
        Get
            Return Quatero.Basis.Datentypen.UtilBool.NZ(Row.Ware_Gekommen, False)
        End Get
        Set(ByVal Value As Boolean)
            Row.Ware_Gekommen = Quatero.Basis.Datentypen.UtilBool.NZ(Value, False)
            PropertyChanged("Ware_Gekommen")
        End Set
    End Property

    Public Property MengenEinheit As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.MengenEinheit, "")
        End Get
        Set(ByVal Value As String)
            Row.MengenEinheit = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("MengenEinheit")
        End Set
    End Property

    Public Property LieferMenge As Double
        Get
            Return Quatero.Basis.Datentypen.UtilDouble.NZ(Row.LieferMenge, 0)
        End Get
        Set(ByVal Value As Double)
            Row.LieferMenge = Quatero.Basis.Datentypen.UtilDouble.NZ(Value, 0)
            PropertyChanged("LieferMenge")
        End Set
    End Property
    ''' <summary>
    ''' LieferDatum is exposed as a Double, not a Date, so any date conversion happens outside this
    ''' class.
    ''' </summary>
    Public Property LieferDatum As Double
        Get
            Return Quatero.Basis.Datentypen.UtilDouble.NZ(Row.LieferDatum, 0)
        End Get
        Set(ByVal Value As Double)
            Row.LieferDatum = Quatero.Basis.Datentypen.UtilDouble.NZ(Value, 0)
            PropertyChanged("LieferDatum")
        End Set
    End Property

    Public Property PreisPer As Integer
        Get
            Return Quatero.Basis.Datentypen.UtilInt.NZ(Row.PreisPer, 0)
        End Get
        Set(ByVal Value As Integer)
            Row.PreisPer = Quatero.Basis.Datentypen.UtilInt.NZ(Value, 0)
            PropertyChanged("PreisPer")
        End Set
    End Property
    ''' <summary>
    ''' The display row overwrites Stueck_Bestellt with the new Stueck on each EingabeStueck edit.
    ''' </summary>
    Public Property Stueck_Bestellt As Double
        Get
            Return Quatero.Basis.Datentypen.UtilDouble.NZ(Row.Stueck_Bestellt, 0)
        End Get
        Set(ByVal Value As Double)
            Row.Stueck_Bestellt = Quatero.Basis.Datentypen.UtilDouble.NZ(Value, 0)
            PropertyChanged("Stueck_Bestellt")
        End Set
    End Property

    ''' <summary>
    ''' From Bestellen on, the Boolean columns pass the literal 0 to UtilBool.NZ in place of False.
    ''' </summary>
    Public Property Bestellen As Boolean
        Get
            Return Quatero.Basis.Datentypen.UtilBool.NZ(Row.Bestellen, 0)
        End Get
        Set(ByVal Value As Boolean)
            Row.Bestellen = Quatero.Basis.Datentypen.UtilBool.NZ(Value, 0)
            PropertyChanged("Bestellen")
        End Set
    End Property

    ''' <summary>
    ''' ArtikelIdent identifies the article both for the stock quantity lookup and for the booking
    ''' in the display row.
    ''' </summary>
    Public Property ArtikelIdent As Integer
        Get
            Return Quatero.Basis.Datentypen.UtilInt.NZ(Row.ArtikelIdent, 0)
        End Get
        Set(ByVal Value As Integer)
            Row.ArtikelIdent = Quatero.Basis.Datentypen.UtilInt.NZ(Value, 0)
            PropertyChanged("ArtikelIdent")
        End Set
    End Property


    Public Property Geliefert As Boolean
        Get
            Return Quatero.Basis.Datentypen.UtilBool.NZ(Row.Geliefert, 0)
        End Get
        Set(ByVal Value As Boolean)
            Row.Geliefert = Quatero.Basis.Datentypen.UtilBool.NZ(Value, 0)
            PropertyChanged("Geliefert")
        End Set
    End Property

    Public Property AlternativeArtikelNr As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.AlternativeArtikelNr, "")
        End Get
        Set(ByVal Value As String)
            Row.AlternativeArtikelNr = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("AlternativeArtikelNr")
        End Set
    End Property

    Public Property Bestellt As Boolean
        Get
            Return Quatero.Basis.Datentypen.UtilBool.NZ(Row.Bestellt, 0)
        End Get
        Set(ByVal Value As Boolean)
            Row.Bestellt = Quatero.Basis.Datentypen.UtilBool.NZ(Value, 0)
            PropertyChanged("Bestellt")
        End Set
    End Property


    Public Property PosAusProjekt As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.PosAusProjekt, "")
        End Get
        Set(ByVal Value As String)
            Row.PosAusProjekt = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("PosAusProjekt")
        End Set
    End Property


    Public Property PositionsNummer As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.PositionsNummer, "")
        End Get
        Set(ByVal Value As String)
            Row.PositionsNummer = Quatero.Basis.Datentypen.UtilString.NZ(Value, "")
            PropertyChanged("PositionsNummer")
        End Set
    End Property

    ''' <summary>
    ''' The display row edits OK through EingabeOK, which saves the row after the write.
    ''' </summary>
    Public Property OK As Boolean
        Get
            Return Quatero.Basis.Datentypen.UtilBool.NZ(Row.OK, 0)
        End Get
        Set(ByVal Value As Boolean)
            Row.OK = Quatero.Basis.Datentypen.UtilBool.NZ(Value, 0)
            PropertyChanged("OK")
        End Set
    End Property

    ''' <summary>
    ''' The display row compares the requested quantity against this column in EingabeLagerMenge. It
    ''' replaces the value only after booking the difference.
    ''' </summary>
    Public Property LagerMenge As Double
        Get
            Return Quatero.Basis.Datentypen.UtilDouble.NZ(Row.LagerMenge, 0)
        End Get
        Set(ByVal Value As Double)
            Row.LagerMenge = Quatero.Basis.Datentypen.UtilDouble.NZ(Value, 0)
            PropertyChanged("LagerMenge")
        End Set
    End Property


    Public Property ProjektEKVerwenden As Boolean
        Get
            Return Quatero.Basis.Datentypen.UtilBool.NZ(Row.ProjektEKVerwenden, 0)
        End Get
        Set(ByVal Value As Boolean)
            Row.ProjektEKVerwenden = Quatero.Basis.Datentypen.UtilBool.NZ(Value, 0)
            PropertyChanged("ProjektEKVerwenden")
        End Set
    End Property

    Public Property UPosLfdZaehler As Integer
        Get
            Return Quatero.Basis.Datentypen.UtilInt.NZ(Row.UPosLfdZaehler, 0)
        End Get
        Set(ByVal Value As Integer)
            Row.UPosLfdZaehler = Quatero.Basis.Datentypen.UtilInt.NZ(Value, 0)
            PropertyChanged("UPosLfdZaehler")
        End Set
    End Property

#End Region
#Region "INotifyPropertyChanged member"
    ''' <summary>
    ''' The interface event is declared Private under another name so that the public Sub below can
    ''' use the name PropertyChanged; listeners still subscribe through INotifyPropertyChanged.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the event for the given name on every call, even when the value did not change. The
    ''' name is a plain string, so a misspelled name goes unnoticed and the real property's binding
    ''' is not refreshed.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
#End Region
#Region "Konstruktor"

    ''' <summary>
    ''' Only stores R; a Nothing row is accepted here, and the failure appears on the first column
    ''' access.
    ''' </summary>
    Public Sub New(ByVal R As Quatero.Bestellwesen.Daten.BestellElementeAuswahl.BestellElementeAuswahlRow)
        Row = R
    End Sub
#End Region

End Class
