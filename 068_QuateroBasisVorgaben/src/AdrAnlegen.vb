''' <summary>
''' A Windows Forms dialog for creating an address, plus two nested classes that hold the visibility
''' switches for the address tree. The constructor builds the controls and then calls LoadFormular.
''' The only behaviour in the form itself is copying the state of chkAdrKalkulation onto
''' chkAdrAnlegenKalkulation. Each nested class fills its Boolean properties in VorgabenLesen, one
''' GetVorgabewert call per property with a fixed key. Callers should call VorgabenLesen before
''' reading those properties.
''' </summary>
Public Class AdrAnlegen

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' LoadFormular runs only after InitializeComponent, so any control it reads has already
        ' been created.
        LoadFormular()
    End Sub

    Private Sub AdrStandardwerte_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Speichern ist weg seit 19_07_2007
        If (VorgabeFormSaveValues) Then
        End If
    End Sub

    Private Sub LoadFormular()

    End Sub

    ''' <summary>
    ''' The copy runs in one direction only: changing chkAdrAnlegenKalkulation in this handler does
    ''' not change chkAdrKalkulation. Assigning the same value that is already set leaves the target
    ''' unchanged, so its own CheckedChanged event is raised only when the value actually differs.
    ''' </summary>
    Private Sub chkAdrKalkulation_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdrKalkulation.CheckedChanged
        ' Checkbox Kalkulation Anderbar Vorgaben->Adr->Baum anlegen
        chkAdrAnlegenKalkulation.Checked = chkAdrKalkulation.Checked
    End Sub

    ''' <summary>
    ''' Konfiguration des Adressbaumes
    ''' </summary>
    Public Class AdrAnlegenBaumKonfiguration

#Region "Variablen"
        ''' <summary>
        ''' All eight fields start as False because that is the Boolean default. They keep that
        ''' value until VorgabenLesen assigns them, so reading a property before that call returns
        ''' False.
        ''' </summary>
        Private _visibleKontoVorgaben As Boolean
        Private _visibleKontakt As Boolean
        Private _visibleNotizen As Boolean
        Private _visibleSelektion As Boolean
        Private _visibleInteressen As Boolean
        Private _visibleHyperlinks As Boolean
        Private _visibleLohnZeit As Boolean
        Private _visibleKalkulation As Boolean
#End Region

#Region "Properties"
        ''' <summary>
        ''' Lesen: Lesen aus Vorgabe
        ''' </summary>
        Public Property VisibleKontoVorgaben() As Boolean
            Get
                Return Me._visibleKontoVorgaben
            End Get
            Set(ByVal value As Boolean)
                Me._visibleKontoVorgaben = value
            End Set
        End Property

        ''' <summary>
        ''' Lesen: Lesen aus Vorgabe
        ''' </summary>
        Public Property VisibleKontakt() As Boolean
            Get
                Return Me._visibleKontakt
            End Get
            Set(ByVal value As Boolean)
                Me._visibleKontakt = value
            End Set
        End Property

        ''' <summary>
        ''' Lesen: Lesen aus Vorgabe
        ''' </summary>
        Public Property VisibleNotizen() As Boolean
            Get
                Return Me._visibleNotizen
            End Get
            Set(ByVal value As Boolean)
                Me._visibleNotizen = value
            End Set
        End Property

        ''' <summary>
        ''' Lesen: Lesen aus Vorgabe
        ''' </summary>
        Public Property VisibleSelektion() As Boolean
            Get
                Return Me._visibleSelektion
            End Get
            Set(ByVal value As Boolean)
                Me._visibleSelektion = value
            End Set
        End Property

        ''' <summary>
        ''' Lesen: Lesen aus Vorgabe
        ''' </summary>
        Public Property VisibleInteressen() As Boolean
            Get
                Return Me._visibleInteressen
            End Get
            Set(ByVal value As Boolean)
                Me._visibleInteressen = value
            End Set
        End Property

        ''' <summary>
        ''' Lesen: Lesen aus Vorgabe
        ''' </summary>
        Public Property VisibleHyperlinks() As Boolean
            Get
                Return Me._visibleHyperlinks
            End Get
            Set(ByVal value As Boolean)
                Me._visibleHyperlinks = value
            End Set
        End Property

        ''' <summary>
        ''' Lesen: Lesen aus Vorgabe
        ''' </summary>
        Public Property VisibleLohnZeit() As Boolean
            Get
                Return Me._visibleLohnZeit
            End Get
            Set(ByVal value As Boolean)
                Me._visibleLohnZeit = value
            End Set
        End Property

        ''' <summary>
        ''' Lesen: Lesen aus Vorgabe
        ''' </summary>
        Public Property VisibleKalkulation() As Boolean
            Get
                Return Me._visibleKalkulation
            End Get
            Set(ByVal value As Boolean)
                Me._visibleKalkulation = value
            End Set
        End Property
#End Region

#Region "Aufruf"
        ''' <summary>
        ''' Vorgaben auslesen
        ''' </summary>
        Public Sub VorgabenLesen()
            ' Each key is "AdrAnlegen_" followed by the property name. For example, VisibleKontakt
            ' reads "AdrAnlegen_VisibleKontakt". The eight calls are independent of each other, so
            ' their order does not matter. When adding a new switch, add a field, a property and a
            ' line here, using the same key pattern.
            Me.VisibleKontoVorgaben = VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleKontoVorgaben", True)
            Me.VisibleKontakt = VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleKontakt", True)
            Me.VisibleNotizen = VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleNotizen", True)
            Me.VisibleSelektion = VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleSelektion", True)
            Me.VisibleInteressen = VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleInteressen", True)
            Me.VisibleHyperlinks = VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleHyperlinks", True)
            Me.VisibleLohnZeit = VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleLohnZeit", True)
            ' Of the eight calls, only this one passes False as the second argument. The other
            ' seven pass True.
            Me.VisibleKalkulation = VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleKalkulation", False)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Konfiguration des Adressbaumes
    ''' </summary>
    Public Class AdrAnsehenBaumKonfiguration

#Region "Variablen"
        ''' <summary>
        ''' This class has its own field, separate from the one in AdrAnlegenBaumKonfiguration. An
        ''' instance of one class never sees the values read by the other.
        ''' </summary>
        Private _visibleKalkulation As Boolean
#End Region

#Region "Properties"
        ''' <summary>
        ''' Lesen: Lesen aus Vorgabe
        ''' </summary>
        Public Property VisibleKalkulation() As Boolean
            Get
                Return Me._visibleKalkulation
            End Get
            Set(ByVal value As Boolean)
                Me._visibleKalkulation = value
            End Set
        End Property
#End Region

#Region "Aufruf"
        ''' <summary>
        ''' Vorgaben auslesen
        ''' </summary>
        Public Sub VorgabenLesen()
            ' The key "Adr_VisibleKalkulation" is different from "AdrAnlegen_VisibleKalkulation".
            ' Because of that, the Kalkulation switch for this tree is read separately from the
            ' one in AdrAnlegenBaumKonfiguration, and the two can hold different values.
            Me.VisibleKalkulation = VorgabeBool.GetVorgabewert("Adr_VisibleKalkulation", False)
        End Sub
#End Region

    End Class
End Class
