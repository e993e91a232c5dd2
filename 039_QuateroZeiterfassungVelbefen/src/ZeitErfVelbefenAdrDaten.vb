' Plain data holder for one address, made of the integer KNr and text properties such as Name1,
' Name2, Strasse, PLZ, Ort, the contact numbers, EMail and Gruppe, with no logic of its own.
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports System.Runtime.Serialization.Formatters.Binary
Public Class ZeitErfVelbefenAdrDaten

	Property KNr As Integer

	Property Anrede As String

	Property Name1 As String

	Property Name2 As String

	Property Strasse As String

	Property PLZ As String

	Property Ort As String

	Property Telefon As String

	Property Fax As String

	Property Mobil As String

	Property EMail As String

	Property Gruppe As String

End Class
