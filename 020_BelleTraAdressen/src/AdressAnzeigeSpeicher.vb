' Stores the user's last address search for each address group in the registry and shows it again
' later. The saved entry is either a search term or a list of selected addresses. AuswahlSpeichern
' and SuchbegirffSpeichern write an instance under a registry name chosen by group.
' LetzteSuchAuswahlAnzeigen reads it back and, depending on the stored option, either reruns the
' search through one callback or rebuilds the selection and passes it to the other. Both save
' methods use the same name for a group, so whichever runs later replaces the earlier entry.
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry

Public Class AdressAnzeigeSpeicher

    Public Enum AdressAnzeigeOption
        Suchbegriff
        Auswahl
    End Enum

    ''' <summary>
    ''' Decides which of the two text fields below is filled and how the stored entry is replayed.
    ''' </summary>
    Private m_AnzeigeOption As AdressAnzeigeOption
    Private m_Auswahl As String
    Private m_SuchBegriff As String

    Public Sub New()

    End Sub

    Public Sub New(nAnzeigeOption As AdressAnzeigeOption)
        m_AnzeigeOption = nAnzeigeOption
    End Sub

    Public Property AnzeigeOption As AdressAnzeigeOption
        Get
            Return m_AnzeigeOption
        End Get
        Set(value As AdressAnzeigeOption)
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

    Public Shared Sub AuswahlSpeichern(adrList As AdresseBaumCollection, Gruppe As AdrGruppe)

        Dim RegName As String = ""
        Select Case Gruppe
            Case AdrGruppe.Kunde
                RegName = "AdrLetzteSuchAuswahl"
            Case AdrGruppe.Lieferant
                RegName = "LiefLetzteSuchAuswahl"
            Case AdrGruppe.Personal
                RegName = "PersLetzteSuchAuswahl"
        End Select

        ' Setting the option to Auswahl makes LetzteSuchAuswahlAnzeigen take the selection branch
        ' when reading this entry back.
        Dim AnzeigeSpeicher As New AdressAnzeigeSpeicher(AdressAnzeigeOption.Auswahl)

        For Each Adr As AdresseBaum In adrList
            ' Auswahl starts as Nothing, which concatenates as empty. Addresses 12 and 40 with
            ' group values 2 and 3 therefore give "12;2|40;3|".
            AnzeigeSpeicher.Auswahl &= Adr.Nummer & ";" & CInt(Adr.Gruppe) & "|"
        Next

        RegistryObject.SaveSetting(RegistrySection.CurrentWindowsUserRuntime, RegName, AnzeigeSpeicher)
    End Sub


    Public Shared Sub SuchbegirffSpeichern(SuchBegriff As String, Gruppe As AdrGruppe)

        Dim RegName As String = ""
        Select Case Gruppe
            Case AdrGruppe.Kunde
                RegName = "AdrLetzteSuchAuswahl"
            Case AdrGruppe.Lieferant
                RegName = "LiefLetzteSuchAuswahl"
            Case AdrGruppe.Personal
                RegName = "PersLetzteSuchAuswahl"
        End Select

        ' Setting the option to Suchbegriff makes the reader rerun the stored term instead of
        ' rebuilding a selection.
        Dim AnzeigeSpeicher As New AdressAnzeigeSpeicher(AdressAnzeigeOption.Suchbegriff)
        AnzeigeSpeicher.SuchBegriff = SuchBegriff
        RegistryObject.SaveSetting(RegistrySection.CurrentWindowsUserRuntime, RegName, AnzeigeSpeicher)
    End Sub

    Public Shared Sub LetzteSuchAuswahlAnzeigen(SucheStartenCallback As AdrBaum.DelSucheStarten, ShowAdressenCallback As AdrBaum.DelShowAdressen, Gruppe As AdrGruppe)

        Dim RegName As String = ""
        Select Case Gruppe
            Case AdrGruppe.Kunde
                RegName = "AdrLetzteSuchAuswahl"
            Case AdrGruppe.Lieferant
                RegName = "LiefLetzteSuchAuswahl"
            Case AdrGruppe.Personal
                RegName = "PersLetzteSuchAuswahl"
        End Select

        Dim AnzeigeSpeicher As AdressAnzeigeSpeicher = DirectCast(RegistryObject.GetSetting(RegistrySection.CurrentWindowsUserRuntime, RegName, GetType(AdressAnzeigeSpeicher)), AdressAnzeigeSpeicher)

        ' When no entry is stored for the group, neither callback is called.
        If AnzeigeSpeicher Is Nothing Then Exit Sub

        If AnzeigeSpeicher.AnzeigeOption = AdressAnzeigeOption.Suchbegriff Then
            'Gefundene Adressen werden direkt angezeigt
            SucheStartenCallback.Invoke(AnzeigeSpeicher.SuchBegriff)
        ElseIf AnzeigeSpeicher.AnzeigeOption = AdressAnzeigeOption.Auswahl Then
            'Adressen die bei der letzten Suchauswahl ausgewählt waren
            'werden durch erzeugen einer AdressenCollection angezeigt
            Dim AdrCol As New AdresseCollection
            Dim AdrString As String = AnzeigeSpeicher.Auswahl
            ' The trailing "|" from saving leaves an empty last element: "12;2|40;3|" splits into
            ' "12;2", "40;3" and "".
            Dim Adressen As String() = AdrString.Split("|"c)
            Dim AdrInfo As String()

            If UtilString.IsStringLeer(AdrString) Then Exit Sub

            For Each Adresse As String In Adressen
                AdrInfo = Adresse.Split(";"c)
                ' This stops at that empty trailing element, so only the real address pairs are
                ' added.
                If AdrInfo(0) = "" Then
                    Exit For
                End If

                ' The first part is read as the address number and the second as the numeric
                ' AdrGruppe value.
                AdrCol.Add(New Adresse(CInt(AdrInfo(0)), CType(CInt(AdrInfo(1)), AdrGruppe)))
            Next
            ShowAdressenCallback.Invoke(AdrCol)
        End If
    End Sub

End Class
