' Represents one "V" record of the UGS file, holding two dates, two comment lines, wage minutes
' and a flat price. Write emits it as a fixed-width line in one of two layouts, depending on the
' owning collection's ErweiterteUGS flag. TryParse reads the standard layout back by character
' offsets. TryParseErweitert reuses TryParse and then reads a time field further along the line.
' Each property setter raises PropertyChanged with the property's name.
Option Compare Text
Option Explicit On
Imports System.IO
Imports Quatero.Basis.Datentypen
Public Class clsUGSSatz_V
    Inherits clsBaseImportExportSatz


    ''' <summary>
    ''' V records carry no order position, so there is nothing to update.
    ''' </summary>
    Public Overrides Sub UpdateAuftragPosition()
    End Sub

    Public Overrides ReadOnly Property KZ As String
        Get
            Return "V"
        End Get
    End Property

    Private datDatum As Date = Date.Now
    Public Property Datum As Date
        Get
            Return datDatum
        End Get
        Set(value As Date)
            datDatum = value
            PropertyChanged("Datum")
        End Set
    End Property

    Private strKommentar1 As String = ""
    Public Property Kommentar1 As String
        Get
            Return strKommentar1
        End Get
        Set(value As String)
            strKommentar1 = value
            PropertyChanged("Kommentar1")
        End Set
    End Property

    ''' <summary>
    ''' Unlike Kommentar1, this starts as Nothing; String.Format renders it as blank padding.
    ''' </summary>
    Private strKommentar2 As String
    Public Property Kommentar2 As String
        Get
            Return strKommentar2
        End Get
        Set(value As String)
            strKommentar2 = value
            PropertyChanged("Kommentar2")
        End Set
    End Property

    Private dblPauschalpreis As Double = 0
    Public Property Pauschalpreis As Double
        Get
            Return dblPauschalpreis
        End Get
        Set(value As Double)
            dblPauschalpreis = value
            PropertyChanged("Pauschalpreis")
        End Set
    End Property

    Private datDatum_8 As Date = Date.Now
    Public Property Datum_8 As Date
        Get
            Return datDatum_8
        End Get
        Set(value As Date)
            datDatum_8 = value
            PropertyChanged("Datum_8")
        End Set
    End Property

    Private strUhrzeit As Date = Date.Now
    Public Property Uhrzeit As Date
        Get
            Return strUhrzeit
        End Get
        Set(value As Date)
            strUhrzeit = value
            PropertyChanged("Uhrzeit")
        End Set
    End Property

    ''' <summary>
    ''' Needs ParentPositionCollection to be a clsUGSPositionCollection, because the layout choice
    ''' is read from it.
    ''' </summary>
    Public Overrides Sub Write(m_fs As StreamWriter)
        Dim S As String
        Dim Col As clsUGSPositionCollection
        Col = CType(Me.ParentPositionCollection, clsUGSPositionCollection)
        If Col.ErweiterteUGS Then
            ' Extended layout writes Lohnminuten and Pauschalpreis as plain ToString text
            ' left-aligned in 6 and 9 columns. After a space it adds Datum_8 as ddMMyyyy and
            ' Uhrzeit as HHmmss.
            m_fs.WriteLine(KZ & " " & Format(Datum, "yyMMdd") &
                     String.Format("{0,-40:G}", Kommentar1) &
                     String.Format("{0,-40:G}", Kommentar2) &
                     String.Format("{0,-6:G}", Lohnminuten.ToString) &
                     String.Format("{0,-9:G}", Pauschalpreis.ToString) & " " &
                     Format(Datum_8, "ddMMyyyy") &
                     Format(Uhrzeit, "HHmmss")
                     )
        Else
            ' Standard layout has KZ at column 0, a space, yyMMdd at 2–7, Kommentar1 at 8–47,
            ' Kommentar2 at 48–87, and scaled integers after that. For example, 12.5 wage minutes
            ' becomes "000125", and a flat price of 49.99 becomes "000004999".
            S = KZ & " " & Format(Datum, "yyMMdd") &
                     String.Format("{0,-40:G}", Kommentar1) &
                     String.Format("{0,-40:G}", Kommentar2) &
                     Format(Lohnminuten * 10, "000000") &
                     Format(Pauschalpreis * 100, "000000000")
            m_fs.WriteLine(S)
        End If

    End Sub

    Public Overrides Function TryParse(Zeile As String) As Boolean
        Try
            ' Padding keeps short lines readable, so missing trailing fields come out blank. If a
            ' field still lies beyond the end, the exception is swallowed and False returned.
            Zeile += Space(90)
            If KZ = Zeile.Substring(0, 1) Then
                ' Rebuilds yyMMdd as dd.MM.yy for Date.TryParse; for example, "240315" becomes
                ' "15.03.24". A failed parse leaves Datum at Date.MinValue.
                Dim Dat As String = Zeile.Substring(6, 2) & "." & Zeile.Substring(4, 2) & "." & Zeile.Substring(2, 2)
                Date.TryParse(Dat, Datum)
                Kommentar1 = Trim(Zeile.Substring(8, 40))
                Kommentar2 = Trim(Zeile.Substring(48, 40))
                Dim LM As String = Zeile.Substring(88, 6)
                Double.TryParse(LM, Lohnminuten)
                ' Reverses the scaling from Write, "000125" / 10 = 12.5; an unparsable field gives
                ' 0.
                Lohnminuten = Lohnminuten / 10
                Dim PP As String = Zeile.Substring(94, 9)
                Double.TryParse(PP, Pauschalpreis)
                Pauschalpreis = Pauschalpreis / 100
                Return True
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

    Private Function TryParseErweitert(Zeile As String) As Boolean
        Try
            ' Pads further so the time field beyond column 110 can be read. Datum_8 is copied from
            ' the yyMMdd date rather than parsed from the line.
            Zeile += Space(120)
            If KZ = Zeile.Substring(0, 1) Then
                Me.TryParse(Zeile)
                Datum_8 = Datum
                ' Builds HH:mm:ss from the two-digit groups starting at offsets 111, 113 and 115.
                Dim Uhr As String = Zeile.Substring(111, 2) & ":" & Zeile.Substring(113, 2) & ":" & Zeile.Substring(115, 2)
                Date.TryParse(Uhr, Uhrzeit)
                Return True
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

    Public Sub New(ParentCol As clsBasePositionCollection,
                   LfdNummer As Integer, S As String)
        MyBase.New(ParentCol, LfdNummer, S)
    End Sub

    Public Sub New(ParentCol As clsBasePositionCollection,
                   LfdNummer As Integer,
                   AKommentar1 As String,
                   AKommentar2 As String,
                   ADatum As Date,
                   ALohnminuten As Double,
                   APauschalpreis As Double)
        MyBase.New(ParentCol, LfdNummer, "")
        Kommentar1 = AKommentar1
        Kommentar2 = AKommentar2
        Datum = ADatum
        Lohnminuten = ALohnminuten
        Pauschalpreis = APauschalpreis
    End Sub

    Public Sub New(ParentCol As clsBasePositionCollection,
                   LfdNummer As Integer,
                   AKommentar1 As String,
                   AKommentar2 As String,
                   ADatum As Date,
                   ALohnminuten As Double,
                   APauschalpreis As Double,
                   Datum8 As Date,
                   AUhrzeit As Date)
        ' The chained constructor sets the standard fields; this overload adds the extended-layout
        ' date and time.
        Me.New(ParentCol, LfdNummer, AKommentar1, AKommentar2, ADatum, ALohnminuten, APauschalpreis)
        Lohnminuten = ALohnminuten
        Pauschalpreis = APauschalpreis
        Datum_8 = Datum8
        Uhrzeit = AUhrzeit
    End Sub

End Class
