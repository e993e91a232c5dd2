' Deletes single debtor bookings and finds the credit note or invoice a booking was settled
' against. Löschen decides by account type: invoice-type bookings remove the whole invoice through
' DebitorBase, credit-note and security bookings may first ask the user, and the rest are logged
' and deleted by ID. The lookups read DebiVerw_VerbuchteGutschriften, and the shared helpers build
' temporary instances.
Imports Quatero.Debitoren.DebiConnect

''' <summary>
''' Debitoren Buchungen
''' </summary>
Public Class DebitorBuchung
    Inherits Debitoren.Allgemein.DebitorBuchungBase

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Create a new instance of DebitorBuchung for DataBinding
    ''' </summary>
    Public Sub New(ByVal ID As Long)
        ' Only the ID is set; the other fields keep their defaults until Nachlesen fills them, as
        ' the shared Löschen does.
        m_ID = ID
    End Sub

    ''' <summary>
    ''' Debitor Buchung löschen
    ''' </summary>
    ''' <remarks>
    ''' Bei BuchungsTyp RechBuchung, wird die Rechnung gelöscht;
    ''' In diesem Fall auch den Reverse Buchungseinträge löschen.
    ''' </remarks>
    Public Sub Löschen(ByVal MitMeldungen As Boolean, Optional ByVal RechnungLöschenBeiRechBuchung As Boolean = True)
        ' For Abschlag- and Schlussrechnung bookings on a split invoice the flag is forced off, so
        ' only this booking row is deleted.
        If (m_KontoEvrovan = Allgemein.DebitorEvrovanKonto.Abschlagrechnung Or m_KontoEvrovan = Allgemein.DebitorEvrovanKonto.Schlussrechnung) AndAlso Debitor.IsSplittRechnung(m_RechNr) = True Then : RechnungLöschenBeiRechBuchung = False : End If
        If (m_KontoEvrovan = Allgemein.DebitorEvrovanKonto.Abschlagrechnung Or m_KontoEvrovan = Allgemein.DebitorEvrovanKonto.Schlussrechnung Or m_KontoEvrovan = Allgemein.DebitorEvrovanKonto.ZahlungAusfall) AndAlso RechnungLöschenBeiRechBuchung Then
            ' On this path neither the ProgLog entry nor the DELETE below runs.
            Debitoren.Allgemein.DebitorBase.Löschen(m_RechNr)
        Else
            If MitMeldungen Then
                If (m_KontoEvrovan = Allgemein.DebitorEvrovanKonto.Gutschrift OrElse m_KontoEvrovan = Allgemein.DebitorEvrovanKonto.Gutschriftverbuchung) Then
                    ' Yes settles the credit note and keeps the row, Cancel keeps everything, and
                    ' any other answer falls through to the plain row delete.
                    Select Case Basis.Forms.EvrovanMsgBox.Show("Sie beabsichtigen eine Gutschriftbuchung zu löschen.", Basis.Forms.EvrovanMsgBoxStyle.PictureExclamation + Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Gutschrift ausbuchen", "Buchung löschen")
                        Case Basis.Forms.EvrovanMsgBoxResult.EvrovanCancel
                            Exit Sub
                        Case Basis.Forms.EvrovanMsgBoxResult.EvrovanYes
                            If m_KontoEvrovan = Allgemein.DebitorEvrovanKonto.Gutschriftverbuchung Then
                                ' Arguments go invoice first, then credit note: for a
                                ' Gutschriftverbuchung m_RechNr is the invoice, for a Gutschrift
                                ' it is the credit note. Math.Abs lets a booking of -150 match
                                ' 150.
                                DebiConnect.Debitoren_GutschriftAusbuchen(m_RechNr, GetVerbuchteGutschrift.RechNr, Math.Abs(m_Betrag))
                            Else
                                DebiConnect.Debitoren_GutschriftAusbuchen(GetVerbuchteRechnung.RechNr, m_RechNr, Math.Abs(m_Betrag))
                            End If
                            Exit Sub
                    End Select
                ElseIf (m_KontoEvrovan = Allgemein.DebitorEvrovanKonto.Sicherheit OrElse m_KontoEvrovan = Allgemein.DebitorEvrovanKonto.Gewährleistung) AndAlso m_Betrag > 0 Then
                    ' Only positive amounts prompt; Yes books the security out and then still
                    ' deletes the row, any other answer keeps it.
                    Select Case Basis.Forms.EvrovanMsgBox.Show("Sie beabsichtigen eine Sicherheitsbuchung zu löschen.", Basis.Forms.EvrovanMsgBoxStyle.PictureExclamation + Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Sicherheit ausbuchen", "Abbrechen")
                        Case Basis.Forms.EvrovanMsgBoxResult.EvrovanYes
                            Debitor.SicherheitAusbuchen(m_RechNr)
                        Case Else
                            Exit Sub
                    End Select
                End If
            End If
            ' The log entry is written before the DELETE, so it exists even if the delete fails.
            Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Debitorenverwaltung, "Debitor Buchung gelöscht: " & m_RechNr & ", " & m_KontoEvrovan.ToString & ", " & m_Betrag, Basis.ProgLog.Wichtigkeit.unkritisch)
            Dim Com As New SqlClient.SqlCommand
            Com.Connection = SqlConnector.GetSqlCon()
            Com.Parameters.AddWithValue("@ID", m_ID)
            Com.CommandText = "DELETE FROM DebiVerw_Buchungen WHERE ID=@ID"
            Com.ExecuteNonQuery()
        End If
    End Sub

    'VerbuchteGutschrift
    ''' <summary>
    ''' Zugeordnete Gutschrift zu Buchung
    ''' </summary>
    ''' <remarks>Gutschrift nach der die Buchung verbucht wurde</remarks>
    Public Function GetVerbuchteGutschrift() As Debitor
        Try
            ' Quotes in the number are doubled for the SQL literal, and the amount is matched as
            ' its absolute value written through ReplaceKomma; on any error an error box is shown
            ' and Nothing returned.
            Dim GsNr As String = SqlConnector.DLookUp("GsNr", "DebiVerw_VerbuchteGutschriften", "RechNr='" & Replace(m_RechNr, "'", "''") & "' AND Betrag=" & Basis.Datentypen.UtilString.ReplaceKomma(Math.Abs(m_Betrag)))
            Return New Debitor(GsNr)
        Catch ex As Exception
            Basis.Forms.EvrovanErrorBox.Show("DebitorBuchung", "GetVerbuchteGutschrift", ex.Message)
            Return Nothing
        End Try
    End Function

    'VerbuchteRechnung
    ''' <summary>
    ''' Zugeordnete Rechnung zu Buchung
    ''' </summary>
    ''' <remarks>Rechnung nach der die Buchung verbucht wurde</remarks>
    Public Function GetVerbuchteRechnung() As Debitor
        Try
            ' Here m_RechNr holds the credit-note number and is matched against GsNr.
            Dim RechNr As String = SqlConnector.DLookUp("RechNr", "DebiVerw_VerbuchteGutschriften", "GsNr='" & Replace(m_RechNr, "'", "''") & "' AND Betrag=" & Basis.Datentypen.UtilString.ReplaceKomma(Math.Abs(m_Betrag)))
            Return New Debitor(RechNr)
        Catch ex As Exception
            Basis.Forms.EvrovanErrorBox.Show("DebitorBuchung", "GetVerbuchteRechnung", ex.Message)
            Return Nothing
        End Try
    End Function

    Public Shared Sub Löschen(ByVal ID As Long, ByVal MitMeldungen As Boolean)
        Dim Bu As New DebitorBuchung(ID)
        ' Nachlesen loads the fields Löschen decides by; deleting the invoice is always allowed
        ' here.
        Bu.Nachlesen()
        Bu.Löschen(MitMeldungen, True)
    End Sub

    Public Shared Function GetVerbuchteGutschrift(ByVal RechNr As String, ByVal Betrag As Double) As Debitor
        Dim Bu As New DebitorBuchung()
        Bu.RechNr = RechNr
        Bu.Betrag = Betrag
        Return Bu.GetVerbuchteGutschrift()
    End Function

    Public Shared Function GetVerbuchteRechnung(ByVal GsNr As String, ByVal Betrag As Double) As Debitor
        Dim Bu As New DebitorBuchung()
        ' The credit-note number goes into RechNr because GetVerbuchteRechnung matches m_RechNr
        ' against the GsNr column; nothing is read from the database.
        Bu.RechNr = GsNr
        Bu.Betrag = Betrag
        Return Bu.GetVerbuchteRechnung()
    End Function

End Class
