' Holds the XRechnung validation state of a project order. LeitwegID_Fehler caches the LeitwegID
' check result, while XRechnungMeldungen rebuilds a full list of errors and warnings on every
' read. That list covers the LeitwegID, bank account, clerk contact data, ship-to address and
' attached documents. DoPropertyChanged_UpdateZUGFeRDWerte tells bound views to re-read these
' derived values. Option Compare Text makes all string comparisons here case-insensitive.
Option Compare Text
Imports Quatero.Adressierung
Imports Quatero.Basis
Imports Quatero.Basis.clsGlobalForm
Imports Quatero.Artikel.Suchen
Imports Quatero.Projektdaten
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Regieauftrag
Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements IProjektRegieVorgang

#Region "Felder"
#Region "ZUGFeRD"
#End Region
#End Region
#Region "Eigenschaften"
#Region "ZUGFeRD"

    ''' <summary>
    ''' Raises change notifications for the LeitwegID values and the derived checks, then fires
    ''' ZUGFeRDDatenChanged last, so listeners of the event can re-read already updated properties.
    ''' </summary>
    Private Sub DoPropertyChanged_UpdateZUGFeRDWerte()
        PropertyChanged("LeitwegID")
        PropertyChanged("LeitwegID_Fehler")
        PropertyChanged(cXRechnung_LeitwegID_OK)

        PropertyChanged("XRechnungBedingungenErfuellt")
        PropertyChanged("XRechnungMeldungen")
        RaiseEvent ZUGFeRDDatenChanged()
    End Sub

    'XRechnungErzeugen: siehe Partial Class
    Public ReadOnly Property LeitwegID_Fehler As clsPositionFehlerWarnung
        Get
            ' Without XRechnung output no LeitwegID error is reported, even for an empty or
            ' malformed value.
            If XRechnungErzeugen Then
                Dim objFt As clsPositionFehlerWarnung
                objFt = clsZUGFeRD_Tools.CheckLeitwegID(LeitwegID, False)
                ' The cached object is replaced only when the new check differs in number or text,
                ' or when either side is Nothing. An unchanged result therefore keeps returning
                ' the same instance, and a now valid LeitwegID (objFt Nothing) clears the cache.
                If Not (objLeitwegID_Fehler IsNot Nothing AndAlso objFt IsNot Nothing AndAlso objFt.FehlerNr = objLeitwegID_Fehler.FehlerNr) OrElse objFt.Meldungstext <> objLeitwegID_Fehler.Meldungstext Then
                    objLeitwegID_Fehler = objFt
                End If
                Return objLeitwegID_Fehler
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property XRechnungMeldungen As List(Of clsPositionFehlerWarnung)
        Get
            ' The same list instance is cleared and refilled on every read, so callers holding a
            ' reference see the latest messages. Each read also re-runs the checks, including a
            ' database query.
            If objXRechnungMeldungen Is Nothing Then
                objXRechnungMeldungen = New List(Of clsPositionFehlerWarnung)
            Else
                objXRechnungMeldungen.Clear()
            End If

            'LeitwegID
            If LeitwegID = "" Then
                ' An empty LeitwegID gets error 1 directly, and only a non-empty one goes through
                ' CheckLeitwegID.
                objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, 1, "LeitwegID fehlt"))
            Else
                Dim objTmp = clsZUGFeRD_Tools.CheckLeitwegID(LeitwegID, False)
                If objTmp IsNot Nothing Then
                    objXRechnungMeldungen.Add(objTmp)
                End If
            End If

            ' An IDBankverbindung of 0 is treated as no bank account selected.
            If IDBankverbindung = 0 Then objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, 4, "Bankverbindung fehlt"))

            'Sachbearbeiter (im Projektauftrag)
            If Sachbearbeiter = "" Then
                objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, 2, "Sachbearbeiter muß angegeben werden"))
            Else
                If AuswahlSachbearbeiter Is Nothing Then
                    Using daAdr As New Quatero.Basis.DataSets.tblAdressenTableAdapters.AdressenTableAdapter()
                        ' Searches address group 4 for search names starting with the clerk text,
                        ' because "%" is the SQL LIKE wildcard.
                        Dim tab = daAdr.GetDataByGruppe_LikeSuchname(4, Sachbearbeiter & "%")
                        ' Several matches only warn when the company phone is empty, while no
                        ' match always warns.
                        If tab.Rows.Count > 1 Then
                            If Firmendaten.Telefon = "" Then
                                objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, 2, "Sachbearbeiter kann {0} Personal zugeordnet werden".Replace("{0}", "nicht eindeutig einem")))
                            End If
                        ElseIf tab.Rows.Count = 0 Then
                            objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, 2, "Sachbearbeiter kann {0} Personal zugeordnet werden".Replace("{0}", "keinem")))
                        End If
                    End Using
                    ' With no clerk selected, the company phone and eMail are always reported.
                    ' Each is an error when empty, or otherwise a warning that the company value
                    ' will be used.
                    If Firmendaten.Telefon = "" Then
                        objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, 3, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "Telefonnummer")))
                    Else
                        objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, 3, "Telefonnummer der Firmendaten wird verwendet " & Firmendaten.Telefon))
                    End If
                    If Firmendaten.eMail = "" Then
                        objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, 4, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "eMail")))
                    Else
                        objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, 4, "eMail der Firmendaten wird verwendet " & Firmendaten.eMail))
                    End If
                Else
                    ' With a selected clerk, company data is checked only for a contact field the
                    ' clerk lacks. For example, a clerk with a phone but no eMail yields at most
                    ' one eMail message.
                    If AuswahlSachbearbeiter.Telefon = "" Then
                        If Firmendaten.Telefon = "" Then
                            objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, 3, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "Telefonnummer")))
                        Else
                            objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, 3, "Telefonnummer der Firmendaten wird verwendet " & Firmendaten.Telefon))
                        End If
                    End If
                    If AuswahlSachbearbeiter.eMail = "" Then
                        If Firmendaten.eMail = "" Then
                            objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, 4, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "eMail")))
                        Else
                            objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, 4, "eMail der Firmendaten wird verwendet " & Firmendaten.eMail))
                        End If
                    End If
                End If
            End If
            ' A ship-to address, when present, appends its own messages to the same list.
            Dim objShipToAdresse = ZUGFeRD_ShipToAdresse()
            If objShipToAdresse IsNot Nothing Then
                objShipToAdresse.AddToXRechnungenMeldungen(objXRechnungMeldungen)
            End If
            ' Attached documents add their messages only when at least one exists.
            If ZUGFeRD_Dokumente.Count > 0 Then
                ZUGFeRD_Dokumente.AddXRechnungMeldungen(objXRechnungMeldungen)
            End If

            ' Errors and warnings share the list and are told apart by TypArt.
            Return objXRechnungMeldungen
        End Get
    End Property

#End Region
#End Region
End Class
