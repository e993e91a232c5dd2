' Editable display row for the order selection that turns user input into database saves and stock
' bookings, on top of the column wrapper it inherits. Setting EingabeStueck, EingabeEk or
' EingabeOK writes the column and saves the row through the shared table adapter. Setting
' EingabeLagerMenge caps increases at the stock reported by DiverseFunktionen.LagerMengeBerechnen.
' It books the difference against the main store through DifferenzMengeBuchen, then moves the same
' amount out of the piece count, which saves the row.
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datentypen
Public Class clsDaten_BestellElementeAuswahl_Anzeige_Row
    Inherits clsDaten_BestellElementeAuswahl_Row_Definition
    Dim BeimSpeichern As Boolean = False
    Dim objTableAdapter As Quatero.Bestellwesen.Daten.BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter

#Region "Eigenschaften"

    Private Property dt As System.Data.DataTable

    Dim m_DifferenzMengeBuchen As Double

    ''' <summary>
    ''' Any non-zero value posts a stock booking at once, so assigning the same non-zero amount
    ''' twice books it twice; zero only stores the value.
    ''' </summary>
    Public Property DifferenzMengeBuchen As Double
        Get
            Return m_DifferenzMengeBuchen
        End Get
        Set(value As Double)
            m_DifferenzMengeBuchen = value
            If value <> 0 Then
                LagerEntnahmeKorretur()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Negative amounts are booked back (BuchArt.Abgang with the negative amount) with a fixed correction text. Positive ones
    ''' are booked as BuchArt.Abgang, tagged with the order number. Both go to the main store.
    ''' </summary>
    Private Sub LagerEntnahmeKorretur()
        Dim objLager As New Quatero.Lager.Buchen(True)
        objLager.BuchMenge = DifferenzMengeBuchen
        objLager.VerkaufAddieren = True
        If DifferenzMengeBuchen < 0 Then
            objLager.BuchungsArt = Quatero.Lager.Buchen.BuchArt.Abgang
        Else
            objLager.BuchungsArt = Quatero.Lager.Buchen.BuchArt.Abgang
        End If
        objLager.HKZ = HKZ
        objLager.BestellNr = BestellNummer
        objLager.ArtikelID = ArtikelIdent
        ' The target store comes from the global defaults of the article search, not from this
        ' row.
        objLager.Lager = Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Hauptlager
        If DifferenzMengeBuchen < 0 Then
            objLager.Kommission = "Bestellung Korrektur "
        Else
            objLager.Kommission = "Bestellung: " & BestellVorgangsNummer
        End If
        objLager.Buchen(False)
    End Sub


    Public Property EingabeLagerMenge As Double
        Get
            Return UtilDouble.NZ(LagerMenge, 0)
        End Get
        Set(ByVal Value As Double)
            ' Example: with LagerMenge 0 and input 10 the difference is 10. If only 4 are in
            ' stock, the message appears, the difference and the input both become 4, 4 is booked,
            ' LagerMenge becomes 4 and EingabeStueck drops by 4. Lowering from 4 to 1 skips the
            ' stock check, books -3 with the correction text and raises the piece count by 3.
            Dim DifferenzLagerMenge As Double = UtilDouble.NZ(Value, 0) - UtilDouble.NZ(LagerMenge)
            If DifferenzLagerMenge <> 0 Then
                If DifferenzLagerMenge > 0 Then
                    ' This local shadows the LagerMenge property inside the block, so the
                    ' comparison below uses the available stock rather than the row's column.
                    Dim LagerMenge As Double = UtilDouble.NZ(DiverseFunktionen.LagerMengeBerechnen(ArtikelIdent, HKZ, BestellNummer), 0)
                    If UtilDouble.NZ(LagerMenge, 0) < DifferenzLagerMenge Then
                        MsgBox("Es sind nicht genügend Artikel auf Lager. Menge wurde auf die verfügbare Menge geändert")
                        DifferenzLagerMenge = LagerMenge
                        Value = LagerMenge
                    End If

                End If
                If DifferenzLagerMenge <> 0 Then
                    DifferenzMengeBuchen = DifferenzLagerMenge
                End If
                ' LagerMenge is written before the piece count changes because the EingabeStueck
                ' setter calls Speichern, which persists both columns in one Update.
                LagerMenge = UtilDouble.NZ(Value, 0)
                PropertyChanged("EingabeLagerMenge")
                EingabeStueck += UtilDouble.NZ(DifferenzLagerMenge, 0) * (-1)
            End If

        End Set
    End Property

    Public Property EingabeStueck As Double
        Get
            Return UtilDouble.NZ(Stueck, 0)
        End Get
        Set(ByVal Value As Double)
            ' Stueck and Stueck_Bestellt are set to the same value on every edit.
            Stueck = UtilDouble.NZ(Value, 0)
            Stueck_Bestellt = UtilDouble.NZ(Value, 0)
            Speichern()
            PropertyChanged("EingabeStueck")
        End Set
    End Property

    Public Property EingabeEk As Double
        Get
            Return UtilDouble.NZ(Ek, 0)
        End Get
        Set(ByVal Value As Double)
            Ek = UtilDouble.NZ(Value, 0)
            Speichern()
            PropertyChanged("EingabeEk")
        End Set
    End Property

    Public Property EingabeOK As Boolean
        Get
            Return UtilBool.NZ(OK, 0)
        End Get
        Set(ByVal Value As Boolean)
            OK = UtilBool.NZ(Value, 0)
            Speichern()
            PropertyChanged("EingabeOK")
        End Set
    End Property

    Public ReadOnly Property KurzText As String
        Get
            ' The three text columns are joined without any separator.
            Return UtilString.NZ(Text1) & UtilString.NZ(Text2) & UtilString.NZ(Text3)
        End Get
    End Property

    Dim m_IsSichtbar As Boolean = True
    Public Property IsSichtbar As Boolean
        Get
            Return m_IsSichtbar
        End Get
        Set(ByVal value As Boolean)
            m_IsSichtbar = value
            PropertyChanged("IsSichtbar")
        End Set
    End Property

#End Region

#Region "Funktionen"
    Public Sub Löschen()
        ' Delete only marks the row; the Update on the next line sends the deletion to the
        ' database, after which the row's column values can no longer be read.
        Row.Delete()
        objTableAdapter.Update(Row)
        PropertyChanged("Row")
    End Sub

    Public Sub Speichern()
        ' The flag keeps a nested call from starting a second Update while one is running.
        If BeimSpeichern Then
            Exit Sub
        End If
        BeimSpeichern = True
        objTableAdapter.Update(Row)
        BeimSpeichern = False
    End Sub
#End Region
    Dim BestellVorgangsNummer As String = ""
    Dim Art As Vorgabewerte.eArt = Vorgabewerte.eArt.Bestellung
    ''' <summary>
    ''' The adapter is shared with the caller and used for every save and delete. Row is assigned
    ''' again after the base constructor, which raises a second Row notification.
    ''' </summary>
    Public Sub New(ByVal R As Quatero.Bestellwesen.Daten.BestellElementeAuswahl.BestellElementeAuswahlRow, ByRef objTableAdapter As Quatero.Bestellwesen.Daten.BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter, BestellVorgangsNummer As String, Art As Vorgabewerte.eArt)
        MyBase.New(R)
        Me.objTableAdapter = objTableAdapter
        Row = R
        Me.BestellVorgangsNummer = BestellVorgangsNummer
        Me.Art = Art
    End Sub
End Class
