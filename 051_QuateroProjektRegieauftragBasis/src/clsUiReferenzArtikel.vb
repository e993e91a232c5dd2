' Represents one reference-article row owned by a clsUiReferenzartikelModel, holding VKListe and
' EKMulti next to the inherited HKZ, BestellNummer and EK. The constructor fills all of these
' directly. ReadFromArtikel is an empty override, so article search data is never copied in. The
' package flags and Zeilentyp are plain auto-properties that raise no notification.
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Artikel.Suchen
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Artikel.Daten

Public Class clsUiReferenzArtikel
Inherits clsBaseProjektRegiePosition
Implements INotifyPropertyChanged

#Region " Declarations "

    Private dblVKListe As Double
    Private dblEKMulti As Double

#End Region


    Public Overrides Sub ReadFromArtikel(objSource As Sätze.ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection, Rohstoffe As Collection, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)

    End Sub

    Public Overrides Property IsPaketAnfang As Boolean

    Public Overrides Property IsPaketEnde As Boolean

    Public Property VKListe As Double
        Get
            Return dblVKListe
        End Get
        Set(value As Double)
            dblVKListe = value
            PropertyChanged("VKListe")
        End Set
    End Property

    Public Property EKMulti As Double
        Get
            Return dblEKMulti
        End Get
        Set(value As Double)
            dblEKMulti = value
            PropertyChanged("EKMulti")
        End Set
    End Property

    Private objParentModel As clsUiReferenzartikelModel
    Public ReadOnly Property ParentModel As clsUiReferenzartikelModel
        Get
            Return objParentModel
        End Get
    End Property

    ''' <summary>
    ''' VKListe and EKMulti raise PropertyChanged here, but no handler can be attached before the
    ''' constructor returns, so nothing receives these events.
    ''' </summary>
    Public Sub New(AParentModel As clsUiReferenzartikelModel, AHKZ As String, ABestellNr As String, AVKListe As Double, AEKMulti As Double, AEK As Double)


        Me.IsPaketPos = False

        objParentModel = AParentModel

        Me.HKZ = AHKZ
        Me.BestellNummer = ABestellNr

        Me.VKListe = AVKListe
        Me.EKMulti = AEKMulti
        Me.EK = AEK

    End Sub

    Public Overrides Property IsPaketPos As Boolean

    Public Overrides Property Zeilentyp As evrovanProjektauftrag.AuftragPositionsarten

    Private Event CallPropertyChanged1 As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


    ''' <summary>
    ''' Overrides the base method so that any call to it on this instance, including from inherited
    ''' setters, raises this class's interface event CallPropertyChanged1.
    ''' </summary>
    Public Overrides Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged1(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class
