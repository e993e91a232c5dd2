' Holds one order element as a bindable display row. It layers input, display and permission
' properties over the inherited row definition and raises PropertyChanged for every value a view
' shows. Its neighbours, sums and key column come from the owning clsDaten_BestellElemente_Anzeige
' list, which the constructor receives and most members reach through
' objclsDaten_BestellElemente_Anzeige. Edits to texts, unit and ordered quantity call Speichern
' right after the change. Purchase price and the three discounts feed each other: EingabeEk
' derives Rabatt from a typed price, and the Eingabe discount setters rebuild Ek through
' EKBerechnen.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen

Public Class clsDaten_BestellElemente_Anzeige_Row
    Inherits clsDaten_BestellElemente_Row_Definition
    Implements IDropablePosition


    ''' <summary>
    ''' Decimal places for discount fractions: the configured rounding digits (default 2) plus 2,
    ''' because a percentage with 2 decimals such as 12.34 % is the fraction 0.1234 with 4. It is
    ''' read once per instance, when the field initialiser runs.
    ''' </summary>
    Dim NachkommaStellen As Integer = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.Bestell_RabattRundenAuf, 2) + 2

    ''' <summary>
    ''' Plain flag with no logic in this class; it starts False.
    ''' </summary>
    Public Property NichtAusDbLöschen As Boolean = False

    ' Implementierung Interface IDropablePosition

    Public Property ParentPosition As clsDaten_BestellElemente_Anzeige_Row Implements IDropablePosition.ParentPosition
    ''' <summary>
    ''' The getter finds the neighbour from the row's index in the owning list's Rows, so it follows
    ''' the list's current order and returns Nothing for the first row.
    ''' </summary>
    Public Property PrevPosition As IDropablePosition Implements IDropablePosition.PrevPosition
        Get
            ' IndexOf compares against Me. A row not in the list gives -1, which also falls into
            ' the Nothing branch.
            Dim Index = objclsDaten_BestellElemente_Anzeige.Rows.IndexOf(Me)
            If Index > 0 Then
                Return objclsDaten_BestellElemente_Anzeige.Rows(Index - 1)
            Else
                Return Nothing
            End If
        End Get
        Set(value As IDropablePosition)
            ' Stores the value in m_PrevPosition; the getter above reads only the list.
            m_PrevPosition = value
        End Set
    End Property

    Dim m_PrevPosition As IDropablePosition

    ''' <summary>
    ''' Mirror of PrevPosition: the row after this one in the owning list, or Nothing for the last
    ''' row.
    ''' </summary>
    Public Property NextPosition As IDropablePosition Implements IDropablePosition.NextPosition
        Get
            Dim Index = objclsDaten_BestellElemente_Anzeige.Rows.IndexOf(Me)
            ' With Index -1 for a row not in the list, this is true whenever the list has rows,
            ' and the getter then returns the first row.
            If Index < objclsDaten_BestellElemente_Anzeige.Rows.Count - 1 Then
                Return objclsDaten_BestellElemente_Anzeige.Rows(Index + 1)
            Else
                Return Nothing
            End If
        End Get
        Set(value As IDropablePosition)
            m_NextPosition = value
        End Set
    End Property

    Dim m_NextPosition As IDropablePosition
    ''' <summary>
    ''' Returns True for every HKZ and order number pair; neither argument is read.
    ''' </summary>
    Public Function PositionInArtikelstamm(ZielHKZ As String, ZielBestellNummer As String) As Boolean

        Return True

    End Function

    ''' <summary>
    ''' Exposes the base row's running number as an Integer for the drag and drop interface and
    ''' returns 0 while no data row is attached.
    ''' </summary>
    Public Overrides Property LaufendeNummer As Integer Implements IDropablePosition.LaufendeNummer
        Get
            If Row IsNot Nothing Then
                Return UtilString.NZ(Row.LaufendeNummer, "")
            Else

                Return 0
            End If

        End Get
        Set(value As Integer)
            ' Writes through to the underlying data row, so the setter needs Row to be set, and
            ' then notifies the view.
            Row.LaufendeNummer = UtilString.NZ(value, "")
            PropertyChanged("LaufendeNummer")

        End Set
    End Property

    Dim strAnzeigeSchluessel As String
    ''' <summary>
    ''' Shows and edits whichever column the owning list chooses as its key through
    ''' AktSchluesselAnzeigeFeld. For example "Matchcode" maps to MatchCode and "Manuell" falls back
    ''' to BestellNummer.
    ''' </summary>
    Public Property AnzeigeSchluessel As String

        Get

            ' Without an owning list, or without a chosen key field, the key is an empty string
            ' rather than Nothing.
            If objclsDaten_BestellElemente_Anzeige IsNot Nothing Then
                If objclsDaten_BestellElemente_Anzeige.AktSchluesselAnzeigeFeld IsNot Nothing Then
                    Select Case objclsDaten_BestellElemente_Anzeige.AktSchluesselAnzeigeFeld
                        Case "Bestellnummer"
                            Return BestellNummer
                        Case "Artikelnummer"
                            Return ArtikelNummer
                        Case "Matchcode"
                            Return MatchCode
                        Case "1. Textzeile"
                            Return Text1
                        Case "Manuell"
                            Return BestellNummer
                        Case Else
                            Return ""
                    End Select

                Else
                    Return ""
                End If
            Else
                Return ""
            End If

        End Get
        Set(value As String)
            ' The setter writes to the same field the getter reads. An unknown key name, or a
            ' missing list, drops the value without an error.
            If objclsDaten_BestellElemente_Anzeige IsNot Nothing Then
                Select Case objclsDaten_BestellElemente_Anzeige.AktSchluesselAnzeigeFeld
                    Case "Bestellnummer"
                        BestellNummer = value
                    Case "Artikelnummer"
                        ArtikelNummer = value
                    Case "Matchcode"
                        MatchCode = value
                    Case "1. Textzeile"
                        Text1 = value
                    Case "Manuell"
                        BestellNummer = value
                End Select
            Else
            End If
        End Set
    End Property

    Dim m_AllowEdit_BestellenOK As Boolean
    ''' <summary>
    ''' Separate edit flag for the order OK column. AllowEdit_Setzen sets it and it can differ from
    ''' AllowEdit, as it does for rows with Kennziffer "SV".
    ''' </summary>
    Public Property AllowEdit_BestellenOK As Boolean
        Get

            Return m_AllowEdit_BestellenOK
        End Get
        Set(value As Boolean)
            m_AllowEdit_BestellenOK = value
            PropertyChanged("AllowEdit_BestellenOK")
        End Set
    End Property
    Dim m_AllowEdit As Boolean
    Public Property AllowEdit As Boolean
        Get

            Return m_AllowEdit
        End Get
        Set(value As Boolean)
            m_AllowEdit = value
            PropertyChanged("AllowEdit")
        End Set
    End Property

    ''' <summary>
    ''' A row counts as editable only while it is not yet ordered.
    ''' </summary>
    Public ReadOnly Property BearbeitenZugelassen
        Get
            Return Bestellt = False
        End Get
    End Property

    Public ReadOnly Property LöschenZugelassen
        Get
            ' Deletion is allowed when nothing has been ordered in pieces or the row is not marked
            ' as ordered; either condition is enough.
            Return Stueck_Bestellt = 0 Or Bestellt = False

        End Get
    End Property

    ''' <summary>
    ''' Quantity still open: required pieces minus ordered pieces, with empty database values
    ''' counted as 0. For example 10 required and 4 ordered gives 6.
    ''' </summary>
    Public ReadOnly Property Rest As Double
        Get
            If Row IsNot Nothing Then
                If objclsDaten_BestellElemente_Anzeige IsNot Nothing Then
                    ' Each read also asks the owning list to recompute its totals, so binding this
                    ' property refreshes the list sums as a side effect.
                    objclsDaten_BestellElemente_Anzeige.SummenAktualisieren()
                End If


                Return UtilDouble.NZ(Row.Stueck) - UtilDouble.NZ(Row.Stueck_Bestellt)

            Else
                Return 0
            End If
        End Get

    End Property

    ''' <summary>
    ''' Line total as purchase price times ordered pieces, for example 12.50 times 4 gives 50. Like
    ''' Rest, each read triggers SummenAktualisieren on the owning list.
    ''' </summary>
    Public ReadOnly Property Gesamt As Double
        Get
            If Row IsNot Nothing Then
                If objclsDaten_BestellElemente_Anzeige IsNot Nothing Then
                    objclsDaten_BestellElemente_Anzeige.SummenAktualisieren()
                End If

                Return UtilDouble.NZ(Row.Ek) * UtilDouble.NZ(Row.Stueck_Bestellt)

            Else
                Return 0
            End If
        End Get

    End Property

    ''' <summary>
    ''' VAT key for display. An empty database value reads as 1, and a missing row reads as 0. The
    ''' setter stores the number as a string in the row.
    ''' </summary>
    Public Property Mwst_Anzeige As Integer
        Get
            If Row IsNot Nothing Then
                Return UtilInt.NZ(Row.Mwst, 1)
            Else
                Return 0
            End If
        End Get
        Set(value As Integer)
            Row.Mwst = UtilString.NZ(value, "1")
            PropertyChanged("Mwst_Anzeige")
        End Set
    End Property

    ''' <summary>
    ''' Changing the order number also changes the key column, when that shows the order number, and
    ''' the tree caption, so both are re-announced.
    ''' </summary>
    Public Overrides Property BestellNummer As String
        Get
            Return MyBase.BestellNummer
        End Get
        Set(value As String)
            MyBase.BestellNummer = value
            PropertyChanged("AnzeigeSchluessel")

            PropertyChanged("Tree_Pos_Anzeige")


        End Set
    End Property
    ''' <summary>
    ''' Re-announces AnzeigeSchluessel because the key column may be showing the article number.
    ''' </summary>
    Public Overrides Property ArtikelNummer As String
        Get
            Return MyBase.ArtikelNummer
        End Get
        Set(value As String)
            MyBase.ArtikelNummer = value
            PropertyChanged("AnzeigeSchluessel")

        End Set
    End Property
    Public Overrides Property MatchCode As String
        Get
            Return MyBase.MatchCode
        End Get
        Set(value As String)
            MyBase.MatchCode = value
            PropertyChanged("AnzeigeSchluessel")

        End Set
    End Property

    ''' <summary>
    ''' Each text setter stores the value and calls Speichern at once, so every single edit is
    ''' written through without a separate save step.
    ''' </summary>
    Public Overrides Property Text1 As String
        Get
            Return MyBase.Text1
        End Get
        Set(value As String)
            MyBase.Text1 = value
            PropertyChanged("Text1")
            Speichern()

        End Set
    End Property
    Public Overrides Property Text2 As String
        Get
            Return MyBase.Text2
        End Get
        Set(value As String)
            MyBase.Text2 = value
            PropertyChanged("Text2")
            Speichern()

        End Set
    End Property
    Public Overrides Property Text3 As String
        Get
            Return MyBase.Text3
        End Get
        Set(value As String)
            MyBase.Text3 = value
            PropertyChanged("Text3")
            Speichern()
        End Set
    End Property

    ''' <summary>
    ''' Stores the long text and calls Speichern. The change notification raised here is for Text3.
    ''' </summary>
    Public Overrides Property Langtext As String
        Get
            Return MyBase.Langtext
        End Get
        Set(value As String)

            MyBase.Langtext = value
            PropertyChanged("Text3")
            Speichern()

        End Set
    End Property

    Public Overrides Property MengenEinheit As String
        Get
            Return MyBase.MengenEinheit
        End Get
        Set(value As String)

            MyBase.MengenEinheit = value

            PropertyChanged("MengenEinheit")
            Speichern()
        End Set
    End Property

    ''' <summary>
    ''' Ordered pieces drive Gesamt and Rest, so both are re-announced before Speichern.
    ''' </summary>
    Public Overrides Property Stueck_Bestellt As Double
        Get
            Return MyBase.Stueck_Bestellt
        End Get
        Set(value As Double)
            MyBase.Stueck_Bestellt = value
            PropertyChanged("Stueck_Bestellt")

            PropertyChanged("Gesamt")
            PropertyChanged("Rest")
            Speichern()
        End Set
    End Property

    ''' <summary>
    ''' Toggling the order mark in either direction resets the ordered pieces to 0. Because that
    ''' goes through the Stueck_Bestellt override, the toggle also calls Speichern.
    ''' </summary>
    Public Property Eingabe_Bestellen As Boolean
        Get
            Return UtilBool.NZ(Bestellen)
        End Get
        Set(value As Boolean)
            Bestellen = value
            Stueck_Bestellt = 0
            PropertyChanged("Rest")
            PropertyChanged("Eingabe_Bestellen")
            PropertyChanged("Gesamt")
        End Set
    End Property
    ''' <summary>
    ''' Entering a purchase price derives the first discount from the list price Vk1 and clears the
    ''' other two. Example with 4 decimal places: Vk1 100 and input 80 give 80/100 = 0.8, so Rabatt
    ''' = 1 - 0.8 = 0.2, and the stored price is 100 - 100*0.2 = 80.
    ''' </summary>
    Public Property EingabeEk As Double
        Get
            Return UtilDouble.NZ(Ek, 0)
        End Get
        Set(value As Double)

            ' When either the input or Vk1 is empty, no ratio can be formed, so Rabatt is set to 0
            ' and the input is stored as the price unchanged.
            If Not UtilDouble.NumLeer(value) AndAlso Not UtilDouble.NumLeer(Vk1) Then
                Rabatt = UtilDouble.SetNachkomma((value / Vk1), NachkommaStellen)
                Rabatt = 1 - Rabatt
                ' The stored price is rebuilt from Vk1 and the rounded discount, rather than taken
                ' as typed, so price and discount always match each other to the cent.
                value = UtilDouble.SetNachkomma(Vk1 - UtilDouble.SetNachkomma(Vk1 * Rabatt, 2), 2)
            Else
                Rabatt = 0
            End If

            Ek = UtilDouble.NZ(value, 0)

            ' The typed price replaces the whole discount chain, so the second and third discounts
            ' are reset.
            Rabatt_2 = 0
            Rabatt_3 = 0

            ' Notifies every input and display form of the three discounts, because all of them
            ' may have changed.
            PropertyChanged("EingabeEk")
            PropertyChanged("Rabatt")
            PropertyChanged("EingabeRabatt")
            PropertyChanged("EingabeRabatt_2")
            PropertyChanged("EingabeRabatt_3")

            PropertyChanged("AnzeigeRabatt")
            PropertyChanged("AnzeigeRabatt_2")
            PropertyChanged("AnzeigeRabatt_3")

            PropertyChanged("Gesamt")

        End Set
    End Property
    ''' <summary>
    ''' Stored discounts are fractions; the display shows percent, so 0.15 appears as 15.
    ''' </summary>
    Public ReadOnly Property AnzeigeRabatt As Double
        Get
            Return UtilDouble.NZ(Rabatt, 0) * 100
        End Get
    End Property
    Public ReadOnly Property AnzeigeRabatt_2 As Double
        Get
            Return UtilDouble.NZ(Rabatt_2, 0) * 100
        End Get

    End Property
    Public ReadOnly Property AnzeigeRabatt_3 As Double
        Get
            Return UtilDouble.NZ(Rabatt_3, 0) * 100
        End Get

    End Property
    Public ReadOnly Property AnzeigeArtikel_Ek As Double
        Get
            Return UtilDouble.NZ(Artikel_Ek, 0)
        End Get

    End Property
    Dim m_Eingabe_Artikel_Ek As Double
    ''' <summary>
    ''' Keeps the typed article price only in this instance field, re-announces the article price
    ''' columns and recalculates Ek.
    ''' </summary>
    Public Property Eingabe_Artikel_Ek As Double
        Get
            Return m_Eingabe_Artikel_Ek
        End Get
        Set(value As Double)
            m_Eingabe_Artikel_Ek = value
            PropertyChanged("Eingabe_Artikel_Ek")
            PropertyChanged("Artikel_Ek")
            PropertyChanged("AnzeigeArtikel_EK")
            EKBerechnen()

        End Set
    End Property

    Dim RabattEingabeAktiv As Boolean = False
    ''' <summary>
    ''' Discount input is in percent, so 15 is stored as 0.15 and then Ek is rebuilt by EKBerechnen.
    ''' </summary>
    Public Property EingabeRabatt As Double
        Get
            Return UtilDouble.NZ(Rabatt, 0) * 100
        End Get
        Set(value As Double)

            Rabatt = UtilDouble.NZ(value, 0) / 100
            ' The flag is True only while the recalculation triggered by this input runs.
            RabattEingabeAktiv = True
            EKBerechnen()
            PropertyChanged("EingabeRabatt")
            PropertyChanged("AnzeigeRabatt")
            RabattEingabeAktiv = False

        End Set
    End Property
    ''' <summary>
    ''' Second discount, stored as a fraction. How it combines with the first one depends on
    ''' Bestell_RabattVerarbeitung in EKBerechnen.
    ''' </summary>
    Public Property EingabeRabatt_2 As Double
        Get
            Return UtilDouble.NZ(Rabatt_2, 0) * 100
        End Get
        Set(value As Double)

            Rabatt_2 = UtilDouble.NZ(value, 0) / 100
            EKBerechnen()
            PropertyChanged("EingabeRabatt_2")
            PropertyChanged("AnzeigeRabatt_2")

        End Set
    End Property
    Public Property EingabeRabatt_3 As Double
        Get
            Return UtilDouble.NZ(Rabatt_3, 0) * 100
        End Get
        Set(value As Double)
            Rabatt_3 = UtilDouble.NZ(value, 0) / 100
            EKBerechnen()
            PropertyChanged("EingabeRabatt_3")
            PropertyChanged("AnzeigeRabatt_3")

        End Set
    End Property
    ''' <summary>
    ''' The getter shows TeuerungsZuschlag in percent. The setter divides the input by 100, assigns
    ''' it to Rabatt_2 and recalculates Ek.
    ''' </summary>
    Public Property Eingabe_TeuerungsZuschlag As Double
        Get
            Return UtilDouble.NZ(TeuerungsZuschlag, 0) * 100
        End Get
        Set(value As Double)
            Rabatt_2 = UtilDouble.NZ(value, 0) / 100
            EKBerechnen()
            PropertyChanged("Eingabe_TeuerungsZuschlag")

        End Set
    End Property
    ''' <summary>
    ''' Short text for display: Text1, a space, then Text2 and Text3 joined directly. Empty parts
    ''' become empty strings.
    ''' </summary>
    Public ReadOnly Property AnzeigeKurztext As String
        Get

            If Row IsNot Nothing Then
                Return UtilString.NZ(Row.Text1) & " " & UtilString.NZ(Row.Text2) & UtilString.NZ(Row.Text3)
            Else
                Return String.Empty

            End If
        End Get

    End Property
    ''' <summary>
    ''' Caption for the tree view built from position, HKZ and order number, for example "Pos: 3
    ''' HKZ: A BestellNr: 4711".
    ''' </summary>
    Public ReadOnly Property Tree_Pos_Anzeige As String
        Get

            If Row IsNot Nothing Then
                Return "Pos: " & UtilString.NZ(Row.PositionsNummer) & " " & "HKZ: " & UtilString.NZ(Row.HKZ) & " " & "BestellNr: " & UtilString.NZ(Row.BestellNummer)
            Else
                Return String.Empty

            End If
        End Get

    End Property

    Dim m_OK As Boolean
    Public Property OK As Boolean
        Get
            Return m_OK
        End Get
        Set(value As Boolean)
            m_OK = value

            PropertyChanged("OK")
        End Set
    End Property

    Dim m_IsSelektiert As Boolean
    ''' <summary>
    ''' Selecting a row makes the owning list jump to it, but only when the list and its
    ''' SelectedItemList exist. Deselecting only stores the flag.
    ''' </summary>
    Public Property IsSelektiert As Boolean
        Get
            Return m_IsSelektiert
        End Get
        Set(value As Boolean)
            m_IsSelektiert = value
            If value Then
                If objclsDaten_BestellElemente_Anzeige IsNot Nothing Then
                    If objclsDaten_BestellElemente_Anzeige.SelectedItemList IsNot Nothing Then
                        objclsDaten_BestellElemente_Anzeige.SpringeInZeile(Me)
                    End If
                End If
            End If
            PropertyChanged("IsSelektiert")

        End Set
    End Property

    ''' <summary>
    ''' Raises PropertyChanged for every public property, inherited ones included, found through
    ''' reflection, so a bound view re-reads the whole row.
    ''' </summary>
    Public Sub AlleProptertiesUpdate()
        Dim type As Type = Me.GetType
        Dim eigenschaften As Reflection.PropertyInfo() = type.GetProperties()

        For Each Info In eigenschaften
            PropertyChanged(Info.Name)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds Ek from the list price Vk1, an optional price surcharge and up to three discounts,
    ''' then refreshes the list totals. Discounts are turned into negative amounts rounded to cents
    ''' and added to the base price.
    ''' </summary>
    Private Sub EKBerechnen()

        Dim NachkommaStellen As Integer = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.Bestell_RabattRundenAuf, 2) + 2
        Dim Rab As Double = 0
        Dim RabattBetrag As Double = 0, RabattBetrag_n As Double = 0, RabattBetrag_2 As Double = 0, RabattBetrag_3 As Double = 0

        ' Starting point is the list price. A surcharge of 0.05 raises 100 to 105 before any
        ' discount is taken.
        Ek = UtilDouble.NZ(Vk1, 0)
        If TeuerungsZuschlag <> 0 Then
            Ek = UtilDouble.NZ(Vk1, 0) * (1 + UtilDouble.NZ(TeuerungsZuschlag))
        Else
        End If

        ' The discount is negated so the resulting amount can simply be added to Ek; 0.1 on 100
        ' gives -10.
        Rab = UtilDouble.SetNachkomma(UtilDouble.NZ(Rabatt) * -1, NachkommaStellen)
        If Rab <> 0 Then
            ' Discounts only apply to a positive base price. With Vk1 empty or 0, Ek stays at the
            ' base price.
            If Ek > 0 Then
                RabattBetrag = UtilDouble.SetNachkomma(Ek * Rab, 2)
            End If
        End If

        If (Rabatt_2 <> 0) Then
            If Ek > 0 Then
                ' Setting 1 takes each discount from the base price. Otherwise the discounts
                ' chain. Example with base 100, Rabatt 0.1 and Rabatt_2 0.05: mode 1 gives -10 and
                ' -5, so Ek is 85, and chained mode gives -10 and -4.5, so Ek is 85.5.
                If VorgabenVerwalten.globalVorgaben.Bestell_RabattVerarbeitung = 1 Then
                    Rab = UtilDouble.SetNachkomma(UtilDouble.NZ(Rabatt_2) * -1, NachkommaStellen)
                    RabattBetrag_2 = UtilDouble.SetNachkomma(Ek * Rab, 2)

                Else
                    Rab = UtilDouble.SetNachkomma(Rabatt_2 * -1, NachkommaStellen)
                    RabattBetrag_2 = UtilDouble.SetNachkomma((Ek + RabattBetrag) * Rab, 2)

                End If
            End If

        End If
        If (Rabatt_3 <> 0) Then
            If Ek > 0 Then
                If VorgabenVerwalten.globalVorgaben.Bestell_RabattVerarbeitung = 1 Then
                    Rab = UtilDouble.SetNachkomma(UtilDouble.NZ(Rabatt_3) * -1, NachkommaStellen)
                    RabattBetrag_3 = UtilDouble.SetNachkomma(Ek * Rab, 2)
                Else

                    Rab = UtilDouble.SetNachkomma(Rabatt_3 * -1, NachkommaStellen)
                    ' In chained mode the third discount is taken from the price left after the
                    ' first two discounts.
                    RabattBetrag_3 = UtilDouble.SetNachkomma((Ek + RabattBetrag + RabattBetrag_2) * Rab, 2)
                End If

            End If
        End If
        RabattBetrag = RabattBetrag + RabattBetrag_2 + RabattBetrag_3

        Ek = UtilDouble.NZ(Ek, 0) + UtilDouble.NZ(RabattBetrag, 0)
        ' The list totals depend on Ek, so they are refreshed after every recalculation.
        objclsDaten_BestellElemente_Anzeige.SummenAktualisieren()

    End Sub

    ''' <summary>
    ''' Copies values from a foreign data row by property name, taking the names from a fresh
    ''' clsDaten_FremdDateien_Row_Definition. Row, RowIsBesetzt, ID, OK and Kurztext are skipped.
    ''' Each value is normalised by its type through the NZ helpers before Set_Property.
    ''' </summary>
    Public Sub CopyFromRow(Source As clsDaten_FremdDateien_Row_Definition)
        Dim objRow = New clsDaten_FremdDateien_Row_Definition
        Dim type As Type = objRow.GetType
        Dim TypeSource As Type = Source.GetType

        Try
            Dim eigenschaften As Reflection.PropertyInfo() = type.GetProperties()
            For Each Info In eigenschaften
                ' For each target name the source properties are scanned in a linear search, and
                ' the first match ends the scan through Exit For.
                Dim eigenschaftenSource = TypeSource.GetProperties
                For Each infoSource In eigenschaftenSource
                    If Info.Name = infoSource.Name And
                        infoSource.Name <> "Row" And
                        infoSource.Name <> "RowIsBesetzt" And
                        infoSource.Name <> "ID" And
                        infoSource.Name <> "OK" And
                        infoSource.Name <> "Kurztext" Then
                        If infoSource.PropertyType.Name = "String" Then
                            Set_Property(infoSource.Name, UtilString.NZ(infoSource.GetValue(Source, Nothing), ""))
                        ElseIf infoSource.PropertyType.Name = "Double" Then
                            ' The foreign purchase price is also kept as Artikel_Ek, so the
                            ' article price survives when Ek is recalculated later.
                            If infoSource.Name = "EK" Then
                                Set_Property("Artikel_Ek", UtilDouble.NZ(infoSource.GetValue(Source, Nothing), 0))
                            End If
                            Set_Property(infoSource.Name, UtilDouble.NZ(infoSource.GetValue(Source, Nothing), 0))
                        ElseIf infoSource.PropertyType.Name = "Int32" Or infoSource.PropertyType.Name = "Int16" Then
                            Set_Property(infoSource.Name, UtilInt.NZ(infoSource.GetValue(Source, Nothing), 0))
                        ElseIf infoSource.PropertyType.Name = "Short" Then
                            Set_Property(infoSource.Name, UtilInt.NZ(infoSource.GetValue(Source, Nothing), 0))
                        ElseIf infoSource.PropertyType.Name = "Boolean" Then
                            Set_Property(infoSource.Name, UtilBool.NZ(infoSource.GetValue(Source, Nothing), False))
                        Else
                            Set_Property(infoSource.Name, infoSource.GetValue(Source, Nothing))
                        End If
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Same name-based copy from another display row. Names come from
    ''' clsDaten_BestellElemente_Row_Definition, so only properties declared on that definition are
    ''' copied. OK and Kurztext are not excluded here, but Row, RowIsBesetzt and ID are.
    ''' </summary>
    Public Sub CopyFromRow(Source As clsDaten_BestellElemente_Anzeige_Row)
        Dim objRow = New clsDaten_BestellElemente_Row_Definition
        Dim type As Type = objRow.GetType
        Dim TypeSource As Type = Source.GetType

        Try
            Dim eigenschaften As Reflection.PropertyInfo() = type.GetProperties()
            For Each Info In eigenschaften
                Dim eigenschaftenSource = TypeSource.GetProperties
                For Each infoSource In eigenschaftenSource
                    If Info.Name = infoSource.Name And
                            infoSource.Name <> "Row" And
                            infoSource.Name <> "RowIsBesetzt" And
                            infoSource.Name <> "ID" Then
                        If infoSource.PropertyType.Name = "String" Then
                            Set_Property(infoSource.Name, UtilString.NZ(infoSource.GetValue(Source, Nothing), ""))
                        ElseIf infoSource.PropertyType.Name = "Double" Then
                            Set_Property(infoSource.Name, UtilDouble.NZ(infoSource.GetValue(Source, Nothing), 0))
                        ElseIf infoSource.PropertyType.Name = "Int32" Or infoSource.PropertyType.Name = "Int16" Then
                            Set_Property(infoSource.Name, UtilInt.NZ(infoSource.GetValue(Source, Nothing), 0))
                        ElseIf infoSource.PropertyType.Name = "Short" Then
                            Set_Property(infoSource.Name, UtilInt.NZ(infoSource.GetValue(Source, Nothing), 0))
                        ElseIf infoSource.PropertyType.Name = "Boolean" Then
                            Set_Property(infoSource.Name, UtilBool.NZ(infoSource.GetValue(Source, Nothing), False))
                        Else
                            Set_Property(infoSource.Name, infoSource.GetValue(Source, Nothing))
                        End If
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the quantity status for this row's project position and sub-position counter in the
    ''' owning list's MengenInfo object. It is Nothing when that object is missing.
    ''' </summary>
    Public ReadOnly Property objMengenInfo As Bestellwesen.[Interface].StatusInfos.InfoStru

        Get
            If objclsDaten_BestellElemente_Anzeige.ObjMengenInfo IsNot Nothing Then
                Return objclsDaten_BestellElemente_Anzeige.ObjMengenInfo.GetMengenInfoFuerPos(PosAusProjekt, UPosLfdZaehler)
            Else
                Return Nothing
            End If
        End Get

    End Property
    ''' <summary>
    ''' Works out the edit permissions in a fixed order. A global UI lock wins first. Next, a row
    ''' with a stock quantity but no required pieces is locked. Last, a Kennziffer of "SV" allows
    ''' only the OK column.
    ''' </summary>
    Private Sub AllowEdit_Setzen()

        Dim NewAllowEdit = True

        If objclsDaten_BestellElemente_Anzeige IsNot Nothing Then
            If objclsDaten_BestellElemente_Anzeige.objclsUIMain IsNot Nothing Then
                If objclsDaten_BestellElemente_Anzeige.objclsUIMain.AllowEdit = False Then
                    NewAllowEdit = False
                    GoTo MerkeAllowEdit
                End If
            End If
        End If

        If Row IsNot Nothing Then
            ' A stock quantity with no required pieces means there is nothing to edit, so the row
            ' becomes read-only.
            If Not UtilDouble.NumLeer(Row.LagerMenge) Then
                If UtilDouble.NumLeer(Row.Stueck) Then
                    NewAllowEdit = False
                    GoTo MerkeAllowEdit
                End If
            End If

        End If

' Both early exits jump here, so the "SV" rule below is applied to every row whatever the outcome.
MerkeAllowEdit:

        AllowEdit = NewAllowEdit
        ' "SV" rows keep the OK column editable even when the UI or stock checks locked the row,
        ' while all other columns stay locked.
        If Kennziffer = "SV" Then
            AllowEdit_BestellenOK = True
            AllowEdit = False
        Else
            AllowEdit_BestellenOK = NewAllowEdit
        End If
    End Sub
    ''' <summary>
    ''' Passes row and table adapter to the base class, stores the owning list, and computes
    ''' permissions last, because AllowEdit_Setzen reads both the list and Row.
    ''' </summary>
    Public Sub New(R As BestellElemente.BestellElementeRow, objclsDaten_BestellElemente_Anzeige As clsDaten_BestellElemente_Anzeige, objElementeTableAdapter As BestellElementeTableAdapters.BestellElementeTableAdapter)

        MyBase.New(R, objElementeTableAdapter)

        Row = R
        Me.objclsDaten_BestellElemente_Anzeige = objclsDaten_BestellElemente_Anzeige
        Me.objElementeTableAdapter = objElementeTableAdapter
        AllowEdit_Setzen()

    End Sub

    ''' <summary>
    ''' Creates a row without data, owning list or adapter. The getters that check Row then return 0
    ''' or an empty string.
    ''' </summary>
    Public Sub New()

        Me.New(Nothing, Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Owning list, used for neighbours, key column, sums, selection and quantity info. Several
    ''' members check it for Nothing before use.
    ''' </summary>
    Public objclsDaten_BestellElemente_Anzeige As clsDaten_BestellElemente_Anzeige
End Class
