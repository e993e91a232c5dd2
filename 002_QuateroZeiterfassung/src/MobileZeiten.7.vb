' Handles edits to the time entries in the DGVMZeiten grid and saves and restores the grid's date
' filter. Cell validation parses the typed value for editable columns, recalculates Stunden when
' ZeitVon, ZeitBis or Pause change, and writes each changed value to the program log.
' FilterSpeichern packs the chosen preset and the FilterDateBeginn/FilterDateEnde bounds into one
' registry string under MobEingrFilter_Wert. FilterLaden reads that same string back into
' blnDatumFilter and either the matching preset routine or explicit dates. SetLastImportTime shows
' the stored time of the last import.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Imports Quatero.Basis.DataSets

Partial Public Class MobileZeiten
  Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Eigenschaften"
#End Region
#Region "Typen"
  Private Delegate Sub DelSetDetails(control As DetailsAnzeigenControls, wert As String)

  ''' <summary>
  ''' Numbers the six detail text targets from 0 to 5, so one of them can be passed as a single
  ''' argument, as DelSetDetails does.
  ''' </summary>
  Private Enum DetailsAnzeigenControls As Integer
    BeginnTxt = 0
    EndeTxt = 1
    PauseTxt = 2
    SollAZTxt = 3
    IstAZTxt = 4
    TagesTxt = 5
  End Enum
#End Region
#Region "Basisfunktionen"
  Private Sub DGVMZeiten_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DGVMZeiten.CellValidating

    ' Every branch below depends on the column name, so a column without a name is not validated.
    Dim Feld = DGVMZeiten.Columns(e.ColumnIndex).Name
    If Feld.Equals("") Then
      Exit Sub
    End If


    ' Only columns listed as editable are parsed and logged; edits in all other columns pass
    ' without checks.
    If DGVMZeiten.EvrovanDGVEditColumns.Contains(Feld) Then

      ' ParseFormattedValue throws on text that does not fit the column's type or format, which
      ' sends control to the Catch below.
      Try

        'Basisüberprüfung z.B. formatierung, typen, max/min, usw.
        DGVMZeiten.Rows(e.RowIndex).Cells(e.ColumnIndex).ParseFormattedValue(e.FormattedValue,
                                                                             DGVMZeiten.Columns(e.ColumnIndex).DefaultCellStyle,
                                                                             Nothing,
                                                                             Nothing)

        '*********************************************************************************
        Dim AZeit As String
        'Bei Beginn-, Endzeit oder Pausenänderung Stundenberechnung     
        '*********************************************************************************
        If Feld = "ZeitVon" OrElse Feld = "ZeitBis" OrElse Feld = "Pause" Then
          ' While validation runs, the cell's Value still holds the old content. The edited field
          ' therefore takes e.FormattedValue, and the other two are read from the row. Example:
          ' changing ZeitBis to 17:00 with ZeitVon 08:00 and Pause 0.5 passes 08:00, 17:00 and 0.5
          ' to GetStundenByTime. IIf evaluates both branches, so both conversions always run.
          Dim dtpVon As Date = IIf(Feld = "ZeitVon", Basis.Datentypen.UtilDate.NZ(e.FormattedValue), Basis.Datentypen.UtilDate.NZ(DGVMZeiten.Rows(e.RowIndex).Cells("ZeitVon").Value))
          Dim dtpBis As Date = IIf(Feld = "ZeitBis", Basis.Datentypen.UtilDate.NZ(e.FormattedValue), Basis.Datentypen.UtilDate.NZ(DGVMZeiten.Rows(e.RowIndex).Cells("ZeitBis").Value))
          Dim dblPause As Double = IIf(Feld = "Pause", Basis.Datentypen.UtilDouble.NZ(e.FormattedValue, 0), Basis.Datentypen.UtilDouble.NZ(DGVMZeiten.Rows(e.RowIndex).Cells("Pause").Value, 0))
          Dim dblStunden As Double = ZeitErfAllgemein.GetStundenByTime(dtpVon, dtpBis, dblPause)
          ' Stunden is written straight away, before the edited cell itself is committed.
          DGVMZeiten.Rows(e.RowIndex).Cells("Stunden").Value = dblStunden
        End If

        ' Tag made of Datum and MonteurNr, added in parentheses to every log entry so the changed
        ' row can be identified.
        AZeit = Basis.Datentypen.UtilString.Convert(DGVMZeiten.Rows(e.RowIndex).Cells("Datum").Value) & " - " & Basis.Datentypen.UtilString.Convert(DGVMZeiten.Rows(e.RowIndex).Cells("MonteurNr").Value)

        Select Case Feld

          Case "Datum", "ZeitVon", "ZeitBis"
            'Datentypenüberprüfung    
            If Basis.Datentypen.UtilDate.Convert(e.FormattedValue) <> Basis.Datentypen.UtilDate.Convert(Basis.Datentypen.UtilDate.Convert(DGVMZeiten.Rows(e.RowIndex).Cells(Feld).Value).ToString("HH:mm")) Then
              ProgLog.Anlegen(ProgLog.EvrovanModul.ZeitErf, String.Format("{0}: von {1} auf {2} geändert.({3})", Feld, Basis.Datentypen.UtilDate.Convert(Basis.Datentypen.UtilDate.Convert(DGVMZeiten.Rows(e.RowIndex).Cells(Feld).Value).ToString("HH:mm")), Basis.Datentypen.UtilDate.Convert(e.FormattedValue), AZeit), ProgLog.Wichtigkeit.unkritisch)
            End If

          Case "Lohnkosten", "Multi", "Pause"
            'Datentypenüberprüfung    
            If Basis.Datentypen.UtilDouble.Convert(e.FormattedValue) <> Basis.Datentypen.UtilDouble.Convert(DGVMZeiten.Rows(e.RowIndex).Cells(Feld).Value, 0) Then
              ProgLog.Anlegen(ProgLog.EvrovanModul.ZeitErf, String.Format("{0}: von {1} auf {2} geändert.({3})", Feld, Basis.Datentypen.UtilDouble.Convert(DGVMZeiten.Rows(e.RowIndex).Cells(Feld).Value, 0), Basis.Datentypen.UtilDouble.Convert(e.FormattedValue), AZeit), ProgLog.Wichtigkeit.unkritisch)
            End If

          Case "Bemerkung", "Kostenstelle"
            'Datentypenüberprüfung    
            If Basis.Datentypen.UtilString.Convert(e.FormattedValue) <> Basis.Datentypen.UtilString.Convert(DGVMZeiten.Rows(e.RowIndex).Cells(Feld).Value) Then
              ProgLog.Anlegen(ProgLog.EvrovanModul.ZeitErf, String.Format("{0}: von {1} auf {2} geändert.({3})", Feld, Basis.Datentypen.UtilString.Convert(DGVMZeiten.Rows(e.RowIndex).Cells(Feld).Value), Basis.Datentypen.UtilString.Convert(e.FormattedValue), AZeit), ProgLog.Wichtigkeit.unkritisch)
            End If

          Case "Lohnart"
            'Datentypenüberprüfung    
            If Basis.Datentypen.UtilInt.Convert(e.FormattedValue) <> Basis.Datentypen.UtilInt.Convert(DGVMZeiten.Rows(e.RowIndex).Cells(Feld).Value) Then
              ProgLog.Anlegen(ProgLog.EvrovanModul.ZeitErf, String.Format("{0}: von {1} auf {2} geändert.({3})", Feld, Basis.Datentypen.UtilInt.Convert(DGVMZeiten.Rows(e.RowIndex).Cells(Feld).Value), Basis.Datentypen.UtilInt.Convert(e.FormattedValue), AZeit), ProgLog.Wichtigkeit.unkritisch)
            End If

        End Select

      Catch ex As Exception
        ' "bearbeiten" (Yes) cancels validation, which keeps the cell in edit mode with the faulty
        ' text. "abbrechen" discards the edit and restores the cell's previous value.
        If EvrovanMsgBox.Show(ex.Message, EvrovanMsgBoxStyle.ButtonYesNo, "bearbeiten", "abbrechen", "Falsches Format") = EvrovanMsgBoxResult.EvrovanYes Then
          e.Cancel = True
        Else
          DGVMZeiten.CancelEdit()
        End If
      End Try

    End If
  End Sub
  Private Sub SetLastImportTime()

    ' Zuletzt durchgeführten Import anzeigen
    Dim LastImportTime = Basis.Datentypen.UtilDate.Convert(Basis.Vorgaben.Vorgabe.GetVorgabewert("MobZeLastImportTime"))

    ' A value that formats as 31.12.1899 00:00 shows as blank, so only a real timestamp appears
    ' under the label.
    lblLastImportTime.Text = "Zuletzt abgerufen: " & vbCrLf & IIf(LastImportTime.ToString("dd.MM.yyyy HH:mm") = "31.12.1899 00:00", "", LastImportTime.ToString("dd.MM.yyyy HH:mm"))
  End Sub
#End Region
#Region "Filterspeicherfunktion"
  Private Sub FilterSpeichern()


    ' Without an active date filter the stored string is cleared to "", which FilterLaden skips.
    If blnDatumFilter Then
      Dim VorBls As String
      ' The first flag that is set wins in this order, so if several are true, the earlier preset
      ' is saved.
      If blnHeute = True Then
        VorBls = "Heute"
      ElseIf blnGestern = True Then
        VorBls = "Gestern"
      ElseIf blnAktKW = True Then
        VorBls = "AktKW"
      ElseIf blnLeKW = True Then
        VorBls = "LeKW"
      ElseIf blnVLKW = True Then
        VorBls = "VLKW"
      ElseIf blnAktMo = True Then
        VorBls = "AktMo"
      ElseIf blnLeMo = True Then
        VorBls = "LeMo"
      ElseIf blnVLMo = True Then
        VorBls = "VLMo"
      ElseIf blnAktJa = True Then
        VorBls = "AktJa"
      ElseIf blnLeJa = True Then
        VorBls = "LeJa"
      ElseIf blnQ1 = True Then
        VorBls = "Q1"
      ElseIf blnQ2 = True Then
        VorBls = "Q2"
      ElseIf blnQ3 = True Then
        VorBls = "Q3"
      ElseIf blnQ4 = True Then
        VorBls = "Q4"
      ElseIf blnVonBis = True Then
        VorBls = "VonBis"
      Else
        ' "NULL" matches no case in FilterLaden, so loading it only switches the date filter on.
        VorBls = "NULL"
      End If
      ' Format is key|begin;end, for example "AktKW|" followed by both dates. Date.ToString uses
      ' the current culture, and FilterLaden parses the dates back only for VonBis.
      Dim strFilterCONT = VorBls & "|" & FilterDateBeginn.ToString & ";" & FilterDateEnde.ToString
      RegistryStr.SaveSetting(RegistrySection.Zeiterfassung, "MobEingrFilter_Wert", strFilterCONT)
    Else
      RegistryStr.SaveSetting(RegistrySection.Zeiterfassung, "MobEingrFilter_Wert", "")
    End If
  End Sub
#End Region
#Region "Filterladefunktion"
  Private Sub FilterLaden()


    ' Loading only happens while chkFilterEingrSpeichern is set; FilterSpeichern writes the value
    ' without checking this setting.
    If RegistryBool.GetSetting(RegistrySection.Zeiterfassung, "chkFilterEingrSpeichern", False) Then
      Dim VorBls = "NULL"
      Dim FilterAlsString = RegistryStr.GetSetting(RegistrySection.Zeiterfassung, "MobEingrFilter_Wert", "")
      If Not String.IsNullOrEmpty(FilterAlsString) Then
        Dim Filter = FilterAlsString.Split("|"c)
        ' Exactly one "|" is required; any other shape leaves all filter state unchanged.
        If Filter.Length = 2 Then
          ' Set before the key is checked, so an unknown or "NULL" key still leaves the date
          ' filter on.
          blnDatumFilter = True
          'zu erst den VorBlysel laden
          Select Case Filter(0)
            ' For presets, the saved dates in Filter(1) are not read; only the named filter
            ' routine is called.
            Case "Heute"
              FilterHeute()
            Case "Gestern"
              FilterGestern()
            Case "AktKW"
              FilterAktKW()
            Case "LeKW"
              FilterLetzteKW()
            Case "VLKW"
              FilterVLetzteKW()
            Case "AktMo"
              FilterAktMonat()
            Case "LeMo"
              FilterLetzterMonat()
            Case "VLMo"
              FilterVLetzterMonat()
            Case "AktJa"
              FilterAktJahr()
            Case "LeJa"
              FilterLetztesJahr()
            Case "Q1"
              FilterQ1()
            Case "Q2"
              FilterQ2()
            Case "Q3"
              FilterQ3()
            Case "Q4"
              FilterQ4()
            Case "VonBis"
              ' Explicit bounds are restored only if the second part splits into exactly two
              ' pieces. Otherwise FilterDateBeginn and FilterDateEnde keep their current values.
              If Filter(1).ToString.Contains(";") Then
                Dim Dates = Filter(1).ToString.Split(";"c)
                If Dates.Count = 2 Then
                  ' Date.MinValue and Date.MaxValue are passed as the second arguments for the
                  ' begin and end bounds.
                  FilterDateBeginn = UtilDate.NZ(Dates(0), Date.MinValue)
                  FilterDateEnde = UtilDate.NZ(Dates(1), Date.MaxValue)
                End If
              End If
          End Select
        End If
      End If

    End If

  End Sub
#End Region
End Class
