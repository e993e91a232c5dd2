Imports System.Math
Imports System.Collections.ObjectModel
Imports System.Data.SqlClient
Imports System.Windows.Forms

Imports Quatero.Basis.Datentypen.UtilDouble
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Basis.Interfaces

Public Class clsRundung
	'  In diesem Modul werden alle Funktionen, Prozeduren definiert oder Daten geholt werden,
	'  welche im Zusammenhang mit der Rundungstabelle stehen

	Private objColRundung As Collection ' Liste mit Rundungstabelleneinträgen (Objekte vom Typ Collection)

	''' <summary>
	''' This holds the connection of the last load. SetAuftragRundung and SetRegieauftragRundung
	''' reuse it.
	''' </summary>
	Private objCon As SqlConnection
	'05.12.2012 ElementeÄnderung auf Liste mit Objekten statt Collection mit Collections
	Private objItems As ObservableCollection(Of clsRundungElement)
	Public ReadOnly Property Items() As ObservableCollection(Of clsRundungElement)
		Get
			If objItems Is Nothing Then objItems = New ObservableCollection(Of clsRundungElement)
			Return objItems
		End Get
	End Property

	Enum TypRundungsvariante
		ErstSummierenDannRunden = 1
		ErstRundenDannSummieren = 2
		GelieferteWerteAktualisieren = 4
	End Enum

	''' <summary>
	''' These are the bit positions of the flags in TypRundungsvariante: position 1 is 1, 2 is 2 and
	''' 3 is 4.
	''' </summary>
	Private Enum TypBitPosRundungsvarianten
		ErstSummierenDannRunden = 1
		ErstRundenDannSummieren = 2
		GelieferteWerteAktualisieren = 3
	End Enum

	'Werden für Kostentabellen verwendet,
	'es wird bei diesen dasselbe Prinzip angewendet wie bei einer
	'Einzelrechnung: Anzeige in Kostentabellen von Brutto und Netto der Spalten,
	'Ausgewiesene Endsummen müssen = Summe dieser Positionen sein
	Public Shared Sub RundungsdifferenzAusgleichen( _
	 ByVal RundungsVariante As TypRundungsvariante, _
	 ByVal SollBetrag As Double, _
	 ByVal AnzahlNachkomma As Short, _
	 ByRef TeilBetrag1 As Double, _
	 ByRef TeilBetrag2 As Double, _
	 Optional ByRef TeilBetrag3 As Object = Nothing, _
	 Optional ByRef TeilBetrag4 As Object = Nothing, _
	 Optional ByRef TeilBetrag5 As Object = Nothing, _
	 Optional ByRef TeilBetrag6 As Object = Nothing, _
	 Optional ByRef TeilBetrag7 As Object = Nothing, _
	 Optional ByRef TeilBetrag8 As Object = Nothing, _
	 Optional ByRef TeilBetrag9 As Object = Nothing, _
	 Optional ByRef TeilBetrag10 As Object = Nothing, _
	 Optional ByRef TeilBetrag11 As Object = Nothing, _
	 Optional ByRef TeilBetrag12 As Object = Nothing, _
	 Optional ByRef TeilBetrag13 As Object = Nothing, _
	 Optional ByRef TeilBetrag14 As Object = Nothing, _
	 Optional ByRef TeilBetrag15 As Object = Nothing, _
	 Optional ByRef TeilBetrag16 As Object = Nothing, _
	 Optional ByRef TeilBetrag17 As Object = Nothing)

		' Kollektion der Sortier-Klasse
		Dim col As New Collection
		Dim I As Integer = 0
		Dim IstEingefuegt As Boolean
		Dim TeilBetragNeu As Double
		Dim SummeTeilBetragNeu As Double = 0
		' Kopie des Beitrages (absolut)
		Dim BetragNeuAbs As Double
		Dim TB As Short = 1

		Do
			' Counting stops at the first optional amount left as Nothing, so amounts after a gap
			' are never read. TeilBetrag1 and TeilBetrag2 are Double, so at least two amounts are
			' always counted.
			If Choose(TB, TeilBetrag1, TeilBetrag2, TeilBetrag3, TeilBetrag4, TeilBetrag5, TeilBetrag6, TeilBetrag7, TeilBetrag8, TeilBetrag9, TeilBetrag10, TeilBetrag11, TeilBetrag12, TeilBetrag13, TeilBetrag14, TeilBetrag15, TeilBetrag16, TeilBetrag17) Is Nothing Then
				Exit Do
			End If
			BetragNeuAbs = Choose(TB, TeilBetrag1, TeilBetrag2, TeilBetrag3, TeilBetrag4, TeilBetrag5, TeilBetrag6, TeilBetrag7, TeilBetrag8, TeilBetrag9, TeilBetrag10, TeilBetrag11, TeilBetrag12, TeilBetrag13, TeilBetrag14, TeilBetrag15, TeilBetrag16, TeilBetrag17)
			' Each amount is rounded first only in this variant. The caller's variable is
			' overwritten only if GelieferteWerteAktualisieren is also set.
			If GetBit(TypBitPosRundungsvarianten.ErstRundenDannSummieren, RundungsVariante, 1) Then
				BetragNeuAbs = SetNachkomma(BetragNeuAbs, AnzahlNachkomma)
				' Teilbetrag speichern nur bei Variante Vergleich von Summen
				If GetBit(TypBitPosRundungsvarianten.GelieferteWerteAktualisieren, RundungsVariante, 1) Then

					Select Case TB
						Case 1
							TeilBetrag1 = BetragNeuAbs
						Case 2
							TeilBetrag2 = BetragNeuAbs
						Case 3
							TeilBetrag3 = BetragNeuAbs
						Case 4
							TeilBetrag4 = BetragNeuAbs
						Case 5
							TeilBetrag5 = BetragNeuAbs
						Case 6
							TeilBetrag6 = BetragNeuAbs
						Case 7
							TeilBetrag7 = BetragNeuAbs
						Case 8
							TeilBetrag8 = BetragNeuAbs
						Case 9
							TeilBetrag9 = BetragNeuAbs
						Case 10
							TeilBetrag10 = BetragNeuAbs
						Case 11
							TeilBetrag11 = BetragNeuAbs
						Case 12
							TeilBetrag12 = BetragNeuAbs
						Case 13
							TeilBetrag13 = BetragNeuAbs
						Case 14
							TeilBetrag14 = BetragNeuAbs
						Case 15
							TeilBetrag15 = BetragNeuAbs
						Case 16
							TeilBetrag16 = BetragNeuAbs
						Case 17
							TeilBetrag17 = BetragNeuAbs
					End Select
				End If
			End If


			' The signed value goes into the sum. The absolute value only decides the order.
			TeilBetragNeu = BetragNeuAbs
			BetragNeuAbs = Math.Abs(BetragNeuAbs)

			SummeTeilBetragNeu += TeilBetragNeu

			' Variable findet Einfügespalte und hier Reihung
			' 2. Reihung und Nachfolgende, erste Reihung ist immer
			' Angelegt bei A=2
			IstEingefuegt = False
			If TB > 1 Then
			' Insertion keeps col ascending by absolute value. A new amount goes before an equal
			' one, so among equal values the earliest position stays last.
			For I = 1 To col.Count
				' Suche nach dem grössten Betrag nehmen
				If Math.Abs(col.Item(I).Wert) >= Math.Abs(BetragNeuAbs) Then
					col.Add(New DoubleSortWert(TB, BetragNeuAbs), , I)
					IstEingefuegt = True
					Exit For
				End If
			Next I
			End If

			' Betrag von TB kleiner all andere Betraege: ans Ende der Kolonne einordnen
			If Not IstEingefuegt Then
			col.Add(New DoubleSortWert(TB, BetragNeuAbs))
			End If

			TB += 1
		Loop While TB <= 17

		' Optional: Endsumme runden
		If GetBit(TypBitPosRundungsvarianten.ErstSummierenDannRunden, RundungsVariante, 1) Then
			SummeTeilBetragNeu = SetNachkomma(SummeTeilBetragNeu, AnzahlNachkomma)
		End If

		' The difference is compared only after rounding it to AnzahlNachkomma places, so
		' floating-point noise below the last shown decimal never changes a partial amount.
		If SetNachkomma(SetNachkomma(SollBetrag, AnzahlNachkomma) - SummeTeilBetragNeu, AnzahlNachkomma) <> 0 Then
			' Einstufen für Rundung PrPos
			' Add Komma stellen aufgrund Vorkommazahlen-Betrag
			Dim Rundung As Double = SetNachkomma(SollBetrag, AnzahlNachkomma) - SummeTeilBetragNeu
			' The whole difference goes to one amount: the last entry of col, the largest absolute
			' value. With Soll 10.00 and rounded parts 3.33, 3.33, 3.33 the sum is 9.99, so
			' TeilBetrag1 becomes 3.34.
			With col(col.Count)
				Select Case .origpos
					Case 1
						TeilBetrag1 += (Rundung)
					Case 2
						TeilBetrag2 += (Rundung)
					Case 3
						TeilBetrag3 += (Rundung)
					Case 4
						TeilBetrag4 += (Rundung)
					Case 5
						TeilBetrag5 += (Rundung)
					Case 6
						TeilBetrag6 += (Rundung)
					Case 7
						TeilBetrag7 += (Rundung)
					Case 8
						TeilBetrag8 += (Rundung)
					Case 9
						TeilBetrag9 += (Rundung)
					Case 10
						TeilBetrag10 += (Rundung)
					Case 11
						TeilBetrag11 += (Rundung)
					Case 12
						TeilBetrag12 += (Rundung)
					Case 13
						TeilBetrag13 += (Rundung)
					Case 14
						TeilBetrag14 += (Rundung)
					Case 15
						TeilBetrag15 += (Rundung)
					Case 16
						TeilBetrag16 += (Rundung)
					Case 17
						TeilBetrag17 += (Rundung)

				End Select
			End With
		End If
	End Sub

	Public Sub SetAuftragRundung(ByVal AuftragNr As String)
		' Daten aus Fertigungsauftragstabelle holen
		DatenLaden(objCon, AuftragNr)
	End Sub
	Public Sub SetRegieauftragRundung(ByVal AuftragNr As String)
		DatenLadenRegie(objCon, AuftragNr)
	End Sub

	Public Function Runde(ByVal Wert As Double) As Double
		' Function rundet gemäss gewählter Rundungstabelle und Regelwerk

		' Variable für Sortierung nach Wert In der Collection
		Dim Z As Short

		' Sortierung vom höchsten zum kleisten Wert
		' Positionen suchen in der Collection

		Z = objColRundung.Count
		' Rows are sorted ascending by VonWert, so the search runs from the highest range down.
		' The first range with V <= Wert <= B wins.
		Do While Z > 0
			If Wert >= objColRundung(Z).item("V") And Wert <= objColRundung(Z).item("B") Then
				Exit Do
			Else
				' Eins weiter
				Z -= 1
			End If
			' A value in no range is returned unrounded.
			If Z = 0 Then
				' Wenn 0, hat der Wert keinen Runden angezeigt
				' dh Kommastellen müssen stimmen
				Return Wert
			End If
		Loop
		If Z > 0 Then
			' Auf ein Komma stellen aufrunden
			' A ist die Rundstelle K: Zehner, H= Hunderter
			' daraus errechnen gemäss Say die Kommastelle
			Z = objColRundung(Z).item("A") - 1
			Return UtilDouble.SetNachkomma(Wert / (10 ^ Z), 2) * (10 ^ Z)
		Else
			' beide Kommastellen dürfen bleiben
			Return UtilDouble.SetNachkomma(Wert, 2)
		End If
	End Function

	Property InRegieauftragVerwenden() As Boolean
	Property InProjektauftragVerwenden() As Boolean
	''' <summary>
	''' Löst den Datenbankzugriff aus und belädt dann die Collection mit den gefundenen Rundungstabellenwerten
	''' </summary>
	''' <param name="myConnSt">Connectionstring dsd</param>
	Public Sub New(ByVal myConnSt As SqlConnectionStringBuilder)
		Me.New(myConnSt.ConnectionString)
	End Sub

	''' <summary>
	''' Löst den Datenbankzugriff aus und belädt dann die Collection mit den gefundenen Rundungstabellenwerten
	''' </summary>
	''' <param name="MyConn">Connection</param>
	Public Sub New(ByVal MyConn As SqlConnection)
		Me.DatenLaden(MyConn, "")
	End Sub

	''' <summary>
	''' Löst den Datenbankzugriff aus und belädt dann die Collection mit den gefundenen Rundungstabellenwerten
	''' </summary>
	''' <param name="myConnSt">Connectionstring</param>
	Private Sub New(ByVal myConnSt As String)
		' The connection is not opened here. SqlDataAdapter.Fill opens a closed connection and
		' closes it again.
		Dim MyConn As New SqlConnection
		MyConn.ConnectionString = myConnSt
		Me.DatenLaden(MyConn, "")
	End Sub


	Private Sub DatenLaden(ByVal MyConn As SqlConnection, ByVal AuftragNr As String)
		' Daten aus Tabelle Rundungstabelle holen
		Me.DatenAusTabelleLaden(MyConn, AuftragNr, "Auftrag_Rundungstabelle")
	End Sub

	Private Sub DatenLadenRegie(ByVal MyConn As SqlConnection, ByVal AuftragNr As String)
		' Daten aus Kleinteil Rundungstabelle holen
		Me.DatenAusTabelleLaden(MyConn, AuftragNr, "Kleinteil_Rundungstabelle")
		' Without rows for the order, including after a failed query, the general table is used.
		If objColRundung.Count = 0 Then
			' Daten aus Tabelle Rundungstabelle holen
			Me.DatenAusTabelleLaden(MyConn, "", "")
		End If
	End Sub

	' Spezifische Connection benötigt
	Private Function OpenDataset(ByVal MyConn As SqlConnection, ByVal SelectString As String) As DataSet
		Dim MyCmd As New SqlCommand
		Dim MyDaAdapter As New SqlDataAdapter
		Dim MyDataSet As New DataSet
		Me.objCon = MyConn
		MyCmd.CommandText = SelectString
		MyCmd.Connection = MyConn
		MyDaAdapter.SelectCommand = MyCmd
		' Tabelle öffnen
		MyDaAdapter.Fill(MyDataSet)
		'Tabelle zurückgeben
		Return MyDataSet
	End Function

	Private Sub DatenAusTabelleLaden(ByVal MyConn As SqlConnection, ByVal AuftragNr As String, ByVal TabellenName As String)
		Dim MyCmd As New SqlCommand
		Dim MyDaAdapter As New SqlDataAdapter
		Dim MyRow As DataRow
		Dim MydataSet As New DataSet
		'05.12.2012 erst leeren, da Properties initialzusdrucken nach Add
		Items.Clear()
		Me.objColRundung = New Collection
		Me.objCon = MyConn
		' Runde relies on the filter and the ORDER BY: only ranges with VonWert < AufWert and
		' RundungAuf 1..6, in ascending order.
		If AuftragNr = "" Then
			MyCmd.CommandText = "SELECT * FROM Rundungstabelle WHERE VonWert<AufWert AND RundungAuf BETWEEN 1 AND 6 ORDER BY VonWert"
		Else
			MyCmd.CommandText = "SELECT * FROM " & TabellenName & " WHERE AuftragNr=@AuftragNr AND VonWert<AufWert AND RundungAuf BETWEEN 1 AND 6 ORDER BY VonWert"
			MyCmd.Parameters.AddWithValue("@AuftragNr", AuftragNr)
		End If

		MyCmd.Connection = MyConn
		MyDaAdapter.SelectCommand = MyCmd
		' On a failure, rows read so far stay and the rest is skipped without notice.
		Try
			' Tabelle öffnen
			MyDaAdapter.Fill(MydataSet)
			For Each MyRow In MydataSet.Tables(0).Rows
				Dim colRundung As New Collection

				' Gültig Ab: muss immer vorhanden sein
				colRundung.add(MyRow("VonWert").tostring, "V")
				colRundung.add(MyRow("AufWert").tostring, "B")
				colRundung.add(MyRow("RundungAuf").tostring, "A")
				Me.objColRundung.Add(colRundung)

				Me.objItems.Add(New clsRundungElement(UtilDouble.NZ(MyRow("VonWert")), UtilDouble.NZ(MyRow("AufWert")), UtilInt.NZ(MyRow("RundungAuf"))))
			Next
		Catch ex As Exception
			' Error bei Datenbankabruf
		End Try
	End Sub


	Public Class clsRundungElement
		Public Property VonWert As Double
		Public Property BisWert As Double
		Public Property RundungAuf As Integer
		Public Sub New(_VonWert As Double, _BisWert As Double, _RundungAuf As Integer)
			VonWert = _VonWert
			BisWert = _BisWert
			RundungAuf = _RundungAuf
		End Sub
	End Class

	' Typ Sort für Rundungsdifferenz ausgleichen
	Private Class DoubleSortWert
		Public Property OrigPos As Integer
		Public Property Wert As Double
		Public Property ProzAnteil As Double = 0
		Public Sub New(Pos As Integer, W As Double)
			OrigPos = Pos
			Wert = W
		End Sub
	End Class


End Class
