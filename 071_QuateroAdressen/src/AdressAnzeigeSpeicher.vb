' Remembers, per address group, either the last search term or the last chosen list of addresses,
' and replays it later. AuswahlSpeichern and SuchbegirffSpeichern each save a fresh instance whose
' AnzeigeOption marks which field is filled. Both use the same registry key, so the most recent
' call replaces the earlier one. LetzteSuchAuswahlAnzeigen reads that setting back and passes
' either the term to the search callback or the rebuilt address list to the display callback.
Option Explicit On
Option Strict On
Option Infer Off

Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry

Public Class AdressAnzeigeSpeicher
  Private m_AnzeigeOption As AdressAnzeigeOption

  Public Sub New()
  End Sub

  Public Sub New(ByVal nAnzeigeOption As AdressAnzeigeOption)
    Me.m_AnzeigeOption = nAnzeigeOption
  End Sub

  Public Shared Sub AuswahlSpeichern(ByVal adrList As AdresseBaumCollection, ByVal Gruppe As AdrGruppe)
    ' Kunde uses one key and every other group uses the second key; the other two methods make the
    ' same choice so that saving and loading meet.
    Dim Key As String = CStr(IIf(Gruppe = AdrGruppe.Kunde, "AdrLetzteSuchAuswahl", "PersLetzteSuchAuswahl"))
    Dim adressAnzeigeSpeicher As New AdressAnzeigeSpeicher(AdressAnzeigeOption.Auswahl)
    For Each adr As AdresseBaum In adrList
      ' Each entry is added as number;group|, with the group written via CStr. For two addresses
      ' 12 and 7 the text ends with a bar, so a later split yields a final empty piece.
      adressAnzeigeSpeicher.Auswahl += CStr(adr.Nummer) + ";" + CStr(adr.Gruppe) + "|"
    Next
    RegistryObject.SaveSetting(RegistrySection.Anwendung, Key, adressAnzeigeSpeicher)
  End Sub

  Public Shared Sub SuchbegirffSpeichern(ByVal SuchBegriff As String, ByVal Gruppe As AdrGruppe)
    Dim Key As String = CStr(IIf(Gruppe = AdrGruppe.Kunde, "AdrLetzteSuchAuswahl", "PersLetzteSuchAuswahl"))
    Dim adressAnzeigeSpeicher As New AdressAnzeigeSpeicher(AdressAnzeigeOption.Suchbegriff)
    adressAnzeigeSpeicher.SuchBegriff = SuchBegriff
    RegistryObject.SaveSetting(RegistrySection.Anwendung, Key, adressAnzeigeSpeicher)
  End Sub

  Public Shared Sub LetzteSuchAuswahlAnzeigen(ByVal SucheStartenCallback As AdrBaum.DelSucheStarten, _
                                              ByVal ShowAdressenCallback As AdrBaum.DelShowAdressen, ByVal Gruppe As AdrGruppe)
    Dim Key As String = CStr(IIf(Gruppe = AdrGruppe.Kunde, "AdrLetzteSuchAuswahl", "PersLetzteSuchAuswahl"))
    Dim adressAnzeigeSpeicher As AdressAnzeigeSpeicher = DirectCast(RegistryObject.GetSetting(RegistrySection.Anwendung, Key, GetType(AdressAnzeigeSpeicher)), AdressAnzeigeSpeicher)
    ' If nothing has been stored yet, neither callback runs.
    If Nothing Is adressAnzeigeSpeicher Then Return
    If adressAnzeigeSpeicher.AnzeigeOption = AdressAnzeigeOption.Suchbegriff Then
      SucheStartenCallback(adressAnzeigeSpeicher.SuchBegriff)
    ElseIf adressAnzeigeSpeicher.AnzeigeOption = AdressAnzeigeOption.Auswahl Then
      Dim adrList As New AdresseCollection
      Dim line As String = adressAnzeigeSpeicher.Auswahl
      Dim adrLines As String() = line.Split("|"c)
      ' If UtilString.IsStringLeer judges the stored selection empty, the method returns and
      ' ShowAdressenCallback is not called.
      If UtilString.IsStringLeer(line) Then Return
      For Each Current As String In adrLines
        Dim adrField As String() = Current.Split(";"c)
        ' The empty piece after the trailing bar ends the loop, and any entry after an empty one
        ' is ignored.
        If adrField(0) = "" Then
          Exit For
        Else
          adrList.Add(New Adresse(CInt(adrField(0)), CType(CInt(adrField(1)), AdrGruppe)))
        End If
      Next
      ShowAdressenCallback(adrList)
    End If
  End Sub

  Public Property AnzeigeOption() As AdressAnzeigeOption
    Get
      Return Me.m_AnzeigeOption
    End Get
    Set(ByVal value As AdressAnzeigeOption)
      Me.m_AnzeigeOption = value
    End Set
  End Property

  Public Property Auswahl() As String
    Get
      Return Me.m_Auswahl
    End Get
    Set(ByVal value As String)
      Me.m_Auswahl = value
    End Set
  End Property
  Private m_Auswahl As String

  Public Enum AdressAnzeigeOption
    Suchbegriff
    Auswahl
  End Enum

  Public Property SuchBegriff() As String
    Get
      Return Me.m_SuchBegriff
    End Get
    Set(ByVal value As String)
      Me.m_SuchBegriff = value
    End Set
  End Property
  Private m_SuchBegriff As String
End Class
