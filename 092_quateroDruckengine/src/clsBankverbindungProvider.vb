' Supplies a bank account's data to a print engine as named variables. The ID constructor loads
' the account row once; DruckVariablenDefinieren then writes each field into the receiver under a
' dotted prefix, or only empty placeholders in design mode. The stored currency ID is resolved
' through the currency table, and its symbol is turned into a currency code.
Option Compare Text

Imports Quatero.Basis.DataSets

Public Class clsBankverbindungProvider
    Property Prefix As String
    ''' <summary>
    ''' Account row read by the non-design branch; only the ID constructor assigns it.
    ''' </summary>
    Private objRow As tblAuftrag_Kreditoren_KtoStammdaten.Auftrag_Kreditoren_KtoStammdatenRow

    ''' <summary>
    ''' Forwards to the full overload with the Prefix property.
    ''' </summary>
    Public Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)
        DruckVariablenDefinieren(Prefix, DatenEmpfänger, DesignModus)
    End Sub
    Public Sub DruckVariablenDefinieren(ByVal Prefix As String, ByVal DatenEmpfänger As Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)
        Dim TablePrefix As Object
        ' Adds a dot only when it is missing, so "Konto" and "Konto." both give
        ' "Konto.Kontoinhaber".
        TablePrefix = Me.Prefix & IIf(Right(Me.Prefix, 1) = ".", "", ".")
        If DesignModus Then
            ' Design mode registers the same eight names as the data branch, all with empty
            ' values, so no row is read.
            For Each Variable In {"Kontoinhaber", "Kontonummer", "Kreditinstitut", "Kontoname", "IBAN", "BIC", "GläubigerID", "WKZ"}
                DatenEmpfänger.SetVariable(TablePrefix & Variable, "", "", True, False)
            Next
        Else
            DatenEmpfänger.SetVariable(TablePrefix & "Kontoinhaber", objRow.Kontoinhaber, "", True, False)
            DatenEmpfänger.SetVariable(TablePrefix & "Kontonummer", objRow.Kontonummer, "", True, False)
            DatenEmpfänger.SetVariable(TablePrefix & "Kreditinstitut", objRow.Kreditinstitut, "", True, False)
            DatenEmpfänger.SetVariable(TablePrefix & "Kontoname", objRow.Kontoname, "", True, False)
            DatenEmpfänger.SetVariable(TablePrefix & "IBAN", objRow.IBAN, "", True, False)
            DatenEmpfänger.SetVariable(TablePrefix & "BIC", objRow.BIC, "", True, False)
            DatenEmpfänger.SetVariable(TablePrefix & "GläubigerID", objRow.GläubigerID, "", True, False)
            ' Währung holds the currency ID as text; a non-numeric value skips the lookup and
            ' falls back to EUR.
            If IsNumeric(objRow.Währung) Then
                Dim locTab As New tblWährungenTableAdapters.WährungenTableAdapter
                Dim locWaehrungen = locTab.GetDataByWKZID(CByte(objRow.Währung))
                locTab = Nothing
                If locWaehrungen.Rows.Count > 0 Then
                    Dim locWaehrung As tblWährungen.WährungenRow = locWaehrungen.Rows(0)
                    ' The symbols € and $ are written as EUR and USD; any other stored WKZ is
                    ' passed through unchanged.
                    Select Case locWaehrung.WKZ
                        Case "€"
                            DatenEmpfänger.SetVariable(TablePrefix & "WKZ", "EUR", "", True, False)
                        Case "$"
                            DatenEmpfänger.SetVariable(TablePrefix & "WKZ", "USD", "", True, False)
                        Case Else
                            DatenEmpfänger.SetVariable(TablePrefix & "WKZ", locWaehrung.WKZ, "", True, False)
                    End Select
                Else
                    ' An ID with no currency row also yields EUR.
                    DatenEmpfänger.SetVariable(TablePrefix & "WKZ", "EUR", "", True, False)
                End If
            Else
                DatenEmpfänger.SetVariable(TablePrefix & "WKZ", "EUR", "", True, False)
            End If
        End If
    End Sub

    Public Sub New(ByVal APrefix As String, ByVal IDBankkonto As Integer)
        Prefix = APrefix
        Dim locTab As New tblAuftrag_Kreditoren_KtoStammdatenTableAdapters.Auftrag_Kreditoren_KtoStammdatenTableAdapter
        Dim locStammdaten = locTab.GetDataByID(IDBankkonto)
        If locStammdaten.Rows.Count > 0 Then
            objRow = locStammdaten.Rows(0)
        Else
            ' For an unknown ID a new row is used with currency ID "1", so printing still takes
            ' the numeric lookup path.
            objRow = locStammdaten.NewAuftrag_Kreditoren_KtoStammdatenRow
            objRow.Währung = "1"
        End If
        locTab = Nothing
    End Sub
    ''' <summary>
    ''' Leaves objRow unassigned; only DesignModus output avoids reading it.
    ''' </summary>
    Public Sub New(ByVal Prefix As String)
        Me.Prefix = Prefix

    End Sub
End Class
