Imports Quatero.Basis.Datentypen

''' <summary>
''' One small order (Regieauftrag, table KleinteilKopf) of the customer.
''' </summary>
Public Class KISRegieauftrag

    ''' <summary>
    ''' The customer's small orders of one kind (KleinteilKopf.Art).
    ''' </summary>
    Public Class RegieArt
        Public Property Art As Integer
        Public Property AnzahlVorhanden As Integer

        Public Sub New(ByVal Art As Integer)
            Me.Art = Art
        End Sub

        Public Function GetBezeichnung() As String
            Select Case Art
                Case 0 : Return "Angebote"
                Case 1 : Return "Rechnungen"
                Case 2 : Return "Lieferscheine"
                Case 3 : Return "Sammelrechnungen"
                Case 4 : Return "Gutschriften"
                Case 5 : Return "Arbeitsaufträge"
                Case 6 : Return "Wartungsaufträge"
                Case 7 : Return "Wartungsrechnungen"
                Case 8 : Return "Aufträge"
            End Select
            Return "Art " & Art
        End Function
    End Class

    Public Property Nummer As String
    Public Property Art As Integer
    Public Property NummerNachArt As String
    Public Property InterneInfo As String
    Public Property ErfassungsDatum As Date = #12/31/1899#
    Public Property RechnungsDatum As Date = #12/31/1899#

    Public Sub New(ByVal Nummer As String)
        Me.Nummer = Nummer
    End Sub

    ''' <summary>
    ''' The invoice date for invoices and credit notes that have one, otherwise the date the
    ''' order was entered.
    ''' </summary>
    Public Function GetDatum() As Date
        If RechnungsDatum <> #12/31/1899# AndAlso (Art = 1 OrElse Art = 3 OrElse Art = 4 OrElse Art = 7) Then Return RechnungsDatum
        Return ErfassungsDatum
    End Function

    Public Function GetDokumentenPfad() As String
        Return UtilString.BackslashAnhängen(Basis.App.ProgPfad.DatenPfad) & "Regieauftrag\" & UtilString.NZ(Nummer) & "\FILES\"
    End Function

End Class
