' Reads a user-chosen delivery file into an in-memory staging table for one ProgID. The
' constructor that takes a ProgID fills objDS through Adapter. The bound command, created on first
' access, shows a file dialog and passes the confirmed path to ELSEinlesen. ELSEinlesen parses the
' file with clsELSFile and appends one staging row per delivery record. Positionen is a separate
' observable list for bindings and is not filled by the import. An import needs the ProgID
' constructor, because the parameterless one leaves objDS unset.
Option Explicit On
Option Infer Off
Imports System
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.ObjectModel

Imports System.ComponentModel

Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Imports System.Security.Cryptography

Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF

Imports Belletra.Adressen
Imports Belletra.Adressen.Allgemein

Imports Microsoft.Win32

Imports LiBraS.Artikel.Datenzugriff


Public Class clsArtikelSchnellwareneingangModel
  Implements INotifyPropertyChanged

  ''' <summary>
  ''' Holds the staging rows for the current ProgID. Imported rows are appended here in memory, and
  ''' this class does not write them back.
  ''' </summary>
  Private objDS As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungDataTable

  Private Property Adapter As New LiBraS.Artikel.Datenzugriff.tblTMPArtikel_Bestellung_SchnellerfassungTableAdapters.TMPArtikel_Bestellung_SchnellerfassungTableAdapter


  Dim objCmdELSWaehlenUndEinlesen As UiDelegateCommand

  Public ReadOnly Property CmdELSWaehlenUndEinlesen() As ICommand

    Get
      ' The command is created once and cached, so every binding that reads this property gets the
      ' same instance.
      If objCmdELSWaehlenUndEinlesen Is Nothing Then
        objCmdELSWaehlenUndEinlesen = New UiDelegateCommand(AddressOf Exec_CmdELSWaehlenUndEinlesen)
      End If
      Return objCmdELSWaehlenUndEinlesen
    End Get
  End Property

  Private Sub Exec_CmdELSWaehlenUndEinlesen()

    Dim X As New OpenFileDialog

    X.FileName = "*.*"

    ' ShowDialog returns Nothing, False or True. Comparing Nothing with True yields Nothing, which
    ' If treats as false, so only a confirmed choice starts the import.
    Dim AntwortNr As Nullable(Of Boolean) = X.ShowDialog

    If AntwortNr = True Then
      ELSEinlesen(X.FileName)
    End If

  End Sub

  Private Sub ELSEinlesen(ByVal Dateiname As String)
    Dim Parser As New clsELSFile(Dateiname)

    Dim Pos As ELSPosition

    For Each Pos In Parser.Positionen
      ' Only delivery records become rows. Reporting records and any other kind pass through
      ' without effect.
      If Pos.IsLieferSatz Then

        ' The line number continues after the existing rows: with three rows loaded, this row gets
        ' 4. The net price removes tax from Pos.Preis, so 10.70 with MWSTFaktor 0.07 gives 10.00.
        ' The delivered quantity fills two columns, and the row is stamped with today's date and
        ' the current time.
        objDS.AddTMPArtikel_Bestellung_SchnellerfassungRow(ProgID, _
                                                           objDS.Rows.Count + 1, _
                                                           0, _
                                                           Pos.MengeGeliefert, _
                                                           Pos.Artikelnummer, _
                                                           "", _
                                                           "", _
                                                           Pos.Rabatt, _
                                                           Pos.Preis / (1 + Pos.MWSTFaktor), _
                                                           0.0, _
                                                           Pos.Preis, _
                                                           "0", _
                                                           0, _
                                                           0.0, _
                                                           0.0, _
                                                           "", _
                                                           "", _
                                                           Pos.MengePartie, _
                                                           Pos.RemittierbarBis, _
                                                           Pos.Remittierbar, _
                                                           Pos.Meldenummer, _
                                                           Pos.Lieferscheinnummer, _
                                                           Pos.LieferscheinPosNr, _
                                                           0, _
                                                           0, _
                                                           False, _
                                                           False, _
                                                           False, _
                                                           Pos.ReferenzNummerRueckmeldung, _
                                                           "", _
                                                           True, _
                                                           True, _
                                                           Date.Today, _
                                                           "", _
                                                           Pos.VKNAbsender, _
                                                           Pos.MengeGeliefert, _
                                                           Pos.MWSTFaktor, _
                                                           "", _
                                                           "", _
                                                           "", _
                                                           Date.Now)
      ElseIf Pos.IsMeldeSatz Then

      End If


    Next


  End Sub


  ''' <summary>
  ''' The event is private, so listeners attach through INotifyPropertyChanged. It is raised only by
  ''' the PropertyChanged method below.
  ''' </summary>
  Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

  Public Sub PropertyChanged(ByVal Name As String)
    RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
  End Sub


  Public Property ProgID() As String

  Public Sub New(ByVal AProgID As String)
    ' ProgID must be set first because the fetch below filters by it.
    ProgID = AProgID
    objDS = Adapter.GetDataByProgID(ProgID)
  End Sub

  Private objPositionen As New ObjectModel.ObservableCollection(Of SchnellwareneingangPos)

  Public Property Positionen() As ObjectModel.ObservableCollection(Of SchnellwareneingangPos)
    Get
      Return objPositionen
    End Get
    Set(ByVal value As ObjectModel.ObservableCollection(Of SchnellwareneingangPos))
      ' The notification is raised after the swap so bound views rebind to the new collection
      ' instead of keeping the old one.
      objPositionen = value
      PropertyChanged("Positionen")
    End Set
  End Property

  Public Sub New()

  End Sub
End Class
