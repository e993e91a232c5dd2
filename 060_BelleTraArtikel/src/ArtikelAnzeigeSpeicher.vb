' Keeps the last article view in the local registry section under the key "Artikel" so it can be
' shown again later. The two shared save methods each build an instance marked with one display
' option and store it. The restore method reads that object back. For a search term, it passes the
' term to the search callback. For a selection, it rebuilds an article collection from the stored
' idents and passes it to the display callback.
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Public Class ArtikelAnzeigeSpeicher

	Private m_AnzeigeOption As ArtikelAnzeigeOption
	Private m_Auswahl As String
	Private m_SuchBegriff As String

	''' <summary>
	''' Without an argument the option stays at its default, Suchbegriff.
	''' </summary>
	Sub New()

	End Sub

	Public Sub New(nAnzeigeOption As ArtikelAnzeigeOption)
		m_AnzeigeOption = nAnzeigeOption
	End Sub

    Shared Sub AuswahlSpeichern(artikelList As ArtikelBaumCollection)
        Dim cAppName As String = "Artikel"
        Dim AnzeigeSpeicher As New ArtikelAnzeigeSpeicher(ArtikelAnzeigeOption.Auswahl)
        For Each itm As Artikel2Baum In artikelList
            ' Each ident gets a trailing "|". Idents 12 and 34 give "12|34|".
            AnzeigeSpeicher.Auswahl &= itm.ArtikelIdent & "|"
        Next
        RegistryObject.SaveSetting(RegistrySection.Local, cAppName, AnzeigeSpeicher)
    End Sub

    Shared Sub SuchbegirffSpeichern(SuchBegriff As String)
        Dim cAppName As String = "Artikel"
        Dim AnzeigeSpeicher As New ArtikelAnzeigeSpeicher(ArtikelAnzeigeOption.Suchbegriff)
        AnzeigeSpeicher.SuchBegriff = SuchBegriff
        RegistryObject.SaveSetting(RegistrySection.Local, cAppName, AnzeigeSpeicher)
    End Sub

	Shared Sub LetzteSuchAuswahlAnzeigen(SucheStartenCallback As ArtikelBaum.DelSucheStarten, ShowArtikelCallback As ArtikelBaum.DelShowArtikel)
		Dim cAppName As String = "Artikel"
		Dim AnzeigeSpeicher As ArtikelAnzeigeSpeicher = RegistryObject.GetSetting(RegistrySection.Local, cAppName, GetType(ArtikelAnzeigeSpeicher))

		' If nothing was saved yet, neither callback runs.
		If AnzeigeSpeicher Is Nothing Then Exit Sub

		If AnzeigeSpeicher.AnzeigeOption = ArtikelAnzeigeOption.Suchbegriff Then
			SucheStartenCallback(AnzeigeSpeicher.SuchBegriff)
		ElseIf AnzeigeSpeicher.AnzeigeOption = ArtikelAnzeigeOption.Auswahl Then
			Dim VorgeneAuswahl As New BelleTra.Artikel.Allgemein.ArtikelCollection
			Dim Text As String = AnzeigeSpeicher.Auswahl
			Dim AuswahlList As String() = Text.Split("|")
			' An empty selection string ends here, so the display callback is not called.
			If UtilString.IsStringLeer(Text) Then
				Exit Sub
			End If
			Dim PlatzhalterList As String()
			For Each Platzhalterzeichen As String In AuswahlList
				' Only the part before any ";" is read as the ident.
				PlatzhalterList = Platzhalterzeichen.Split(";")
				' The empty piece after the final "|" ends the loop. "12|34|" yields 12 and 34.
				If PlatzhalterList(0) = "" Then
					Exit For
				End If
				' CLng raises an error if a piece is not numeric.
				VorgeneAuswahl.Add(New BelleTra.Artikel.Artikel(CLng(PlatzhalterList(0))))
			Next
			ShowArtikelCallback(VorgeneAuswahl)
		End If

	End Sub

	Public Enum ArtikelAnzeigeOption
		Suchbegriff
		Auswahl
	End Enum

	Public Property AnzeigeOption As ArtikelAnzeigeOption
		Get
			Return m_AnzeigeOption
		End Get
		Set(value As ArtikelAnzeigeOption)
			m_AnzeigeOption = value
		End Set
	End Property

	Public Property Auswahl As String
		Get
			Return m_Auswahl
		End Get
		Set(value As String)
			m_Auswahl = value
		End Set
	End Property

	Public Property SuchBegriff As String
		Get
			Return m_SuchBegriff
		End Get
		Set(value As String)
			m_SuchBegriff = value
		End Set
	End Property
End Class
