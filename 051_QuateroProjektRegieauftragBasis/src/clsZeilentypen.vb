' Describes the line types of order positions as a number plus a label and groups them into fixed
' lists, each filled in its constructor: one for project orders, one for Regie orders and one for
' print variants. clsZeilentypCollection is a growable list that AddZeilentyp keeps sorted by
' number. The Bezeichnung functions find a label by number with a linear search and return an
' empty string when nothing matches.
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datenbank.SqlConnect

Public Class clsZeilentyp
    Inherits clsBaseDatenhandling

    Public Property Bezeichnung As String
    Public ReadOnly Property Bezeichnung3 As String
        Get
            ' Left returns the whole text when it is shorter than three characters.
            Bezeichnung3 = Left(Bezeichnung, 3)
        End Get
    End Property
    Public Property Zeilentyp As Integer
    ''' <summary>
    ''' The Byte, Int16 and Int32 views all read and write the same Zeilentyp, and narrowing works
    ''' only for values that fit the target type.
    ''' </summary>
    Public Property ZeilentypByte As Byte
        Get
            ZeilentypByte = Zeilentyp
        End Get
        Set(value As Byte)
            Zeilentyp = value
        End Set
    End Property

    Public Property ZeilentypInt16 As Int16
        Get
            ZeilentypInt16 = Zeilentyp
        End Get
        Set(value As Int16)
            Zeilentyp = value
        End Set
    End Property

    Public Property ZeilentypShort As Int16
        Get
            ZeilentypShort = Zeilentyp
        End Get
        Set(value As Int16)
            Zeilentyp = value
        End Set
    End Property

    Public Property ZeilentypInteger As Int32
        Get
            ZeilentypInteger = Zeilentyp
        End Get
        Set(value As Int32)
            Zeilentyp = value
        End Set
    End Property

    Public Overrides Sub Delete()
    End Sub

    Public Sub New(ANr As Integer, Bez As String)
        Zeilentyp = ANr
        Bezeichnung = Bez
    End Sub

    ''' <summary>
    ''' The enum overloads store the enum's numeric value, so project kinds, Regie kinds and plain
    ''' integers share one number space.
    ''' </summary>
    Public Sub New(ANr As ProjektRegieGlobals.ProjektauftragPositionsarten, Bez As String)
        Zeilentyp = ANr
        Bezeichnung = Bez
    End Sub
    Public Sub New(ANr As ProjektRegieGlobals.RegieauftragPositionsarten, Bez As String)
        Zeilentyp = ANr
        Bezeichnung = Bez
    End Sub
End Class

Public Class clsZeilentypCollection
    Inherits ObservableCollection(Of clsZeilentyp)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Keeps the list in ascending order by number. An existing number only gets its label
    ''' replaced; otherwise the new entry goes before the first larger number, or at the end.
    ''' Example: with 1 and 5 present, adding 3 gives 1, 3, 5 and returns the new entry, while
    ''' adding 5 again renames the existing one. The order holds only if entries are added through
    ''' this method.
    ''' </summary>
    Public Function AddZeilentyp(Nr As Integer, Bezeichnung As String) As clsZeilentyp
        Dim tmp As clsZeilentyp
        For Each tmp In Me
            If tmp.Zeilentyp = Nr Then
                tmp.Bezeichnung = Bezeichnung
                Return tmp
            ElseIf tmp.Zeilentyp > Nr Then
                Dim neu As New clsZeilentyp(Nr, Bezeichnung)
                ' Returning right after Insert keeps the For Each from going on over the changed
                ' list.
                Insert(IndexOf(tmp), neu)
                Return neu
            End If
        Next
        tmp = New clsZeilentyp(Nr, Bezeichnung)
        Add(tmp)
        Return tmp
    End Function

    Public Function RemoveNr(Nr As Integer) As clsZeilentyp
        Dim T As clsZeilentyp
        For Each T In Me
            If T.Zeilentyp = Nr Then
                ' Only the first entry with that number is removed, and the loop ends at once.
                ' Nothing comes back when no entry matches.
                Remove(T)
                Return T
            End If
        Next
        Return Nothing
    End Function
End Class

Public Class clsProjektZeilentypCollection
    Inherits ObservableCollection(Of clsZeilentyp)

    Public Function Bezeichnung(Zeilentyp As ProjektRegieGlobals.ProjektauftragPositionsarten)
        Dim T As clsZeilentyp
        For Each T In Me
            ' The enum is compared with Zeilentyp by its numeric value.
            If T.Zeilentyp = Zeilentyp Then Return T.Bezeichnung
        Next

        Return ""
    End Function
    Public Function Bezeichnung(Zeilentyp As ProjektRegieGlobals.RegieauftragPositionsarten)
        Dim T As clsZeilentyp
        For Each T In Me
            If T.Zeilentyp = Zeilentyp Then Return T.Bezeichnung
        Next

        Return ""
    End Function

    Public Sub New()
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Pos, "Position"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Titel, "Titel"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Los, "Los"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Abschnitt, "Abschnitt"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Hauptabschnitt, "Hauptabschnitt"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Fremdleistung, "Sonderleistung"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_StundenLohn, "Stundenlohn"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Zuschlag, "%Zu-/Abschlag"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_EUR_Zuschlag, "EUR Zu-/Abschlag"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_ZwischenSumme, "Summe"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Seitenvorschub, "Neue Seite"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Leerzeilen, "Leerzeile"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Textbaustein, "Textbaustein"))
    End Sub
End Class

Public Class clsRegieZeilentypCollection
    Inherits ObservableCollection(Of clsZeilentyp)

    Public Function Bezeichnung(ByVal Zeilentyp As Integer) As String
        Dim T As clsZeilentyp
        For Each T In Me
            ' This matches through ZeilentypInteger, which reads the same stored number.
            If T.ZeilentypInteger = Zeilentyp Then Return T.Bezeichnung
        Next

        Return ""
    End Function

    Public Sub New()
        ' Regie lines reuse the project position kinds with their own labels, such as Teilrechnung
        ' for Z_Titel and Lohnposition for Z_StundenLohn. They add Z_Arbeitswert and leave out
        ' Los, Abschnitt, Hauptabschnitt and Sonderleistung.
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Pos, "Position"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Titel, "Teilrechnung"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_StundenLohn, "Lohnposition"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Zuschlag, "%Zu-/Abschlag"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_EUR_Zuschlag, "EUR Zu-/Abschlag"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_ZwischenSumme, "Summe"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Seitenvorschub, "Neue Seite"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Leerzeilen, "Leerzeile"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Textbaustein, "Textbaustein"))
        Add(New clsZeilentyp(ProjektRegieGlobals.ProjektauftragPositionsarten.Z_Arbeitswert, "Arbeitswert"))
    End Sub
End Class

Public Class clsPositionenDruckvarianten
    Inherits Collection(Of clsZeilentyp)

    Public Sub New()
        ' Print variants use clsZeilentyp only as a number and label pair, with the numbers 0, 1
        ' and 3. Unlike the other lists, this one is a plain Collection and raises no change
        ' notifications.
        Add(New clsZeilentyp(0, "normale Positionsausgabe"))
        Add(New clsZeilentyp(1, "nur Gesamtzusammenstellung drucken"))
        Add(New clsZeilentyp(3, "alle Hierarchiezusammenstellungen drucken"))
    End Sub
End Class
