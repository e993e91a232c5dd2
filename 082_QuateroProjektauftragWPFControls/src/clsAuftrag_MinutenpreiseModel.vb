' Wraps one row of a typed minute-price table for WPF binding, exposing its columns as properties
' and deriving an average hourly wage, loaded wage, travel allowance per hour and a price per
' minute. Setters write to the row and go through the private PropertyChanged, which first reruns
' PreisProLohnMinuteBerechnen and then raises INotifyPropertyChanged. PreisProLohnMinuteBerechnen
' builds the minute price from the wage slots plus percentage surcharges and stores it.
' GemeinkostenProzentBerechnen goes the other way, turning an entered minute price back into an
' overhead percentage. The shared flag blnBeiWerteBerechnung stops a recompute started inside
' another recompute's notifications from starting yet another.
Imports Quatero.Basis.DataSets
Public Class clsAuftrag_MinutenpreiseModel
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' The wrapped row, which every column property reads and writes; it is Nothing when the
    ''' parameterless constructor is used.
    ''' </summary>
    Private objRow As tblAuftrag_Minutenpreise.Auftrag_MinutenPreiseRow

    Public ReadOnly Property LfdNr As Integer
        Get
            ' Any failure reading the column, a missing row included, yields the type's default
            ' (0, 0.0 or False via Return Nothing), so bindings see zeros instead of errors; the
            ' getters below follow the same pattern.
            Try : Return objRow.LfdNr : Catch ex As Exception : Return Nothing : End Try
        End Get
    End Property

    Public Property MonteureAnzahl1() As Integer
        Get
            Try : Return objRow.MonteuereAnzahl1 : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing = False Then
                objRow.MonteuereAnzahl1 = value
                ' PropertyChanged already reruns the calculation unless one is in progress, so the
                ' count and wage setters reach PreisProLohnMinuteBerechnen both through the
                ' notification and through the explicit call after it.
                PropertyChanged("MonteureAnzahl1")
                PreisProLohnMinuteBerechnen()
            End If
        End Set
    End Property

    Public Property MonteureAnzahl2() As Integer
        Get
            Try : Return objRow.MonteuereAnzahl2 : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing = False Then
                objRow.MonteuereAnzahl2 = value
                PropertyChanged("MonteureAnzahl2")
                PreisProLohnMinuteBerechnen()
            End If
        End Set
    End Property

    Public Property MonteureAnzahl3() As Integer
        Get
            Try : Return objRow.MonteuereAnzahl3 : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing = False Then
                objRow.MonteuereAnzahl3 = value
                PropertyChanged("MonteureAnzahl3")
                PreisProLohnMinuteBerechnen()
            End If
        End Set
    End Property

    Public Property MonteureAnzahl4() As Integer
        Get
            Try : Return objRow.MonteuereAnzahl4 : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing = False Then
                objRow.MonteuereAnzahl4 = value
                PropertyChanged("MonteureAnzahl4")
                PreisProLohnMinuteBerechnen()
            End If
        End Set
    End Property

    Public Property MonteureAnzahl5() As Integer
        Get
            Try : Return objRow.MonteuereAnzahl5 : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing = False Then
                objRow.MonteuereAnzahl5 = value
                PropertyChanged("MonteureAnzahl5")
                PreisProLohnMinuteBerechnen()
            End If
        End Set
    End Property

    Public Property StundenLohn1() As Double
        Get
            Try : Return objRow.StundenLohn1 : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.StundenLohn1 = value
                PropertyChanged("StundenLohn1")
                PreisProLohnMinuteBerechnen()
            End If
        End Set
    End Property

    Public Property StundenLohn2() As Double
        Get
            Try : Return objRow.StundenLohn2 : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.StundenLohn2 = value
                PropertyChanged("StundenLohn2")
                PreisProLohnMinuteBerechnen()
            End If
        End Set
    End Property

    Public Property StundenLohn3() As Double
        Get
            Try : Return objRow.StundenLohn3 : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.StundenLohn3 = value
                PropertyChanged("StundenLohn3")
                PreisProLohnMinuteBerechnen()
            End If
        End Set
    End Property

    Public Property StundenLohn4() As Double
        Get
            Try : Return objRow.StundenLohn4 : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.StundenLohn4 = value
                PropertyChanged("StundenLohn4")
                PreisProLohnMinuteBerechnen()
            End If
        End Set
    End Property

    Public Property StundenLohn5() As Double
        Get
            Try : Return objRow.StundenLohn5 : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.StundenLohn5 = value
                PropertyChanged("StundenLohn5")
                PreisProLohnMinuteBerechnen()
            End If
        End Set
    End Property

    Public Property LohngebundeneKosten() As Double
        Get
            Try : Return objRow.LohngebundeneKosten : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.LohngebundeneKosten = value
                ' There is no explicit recompute here; the recalculation comes only through
                ' PropertyChanged.
                PropertyChanged("LohngebundeneKosten")
            End If
        End Set
    End Property

    Public Property Gemeinkosten() As Double
        Get
            Try : Return objRow.Gemeinkosten : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.Gemeinkosten = value
                PropertyChanged("Gemeinkosten")
            End If
        End Set
    End Property


    Public Property AusloesetageProWoche() As Double
        Get
            Try : Return objRow.AuslösetageProWoche : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.AuslösetageProWoche = value
                PropertyChanged("AusloesetageProWoche")
            End If
        End Set
    End Property

    Public Property AusloesungProTag() As Double
        Get
            Try : Return objRow.AuslösungProTag : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.AuslösungProTag = value
                PropertyChanged("AusloesungProTag")
            End If
        End Set
    End Property

    Public Property ArbeitsstdProWoche() As Double
        Get
            Try : Return objRow.ArbeitsstdProWoche : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.ArbeitsstdProWoche = value
                PropertyChanged("ArbeitsstdProWoche")
            End If
        End Set
    End Property

    Public Property FahrStdProWoche() As Double
        Get
            Try : Return objRow.FahrStdProWoche : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.FahrStdProWoche = value
                PropertyChanged("FahrStdProWoche")
            End If

        End Set
    End Property

    Public Property Sonderkosten() As Double
        Get
            Try : Return objRow.Sonderkosten : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.Sonderkosten = value
                PropertyChanged("Sonderkosten")
            End If
        End Set
    End Property


    Public Property MontageProMinuteDaten() As Double
        Get
            Try : Return objRow.MontageProMinuteDaten : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing = False Then
                objRow.MontageProMinuteDaten = value
                PropertyChanged("MontageProMinuteDaten")
            End If
        End Set
    End Property


    Public Property Bemerkung() As String
        Get
            ' Unlike the numeric getters, a failure here returns the exception's message text,
            ' which then shows up as the remark.
            Try : Return objRow.Bemerkung.ToString : Catch ex As Exception : Return ex.Message : End Try
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing = False Then
                objRow.Bemerkung = value
                PropertyChanged("Bemerkung")
            End If
        End Set
    End Property

    Public Property GruppenMinuten() As Boolean
        Get
            Try : Return objRow.GruppenMinuten : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing = False Then
                objRow.GruppenMinuten = value
                ' Here the recompute runs before the notification, so the doubled or undoubled
                ' minute price is already stored when the GruppenMinuten change is announced.
                PreisProLohnMinuteBerechnen()
                PropertyChanged("GruppenMinuten")
            End If
        End Set
    End Property

#Region " weitere Properties "

    Public ReadOnly Property ShowMonteur2() As Boolean
        Get
            ' Slot N is shown when slot N-1 or slot N has a count or wage above zero, so the next
            ' empty slot appears once the previous one is filled. For example, with only slot 1
            ' holding a count of 2, ShowMonteur2 is True and ShowMonteur3 is False.
            If (MonteureAnzahl1 > 0 OrElse StundenLohn1 > 0 OrElse MonteureAnzahl2 > 0) OrElse StundenLohn2 > 0 Then Return True
            Return False
        End Get
    End Property

    Public ReadOnly Property ShowMonteur3() As Boolean
        Get
            If (MonteureAnzahl2 > 0 OrElse StundenLohn2 > 0 OrElse MonteureAnzahl3 > 0) OrElse StundenLohn3 > 0 Then Return True
            Return False
        End Get
    End Property

    Public ReadOnly Property ShowMonteur4() As Boolean
        Get
            If (MonteureAnzahl3 > 0 OrElse StundenLohn3 > 0 OrElse MonteureAnzahl4 > 0) OrElse StundenLohn4 > 0 Then Return True
            Return False
        End Get
    End Property

    Public ReadOnly Property ShowMonteur5() As Boolean
        Get
            If (MonteureAnzahl4 > 0 OrElse StundenLohn4 > 0 OrElse MonteureAnzahl5 > 0) OrElse StundenLohn5 > 0 Then Return True
            Return False
        End Get
    End Property

    Public ReadOnly Property LohnSelbstkosten() As Double

        Get
            ' Average wage raised by the wage-bound cost percentage, e.g. 32 with 50 percent gives
            ' 32*1.5=48.
            Return DurchschnittStundenlohn * (1 + LohngebundeneKosten / 100)
        End Get

    End Property

    Public ReadOnly Property DurchschnittStundenlohn() As Double
        Get
            Try
                ' Total fitters over all five slots, read from the row directly; a zero total
                ' yields 0 instead of a division by zero.
                Dim intAnzahlMonteure As Double = objRow.MonteuereAnzahl1 + objRow.MonteuereAnzahl2 + objRow.MonteuereAnzahl3 + objRow.MonteuereAnzahl4 + objRow.MonteuereAnzahl5
                If intAnzahlMonteure > 0 Then
                    ' Average of the five hourly wages weighted by fitter count, e.g. 2 fitters at
                    ' 30 and 1 at 36 give (60+36)/3=32.
                    Return (StundenLohn1 * objRow.MonteuereAnzahl1 + StundenLohn2 * objRow.MonteuereAnzahl2 + StundenLohn3 * objRow.MonteuereAnzahl3 + StundenLohn4 * objRow.MonteuereAnzahl4 + StundenLohn5 * objRow.MonteuereAnzahl5) / intAnzahlMonteure
                End If
                Return 0
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property


    Public ReadOnly Property AusloeseProStunde() As Double
        Get
            ' Prevents a division by zero when weekly work and travel hours are equal. This also
            ' covers a missing row, since both getters then return 0 before objRow is touched.
            If ArbeitsstdProWoche - FahrStdProWoche = 0 Then Return 0
            ' Allowance per productive hour: allowance days per week times the daily allowance,
            ' doubled in group-minute mode, divided by work hours minus travel hours, e.g.
            ' 5*20/(45-5)=2.5.
            Return (objRow.AuslösetageProWoche * IIf(GruppenMinuten, 2, 1) * objRow.AuslösungProTag) / (ArbeitsstdProWoche - FahrStdProWoche)
        End Get
    End Property


    ''' <summary>
    ''' Benötigt Durchschnittstundenlohn !
    ''' </summary>
    Public Sub GemeinkostenProzentBerechnen()
        ' The inverse of PreisProLohnMinuteBerechnen; it is skipped when there is no average wage,
        ' because the formula divides by it.
        If DurchschnittStundenlohn > 0 Then
            ' The stored minute price becomes an hourly price, halved in group-minute mode, and
            ' wage, allowance and special costs are subtracted. The remainder as a percent of the
            ' wage, minus the wage-bound percent, is the overhead. E.g. 1.5 per minute, wage 30,
            ' allowance 4, special 6, wage-bound 50: (90-40)*100/30-50 ≈ 116.67.
            Me.Gemeinkosten = ((((MontageProMinuteDaten * 60) / IIf(GruppenMinuten, 2, 1)) - DurchschnittStundenlohn - AusloeseProStunde - Sonderkosten) * 100 / DurchschnittStundenlohn - LohngebundeneKosten)
        End If
    End Sub



    Public Sub PreisProLohnMinuteBerechnen()
        If Me.objRow Is Nothing = False Then
            Dim lohnnebenkosten As Double = 0
            Dim lohnnebenkostenProzent As Double = 0
            Dim MontageProMinuteLohn As Double

            Dim MontageProMinute As Double = -1

            ' Despite the per-minute name this holds the average hourly wage; the division by 60
            ' comes later.
            MontageProMinuteLohn = DurchschnittStundenlohn

            ' A zero overhead is treated as unset and replaced by 100 percent; that setter
            ' notifies and may start one nested recompute.
            If Gemeinkosten = 0 Then Gemeinkosten = 100
            lohnnebenkostenProzent = (LohngebundeneKosten + Gemeinkosten) / 100

            ' The percentage surcharges apply to the wage, while Sonderkosten is added as a fixed
            ' amount per hour.
            lohnnebenkosten = MontageProMinuteLohn * lohnnebenkostenProzent + Sonderkosten

            ' Example: wage 30, wage-bound 50, overhead 100, special 6, allowance 4 give
            ' surcharges 30*1.5+6=51 and a minute price of (30+51+4)/60 ≈ 1.4167.
            MontageProMinute = (MontageProMinuteLohn + lohnnebenkosten + AusloeseProStunde) / 60

            If MontageProMinuteLohn > 0 Then

                ' Solving the price back for the overhead gives the percentage just used, so with
                ' a positive wage this writes the same Gemeinkosten again and notifies bound
                ' views.
                Me.Gemeinkosten = ((MontageProMinute * 60 - MontageProMinuteLohn - AusloeseProStunde - Sonderkosten) * 100 / MontageProMinuteLohn - LohngebundeneKosten)
            End If
            ' The stored price is doubled in group-minute mode, e.g. 1.4167 becomes 2.8333;
            ' GemeinkostenProzentBerechnen halves it again when reading it.
            MontageProMinuteDaten = IIf(GruppenMinuten, 2, 1) * MontageProMinute
            Me.PropertyChanged("DurchschnittStundenlohn")
            Me.PropertyChanged("LohnSelbstkosten")

            Me.PropertyChanged("AnzeigeMontageProMinute")
            Me.PropertyChanged("AnzeigeMontageProStunde")

            ' Str puts a leading space before positive numbers, and Trim removes it so the names
            ' read ShowMonteur2 through ShowMonteur5.
            For i As Short = 2 To 5
                Me.PropertyChanged("ShowMonteur" & Trim(Str(i)))
            Next

            Me.PropertyChanged("GemeinkostenDezimal")
            Me.PropertyChanged("Gemeinkosten")
            Me.PropertyChanged("LohngebundeneKosten")
            Me.PropertyChanged("LohngebundeneKostenDezimal")
        End If
    End Sub

#End Region

#Region " Neue zusatzpropertys, die nix mit der Datenbank sondern der Berechnung zu tun haben "
    ''' <summary>
    ''' Set while PropertyChanged runs a recompute, so notifications raised inside that recompute do
    ''' not start another one.
    ''' </summary>
    Private blnBeiWerteBerechnung As Boolean


    Public Property AnzeigeMontageProMinute() As Double
        Get
            Try : Return MontageProMinuteDaten : Catch ex As Exception : Return Nothing : End Try
        End Get
        Set(ByVal value As Double)
            ' Writes the row directly, bypassing the MontageProMinuteDaten setter, then derives
            ' the overhead from the new price. The resulting Gemeinkosten change reruns
            ' PreisProLohnMinuteBerechnen, which rebuilds the stored price from that overhead.
            objRow.MontageProMinuteDaten = value
            GemeinkostenProzentBerechnen()
            PropertyChanged("Gemeinkosten")
        End Set
    End Property

    Public Property AnzeigeMontageProStunde() As Double
        Get
            Return AnzeigeMontageProMinute * 60
        End Get

        Set(ByVal value As Double)
            ' Hourly input is passed on as a per-minute value, e.g. 90 becomes 1.5, and that
            ' setter carries out the recalculation.
            AnzeigeMontageProMinute = value / 60
            PropertyChanged("AnzeigeMontageProStunde")
        End Set

    End Property

    Public Property GemeinkostenDezimal() As Double
        Get
            ' The percentage shown as a fraction, e.g. 150 becomes 1.5.
            Return Gemeinkosten / 100
        End Get
        Set(ByVal value As Double)
            Gemeinkosten = value
            PropertyChanged("GemeinkostenDezimal")
        End Set
    End Property


    Public Property LohngebundeneKostenDezimal() As Double
        Get
            Return LohngebundeneKosten / 100
        End Get
        Set(ByVal value As Double)
            LohngebundeneKosten = value
            PropertyChanged("LohngebundeneKostenDezimal")
        End Set
    End Property

#End Region

#Region " Regelcode für das Einfügen der positionierten Zusatzkosten & gemeinkosten "

    ''' <summary>
    ''' A private event backs the interface event, so only the helper below raises it.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Private Sub PropertyChanged(Name As String)
        ' Each notification first recalculates the derived values unless a recalculation is
        ' already running; the flag is reset afterwards so later edits recompute again.
        If blnBeiWerteBerechnung = False Then
            blnBeiWerteBerechnung = True
            PreisProLohnMinuteBerechnen()
            blnBeiWerteBerechnung = False
        End If
        ' Raised whatever the flag's state, so notifications from inside the recompute still reach
        ' bindings.
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

#End Region

    ''' <summary>
    ''' The row passed here is the one all properties read and write.
    ''' </summary>
    Public Sub New(ByVal R As Quatero.Basis.DataSets.tblAuftrag_Minutenpreise.Auftrag_MinutenPreiseRow)
        objRow = R


    End Sub


    ''' <summary>
    ''' Without a row the getters return defaults and the guarded setters ignore input.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
