' Describes how one bank-statement import is laid out and stores that layout in the
' KassenbuchProfile table. It also turns raw amount and date text into numbers and dates according
' to the profile's own formats. ProfileImportieren fills an empty table from stored defaults by
' building one profile per name and calling Anlegen. Anlegen writes every setting as one insert.
' GetValueVonBisStelle, GetBetragFormatted and GetDatumFormatted each work on one value at a time
' and read only FormatBetrag and FormatDatum from the profile's state.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis


Public Class KontoProfil

  ''' <summary>
  ''' Marks a column or position as not set. Every column field and every Von/Bis property starts
  ''' with this value, so a profile built with New stores -1 for whatever the caller leaves alone.
  ''' </summary>
  Public Const SPALTE_NICHT_DEFINIERT As Integer = -1
#Region "Properties"
  Private m_ID As Integer
  Private m_Profilname As String
  Private m_KassenbuchKontoNr As Integer
  ''' <summary>
  ''' Field separator, a semicolon unless a profile sets another. ProfileImportieren passes field 0
  ''' with the semicolon as its fallback.
  ''' </summary>
  Private m_Trennzeichen As String = ";"
  Private m_Umschlusszeichen As String = ""
  Private m_ErsteZeileTitel As Boolean
  ''' <summary>
  ''' Column indices for separated rows. ProfileImportieren fills only AbsenderEmpf, Betrag,
  ''' Währung, VZ1, VZ2 and Buchdatum, so Soll, Haben, VZ3 to VZ6 and Vorzeichen stay at
  ''' SPALTE_NICHT_DEFINIERT for imported profiles.
  ''' </summary>
  Private m_SpalteAbsenderEmpf As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteBetrag As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteSoll As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteHaben As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteWährung As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteVZ1 As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteVZ2 As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteVZ3 As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteVZ4 As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteVZ5 As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteVZ6 As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteBuchdatum As Integer = SPALTE_NICHT_DEFINIERT
  Private m_SpalteVorzeichen As Integer = SPALTE_NICHT_DEFINIERT

  ''' <summary>
  ''' Character positions for fixed-width rows, kept apart from the column indices above.
  ''' GetValueVonBisStelle reads such a pair as a 1-based range that includes both ends.
  ''' </summary>
  Public Property SpalteAbsenderEmpf_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteAbsenderEmpf_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteBetrag_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteBetrag_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteSoll_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteSoll_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteHaben_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteHaben_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteWährung_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteWährung_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ1_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ1_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ2_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ2_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ3_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ3_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ4_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ4_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ5_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ5_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ6_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVZ6_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteBuchdatum_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteBuchdatum_BisStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVorzeichen_VonStelle As Integer = SPALTE_NICHT_DEFINIERT
  Public Property SpalteVorzeichen_BisStelle As Integer = SPALTE_NICHT_DEFINIERT

  Public Property VorzeichenNachNummern As Boolean = False
  Public Property LetzteZeileSummen As Boolean = False
  Public Property SpaltenVonBisStelle As Boolean = False
  Public Property FesteWährung As Boolean = False
  Public Property FesteWährungWKZ As String
  Public Property FormatDatum As String
  Public Property FormatBetrag As String
  ''' <summary>
  ''' Starts as an empty collection for each instance. Anlegen does not write it.
  ''' </summary>
  Public Property KontoProfilVorzeichenNummern As New KontoProfilVorzeichenNummerCollection
#End Region

  Public Sub New()

  End Sub

  ''' <summary>
  ''' Sets only the ID; all other settings keep the defaults declared above.
  ''' </summary>
  Public Sub New(ByVal Id As Integer)
    m_ID = Id
  End Sub


#Region "Workingmethods"
  ''' <summary>
  ''' Runs only while KassenbuchProfile has no rows, so calling it again after any profile exists
  ''' does nothing. Profile names come from the "Bankprofile" default as a list separated by the ¿
  ''' character. Each name is also the key of its own default, whose value is split the same way
  ''' into settings.
  ''' </summary>
  Public Shared Sub ProfileImportieren()
    If UtilInt.NZ(KontoüConnect.SqlConnector.GetOneValue("SELECT count(*) FROM  KassenbuchProfile")) > 0 Then
      Exit Sub
    End If
    Dim sKontoProfile As String = Vorgabe.GetVorgabewert("Bankprofile", "")
    Dim aKontoProfile() As String
    Dim aFelder() As String
    aKontoProfile = sKontoProfile.Split("¿"c)
    For Each profil As String In aKontoProfile
      aFelder = Vorgabe.GetVorgabewert(profil, "").Split("¿"c)
      ' A profile with fewer than ten fields is skipped without notice. Fields after index 9 are
      ' ignored.
      If aFelder.Count < 10 Then
        Continue For
      End If
      Dim oProfil = New KontoProfil
      oProfil.Profilname = profil
      oProfil.Trennzeichen = UtilString.NZ(aFelder(0), ";")
      oProfil.Umschlusszeichen = UtilString.NZ(aFelder(1), "")
      ' Field 2 goes through CBool, so it must hold text that converts to Boolean. Text that does
      ' not convert raises an exception and stops the rest of the import.
      oProfil.ErsteZeileTitel = CBool(UtilString.NZ(aFelder(2), False))
      oProfil.SpalteAbsenderEmpf = UtilInt.NZ(aFelder(3), -1)
      oProfil.SpalteBetrag = UtilInt.NZ(aFelder(4), -1)
      oProfil.SpalteWährung = UtilInt.NZ(aFelder(5), -1)
      oProfil.SpalteVZ1 = UtilInt.NZ(aFelder(6), -1)
      oProfil.SpalteVZ2 = UtilInt.NZ(aFelder(7), -1)
      oProfil.SpalteBuchdatum = UtilInt.NZ(aFelder(8), -1)
      ' Field 9 is read without an explicit fallback, unlike the column fields, which fall back to
      ' -1.
      oProfil.KassenbuchKontoNr = UtilInt.NZ(aFelder(9))
      ' Each profile is inserted straight away, so profiles processed before an exception stay in
      ' the table.
      oProfil.Anlegen()
    Next
  End Sub

  ''' <summary>
  ''' Inserts this profile as one new KassenbuchProfile row with every setting. The ID is not among
  ''' the written fields, so it makes no difference to the insert. Column fields are written from
  ''' their backing variables, and the Von/Bis values straight from their auto-properties.
  ''' </summary>
  Public Sub Anlegen()
    Dim sqlInsert As New SqlShortInsert("KassenbuchProfile")
    sqlInsert.AddFeldWithValue("Profilname", m_Profilname)
    sqlInsert.AddFeldWithValue("KassenbuchKontoNr", m_KassenbuchKontoNr)
    sqlInsert.AddFeldWithValue("Trennzeichen", m_Trennzeichen)
    sqlInsert.AddFeldWithValue("Umschlusszeichen", m_Umschlusszeichen)
    sqlInsert.AddFeldWithValue("ErsteZeileTitel", m_ErsteZeileTitel)
    sqlInsert.AddFeldWithValue("SpalteAbsenderEmpf", m_SpalteAbsenderEmpf)
    sqlInsert.AddFeldWithValue("SpalteBetrag", m_SpalteBetrag)
    sqlInsert.AddFeldWithValue("SpalteSoll", m_SpalteSoll)
    sqlInsert.AddFeldWithValue("SpalteHaben", m_SpalteHaben)
    sqlInsert.AddFeldWithValue("SpalteWährung", m_SpalteWährung)
    sqlInsert.AddFeldWithValue("SpalteVZ1", m_SpalteVZ1)
    sqlInsert.AddFeldWithValue("SpalteVZ2", m_SpalteVZ2)
    sqlInsert.AddFeldWithValue("SpalteVZ3", m_SpalteVZ3)
    sqlInsert.AddFeldWithValue("SpalteVZ4", m_SpalteVZ4)
    sqlInsert.AddFeldWithValue("SpalteVZ5", m_SpalteVZ5)
    sqlInsert.AddFeldWithValue("SpalteVZ6", m_SpalteVZ6)
    sqlInsert.AddFeldWithValue("SpalteBuchdatum", m_SpalteBuchdatum)
    sqlInsert.AddFeldWithValue("SpalteVorzeichen", m_SpalteVorzeichen)
    sqlInsert.AddFeldWithValue("SpalteAbsenderEmpf_VonStelle", SpalteAbsenderEmpf_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteAbsenderEmpf_BisStelle", SpalteAbsenderEmpf_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteBetrag_VonStelle", SpalteBetrag_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteBetrag_BisStelle", SpalteBetrag_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteSoll_VonStelle", SpalteSoll_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteSoll_BisStelle", SpalteSoll_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteHaben_VonStelle", SpalteHaben_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteHaben_BisStelle", SpalteHaben_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteWährung_VonStelle", SpalteWährung_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteWährung_BisStelle", SpalteWährung_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ1_VonStelle", SpalteVZ1_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ1_BisStelle", SpalteVZ1_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ2_VonStelle", SpalteVZ2_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ2_BisStelle", SpalteVZ2_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ3_VonStelle", SpalteVZ3_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ3_BisStelle", SpalteVZ3_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ4_VonStelle", SpalteVZ4_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ4_BisStelle", SpalteVZ4_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ5_VonStelle", SpalteVZ5_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ5_BisStelle", SpalteVZ5_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ6_VonStelle", SpalteVZ6_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteVZ6_BisStelle", SpalteVZ6_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteBuchdatum_VonStelle", SpalteBuchdatum_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteBuchdatum_BisStelle", SpalteBuchdatum_BisStelle)
    sqlInsert.AddFeldWithValue("SpalteVorzeichen_VonStelle", SpalteVorzeichen_VonStelle)
    sqlInsert.AddFeldWithValue("SpalteVorzeichen_BisStelle", SpalteVorzeichen_BisStelle)
    sqlInsert.AddFeldWithValue("VorzeichenNachNummern", VorzeichenNachNummern)
    sqlInsert.AddFeldWithValue("LetzteZeileSummen", LetzteZeileSummen)
    sqlInsert.AddFeldWithValue("SpaltenVonBisStelle", SpaltenVonBisStelle)
    sqlInsert.AddFeldWithValue("FesteWährung", FesteWährung)
    ' When no fixed currency code is set, the home currency's WKZ is given as the fallback value.
    sqlInsert.AddFeldWithValue("FesteWährungWKZ", UtilString.NZ(FesteWährungWKZ, Waehrung.GetHauswaehrung.WKZ))
    sqlInsert.AddFeldWithValue("FormatDatum", UtilString.NZ(FormatDatum))
    sqlInsert.AddFeldWithValue("FormatBetrag", UtilString.NZ(FormatBetrag))
    sqlInsert.Execute()
  End Sub

  ''' <summary>
  ''' Cuts one field out of a fixed-width line. vonIndex turns the 1-based start into a 0-based
  ''' index, and diff = nBisStelle - nVonStelle + 1 is the length. For example, von 3 and bis 7 give
  ''' index 2 and length 5, which are characters 3 to 7. Positions below 1, unset positions, or a
  ''' start after the end return an empty string. The line must be at least nBisStelle characters
  ''' long, because Substring is called without a length check.
  ''' </summary>
  Public Function GetValueVonBisStelle(ByVal nZeile As String, ByVal nVonStelle As Integer, ByVal nBisStelle As Integer) As String
    If nVonStelle <= 0 OrElse nVonStelle = -1 OrElse nBisStelle = -1 OrElse nBisStelle < nVonStelle Then
      Return ""
    End If
    Dim vonIndex As Integer = nVonStelle - 1
    Dim diff As Integer = nBisStelle - vonIndex
    Return UtilString.NZ(nZeile.Substring(vonIndex, diff), "")
  End Function

  Public Function GetBetragFormatted(ByVal nStrBetrag As String) As Double
    ' Gets the current culture's decimal separator by formatting zero as "0.0" and taking the
    ' second character.
    Dim cDecSeperator As Char = String.Format("{0:0.0}", 0)(1)
    ' Without a FormatBetrag the text goes straight to UtilDouble.NZ.
    If UtilString.IsStringLeer(FormatBetrag) Then
      Return UtilDouble.NZ(nStrBetrag)
    End If
    ' Handles amounts that have no decimal mark, where neither the format nor the value contains a
    ' comma or a period. The last two digits are then taken as cents. "12345" becomes "123" plus
    ' the separator plus "45", which is 123.45. Values shorter than three characters skip this
    ' branch.
    If FormatBetrag.IndexOf(",") < 0 AndAlso FormatBetrag.IndexOf(".") < 0 _
        AndAlso nStrBetrag.IndexOf(",") < 0 AndAlso nStrBetrag.IndexOf(".") < 0 _
        AndAlso Not nStrBetrag.Length < 3 Then
      Return UtilDouble.NZ(UtilString.Left(nStrBetrag, nStrBetrag.Length - 2) & cDecSeperator & UtilString.Right(nStrBetrag, 2))
    End If
    ' All other amounts, including short ones such as "45", go through UtilString.PunktErsetzen
    ' before conversion.
    Return UtilDouble.NZ(UtilString.PunktErsetzen(nStrBetrag))
  End Function

  ''' <summary>
  ''' Reads a date by the positions of TT, MM and JJJJ or JJ in FormatDatum. The input must be
  ''' exactly as long as the format; otherwise it falls back to UtilDate.NZ on the raw text.
  ''' </summary>
  Public Function GetDatumFormatted(ByVal nStrDatum As String) As Date
    If UtilString.IsStringLeer(FormatDatum) OrElse nStrDatum.Length <> FormatDatum.Length Then
      Return UtilDate.NZ(nStrDatum)
    End If
    ' IndexOf gives each part's offset within the format, and the same offset is used in the
    ' input. With "JJJJMMTT", jjjj is 0, mm is 4 and tt is 6. A format without TT or MM gives -1
    ' here, and the Substring calls below then throw.
    Dim tt As Integer = FormatDatum.IndexOf("TT")
    Dim mm As Integer = FormatDatum.IndexOf("MM")
    Dim jj As Integer
    Dim jjjj As Integer = FormatDatum.IndexOf("JJJJ")
    Dim sTag As String
    Dim sMonat As String
    Dim sJahr As String
    ' A four-digit year wins when both patterns could match, because "JJ" would also be found
    ' inside "JJJJ". Only a format without JJJJ falls back to a two-digit year.
    If jjjj < 0 Then
      jj = FormatDatum.IndexOf("JJ")
      sJahr = nStrDatum.Substring(jj, 2)
    Else
      sJahr = nStrDatum.Substring(jjjj, 4)
    End If
    sTag = nStrDatum.Substring(tt, 2)
    sMonat = nStrDatum.Substring(mm, 2)

    ' Joins the parts as day.month.year whatever their order in the input, then converts that text
    ' with UtilDate.NZ.
    Return UtilDate.NZ(sTag & "." & sMonat & "." & sJahr)
  End Function

#End Region

#Region "Properties"
  ''' <summary>
  ''' Plain wrappers over the backing fields follow, with no checks on the values. Anlegen reads the
  ''' backing fields directly, so a value set here is stored exactly as given.
  ''' </summary>
  Public Property ID() As Integer
    Get
      Return m_ID
    End Get
    Set(ByVal Value As Integer)
      m_ID = Value
    End Set
  End Property

  Public Property Profilname() As String
    Get
      Return m_Profilname
    End Get
    Set(ByVal Value As String)
      m_Profilname = Value
    End Set
  End Property

  Public Property KassenbuchKontoNr() As Integer
    Get
      Return m_KassenbuchKontoNr
    End Get
    Set(ByVal Value As Integer)
      m_KassenbuchKontoNr = Value
    End Set
  End Property

  ''' <summary>
  ''' Any string is accepted, including one longer than a single character.
  ''' </summary>
  Public Property Trennzeichen() As String
    Get
      Return m_Trennzeichen
    End Get
    Set(ByVal Value As String)
      m_Trennzeichen = Value
    End Set
  End Property

  Public Property Umschlusszeichen() As String
    Get
      Return m_Umschlusszeichen
    End Get
    Set(ByVal Value As String)
      m_Umschlusszeichen = Value
    End Set
  End Property

  Public Property ErsteZeileTitel() As Boolean
    Get
      Return m_ErsteZeileTitel
    End Get
    Set(ByVal Value As Boolean)
      m_ErsteZeileTitel = Value
    End Set
  End Property

  ''' <summary>
  ''' Column setters accept any integer. SPALTE_NICHT_DEFINIERT is the only value the shown code
  ''' treats as unset.
  ''' </summary>
  Public Property SpalteAbsenderEmpf() As Integer
    Get
      Return m_SpalteAbsenderEmpf
    End Get
    Set(ByVal Value As Integer)
      m_SpalteAbsenderEmpf = Value
    End Set
  End Property

  Public Property SpalteBetrag() As Integer
    Get
      Return m_SpalteBetrag
    End Get
    Set(ByVal Value As Integer)
      m_SpalteBetrag = Value
    End Set
  End Property

  Public Property SpalteSoll() As Integer
    Get
      Return m_SpalteSoll
    End Get
    Set(ByVal Value As Integer)
      m_SpalteSoll = Value
    End Set
  End Property

  Public Property SpalteHaben() As Integer
    Get
      Return m_SpalteHaben
    End Get
    Set(ByVal Value As Integer)
      m_SpalteHaben = Value
    End Set
  End Property

  Public Property SpalteWährung() As Integer
    Get
      Return m_SpalteWährung
    End Get
    Set(ByVal Value As Integer)
      m_SpalteWährung = Value
    End Set
  End Property

  Public Property SpalteVZ1() As Integer
    Get
      Return m_SpalteVZ1
    End Get
    Set(ByVal Value As Integer)
      m_SpalteVZ1 = Value
    End Set
  End Property

  Public Property SpalteVZ2() As Integer
    Get
      Return m_SpalteVZ2
    End Get
    Set(ByVal Value As Integer)
      m_SpalteVZ2 = Value
    End Set
  End Property

  Public Property SpalteVZ3() As Integer
    Get
      Return m_SpalteVZ3
    End Get
    Set(ByVal Value As Integer)
      m_SpalteVZ3 = Value
    End Set
  End Property

  Public Property SpalteVZ4() As Integer
    Get
      Return m_SpalteVZ4
    End Get
    Set(ByVal Value As Integer)
      m_SpalteVZ4 = Value
    End Set
  End Property

  Public Property SpalteVZ5() As Integer
    Get
      Return m_SpalteVZ5
    End Get
    Set(ByVal Value As Integer)
      m_SpalteVZ5 = Value
    End Set
  End Property

  Public Property SpalteVZ6() As Integer
    Get
      Return m_SpalteVZ6
    End Get
    Set(ByVal Value As Integer)
      m_SpalteVZ6 = Value
    End Set
  End Property

  Public Property SpalteBuchdatum() As Integer
    Get
      Return m_SpalteBuchdatum
    End Get
    Set(ByVal Value As Integer)
      m_SpalteBuchdatum = Value
    End Set
  End Property

  ''' <summary>
  ''' Like the other column fields, this defaults to SPALTE_NICHT_DEFINIERT and is never set by
  ''' ProfileImportieren.
  ''' </summary>
  Public Property SpalteVorzeichen() As Integer
    Get
      Return m_SpalteVorzeichen
    End Get
    Set(ByVal Value As Integer)
      m_SpalteVorzeichen = Value
    End Set
  End Property
#End Region

End Class
