' Remembers the last view of the customer-service tree in the registry and replays it later. The
' view is saved either as a search term or as a list of addresses. Each of the two shared save
' methods writes a fresh instance whose AnzeigeOption marks which kind it holds.
' LetzteSuchAuswahlAnzeigen reads that instance back and passes the search term, or the rebuilt
' address collection, to the matching callback.
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein

Public Class KDBaumAnzeigeSpeicher
    ''' <summary>
    ''' Both save paths write under this one key, so saving a search term replaces a saved
    ''' selection, and saving a selection replaces a search term.
    ''' </summary>
    Private Const REG_SAVE_KEY As String = "KDLetzteSuchAuswahl"

    Private m_AnzeigeOption As AdressAnzeigeOption
    Private m_Auswahl As String
    Private m_SuchBegriff As String


    Public Enum AdressAnzeigeOption
        Suchbegriff
        Auswahl
    End Enum

    Sub New()

    End Sub

    Sub New(ByVal nAnzeigeOption As AdressAnzeigeOption)
        m_AnzeigeOption = nAnzeigeOption
    End Sub

    Public Shared Sub AuswahlSpeichern(ByVal adrList As AdresseCollection)
        Dim meSave As New KDBaumAnzeigeSpeicher(AdressAnzeigeOption.Auswahl)
        For Each adr As Adresse In adrList
            ' Each address becomes "Nummer;Gruppe|", so number 4711 in group value 2 gives
            ' "4711;2|". Because of the trailing pipe, splitting the text later yields an empty
            ' last element.
            meSave.Auswahl &= CType(adr.Nummer, String) & ";" & CType(adr.Gruppe, Integer) & "|"
        Next
        RegistryObject.SaveSetting(RegistrySection.Controls, REG_SAVE_KEY, meSave)
    End Sub

    Public Shared Sub SuchbegirffSpeichern(ByVal SuchBegriff As String)
        Dim meSave As New KDBaumAnzeigeSpeicher(AdressAnzeigeOption.Suchbegriff)
        meSave.SuchBegriff = SuchBegriff
        RegistryObject.SaveSetting(RegistrySection.Controls, REG_SAVE_KEY, meSave)
    End Sub

    Public Shared Sub LetzteSuchAuswahlAnzeigen(ByVal SucheStartenCallback As KDBaumProvider.DelSucheStarten, ByVal ShowAdressenCallback As KDBaumProvider.DelShowAdressen)
        Dim LetzteAnzeige As KDBaumAnzeigeSpeicher = CType(RegistryObject.GetSetting(RegistrySection.Controls, REG_SAVE_KEY, GetType(KDBaumAnzeigeSpeicher)), KDBaumAnzeigeSpeicher)
        ' When no stored setting comes back, neither callback runs.
        If LetzteAnzeige Is Nothing Then Exit Sub
        ' The restored instance carries only the part that matches its option, so only that
        ' property is read here.
        If LetzteAnzeige.AnzeigeOption = AdressAnzeigeOption.Suchbegriff Then

            SucheStartenCallback.Invoke(LetzteAnzeige.SuchBegriff)
        ElseIf LetzteAnzeige.AnzeigeOption = AdressAnzeigeOption.Auswahl Then
            Dim adrLis As New AdresseCollection
            Dim nAdrCol As String = LetzteAnzeige.Auswahl
            ' An empty selection string leaves the address list empty, so ShowAdressenCallback is
            ' not called.
            If UtilString.IsStringLeer(nAdrCol) Then Exit Sub
            Dim StringArray As String() = nAdrCol.Split(New Char() {"|"c})
            Dim subStr As String()
            For Each arrayStr As String In StringArray
                subStr = arrayStr.Split(New Char() {";"c})

                ' Splitting "4711;2|" gives {"4711;2", ""}, and the empty element ends the loop
                ' here. An empty entry earlier in the string would also stop parsing at that
                ' point.
                If subStr(0) = "" Then Exit For
                ' Each address is rebuilt from its number and its group value only.
                adrLis.Add(New Adresse(CType(subStr(0), Integer), CType(subStr(1), AdrGruppe)))
            Next

            ShowAdressenCallback.Invoke(adrLis)
        End If

    End Sub


    Public Property AnzeigeOption() As AdressAnzeigeOption
        Get
            Return m_AnzeigeOption
        End Get
        Set(ByVal value As AdressAnzeigeOption)
            m_AnzeigeOption = value
        End Set
    End Property

    Public Property Auswahl() As String
        Get
            Return m_Auswahl
        End Get
        Set(ByVal value As String)
            m_Auswahl = value
        End Set
    End Property

    Public Property SuchBegriff() As String
        Get
            Return m_SuchBegriff
        End Get
        Set(ByVal value As String)
            m_SuchBegriff = value
        End Set
    End Property
End Class
