' Wraps one receipt's positions for data binding and notifies bound views when the displayed copy
' count or receipt total changes. Assigning Rows recalculates both display values from the data
' object, so KassenNummer and BelegNr must be set before Get_Positionen loads the data lazily.
Imports Quatero.Kasse.Daten
Imports System.ComponentModel

Public Class clsUIPositionenBeleg
    Implements INotifyPropertyChanged

#Region "Member"

    Public Property KassenNummer As Integer
    Public Property BelegNr As Integer
    Public Property LaufendeNummer As Integer

    Private Property BeimSpeichern As Boolean = False

    Public Property AnzeigeExemplare As Integer
        Get
            Return _AnzeigeExemplare
        End Get
        Set(value As Integer)
            _AnzeigeExemplare = value
            PropertyChanged("AnzeigeExemplare")
        End Set
    End Property
    Dim _AnzeigeExemplare As Integer

    Public Property AnzeigeBelegSumme As Double
        Get
            Return _AnzeigeBelegSumme
        End Get
        Set(value As Double)
            _AnzeigeBelegSumme = value
            PropertyChanged("AnzeigeBelegSumme")
        End Set
    End Property
    Dim _AnzeigeBelegSumme As Double

    Public Property Rows As clsDaten_Vorgänge
        Get
            Return m_Rows
        End Get
        Set(value As clsDaten_Vorgänge)
            m_Rows = value
            ' The value must not be Nothing, because it is dereferenced at once to derive the
            ' total.
            AnzeigeBelegSumme = m_Rows.Get_BelegSumme
            AnzeigeExemplare = CInt(m_Rows.Get_BelegAnzExemplare)
            PropertyChanged("MengenEingabeZugelassen")
        End Set
    End Property

    Dim m_Rows As clsDaten_Vorgänge
#End Region

#Region " Funktionen für Positionen"

    Public Overridable Sub Get_Positionen()

        If Rows Is Nothing Then
            ' Assigning through the Rows setter also refreshes both display values and
            ' notifications; later calls keep the existing rows even if KassenNummer or BelegNr
            ' change.
            Rows = New clsDaten_Vorgänge(KassenNummer, BelegNr)
        End If

    End Sub

#End Region

#Region " Konstruktor/Destruktor"

    Private Sub Init()
    End Sub

    Public Sub New()
        Init()
    End Sub
#End Region

    ''' <summary>
    ''' Bindings subscribe through the INotifyPropertyChanged interface.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class
