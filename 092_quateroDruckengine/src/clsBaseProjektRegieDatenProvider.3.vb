' Holds the print settings of a project or Regie document for a List & Label data provider:
' tax-note flags and texts, discount and payment terms, staff names with their phone numbers, and
' switches that hide texts. Several setters cascade. Setting MWSTArt to the §13 type turns on the
' §13 flag, which loads its note text from the defaults, and setting a staff name looks up that
' person's phone. Due dates are worked out from DruckDatum each time they are read.
' AddDesignerFunctions must run before RemoveDesignerFunctions, and StartAusgabe resets per-run
' state before output.
Option Compare Text
Option Explicit On

Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Basis
Imports Quatero.Docbox.Allgemein
Imports Quatero.ProjektRegieauftrag.Basis
Imports combit.ListLabel25

Partial Public MustInherit Class clsBaseProjektRegieDatenProvider
    Inherits clsBaseLLDatenProvider
    Implements IVorgangBuchungsdaten

    ''' <summary>
    ''' Vor.Anschrift wird mit Telefon, Fax, E-Mail unten auf der Seite ergänzt
    ''' </summary>
    ''' <remarks>Parameter AnschriftDrucken aktiv setzen, wenn der Adressblock an der DIN-Fensterposition auch genug Platz für die Wiederholung bietet.
    ''' Bei langen Adressblöcken ist entweder der Platz knapp oder es gibt Rückumbrüche aus dem _RechnAdress-Feld</remarks>
    Public Property AnschriftDrucken As Boolean
    Public Property Paragraph35aText As String

    ''' <summary>
    ''' The getter hides the stored flag for the Z_Abschnitt and Z_Tit statuses, so those documents
    ''' never report a §35a invoice.
    ''' </summary>
    Public Property Paragraph35aRechnung() As Boolean
        Get
            Return blnParagraph35aRechnung And VorgangStatus <> Z_Abschnitt And VorgangStatus <> Z_Tit
        End Get
        Set(ByVal value As Boolean)
            blnParagraph35aRechnung = value
            ' The note text is loaded only when the flag is set to True; setting False keeps the
            ' old text. A missing default becomes a single space.
            If value = True Then
                Paragraph35aText = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("§35aText", " ")
            End If
        End Set
    End Property

    Public Property Paragraph13Text As String
    Public Property Paragraph13Rechnung() As Boolean
        Get
            ' The same status rule applies as for §35a, so Z_Abschnitt and Z_Tit documents never
            ' show the §13b note.
            Return blnParagraph13Rechnung And VorgangStatus <> Z_Abschnitt And VorgangStatus <> Z_Tit
        End Get
        Set(ByVal value As Boolean)
            blnParagraph13Rechnung = value
            If value = True Then
                Paragraph13Text = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("§13Text", "Steuerschuldnerschaft des Leistungsempfängers nach § 13b UStG.")
            End If
        End Set
    End Property
    Public Overridable Property AusgabeAlsBlankett As Boolean
    Public Property Projektbezeichnung As String
    Public Property MWSTArt() As Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypMWSTArt
        Get
            Return intMWSTArt
        End Get
        Set(ByVal value As Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypMWSTArt)
            intMWSTArt = value
            ' This only switches the §13 flag on. Changing MWSTArt to another type later does not
            ' clear it.
            If value = Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypMWSTArt.RechnungParagraph13 Then
                Paragraph13Rechnung = True
            End If
        End Set
    End Property
    Public Property AuftragBemerkung As String
    Public Property MWSTSatzVoll As Double
    Public Property MWSTSatzHalb As Double
    Public Property SkontozielZuMonatsende As Boolean
    Public Property Skontoziel As Integer
    ''' <summary>
    ''' When SkontozielZuMonatsende is set, the days count from the month end that GetMonatsende
    ''' returns; otherwise they count from DruckDatum. For example, with DruckDatum 10 March and
    ''' Skontoziel 14, a month end of 31 March gives 14 April, and the plain rule gives 24 March.
    ''' </summary>
    Public Function SkontoZielDatum() As Date
        If SkontozielZuMonatsende = True Then
            Return DateAdd(Microsoft.VisualBasic.DateInterval.Day, Skontoziel, Quatero.Basis.Datentypen.UtilDate.GetMonatsende(DruckDatum))
        Else
            Return DateAdd(Microsoft.VisualBasic.DateInterval.Day, Skontoziel, DruckDatum)
        End If
    End Function
    Public Property ZahlzielZuMonatsende As Boolean
    Public Property Zahlungsziel As Integer
    ''' <summary>
    ''' This uses the same month-end rule as SkontoZielDatum, applied to Zahlungsziel and
    ''' ZahlzielZuMonatsende.
    ''' </summary>
    Public Function ZahlungszielDatum() As Date
        If ZahlzielZuMonatsende = True Then
            Return DateAdd(Microsoft.VisualBasic.DateInterval.Day, Zahlungsziel, Quatero.Basis.Datentypen.UtilDate.GetMonatsende(DruckDatum))
        Else
            Return DateAdd(Microsoft.VisualBasic.DateInterval.Day, Zahlungsziel, DruckDatum)
        End If
    End Function
    Public Property SkontoSatz As Double
    Public Property SkontoBetrag As Double
    Public Property SkontoEndBetrag As Double
    Public Property LeistungsDatum As Date
    Public Property LieferDatum As Date
    Public Property VortextUnterdrücken As Boolean
    Public Property ZahltextUnterdrücken As Boolean
    Public Property SchlußtextUnterdrücken As Boolean
    Public Property Verkäufer() As String
        Get
            Return strVerkäufer
        End Get
        Set(ByVal value As String)
            strVerkäufer = value
            ' An empty name clears the phone without a query. Because Option Compare Text is on,
            ' this comparison ignores case.
            If strVerkäufer = "" Then
                VerkäuferTelefon = ""
            Else
                ' The phone is read from Adressen for the row with this Suchname and Gruppe 4.
                ' Single quotes are doubled so the name stays inside the SQL string literal.
                VerkäuferTelefon = Quatero.Basis.Datenbank.SqlConnect.DLookUp("Telefon", "Adressen", "Suchname='" & strVerkäufer.Replace("'", "''") & "' AND Gruppe=4")
            End If
        End Set
    End Property
    Public Property Bauleiter() As String
        Get
            Return strBauleiter
        End Get
        Set(ByVal value As String)
            strBauleiter = value
            If strBauleiter = "" Then
                BauleiterTelefon = ""
            Else
                ' This is the same lookup as for Verkäufer, used for the site manager's phone.
                BauleiterTelefon = Quatero.Basis.Datenbank.SqlConnect.DLookUp("Telefon", "Adressen", "Suchname='" & strBauleiter.Replace("'", "''") & "' AND Gruppe=4")
            End If
        End Set
    End Property
    Public Property VerkäuferTelefon As String
    Public Property BauleiterTelefon As String
    Public Property Gewerk As String
    Public Property Sachbearbeiter() As String
        Get
            Return strSachbearbeiter
        End Get
        Set(ByVal value As String)
            strSachbearbeiter = value
            If strSachbearbeiter = "" Then
                SachbearbeiterTelefon = ""
            Else
                ' This is the same lookup again, for the clerk's phone.
                SachbearbeiterTelefon = Quatero.Basis.Datenbank.SqlConnect.DLookUp("Telefon", "Adressen", "Suchname='" & strSachbearbeiter.Replace("'", "''") & "' AND Gruppe=4")
            End If
        End Set
    End Property
    Public Property SachbearbeiterTelefon As String
    Public Property Konto As String
    Public Property Gegenkonto As String
    Public Property Kostenstelle As String
    Public Property Druckwährung As String

    Public Property AnlageDatum As Date
    Public Property Abgabetermin As Date
    Public Property DokumentTitel As String
    Public Property Vortext As String
    Public Property Schlußtext As String
    Public Property Zahltext As String
    Public Property Rabatt As Double
    ''' <summary>
    ''' The base run start goes first. Then the end-amount flag is cleared so the total can be
    ''' printed again in this run, and the blank-line setting is restored from its saved value.
    ''' </summary>
    Public Overrides Sub StartAusgabe()
        MyBase.StartAusgabe()
        m_blnEndbetragAusgegeben = False
        LeerzeilenZwischenPositionen = LeerzeilenZwischenPosMerker
    End Sub

    Public ReadOnly Property ABLfdNr() As Integer
        Get
            ' The running number is returned only for Z_StundenLohn documents; every other status
            ' gets 0.
            If VorgangStatus = Z_StundenLohn Then
                Return intABLfdNr
            Else
                Return 0
            End If
        End Get
    End Property
    Public Property LeereSeite As Boolean
        Get
            Return m_blnLeereSeite
        End Get
        Set(value As Boolean)
            m_blnLeereSeite = value
            ' The value is also passed on to the current data receiver, if there is one. Any error
            ' there is swallowed, so the stored flag still holds.
            Try
                If Not IsNothing(AktDatenEmpfänger) Then
                    AktDatenEmpfänger.LeereSeite = value
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' This registers the designer function AdrTelefonKontakt in the quatero group with exactly
    ''' three parameters: an address number, a number, and the name of the wanted value. It returns
    ''' a string.
    ''' </summary>
    Private Sub AddAdrTelefonDetailsFunc()
        objAdrTelefonDetails = New combit.ListLabel25.DesignerFunction()
        With objAdrTelefonDetails
            .MinimalParameters = 3
            .MaximumParameters = 3
            .FunctionName = "AdrTelefonKontakt"
            .GroupName = "quatero"
            .ResultType = combit.ListLabel25.LlParamType.[String]
            .Parameter1.Description = "Nr der Adresse von der gelesen werden soll (Adresse1 = 1, ...)"
            .Parameter1.Type = combit.ListLabel25.LlParamType.Numeric
            .Parameter2.Description = "Nr"
            .Parameter2.Type = combit.ListLabel25.LlParamType.Numeric
            .Parameter3.Description = "gewünschter Wert (Bezeichnung, Telefon, Typ)"
            .Parameter3.Type = combit.ListLabel25.LlParamType.[String]
        End With
        objLL.DesignerFunctions.Add(objAdrTelefonDetails)
    End Sub
    Public Overrides Sub AddDesignerFunctions()
        ' These flags are set before the base call so that the base method registers the fittings,
        ' measurement and contract functions too.
        AusstattungVonBisFuncAnzeigen = True
        AusstattungFuncAnzeigen = True
        MesswertFuncAnzeigen = True
        AnlageVertragsdatenFuncAnzeigen = True
        MyBase.AddDesignerFunctions()
        Me.AddAdrTelefonDetailsFunc()
    End Sub
    Public Overrides Sub RemoveDesignerFunctions()
        MyBase.RemoveDesignerFunctions()
        ' objAdrTelefonDetails must have been created by AddDesignerFunctions before this point.
        ' The other function objects are only dereferenced here, not disposed.
        Me.objAdrTelefonDetails.Dispose()
        Me.objAusstattung = Nothing
        Me.objAusstattungVonBis = Nothing
        Me.objMesswert = Nothing
        Me.objAdrTelefonDetails = Nothing
    End Sub

End Class
