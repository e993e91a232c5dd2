' Finds this position's Regieverrechnung row among the rows held by the parent position
' collection, reports whether one exists and can delete it. It also converts the quantity between
' the Z_Arbeitswert, LohnMinDirekt and Minuten line types, using the order's
' MinutenProArbeitswert. Regieverrechnung is looked up again on every access, so
' IsRegieverrechnungsPosition always works on the current row. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports System.Data.Common
Imports System.Data.OleDb
Imports System.ServiceModel
Imports Quatero.Artikel.Daten
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.Registry
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Regieauftrag.Datenzugriff

''' <summary>
''' Ein Versuch die UnterPos und die Such-Sachverhalte aus der komplexen Klasse clsAuftragPosition herauszubringen
''' </summary>
Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits clsBaseProjektRegiePosition

#Region "RegieVerrechnung eingestellt"

    ''' <summary>
    ''' Liefert die Regieverrechnung dieser Position
    ''' </summary>
    Public ReadOnly Property Regieverrechnung() As tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungRow
        Get
            Try
                ' With no parent collection or no rows in it, the getter returns Nothing without
                ' filtering.
                If ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.DTRegieVerrechnungen.Count > 0 Then
                    ' A row matches only if it is neither Deleted nor Detached and its
                    ' AuftragStatus, SonstKey and LfdZaehler equal this position's
                    ' AuftragStatusFürUnterpos, SonstKey and LfdZaehler. Any exception here,
                    ' including a failed cast of DTRegieVerrechnungen, ends in the empty Catch and
                    ' yields Nothing.
                    Dim aFiltrat = (From aDataRow As tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungRow In CType(ParentPositionCollection.DTRegieVerrechnungen, tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungDataTable).Rows
                                    Where aDataRow.RowState <> DataRowState.Deleted AndAlso aDataRow.RowState <> DataRowState.Detached AndAlso
                                      aDataRow.AuftragStatus = AuftragStatusFürUnterpos AndAlso
                                      aDataRow.SonstKey = SonstKey AndAlso
                                      LfdZaehler = aDataRow.LfdZaehler).ToList

                    If aFiltrat.Count > 0 Then
                        ' If several rows match, the first in table order is returned.
                        Return aFiltrat.First
                    End If
                    Return Nothing
                End If
            Catch ex As Exception

            End Try
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Setting True has no effect. Only False removes an existing row.
    ''' </summary>
    Public Property IsRegieverrechnungsPosition() As Boolean
        Get
            Return Regieverrechnung IsNot Nothing

        End Get
        Set(ByVal value As Boolean)
            If value = False AndAlso
              Regieverrechnung IsNot Nothing Then
                ' Once deleted, the row is in the Deleted state (or detached, if it was newly
                ' added), so the filter skips it and the getter returns False afterwards.
                Regieverrechnung.Delete()
                PropertyChanged("IsRegieverrechnungsPosition")

            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Hier darf jetzt TypAuftragPositionsarten verändert werden
    ''' </summary>
    Public Sub PositionZeilentypAendern(ByVal QuellTyp As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten, ByVal Zieltyp As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)

        ' Without a positive ratio, the position stays unchanged. This also keeps the divisions
        ' below from using zero.
        If Me.Projektauftrag.MinutenProArbeitswert <= 0 Then
            ' Eine Konvertierung ist isoliert nicht möglich.
            Exit Sub
        End If
        ' Any source and target pair not handled below leaves the position untouched.
        Select Case QuellTyp

            Case evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert

                Select Case Zieltyp
                    Case evrovanProjektauftrag.AuftragPositionsarten.LohnMinDirekt
                        ' Example: Menge 3 at 5 minutes per work value gives LohnMinutenDirekt 15,
                        ' and Menge is reset to 1.
                        LohnMinutenDirekt = Me.Menge * Me.Projektauftrag.MinutenProArbeitswert
                        Menge = 1.0R
                    Case evrovanProjektauftrag.AuftragPositionsarten.Minuten
                        ' Example: Menge 3 at 5 minutes per work value gives 3 * 5 / 60 = 0.25.
                        Menge = Me.Menge * Me.Projektauftrag.MinutenProArbeitswert / 60

                End Select


            Case evrovanProjektauftrag.AuftragPositionsarten.LohnMinDirekt

                Select Case Zieltyp
                    Case evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert

                        ' If Lohnminuten is not positive, nothing changes and LohnMinutenDirekt is
                        ' kept.
                        If Me.Lohnminuten > 0 Then
                            ' Example: Menge 2, Lohnminuten 15 and a ratio of 5 give Menge 6. The
                            ' direct minutes are then cleared.
                            Me.Menge = Me.Menge * Me.Lohnminuten / Me.Projektauftrag.MinutenProArbeitswert
                            Me.LohnMinutenDirekt = 0.0R
                        End If

                End Select

            Case evrovanProjektauftrag.AuftragPositionsarten.Minuten

                Select Case Zieltyp
                    Case evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert

                        ' This is the inverse of the conversion to Minuten. Example: 0.25 * 60 / 5
                        ' gives Menge 3.
                        Me.Menge = Me.Menge * 60 / Me.Projektauftrag.MinutenProArbeitswert

                End Select


        End Select


    End Sub

    ''' <summary>
    ''' Numbering starts at 1, so the default value 0 matches no named member.
    ''' </summary>
    Public Enum TypPositionLohnEPAenderung
        AnzahlLohnminAendernPreisProMinGleich = 1
        PreisProMinAendernAnzahlLohnminGleich = 2
    End Enum

    Public Enum TypPositionMaterialEPAenderung
        EKAendernVkGleich = 1
        VerkaufAendernEKAendern = 2

        MultiAendernVkGleich = 3
        PreisProMinAendernAnzahlLohnminGleich = 4
        AnzahlLohnminAendernPreisProMinGleich = 5
    End Enum

    Public Enum TypPositionVerkaufAenderung
        EKAendernVkGleich = 1
        VerkaufAendernEKAendern = 2

        MultiAendernVkGleich = 3
        PreisProMinAendernAnzahlLohnminGleich = 4
        AnzahlLohnminAendernPreisProMinGleich = 5
    End Enum

End Class
