' Wraps one Kasse_Bestellungen row for binding; each setter writes its row column and raises
' PropertyChanged with the property's name. Speichern writes the row through the adapter given at
' construction. It can also copy the row's values into the first row of another order collection
' and save that row too. Löschen deletes the row in the database.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten.Kasse_BestellungenTableAdapters


Public Class clsDaten_Kasse_Bestellungen_Row
    Implements INotifyPropertyChanged

    Private m_Row As Kasse_Bestellungen.Kasse_BestellungenRow
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


    Public Property Row() As Kasse_Bestellungen.Kasse_BestellungenRow
        Get
            Return m_Row
        End Get
        Set(ByVal value As Kasse_Bestellungen.Kasse_BestellungenRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property
    Public Property KassenNr() As Integer
        Get

            Return Me.Row.KassenNr
        End Get
        Set(ByVal value As Integer)

            Me.Row.KassenNr = value
            PropertyChanged("KassenNr")
        End Set
    End Property
    Public Property HKZ() As String
        Get

            Return Me.Row.HKZ
        End Get
        Set(ByVal value As String)

            Me.Row.HKZ = value
            PropertyChanged("HKZ")
        End Set
    End Property
    Public Property BestellNr() As String
        Get

            Return Me.Row.BestellNr
        End Get
        Set(ByVal value As String)

            Me.Row.BestellNr = value
            PropertyChanged("BestellNr")
        End Set
    End Property
    ''' <summary>
    ''' If the column holds a fraction, CInt rounds it to the nearest whole number, with halves
    ''' going to the even one: 2.5 gives 2 and 3.5 gives 4.
    ''' </summary>
    Public Property Menge() As Integer
        Get

            Return CInt(Me.Row.Menge)
        End Get
        Set(ByVal value As Integer)

            Me.Row.Menge = value
            PropertyChanged("Menge")
        End Set
    End Property
    Public Property ArtikelIdent() As Integer
        Get

            Return Me.Row.ArtikelIdent
        End Get
        Set(ByVal value As Integer)

            Me.Row.ArtikelIdent = value
            PropertyChanged("ArtikelIdent")
        End Set
    End Property
    Public Sub Löschen()

        Row.Delete()
        objBestellungenTableAdapter.Update(Row)
        PropertyChanged("Row")
    End Sub
    Public Sub Speichern(Optional ByVal objBestellungen As clsDaten_Kasse_Bestellungen = Nothing)
        ' The flag also ends the chain when the first row of objBestellungen is this same wrapper,
        ' since that nested Speichern then returns at once.
        If BeimSpeichern Then Exit Sub
        BeimSpeichern = True

        objBestellungenTableAdapter.Update(Row)

        ' Index 0 is read without a count check, so the passed collection needs at least one
        ' entry.
        If Not objBestellungen Is Nothing AndAlso Not objBestellungen.Rows Is Nothing Then


            ' Each assignment goes through the target's property setter and raises its
            ' PropertyChanged. The final save passes Nothing, so the copy does not repeat.
            objBestellungen.Rows(0).KassenNr = UtilInt.NZ(Me.KassenNr, 0)
            objBestellungen.Rows(0).HKZ = UtilString.NZ(Me.HKZ, "")
            objBestellungen.Rows(0).BestellNr = UtilString.NZ(Me.BestellNr, "")
            objBestellungen.Rows(0).ArtikelIdent = UtilInt.NZ(Me.ArtikelIdent, 0)
            objBestellungen.Rows(0).Menge = CInt(UtilDouble.NZ(Me.Menge, 0))
            objBestellungen.Rows(0).Speichern(Nothing)

        End If

        BeimSpeichern = False
    End Sub
    Private BeimSpeichern As Boolean = False
    Public Sub New(ByVal R As Kasse_Bestellungen.Kasse_BestellungenRow, ByVal objBestellungenTableAdapter As Kasse_BestellungenTableAdapter)
        Row = R
        Me.objBestellungenTableAdapter = objBestellungenTableAdapter
    End Sub
    ''' <summary>
    ''' Leaves Row and the adapter as Nothing; properties and saves need both to be set first.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub
    Private objBestellungenTableAdapter As Kasse_BestellungenTableAdapter

    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
End Class
