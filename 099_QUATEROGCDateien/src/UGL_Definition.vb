' Declares plain data holders, one per record kind: texts, positions, address, end record and
' header, all nested in UGL_Definition. They have no methods, so they only carry values that other
' code reads and writes. Every record class except Satz_Kopf has KopfNummer and Kennung
' properties, while Satz_Kopf exposes Nummer instead.
Imports Quatero.Artikel
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Imports Quatero.Basis.Forms

Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms.ArtikelSuche

Public Class UGL_Definition

#Region " Variablen "

	''' <summary>
	''' The initializer runs once, when an instance is constructed, so GetProgId is called then and
	''' not on each read.
	''' </summary>
	Public Property ProgID As String = Utilities.Artikel_GlobalVar.GetProgId()

#End Region

	''' <summary>
	''' Every string defaults to an empty string and ID defaults to 0, so a freshly created record
	''' never holds Nothing.
	''' </summary>
	Class Satz_Texte
		Property KopfNummer As String = ""
		Property Kennung As String = ""
		Property PosNrHW As String = ""
		Property PosNrGH As String = ""
		Property Text_1 As String = ""
		Property Text_2 As String = ""
		Property Text_3 As String = ""
		Property Text_4 As String = ""
		Property ID As Integer = 0
	End Class

	''' <summary>
	''' Quantities, prices and discounts are Double and start at 0.0, while all text fields start
	''' empty, so unset values read as zero or "".
	''' </summary>
	Class Satz_Positionen
		Property KopfNummer As String = ""
		Property PosNrHW As String = ""
		Property LaufendeNummer As Integer = 0
		Property Kennung As String = ""
		Property PosNrGH As String = ""
		Property Artikelnummer As String = ""
		Property Menge As Double = 0.0
		Property Bez_1 As String = ""
		Property Bez_2 As String = ""
		Property Brutto As Double = 0.0
		Property PreisEinheit As String = ""
		Property Netto As Double = 0.0
		Property Rabatt_1 As Double = 0.0
		Property Rabatt_2 As Double = 0.0
		Property LeistungsverzeichnisNr As String = ""
		Property Menge_Empfangen As Double = 0.0
		Property EK_Empfangen As Double = 0.0
		Property HKZ As String = ""
		Property Text_Empfangen As String = ""
		Property Mengeneinheit As String = ""
	End Class

	Class Satz_Adresse
		Property KopfNummer As String = ""
		Property Kennung As String = ""
		Property Name1 As String = ""
		Property Name2 As String = ""
		Property Name3 As String = ""
		Property Straße As String = ""
		Property Land As String = ""
		Property PLZ As String = ""
		Property ORT As String = ""
	End Class

	Class Satz_END
		Property KopfNummer As String = ""
		Property Kennung As String = ""
		Property Text_1 As String = ""
		Property Text_2 As String = ""
		Property Text_3 As String = ""
		Property Text_4 As String = ""
	End Class

	''' <summary>
	''' Most strings here have no initializer and start as Nothing, unlike the other record classes.
	''' The two Date properties start at the default Date value, and only Version has a preset.
	''' </summary>
	Class Satz_Kopf

		Property Nummer As String
		Property Kennung As String
		Property KundenNrBeiGH As String
		Property LieferantNrDesGH As String
		Property AnfrageArt As String
		Property AnfrageNummer As String
		Property KundenAuftragsText As String
		Property VorgangsNrGH As String
		Property Lieferdatum As Date
		Property WKZ As String
		Property Version As String = "04.00"
		Property Sachbearbeiter As String
		Property Status As String
		Property LetzteÄnderung As Date
		Property AnfrageAn As String
		Property Dateiname As String
		Property Datei_Empfangen As String
		Property P_Bezeichnung As String
		Property P_SuchName As String
		Property P_Status As Integer
		Property HKZ As String

	End Class

End Class
