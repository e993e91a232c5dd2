' Wraps one row of the BestellElementeAuswahl_Preise table as a bindable object, exposing ProgID,
' Sort and twenty numbered slots; each slot has HKZ_n, BestellNr_n, Ek_n, OK_n and HauptArtikel_n.
' Every property reads and writes its column directly on the wrapped row and announces the change
' through INotifyPropertyChanged. Only the OK_n setters call Speichern, which hands the row to the
' shared table adapter; every other setter leaves its change pending in memory. Setting any OK_n
' to True first resets all twenty OK flags through reflection, so changes made through these
' setters leave at most one OK flag per row set to True. The constructor must supply both the row
' and the adapter before any property is touched.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Public Class clsDaten_BestellElementeAuswahl_Preise_Row_Definition

    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Only the constructor assigns this adapter. Speichern and Löschen pass it this single row, so
    ''' each call sends only this row's pending insert, update or delete.
    ''' </summary>
    Dim objTableAdapter As Quatero.Bestellwesen.Daten.BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter

    ''' <summary>
    ''' Backing store for Row. Every column property reads and writes through it, so none of them
    ''' can be used while it is Nothing.
    ''' </summary>
    Dim m_Row As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseRow

    ''' <summary>
    ''' Replacing the row raises a notification for "Row" only, not for the individual column
    ''' properties. A listener bound to, for example, Ek_3 must react to "Row" to pick up the new
    ''' row's values.
    ''' </summary>
    Public Property Row() As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseRow
        Get
            Return m_Row
        End Get
        Set(ByVal value As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' Both the getter and the setter pass the column value through UtilString.NZ with "" as the
    ''' second argument. The setter does not save, so the change stays in the row until an OK_n
    ''' setter or Speichern runs.
    ''' </summary>
    Public Property ProgID() As String
        Get
            Return UtilString.NZ(Row.ProgID, "")
        End Get
        Set(ByVal value As String)
            Row.ProgID = UtilString.NZ(value, "")
            PropertyChanged("ProgID")
        End Set
    End Property


    ''' <summary>
    ''' Sort is held as a String column. Like ProgID, an edit here reaches the database only through
    ''' a later Speichern.
    ''' </summary>
    Public Property Sort() As String
        Get
            Return UtilString.NZ(Row.Sort, "")
        End Get
        Set(ByVal value As String)
            Row.Sort = UtilString.NZ(value, "")
            PropertyChanged("Sort")
        End Set
    End Property


    ''' <summary>
    ''' Start of the twenty slot groups. Slot n maps to the columns HKZ_n, BestellNr_n, Ek_n, OK_n
    ''' and HauptArtikel_n with the same suffix. The groups share nothing except the reset of all OK
    ''' flags.
    ''' </summary>
    Public Property HKZ_1() As String
        Get
            Return UtilString.NZ(Row.HKZ_1, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_1 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_1")
        End Set
    End Property


    ''' <summary>
    ''' BestellNr_1 follows the same pattern as HKZ_1: the value goes through UtilString.NZ with ""
    ''' and is not saved here.
    ''' </summary>
    Public Property BestellNr_1() As String
        Get
            Return UtilString.NZ(Row.BestellNr_1, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_1 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_1")
        End Set
    End Property


    ''' <summary>
    ''' Ek values are Doubles and go through UtilDouble.NZ with 0 as the second argument. No
    ''' rounding or range check is done here, so zero or negative values pass straight into the row.
    ''' </summary>
    Public Property Ek_1() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_1, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_1 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_1")
        End Set
    End Property


    ''' <summary>
    ''' Resets OK_1 through OK_20 by name through reflection. It runs from inside an OK setter
    ''' whenever that setter receives True, and it is the only place that makes the OK flags
    ''' exclusive within a row.
    ''' </summary>
    Private Sub BestellFlagInSelektiertertZeileEntfernen()
        Dim p As System.Reflection.PropertyInfo
        Dim Typ As Type = Me.GetType
        Dim S As String = ""
        ' The upper bound of 20 matches the number of slots. A slot added beyond OK_20 would not
        ' be reset unless this bound is raised.
        For i As Integer = 1 To 20
            S = "OK_" & i.ToString
            ' The lookup uses the runtime type and the exact name built from the unpadded index,
            ' for example "OK_7" or "OK_15". A property that cannot be found returns Nothing and
            ' is skipped without error.
            p = Typ.GetProperty(S)
            If Not p Is Nothing Then
                ' SetValue goes through the public OK setter, not the row. Each reset flag
                ' therefore raises its own notification and calls Speichern. Because the value
                ' passed is False, that setter does not call this method again, which is what
                ' stops the recursion.
                p.SetValue(Me, False, Nothing)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Setting this to True leaves OK_1 as the only True OK flag in the row; the change is saved
    ''' immediately. Unlike the other column setters, every OK setter persists.
    ''' </summary>
    Public Property OK_1() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_1, False)
        End Get
        Set(ByVal value As Boolean)
            ' Only True triggers the reset. Assigning False changes just this flag and saves once,
            ' so the row can end up with no OK flag set at all.
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            ' The reset must run before this write. The loop also covers OK_1 itself, so writing
            ' first would let the loop turn the new True straight back to False.
            Row.OK_1 = UtilBool.NZ(value, False)
            PropertyChanged("OK_1")
            ' Update sends every pending change of the row, not just this column. Earlier edits to
            ' HKZ_1, BestellNr_1, Ek_1, HauptArtikel_1, ProgID or Sort are saved here as well.
            Speichern()
        End Set
    End Property


    ''' <summary>
    ''' Unlike OK_1, nothing resets the other HauptArtikel flags, so several of them can be True in
    ''' the same row. The setter does not save.
    ''' </summary>
    Public Property HauptArtikel_1() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_1, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_1 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_1")
        End Set
    End Property


    ''' <summary>
    ''' Slot 2 columns are independent of slot 1; only the OK flags interact across slots.
    ''' </summary>
    Public Property HKZ_2() As String
        Get
            Return UtilString.NZ(Row.HKZ_2, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_2 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_2")
        End Set
    End Property


    Public Property BestellNr_2() As String
        Get
            Return UtilString.NZ(Row.BestellNr_2, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_2 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_2")
        End Set
    End Property


    Public Property Ek_2() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_2, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_2 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_2")
        End Set
    End Property


    ''' <summary>
    ''' Worked example: with OK_1 True, assigning OK_2 = True makes the reset loop set OK_1..OK_20
    ''' to False in order, each with a notification and a save. This line then writes True, so the
    ''' row ends with only OK_2 True.
    ''' </summary>
    Public Property OK_2() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_2, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_2 = UtilBool.NZ(value, False)
            PropertyChanged("OK_2")
            Speichern()
        End Set
    End Property

    ''' <summary>
    ''' HauptArtikel_2 can stay True while OK_2 is False or True; no rule here ties the two flags
    ''' together.
    ''' </summary>
    Public Property HauptArtikel_2() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_2, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_2 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_2")
        End Set
    End Property


    Public Property HKZ_3() As String
        Get
            Return UtilString.NZ(Row.HKZ_3, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_3 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_3")
        End Set
    End Property


    Public Property BestellNr_3() As String
        Get
            Return UtilString.NZ(Row.BestellNr_3, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_3 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_3")
        End Set
    End Property


    ''' <summary>
    ''' Ek_3 accepts any Double. A value such as 12.5 is written as given after passing through
    ''' UtilDouble.NZ.
    ''' </summary>
    Public Property Ek_3() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_3, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_3 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_3")
        End Set
    End Property


    ''' <summary>
    ''' Because the reset loop includes this slot, a listener sees OK_3 go to False and then back to
    ''' True during a single assignment of True.
    ''' </summary>
    Public Property OK_3() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_3, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_3 = UtilBool.NZ(value, False)
            PropertyChanged("OK_3")
            Speichern()
        End Set
    End Property

    ''' <summary>
    ''' Edits to HauptArtikel_3 stay pending and are written by the next save of this row.
    ''' </summary>
    Public Property HauptArtikel_3() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_3, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_3 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_3")
        End Set
    End Property


    Public Property HKZ_4() As String
        Get
            Return UtilString.NZ(Row.HKZ_4, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_4 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_4")
        End Set
    End Property


    Public Property BestellNr_4() As String
        Get
            Return UtilString.NZ(Row.BestellNr_4, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_4 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_4")
        End Set
    End Property


    Public Property Ek_4() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_4, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_4 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_4")
        End Set
    End Property


    ''' <summary>
    ''' Assigning True when OK_4 is already True still runs the whole reset and all of its saves;
    ''' there is no early exit for an unchanged value.
    ''' </summary>
    Public Property OK_4() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_4, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_4 = UtilBool.NZ(value, False)
            PropertyChanged("OK_4")
            Speichern()
        End Set
    End Property

    ''' <summary>
    ''' Setting HauptArtikel_4 alone never reaches the database; it waits for an OK setter or an
    ''' explicit Speichern.
    ''' </summary>
    Public Property HauptArtikel_4() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_4, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_4 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_4")
        End Set
    End Property


    Public Property HKZ_5() As String
        Get
            Return UtilString.NZ(Row.HKZ_5, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_5 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_5")
        End Set
    End Property


    Public Property BestellNr_5() As String
        Get
            Return UtilString.NZ(Row.BestellNr_5, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_5 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_5")
        End Set
    End Property


    ''' <summary>
    ''' Ek_5 goes through UtilDouble.NZ with 0, the same as every other Ek slot.
    ''' </summary>
    Public Property Ek_5() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_5, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_5 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_5")
        End Set
    End Property


    ''' <summary>
    ''' Assigning False skips the reset entirely: one column write, one notification, one save.
    ''' </summary>
    Public Property OK_5() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_5, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_5 = UtilBool.NZ(value, False)
            PropertyChanged("OK_5")
            Speichern()
        End Set
    End Property

    Public Property HauptArtikel_5() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_5, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_5 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_5")
        End Set
    End Property


    Public Property HKZ_6() As String
        Get
            Return UtilString.NZ(Row.HKZ_6, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_6 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_6")
        End Set
    End Property


    Public Property BestellNr_6() As String
        Get
            Return UtilString.NZ(Row.BestellNr_6, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_6 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_6")
        End Set
    End Property


    ''' <summary>
    ''' A price edited here is saved together with the next OK change of any slot in this row,
    ''' because Update sends the whole row.
    ''' </summary>
    Public Property Ek_6() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_6, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_6 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_6")
        End Set
    End Property


    ''' <summary>
    ''' Count for one assignment of True: twenty OK notifications and twenty Speichern calls from
    ''' the reset loop, plus one more of each from this setter, for 21 of each.
    ''' </summary>
    Public Property OK_6() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_6, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_6 = UtilBool.NZ(value, False)
            PropertyChanged("OK_6")
            Speichern()
        End Set
    End Property

    Public Property HauptArtikel_6() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_6, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_6 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_6")
        End Set
    End Property


    Public Property HKZ_7() As String
        Get
            Return UtilString.NZ(Row.HKZ_7, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_7 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_7")
        End Set
    End Property


    Public Property BestellNr_7() As String
        Get
            Return UtilString.NZ(Row.BestellNr_7, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_7 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_7")
        End Set
    End Property


    Public Property Ek_7() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_7, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_7 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_7")
        End Set
    End Property


    ''' <summary>
    ''' Edits to HKZ_7, BestellNr_7 and Ek_7 made before ticking OK_7 are written by the save this
    ''' setter performs.
    ''' </summary>
    Public Property OK_7() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_7, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_7 = UtilBool.NZ(value, False)
            PropertyChanged("OK_7")
            Speichern()
        End Set
    End Property

    Public Property HauptArtikel_7() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_7, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_7 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_7")
        End Set
    End Property


    Public Property HKZ_8() As String
        Get
            Return UtilString.NZ(Row.HKZ_8, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_8 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_8")
        End Set
    End Property


    Public Property BestellNr_8() As String
        Get
            Return UtilString.NZ(Row.BestellNr_8, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_8 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_8")
        End Set
    End Property


    Public Property Ek_8() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_8, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_8 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_8")
        End Set
    End Property


    ''' <summary>
    ''' The reset finds this setter only by the name "OK_8". Renaming the property would silently
    ''' drop it from the reset.
    ''' </summary>
    Public Property OK_8() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_8, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_8 = UtilBool.NZ(value, False)
            PropertyChanged("OK_8")
            Speichern()
        End Set
    End Property

    Public Property HauptArtikel_8() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_8, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_8 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_8")
        End Set
    End Property


    Public Property HKZ_9() As String
        Get
            Return UtilString.NZ(Row.HKZ_9, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_9 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_9")
        End Set
    End Property


    Public Property BestellNr_9() As String
        Get
            Return UtilString.NZ(Row.BestellNr_9, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_9 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_9")
        End Set
    End Property


    Public Property Ek_9() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_9, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_9 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_9")
        End Set
    End Property


    ''' <summary>
    ''' The BeimSpeichern guard only skips nested calls. The saves issued one after another by the
    ''' reset loop are each carried out.
    ''' </summary>
    Public Property OK_9() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_9, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_9 = UtilBool.NZ(value, False)
            PropertyChanged("OK_9")
            Speichern()
        End Set
    End Property

    Public Property HauptArtikel_9() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_9, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_9 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_9")
        End Set
    End Property

    ''' <summary>
    ''' From slot 10 on, the names have two digits. The reset loop builds them with i.ToString, so
    ''' the property names must not be zero-padded.
    ''' </summary>
    Public Property HKZ_10() As String
        Get
            Return UtilString.NZ(Row.HKZ_10, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_10 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_10")
        End Set
    End Property


    Public Property BestellNr_10() As String
        Get
            Return UtilString.NZ(Row.BestellNr_10, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_10 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_10")
        End Set
    End Property


    Public Property Ek_10() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_10, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_10 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_10")
        End Set
    End Property


    ''' <summary>
    ''' Exclusivity holds only within this row. Wrappers for other rows keep their own OK flags,
    ''' because the reset only touches Me.
    ''' </summary>
    Public Property OK_10() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_10, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_10 = UtilBool.NZ(value, False)
            PropertyChanged("OK_10")
            Speichern()
        End Set
    End Property


    Public Property HauptArtikel_10() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_10, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_10 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_10")
        End Set
    End Property


    Public Property HKZ_11() As String
        Get
            Return UtilString.NZ(Row.HKZ_11, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_11 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_11")
        End Set
    End Property


    Public Property BestellNr_11() As String
        Get
            Return UtilString.NZ(Row.BestellNr_11, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_11 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_11")
        End Set
    End Property


    Public Property Ek_11() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_11, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_11 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_11")
        End Set
    End Property


    ''' <summary>
    ''' The reset saves in ascending slot order, so the row is written while OK_11 is already False
    ''' and before its True is written.
    ''' </summary>
    Public Property OK_11() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_11, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_11 = UtilBool.NZ(value, False)
            PropertyChanged("OK_11")
            Speichern()
        End Set
    End Property


    Public Property HauptArtikel_11() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_11, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_11 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_11")
        End Set
    End Property


    Public Property HKZ_12() As String
        Get
            Return UtilString.NZ(Row.HKZ_12, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_12 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_12")
        End Set
    End Property


    Public Property BestellNr_12() As String
        Get
            Return UtilString.NZ(Row.BestellNr_12, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_12 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_12")
        End Set
    End Property


    Public Property Ek_12() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_12, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_12 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_12")
        End Set
    End Property


    ''' <summary>
    ''' Setting OK_12 through the row directly, instead of through this setter, bypasses both the
    ''' reset and the save.
    ''' </summary>
    Public Property OK_12() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_12, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_12 = UtilBool.NZ(value, False)
            PropertyChanged("OK_12")
            Speichern()
        End Set
    End Property


    Public Property HauptArtikel_12() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_12, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_12 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_12")
        End Set
    End Property


    Public Property HKZ_13() As String
        Get
            Return UtilString.NZ(Row.HKZ_13, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_13 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_13")
        End Set
    End Property


    Public Property BestellNr_13() As String
        Get
            Return UtilString.NZ(Row.BestellNr_13, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_13 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_13")
        End Set
    End Property


    Public Property Ek_13() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_13, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_13 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_13")
        End Set
    End Property


    ''' <summary>
    ''' If the wrapped row has been deleted through Löschen, this setter cannot be used, because it
    ''' reads and writes the row.
    ''' </summary>
    Public Property OK_13() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_13, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_13 = UtilBool.NZ(value, False)
            PropertyChanged("OK_13")
            Speichern()
        End Set
    End Property


    Public Property HauptArtikel_13() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_13, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_13 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_13")
        End Set
    End Property


    Public Property HKZ_14() As String
        Get
            Return UtilString.NZ(Row.HKZ_14, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_14 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_14")
        End Set
    End Property


    Public Property BestellNr_14() As String
        Get
            Return UtilString.NZ(Row.BestellNr_14, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_14 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_14")
        End Set
    End Property


    Public Property Ek_14() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_14, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_14 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_14")
        End Set
    End Property


    ''' <summary>
    ''' For a True assignment, the save made after this line is the only one that writes OK_14 as
    ''' True.
    ''' </summary>
    Public Property OK_14() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_14, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_14 = UtilBool.NZ(value, False)
            PropertyChanged("OK_14")
            Speichern()
        End Set
    End Property


    Public Property HauptArtikel_14() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_14, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_14 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_14")
        End Set
    End Property


    Public Property HKZ_15() As String
        Get
            Return UtilString.NZ(Row.HKZ_15, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_15 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_15")
        End Set
    End Property


    Public Property BestellNr_15() As String
        Get
            Return UtilString.NZ(Row.BestellNr_15, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_15 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_15")
        End Set
    End Property


    Public Property Ek_15() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_15, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_15 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_15")
        End Set
    End Property


    ''' <summary>
    ''' Like every OK setter, this raises its own notification before saving, so listeners see the
    ''' new value even if the save fails.
    ''' </summary>
    Public Property OK_15() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_15, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_15 = UtilBool.NZ(value, False)
            PropertyChanged("OK_15")
            Speichern()
        End Set
    End Property


    Public Property HauptArtikel_15() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_15, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_15 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_15")
        End Set
    End Property


    Public Property HKZ_16() As String
        Get
            Return UtilString.NZ(Row.HKZ_16, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_16 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_16")
        End Set
    End Property


    Public Property BestellNr_16() As String
        Get
            Return UtilString.NZ(Row.BestellNr_16, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_16 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_16")
        End Set
    End Property


    Public Property Ek_16() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_16, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_16 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_16")
        End Set
    End Property


    ''' <summary>
    ''' The False assignments made by the reset loop reach this setter as well and each saves once.
    ''' </summary>
    Public Property OK_16() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_16, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_16 = UtilBool.NZ(value, False)
            PropertyChanged("OK_16")
            Speichern()
        End Set
    End Property


    Public Property HauptArtikel_16() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_16, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_16 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_16")
        End Set
    End Property


    Public Property HKZ_17() As String
        Get
            Return UtilString.NZ(Row.HKZ_17, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_17 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_17")
        End Set
    End Property


    Public Property BestellNr_17() As String
        Get
            Return UtilString.NZ(Row.BestellNr_17, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_17 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_17")
        End Set
    End Property


    Public Property Ek_17() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_17, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_17 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_17")
        End Set
    End Property


    ''' <summary>
    ''' OK_17 follows the same reset-then-write order as every other OK slot.
    ''' </summary>
    Public Property OK_17() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_17, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_17 = UtilBool.NZ(value, False)
            PropertyChanged("OK_17")
            Speichern()
        End Set
    End Property


    Public Property HauptArtikel_17() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_17, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_17 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_17")
        End Set
    End Property


    Public Property HKZ_18() As String
        Get
            Return UtilString.NZ(Row.HKZ_18, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_18 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_18")
        End Set
    End Property


    Public Property BestellNr_18() As String
        Get
            Return UtilString.NZ(Row.BestellNr_18, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_18 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_18")
        End Set
    End Property


    Public Property Ek_18() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_18, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_18 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_18")
        End Set
    End Property


    ''' <summary>
    ''' With OK_18 True and OK_18 then assigned False, the row ends with no OK flag True.
    ''' </summary>
    Public Property OK_18() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_18, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_18 = UtilBool.NZ(value, False)
            PropertyChanged("OK_18")
            Speichern()
        End Set
    End Property


    Public Property HauptArtikel_18() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_18, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_18 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_18")
        End Set
    End Property


    Public Property HKZ_19() As String
        Get
            Return UtilString.NZ(Row.HKZ_19, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_19 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_19")
        End Set
    End Property


    Public Property BestellNr_19() As String
        Get
            Return UtilString.NZ(Row.BestellNr_19, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_19 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_19")
        End Set
    End Property


    Public Property Ek_19() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_19, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_19 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_19")
        End Set
    End Property


    ''' <summary>
    ''' OK_19 is found by the reset under its exact name, like the other nineteen.
    ''' </summary>
    Public Property OK_19() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_19, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_19 = UtilBool.NZ(value, False)
            PropertyChanged("OK_19")
            Speichern()
        End Set
    End Property


    Public Property HauptArtikel_19() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_19, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_19 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_19")
        End Set
    End Property


    Public Property HKZ_20() As String
        Get
            Return UtilString.NZ(Row.HKZ_20, "")
        End Get
        Set(ByVal value As String)
            Row.HKZ_20 = UtilString.NZ(value, "")
            PropertyChanged("HKZ_20")
        End Set
    End Property


    Public Property BestellNr_20() As String
        Get
            Return UtilString.NZ(Row.BestellNr_20, "")
        End Get
        Set(ByVal value As String)
            Row.BestellNr_20 = UtilString.NZ(value, "")
            PropertyChanged("BestellNr_20")
        End Set
    End Property


    Public Property Ek_20() As Double
        Get
            Return UtilDouble.NZ(Row.Ek_20, 0)
        End Get
        Set(ByVal value As Double)
            Row.Ek_20 = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek_20")
        End Set
    End Property


    ''' <summary>
    ''' OK_20 is the last flag the reset loop visits; its bound of 20 ends exactly here.
    ''' </summary>
    Public Property OK_20() As Boolean
        Get
            Return UtilBool.NZ(Row.OK_20, False)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                BestellFlagInSelektiertertZeileEntfernen()
            End If
            Row.OK_20 = UtilBool.NZ(value, False)
            PropertyChanged("OK_20")
            Speichern()
        End Set
    End Property


    ''' <summary>
    ''' The last slot property. HauptArtikel_20 behaves like the other HauptArtikel flags: no reset
    ''' and no save.
    ''' </summary>
    Public Property HauptArtikel_20() As Boolean
        Get
            Return UtilBool.NZ(Row.HauptArtikel_20, False)
        End Get
        Set(ByVal value As Boolean)
            Row.HauptArtikel_20 = UtilBool.NZ(value, False)
            PropertyChanged("HauptArtikel_20")
        End Set
    End Property

    ''' <summary>
    ''' Removes the row from the database through the same adapter used for saving, then notifies
    ''' listeners under "Row".
    ''' </summary>
    Sub Löschen()
        ' Delete only marks the row in the DataTable; nothing is removed from the database until
        ' Update runs.
        Row.Delete()
        ' After Update sends the delete, the row's column values can no longer be read. Callers
        ' should not use the column properties of this object afterwards.
        objTableAdapter.Update(Row)
        PropertyChanged("Row")
    End Sub

    ''' <summary>
    ''' Set only while an Update is in progress. A Speichern call that arrives during that Update,
    ''' for example from a handler reacting to the row change, returns without saving.
    ''' </summary>
    Dim BeimSpeichern As Boolean = False
    Sub Speichern()
        ' A second call made while the flag is True is skipped entirely rather than queued, so
        ' changes made during the Update wait for a later save.
        If Not BeimSpeichern Then
            BeimSpeichern = True
            objTableAdapter.Update(Row)
            BeimSpeichern = False
        End If
    End Sub

    ''' <summary>
    ''' The interface event is implemented under a different, private name. This leaves the name
    ''' PropertyChanged free for the public Sub below, while binding code still subscribes through
    ''' INotifyPropertyChanged.
    ''' </summary>
    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged


    ''' <summary>
    ''' Every setter and Löschen route their notifications through this method. Outside code can
    ''' also call it to announce a property by name.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' The adapter is stored by reference, so the caller's adapter instance performs all saves and
    ''' deletes for this row.
    ''' </summary>
    Public Sub New(ByVal R As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseRow, ByRef objTableAdapter As Quatero.Bestellwesen.Daten.BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter)
        ' Assigning through the Row property raises "Row" here, but no handler can be attached
        ' yet, so that notification reaches no one.
        Row = R
        Me.objTableAdapter = objTableAdapter
    End Sub

End Class
