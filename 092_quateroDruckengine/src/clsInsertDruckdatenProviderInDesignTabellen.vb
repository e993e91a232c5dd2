' Rebuilds the stored list of fields and variables for one print form type by running a print data
' provider against this receiver instead of a real print job. The constructor stores the form
' number and the provider, then runs InitVariablen and InitFelder. Each of these deletes the
' existing rows for its data area (1 for variables, 2 for fields) and asks the provider to define
' its entries, passing this object back. The provider's calls land in the SetField and SetVariable
' overloads, which insert one row per new name with a type code and the sample value. Two name
' collections, reset by the Init methods, keep repeated definitions from adding rows.
Imports Quatero.Basis.ClsSharedSpace
Imports combit.ListLabel25
Imports Quatero.Basis.Datenbank
Public Class clsInsertDruckdatenProviderInDesignTabellen
    Inherits clsDruckDatenEmpfänger

    ''' <summary>
    ''' Provider that defines the fields and variables; set in the constructor and called back into
    ''' by both Init methods.
    ''' </summary>
    Private objDP As clsBaseLLDatenProvider

    Private objDAFormTypen As New tblDruck_FormulartypenTableAdapters.Druck_FormulartypenTableAdapter(sqlConnect.GetSqlCon)
    ''' <summary>
    ''' Adapter that writes rows to Druck_Formulartypen_Felder; every SetField and SetVariable
    ''' insert goes through it. Field initialisers run before the constructor body, so it exists
    ''' when the Init calls begin.
    ''' </summary>
    Private objDAFormTypenFelder As New tblDruck_Formulartypen_FelderTableAdapters.Druck_Formulartypen_FelderTableAdapter(sqlConnect.GetSqlCon)
    Private objDAForm As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter(sqlConnect.GetSqlCon)
    Private objDASchacht As New tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter(sqlConnect.GetSqlCon)

    ''' <summary>
    ''' Names of fields already written in the current InitFelder run, used only as Collection keys;
    ''' the stored item is always 1. Visual Basic Collection keys compare case-insensitively, so
    ''' "Name" and "NAME" count as the same field.
    ''' </summary>
    Private objColFelderEingefügt As Collection
    ''' <summary>
    ''' Same role for variables, filled during InitVariablen.
    ''' </summary>
    Private objColVariablenEingefügt As Collection

    ''' <summary>
    ''' intFormNummer is inherited and must be set before the Init calls, since both DELETE
    ''' statements and every insert use it. Variables are read before fields.
    ''' </summary>
    Public Sub New(ByVal FormNummer As Integer, ByVal P As clsBaseLLDatenProvider)

        MyBase.New()
        intFormNummer = FormNummer
        objDP = P

        InitVariablen()
        InitFelder()

    End Sub
    Public Overrides Sub InitFelder()

        ' Deleting the old field rows first makes each run a full rebuild, so fields the provider
        ' no longer defines disappear; variable rows (Datenbereich 1) are left untouched here.
        Dim objsqlComDel As New SqlClient.SqlCommand("DELETE FROM Druck_Formulartypen_Felder WHERE FormTypID=" & intFormNummer & " AND Datenbereich=2")
        objsqlComDel.Connection = sqlConnect.GetSqlCon
        objsqlComDel.ExecuteNonQuery()

        ' The collection must be new before the provider calls back, otherwise SetField would fail
        ' on Nothing or skip names left from an earlier run.
        objColFelderEingefügt = New Collection
        '*** Felder einlesen
        objDP.DruckfelderDefinieren(Me, True)
    End Sub

    Public Overrides Sub InitVariablen()

        Dim objsqlComDel As New SqlClient.SqlCommand("DELETE FROM Druck_Formulartypen_Felder WHERE FormTypID=" & intFormNummer & " AND Datenbereich=1")
        objsqlComDel.Connection = sqlConnect.GetSqlCon
        objsqlComDel.ExecuteNonQuery()

        objColVariablenEingefügt = New Collection
        '*** Variablen einlesen
        objDP.DesignData.Init(True, True, True)
        objDP.DruckVariablenDefinieren(Me, True)
    End Sub


    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As Boolean)

        ' Only the first call for a given name writes a row. The check spans all overloads, so a
        ' name first given as Integer and later as String keeps the Integer row.
        If Not objColFelderEingefügt.Contains(Fieldname) Then

            objColFelderEingefügt.Add(1, Fieldname)

            ' Arguments are form number, data area 2 for fields, name, type code, sample value and
            ' False for the last column, which variable rows fill from PlatzhalterFürDateiname.
            objDAFormTypenFelder.Insert(intFormNummer, 2, Fieldname, 33554432, Wert, False)

        End If


    End Sub
    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As Date)

        If Not objColFelderEingefügt.Contains(Fieldname) Then

            objColFelderEingefügt.Add(1, Fieldname)

            objDAFormTypenFelder.Insert(intFormNummer, 2, Fieldname, 67108866, Wert, False)

        End If
    End Sub
    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As Double)

        If Not objColFelderEingefügt.Contains(Fieldname) Then

            objColFelderEingefügt.Add(1, Fieldname)

            objDAFormTypenFelder.Insert(intFormNummer, 2, Fieldname, 134217728, Wert, False)

        End If

    End Sub
    ''' <summary>
    ''' Integer values are stored with the same type code as Double.
    ''' </summary>
    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As Integer)
        If Not objColFelderEingefügt.Contains(Fieldname) Then

            objColFelderEingefügt.Add(1, Fieldname)

            objDAFormTypenFelder.Insert(intFormNummer, 2, Fieldname, 134217728, Wert, False)

        End If
    End Sub
    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As String)

        If Not objColFelderEingefügt.Contains(Fieldname) Then

            objColFelderEingefügt.Add(1, Fieldname)

            ' Left keeps at most the first 150 characters, so a 200-character sample stores
            ' characters 1 to 150.
            objDAFormTypenFelder.Insert(intFormNummer, 2, Fieldname, 268435456, Left(Wert, 150), False)

        End If
    End Sub

    ''' <summary>
    ''' Images reserve the name without inserting a row, so a later non-image call with the same
    ''' name also writes nothing.
    ''' </summary>
    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As System.Drawing.Image)
        If Not objColFelderEingefügt.Contains(Fieldname) Then
            objColFelderEingefügt.Add(1, Fieldname)
        End If

    End Sub

    ''' <summary>
    ''' Variable rows use data area 1. Of the placeholder arguments, only PlatzhalterFürDateiname
    ''' reaches the table; PlatzhalterFürText and PlatzhalterWählbar are not stored.
    ''' </summary>
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Boolean, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        If Not objColVariablenEingefügt.Contains(VariablenName) Then

            objColVariablenEingefügt.Add(1, VariablenName)

            objDAFormTypenFelder.Insert(intFormNummer, 1, VariablenName, 33554432, Wert, PlatzhalterFürDateiname)

        End If

    End Sub

    ''' <summary>
    ''' The overload with InListUndLabelAnzeigen writes exactly the same row as the one without it;
    ''' the extra flag is not stored.
    ''' </summary>
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Boolean, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        If Not objColVariablenEingefügt.Contains(VariablenName) Then

            objColVariablenEingefügt.Add(1, VariablenName)

            objDAFormTypenFelder.Insert(intFormNummer, 1, VariablenName, 33554432, Wert, PlatzhalterFürDateiname)

        End If

    End Sub
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Date, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)

        If Not objColVariablenEingefügt.Contains(VariablenName) Then

            objColVariablenEingefügt.Add(1, VariablenName)

            objDAFormTypenFelder.Insert(intFormNummer, 1, VariablenName, 67108866, Wert, PlatzhalterFürDateiname)

        End If
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Date, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)

        If Not objColVariablenEingefügt.Contains(VariablenName) Then

            objColVariablenEingefügt.Add(1, VariablenName)

            objDAFormTypenFelder.Insert(intFormNummer, 1, VariablenName, 67108866, Wert, PlatzhalterFürDateiname)

        End If
    End Sub
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Double, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)

        If Not objColVariablenEingefügt.Contains(VariablenName) Then

            objColVariablenEingefügt.Add(1, VariablenName)

            objDAFormTypenFelder.Insert(intFormNummer, 1, VariablenName, 134217728, Wert, PlatzhalterFürDateiname)

        End If
    End Sub
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Double, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)

        If Not objColVariablenEingefügt.Contains(VariablenName) Then

            objColVariablenEingefügt.Add(1, VariablenName)

            objDAFormTypenFelder.Insert(intFormNummer, 1, VariablenName, 134217728, Wert, PlatzhalterFürDateiname)

        End If
    End Sub
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Integer, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)

        If Not objColVariablenEingefügt.Contains(VariablenName) Then

            objColVariablenEingefügt.Add(1, VariablenName)

            objDAFormTypenFelder.Insert(intFormNummer, 1, VariablenName, 134217728, Wert, PlatzhalterFürDateiname)

        End If
    End Sub
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Integer, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)

        If Not objColVariablenEingefügt.Contains(VariablenName) Then

            objColVariablenEingefügt.Add(1, VariablenName)

            objDAFormTypenFelder.Insert(intFormNummer, 1, VariablenName, 134217728, Wert, PlatzhalterFürDateiname)

        End If
    End Sub
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)

        If Not objColVariablenEingefügt.Contains(VariablenName) Then

            objColVariablenEingefügt.Add(1, VariablenName)

            ' As with fields, the sample text is cut to 150 characters before the insert.
            objDAFormTypenFelder.Insert(intFormNummer, 1, VariablenName, 268435456, Left(Wert, 150), PlatzhalterFürDateiname)

        End If


    End Sub
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)

        If Not objColVariablenEingefügt.Contains(VariablenName) Then

            objColVariablenEingefügt.Add(1, VariablenName)

            objDAFormTypenFelder.Insert(intFormNummer, 1, VariablenName, 268435456, Left(Wert, 150), PlatzhalterFürDateiname)

        End If
    End Sub
    ''' <summary>
    ''' Image variables produce no row and are not recorded in the collection, so a later call with
    ''' the same name and another type still writes one.
    ''' </summary>
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As System.Drawing.Image, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)

    End Sub
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As System.Drawing.Image, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)

    End Sub

    ''' <summary>
    ''' Variables defined with an input default produce no row, and their name is not recorded.
    ''' </summary>
    Public Overrides Sub SetVariableMitEingabe(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean, ByVal DefaultEingabeWert As String, ByVal PlatzhalterAbschluß As String)

    End Sub

End Class
