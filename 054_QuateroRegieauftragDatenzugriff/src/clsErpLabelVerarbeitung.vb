Option Compare Text

Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank


''' <summary>
''' Takes the heating-label header and detail rows and writes them into Regieauftrag: its own
''' label fields, existing positions and newly created positions.
''' </summary>
Public Class clsErPLabelVerarbeitung
    Inherits Quatero.ProjektRegieauftrag.Basis.clsErPLabelVerarbeitung

    Public Property Regieauftrag As clsRegieauftrag

    ''' <summary>
    ''' Returns the text between the literal "&lt;Tag&gt;" and "&lt;/Tag&gt;", so a tag that
    ''' carries attributes is not matched.
    ''' </summary>
    Private Shared Function GetXMLElement(ByRef XMLString As String, ByVal Tag As String) As String
        Return UtilString.CutBetweenChar(XMLString, "<" & Tag & ">", "</" & Tag & ">")
    End Function

    Public Overrides Sub ErPDatenInVorgangUebernehmen(ByVal DTHLKopf As Basis.DataSets.tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable, ByVal DTHLDetails As Basis.DataSets.tblHeizungslabel_Details.Heizungslabel_DetailsDataTable)
        Dim drHL As Basis.DataSets.tblHeizungslabel_Kopf.Heizungslabel_KopfRow

        ' DTHLKopf must hold at least one row. Only the first header row is used, and its
        ' VorgangNr selects the order to load.
        drHL = DTHLKopf.Rows(0)
        ' The constructor may receive Nothing, in which case a fresh order object is created
        ' here.
        If Me.Regieauftrag Is Nothing Then
            Me.Regieauftrag = New clsRegieauftrag
        End If

        Me.Regieauftrag.setAuftragDaten(drHL.VorgangNr)

        Dim drDetails As Basis.DataSets.tblHeizungslabel_Details.Heizungslabel_DetailsRow

        Dim posCollection As clsKleinteilElementeCollection = Me.Regieauftrag.Positionen

        Dim objKleinteilElemente As clsKleinteilElementeEntity

        With Me.Regieauftrag.Heatinglabel
            .Anlagenfunktion = drHL.Anlagenfunktion
            .Anlagentyp = drHL.Anlagentyp
            .Einbausituation = drHL.Einbausituation
            .Lastprofil = drHL.Lastprofil
            .LieferantVerbundanlage = drHL.LieferantVerbundAnlage
            .Solarverwendung = drHL.Solarverwendung
        End With
        ' The header label is saved before any position is touched, so it persists even if a
        ' detail row fails later.
        Me.Regieauftrag.SaveChangesHeatinglabel()

        ' Both lists are set up before the loop, which fills them through
        ' AddAnzupassenderArtikel and AddAngelegtePosition.
        InitAnzupassendeArtikel()
        InitAngelegtePositionen()

        For Each drDetails In DTHLDetails.Rows

            If drDetails.PosReferenznummer <> "" Then      'bestehende aufträge ändern, referenzen sind da: Produktnummer, Kurztext, lieferantenID

                ' The reference is the key into the position collection. A row whose reference
                ' matches no position is skipped without notice.
                objKleinteilElemente = posCollection(drDetails.PosReferenznummer)

                If objKleinteilElemente IsNot Nothing Then
                    ' Only main positions receive the label fields. Rows with a sub-position
                    ' reference change nothing.
                    If drDetails.UnterPosReferenznummer = "" Then 'Hauptposition -> die HL-Felder werden übernommen

                        With objKleinteilElemente.Heatinglabel
                            .GTIN = drDetails.GTIN
                            .HeizungslabelRelevant = True
                            .Produktnummer = drDetails.Produktnummer
                            .Produkttyp = drDetails.Produkttyp
                            .LieferantenID = drDetails.LieferantenID
                        End With
                        ' The label is saved first and then compared with the article data.
                        ' Articles that differ are collected for adjustment.
                        objKleinteilElemente.SaveChangesHeatingLabel()

                        If objKleinteilElemente.Heatinglabel.ArtikelHLDatenUnterschiedlich(objKleinteilElemente.HKZ, objKleinteilElemente.BestellNummer) Then

                            AddAnzupassenderArtikel(objKleinteilElemente.HKZ, objKleinteilElemente.BestellNummer, objKleinteilElemente.Heatinglabel)
                        End If
                    Else 'Unterpositon -> noch keine UnterElemente vorhanden!

                    End If
                End If


            Else   'neuen Auftrag anlegen, falls eine neue Position dabei ist -> Es kommen alle Infos IMMER aus dem Heizungslabel!
                ' A new position is created and added to the collection before any field is
                ' set, because the article lookup below goes through ParentPositionCollection.
                objKleinteilElemente = New clsKleinteilElementeEntity(posCollection, Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Pos, True)
                posCollection.Add(objKleinteilElemente)

                With objKleinteilElemente.Heatinglabel
                    .GTIN = drDetails.GTIN
                    .HeizungslabelRelevant = True
                    .Produktnummer = drDetails.Produktnummer
                    .Produkttyp = drDetails.Produkttyp
                    .LieferantenID = drDetails.LieferantenID
                End With

                Dim foundItems As System.Data.DataTable

                Dim colPos As Collection = Nothing
                Dim colFound As Collection = Nothing

                'suche nach GTIN nur in AWS-Datenbank über Arikel, nur wenn noch keine Auftragsposition existiert!
                If drDetails.GTIN <> "" Then
                    ' Single quotes are doubled so the value stays inside the SQL string
                    ' literal.
                    foundItems = SqlConnect.OpenDataset("SELECT HKZ,BestellNr FROM Artikel WHERE EuroArtikelNr='" & Replace(drDetails.GTIN, "'", "''") & "'") _
                                    .Tables(0)
                    ' If the GTIN finds no article, the lookup falls back to supplier plus
                    ' product number, the same as for rows without a GTIN.
                    If foundItems.Rows.Count = 0 Then 'wenn keine gefunden gibts noch die Artikel_HL -> ! Diese Funktionalität ist sehr sehr fraglich
                        foundItems = SqlConnect.OpenDataset("SELECT * FROM Artikel_HeatingLabel WHERE (LieferantID='" & Replace(drDetails.LieferantenID, "'", "''") & "' AND ProduktNummer='" & Replace(drDetails.Produktnummer, "'", "''") & "')") _
                                .Tables(0)
                    End If
                Else
                    foundItems = SqlConnect.OpenDataset("SELECT * FROM Artikel_HeatingLabel WHERE (LieferantID='" & Replace(drDetails.LieferantenID, "'", "''") & "' AND ProduktNummer='" & Replace(drDetails.Produktnummer, "'", "''") & "')") _
                                .Tables(0)
                End If


                ' Both queries must return HKZ and BestellNr columns, otherwise Item throws.
                ' When several rows match, only the first is used.
                If foundItems.Rows.Count > 0 Then 'Artikel existiert bereits. 'Es wird blind der erste genommen!  können ja keine daten aus dem heizungslabel geliefert werden
                    objKleinteilElemente.HKZ = foundItems.Rows(0).Item("HKZ").ToString()
                    objKleinteilElemente.BestellNummer = foundItems.Rows(0).Item("BestellNr").ToString()
                    objKleinteilElemente.ReadFromArtikel(objKleinteilElemente.ParentPositionCollection.ArtikelBestellNrSuchen(objKleinteilElemente.HKZ, objKleinteilElemente.BestellNummer, True, False, colPos), colPos, True, True)
                Else  'hier wird nicht gespeichert -> machen wir das später wennsie gespeicgert worden ist: errorHandling
                    '&Kurztext aus dem Heizungslabel versuchen zu übernehmen wenn er in die Kurztextfelder passt oder der Langtext wenn er unverändert bleibt.
                    Dim strKurztext As String = drDetails.Kurztext

                    strKurztext = FlattenString(strKurztext, 40, vbCrLf, ",.;:-?!")
                    ' Each call takes the next line of strKurztext. Text still left after
                    ' three lines did not fit, so the whole Kurztext goes into Langtext.
                    objKleinteilElemente.Kurz1 = CutBeforeChar(strKurztext, vbCrLf, "l")
                    objKleinteilElemente.Kurz2 = CutBeforeChar(strKurztext, vbCrLf, "l")
                    objKleinteilElemente.Kurz3 = CutBeforeChar(strKurztext, vbCrLf, "l")
                    If strKurztext <> "" Then
                        objKleinteilElemente.Langtext = drDetails.Kurztext
                    End If
                End If

                ' The order is position, then the list of created positions, then the
                ' collection. The collection is saved once per new row.
                objKleinteilElemente.SaveChanges()            'erstmal die Werte aus dem Artikel schreiben? normal nur für eine neue Position!
                AddAngelegtePosition(objKleinteilElemente)    'die neue Position wird in die Liste der angelegten Positionen gesetzt

                posCollection.SaveChanges()     'die neue Position wird in die Liste der Kleinteile gesetzt
            End If
        Next

    End Sub

    Public Sub New(ByVal RA As clsRegieauftrag)
        Me.Regieauftrag = RA
    End Sub
End Class
