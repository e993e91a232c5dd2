' Backs a WPF address-editing view: it loads one address record into bindable properties, lets the
' view edit them, and writes them back when the OK command fires. The two-argument constructor
' stores the number and group and calls AdressDatenLesen, which creates the Adresse object that
' saving and card-number changes both work on. The OK command runs ExecOK, which calls
' AdressDatenSpeichern. Each property setter raises PropertyChanged with its own name.
Imports BelleTra.Adressen.Allgemein
Imports System.ComponentModel
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen


Public Class clsUIAdressDatenPrüfen
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' The command is created on the first read of doOk and reused afterwards, so the view always
    ''' binds to the same instance; its parameter is ignored.
    ''' </summary>
    Private cmdOk As Quatero.Basis.WPF.UiDelegateCommand
    Public ReadOnly Property doOk() As ICommand
        Get
            If cmdOk Is Nothing Then
                cmdOk = New Quatero.Basis.WPF.UiDelegateCommand(
                    Sub(x) ExecOK())
            End If
            Return cmdOk
        End Get
    End Property

    Public Property AdrNummer As Integer
    ''' <summary>
    ''' The group is private and not bindable. It is set from the constructor or from the loaded
    ''' record, and it is written back to adr.Gruppe on save.
    ''' </summary>
    Dim AdrGruppe As Integer

    ''' <summary>
    ''' Always returns Visible, so whatever the view binds to this is shown in every case.
    ''' </summary>
    Public ReadOnly Property OptionenSichtbar() As Windows.Visibility
        Get
            Dim isDebug As Boolean = True

            Return Windows.Visibility.Visible
        End Get
    End Property

#Region "Adresse"
    ''' <summary>
    ''' Each string setter runs the incoming value through UtilString.NZ before storing it. It then
    ''' raises PropertyChanged whether or not the value changed.
    ''' </summary>
    Private m_Anrede As String

    Public Property Anrede() As String
        Get
            Return m_Anrede
        End Get
        Set(value As String)
            m_Anrede = UtilString.NZ(value, "")
            PropertyChanged("Anrede")
        End Set
    End Property

    Private m_Titel As String

    Public Property Titel() As String
        Get
            Return m_Titel
        End Get
        Set(value As String)
            m_Titel = UtilString.NZ(value, "")
            PropertyChanged("Titel")
        End Set
    End Property

    Private m_Name1 As String

    Public Property Name1() As String
        Get
            Return m_Name1
        End Get
        Set(value As String)
            m_Name1 = UtilString.NZ(value, "")
            PropertyChanged("Name1")
        End Set
    End Property

    Private m_Name2 As String

    Public Property Name2() As String
        Get
            Return m_Name2
        End Get
        Set(value As String)
            m_Name2 = UtilString.NZ(value, "")
            PropertyChanged("Name2")
        End Set
    End Property

    Private m_Name3 As String

    Public Property Name3() As String
        Get
            Return m_Name3
        End Get
        Set(value As String)
            m_Name3 = UtilString.NZ(value, "")
            PropertyChanged("Name3")
        End Set
    End Property

    Private m_Strasse As String

    Public Property Strasse() As String
        Get
            Return m_Strasse
        End Get
        Set(value As String)
            m_Strasse = UtilString.NZ(value, "")
            PropertyChanged("Strasse")
        End Set
    End Property

    Private m_Land As String

    Public Property Land() As String
        Get
            Return m_Land
        End Get
        Set(value As String)
            m_Land = UtilString.NZ(value, "")
            PropertyChanged("Land")
        End Set
    End Property

    Private m_PLZ As String

    Public Property PLZ() As String
        Get
            Return m_PLZ
        End Get
        Set(value As String)
            m_PLZ = UtilString.NZ(value, "")
            PropertyChanged("PLZ")
        End Set
    End Property

    Private m_Ort As String

    Public Property Ort() As String
        Get
            Return m_Ort
        End Get
        Set(value As String)
            m_Ort = UtilString.NZ(value, "")
            PropertyChanged("Ort")
        End Set
    End Property

    Private m_Telefon As String

    Public Property Telefon() As String
        Get
            Return m_Telefon
        End Get
        Set(value As String)
            m_Telefon = UtilString.NZ(value, "")
            PropertyChanged("Telefon")
        End Set
    End Property

    Private m_Handy As String

    Public Property Handy() As String
        Get
            Return m_Handy
        End Get
        Set(value As String)
            m_Handy = UtilString.NZ(value, "")
            PropertyChanged("Handy")
        End Set
    End Property

    Private m_eMail As String

    Public Property eMail() As String
        Get
            Return m_eMail
        End Get
        Set(value As String)
            m_eMail = UtilString.NZ(value, "")
            PropertyChanged("eMail")
        End Set
    End Property

    Private m_BonAusgabe As Integer

    Public Property BonAusgabe() As Integer
        Get
            Return m_BonAusgabe
        End Get
        Set(value As Integer)
            m_BonAusgabe = UtilInt.NZ(value, "")
            PropertyChanged("BonAusgabe")
        End Set
    End Property


    Private m_KundenKartenNr As String

    Public Property KundenKartenNr() As String
        Get
            Return m_KundenKartenNr
        End Get
        Set(value As String)
            m_KundenKartenNr = UtilString.NZ(value, "")
            PropertyChanged("KundenKartenNr")
        End Set
    End Property

    Private m_BücherGilde As Boolean

    Public Property BücherGilde() As Boolean
        Get
            Return m_BücherGilde
        End Get
        Set(value As Boolean)
            m_BücherGilde = UtilBool.NZ(value, False)
            PropertyChanged("BücherGilde")
        End Set
    End Property

    Private m_Auto_RechnungsErstellung As Boolean

    Public Property Auto_RechnungsErstellung() As Boolean
        Get
            Return m_Auto_RechnungsErstellung
        End Get
        Set(value As Boolean)
            m_Auto_RechnungsErstellung = UtilBool.NZ(value, False)
            PropertyChanged("Auto_RechnungsErstellung")
        End Set
    End Property

#End Region

    Public Sub ExecOK()
        AdressDatenSpeichern()

    End Sub

    Private Sub Init()

    End Sub

    ''' <summary>
    ''' Only AdressDatenLesen assigns this. After the parameterless constructor it stays Nothing,
    ''' and KundenKartenNummerAendern and AdressDatenSpeichern then fail on their first access to
    ''' adr and show the exception text.
    ''' </summary>
    Private Property adr As BelleTra.Adressen.Allgemein.Adresse

    ''' <summary>
    ''' Acts only when UtilInt.NumLeer treats both adr.Nummer and AdrNummer as non-empty. The record
    ''' is saved only if KartenNummerÄndern returns a different number. In either case the bound
    ''' KundenKartenNr is then set from the record.
    ''' </summary>
    Public Sub KundenKartenNummerAendern()
        Try
            If UtilInt.NumLeer(adr.Nummer) = False AndAlso UtilInt.NumLeer(AdrNummer) = False Then
                Dim x As String = adr.KartenNummerÄndern(adr.KundenKartenNr, adr.Nummer, adr.Gruppe)
                If x <> adr.KundenKartenNr Then
                    adr.KundenKartenNr = x
                    adr.Speichern()
                End If
                Me.KundenKartenNr = adr.KundenKartenNr
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every bound field, plus the private group, onto adr and saves it; Titel maps to
    ''' adr.Anrede_Titel. AdrNummer itself is not copied, so adr keeps the number it was read with.
    ''' If either number counts as empty, an error dialog is shown and nothing is written.
    ''' </summary>
    Public Sub AdressDatenSpeichern()
        Try
            If UtilInt.NumLeer(adr.Nummer) = False AndAlso UtilInt.NumLeer(AdrNummer) = False Then
                adr.Gruppe = AdrGruppe
                adr.Anrede = Anrede
                adr.Name1 = Name1
                adr.Name2 = Name2
                adr.Name3 = Name3
                adr.Strasse = Strasse
                adr.Land = Land
                adr.PLZ = PLZ
                adr.Ort = Ort
                adr.Handy = Handy
                adr.Telefon = Telefon
                adr.eMail = eMail
                adr.Anrede_Titel = Titel
                adr.KundenKartenNr = KundenKartenNr
                adr.Auto_RechnungsErstellung = Auto_RechnungsErstellung
                adr.BücherGilde = BücherGilde
                adr.BonAusgabe = BonAusgabe

                adr.Speichern()
            Else
                Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("Kasse", "Adresse Speichern", "Fehler beim speichern - keine AdrNummer", "Fehler beim Speichern", "OK", Nothing)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces adr with a new object for the current AdrNummer and AdrGruppe and reads it via
    ''' Nachlesen. It then copies the record's fields into the bound properties, raising
    ''' PropertyChanged for each, and overwrites AdrNummer and AdrGruppe with the values the record
    ''' reports.
    ''' </summary>
    Public Sub AdressDatenLesen()
        adr = New BelleTra.Adressen.Allgemein.Adresse(AdrNummer, AdrGruppe)
        adr.Nachlesen()
        If adr Is Nothing = False Then

            Me.AdrNummer = adr.Nummer
            Me.AdrGruppe = adr.Gruppe
            Me.Anrede = adr.Anrede
            Me.Name1 = adr.Name1
            Me.Name2 = adr.Name2
            Me.Name3 = adr.Name3
            Me.Strasse = adr.Strasse
            Me.Land = adr.Land
            Me.PLZ = adr.PLZ
            Me.Ort = adr.Ort
            Me.Handy = adr.Handy
            Me.Telefon = adr.Telefon
            Me.eMail = adr.eMail
            Me.Titel = adr.Anrede_Titel
            Me.KundenKartenNr = adr.KundenKartenNr
            Me.Auto_RechnungsErstellung = adr.Auto_RechnungsErstellung
            Me.BücherGilde = adr.BücherGilde
            Me.BonAusgabe = adr.BonAusgabe
        End If
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Number and group must be set before AdressDatenLesen runs, because it builds the Adresse
    ''' object from them.
    ''' </summary>
    Public Sub New(AdrNummer As Integer, Gruppe As Integer)
        Me.AdrNummer = AdrNummer
        Me.AdrGruppe = Gruppe
        Init()
        Call AdressDatenLesen()
    End Sub

    ''' <summary>
    ''' Implemented under a private name, so the event is reached only through
    ''' INotifyPropertyChanged; the public sub below lets other code raise it for any property name.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class
