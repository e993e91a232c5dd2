' Carries one message about positions, together with its kind (Fehler, Warnung or Hinweis), a
' number from Fehlernummern and the positions it concerns. Every constructor sets the text, and
' all but the first add the position. Only the four-argument constructor also sets FehlerNr and
' Art; otherwise FehlerNr stays 0 and Art stays Fehler. Changing Meldungstext raises
' PropertyChanged, but setting Art does not.
Imports System.ComponentModel


Public Class clsPositionFehlerWarnung
Implements INotifyPropertyChanged

#Region " CONSTANTS "

    ''' <summary>
    ''' cSachbearbText and cFirmendatenLeerText contain a {0} placeholder for a caller to fill.
    ''' </summary>
    Public Const cSachbearbText As String = "Sachbearbeiter kann {0} Personal zugeordnet werden"
    Public Const cFirmendatenLeerText As String = "In den Firmendaten wurde keine {0} angegeben"
    Public Const cFirmendatenVerwendetText As String = " der Firmendaten wird verwendet "
    Public Const cTelefonnummerText As String = "Telefonnummer"
    Public Const cEmailText As String = "eMail"

    Public Enum TypArt
        Fehler
        Warnung
        Hinweis
    End Enum

    Public Property Art As TypArt

    ''' <summary>
    ''' Numbers below 1000 are errors and numbers from 1000 on are warnings. Because two members
    ''' share 4, a stored FehlerNr of 4 cannot be mapped back to a single member.
    ''' </summary>
    Public Enum Fehlernummern
        'Fehler
        LeitwegIDFehlt = 1
        SachbearbeiterFehlerhaft = 2
        LaenderKZFehlerhaft = 3
        BankverbindungFehlt = 4
        ' Projektauftrag writes the sender e-mail messages with number 4 as well.
        eMailAbsenderFehlt = 4
        PLZFehlt = 5
        OrtFehlt = 6
        EigeneTelefonNrFehlt = 7
        PosNrFehlt = 8
        UngültigerDateianhang = 9

        'Warnungen
        PaketAnfangOhneMenge = 1000
        EingrenzungFalsch = 1001
        PositionOhnePreis = 1002

    End Enum

    Public ReadOnly Property FehlerNr As Integer

    Private strMeldungstext As String
    Public Property Meldungstext As String
        Get
            Return strMeldungstext
        End Get
        Set(value As String)
            strMeldungstext = value
            PropertyChanged("Meldungstext")
        End Set
    End Property

    Private objKonfliktPositionen As New ObjectModel.ObservableCollection(Of Object)
    Public ReadOnly Property KonfliktPositionen As ObjectModel.ObservableCollection(Of Object)
        Get
            Return objKonfliktPositionen
        End Get
    End Property

    Public Sub New(MeldungsText As String)

        Me.Meldungstext = MeldungsText

    End Sub

    ''' <summary>
    ''' Delegates text and position to the two-argument constructor (note the swapped parameter
    ''' order), then sets the read-only FehlerNr, which can only be assigned in a constructor.
    ''' </summary>
    Public Sub New(_KonfliktPos As Object, _Art As TypArt, _FehlerNr As Fehlernummern, _Meldung As String)
        Me.New(_Meldung, _KonfliktPos)
        Me.FehlerNr = _FehlerNr
        Me.Art = _Art
    End Sub

    ''' <summary>
    ''' KonfliktPos is added even when it is Nothing, which leaves one Nothing entry in the
    ''' collection.
    ''' </summary>
    Public Sub New(MeldungsText As String, KonfliktPos As Object)

        Me.Meldungstext = MeldungsText
        Me.KonfliktPositionen.Add(KonfliktPos)

    End Sub


#Region " INotifyPropertyChanged "

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region

#End Region

End Class
