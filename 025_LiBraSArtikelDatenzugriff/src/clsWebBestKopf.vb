' Holds two change-notifying wrappers around typed web order rows for display. clsWebBestKopf
' wraps a header row and, when it is constructed, picks its customer and delivery address rows. It
' loads its detail rows into clsWebBestDetail objects that point back to it, but only on first
' access. It also searches the Adressen table for matching customer addresses when first asked.
' Both classes raise PropertyChanged only through their public PropertyChanged method.
Option Compare Text

Imports System.Collections.ObjectModel

''' <summary>
''' Wraps one detail row together with the header it belongs to.
''' </summary>
Public Class clsWebBestDetail : Implements System.ComponentModel.INotifyPropertyChanged

    Private objRow As tblWebBest_Details.WebBest_DetailsRow
    Private objParent As clsWebBestKopf

    Public Property Row() As tblWebBest_Details.WebBest_DetailsRow
        Get
            Return objRow
        End Get
        Set(ByVal value As tblWebBest_Details.WebBest_DetailsRow)
            objRow = value
            PropertyChanged("Row")
        End Set
    End Property

    Public ReadOnly Property Parent() As clsWebBestKopf
        Get
            Return objParent
        End Get
    End Property

    ''' <summary>
    ''' The constructor sets the fields directly, so no change notification is raised.
    ''' </summary>
    Public Sub New(ByVal Kopf As clsWebBestKopf, ByVal R As tblWebBest_Details.WebBest_DetailsRow)
        objRow = R
        objParent = Kopf
    End Sub

#Region "INotifyPropertyChanged Member"

    ''' <summary>
    ''' The event is private but implements the interface event, so binding clients subscribe
    ''' through INotifyPropertyChanged. Code outside the class raises it by calling the
    ''' PropertyChanged method.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

#End Region
End Class

Public Class clsWebBestKopf : Implements System.ComponentModel.INotifyPropertyChanged

    Private objDTDetails As tblWebBest_Details.WebBest_DetailsDataTable
    Private objAktAdressenRow As tblAdressen.AdressenRow
    Public Property AktAdressenRow() As tblAdressen.AdressenRow
        Get
            Return objAktAdressenRow
        End Get
        Set(ByVal value As tblAdressen.AdressenRow)
            objAktAdressenRow = value
            PropertyChanged("AktAdressenRow")
        End Set
    End Property

    Public Property AdrKunde() As tblWebBest_Adresse.WebBest_AdresseRow

    Public Property AdrLieferanschrift() As tblWebBest_Adresse.WebBest_AdresseRow


    ''' <summary>
    ''' DataRow does not override Equals, so this compares row objects and not their contents. Two
    ''' separate rows, such as Art 1 and Art 2, give True even if their fields are the same.
    ''' </summary>
    Public ReadOnly Property AbweichendeLieferanschrift() As Boolean
        Get
            Return Not AdrKunde.Equals(AdrLieferanschrift)
        End Get
    End Property

    Private objMoeglicheAdressen As ObservableCollection(Of tblAdressen.AdressenRow)
    ''' <summary>
    ''' The search runs again whenever the collection is empty, so a search with no result is
    ''' repeated on every read. The lookup by Quell_KundenNr is tried first, and only if it finds
    ''' nothing is the search by SuchName and Ort used.
    ''' </summary>
    Public ReadOnly Property MoeglicheAdressen() As ObservableCollection(Of tblAdressen.AdressenRow)
        Get
            If objMoeglicheAdressen Is Nothing Then
                objMoeglicheAdressen = New ObservableCollection(Of tblAdressen.AdressenRow)
            End If
            If objMoeglicheAdressen.Count = 0 Then
                Dim DT As tblAdressen.AdressenDataTable = Nothing
                Dim A As New tblAdressenTableAdapters.AdressenTableAdapter
                If AdrKunde.Quell_KundenNr <> "" Then
                    DT = A.GetDataByWebBestKundenNr(AdrKunde.Quell_KundenNr)
                End If
                If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                    DT = A.GetDataByNamenFelderLike(AdrKunde.SuchName, AdrKunde.SuchName, AdrKunde.Ort)
                End If
                A = Nothing
                If DT IsNot Nothing Then
                    For Each R As tblAdressen.AdressenRow In DT.Rows
                        objMoeglicheAdressen.Add(R)
                    Next
                End If
            End If
            Return objMoeglicheAdressen
        End Get
    End Property

    Private objPositionen As ObservableCollection(Of clsWebBestDetail)
    ''' <summary>
    ''' The details are loaded once, by the ID of the current header row. After that the same
    ''' collection is returned, even if it is empty or Row has since been replaced.
    ''' </summary>
    Public ReadOnly Property Positionen() As ObservableCollection(Of clsWebBestDetail)
        Get
            If objPositionen Is Nothing Then
                objPositionen = New ObservableCollection(Of clsWebBestDetail)
                Dim A As New tblWebBest_DetailsTableAdapters.WebBest_DetailsTableAdapter
                objDTDetails = A.GetDataByKopfID(Me.Row.ID)
                A = Nothing
                For Each R As tblWebBest_Details.WebBest_DetailsRow In objDTDetails.Rows
                    objPositionen.Add(New clsWebBestDetail(Me, R))
                Next
            End If
            Return objPositionen
        End Get
    End Property

    Private objRow As tblWebBest_Kopf.WebBest_KopfRow
    ''' <summary>
    ''' Setting Row raises a notification but loads neither the addresses nor the positions again.
    ''' </summary>
    Public Property Row As tblWebBest_Kopf.WebBest_KopfRow
        Get
            Return objRow
        End Get
        Set(ByVal value As tblWebBest_Kopf.WebBest_KopfRow)
            objRow = value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' Address rows with Art 1 become the customer address and rows with Art 2 the delivery
    ''' address. Other values of Art are ignored, and if several rows have the same Art, the last
    ''' one wins.
    ''' </summary>
    Public Sub New(ByVal R As tblWebBest_Kopf.WebBest_KopfRow)
        objRow = R
        Dim A As New tblWebBest_AdresseTableAdapters.WebBest_AdresseTableAdapter
        Dim DT As tblWebBest_Adresse.WebBest_AdresseDataTable = A.GetDataByKopfID(Me.objRow.ID)
        For Each RowAdr As tblWebBest_Adresse.WebBest_AdresseRow In DT
            If RowAdr.Art = 1 Then
                AdrKunde = RowAdr
            ElseIf RowAdr.Art = 2 Then
                AdrLieferanschrift = RowAdr
            End If
        Next
        A = Nothing
    End Sub

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

End Class
