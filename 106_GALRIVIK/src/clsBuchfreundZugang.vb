''' <summary>
''' Holds the settings for one order connection: billing and delivery addresses, an email address, a
''' database-usage mode, a flag for a different delivery address, and surcharge values for displayed
''' prices and postage. It adds no order logic of its own; the base class clsBaseZugang supplies
''' strURL, and this class only gives it a default. The address properties create empty objects on
''' first read, so callers can fill them in without checking for Nothing. The three ÜberSockel
''' values fall back to their base counterparts while they are unset. A second class, clsGlobalPath,
''' supplies the path of settings.xml, which sits next to the executable.
''' </summary>
Public Class clsBuchfreundZugang
    Inherits clsBaseZugang

    Dim objRechnungsadresse As clsBaseBestellAdresse
    Dim objLieferadresse As clsBaseBestellAdresse
    ''' <summary>
    ''' Stays UseDBArt.Deaktiviert until a caller sets propUseDB_Buchfreund.
    ''' </summary>
    Dim UseDB_Buchfreund As UseDBArt = UseDBArt.Deaktiviert
    Dim strEmailAdresse As String = ""
    Dim blnAbweichendeLieferanschriftVerwenden As Boolean = False
    Dim blnPreisanzeigeerhoehen As Boolean = False
    ''' <summary>
    ''' Amounts are kept as strings and start at "0"; the ÜberSockel getters read "0" or "" as "not
    ''' set".
    ''' </summary>
    Dim strPreisProzentsatz As String = "0"
    Dim strPreisFix As String = "0"
    Dim blnPreisanzeigeErhoehenFix As Boolean = False
    Dim blnPortoAufschlagen As Boolean
    Dim strPortoaufschlag As String
    Dim strPortoaufschlagÜberSockel As String
    Dim strPreisProzentsatzÜberSockel As String
    Dim strPreisFixÜberSockel As String

    Public Sub New()
        ' The integer 0 is converted to the string "0", so the fallback in
        ' PortoaufschlagÜberSockel starts from "0" rather than Nothing.
        strPortoaufschlag = 0
        strPortoaufschlagÜberSockel = "0"
        strPreisProzentsatzÜberSockel = "0"
        strPreisFixÜberSockel = "0"
    End Sub

    Public Overrides Property propURL() As String
        Get
            ' In VB, comparing Nothing with "" gives True, so both an unset and an empty URL get
            ' the default address.
            If strURL = "" Then
                strURL = "http://www.booklink.de/meta/dorderel/dorderel.php?"
            End If
            Return strURL
        End Get
        Set(ByVal value As String)
            strURL = value
        End Set
    End Property

    Public Property Rechnungsadresse() As clsBaseBestellAdresse
        Get
            ' The address is created on first read; after a caller sets Nothing, the next read
            ' returns a fresh empty address.
            If objRechnungsadresse Is Nothing Then
                objRechnungsadresse = New clsBaseBestellAdresse
            End If
            Return objRechnungsadresse
        End Get
        Set(ByVal Value As clsBaseBestellAdresse)
            objRechnungsadresse = Value
        End Set
    End Property

    Public Property Lieferadresse() As clsBaseBestellAdresse
        Get
            If objLieferadresse Is Nothing Then
                ' Same lazy creation as Rechnungsadresse, kept in its own field so the two
                ' addresses never share an object.
                objLieferadresse = New clsBaseBestellAdresse
            End If
            Return objLieferadresse
        End Get
        Set(ByVal Value As clsBaseBestellAdresse)
            objLieferadresse = Value
        End Set
    End Property

    Public Property propUseDB_Buchfreund() As UseDBArt
        Get
            Return UseDB_Buchfreund
        End Get
        Set(ByVal Value As UseDBArt)
            UseDB_Buchfreund = Value
        End Set
    End Property

    Public Property EmailAdresse() As String
        Get
            Return strEmailAdresse
        End Get
        Set(ByVal Value As String)
            strEmailAdresse = Value
        End Set
    End Property

    Public Property AbweichendeLieferschriftVerwenden() As Boolean
        Get
            Return blnAbweichendeLieferanschriftVerwenden
        End Get
        Set(ByVal Value As Boolean)
            blnAbweichendeLieferanschriftVerwenden = Value
        End Set
    End Property

    Public Property PreisanzeigeErhoehen() As Boolean
        Get
            Return blnPreisanzeigeerhoehen
        End Get
        Set(ByVal Value As Boolean)
            blnPreisanzeigeerhoehen = Value
        End Set
    End Property

    Public Property PreisProzentsatz() As String
        Get
            Return strPreisProzentsatz
        End Get
        Set(ByVal Value As String)
            strPreisProzentsatz = Value
        End Set
    End Property

    Public Property PreisFix() As String
        Get
            Return strPreisFix
        End Get
        Set(ByVal Value As String)
            strPreisFix = Value
        End Set
    End Property

    Public Property PreisanzeigeErhoehenFix() As Boolean
        Get
            Return blnPreisanzeigeErhoehenFix
        End Get
        Set(ByVal Value As Boolean)
            blnPreisanzeigeErhoehenFix = Value
        End Set
    End Property

    Public Property PortoAufschlagen() As Boolean
        Get
            Return blnPortoAufschlagen
        End Get
        Set(ByVal Value As Boolean)
            blnPortoAufschlagen = Value
        End Set
    End Property

    Public Property Portoaufschlag() As String
        Get
            Return strPortoaufschlag
        End Get
        Set(ByVal Value As String)
            strPortoaufschlag = Value
        End Set
    End Property

    Public Property PortoaufschlagÜberSockel() As String
        Get
            ' Example: with Portoaufschlag "2.50" and this value still "0", the getter writes
            ' "2.50" into its own field and returns it. Because the copy is stored, later changes
            ' to Portoaufschlag are only picked up after this value is set back to "0" or "".
            If strPortoaufschlagÜberSockel = "0" Or strPortoaufschlagÜberSockel = "" Then
                strPortoaufschlagÜberSockel = strPortoaufschlag
            End If
            Return strPortoaufschlagÜberSockel
        End Get
        Set(ByVal Value As String)
            strPortoaufschlagÜberSockel = Value
        End Set
    End Property

    Public Property PreisProzentsatzÜberSockel() As String
        Get
            ' Same fallback as PortoaufschlagÜberSockel, copying PreisProzentsatz when this value
            ' is "0" or empty.
            If strPreisProzentsatzÜberSockel = "0" Or strPreisProzentsatzÜberSockel = "" Then
                strPreisProzentsatzÜberSockel = strPreisProzentsatz
            End If
            Return strPreisProzentsatzÜberSockel
        End Get
        Set(ByVal Value As String)
            strPreisProzentsatzÜberSockel = Value
        End Set
    End Property

    Public Property PreisFixÜberSockel() As String
        Get
            ' Same fallback, copying PreisFix; if PreisFix is also "0", the result stays "0".
            If strPreisFixÜberSockel = "0" Or strPreisFixÜberSockel = "" Then
                strPreisFixÜberSockel = strPreisFix
            End If
            Return strPreisFixÜberSockel
        End Get
        Set(ByVal Value As String)
            strPreisFixÜberSockel = Value
        End Set
    End Property

End Class


''localpath xml datei sollte laufen im pfad wie exe
Public Class clsGlobalPath
    Private strGlobalPath As String

    Public Sub New()
        ' Application.StartupPath is the executable's folder, so settings.xml is looked up there
        ' unless GlobalPath is set to another path.
        strGlobalPath = Application.StartupPath & "\settings.xml"
    End Sub

    Public Property GlobalPath() As String
        Get
            Return strGlobalPath
        End Get
        Set(ByVal Value As String)
            strGlobalPath = Value
        End Set
    End Property

    Public Sub init()
    End Sub
End Class
