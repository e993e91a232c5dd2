' View model for a list of reservation articles that the caller supplies, or an empty list when
' none is passed. Selecting a row reads its reservation number and article ident and relabels OK
' as booking the reservation or booking from stock. OK, Enter, or a double-click on a text or grid
' cell hands the choice to the main cash form. Escape or cancel clears the main form's search term
' instead, and both paths return it to entry mode.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Windows.Input
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.WPF

Imports Quatero.Basis.Datentypen


Public Class clsUIReservierungAnzeigeOhneAbholschein
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Public list returned by Rows; the second constructor replaces it with the caller's
    ''' collection. Rows raises no change notification, so swapping the list after binding will not
    ''' update the view.
    ''' </summary>
    Public objColReservierungen As New ObservableCollection(Of clsArtikelSatzBeiReservierung)

    Private m_hauptForm As clsUiKasseMain

    Private cmddoBtnOK As Quatero.Basis.WPF.UiDelegateCommand

    ''' <summary>
    ''' Article of the selected row, used only when no reservation number is set. It is reset to 0
    ''' after being handed over.
    ''' </summary>
    Private m_ArtikelIdent As Integer

    Public ReadOnly Property Rows As ObservableCollection(Of clsArtikelSatzBeiReservierung)
        Get
            Return Me.objColReservierungen
        End Get
    End Property

    Private m_ReservierungsNummer As String
    Public Property ReservierungsNummer As String
        Get
            Return m_ReservierungsNummer
        End Get
        Set(value As String)

            ' A 12-character value starting with R, in either case, keeps the eight characters
            ' after the R and drops the three at the end. Any other value is stored unchanged. A
            ' Nothing value would fail on Length, so NummerLesen passes it through NZ first. No
            ' change notification is raised.
            If value.Length = 12 AndAlso UtilString.Left(value, 1).ToUpper = "R" Then
                m_ReservierungsNummer = value.Substring(1, 8) 'vorne R und hinten Büchstabe für Versand weg
            Else
                m_ReservierungsNummer = value
            End If

        End Set

    End Property

    Private m_grdReservierungenFocus As Boolean

    Public Property grdReservierungenFocus As Boolean
        Get
            Return m_grdReservierungenFocus
        End Get
        Set(value As Boolean)
            m_grdReservierungenFocus = value
            PropertyChanged("grdReservierungenFocus")
        End Set
    End Property

    Private m_btnOK_Text As String = "OK"

    Public Property btnOK_Text As String
        Get
            Return m_btnOK_Text
        End Get
        Set(value As String)

            m_btnOK_Text = value

            PropertyChanged("btnOK_Text")

        End Set
    End Property

    Private cmddoBtnAbbrechen As Quatero.Basis.WPF.UiDelegateCommand

    Public ReadOnly Property doBtnAbbrechen As System.Windows.Input.ICommand
        Get
            If cmddoBtnAbbrechen Is Nothing Then
                cmddoBtnAbbrechen = New UiDelegateCommand(AddressOf Me.ReservierungSuchenEnde)
            End If
            Return cmddoBtnAbbrechen

        End Get
    End Property

    Public ReadOnly Property doBtnOK As System.Windows.Input.ICommand
        Get
            If cmddoBtnOK Is Nothing Then
                cmddoBtnOK = New UiDelegateCommand(AddressOf Me.ReservierungAnKasseÜbergeben)
            End If
            Return cmddoBtnOK

        End Get
    End Property
    ReadOnly Property TextGroesse As Integer
        Get
            ' Same rule as the invoice lookup: main size minus two, plus (row height - 30) / 5, so
            ' a height of 40 adds 2.
            Return m_hauptForm.TextGroesse_Positionen_MinusZwei + ((UtilInt.NZ(Me.ZeilenHöhe) - 30) / 5)
        End Get
    End Property

    ''' <summary>
    ''' The row height lives in the global defaults under the reservation setting.
    ''' </summary>
    Public Property ZeilenHöhe As Integer
        Get
            Return VorgabenVerwalten.globalVorgaben.ZeilenHöhe_Reservierung
        End Get
        Set(value As Integer)
            VorgabenVerwalten.globalVorgaben.ZeilenHöhe_Reservierung = value
            PropertyChanged("TextGroesse")
            PropertyChanged("ZeilenHöhe")
        End Set
    End Property

    Private m_AktuelleZeile As Integer

    Public Property AktuelleZeile As Integer
        Get
            Return m_AktuelleZeile
        End Get
        Set(value As Integer)
            m_AktuelleZeile = value
            PropertyChanged("AktuelleZeile")
        End Set
    End Property

    Private m_SelectedItemList As Object
    Public Property SelectedItemList As Object
        Get
            Return m_SelectedItemList
        End Get
        Set(value As Object)
            m_SelectedItemList = value
            PropertyChanged("SeletedItmeList")
            NummerLesen()
        End Set
    End Property

    ''' <summary>
    ''' Values update only when a selection and rows both exist; otherwise the previous number and
    ''' ident remain and decide the label. Any error is shown in a message box.
    ''' </summary>
    Private Sub NummerLesen()
        Try

            If Me.SelectedItemList IsNot Nothing Then
                If Me.SelectedItemList.Count > 0 Then
                    If Me.Rows IsNot Nothing Then
                        If Me.Rows.Count > 0 Then

                            Me.ReservierungsNummer =
                                UtilString.NZ(Me.SelectedItemList(0).ReservierungsNummer)
                            m_ArtikelIdent = UtilInt.NZ(Me.SelectedItemList(0).ArtikelIdent)
                        End If
                    End If
                End If
            End If

            If Not UtilString.IsStringLeer(Me.ReservierungsNummer) Then
                btnOK_Text = "Reservierung buchen"


            Else

                btnOK_Text = "Lager buchen"

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The main form enters entry mode first. With a reservation number, the R prefix is restored
    ''' for its search term and the customer reservation is inserted. Otherwise the article is
    ''' looked up by ident, which is then cleared so a repeated OK does not look it up again.
    ''' </summary>
    Private Sub ReservierungAnKasseÜbergeben()

        m_hauptForm.KasseAufErfassenModusSetzen()
        If Not UtilString.IsStringLeer(Me.ReservierungsNummer) Then
            m_hauptForm.SuchBegriff = "R" & Me.ReservierungsNummer

            Call m_hauptForm.KundenReservierungEinfügen(False)
        Else
            m_hauptForm.AktArtikelIdent = m_ArtikelIdent
            If Not UtilInt.NumLeer(m_ArtikelIdent) Then m_hauptForm.ArtikelDatenSuchen(m_ArtikelIdent)
            m_ArtikelIdent = 0
        End If
    End Sub
    Public Sub ReservierungSucheMouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)

        ' Only double-clicks that start on a TextBlock or Grid count, compared by full type name,
        ' so clicks elsewhere in the control do not book.
        If e.OriginalSource.GetType.ToString = "System.Windows.Controls.TextBlock" Or e.OriginalSource.GetType.ToString = "System.Windows.Controls.Grid" Then
            Me.ReservierungAnKasseÜbergeben()
        End If

    End Sub

    ''' <summary>
    ''' Both values are toggled so the bound value really changes, which makes the view reselect the
    ''' first row and take focus even when the values were already 0 and True.
    ''' </summary>
    Public Sub FoucusAufGrid()

        If Me.Rows.Count > 0 Then
            AktuelleZeile = 1
            AktuelleZeile = 0

        End If
        Me.grdReservierungenFocus = False
        Me.grdReservierungenFocus = True

    End Sub

    Private Sub Init()

    End Sub

    Private Sub ReservierungSuchenEnde()

        ' The main form's search term is cleared before it returns to entry mode.
        m_hauptForm.SuchBegriff = ""
        m_hauptForm.KasseAufErfassenModusSetzen()

    End Sub

    Public Sub ReservierungenSucheKeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)

        If e.Key = Key.Escape Then
            e.Handled = True
            ReservierungSuchenEnde()
        ElseIf ((e.Key = Key.Return) And Me.SelectedItemList.Count > 0) Then
            ReservierungAnKasseÜbergeben()
        End If

    End Sub

    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Friend Sub PropertyChanged(Name As String)

        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))

    End Sub
    Public Sub New(hauptForm As clsUiKasseMain)

        m_hauptForm = hauptForm
        Init()

    End Sub
    ''' <summary>
    ''' Uses the caller's collection as the list shown in the grid.
    ''' </summary>
    Public Sub New(hauptForm As clsUiKasseMain, ColReswervierungen As ObservableCollection(Of clsArtikelSatzBeiReservierung))

        objColReservierungen = ColReswervierungen
        m_hauptForm = hauptForm
        Init()

    End Sub

End Class
