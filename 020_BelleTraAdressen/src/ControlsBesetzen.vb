' Fills caller-supplied DataTables with code/label pairs: two fixed lists of numeric codes with
' German labels, and one list built from the values of an email-type enum.
Imports Quatero.Basis

Public Class ControlsBesetzen


    Sub New()
    End Sub

    Sub MakeAboVorgangsDT_FürDropDown(ByRef dt As DataTable)

        ' The table must not already have these columns, or Add throws a DuplicateNameException.
        dt.Columns.Add("Nummer", GetType(Integer))
        dt.Columns.Add("Bezeichnung", GetType(String))
        dt.Rows.Add(1, "Abo")
        dt.Rows.Add(2, "Fortsetzung")


    End Sub


    Sub MakeRgVorgangsDT_FürDropDown(ByRef dt As DataTable)

        dt.Columns.Add("Nummer", GetType(Integer))
        dt.Columns.Add("Bezeichnung", GetType(String))
        ' The codes are not contiguous: 7 and 14 are absent.
        dt.Rows.Add(0, "Angebot")
        dt.Rows.Add(1, "Rechnung")
        dt.Rows.Add(2, "Lieferscheine")
        dt.Rows.Add(3, "Sammelrechnung")
        dt.Rows.Add(4, "Auftragsbestätigung")
        dt.Rows.Add(5, "Abo-Lieferschein")
        dt.Rows.Add(6, "Abo-Rechnung")
        dt.Rows.Add(8, "Gutschrift")
        dt.Rows.Add(9, "Firmenbestellung")
        dt.Rows.Add(10, "Storno")
        dt.Rows.Add(11, "Internetbestellung")
        dt.Rows.Add(12, "Remission")
        dt.Rows.Add(13, "LS Rückgabe")
        dt.Rows.Add(15, "Storno-Gutschrift")

    End Sub

    Sub MakeEmailTypenDT_FürDropDown(ByRef dt As DataTable)

        Dim EnumValues As Array = System.Enum.GetValues(GetType(AdressEnums.eEmailTyp))
        ' Columns and rows are cleared first, so the same table can be refilled without
        ' duplicate-column errors.
        dt.Columns.Clear()
        dt.Rows.Clear()
        dt.Columns.Add("EmailTyp", GetType(Byte))
        dt.Columns.Add("Bezeichnung", GetType(String))
        For Each EName As String In EnumValues
            ' Each enum member becomes one row, with its numeric value in EmailTyp and its member
            ' name in Bezeichnung.
            dt.Rows.Add(CByte(EName), CType(CByte(EName), AdressEnums.eEmailTyp).ToString)
        Next
    End Sub


End Class
