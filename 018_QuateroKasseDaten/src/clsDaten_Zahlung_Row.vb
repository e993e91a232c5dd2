' Wraps one typed KassenzahlungenRow and exposes its columns as properties that raise change
' notifications for data binding. Every property reads and writes straight through the held Row,
' so the wrapper keeps no copy of the values. Löschen and Speichern write the row to the database
' through the table adapter passed to the constructor. Speichern can also copy amounts and the
' payment type into the first row of a clsDaten_Belege object and save that row as well. Row and
' the adapter must both be set before the properties or methods are used.
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports lorreZo
Imports Belletra.POS.KassenZahlungenTableAdapters

''' <summary>
''' Implements INotifyPropertyChanged through the private event near the end of the class, which the
''' public PropertyChanged sub raises.
''' </summary>
Public Class clsDaten_Zahlung_Row
    Implements INotifyPropertyChanged

#Region "Eigenschaften"
    ''' <summary>
    ''' The wrapped row. It is Nothing after the parameterless constructor, and then every property
    ''' access below throws a NullReferenceException until Row is assigned.
    ''' </summary>
    Private m_Row As KassenZahlungen.KassenzahlungenRow
    ''' <summary>
    ''' Row des Belegs
    ''' </summary>
    Public Property Row() As KassenZahlungen.KassenzahlungenRow
        Get
            Return m_Row
        End Get
        Set(ByVal value As KassenZahlungen.KassenzahlungenRow)
            m_Row = value
            ' Replacing the row announces only "Row", so listeners bound to single column
            ' properties get no per-name notification and must refresh on "Row".
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' Kassennummer
    ''' </summary>
    Public Property KassenNr() As Integer
        Get
            Return Row.KassenNr
        End Get
        Set(ByVal Value As Integer)
            ' Each setter passes the incoming value through the matching NZ helper with a fallback
            ' (0 for numbers, an empty string for text), writes the result into the column, and
            ' then raises the change under the property's own name. The properties below follow
            ' the same pattern.
            Row.KassenNr = UtilInt.NZ(Value, 0)
            PropertyChanged("KassenNr")
        End Set
    End Property

    ''' <summary>
    ''' Belegnummer
    ''' </summary>
    Public Property BelegNr() As Integer
        Get
            Return Row.BelegNr
        End Get
        Set(ByVal Value As Integer)
            Row.BelegNr = UtilInt.NZ(Value, 0)
            PropertyChanged("BelegNr")
        End Set
    End Property

    ''' <summary>
    ''' Lfd Nr
    ''' </summary>
    Public Property LfdNr() As Integer
        Get
            Return Row.LfdNr
        End Get
        Set(ByVal Value As Integer)
            Row.LfdNr = UtilInt.NZ(Value, 0)
            PropertyChanged("LfdNr")
        End Set
    End Property

    ''' <summary>
    ''' Bemerkung
    ''' </summary>
    Public Property Bemerkung() As String
        Get
            Return Row.Bemerkung
        End Get
        Set(ByVal Value As String)
            Row.Bemerkung = UtilString.NZ(Value, "")
            PropertyChanged("Bemerkung")
        End Set
    End Property

    ''' <summary>
    ''' ZahlungsBetrag
    ''' </summary>
    Public Property ZahlungsBetrag() As Double
        Get
            Return Row.ZahlungsBetrag
        End Get
        Set(ByVal Value As Double)
            Row.ZahlungsBetrag = UtilDouble.NZ(Value, 0)
            PropertyChanged("ZahlungsBetrag")
        End Set
    End Property

    ''' <summary>
    ''' ÜbergabeBetrag
    ''' </summary>
    Public Property ÜbergabeBetrag() As Double
        Get
            Return Row.ÜbergabeBetrag
        End Get
        Set(ByVal Value As Double)
            Row.ÜbergabeBetrag = UtilDouble.NZ(Value, 0)
            PropertyChanged("ÜbergabeBetrag")
        End Set
    End Property

    ''' <summary>
    ''' RückgabeBetrag
    ''' </summary>
    Public Property RückgabeBetrag() As Double
        Get
            Return Row.RückgabeBetrag
        End Get
        Set(ByVal Value As Double)
            Row.RückgabeBetrag = UtilDouble.NZ(Value, 0)
            PropertyChanged("RückgabeBetrag")
        End Set
    End Property

    ''' <summary>
    ''' ScheckNr
    ''' </summary>
    Public Property ScheckNr() As String
        Get
            Return Row.ScheckNr
        End Get
        Set(ByVal Value As String)
            Row.ScheckNr = UtilString.NZ(Value, "")
            PropertyChanged("ScheckNr")
        End Set
    End Property

    ''' <summary>
    ''' GirooKontoNr
    ''' </summary>
    Public Property GiroKontoNr() As String
        Get
            Return Row.GiroKontoNr
        End Get
        Set(ByVal Value As String)
            Row.GiroKontoNr = UtilString.NZ(Value, "")
            PropertyChanged("GiroKontoNr")
        End Set
    End Property

    ''' <summary>
    ''' BLZ
    ''' </summary>
    Public Property BLZ() As String
        Get
            Return Row.BLZ
        End Get
        Set(ByVal Value As String)
            Row.BLZ = UtilString.NZ(Value, "")
            PropertyChanged("BLZ")
        End Set
    End Property

    ''' <summary>
    ''' KartenZahl
    ''' </summary>
    Public Property KartenZahl() As String
        Get
            Return Row.KartenZahl
        End Get
        Set(ByVal Value As String)
            Row.KartenZahl = UtilString.NZ(Value, "")
            PropertyChanged("KartenZahl")
        End Set
    End Property

    ''' <summary>
    ''' CCNummer
    ''' </summary>
    Public Property CCNummer() As String
        Get
            Return Row.CCNummer
        End Get
        Set(ByVal Value As String)
            Row.CCNummer = UtilString.NZ(Value, "")
            PropertyChanged("CCNummer")
        End Set
    End Property

    ''' <summary>
    ''' Gesellschaft
    ''' </summary>
    Public Property Gesellschaft() As String
        Get
            Return Row.Gesellschaft
        End Get
        Set(ByVal Value As String)
            Row.Gesellschaft = UtilString.NZ(Value, "")
            PropertyChanged("Gesellschaft")
        End Set
    End Property

    ''' <summary>
    '''ZahlungsArt     
    ''' </summary>
    Public Property ZahlungsArt() As Integer
        Get
            Return Row.ZahlungsArt
        End Get
        Set(ByVal Value As Integer)
            Row.ZahlungsArt = UtilInt.NZ(Value, 0)
            PropertyChanged("ZahlungsArt")
        End Set
    End Property

    ''' <summary>
    '''VorgangsArt
    ''' </summary>
    Public Property VorgangsArt() As String
        Get
            Return Row.VorgangsArt
        End Get
        Set(ByVal Value As String)
            Row.VorgangsArt = UtilString.NZ(Value, "")
            PropertyChanged("VorgangsArt")
        End Set
    End Property


    ''' <summary>
    'Skonto     
    ''' </summary>
    Public Property Skonto() As Double
        Get
            Return Row.Skonto
        End Get
        Set(ByVal Value As Double)
            Row.Skonto = UtilDouble.NZ(Value, 0)
            PropertyChanged("Skonto")
        End Set
    End Property


    ''' <summary>
    'SkontoBetrag
    ''' </summary>
    Public Property SkontoBetrag() As Double
        Get
            Return Row.SkontoBetrag
        End Get
        Set(ByVal Value As Double)
            Row.SkontoBetrag = UtilDouble.NZ(Value, 0)
            PropertyChanged("SkontoBetrag")
        End Set
    End Property


    ''' <summary>
    'Konto_Inhaber
    ''' </summary>
    Public Property Konto_Inhaber() As String
        Get
            Return Row.Konto_Inhaber
        End Get
        Set(ByVal Value As String)
            Row.Konto_Inhaber = UtilString.NZ(Value, "")
            PropertyChanged("Konto_Inhaber")
        End Set
    End Property


    ''' <summary>
    'Datum
    ''' </summary>
    Public Property Datum() As Date
        Get
            ' Unlike the other getters, this one also passes the column through UtilDate.NZ with a
            ' fixed fallback date.
            Return UtilDate.NZ(Row.Datum, "01.01.1900")
        End Get
        Set(ByVal Value As Date)
            ' This setter raises no change notification, so the timestamp that Speichern writes is
            ' not announced to listeners.
            Row.Datum = UtilDate.NZ(Value, "01.01.1900")
        End Set
    End Property


    ''' <summary>
    'Kunden_DSGVO
    ''' </summary>
    Public Property DSGVO_Daten() As String
        Get
            Return Row.DSGVO_Daten
        End Get
        Set(ByVal Value As String)
            Row.DSGVO_Daten = UtilString.NZ(Value)
            PropertyChanged("DSGVO_Daten")
        End Set
    End Property


    ''' <summary>
    ''' The Easyzvt properties follow the same write-through pattern, but NZ is called without an
    ''' explicit fallback argument.
    ''' </summary>
    Public Property Easyzvt_Haendlerbeleg() As String
        Get
            Return Row.Easyzvt_Haendlerbeleg
        End Get
        Set(ByVal Value As String)
            Row.Easyzvt_Haendlerbeleg = UtilString.NZ(Value)
            PropertyChanged("Easyzvt_Haendlerbeleg")
        End Set
    End Property


    Public Property Easyzvt_HaendlerbelegOptional() As Boolean
        Get
            Return Row.Easyzvt_HaendlerbelegOptional
        End Get
        Set(ByVal Value As Boolean)
            Row.Easyzvt_HaendlerbelegOptional = UtilString.NZ(Value)
            PropertyChanged("Easyzvt_HaendlerbelegOptional")
        End Set
    End Property


    Public Property Easyzvt_BelegNr() As String
        Get
            Return Row.Easyzvt_BelegNr
        End Get
        Set(ByVal Value As String)
            Row.Easyzvt_BelegNr = UtilString.NZ(Value)
            PropertyChanged("Easyzvt_BelegNr")
        End Set
    End Property


    Public Property Easyzvt_Drucktext() As String
        Get
            Return Row.Easyzvt_Drucktext
        End Get
        Set(ByVal Value As String)
            Row.Easyzvt_Drucktext = UtilString.NZ(Value)
            PropertyChanged("Easyzvt_Drucktext")
        End Set
    End Property

#End Region

#Region "Methoden"
    ''' <summary>
    ''' eine Zahlung löschen
    ''' </summary>
    Public Sub Löschen()
        ' Delete only marks the row as deleted in its DataTable, and the following Update sends
        ' the deletion to the database. After that the row's values can no longer be read, so the
        ' properties should not be used after Löschen.
        Row.Delete()
        objZahlungenTableAdapter.Update(Row)
        ' Property Changed des Wrapper Objecte auslösen
        PropertyChanged("Row")
    End Sub

    ''' <summary>
    ''' Re-entry guard. It stays set while a save runs, so a nested call to Speichern, for example
    ''' one triggered while the receipt row is being saved, returns at once instead of saving again.
    ''' </summary>
    Private BeimSpeichern As Boolean = False

    ''' <summary>
    ''' Speichern
    ''' </summary>
    Public Sub Speichern(Optional ByVal objBeleg As clsDaten_Belege = Nothing, Optional ByVal ZweiteZahlung As Boolean = False)
        If BeimSpeichern Then Exit Sub
        BeimSpeichern = True
        ' The timestamp is set before Update so that the stored row carries the save time.
        Datum = Now()               ' Datums stempel aktuell der Rows 
        ' The payment row is written first, and only afterwards is the receipt row updated and
        ' saved.
        objZahlungenTableAdapter.Update(Row)


        ' Without a receipt object, or when its Rows is Nothing, only the payment row is saved.
        If Not objBeleg Is Nothing Then
            If Not objBeleg.Rows Is Nothing Then
                ' Example: with ZweiteZahlung True, ÜbergabeBetrag 20 and ZahlungsArt 3,
                ' Rows(0).ÜbergabeBetrag2 becomes 20 and ZahlungsArt2 becomes 3, while the
                ' receipt's ZahlungsBetrag, ZahlungsArt and ÜbergabeBetrag stay as they were. With
                ' False, those three primary fields are overwritten instead.
                If ZweiteZahlung Then
                    objBeleg.Rows(0).ÜbergabeBetrag2 = UtilDouble.NZ(ÜbergabeBetrag, 0)
                    objBeleg.Rows(0).ZahlungsArt2 = UtilInt.NZ(ZahlungsArt, 0)
                Else
                    objBeleg.Rows(0).ZahlungsBetrag = UtilDouble.NZ(ZahlungsBetrag, 0)
                    objBeleg.Rows(0).ZahlungsArt = UtilInt.NZ(ZahlungsArt, 0)
                    objBeleg.Rows(0).ÜbergabeBetrag = UtilDouble.NZ(ÜbergabeBetrag, 0)
                End If
                ' RückgabeBetrag is copied in both branches, so a second payment replaces the
                ' receipt's change amount with its own value.
                objBeleg.Rows(0).RückgabeBetrag = UtilDouble.NZ(RückgabeBetrag, 0)
                ' Only the first receipt row receives the values and is saved.
                objBeleg.Rows(0).Speichern()
            End If
        End If
        ' The flag is cleared at the end so that later calls can save again.
        BeimSpeichern = False


    End Sub
#End Region

#Region "INotifyPropertyChanged-Schnittstelle"

    ''' <summary>
    ''' The interface event is declared Private under a different name. Outside code subscribes
    ''' through INotifyPropertyChanged, and in the shown code it is raised only by the
    ''' PropertyChanged sub below.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Every setter except Datum calls this with its property name. Löschen also calls it with
    ''' "Row", and outside code can call it to announce a change.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region

#Region "Konstruktor"
    ''' <summary>
    ''' Used by both Löschen and Speichern for all database writes. It is Nothing after the
    ''' parameterless constructor.
    ''' </summary>
    Private objZahlungenTableAdapter As KassenZahlungenTableAdapters.KassenzahlungenTableAdapter
    Public Sub New(ByVal R As KassenZahlungen.KassenzahlungenRow, ByVal objZahlungenTableAdapter As KassenZahlungenTableAdapters.KassenzahlungenTableAdapter)
        ' Assigning through the Row property raises "Row", although no listener can be attached
        ' yet during construction.
        Row = R
        Me.objZahlungenTableAdapter = objZahlungenTableAdapter
    End Sub

    Public Sub New()
        ' Leaves both the row and the adapter as Nothing. Row can be assigned later through its
        ' property, while the adapter is set only by the other constructor.
        Me.New(Nothing, Nothing)
    End Sub

#End Region
End Class
