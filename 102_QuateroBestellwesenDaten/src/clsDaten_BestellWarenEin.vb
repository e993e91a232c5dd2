' Manages goods-receipt records for one order header, identified by KopfNummer.
' IstWarenEingangMöglich compares the summed ordered quantity with the summed delivered quantity.
' WarenEigangFürLieferungAnlegen creates receipt rows for one delivery note, and
' WarenEingangAbbrechen deletes them again. All database work goes through the lazily created
' table adapter. The sum and create methods filter on the instance's KopfNummer, so it must be set
' through a constructor or the property before they are called.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF

Imports Quatero.Basis.Vorgaben

Public Class clsDaten_BestellWarenEin
	Implements System.ComponentModel.INotifyPropertyChanged

	Public Property KopfNummer As String
	Public Property LieferscheinNummer As String
	Public Property LaufendeNummer As Integer

	Private m_objTableAdapter As BestellWarenEinTableAdapters.BestellWarenEinTableAdapter
	''' <summary>
	''' The getter creates the adapter on first access, and the setter lets a caller supply its own.
	''' Every method here goes through this property, so all of them share one instance.
	''' </summary>
	Public Property objTableAdapter As BestellWarenEinTableAdapters.BestellWarenEinTableAdapter
		Get
			If m_objTableAdapter Is Nothing Then
				m_objTableAdapter = New BestellWarenEinTableAdapters.BestellWarenEinTableAdapter
			End If
			Return m_objTableAdapter
		End Get
		Set(value As BestellWarenEinTableAdapters.BestellWarenEinTableAdapter)
			m_objTableAdapter = value
		End Set
	End Property

	Public Event CollectionChanged As NotifyCollectionChangedEventHandler
	Private objCol As ObservableCollection(Of clsDaten_BestellWarenEin_Row)
	Private dt As BestellWarenEin.BestellWarenEinDataTable
	ReadOnly Property Rows() As ObservableCollection(Of clsDaten_BestellWarenEin_Row)
		Get
			Return objCol
		End Get
	End Property


	Private Property HandlerGesetzt As Boolean
	Private BeimSpeichern As Boolean

	''' <summary>
	''' Uses its own parameters, not the instance's KopfNummer. If the delete throws, the exception
	''' text is shown and False is returned.
	''' </summary>
	Public Function WarenEingangAbbrechen(ByVal KopfNummer As String, LieferscheinNummer As String) As Boolean
		Try
			objTableAdapter.Loesche_Lieferschein(KopfNummer, LieferscheinNummer)
		Catch ex As Exception
			MsgBox(ex.ToString)
			Return False
		End Try
		Return True
	End Function

	Public Function Get_SummeBestellteMenge() As Double
		' Single quotes in KopfNummer are doubled so the value stays inside the SQL string
		' literal. Only elements flagged Bestellt<>0 count.
		Return UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Stueck_Bestellt", "BestellElemente", "Bestellt<>0 AND KopfNummer='" & Replace(KopfNummer, "'", "''") & "'"))
	End Function

	Public Function Get_SummeGelieferteMenge() As Double
		Return UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Stueck", "BestellWarenEin", "Geliefert<>0 AND KopfNummer='" & Replace(KopfNummer, "'", "''") & "'"))
	End Function

	Public Function IstWarenEingangMöglich() As Boolean
		' With 10 ordered and 6 delivered this is True; with 10 and 10 it is False.
		Return Get_SummeBestellteMenge() > Get_SummeGelieferteMenge()
	End Function

	''' <summary>
	''' Returns True only if at least one receipt row was created. A delivery note already recorded
	''' for this KopfNummer, an order with no ordered elements, or an exception all give False after
	''' a message.
	''' </summary>
	Public Function WarenEigangFürLieferungAnlegen(NeueLieferScheinNummer As String, LieferDatum As Date) As Boolean
		Try
			' A non-empty result from LieferungVorhanden means this delivery note number already
			' exists for the order.
			If Not UtilInt.NumLeer(objTableAdapter.LieferungVorhanden(KopfNummer, NeueLieferScheinNummer)) Then
				EvrovanWpfMsgBox.Show(Nothing, Nothing, "Es ist bereits eine Lieferung mit diesem Lieferschein vermerkt", "Bereits vorhanden", "OK")
				Return False
			End If
			Dim Bestellung As New clsDaten_BestellElemente(KopfNummer)
			Bestellung.Get_Bestellungen_Elemente_Bestellt(True)
			Dim BestellungenAngelegt As Boolean = False
			If Bestellung.Rows.Count > 0 Then
				Dim Eingang As New BestellWarenEin.BestellWarenEinDataTable
				' The wait window is shown only outside test mode. The Finally block closes it
				' whether the loop finishes or throws.
				Dim BerechnungWarteFenster As Quatero.Basis.WPF.EvrovanWarteFenster = Nothing
				If globalVorgaben.Bestellwesen_TestModus = False Then
					BerechnungWarteFenster = New EvrovanWarteFenster
					BerechnungWarteFenster.StartAsync(EvrovanWarteFensterAnimationen.rund, "Wareneingang wird geladen ...")
				End If
				Try
					For Each element As clsDaten_BestellElemente_Row In Bestellung.Rows
						Dim Eingangszeile As BestellWarenEin.BestellWarenEinRow = Eingang.NewRow
						' Open quantity is ordered minus already delivered. For example, 10
						' ordered and 4 delivered gives 6. A fully delivered element gives 0 and
						' is skipped.
						Dim Offen As Double = UtilDouble.NZ(element.Stueck_Bestellt, 0) - UtilDouble.NZ(objTableAdapter.GetBereitsGeliefert(KopfNummer, element.ID), 0)
						If Offen > 0.0 Then
							Eingangszeile.KopfNummer = element.KopfNummer
							Eingangszeile.HKZ = element.HKZ
							Eingangszeile.BestellNummer = element.BestellNummer
							Eingangszeile.LaufendeNummer = element.LaufendeNummer
							Eingangszeile.LieferscheinNummer = NeueLieferScheinNummer
							Eingangszeile.ID_Elemente = element.ID
							Eingangszeile.LieferDatum = LieferDatum
							Eingangszeile.Ek = UtilDouble.NZ(element.Ek, 0)
							Eingangszeile.ArtikelIdent = UtilDouble.NZ(element.ArtikelIdent, 0)
							Eingangszeile.NochOffen = Offen
							' The delivered quantity is preset to the whole open amount and the
							' row starts as not yet Geliefert, with RestMenge 0.
							Eingangszeile.Stueck = Offen
							Eingangszeile.Geliefert = False
							Eingangszeile.RestMenge = 0.0
							Eingang.AddBestellWarenEinRow(Eingangszeile)
							' Each new row is written through the adapter right after it is added
							' to Eingang.
							objTableAdapter.Update(Eingang)
							BestellungenAngelegt = True
						End If
					Next
					' Stays False when every element was already fully delivered.
					Return BestellungenAngelegt
				Catch ex As Exception
					MsgBox(ex.ToString)
					Return False
				Finally
					If BerechnungWarteFenster IsNot Nothing Then
						BerechnungWarteFenster.CloseAsync()
						BerechnungWarteFenster = Nothing
					End If
				End Try
			Else
				EvrovanWpfMsgBox.Show(Nothing, Nothing, "Es wurden keine bestellten Positionen in dieser Bestellung gefunden", "Keine Positionen", "OK")
				Return False
			End If
		Catch ex As Exception
			MsgBox(ex.ToString)
			Return False
		End Try
	End Function

	Private Sub HandlerSetzen()
		' The flag ensures the collection handler is attached at most once.
		If HandlerGesetzt = True Then Exit Sub
		AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
		HandlerGesetzt = True
	End Sub


	Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As Specialized.NotifyCollectionChangedEventArgs)
	End Sub

	Public Sub New()
		objCol = New ObservableCollection(Of clsDaten_BestellWarenEin_Row)
	End Sub

	Public Sub New(ByVal KopfNummer As String)
		objCol = New ObservableCollection(Of clsDaten_BestellWarenEin_Row)
		Me.KopfNummer = KopfNummer
	End Sub

	Public Sub New(ByVal KopfNummer As String, ByVal LieferscheinNummer As String)
		objCol = New ObservableCollection(Of clsDaten_BestellWarenEin_Row)
		Me.KopfNummer = KopfNummer
		Me.LieferscheinNummer = LieferscheinNummer
	End Sub

#Region "INotifyPropertyChanged"
	''' <summary>
	''' Implements the interface's PropertyChanged event privately; the public PropertyChanged sub
	''' raises it by name.
	''' </summary>
	Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

	Public Sub PropertyChanged(ByVal Name As String)
		RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
	End Sub
#End Region
End Class
