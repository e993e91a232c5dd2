' Holds the heating-label identification of a position (product type, relevance flag, supplier ID,
' product number, GTIN) and moves it between a bound DataRow or private fields, XML export and the
' article heating-label table. Each property reads and writes its protected field while objRow is
' Nothing or TempMode is on, and the row column otherwise, so the temp copy methods let a caller
' park values in the fields and restore them. The XML export requires DatenGewählt, and both save
' paths also require DatenKomplett. The article-side record is loaded lazily into
' objArtikel_HLDaten and shared by the comparison and the update.
Option Compare Text
Option Strict Off
Imports System.Collections.ObjectModel
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class clsHeatinglabel_Positionsdaten
       Inherits clsBaseDatenhandling


       ''' <summary>
       ''' When set and TempMode is False, every property reads and writes this row's columns
       ''' instead of the protected fields below.
       ''' </summary>
       Protected objRow As DataRow
	Public Property DatenGeändert As Boolean
	Public Property TempMode As Boolean
	''' <summary>
	''' Backing values used while no row is bound or TempMode is on; CopyToTemp fills them directly.
	''' </summary>
	Protected bytProdukttyp As Byte = 0
	Protected blnHeizungslabelRelevant As Boolean
	Protected strLieferantenID As String = ""
	Protected strProduktnummer As String = ""
	Protected strGTIN As String = ""

	''' <summary>
	''' Created and read on first use by ArtikelHLDatenUnterschiedlich or UpdateArtikel, then kept,
	''' so later calls with another HKZ and BestellNummer still work on the record loaded first.
	''' </summary>
	Private objArtikel_HLDaten As Artikel_HeatingLabel_Verarbeiten

       Public Overrides Function XMLExportDefinition(Optional Art As Integer = 0) As Collection(Of clsXMLObjectPropertyConnector)
           XMLExportDefinition = New Collection(Of clsXMLObjectPropertyConnector) From {
               New clsXMLObjectPropertyConnector(Me, "GTIN", ""),
               New clsXMLObjectPropertyConnector(Me, "HeizungslabelRelevant", False),
               New clsXMLObjectPropertyConnector(Me, "LieferantenID", ""),
               New clsXMLObjectPropertyConnector(Me, "Produktnummer", ""),
               New clsXMLObjectPropertyConnector(Me, "Produkttyp", 0)
   }
       End Function

       Public Overrides Sub CopyTo(Ziel As Xml.XmlNode)
           ' When no value is chosen, nothing is added to Ziel.
           If DatenGewählt() Then clsXMLObjectPropertyConnector.DoExport(Ziel, "Heatinglabel", XMLExportDefinition)
       End Sub

       Public Sub SaveToArtikel(Nummer As Integer)
		If DatenGewählt() AndAlso DatenKomplett Then
			Dim TableAdapter = New tblArtikelTableAdapters.ArtikelTableAdapter
			Dim Table As tblArtikel.ArtikelDataTable = TableAdapter.GetDataByNummer(Nummer)
			' Saves only when the number matches exactly one article; zero or several matching
			' rows leave everything untouched.
			If Table.Rows.Count = 1 Then SaveToArtikel(Table.Rows(0))
		End If
	End Sub

	Public Sub SaveToArtikel(ArtikelRow As tblArtikel.ArtikelRow)
		If DatenGewählt() AndAlso DatenKomplett Then
               Dim TableAdapter As tblArtikel_HeatingLabelTableAdapters.Artikel_HeatingLabelTableAdapter = New tblArtikel_HeatingLabelTableAdapters.Artikel_HeatingLabelTableAdapter
               Dim Table As tblArtikel_HeatingLabel.Artikel_HeatingLabelDataTable = TableAdapter.GetDataByNummer(ArtikelRow.Nummer)
               ' A new row takes the article's Nummer, HKZ and BestellNr; an existing row only
               ' gets type, supplier ID and product number. GTIN and HeizungslabelRelevant are not
               ' written to this table.
               If Table.Rows.Count = 0 Then
				Table.AddArtikel_HeatingLabelRow(
                       ArtikelRow.Nummer,
                       ArtikelRow.HKZ,
					ArtikelRow.BestellNr,
					LieferantenID,
					Produktnummer,
                       Produkttyp)
               Else
                   With CType(Table.Rows(0), tblArtikel_HeatingLabel.Artikel_HeatingLabelRow)
                       .ProdutkTyp = Produkttyp
                       .LieferantID = LieferantenID
                       .ProduktNummer = Produktnummer
                   End With
               End If
               TableAdapter.Update(Table)
		End If
	End Sub

	Public Function Fehlertext() As String
		Dim strRet As String = ""
		' The condition is the negation of DatenKomplett, so the text is empty exactly when the
		' data is complete; e.g. GTIN "", LieferantenID "A", Produktnummer "" yields the message.
		If GTIN = "" AndAlso (LieferantenID = "" OrElse Produktnummer = "") Then strRet = "Fehlende Werte zur Heizungslabel Produktidentifikation. Es muss die GTIN oder LieferantenID+Produktnummer angegeben werden!"
		Return strRet
	End Function

	Public Function DatenGewählt() As Boolean
		' Not applies only to the bracketed group, so the result is True when any of type, flag,
		' GTIN or supplier ID is set, or the product number is not empty; e.g. type 0, flag False,
		' everything else "" except Produktnummer "X" gives True. Only all five at their defaults
		' gives False.
		Return Not (Produkttyp = 0 AndAlso HeizungslabelRelevant = False AndAlso GTIN = "" AndAlso LieferantenID = "") OrElse Produktnummer <> ""
	End Function

	Public ReadOnly Property DatenKomplett As Boolean
		Get
			Return GTIN <> "" OrElse (LieferantenID <> "" AndAlso Produktnummer <> "")
		End Get
	End Property

	Public ReadOnly Property DatenNichtKomplett As Boolean
		Get
			' A True HeizungslabelRelevant already makes DatenGewählt True, so this amounts to
			' relevant but incomplete.
			Return HeizungslabelRelevant AndAlso DatenGewählt() AndAlso Not DatenKomplett
		End Get
	End Property

	''' <summary>
	''' Reads Src's fields directly, whatever Src's mode, and writes through this instance's
	''' properties, so values land in the row or fields according to this instance's mode and pass
	''' through PropertyChanged.
	''' </summary>
	Public Overridable Sub CopyFromTemp(Src As clsHeatinglabel_Positionsdaten)
		Produkttyp = Src.bytProdukttyp
		HeizungslabelRelevant = Src.blnHeizungslabelRelevant
		LieferantenID = Src.strLieferantenID
		Produktnummer = Src.strProduktnummer
		GTIN = Src.strGTIN
	End Sub

	''' <summary>
	''' The reverse path: reads Src through its properties and writes straight into this instance's
	''' fields, bypassing objRow and PropertyChanged, so DatenGeändert is not touched.
	''' </summary>
	Public Overridable Sub CopyToTemp(Src As clsHeatinglabel_Positionsdaten)
		bytProdukttyp = Src.Produkttyp
		blnHeizungslabelRelevant = Src.HeizungslabelRelevant
		strLieferantenID = Src.LieferantenID
		strProduktnummer = Src.Produktnummer
		strGTIN = Src.GTIN
	End Sub

	Public Overridable Sub CopyFrom(Src As clsHeatinglabel_Positionsdaten)
		Produkttyp = Src.Produkttyp
		HeizungslabelRelevant = Src.HeizungslabelRelevant
		LieferantenID = Src.LieferantenID
		Produktnummer = Src.Produktnummer
		GTIN = Src.GTIN
	End Sub

	Public Overridable Property Produkttyp As Byte
		Get
			If objRow Is Nothing OrElse TempMode Then Return bytProdukttyp
			' Option Strict Off lets the column value convert implicitly to Byte.
			Return objRow("Produkttyp")
		End Get
		Set
               If objRow Is Nothing OrElse TempMode Then
                   bytProdukttyp = value
               Else
                   objRow("Produkttyp") = value
               End If
               PropertyChanged("Produkttyp")
           End Set
	End Property

	Public Overridable Property HeizungslabelRelevant As Boolean
		Get
			If objRow Is Nothing OrElse TempMode Then Return blnHeizungslabelRelevant
			Return objRow("HeizungslabelRelevant")
		End Get
		Set
               If objRow Is Nothing OrElse TempMode Then
                   blnHeizungslabelRelevant = value
               Else
                   objRow("HeizungslabelRelevant") = value
               End If
               PropertyChanged("HeizungslabelRelevant")
               ' A relevance change also changes the derived completeness flags, so those names
               ' are announced too.
               PropertyChanged("DatenNichtKomplett")
               PropertyChanged("DatenKomplett")
           End Set
	End Property

	Public Overridable Property LieferantenID As String
		Get
			If objRow Is Nothing OrElse TempMode Then Return strLieferantenID
			' ToString turns a DBNull column into an empty string, which the completeness checks
			' treat as missing.
			Return objRow("LieferantenID").ToString
		End Get
		Set
               If objRow Is Nothing OrElse TempMode Then
                   strLieferantenID = value
               Else
                   objRow("LieferantenID") = value
               End If
               PropertyChanged("LieferantenID")
           End Set
	End Property

	Public Overridable Property Produktnummer As String
		Get
			If objRow Is Nothing OrElse TempMode Then Return strProduktnummer
			Return objRow("Produktnummer").ToString
		End Get
		Set
               If objRow Is Nothing OrElse TempMode Then
                   strProduktnummer = value
               Else
                   objRow("Produktnummer") = value
               End If
               PropertyChanged("Produktnummer")
           End Set
	End Property

	Public Overridable Property GTIN As String
		Get
			If objRow Is Nothing OrElse TempMode Then Return strGTIN
			Return objRow("GTIN").ToString
		End Get
		Set
               If objRow Is Nothing OrElse TempMode Then
                   strGTIN = value
               Else
                   objRow("GTIN") = value
               End If
               PropertyChanged("GTIN")
           End Set
	End Property

	Public Function ArtikelHLDatenUnterschiedlich(HKZ As String, BestellNummer As String) As Boolean
		'Wenn die HKZ + Bestellnummer eindeutig ist, dann prüfen ob die HL-Daten dem Artikel entsprechen
		If SqlConnect.OpenDataset("SELECT HKZ FROM Artikel WHERE HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNummer, "'", "''") & "'").Tables(0).Rows.Count = 0 Then Return False
		If objArtikel_HLDaten Is Nothing Then
			objArtikel_HLDaten = New Artikel_HeatingLabel_Verarbeiten(HKZ, BestellNummer)
			objArtikel_HLDaten.Lesen()
		End If
		' Under Option Compare Text the string comparisons ignore case; GTIN is not compared. True
		' when supplier ID, product number or type differs from the article record.
		Return Not (objArtikel_HLDaten.LieferantID = LieferantenID AndAlso objArtikel_HLDaten.ProduktNummer = Produktnummer) OrElse Not (objArtikel_HLDaten.ProdutkTyp = Produkttyp)
	End Function

	Public Sub UpdateArtikel(HKZ As String, BestellNummer As String)
		' Empty HKZ or BestellNummer skips the update, as does incomplete or unchosen data.
		If DatenGewählt() AndAlso DatenKomplett AndAlso HKZ <> "" AndAlso BestellNummer <> "" Then
			If objArtikel_HLDaten Is Nothing Then
				objArtikel_HLDaten = New Artikel_HeatingLabel_Verarbeiten(HKZ, BestellNummer)
				objArtikel_HLDaten.Lesen()
			End If
			objArtikel_HLDaten.LieferantID = LieferantenID
			objArtikel_HLDaten.ProduktNummer = Produktnummer
			objArtikel_HLDaten.ProdutkTyp = Produkttyp
			objArtikel_HLDaten.Schreiben()
		End If
	End Sub

	Public Overrides Sub PropertyChanged(Name As String)
		' The semicolon delimiters match whole names only, case-insensitively: "gtin" matches
		' ";GTIN;" but "Produkttyp" matches nothing. Because of OrElse, once True the flag stays
		' True until reset from outside.
		DatenGeändert = DatenGeändert OrElse InStr(";LieferantenID;Produktnummer;GTIN;", ";" & Name & ";", CompareMethod.Text) > 0
	End Sub
End Class
