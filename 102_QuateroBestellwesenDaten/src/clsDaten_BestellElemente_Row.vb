' Wraps one BestellElemente.BestellElementeRow of a typed DataSet in an object that UI bindings
' can use, and writes its changes back through a BestellElementeTableAdapter. Every getter reads a
' row column through the UtilString, UtilDouble, UtilInt, UtilBool or UtilDate NZ helpers and
' returns a fixed default when no row is assigned. Every setter writes the value back through the
' same helpers and raises PropertyChanged. The Ek, Rabatt, Stueck, Stueck_Bestellt, Bestellen,
' Bestellt and PositionsNummer setters also call Speichern, which sends the row to the database
' right away. The BeimSpeichern flag stops Speichern from running again while an update it started
' is still in progress.
Imports Quatero.Bestellwesen.Daten.BestellElementeTableAdapters
Imports System.Data
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel


Public Class clsDaten_BestellElemente_Row_Definition
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Adapter used by Speichern and Löschen; when it is Nothing both skip the database call, so
    ''' changes stay only in the DataTable.
    ''' </summary>
    Public objElementeTableAdapter As BestellElementeTableAdapter

    Private m_Row As BestellElemente.BestellElementeRow
    ''' <summary>
    ''' Setting a new row raises a notification only for "Row", not for each column property, so
    ''' bound views that watch single properties will not refresh by themselves.
    ''' </summary>
    Public Shadows Property Row() As BestellElemente.BestellElementeRow
        Get
            If m_Row Is Nothing Then Return Nothing
            Return m_Row
        End Get
        Set(ByVal value As BestellElemente.BestellElementeRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' Sets a public instance property by name, ignoring case, through reflection, so the real
    ''' setter runs with all its side effects: notifications and, for saving properties, Speichern.
    ''' For example Set_Property("stueck", 5.0) reaches Stueck, raises Stueck and Rest, and updates
    ''' the database. A name that matches no property is silently ignored.
    ''' </summary>
    Public Sub Set_Property(ByVal PropName As String, ByVal Value As Object)
        Dim p As Reflection.PropertyInfo

        Dim t As Type = Me.GetType

        ' Property mit object aufrufen
        p = t.GetProperty(PropName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
        If (p IsNot Nothing) Then
            ' PropertyInfo.SetValue does not convert types, so Value must already have the
            ' property's type, for example a Double for Stueck, or an ArgumentException is thrown.
            p.SetValue(Me, Value, Nothing)
            Debug.Print(PropName & ":" & p.GetValue(Me, Nothing))
        End If
    End Sub

    ''' <summary>
    ''' Setters have no null check on Row, so callers can test this first; a setter used without a
    ''' row throws a NullReferenceException.
    ''' </summary>
    Public ReadOnly Property RowIsBesetzt As Boolean
        Get
            Return Row IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Getters return an empty string, 0 or False when no row is assigned, so bindings can read a
    ''' wrapper that has no row.
    ''' </summary>
    Public Shadows Property KopfNummer() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.KopfNummer, "")
        End Get
        Set(ByVal value As String)
            Row.KopfNummer = UtilString.NZ(value, "")
            PropertyChanged("KopfNummer")
        End Set
    End Property

    Public Overridable Shadows Property LaufendeNummer() As Integer
        Get
            If Row Is Nothing Then Return 0
            Return UtilString.NZ(Row.LaufendeNummer, "")
        End Get
        Set(ByVal value As Integer)
            Row.LaufendeNummer = UtilString.NZ(value, "")
            PropertyChanged("LaufendeNummer")
        End Set
    End Property

    Public Overridable Shadows Property MatchCode() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.MatchCode, "")
        End Get
        Set(ByVal value As String)
            Row.MatchCode = UtilString.NZ(value, "")
            PropertyChanged("MatchCode")
        End Set
    End Property
    Public Overridable Shadows Property ArtikelNummer() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.ArtikelNummer, "")
        End Get
        Set(ByVal value As String)
            Row.ArtikelNummer = UtilString.NZ(value, "")
            PropertyChanged("ArtikelNummer")
        End Set
    End Property

    Public Shadows Property HKZ() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.HKZ, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ = UtilString.NZ(value, "")
            PropertyChanged("HKZ")
        End Set
    End Property

    Public Shadows Property Bezeichnung() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.Bezeichnung, "")
        End Get
        Set(ByVal value As String)
            Row.Bezeichnung = UtilString.NZ(value, "")
            PropertyChanged("Bezeichnung")
        End Set
    End Property
    Public Overridable Shadows Property BestellNummer() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.BestellNummer, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNummer = UtilString.NZ(value, "")
            PropertyChanged("BestellNummer")
        End Set
    End Property

    ''' <summary>
    ''' Text1, Text2 and Text3 also announce "AnzeigeKurztext", a name that this class does not
    ''' declare, so any listener that shows text built from the three fields refreshes when one of
    ''' them changes.
    ''' </summary>
    Public Overridable Shadows Property Text1() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.Text1, "")
        End Get
        Set(ByVal value As String)
            Row.Text1 = UtilString.NZ(value, "")
            PropertyChanged("Text1")
            PropertyChanged("AnzeigeKurztext")

        End Set
    End Property
    Public Overridable Shadows Property Text2() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.Text2, "")
        End Get
        Set(ByVal value As String)
            Row.Text2 = UtilString.NZ(value, "")
            PropertyChanged("Text2")
            PropertyChanged("AnzeigeKurztext")

        End Set
    End Property
    Public Overridable Shadows Property Text3() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.Text3, "")
        End Get
        Set(ByVal value As String)
            Row.Text3 = UtilString.NZ(value, "")
            PropertyChanged("Text3")
            PropertyChanged("AnzeigeKurztext")

        End Set
    End Property
    Public Overridable Shadows Property Langtext() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.Langtext, "")
        End Get
        Set(ByVal value As String)
            Row.Langtext = UtilString.NZ(value, "")
            PropertyChanged("Langtext")
        End Set
    End Property

    ''' <summary>
    ''' Besides its own name, the setter announces "EingabeEk" and then saves at once, so each
    ''' change of Ek is written to the database immediately.
    ''' </summary>
    Public Shadows Property Ek() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.Ek, 0)
        End Get

        Set(ByVal value As Double)
            Row.Ek = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek")
            PropertyChanged("EingabeEk")
            Speichern()
        End Set
    End Property
    Public Shadows Property Vk1() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.Vk1, 0)
        End Get
        Set(ByVal value As Double)
            Row.Vk1 = UtilDouble.NZ(value, 0)
            PropertyChanged("Vk1")
        End Set
    End Property
    Public Shadows Property Vk2() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.Vk2, 0)
        End Get
        Set(ByVal value As Double)
            Row.Vk2 = UtilDouble.NZ(value, 0)
            PropertyChanged("Vk2")
        End Set
    End Property

    Public Shadows Property Multi() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.Multi, 0)
        End Get
        Set(ByVal value As Double)
            Row.Multi = UtilDouble.NZ(value, 0)
            PropertyChanged("Multi")
        End Set
    End Property
    ''' <summary>
    ''' Only this discount saves immediately; Rabatt_2 and Rabatt_3 change the row alone and reach
    ''' the database only with the next saving setter or an explicit Speichern.
    ''' </summary>
    Public Shadows Property Rabatt() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.Rabatt, 0)
        End Get
        Set(ByVal value As Double)
            Row.Rabatt = UtilDouble.NZ(value, 0)
            PropertyChanged("Rabatt")
            Speichern()
        End Set
    End Property
    Public Shadows Property LohnMinuten() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.LohnMinuten, 0)
        End Get
        Set(ByVal value As Double)
            Row.LohnMinuten = UtilDouble.NZ(value, 0)
            PropertyChanged("LohnMinuten")
        End Set
    End Property

    Public Shadows Property Kennziffer() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.Kennziffer, "")
        End Get
        Set(ByVal value As String)
            Row.Kennziffer = UtilString.NZ(value, "")
            PropertyChanged("Kennziffer")
        End Set
    End Property
    Public Shadows Property VonPos() As Integer
        Get
            If Row Is Nothing Then Return 0
            Return UtilInt.NZ(Row.VonPos, 0)
        End Get
        Set(ByVal value As Integer)
            Row.VonPos = UtilInt.NZ(value, 0)
            PropertyChanged("VonPos")
        End Set
    End Property
    Public Shadows Property BisPos() As Integer
        Get
            If Row Is Nothing Then Return 0
            Return UtilInt.NZ(Row.BisPos, 0)
        End Get
        Set(ByVal value As Integer)
            Row.BisPos = UtilInt.NZ(value, 0)
            PropertyChanged("BisPos")
        End Set
    End Property
    Public Shadows Property Paket() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.Paket, "")
        End Get
        Set(ByVal value As String)
            Row.Paket = UtilString.NZ(value, "")
            PropertyChanged("Paket")
        End Set
    End Property
    Public Shadows Property Kopieren() As Boolean
        Get
            If Row Is Nothing Then Return False
            Return UtilBool.NZ(Row.Kopieren, False)
        End Get
        Set(ByVal value As Boolean)
            Row.Kopieren = UtilBool.NZ(value, False)
            PropertyChanged("Kopieren")
        End Set
    End Property
    Public Shadows Property Gedruckt() As Boolean
        Get
            If Row Is Nothing Then Return False
            Return UtilBool.NZ(Row.Gedruckt, False)
        End Get
        Set(ByVal value As Boolean)
            Row.Gedruckt = UtilBool.NZ(value, False)
            PropertyChanged("Gedruckt")
        End Set
    End Property
    Public Shadows Property Verarbeitet() As Boolean
        Get
            If Row Is Nothing Then Return False
            Return UtilBool.NZ(Row.Verarbeitet, False)
        End Get
        Set(ByVal value As Boolean)
            Row.Verarbeitet = UtilBool.NZ(value, False)
            PropertyChanged("Verarbeitet")
        End Set
    End Property

    ''' <summary>
    ''' Passes the number 1 as the fallback to UtilString.NZ, while the getter returns an empty
    ''' string when no row exists.
    ''' </summary>
    Public Shadows Property Mwst() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.Mwst, 1)
        End Get
        Set(ByVal value As String)
            Row.Mwst = UtilString.NZ(value, 1)
            ' A non-empty code is looked up through globalVorgaben.GetMwstFaktor and assigned
            ' through MwstSatz, so listeners receive "MwstSatz" before "Mwst". An empty code
            ' leaves the existing MwstSatz unchanged.
            If Not UtilString.IsStringLeer(Row.Mwst) Then MwstSatz = globalVorgaben.GetMwstFaktor(Row.Mwst, False, False) ' 2013-06-18
            PropertyChanged("Mwst")
        End Set
    End Property

    ''' <summary>
    ''' Calls NZ without an explicit fallback, unlike the other numeric properties.
    ''' </summary>
    Public Shadows Property MwstSatz() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.MWSTSatz)
        End Get
        Set(ByVal value As Double)
            Row.MWSTSatz = UtilDouble.NZ(value)
            PropertyChanged("MwstSatz")
        End Set
    End Property

    Public Shadows Property Ware_Gekommen() As Boolean
        Get
            If Row Is Nothing Then Return False
            Return UtilBool.NZ(Row.Ware_Gekommen, False)
        End Get
        Set(ByVal value As Boolean)
            Row.Ware_Gekommen = UtilBool.NZ(value, False)
            PropertyChanged("Ware_Gekommen")
        End Set
    End Property
    Public Overridable Shadows Property MengenEinheit() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.MengenEinheit, "")
        End Get
        Set(ByVal value As String)
            Row.MengenEinheit = UtilString.NZ(value, "")
            PropertyChanged("MengenEinheit")
        End Set
    End Property
    Public Shadows Property LieferMenge() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.LieferMenge, 0)
        End Get
        Set(ByVal value As Double)
            Row.LieferMenge = UtilDouble.NZ(value, 0)
            PropertyChanged("LieferMenge")
        End Set
    End Property
    ''' <summary>
    ''' Held as a Double, unlike GH_Lieferdatum, which is a Date; the caller decides how the number
    ''' is interpreted.
    ''' </summary>
    Public Shadows Property LieferDatum() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.LieferDatum, 0)
        End Get
        Set(ByVal value As Double)
            Row.LieferDatum = UtilDouble.NZ(value, 0)
            PropertyChanged("LieferDatum")
        End Set
    End Property

    Public Shadows Property PreisPer() As Integer
        Get
            If Row Is Nothing Then Return 0
            Return UtilInt.NZ(Row.PreisPer, 0)
        End Get
        Set(ByVal value As Integer)
            Row.PreisPer = UtilInt.NZ(value, 0)
            PropertyChanged("PreisPer")
        End Set
    End Property
    ''' <summary>
    ''' Announces "Rest", a name that this class does not declare, because a remaining quantity
    ''' shown elsewhere depends on this value. The row is then saved.
    ''' </summary>
    Public Shadows Property Stueck() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.Stueck, 0)
        End Get
        Set(ByVal value As Double)
            Row.Stueck = UtilDouble.NZ(value, 0)
            PropertyChanged("Stueck")
            PropertyChanged("Rest")
            Speichern()
        End Set
    End Property
    ''' <summary>
    ''' Declared Overridable like several other properties, but the derived class in this document
    ''' overrides none of them.
    ''' </summary>
    Public Overridable Shadows Property Stueck_Bestellt() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.Stueck_Bestellt, 0)
        End Get
        Set(ByVal value As Double)
            Row.Stueck_Bestellt = UtilDouble.NZ(value, 0)
            PropertyChanged("Stueck_Bestellt")
            PropertyChanged("Rest")
            Speichern()
        End Set
    End Property
    ''' <summary>
    ''' Returns False when no row is assigned; the 0 literal converts to False.
    ''' </summary>
    Public Shadows Property Bestellen() As Boolean
        Get
            If Row Is Nothing Then Return 0
            Return UtilBool.NZ(Row.Bestellen, 0)
        End Get
        Set(ByVal value As Boolean)
            Row.Bestellen = UtilBool.NZ(value, 0)
            ' Only switching to True copies the quantity, and only when Stueck is not empty.
            ' Switching to False leaves Stueck_Bestellt as it was.
            If Row.Bestellen Then
                If Not UtilDouble.NumLeer(Stueck) _
                Then
                    ' Runs the Stueck_Bestellt setter, which saves by itself. With Stueck = 12,
                    ' setting Bestellen to True writes 12 to Stueck_Bestellt, raises
                    ' "Stueck_Bestellt" and "Rest", and calls Update. That update already carries
                    ' Bestellen = True because the column was set first. The Speichern call below
                    ' then runs a second Update.
                    Stueck_Bestellt = Stueck
                End If
            End If

            PropertyChanged("Bestellen")
            Speichern()
        End Set
    End Property
    Public Shadows Property ArtikelIdent() As Integer
        Get
            If Row Is Nothing Then Return 0
            Return UtilInt.NZ(Row.ArtikelIdent, 0)
        End Get
        Set(ByVal value As Integer)
            Row.ArtikelIdent = UtilInt.NZ(value, 0)
            PropertyChanged("ArtikelIdent")
        End Set
    End Property
    Public Shadows Property Geliefert() As Boolean
        Get
            If Row Is Nothing Then Return 0
            Return UtilBool.NZ(Row.Geliefert, 0)
        End Get
        Set(ByVal value As Boolean)
            Row.Geliefert = UtilBool.NZ(value, 0)
            PropertyChanged("Geliefert")
        End Set
    End Property
    Public Shadows Property AlternativeArtikelNr() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.AlternativeArtikelNr, "")
        End Get
        Set(ByVal value As String)
            Row.AlternativeArtikelNr = UtilString.NZ(value, "")
            PropertyChanged("AlternativeArtikelNr")
        End Set
    End Property
    Public Shadows Property Bestellt() As Boolean
        Get
            If Row Is Nothing Then Return 0
            Return UtilBool.NZ(Row.Bestellt, 0)
        End Get
        Set(ByVal value As Boolean)
            Row.Bestellt = UtilBool.NZ(value, 0)
            ' Unlike the other setters, this one saves before it raises notifications, so handlers
            ' of "Bestellt" and "Rest" see a row that has already been written.
            Speichern()
            PropertyChanged("Bestellt")
            PropertyChanged("Rest")
        End Set
    End Property
    Public Shadows Property PosAusProjekt() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.PosAusProjekt, "")
        End Get
        Set(ByVal value As String)
            Row.PosAusProjekt = UtilString.NZ(value, "")
            PropertyChanged("PosAusProjekt")
        End Set
    End Property
    ''' <summary>
    ''' The position number is saved immediately after each change.
    ''' </summary>
    Public Shadows Property PositionsNummer() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.PositionsNummer, "")
        End Get
        Set(ByVal value As String)
            Row.PositionsNummer = UtilString.NZ(value, "")
            PropertyChanged("PositionsNummer")
            Speichern()
        End Set
    End Property
    Public Shadows Property Rabatt_2() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.Rabatt_2, 0)
        End Get
        Set(ByVal value As Double)
            Row.Rabatt_2 = UtilDouble.NZ(value, 0)
            PropertyChanged("Rabatt_2")
        End Set
    End Property
    Public Shadows Property Rabatt_3() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.Rabatt_3, 0)
        End Get
        Set(ByVal value As Double)
            Row.Rabatt_3 = UtilDouble.NZ(value, 0)
            PropertyChanged("Rabatt_3")
        End Set
    End Property
    Public Shadows Property Artikel_Ek() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.Artikel_Ek, 0)
        End Get
        Set(ByVal value As Double)
            Row.Artikel_Ek = UtilDouble.NZ(value, 0)
            PropertyChanged("Artikel_Ek")
        End Set
    End Property
    Public Shadows Property Langtext_Drucken() As Boolean
        Get
            If Row Is Nothing Then Return 0
            Return UtilBool.NZ(Row.Langtext_Drucken, 0)
        End Get
        Set(ByVal value As Boolean)
            Row.Langtext_Drucken = UtilBool.NZ(value, 0)
            PropertyChanged("Langtext_Drucken")
        End Set
    End Property
    Public Shadows Property TeuerungsZuschlag() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.TeuerungsZuschlag, 0)
        End Get
        Set(ByVal value As Double)
            Row.TeuerungsZuschlag = UtilDouble.NZ(value, 0)
            PropertyChanged("TeuerungsZuschlag")
        End Set
    End Property
    Public Shadows Property LagerMenge() As Double
        Get
            If Row Is Nothing Then Return 0
            Return UtilDouble.NZ(Row.LagerMenge, 0)
        End Get
        Set(ByVal value As Double)
            Row.LagerMenge = UtilDouble.NZ(value, 0)
            PropertyChanged("LagerMenge")
        End Set
    End Property
    Public Shadows Property LagerGebucht() As Boolean
        Get
            If Row Is Nothing Then Return 0
            Return UtilBool.NZ(Row.LagerGebucht, 0)
        End Get
        Set(ByVal value As Boolean)
            Row.LagerGebucht = UtilBool.NZ(value, 0)
            PropertyChanged("LagerGebucht")
        End Set
    End Property
    Public Shadows Property ID() As Integer
        Get
            If Row Is Nothing Then Return 0
            Return UtilInt.NZ(Row.ID, 0)
        End Get
        Set(ByVal value As Integer)
            Row.ID = UtilInt.NZ(value, 0)
            PropertyChanged("ID")
        End Set
    End Property
    Public Shadows Property Reklamiert() As Boolean
        Get
            If Row Is Nothing Then Return 0
            Return UtilBool.NZ(Row.Reklamiert, 0)
        End Get
        Set(ByVal value As Boolean)
            Row.Reklamiert = UtilBool.NZ(value, 0)
            PropertyChanged("Reklamiert")
        End Set
    End Property
    Public Shadows Property GH_Lieferdatum() As Date
        Get
            ' With no row, CDate parses a fixed date string, which depends on the current
            ' culture's date format.
            If Row Is Nothing Then Return CDate("01.01.1900")
            Return UtilDate.NZ(Row.GH_Lieferdatum)
        End Get
        Set(ByVal value As Date)
            Row.GH_Lieferdatum = UtilDate.NZ(value)
            PropertyChanged("GH_Lieferdatum")
        End Set
    End Property
    Public Shadows Property GH_AuftragNummer() As String
        Get
            If Row Is Nothing Then Return ""
            Return UtilString.NZ(Row.GH_AuftragNummer, "")
        End Get
        Set(ByVal value As String)
            Row.GH_AuftragNummer = UtilString.NZ(value, "")
            PropertyChanged("GH_AuftragNummer")
        End Set
    End Property
    Public Shadows Property GH_LieferungEintragen() As Boolean
        Get
            If Row Is Nothing Then Return 0
            Return UtilBool.NZ(Row.GH_LieferungEintragen, 0)
        End Get
        Set(ByVal value As Boolean)
            Row.GH_LieferungEintragen = UtilBool.NZ(value, 0)
            PropertyChanged("GH_LieferungEintragen")
        End Set
    End Property
    Public Shadows Property UPosLfdZaehler() As Integer
        Get
            If Row Is Nothing Then Return 0
            Return UtilInt.NZ(Row.UPosLfdZaehler, 0)
        End Get
        Set(ByVal value As Integer)
            Row.UPosLfdZaehler = UtilInt.NZ(value, 0)
            PropertyChanged("UPosLfdZaehler")
        End Set
    End Property

    ''' <summary>
    ''' Declared Private with a different name because the public Sub PropertyChanged already uses
    ''' that name. Binding clients still subscribe through the INotifyPropertyChanged interface.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Public, so callers and derived classes can also raise notifications for names such as "Rest"
    ''' or "AnzeigeKurztext" that have no property in this class.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub





    ''' <summary>
    ''' DataRow.Delete marks the row as deleted, or removes it at once if it was only added and
    ''' never saved. Update then sends the delete for that row. Afterwards Row is still set, so
    ''' RowIsBesetzt stays True, but reading columns of a deleted row throws
    ''' DeletedRowInaccessibleException. No BeimSpeichern guard or exception handling applies here.
    ''' </summary>
    Public Sub Löschen()
        Row.Delete()
        If objElementeTableAdapter IsNot Nothing Then
            objElementeTableAdapter.Update(Me.Row)
        End If
    End Sub

#Region "Neue Felder"

    ''' <summary>
    ''' Writes the pending changes of this single row through the adapter. An unchanged row produces
    ''' no command.
    ''' </summary>
    Public Sub Speichern()
        Try
            ' Re-entry guard: a call that arrives while an update started here is still running
            ' returns without doing anything. The flag is reset on both the normal path and the
            ' error path, so later saves are not blocked.
            If BeimSpeichern = False Then
                BeimSpeichern = True
                If objElementeTableAdapter IsNot Nothing Then
                    objElementeTableAdapter.Update(Me.Row)
                End If
                BeimSpeichern = False
            End If

        Catch ex As Exception
            ' Database errors are shown to the user as the full exception text and are not passed
            ' on, so the setter that triggered the save completes normally while the row keeps its
            ' unsaved changes.
            MsgBox(ex.ToString)
            BeimSpeichern = False
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Row is assigned before the adapter, so the "Row" notification raised there never leads to a
    ''' save.
    ''' </summary>
    Public Sub New(ByVal R As BestellElemente.BestellElementeRow, ByVal objElementeTableAdapter As BestellElementeTableAdapter)
        BeimSpeichern = False
        Me.Row = R
        Me.objElementeTableAdapter = objElementeTableAdapter
    End Sub

    ''' <summary>
    ''' Private save flag, shared by Speichern and the constructors.
    ''' </summary>
    Dim BeimSpeichern As Boolean


    ''' <summary>
    ''' Creates a wrapper with no row and no adapter. Getters return defaults, and a Row must be
    ''' assigned before any setter is used.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

End Class

''' <summary>
''' Adds only constructors; every property and the saving logic come from the base class.
''' </summary>
Public Class clsDaten_BestellElemente_Row
    Inherits clsDaten_BestellElemente_Row_Definition

    ''' <summary>
    ''' Repeats the assignments already made by the base constructor, so the "Row" notification is
    ''' raised twice during construction.
    ''' </summary>
    Public Sub New(ByVal R As BestellElemente.BestellElementeRow, ByVal objElementeTableAdapter As BestellElementeTableAdapter)
        MyBase.new(R, objElementeTableAdapter)
        Me.Row = R
        Me.objElementeTableAdapter = objElementeTableAdapter
    End Sub

    ''' <summary>
    ''' Same as the base parameterless constructor: no row and no adapter until the caller assigns
    ''' them.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub
End Class
