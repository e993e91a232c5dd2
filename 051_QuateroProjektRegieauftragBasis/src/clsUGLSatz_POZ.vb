' Holds one POZ surcharge record of a UGL file: a two-digit type code, an 80-character description
' split over Bez_1 and Bez_2, a daily price in Netto and the surcharge value in Brutto. TryParse
' and Write convert between the row and a 200-character file line, with amounts stored as
' hundredths. CopyFrom derives the type code from a project position's text, and CopyTo turns the
' code back into text when no description exists. Selection changes are reported to the owning
' clsUGLPositionCollection.
Option Compare Text
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports System.ComponentModel
Imports System.Windows.Media

Public Class clsUGLSatz_POZ
    Inherits clsBaseImportExportSatz
    Implements INotifyPropertyChanged

    Public Property Row As tblLaum_Positionen.Laum_PositionenRow
        Get
            Return objRow
        End Get
        Set(value As tblLaum_Positionen.Laum_PositionenRow)
            objRow = value
        End Set

    End Property

    Public Overrides ReadOnly Property KZ As String
        Get
            Return "POZ"
        End Get
    End Property

    ''' <summary>
    ''' Kept only in this object, not in Row; it is set by TryParse or CopyFrom.
    ''' </summary>
    Public Property Zuschlagstyp As String
    ''' <summary>
    ''' The getter concatenates Bez_1 and Bez_2. The setter puts characters 1–40 into Bez_1 and
    ''' 41–80 into Bez_2, writing Bez_2 only when the value is longer than 40.
    ''' </summary>
    Public Property Zuschlagsbezeichnung As String
        Get
            Return Row.Bez_1 & Row.Bez_2
        End Get
        Set(value As String)
            Row.Bez_1 = Left(value, 40)
            If value.Length > 40 Then
                Row.Bez_2 = Mid(value, 41, 40)
            End If
        End Set
    End Property

    Public Property Tagespreis_DELNotierung As Double
        Get
            Return Row.Netto
        End Get
        Set(value As Double)
            Row.Netto = value
        End Set
    End Property

    Public Property Zuschlagswert As Double
        Get
            Return Row.Brutto
        End Get
        Set(value As Double)
            Row.Brutto = value
        End Set
    End Property

    Public Overrides Sub UpdateAuftragPosition()
    End Sub

    Public Overrides Function CanCopyFrom(Src As clsBasePosition) As Boolean
        If TypeOf Src Is clsBaseProjektRegiePosition Then Return True
        If TypeOf Src Is clsUGLSatz_POZ Then Return True
        If TypeOf Src Is clsUGSSatz_A Then Return True
        Return False
    End Function
    Public Overrides Function CanCopyTo(Dest As clsBasePosition) As Boolean
        If TypeOf Dest Is clsBaseProjektRegiePosition Then Return True
        If TypeOf Dest Is clsUGSSatz_A Then Return True
        Return False
    End Function

    Public Overrides Sub CopyFrom(Quelle As clsBasePosition)
        Dim C = TryCast(Quelle, clsBaseProjektRegiePosition)
        If C IsNot Nothing Then
            ' The position's EK becomes the surcharge value, and the quantity is fixed at 1.
            Zuschlagswert = C.EK
            Dim S As String = ""
            For i = 1 To 4
                If S <> "" AndAlso C.Kurz(i) <> "" Then
                    S += " " & C.Kurz(i)
                ElseIf S = "" Then
                    S = C.Kurz(i)
                End If
            Next
            Try
                HKZ = DirectCast(ParentPositionCollection, clsUGLPositionCollection).ParentUGLImportExport.VorgabeHKZ
            Catch ex As Exception
                HKZ = C.HKZ
            End Try
            Menge = 1
            Zuschlagsbezeichnung = Left(S, 80)
            Dim Zuschlaege(,) As String = {{"Verpackung", "01"}, {"Versicherung", "02"}, {"Teuerung", "03"}, {"Recycling, Entsorgung", "04"}, {"Schnittlängenzuschlag", "05"}, {"Mindermengenzuschlag", "06"}, {"Fracht", "07"}, {"", "99"}}
            ' The first entry whose name occurs in the description sets the type. String.Contains
            ' is case-sensitive despite Option Compare Text. The empty last entry matches any
            ' text, so unmatched text gets 99. "Teuerung Fracht" gives 03, since Teuerung comes
            ' first.
            For i = 0 To Zuschlaege.GetUpperBound(0)
                If Zuschlagsbezeichnung.Contains(Zuschlaege(i, 0)) Then
                    Zuschlagstyp = Zuschlaege(i, 1)
                    Exit For
                End If
            Next

        End If
    End Sub

    Public Overrides Sub CopyTo(P As clsBasePosition)
        Dim C = TryCast(P, clsBaseProjektRegiePosition)
        If C IsNot Nothing Then
            C.Menge = 1
            C.Multi = 1
            C.EK = Zuschlagswert
            ' Without a description, Kurz1 is rebuilt from the code; 99 or an unknown code leaves
            ' it unchanged.
            If Zuschlagsbezeichnung = "" Then
                Select Case Zuschlagstyp
                    Case "01"
                        C.Kurz1 = "Verpackung"
                    Case "02"
                        C.Kurz1 = "Versicherung"
                    Case "03"
                        C.Kurz1 = "Teuerung"
                    Case "04"
                        C.Kurz1 = "Recycling, Entsorgung"
                    Case "05"
                        C.Kurz1 = "Schnittlängenzuschlag"
                    Case "06"
                        C.Kurz1 = "Mindermengenzuschlag"
                    Case "07"
                        C.Kurz1 = "Fracht"
                End Select
            Else
                ' Otherwise the description is wrapped at 70 characters, and up to ten lines fill
                ' Kurz(1) to Kurz(10).
                Dim S As String = UtilString.FlattenString(Zuschlagsbezeichnung, 70)
                Dim St() As String = S.Split(ControlChars.CrLf)
                For i = 0 To Math.Min(UBound(St), 9)
                    C.Kurz(i + 1) = St(i)
                Next

            End If

        End If


    End Sub

    Public Overrides Sub Write(m_fs As System.IO.StreamWriter)
        ' Fields in order: POZ, PosNrHW and PosNrGH as ten digits each, the type in 2 columns, and
        ' the description in 80. Then come the daily price and the value as hundredths in 11
        ' digits each, and 73 blanks. For example, 12.5 is written as 00000001250.
        m_fs.WriteLine(KZ & Format(Val(Row.PosNrHW), StrDup(10, "0")) & Format(Val(Row.PosNrGH), StrDup(10, "0")) & String.Format("{0,-2:G}", Zuschlagstyp) & String.Format("{0,-80:G}", Zuschlagsbezeichnung) & Format(Tagespreis_DELNotierung * 100, StrDup(11, "0")) & Format(Zuschlagswert * 100, StrDup(11, "0")) & StrDup(73, " "))
    End Sub


    Public Overloads Property ParentPositionCollection() As clsBasePositionCollection
        Get
            Return MyBase.ParentPositionCollection
        End Get
        Set(ByVal Value As clsBasePositionCollection)
            MyBase.ParentPositionCollection = Value
        End Set

    End Property

    Public Overrides Property Selected1 As Boolean
        Get
            Return MyBase.Selected1
        End Get
        Set(ByVal value As Boolean)
            ' Unlike POT, no other records change; the parent must be a clsUGLPositionCollection.
            MyBase.Selected1 = value
            Dim Col As clsUGLPositionCollection = TryCast(ParentPositionCollection, clsUGLPositionCollection)
            Col.MyPropertyChanged("AnzahlSelected1")
            Col.RaiseEvent_AnzahlSelected1Changed()
        End Set
    End Property

    Private Event INotifyPropertyChanged_PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Overrides Sub PropertyChanged(Name As String)
        RaiseEvent INotifyPropertyChanged_PropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub



    ''' <summary>
    ''' After the POZ check, the rest of the line goes through DosToWin and is cut in Write's order.
    ''' Position numbers stay untrimmed. Amounts are read as hundredths, so 00000001250 gives 12.5.
    ''' A blank amount field makes the Double conversion throw.
    ''' </summary>
    Public Overrides Function TryParse(S As String) As Boolean
        If UtilString.CutLeft(S, 3) = "POZ" Then
            UtilString.DosToWin(S)
            Row.PosNrHW = UtilString.CutLeft(S, 10)
            Row.PosNrGH = UtilString.CutLeft(S, 10)
            Zuschlagstyp = UtilString.CutLeft(S, 2)
            Zuschlagsbezeichnung = RTrim(UtilString.CutLeft(S, 80))
            Tagespreis_DELNotierung = CType(UtilString.CutLeft(S, 11), Double) / 100
            Zuschlagswert = CType(UtilString.CutLeft(S, 11), Double) / 100
            Menge = 1
            Return True
        End If
        Return False

    End Function


    ''' <summary>
    ''' No checks are made, so this record never reports warnings or errors.
    ''' </summary>
    Public Overrides ReadOnly Property HatWarnungen As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property HatFehler As Boolean
        Get
            Return False
        End Get
    End Property

    Public Property AnzeigeFarbe As Brush
    Public ReadOnly Property ToolTipText As String = ""

    ''' <summary>
    ''' The position number is one past the collection's current count.
    ''' </summary>
    Public Sub New(ParentCol As clsUGLPositionCollection, R As tblLaum_Positionen.Laum_PositionenRow)
        MyBase.New(ParentCol, ParentCol.Count + 1, "")
        Row = R
    End Sub

End Class
