' Keeps the dunning settings and the split of dunning costs into fees and interest.
' DebitorMahnkosten holds a fee amount and an interest amount whose sum is the current dunning
' cost, and AusMahngebührBerechnen brings that pair in line with a new total. MahnEinstellungen
' loads grace days, fees and interest from the DebiVerw_Mahnung_Einstellung table. Its
' parameterless constructor loads stages one to three into the M1–M3 properties, and the other
' constructor loads a single stage into the unprefixed properties. Either constructor falls back
' to 10 grace days with zero fees and interest when rows are missing.
Imports Quatero.Basis.Datentypen

Public Class DebitorMahnkosten
    ' Verwalung der Mahnkosten einer Rechnung ...
    Private m_Betrag_Gebühren As Double
    Private m_Betrag_Verzugszins As Double

    ''' <summary>
    ''' Increases go fully to the fees: fees 5 and interest 3 with a new total of 10 give fees 7 and
    ''' interest 3. Decreases take the excess from the interest first, and only then cut the fees.
    ''' </summary>
    Public Sub AusMahngebührBerechnen(ByVal AktuelleMahngebühr As Double)
        Dim AbweichungGebühr As Double
        ' The comparison is exact on Double, so an equal total leaves both parts unchanged.
        If GetMahnkosten() <> AktuelleMahngebühr Then
            If AktuelleMahngebühr > GetMahnkosten() Then
                ' mehr Gebühr als bisher
                AbweichungGebühr = AktuelleMahngebühr - GetMahnkosten()
                ' diese Abweichung BRUTTO
                ' auf Gebühr addieren
                Betrag_Gebühren += AbweichungGebühr
            Else
                ' weniger Gebühr als bisher
                If Betrag_Verzugszins > 0 Then
                    ' diese Gebühr kann anteilig erhoben werden.
                    Dim ZinsAnteil As Double = AktuelleMahngebühr - Betrag_Gebühren
                    ' With fees 5, interest 3 and a new total of 6, ZinsAnteil is 1 and interest
                    ' becomes 1, which keeps the sum at 6. With a new total of 4, ZinsAnteil is
                    ' -1, so fees become 4 and interest 0.
                    If ZinsAnteil > 0 Then
                        Betrag_Verzugszins = ZinsAnteil
                    Else
                        Betrag_Gebühren = AktuelleMahngebühr
                        Betrag_Verzugszins = 0
                    End If
                Else
                    ' With no interest to reduce, the whole new total becomes the fee.
                    Betrag_Gebühren = AktuelleMahngebühr
                    Betrag_Verzugszins = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This sum is the value AusMahngebührBerechnen compares the new total against.
    ''' </summary>
    Public Function GetMahnkosten() As Double
        Return m_Betrag_Gebühren + m_Betrag_Verzugszins
    End Function

    Public Property Betrag_Gebühren() As Double
        Get
            Return m_Betrag_Gebühren
        End Get
        Set(ByVal Value As Double)
            m_Betrag_Gebühren = Value
        End Set
    End Property

    Public Property Betrag_Verzugszins() As Double
        Get
            Return m_Betrag_Verzugszins
        End Get
        Set(ByVal Value As Double)
            m_Betrag_Verzugszins = Value
        End Set
    End Property
End Class

Public Class MahnEinstellungen
    Public Enum MahgebürenBerechnungOption
        MahngebührenProRechnung = 1
        MahngebührenProMahnung = 2
    End Enum
    ''' <summary>
    ''' The stored default is read on every access, and 1 (MahngebührenProRechnung) is used when
    ''' none is stored.
    ''' </summary>
    Public Shared ReadOnly Property MahgebürenBerechnung() As MahgebürenBerechnungOption
        Get
            Dim VorgabeInt As Integer = Basis.Vorgaben.VorgabeInt.GetVorgabewert("MahngebührenBerechnung", 1)
            Return CType(VorgabeInt, MahgebürenBerechnungOption)
        End Get
    End Property
    Public Sub New()
        ' Die Einstellungen für alle "Mahnstufen" ...
        Dim Daten As DataTable = DebiConnect.SqlConnector.GetData("SELECT * FROM DebiVerw_Mahnung_Einstellung ")
        ' Fewer than three rows, or no table, sets all three stages to 10 grace days with zero
        ' fees and interest. The stages are never filled from a partial row set.
        If Daten Is Nothing OrElse Daten.Rows.Count < 3 Then
            m_M1_Karenztage = 10
            m_M2_Karenztage = 10
            m_M3_Karenztage = 10
            m_M1_Gebühren = 0
            m_M2_Gebühren = 0
            m_M3_Gebühren = 0
            m_M1_Zinsen = 0
            m_M2_Zinsen = 0
            m_M3_Zinsen = 0
        Else
            ' Rows are assigned to stages 1, 2 and 3 by their position in the returned table, and
            ' any rows after the third are ignored.
            m_M1_Karenztage = UtilInt.NZ(Daten.Rows(0)("Karenztage"))
            m_M2_Karenztage = UtilInt.NZ(Daten.Rows(1)("Karenztage"))
            m_M3_Karenztage = UtilInt.NZ(Daten.Rows(2)("Karenztage"))

            m_M1_Gebühren = UtilDouble.NZ(Daten.Rows(0)("Gebuehren"))
            m_M2_Gebühren = UtilDouble.NZ(Daten.Rows(1)("Gebuehren"))
            m_M3_Gebühren = UtilDouble.NZ(Daten.Rows(2)("Gebuehren"))

            m_M1_Zinsen = UtilDouble.NZ(Daten.Rows(0)("Zinsen"))
            m_M2_Zinsen = UtilDouble.NZ(Daten.Rows(1)("Zinsen"))
            m_M3_Zinsen = UtilDouble.NZ(Daten.Rows(2)("Zinsen"))
        End If
    End Sub
    ''' <summary>
    ''' Only Mahnstufe, Karenztage, Gebühren and Zinsen are filled here, so the M1–M3 properties
    ''' stay at zero on an instance built this way.
    ''' </summary>
    Public Sub New(Mahnstufe As Integer)
        m_Mahnstufe = Mahnstufe
        ' Die Einstellungen für einen einzelne "Mahnstufe" ...
        Dim Daten As DataTable = DebiConnect.SqlConnector.GetData("SELECT * FROM DebiVerw_Mahnung_Einstellung WHERE Mahnstufe=" & Mahnstufe)
        ' With no matching row, the stage gets 10 grace days and zero fees and interest.
        If Daten Is Nothing OrElse Daten.Rows.Count <= 0 Then
            m_Karenztage = 10
            m_Gebühren = 0
            m_Zinsen = 0
        Else
            m_Karenztage = UtilInt.NZ(Daten.Rows(0)("Karenztage"))
            m_Gebühren = UtilDouble.NZ(Daten.Rows(0)("Gebuehren"))
            m_Zinsen = UtilDouble.NZ(Daten.Rows(0)("Zinsen"))
        End If
    End Sub
    ''' <summary>
    ''' These per-stage fields are set only by the parameterless constructor.
    ''' </summary>
    Private m_M1_Karenztage As Integer
    Private m_M1_Gebühren As Double
    Private m_M1_Zinsen As Double
    Private m_M2_Karenztage As Integer
    Private m_M2_Gebühren As Double
    Private m_M2_Zinsen As Double
    Private m_M3_Karenztage As Integer
    Private m_M3_Gebühren As Double
    Private m_M3_Zinsen As Double

    Public Property M1_Karenztage() As Integer
        Get
            Return m_M1_Karenztage
        End Get
        Set(ByVal Value As Integer)
            m_M1_Karenztage = Value
        End Set
    End Property

    Public Property M1_Gebühren() As Double
        Get
            Return m_M1_Gebühren
        End Get
        Set(ByVal Value As Double)
            m_M1_Gebühren = Value
        End Set
    End Property

    Public Property M1_Zinsen() As Double
        Get
            Return m_M1_Zinsen
        End Get
        Set(ByVal Value As Double)
            m_M1_Zinsen = Value
        End Set
    End Property

    Public Property M2_Karenztage() As Integer
        Get
            Return m_M2_Karenztage
        End Get
        Set(ByVal Value As Integer)
            m_M2_Karenztage = Value
        End Set
    End Property

    Public Property M2_Gebühren() As Double
        Get
            Return m_M2_Gebühren
        End Get
        Set(ByVal Value As Double)
            m_M2_Gebühren = Value
        End Set
    End Property

    Public Property M2_Zinsen() As Double
        Get
            Return m_M2_Zinsen
        End Get
        Set(ByVal Value As Double)
            m_M2_Zinsen = Value
        End Set
    End Property

    Public Property M3_Karenztage() As Integer
        Get
            Return m_M3_Karenztage
        End Get
        Set(ByVal Value As Integer)
            m_M3_Karenztage = Value
        End Set
    End Property

    Public Property M3_Gebühren() As Double
        Get
            Return m_M3_Gebühren
        End Get
        Set(ByVal Value As Double)
            m_M3_Gebühren = Value
        End Set
    End Property

    Public Property M3_Zinsen() As Double
        Get
            Return m_M3_Zinsen
        End Get
        Set(ByVal Value As Double)
            m_M3_Zinsen = Value
        End Set
    End Property

    ''' <summary>
    ''' These single-stage fields are set only by the constructor that takes a stage. The
    ''' parameterless constructor leaves them at zero.
    ''' </summary>
    Private m_Mahnstufe As Integer

    Private m_Karenztage As Integer
    Private m_Gebühren As Double
    Private m_Zinsen As Double
    Public Property Mahnstufe() As Integer
        Get
            Return m_Mahnstufe
        End Get
        Set(ByVal Value As Integer)
            m_Mahnstufe = Value
        End Set
    End Property

    Public Property Karenztage() As Integer
        Get
            Return m_Karenztage
        End Get
        Set(ByVal Value As Integer)
            m_Karenztage = Value
        End Set
    End Property

    Public Property Gebühren() As Double
        Get
            Return m_Gebühren
        End Get
        Set(ByVal Value As Double)
            m_Gebühren = Value
        End Set
    End Property

    Public Property Zinsen() As Double
        Get
            Return m_Zinsen
        End Get
        Set(ByVal Value As Double)
            m_Zinsen = Value
        End Set
    End Property
End Class
