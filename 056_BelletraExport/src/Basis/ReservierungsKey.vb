Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Key of a customer reservation (Artikel_KundenReservierung): the VorgangNr (8 characters) and
    ''' the position LfdNr; LfdNr 0 addresses the head. As a number it is written "R" + VorgangNr +
    ''' LfdNr in three digits, e.g. R12345678003.
    ''' </summary>
    Public Class ReservierungsKey
        Public Const Präfix As String = "R"

        Public Property VorgangNr As String = ""
        Public Property LfdNr As Integer

        Public Sub New(ReservierungsNummer As String)
            ReservierungsNummer = If(ReservierungsNummer, "").Trim
            If ReservierungsNummer.ToUpper.StartsWith(Präfix) Then
                init(Mid(ReservierungsNummer, 2, 8), CInt(Val(Mid(ReservierungsNummer, 10))))
            ElseIf ReservierungsNummer <> "" Then
                init(ReservierungsNummer, 0)
            End If
        End Sub

        Public Sub New(VorgangNr As String, LfdNr As Integer)
            init(VorgangNr, LfdNr)
        End Sub

        Protected Sub init(VorgangNr As String, LfdNr As Integer)
            Me.VorgangNr = If(VorgangNr, "").Trim
            Me.LfdNr = LfdNr
        End Sub

        ''' <summary>True once the key names a Vorgang.</summary>
        Public ReadOnly Property OK As Boolean
            Get
                Return VorgangNr <> ""
            End Get
        End Property

        Public ReadOnly Property ReservierungsNummerMitPräfix As String
            Get
                Return Präfix & ReservierungsNummerFürAnzahlungOhnePräfix
            End Get
        End Property

        ''' <summary>The number without its prefix, as the register keeps deposits (Kasse_Anzahlungen) under it.</summary>
        Public ReadOnly Property ReservierungsNummerFürAnzahlungOhnePräfix As String
            Get
                Return VorgangNr & Right(CStr(LfdNr + 1000), 3)
            End Get
        End Property
    End Class
End Namespace
