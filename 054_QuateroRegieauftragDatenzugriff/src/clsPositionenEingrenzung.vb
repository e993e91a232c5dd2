' Holds the print-range settings for the positions of a Regie order and exposes them for WPF
' binding. Positions are limited by a running-number range, taken from chosen start and end
' positions when those exist. They can also be limited by a range of surcharge groups loaded from
' the ZuschlagGruppen table, and PositionInEingrenzung applies both tests to one position.
' Druckdatum reads and writes the print or invoice date that belongs to the order's current
' status. Everything is reached through the position collection passed to the constructor, which
' also supplies the order itself.
Option Compare Text
Imports System.Windows.Data
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag
Imports System.ComponentModel
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports System.Data
Imports System.Reflection
Imports Quatero.Basis.WPF
Public Class clsPositionenEingrenzung
    Implements INotifyPropertyChanged
    Public Overridable Property ProgID As String
    Public Sub ReloadEingrenzungen()
    End Sub

    Private intSelectedTabIndex As Integer = 0
    Public Property SelectedTabIndex As Integer
        Get
            Return intSelectedTabIndex

        End Get
        Set(ByVal value As Integer)
            intSelectedTabIndex = value
            PropertyChanged("SelectedTabIndex")
        End Set
    End Property
    Public Property ParentPositionCollection As clsKleinteilElementeCollection
    ''' <summary>
    ''' Built lazily on first read from its own CollectionViewSource, so the Von and Bis lists have
    ''' separate current items while sharing the same source collection and filter.
    ''' </summary>
    Protected objVonPositionenView As CollectionView
    Public Property VonPositionen As CollectionView
        Get
            If objVonPositionenView Is Nothing Then
                Dim t As New CollectionViewSource
                t.Source = ParentPositionCollection
                objVonPositionenView = t.View
                ' Hides positions whose Zeilentyp is 110 from the selection list.
                objVonPositionenView.Filter = AddressOf PositionAnzeigen
            End If
            Return objVonPositionenView
        End Get
        Set(ByVal value As CollectionView)
            objVonPositionenView = value
            PropertyChanged("VonPositionen")
        End Set
    End Property
    Protected objBisPositionenView As CollectionView
    Public Property BisPositionen As CollectionView
        Get
            If objBisPositionenView Is Nothing Then
                Dim t As New CollectionViewSource
                t.Source = ParentPositionCollection
                objBisPositionenView = t.View
                objBisPositionenView.Filter = AddressOf PositionAnzeigen
            End If
            Return objBisPositionenView


        End Get
        Set(ByVal value As CollectionView)
            objBisPositionenView = value
            PropertyChanged("BisPositionen")
        End Set
    End Property
    ''' <summary>
    ''' Filter callback for both views. Any item that is not a position, or whose test throws, stays
    ''' visible, because a failed DirectCast lands in the Catch.
    ''' </summary>
    Private Function PositionAnzeigen(ByVal i As Object) As Boolean
        Try
            Return NZ(DirectCast(i, clsKleinteilElementeEntity).Zeilentyp) <> 110
        Catch ex As Exception

            Return True
        End Try

    End Function

    Private intAnzahlExemplare As Integer = 1
    Public Property AnzahlExemplare As Integer
        Get
            Return intAnzahlExemplare
        End Get
        Set(ByVal value As Integer)
            intAnzahlExemplare = value
            PropertyChanged("AnzahlExemplare")
        End Set
    End Property
    ''' <summary>
    ''' Picks the stored print date that matches the order's status and falls back to today when
    ''' that date is unset or the status has no case. Rechnung, Wartungsrechnung and Sammelrechnung
    ''' all share RechnungsDatum, and Auftrag shares Auftrag_GedrucktAm with Wartungsauftrag.
    ''' </summary>
    Public Property Druckdatum As Date
        Get
            Dim tResult As Date = Date.Today
            Select Case Regieauftrag.AuftragStatus
                Case TypAuftragStatus.RegieAngebot
                    If Regieauftrag.Angebot_GedrucktAm.HasValue Then
                        tResult = Regieauftrag.Angebot_GedrucktAm
                    End If
                Case TypAuftragStatus.RegieArbeitsauftrag
                    If Regieauftrag.Arbeitsauftrag_GedrucktAm.HasValue Then
                        tResult = Regieauftrag.Arbeitsauftrag_GedrucktAm
                    End If
                Case TypAuftragStatus.RegieAuftrag, TypAuftragStatus.RegieWartungsauftrag
                    If Regieauftrag.Auftrag_GedrucktAm.HasValue Then
                        tResult = Regieauftrag.Auftrag_GedrucktAm
                    End If
                Case TypAuftragStatus.RegieGutschrift
                    If Regieauftrag.Gutschrift_GedrucktAm.HasValue Then
                        tResult = Regieauftrag.Gutschrift_GedrucktAm
                    End If

                Case TypAuftragStatus.RegieLieferschein
                    If Regieauftrag.Lieferschein_GedrucktAm.HasValue Then
                        tResult = Regieauftrag.Lieferschein_GedrucktAm
                    End If
                Case TypAuftragStatus.RegieRechnung, TypAuftragStatus.RegieWartungsrechnung
                    If Regieauftrag.RechnungsDatum.HasValue Then
                        tResult = Regieauftrag.RechnungsDatum
                    End If

                Case TypAuftragStatus.RegieSammelrechnung
                    If Regieauftrag.RechnungsDatum.HasValue Then
                        tResult = Regieauftrag.RechnungsDatum
                    End If

            End Select
            Return tResult
        End Get
        Set(ByVal value As Date)
            ' Writes to the same field the getter reads for the current status. For a status
            ' without a case nothing is stored, but the change notification is still raised.
            Select Case Regieauftrag.AuftragStatus
                Case TypAuftragStatus.RegieAngebot
                    Regieauftrag.Angebot_GedrucktAm = value
                Case TypAuftragStatus.RegieArbeitsauftrag
                    Regieauftrag.Arbeitsauftrag_GedrucktAm = value
                Case TypAuftragStatus.RegieWartungsauftrag, TypAuftragStatus.RegieAuftrag
                    Regieauftrag.Auftrag_GedrucktAm = value
                Case TypAuftragStatus.RegieGutschrift
                    Regieauftrag.Gutschrift_GedrucktAm = value
                Case TypAuftragStatus.RegieLieferschein
                    Regieauftrag.Lieferschein_GedrucktAm = value
                Case TypAuftragStatus.RegieWartungsrechnung, TypAuftragStatus.RegieRechnung
                    Regieauftrag.RechnungsDatum = value
                Case TypAuftragStatus.RegieSammelrechnung
                    Regieauftrag.RechnungsDatum = value

            End Select
            PropertyChanged("Druckdatum")
        End Set
    End Property
    Private strVonLfdNummer As Integer = 0
    ''' <summary>
    ''' Taken from the chosen start position when one exists (the VonPosition getter may first pick
    ''' a default); the stored number is used only when there is none.
    ''' </summary>
    Public Overridable Property VonLfdNummer As Integer
        Get
            If Not VonPosition Is Nothing Then
                Return objVonPosition.LfdNummer
            Else
                Return strVonLfdNummer
            End If

        End Get
        Set(ByVal value As Integer)
            If Not objVonPosition Is Nothing Then
                Debug.Print("Da ist noch was faul")
            Else
                strVonLfdNummer = value
            End If
            PropertyChanged("VonLfdNummer")
        End Set
    End Property
    Public strBisLfdNummer As Integer = 0
    ''' <summary>
    ''' Read from the chosen end position when one exists, otherwise from the stored value. The
    ''' setter always writes the stored value, which the getter ignores while an end position
    ''' exists.
    ''' </summary>
    Public Overridable Property BisLfdNummer As Integer
        Get
            If Not BisPosition Is Nothing Then
                Return objBisPosition.LaufendeNummer
            Else
                Return strBisLfdNummer
            End If

        End Get
        Set(ByVal value As Integer)
            strBisLfdNummer = value
            PropertyChanged("BisLfdNummer")
        End Set
    End Property
    Private objVonPosition As clsKleinteilElementeEntity
    ''' <summary>
    ''' Defaults lazily to the second element of the collection (index 1), and only when there are
    ''' at least two. With five positions it becomes the element at index 1; with one it stays
    ''' Nothing and VonLfdNummer uses its stored value.
    ''' </summary>
    Public Property VonPosition As clsKleinteilElementeEntity
        Get
            If objVonPosition Is Nothing Then
                If Not ParentPositionCollection Is Nothing Then
                    If ParentPositionCollection.Count > 1 Then
                        objVonPosition = ParentPositionCollection.ElementAt(1)
                    End If
                End If
            End If
            Return objVonPosition
        End Get
        Set(ByVal value As clsKleinteilElementeEntity)
            objVonPosition = value
            PropertyChanged("VonPosition")
        End Set
    End Property

    Private objBisPosition As clsKleinteilElementeEntity
    ''' <summary>
    ''' Defaults lazily to the last element under the same at-least-two condition, so with five
    ''' positions it is the element at index 4.
    ''' </summary>
    Public Property BisPosition As clsKleinteilElementeEntity
        Get
            If objBisPosition Is Nothing Then
                If Not ParentPositionCollection Is Nothing Then
                    If ParentPositionCollection.Count > 1 Then
                        objBisPosition = ParentPositionCollection.Last
                    End If
                End If
            End If
            Return objBisPosition
        End Get
        Set(ByVal value As clsKleinteilElementeEntity)
            objBisPosition = value
            PropertyChanged("BisPosition")
        End Set
    End Property
    Private blnMitEingrenzungZuschlagGruppe As Boolean
    ''' <summary>
    ''' Set by the constructor when any position carries a surcharge group. The constructor writes
    ''' the field directly, so no notification is raised then.
    ''' </summary>
    Public Property MitEingrenzungZuschlagGruppe As Boolean
        Get
            Return blnMitEingrenzungZuschlagGruppe
        End Get
        Set(ByVal value As Boolean)
            blnMitEingrenzungZuschlagGruppe = value
            PropertyChanged("MitEingrenzungZuschlagGruppe")
        End Set
    End Property

    Private blnMitZuschlagGruppe As Boolean = False
    Public Property MitZuschlagGruppe As Boolean
        Get
            Return blnMitZuschlagGruppe
        End Get
        Set(ByVal value As Boolean)
            blnMitZuschlagGruppe = value
            PropertyChanged("MitZuschlagGruppe")
        End Set
    End Property

    Private objDTZuGr As DataTable
    ''' <summary>
    ''' Loaded from the database on first use and cached for the lifetime of the object.
    ''' </summary>
    Private ReadOnly Property ZuschlagGruppen As DataTable
        Get
            If objDTZuGr Is Nothing Then
                objDTZuGr = SqlConnect.OpenDataset("SELECT Nummer,Bezeichnung,KleinZuschlag AS Zuschlag,[DM/MIN] FROM ZuschlagGruppen ORDER BY Nummer").Tables(0)
            End If
            Return objDTZuGr
        End Get
    End Property
    ''' <summary>
    ''' Each read returns a view over a new copy of the table, so the Von and Bis lists never share
    ''' sorting, filtering or current row.
    ''' </summary>
    Public ReadOnly Property VonZuschlagGruppen As DataView
        Get
            Return ZuschlagGruppen.Copy.DefaultView
        End Get
    End Property
    Public ReadOnly Property BisZuschlagGruppen As DataView
        Get
            Return ZuschlagGruppen.Copy.DefaultView
        End Get
    End Property


    Private strVonZuschlagGruppe As String = ""
    Public Overridable Property VonZuschlagGruppe As String
        Get
            Return strVonZuschlagGruppe
        End Get
        Set(ByVal value As String)
            strVonZuschlagGruppe = value
            PropertyChanged("VonZuschlagGruppe")
        End Set
    End Property

    Private strBisZuschlagGruppe As String = ""
    Public Overridable Property BisZuschlagGruppe As String
        Get
            Return strBisZuschlagGruppe
        End Get
        Set(ByVal value As String)
            strBisZuschlagGruppe = value
            PropertyChanged("BisZuschlagGruppe")
        End Set
    End Property

    Private blnZuschlagGruppenEingrenzung As Boolean
    Public Property ZuschlagGruppenEingrenzung As Boolean
        Get
            Return blnZuschlagGruppenEingrenzung
        End Get
        Set(ByVal value As Boolean)
            blnZuschlagGruppenEingrenzung = value
            PropertyChanged("ZuschlagGruppenEingrenzung")
        End Set
    End Property

    ''' <summary>
    ''' Private event that implements INotifyPropertyChanged; it is raised only through the
    ''' overridable PropertyChanged method.
    ''' </summary>
    Private Event INotifyPropertyChanged_PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private blnPosOhneZuschlagGruppe As Boolean
    Public Overridable Property PosOhneZuschlagGruppe As Boolean
        Get
            Return blnPosOhneZuschlagGruppe
        End Get
        Set(ByVal value As Boolean)
            blnPosOhneZuschlagGruppe = value
            PropertyChanged("PosOhneZuschlagGruppe")
        End Set
    End Property

    Private objTermin As clsKT_ABA_TerminEntity = Nothing
    Public Property Termin As clsKT_ABA_TerminEntity
        Get
            Return objTermin
        End Get
        Set(ByVal value As clsKT_ABA_TerminEntity)
            objTermin = value
            PropertyChanged("Termin")
        End Set
    End Property


    ''' <summary>
    ''' Inclusive range test on strings in which an empty bound is open. Option Compare Text makes
    ''' the comparison ignore case, so Von "a" and Bis "c" accept "B". Integer arguments arrive
    ''' converted to their decimal text and are compared as text, and 0 becomes "0" rather than "",
    ''' so a numeric bound of 0 still applies.
    ''' </summary>
    Private Function StringEingrenzungOK(ByVal Von As String, ByVal Bis As String, ByVal Wert As String) As Boolean

        If Von <> "" AndAlso Bis <> "" Then
            Return Von <= Wert AndAlso Wert <= Bis
        ElseIf Von <> "" Then
            Return Von <= Wert
        ElseIf Bis <> "" Then
            Return Wert <= Bis
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Hierarchy levels always pass, and other positions must fit the running-number range. When
    ''' MitZuschlagGruppe is on, a position with a blank group passes only if PosOhneZuschlagGruppe
    ''' is set, and any other position must also fit the group range. The function name serves as
    ''' the result variable.
    ''' </summary>
    Public Overridable Function PositionInEingrenzung(ByVal Pos As clsKleinteilElementeEntity) As Boolean
        If Pos.IsHierarchiestufe Then
            Return True
        Else
            PositionInEingrenzung = StringEingrenzungOK(VonLfdNummer, BisLfdNummer, Pos.LfdNummer)
            If PositionInEingrenzung AndAlso MitZuschlagGruppe Then
                If Trim(Pos.ZuschlGr.ToString) = "" Then
                    PositionInEingrenzung = PosOhneZuschlagGruppe
                Else
                    PositionInEingrenzung = StringEingrenzungOK(VonZuschlagGruppe, BisZuschlagGruppe, Pos.ZuschlGr)
                End If
            End If
        End If
    End Function
    Public Overridable Sub PropertyChanged(ByVal Name As String)
        RaiseEvent INotifyPropertyChanged_PropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
    ''' <summary>
    ''' Uses reflection over the public properties of the runtime type, including those of
    ''' subclasses, and notifies only properties typed Double, String, Byte, Integer or Boolean.
    ''' Date, view and entity properties such as Druckdatum or VonPosition are not notified.
    ''' </summary>
    Public Overridable Sub NotifyAllPropertiesChanged()
        Dim tTyp As Type = Me.GetType
        For Each F As PropertyInfo In tTyp.GetProperties
            Select Case F.PropertyType
                Case GetType(Double), GetType(String), GetType(Byte), GetType(Integer), GetType(Boolean)
                    PropertyChanged(F.Name)
            End Select

        Next
    End Sub
    ''' <summary>
    ''' Example: numbers 1 and 20 with groups "A" and "C" give "1-20;A-C;"; with no group bounds the
    ''' result is "1-20;-;".
    ''' </summary>
    Public Function EingrenzungKey() As String
        Return VonLfdNummer & "-" & BisLfdNummer & ";" & VonZuschlagGruppe & "-" & BisZuschlagGruppe & ";"
    End Function
    ''' <summary>
    ''' Returns Nothing when no parent collection is set.
    ''' </summary>
    Public ReadOnly Property Regieauftrag() As clsRegieauftrag
        Get
            If ParentPositionCollection IsNot Nothing Then
                Return ParentPositionCollection.Regieauftrag
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Scans the positions only until the first non-blank surcharge group is found.
    ''' </summary>
    Public Sub New(ByVal ParentCol As clsKleinteilElementeCollection)
        ParentPositionCollection = ParentCol
        For Each P As clsKleinteilElementeEntity In ParentCol
            If P.ZuschlGr.Trim <> "" Then
                blnMitEingrenzungZuschlagGruppe = True
                Exit For
            End If
        Next

    End Sub
End Class
