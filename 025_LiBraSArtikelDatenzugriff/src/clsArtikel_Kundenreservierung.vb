' Wraps one Artikel_KundenReservierung row as a bindable object. Each property reads or writes a
' column of that row, and each setter raises PropertyChanged through the class's own
' INotifyPropertyChanged event. Positionen loads the detail rows for this row's VorgangNr on its
' first read and wraps each one with a reference back to this object. GetNeueReservierungsNummer
' hands out the next number from a log table by incrementing its MaxKey and saving it, and it
' repeats this until the save succeeds.
Option Strict Off
Option Explicit On

Public Class clsArtikel_Kundenreservierung
    Implements ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Filled together with objPositionen on the first read of Positionen.
    ''' </summary>
    Private objDTPos As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsDataTable
    Private objPositionen As List(Of clsArtikel_Kundenreservierung_Details)

    Public ReadOnly Property Positionen As List(Of clsArtikel_Kundenreservierung_Details)
        Get
            ' The list is loaded only once from VorgangNr, so a later change of VorgangNr does not
            ' reload it.
            If objPositionen Is Nothing Then

                Using DA As New tblArtikel_KundenReservierung_DetailsTableAdapters.Artikel_KundenReservierung_DetailsTableAdapter
                    objDTPos = DA.GetDataByVorgangNr(VorgangNr)
                End Using

                objPositionen = New List(Of clsArtikel_Kundenreservierung_Details)
                For Each R As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow In objDTPos
                    objPositionen.Add(New clsArtikel_Kundenreservierung_Details(Me, R))
                Next
            End If
            Return objPositionen
        End Get
    End Property

    ''' <summary>
    ''' ArtBenachrichtigung is a Short, not this enum, so values have to be converted between the
    ''' two. The values 3 and 4 have no member here.
    ''' </summary>
    Public Enum TypBenachrichtigungsarten
        Nachricht_eMail = 1
        Nachricht_SMS = 2
        Nachricht_Anruf = 5
    End Enum

    Private objRow As tblArtikel_KundenReservierung.Artikel_KundenReservierungRow

    Public Overridable Property VorgangNr As String
        Get
            ' VorgangNr is a String here, while clsArtikelBestellVorgang uses an Integer.
            ' Positionen uses this value as its query key.
            Return objRow.VorgangNr
        End Get
        Set(ByVal value As String)
            objRow.VorgangNr = value
            PropertyChanged("VorgangNr")
        End Set
    End Property

    Public Overridable Property KundenNr As Integer
        Get
            Return objRow.KundenNr
        End Get
        Set(ByVal value As Integer)
            objRow.KundenNr = value
            PropertyChanged("KundenNr")
        End Set
    End Property

    Public Overridable Property DatumOrder As Date
        Get
            Return objRow.DatumOrder
        End Get
        Set(ByVal value As Date)
            objRow.DatumOrder = value
            PropertyChanged("DatumOrder")
        End Set
    End Property

    Public Overridable Property Skonto As Double
        Get
            Return objRow.Skonto
        End Get
        Set(ByVal value As Double)
            objRow.Skonto = value
            PropertyChanged("Skonto")
        End Set
    End Property

    Public Overridable Property DatumSkontoBis As Date
        Get
            Return objRow.DatumSkontoBis
        End Get
        Set(ByVal value As Date)
            objRow.DatumSkontoBis = value
            PropertyChanged("DatumSkontoBis")
        End Set
    End Property

    Public Overridable Property IhrZeichen As String
        Get
            Return objRow.IhrZeichen
        End Get
        Set(ByVal value As String)
            objRow.IhrZeichen = value
            PropertyChanged("IhrZeichen")
        End Set
    End Property

    Public Overridable Property UnserZeichen As String
        Get
            Return objRow.UnserZeichen
        End Get
        Set(ByVal value As String)
            objRow.UnserZeichen = value
            PropertyChanged("UnserZeichen")
        End Set
    End Property

    Public Overridable Property Bemerkung As String
        Get
            Return objRow.Bemerkung
        End Get
        Set(ByVal value As String)
            objRow.Bemerkung = value
            PropertyChanged("Bemerkung")
        End Set
    End Property

    Public Overridable Property Verarbeitungshinweis As String
        Get
            Return objRow.Verarbeitungshinweis
        End Get
        Set(ByVal value As String)
            objRow.Verarbeitungshinweis = value
            PropertyChanged("Verarbeitungshinweis")
        End Set
    End Property

    Public Overridable Property eMail_Abweichend As String
        Get
            Return objRow.eMail_Abweichend
        End Get
        Set(ByVal value As String)
            objRow.eMail_Abweichend = value
            PropertyChanged("eMail_Abweichend")
        End Set
    End Property

    Public Overridable Property eMail_BE As Boolean
        Get
            Return objRow.eMail_BE
        End Get
        Set(ByVal value As Boolean)
            objRow.eMail_BE = value
            PropertyChanged("eMail_BE")
        End Set
    End Property

    Public Overridable Property eMail_WE As Boolean
        Get
            Return objRow.eMail_WE
        End Get
        Set(ByVal value As Boolean)
            objRow.eMail_WE = value
            PropertyChanged("eMail_WE")
        End Set
    End Property

    Public Overridable Property eMail_FM As Boolean
        Get
            Return objRow.eMail_FM
        End Get
        Set(ByVal value As Boolean)
            objRow.eMail_FM = value
            PropertyChanged("eMail_FM")
        End Set
    End Property

    Public Overridable Property eMail_BE_sent As Boolean
        Get
            Return objRow.eMail_BE_sent
        End Get
        Set(ByVal value As Boolean)
            objRow.eMail_BE_sent = value
            PropertyChanged("eMail_BE_sent")
        End Set
    End Property

    Public Overridable Property eMail_WE_sent As Boolean
        Get
            Return objRow.eMail_WE_sent
        End Get
        Set(ByVal value As Boolean)
            objRow.eMail_WE_sent = value
            PropertyChanged("eMail_WE_sent")
        End Set
    End Property

    Public Overridable Property eMail_FM_sent As Boolean
        Get
            Return objRow.eMail_FM_sent
        End Get
        Set(ByVal value As Boolean)
            objRow.eMail_FM_sent = value
            PropertyChanged("eMail_FM_sent")
        End Set
    End Property

    Public Overridable Property ArtBenachrichtigung As Short
        Get
            Return objRow.ArtBenachrichtigung
        End Get
        Set(ByVal value As Short)
            objRow.ArtBenachrichtigung = value
            PropertyChanged("ArtBenachrichtigung")
        End Set
    End Property

    Public Overridable Property InfoFlag As Integer
        Get
            Return objRow.InfoFlag
        End Get
        Set(ByVal value As Integer)
            objRow.InfoFlag = value
            PropertyChanged("InfoFlag")
        End Set
    End Property

    Public Overridable Property Anrufen As Boolean
        Get
            Return objRow.Anrufen
        End Get
        Set(ByVal value As Boolean)
            objRow.Anrufen = value
            PropertyChanged("Anrufen")
        End Set
    End Property

    Public Overridable Property ModusAbholscheinAusgabe As Short
        Get
            Return objRow.ModusAbholscheinAusgabe
        End Get
        Set(ByVal value As Short)
            objRow.ModusAbholscheinAusgabe = value
            PropertyChanged("ModusAbholscheinAusgabe")
        End Set
    End Property

#Region " INotifyPropertyChanged Implementation "

    ''' <summary>
    ''' The event is Private, but it implements the interface member, so binding code reaches it
    ''' through INotifyPropertyChanged. The public PropertyChanged sub is how the setters raise it.
    ''' </summary>
    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

#End Region

    ''' <summary>
    ''' Keeps a reference to the row. Every property and Positionen read this row, so they need an
    ''' instance built with this constructor.
    ''' </summary>
    Public Sub New(ByVal R As tblArtikel_KundenReservierung.Artikel_KundenReservierungRow)
        objRow = R
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Reads the log table, increments MaxKey, writes it back and returns the new value.
    ''' </summary>
    Public Shared Function GetNeueReservierungsNummer() As String
        Dim DA As tblArtikel_ReservierungLogTabelleTableAdapters.Artikel_ReservierungLogTabelleTableAdapter
        Dim DT As tblArtikel_ReservierungLogTabelle.Artikel_ReservierungLogTabelleDataTable
        Dim R As tblArtikel_ReservierungLogTabelle.Artikel_ReservierungLogTabelleRow = Nothing
        Do
            DA = New tblArtikel_ReservierungLogTabelleTableAdapters.Artikel_ReservierungLogTabelleTableAdapter
            DT = DA.GetData
            ' For example, MaxKey "00000041" gives Val 41, then 42, which Format pads to
            ' "00000042". Val returns 0 for text that does not start with a number, which leads to
            ' "00000001".
            If DT.Rows.Count > 0 Then
                R = CType(DT.Rows(0), tblArtikel_ReservierungLogTabelle.Artikel_ReservierungLogTabelleRow)
                R.MaxKey = Format((Val(R.MaxKey) + 1), "00000000")
            End If
            ' Any exception from the save is swallowed, and the loop reads the table again and
            ' retries. The method returns only after a save has gone through.
            Try
                DA.Update(DT)
                Return R.MaxKey
            Catch ex As Exception

            End Try
            DA = Nothing
        Loop

    End Function

End Class
