Imports Quatero.Kasse.Daten
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen


Public Class clsUIOffen_KundenReservierungen
    Implements System.ComponentModel.INotifyPropertyChanged

    Private m_ReservierungsNummer As String
    ''' <summary>
    ''' Nummer der Reservierung, welche im Detail angezeigt werden soll. R vorne wird entfernt
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ReservierungsNummer() As String
      Get
        Return m_ReservierungsNummer
      End Get
      Set(value As String)
        ' A 12-character value starting with "R" or "r" is cut to the 8 characters after the R, so
        ' "R12345678ABC" is stored as "12345678". Any other length is stored unchanged.
        If value.Length = 12 AndAlso UtilString.Left(value, 1).ToUpper = "R" Then
          m_ReservierungsNummer = value.Substring(1, 8)
        Else
          m_ReservierungsNummer = value
        End If
      End Set
    End Property
    Public Property AdrNummer As Integer
    Public Property AdrGruppe As Integer

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
      RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    Private m_Rows As clsDaten_OffeneKundenReservierungen_Anzeige
    Public Property Rows As clsDaten_OffeneKundenReservierungen_Anzeige
      Get
        Return m_Rows
      End Get
      Set(value As clsDaten_OffeneKundenReservierungen_Anzeige)
        m_Rows = value
        PropertyChanged("Rows")
      End Set
    End Property

    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' Lese die Offenen Reservierungen DB-Tabelle mit aktueller Adrnummer 
    '''   3 Felder übergeben, welche auch in DB Table als Index drin sind, aka
    '''   1. AdresseNummer, 2 Gruppe, 3 ReservierungsNummer
    ''' Wenn alle 3 Felder leer sind, werden aka alle geladen
    ''' </summary>
    ''' ---------------------------------------------------------------------
    Public Sub ReservierungenAnzeigen()
      ' The three filters are copied onto Rows first, because GetCollection loads with whatever
      ' filters Rows holds at the time it runs.
      Rows.AdrGruppe = AdrGruppe
      Rows.AdrNummer = AdrNummer
      Rows.ReservierungsNummer = ReservierungsNummer
      Rows.GetCollection()
    End Sub

    Private Sub Init()
      Rows = New clsDaten_OffeneKundenReservierungen_Anzeige
    End Sub
    Private m_HautpForm As clsUiKasseMain
    Public Sub New(ByVal hauptForm As clsUiKasseMain)
      m_HautpForm = hauptForm
      ' Rows is created here, so ReservierungenAnzeigen can be called right after construction.
      Init()
    End Sub


  End Class
