' Looks up FiBu account numbers for the Debitor and Kreditor account kinds in table
' FiBu_Konten_Zuordnung through FiBuConnect.SqlConnector.DLookUp. Each lookup builds its filter
' from the enum member name as AccessKey, plus Modul=0 for debitors or Modul=1 for creditors. The
' shared D_ and K_ properties expose those same member names as strings. The DefaultValue
' overloads call the plain lookup and replace the result with the caller's default only when it
' equals NOKONTO.
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Debitoren.Allgemein


Public Class FiBuKonten

    ''' <summary>
    ''' This sentinel string is what the DefaultValue overloads compare the lookup result against.
    ''' </summary>
    Private Const FIBUKONTO_NOKONTO As String = "NO_Konto"
    Public Shared ReadOnly Property NOKONTO() As String
        Get
            Return FIBUKONTO_NOKONTO
        End Get
    End Property
    ''' <summary>
    ''' Enum.GetName returns the member's identifier, here "Schlussrechnung". That is the same text
    ''' the lookup functions put into AccessKey.
    ''' </summary>
    Public Shared ReadOnly Property D_SCHLUSSRECHNUNG() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Schlussrechnung)
        End Get
    End Property
    Public Shared ReadOnly Property D_ABSCHLAGRECHNUNG() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Abschlagrechnung)
        End Get
    End Property
    Public Shared ReadOnly Property D_GUTSCHRIFT() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Gutschrift)
        End Get
    End Property
    Public Shared ReadOnly Property D_ZAHLUNGSEINGANG() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Zahlungseingang)
        End Get
    End Property
    Public Shared ReadOnly Property D_SKONTO() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Skonto)
        End Get
    End Property
    Public Shared ReadOnly Property D_MINDERUNG() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Minderung)
        End Get
    End Property
    Public Shared ReadOnly Property D_VERBUCHTEGUTSCHRIFT() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.VerbuchteGutschrift)
        End Get
    End Property
    Public Shared ReadOnly Property D_GUTSCHRIFTVERBUCHUNG() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Gutschriftverbuchung)
        End Get
    End Property
    Public Shared ReadOnly Property D_MAHNGEBÜHR() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Mahngebühr)
        End Get
    End Property
    Public Shared ReadOnly Property D_GEWÄHRLEISTUNG() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Gewährleistung)
        End Get
    End Property
    Public Shared ReadOnly Property D_BÜRGSCHAFT() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Bürgschaft)
        End Get
    End Property
    Public Shared ReadOnly Property D_SICHERHEIT() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Sicherheit)
        End Get
    End Property
    Public Shared ReadOnly Property D_LOHN() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Lohn)
        End Get
    End Property
    Public Shared ReadOnly Property D_MATERIAL() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Material)
        End Get
    End Property
    Public Shared ReadOnly Property D_WARTUNG() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Wartung)
        End Get
    End Property
    Public Shared ReadOnly Property D_SONDERWARTUNG() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Sonderwartung)
        End Get
    End Property
    Public Shared ReadOnly Property D_FREMDLEISTUNG() As String
        Get
            Return System.Enum.GetName(GetType(DebitorEvrovanKonto), DebitorEvrovanKonto.Fremdleistung)
        End Get
    End Property
    ''' <summary>
    ''' The K_ properties read from KreditorEvrovanKonto. K_GUTSCHRIFT and D_GUTSCHRIFT both yield
    ''' "Gutschrift", so in the table only Modul separates the two.
    ''' </summary>
    Public Shared ReadOnly Property K_EINGANGSRECHUNG() As String
        Get
            Return System.Enum.GetName(GetType(KreditorEvrovanKonto), KreditorEvrovanKonto.Eingangsrechnung)
        End Get
    End Property
    Public Shared ReadOnly Property K_GUTSCHRIFT() As String
        Get
            Return System.Enum.GetName(GetType(KreditorEvrovanKonto), KreditorEvrovanKonto.Gutschrift)
        End Get
    End Property
    Public Shared ReadOnly Property K_ZAHLUNGSAUSGANG() As String
        Get
            Return System.Enum.GetName(GetType(KreditorEvrovanKonto), KreditorEvrovanKonto.Zahlungsausgang)
        End Get
    End Property
    Public Shared ReadOnly Property K_SKONTO() As String
        Get
            Return System.Enum.GetName(GetType(KreditorEvrovanKonto), KreditorEvrovanKonto.Skonto)
        End Get
    End Property
    Public Shared ReadOnly Property K_MINDERUNG() As String
        Get
            Return System.Enum.GetName(GetType(KreditorEvrovanKonto), KreditorEvrovanKonto.Minderung)
        End Get
    End Property
    Public Shared ReadOnly Property K_VERBUCHTEGUTSCHRIFT() As String
        Get
            Return System.Enum.GetName(GetType(KreditorEvrovanKonto), KreditorEvrovanKonto.VerbuchteGutschrift)
        End Get
    End Property
    Public Shared ReadOnly Property K_GUTSCHRIFTVERBUCHUNG() As String
        Get
            Return System.Enum.GetName(GetType(KreditorEvrovanKonto), KreditorEvrovanKonto.Gutschriftverbuchung)
        End Get
    End Property

    ''' <summary>
    ''' The key is an enum member name, an identifier that holds no quote character, so it goes into
    ''' the filter as is. Only rows with Evrovan=1 and Modul=0 are considered.
    ''' </summary>
    Public Shared Function GetDebitorFiBuKonto(ByVal EvrovanKonto As DebitorEvrovanKonto) As String
        ' With DebitorEvrovanKonto.Skonto the filter becomes "Evrovan=1 AND AccessKey='Skonto' AND
        ' Modul=0". Whatever DLookUp returns is handed back unchanged.
        Return FiBuConnect.SqlConnector.DLookUp("Konto", "FiBu_Konten_Zuordnung", "Evrovan=1 AND AccessKey='" & System.Enum.GetName(GetType(DebitorEvrovanKonto), EvrovanKonto) & "' AND Modul=0")
    End Function

    Public Shared Function GetDebitorFiBuKonto(ByVal EvrovanKonto As DebitorEvrovanKonto, ByVal DefaultValue As String) As String
        Dim Wert As String
        Wert = GetDebitorFiBuKonto(EvrovanKonto)
        ' Only an exact match with "NO_Konto" is replaced. Nothing, "" or any real account number
        ' is passed through.
        If Wert = NOKONTO Then Return DefaultValue Else Return Wert
    End Function

    Public Shared Function GetKreditorFiBuKonto(ByVal EvrovanKonto As KreditorEvrovanKonto) As String
        ' This mirrors the debitor lookup with Modul=1. For example, Zahlungsausgang gives
        ' "Evrovan=1 AND AccessKey='Zahlungsausgang' AND Modul=1".
        Return FiBuConnect.SqlConnector.DLookUp("Konto", "FiBu_Konten_Zuordnung", "Evrovan=1 AND AccessKey='" & System.Enum.GetName(GetType(KreditorEvrovanKonto), EvrovanKonto) & "' AND Modul=1")
    End Function

    ''' <summary>
    ''' Unlike the other lookups, this one has no Evrovan=1 condition and also matches the tax rate.
    ''' For example, USt 19 gives "... AND Modul=1 AND MwSt=19". A Double argument selects this
    ''' overload, and a String argument selects the DefaultValue one.
    ''' </summary>
    Public Shared Function GetKreditorFiBuKonto(ByVal EvrovanKonto As KreditorEvrovanKonto, ByVal USt As Double) As String
        ' The & operator formats the Double using the current culture. Under a culture with a
        ' decimal comma, 7.5 becomes "MwSt=7,5" in the filter text.
        Return FiBuConnect.SqlConnector.DLookUp("Konto", "FiBu_Konten_Zuordnung", "AccessKey='" & System.Enum.GetName(GetType(KreditorEvrovanKonto), EvrovanKonto) & "' AND Modul=1 AND MwSt=" & USt)
    End Function

    Public Shared Function GetKreditorFiBuKonto(ByVal EvrovanKonto As KreditorEvrovanKonto, ByVal DefaultValue As String) As String
        Dim Wert As String
        Wert = GetKreditorFiBuKonto(EvrovanKonto)
        ' As on the debitor side, only the NOKONTO sentinel is swapped for DefaultValue, and every
        ' other result is returned as is.
        If Wert = NOKONTO Then Return DefaultValue Else Return Wert
    End Function

    Public Shared Function GetFiBuKonto(ByVal EvrovanKonto As String, ByVal Modul As FiBuKontenModul) As String
        ' The key is caller text, so each single quote is doubled, turning O'Brien into O''Brien
        ' and keeping the literal closed. Concatenating the FiBuKontenModul value appends its
        ' underlying number, not its name.
        Return FiBuConnect.SqlConnector.DLookUp("Konto", "FiBu_Konten_Zuordnung", "Evrovan=1 AND AccessKey='" & Replace(EvrovanKonto, "'", "''") & "' AND Modul=" & Modul)
    End Function

End Class
