' Picks a product-type icon for an article and fills this search form's detail area for the
' selected article. The icon comes first from the article's Produkttyp text. If that is empty, it
' comes from the digits in WarengruppeIndex, and last from objUtil.isEbook. checkEinband refines
' the video icon by binding. showArtikel uses the shared isLoadingDetail flag to guard the detail
' load and disables the grid while ArtikelDetailsEintragen runs.
Imports System.Data.SqlClient
Imports System.Data.SQLite

Imports combit.ListLabel25
Imports Quatero.Artikel
Imports Quatero.Basis

Partial Public Class Artikel_Suchen_Einzel
  Inherits Quatero.Basis.Forms.EvrovanForm
  Implements IArtikel_Suchen_Unterform

  Public Sub checkProdukttyp(artikel As clsBaseArtikel)
    If artikel IsNot Nothing Then
      If artikel.Produkttyp <> String.Empty Then
        ' UCase makes the match case-insensitive, so "Ebook" becomes "EBOOK" and gets the e-book
        ' icon; any text not listed gets the help icon.
        Select Case UCase(artikel.Produkttyp)
          Case "E-BOOK", "EBOOK", "EBOOKS"
            Me.Picture_Produkttyp.setLocalPicture(IconArt.EBOOK)
          Case "BUCH", "BOOK", "TASCHENBUCH", "HARDCOVER"
            Me.Picture_Produkttyp.setLocalPicture(IconArt.BOOK)
          Case "NON-BOOK"
            Me.Picture_Produkttyp.setLocalPicture(IconArt.NONBOOK)
          Case "CD"
            Me.Picture_Produkttyp.setLocalPicture(IconArt.CDROM)
          Case "DVD", "VID"
            Me.Picture_Produkttyp.setLocalPicture(IconArt.DVD)
          Case "VIDEO"
            Me.Picture_Produkttyp.setLocalPicture(IconArt.VIDEO)
          Case "PERSONAL COMPUTER"
            Me.Picture_Produkttyp.setLocalPicture(IconArt.Computer)
          Case "TOY"
            Me.Picture_Produkttyp.setLocalPicture(IconArt.Spielzeug)
          Case Else
            Me.Picture_Produkttyp.setLocalPicture(IconArt.HILFE)
        End Select
      Else
        'entscheide Artikel durch Warengruppenindex entschieden Werden
        If Not artikel.WarengruppeIndex Is Nothing Then
          If artikel.WarengruppeIndex <> String.Empty Then
            ' Digits are tested in order from 1 to 9 with Contains, so the lowest digit found
            ' anywhere in the string wins: "34" gives Zeitschrift, not VIDEO. If the string holds
            ' no digit, no picture is set and the previous icon stays.
            If artikel.WarengruppeIndex.Contains("1") Then
              checkEinband(artikel, IconArt.BOOK)
            ElseIf artikel.WarengruppeIndex.Contains("2") Then
              checkEinband(artikel, IconArt.BOOK)
            ElseIf artikel.WarengruppeIndex.Contains("3") Then
              checkEinband(artikel, IconArt.Zeitschrift)
            ElseIf artikel.WarengruppeIndex.Contains("4") Then
              checkEinband(artikel, IconArt.VIDEO)
            ElseIf artikel.WarengruppeIndex.Contains("5") Then
              checkEinband(artikel, IconArt.CDAUDIO)
            ElseIf artikel.WarengruppeIndex.Contains("6") Then
              checkEinband(artikel, IconArt.CDROM)
            ElseIf artikel.WarengruppeIndex.Contains("7") Then
              checkEinband(artikel, IconArt.Kalender)
            ElseIf artikel.WarengruppeIndex.Contains("8") Then
              checkEinband(artikel, IconArt.NONBOOK)
            ElseIf artikel.WarengruppeIndex.Contains("9") Then
              checkEinband(artikel, IconArt.BOOKNOTFOUND)
            End If
          Else
            If objUtil.isEbook(artikel) Then
              Me.Picture_Produkttyp.setLocalPicture(IconArt.EBOOK)
            Else
              Me.Picture_Produkttyp.setLocalPicture(IconArt.HILFE)
            End If
          End If
        Else
          If objUtil.isEbook(artikel) Then
            Me.Picture_Produkttyp.setLocalPicture(IconArt.EBOOK)
          Else
            Me.Picture_Produkttyp.setLocalPicture(IconArt.HILFE)
          End If
        End If
      End If
    End If
  End Sub

  Private Sub checkEinband(ByVal artikel As clsBaseArtikel, ByVal art As IconArt)
    Select Case art
      Case IconArt.VIDEO
        ' Only an Einband of exactly "CD", "DVD" or "BR" sets a picture here, and the match is
        ' case-sensitive; any other binding leaves the previous icon in place.
        Select Case artikel.Einband
          Case "CD"
            Picture_Produkttyp.setLocalPicture(IconArt.VIDEOCD)
          Case "DVD", "BR"
            Picture_Produkttyp.setLocalPicture(IconArt.VIDEODVD)
        End Select
      Case Else
        Picture_Produkttyp.setLocalPicture(art)
    End Select
  End Sub


  Public Sub showArtikel(ByRef aArtikel As clsBaseArtikel, ByVal RabatteAnzeigen As Boolean, Optional forceUpdate As Boolean = False, Optional FocusArtikel As Boolean = True)
    Console.WriteLine("showArtikel")

    ' Focus is read before the grid is disabled, because a disabled control cannot keep focus.
    Dim hasFocus As Boolean = grdArtikel.Focused

    Try
      ' A call made while isLoadingDetail is already set skips the detail load.
      If Not isLoadingDetail Then
        isLoadingDetail = True
        grdArtikel.Enabled = False
        ArtikelDetailsEintragen(aArtikel, RabatteAnzeigen, forceUpdate)
      End If
    Catch ex As Exception
      ' The error is logged with the article's ISBN and not rethrown, so the grid is still
      ' re-enabled below.
      LogDB.LogEintrag(LOGMODUL.BIBLIO, "Unbekannter Fehler beim Anzeigen des Artikels " & aArtikel.ISBN & " - " & ex.Message)
    End Try
    If isLoadingDetail Then
      grdArtikel.Enabled = True
      ' Focus goes back to the grid only if the grid had it before and the caller asked for it
      ' through FocusArtikel.
      If hasFocus And FocusArtikel Then grdArtikel.Focus()

    End If
    ' The flag is cleared on every path, so the next call can load details again.
    isLoadingDetail = False
  End Sub

End Class
