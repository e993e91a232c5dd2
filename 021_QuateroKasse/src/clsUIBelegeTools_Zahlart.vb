' Lets the user change the payment method of the receipt selected in a shared clsUiBelegeTools and
' reprint that receipt, through two lazily created WPF commands. The constructor loads the list of
' selectable payment methods. ZahlungsArt holds the zero-based index of the selection in that list
' and raises change notifications. Changing the method first counts the receipt's payment rows.
' When the KassenSichV setting is active it copies the receipt with a payment-method change;
' otherwise it updates the payment and receipt tables directly. It logs before and after the
' change and refreshes the shared display.
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Forms.EvrovanMsgBox
Imports Quatero.Kasse.Daten
Imports Quatero.Kasse.Daten.VorgabenVerwalten

Public Class clsUIBelegeTools_Zahlart
    Implements INotifyPropertyChanged

    Private m_objBelegeTools As clsUiBelegeTools

    Private cmdZahlArtAbbrechen As UiDelegateCommand
    Private cmdZahlArtOK As UiDelegateCommand
    Private cmdBelegDrucken As UiDelegateCommand

    Private m_ZahlungsArt As Int32

    Private m_colZahlungsArt As Collection
    Public Property colZahlungsArt As Collection
        Get
            Return m_colZahlungsArt
        End Get
        Set(value As Collection)
            m_colZahlungsArt = value
            ' After its own notification, the setter tells the shared tool that objZahlArt
            ' changed, so bindings on it re-read the list. That call is skipped when no tool is
            ' attached.
            PropertyChanged("colZahlungsArt")
            If Not m_objBelegeTools Is Nothing Then
                m_objBelegeTools.PropertyChanged("objZahlArt")
            End If
        End Set
    End Property

  Public ReadOnly Property doBelegDrucken As System.Windows.Input.ICommand
    Get
      If cmdBelegDrucken Is Nothing Then cmdBelegDrucken = New UiDelegateCommand(AddressOf BelegDrucken)
      Return cmdBelegDrucken
    End Get
  End Property

  Public ReadOnly Property doZahlArtOK As System.Windows.Input.ICommand
    Get
      If cmdZahlArtOK Is Nothing Then cmdZahlArtOK = New UiDelegateCommand(AddressOf ZahlArtAendern)
      Return cmdZahlArtOK
    End Get
  End Property
    Public Property ZahlungsArt As Int32
        Get
            Return m_ZahlungsArt
        End Get
        Set(value As Int32)
            m_ZahlungsArt = value
            PropertyChanged("ZahlungsArt")
        End Set
    End Property

    Private Sub BelegDrucken()
        Try

            ' Always prints a plain receipt: the book-keeping and A4 flags are both passed as
            ' False.
            Dim objBeleg As New Bon(m_objBelegeTools.KassenNrVomBeleg, m_objBelegeTools.AktBelegNr, False, False)
            objBeleg.Drucken()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ZahlArtAendern()
        Try
            Dim i As Int32

            ' Counts the payment rows for this till and receipt. Zero aborts. More than one asks
            ' first, because the direct updates below change every row that matches BelegNr and
            ' KassenNr.
            i = Vorgabewerte.SqlConnector.DCount("KassenNr", "KassenZahlungen", "KassenNr=" & m_objBelegeTools.KassenNrVomBeleg & " AND BelegNr=" & m_objBelegeTools.AktBelegNr)
            If i < 1 Then
              Show("Dieser Beleg hat keine Zahlungen  - Änderung nicht möglich")
                Exit Sub
            ElseIf i > 1 Then
                ' Only an EvrovanNo result aborts here; any other answer continues with the
                ' change.
                If Show("Dieser Beleg hat mehr als eine Zahlungen ", 4, "Alle Zahlungen ändern", "Abbrechen", "Zahlungsart ändern") = EvrovanMsgBoxResult.EvrovanNo Then
                    Exit Sub
                End If
            End If

            ' ZahlungsArt is zero-based while the Visual Basic Collection is one-based, so
            ' selection 0 reads item 1.
            Dim ZahlArt As String = colZahlungsArt(Me.ZahlungsArt + 1)
            Dim SQLString As String = ""
            Dim sql As String = ""
            ' The display text is mapped back to the stored payment-method code, which both
            ' branches below use.
            SQLString = "ZahlungsArt=" & globalVorgaben.GetZahlungsArtFromAnzeige(ZahlArt)
            ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Zahlart wird geändert. Beleg " & m_objBelegeTools.AktBelegNr & " - KassenNr" & m_objBelegeTools.KassenNrVomBeleg & " - Zahlart " & ZahlArt)
            If globalVorgaben.KassenSichV_Aktiv Then
                Dim objBelegdt As New clsDaten_Belege(m_objBelegeTools.KassenNrVomBeleg, m_objBelegeTools.AktBelegNr)
                objBelegdt.Get_Beleg()
              ' In this branch no existing rows are updated in place. The loaded receipt is copied
              ' with a ZahlartWechsel that carries the new payment-method code.
              objBelegdt.Kopieren( m_objBelegeTools.KassenNrVomBeleg, new clsDaten_Belege.ZahlartWechsel (True, globalVorgaben.GetZahlungsArtFromAnzeige(ZahlArt)))

            Else
                ' The payment rows and the receipt header receive the same ZahlungsArt in two
                ' separate statements, run one after the other.
                sql = "Update KassenZahlungen Set " & SQLString & " Where BelegNr=" & m_objBelegeTools.AktBelegNr & " And KassenNr=" & m_objBelegeTools.KassenNrVomBeleg
                Vorgabewerte.SqlConnector.RunSql(sql)
                sql = "Update KassenBelege Set " & SQLString & " Where BelegNr=" & m_objBelegeTools.AktBelegNr & " And KassenNr=" & m_objBelegeTools.KassenNrVomBeleg
                Vorgabewerte.SqlConnector.RunSql(sql)
            End If

            ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Zahlart wurde geändert. Beleg " & m_objBelegeTools.AktBelegNr & " - KassenNr" & m_objBelegeTools.KassenNrVomBeleg & " - Zahlart " & ZahlArt)
            m_objBelegeTools.AnzeigeAkt()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The interface event is private and has a different name, so PropertyChanged can be a method
    ''' that raises it; code in the assembly calls that method with a property name.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Sub New(ByVal objBelgeTools As clsUiBelegeTools)
        MyBase.New()
        m_objBelegeTools = objBelgeTools
        ' Assigned after m_objBelegeTools is set, so the property setter also notifies the shared
        ' tool about objZahlArt.
        colZahlungsArt = globalVorgaben.GetZahlungsArtCollection_OhneFaktura_OhneBüScheck
    End Sub

End Class
