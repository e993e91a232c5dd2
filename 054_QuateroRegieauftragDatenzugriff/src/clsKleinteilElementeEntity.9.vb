' Manages the extra value rows ("SonstDaten") of a small-parts element position. The SonstDaten
' property lazily builds a cached collection of this position's rows from the parent collection's
' shared table, sorted by LfdNr. AddSonstDaten writes each new row either to a private temporary
' table or to that shared table, and also appends it to the cached collection. CopySonstDaten
' replays one entity's rows onto another through AddSonstDaten. The capability overrides report
' price per labour minute, subpositions and external services as unsupported.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Imports Quatero.Basis.WPF
Imports Quatero.Basis.DataSets
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteilElemente_SonstDaten
Imports Quatero.Regieauftrag.Datenzugriff.tblKT_Positionen_DateiLinks
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_Positionen_CU
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_Positionen_HL

Partial Public Class clsKleinteilElementeEntity
    Inherits clsBaseProjektRegiePosition
    Implements INotifyPropertyChanged, IEvrovanEingabeschemaToModel, IPositionDateilinkverarbeitung


    Public ReadOnly Property SonstDaten As ObservableCollection(Of KleinteilElemente_SonstDatenRow)
        Get
            ' The collection is filled only on the first read; if ParentPositionCollection is
            ' Nothing then, it stays empty and cached, and a parent set later is not read.
            If objSonstDaten Is Nothing Then
                objSonstDaten = New ObservableCollection(Of KleinteilElemente_SonstDatenRow)
                If (ParentPositionCollection IsNot Nothing) Then
                    'Sonstdaten dieser Position aus der verwendeten Collection lesen
                    Dim SonstDatenListe = (From s In ParentPositionCollection.PosSonstDatenTable
                                           Where (s.LfdZaehler = Me.Zähler)
                                           Select s
                                            Order By s.LfdNr).ToList

                    For Each objRow In SonstDatenListe
                        objSonstDaten.Add(objRow)
                    Next
                End If
            End If
            Return objSonstDaten
        End Get
    End Property

    Public Overrides Sub AddSonstDaten(WertID As Integer, Wert As String)
        ' A position without a parent collection, or with Zähler 0, stores its rows in a temporary
        ' table of its own instead of the shared one.
        If ParentPositionCollection Is Nothing OrElse Me.Zähler = 0 Then
            If objTmpSonstDatenTable Is Nothing Then objTmpSonstDatenTable = New KleinteilElemente_SonstDatenDataTable
            ' The next LfdNr is one above the highest LfdNr among all rows in the table that have
            ' this WertID: with LfdNr 1 and 3 present the new row gets 4, and with none it gets 1.
            Dim newList = (From s In objTmpSonstDatenTable
                           Where s.WertID = WertID
                           Select s
                            Order By s.LfdNr).ToList
            If newList.Count > 0 Then
                ' CShort throws an overflow exception if the incremented number exceeds the Short
                ' range.
                Me.SonstDaten.Add(objTmpSonstDatenTable.AddKleinteilElemente_SonstDatenRow(Me.AuftragNr, Me.Zähler, CShort(newList.LastOrDefault.LfdNr + 1), WertID, Wert))
            Else
                Me.SonstDaten.Add(objTmpSonstDatenTable.AddKleinteilElemente_SonstDatenRow(Me.AuftragNr, Me.Zähler, 1, WertID, Wert))
            End If
        Else
            Dim newList = (From s In ParentPositionCollection.PosSonstDatenTable
                           Where s.WertID = WertID
                           Select s
                            Order By s.LfdNr).ToList
            If newList.Count > 0 Then
                Me.SonstDaten.Add(ParentPositionCollection.PosSonstDatenTable.AddKleinteilElemente_SonstDatenRow(Me.AuftragNr, Me.Zähler, CShort(newList.LastOrDefault.LfdNr + 1), WertID, Wert))
            Else
                Me.SonstDaten.Add(ParentPositionCollection.PosSonstDatenTable.AddKleinteilElemente_SonstDatenRow(Me.AuftragNr, Me.Zähler, 1, WertID, Wert))
            End If
        End If

    End Sub

    Public Shared Sub CopySonstDaten(objQuell As clsKleinteilElementeEntity, objZiel As clsKleinteilElementeEntity)
        ' Copying a position onto itself would add to SonstDaten while the loop below is
        ' enumerating that same collection.
        If (objQuell.Equals(objZiel)) Then Exit Sub
        If objQuell.SonstDaten.Count > 0 Then
            For Each objDaten In objQuell.SonstDaten
                objZiel.AddSonstDaten(objDaten.WertID, objDaten.Wert)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Kleinteil elements support none of these three optional features.
    ''' </summary>
    Public Overrides Function UnterstütztPreisProLohnminute() As Boolean
        Return False
    End Function

    Public Overrides Function UnterstütztUnterpositionen() As Boolean
        Return False
    End Function

    Public Overrides Function UnterstütztFremdleistung() As Boolean
        Return False
    End Function

End Class
