Option Compare Text

Imports combit.ListLabel25

''' <summary>
''' Supplies one record's fields under Prefix. Subclasses define the fields in DefineSelectFelder
''' and the data in GetDataset.
''' </summary>
Public Class clsBaseDatenLLDatenprovider
  Inherits clsBaseLLDatenProvider

  '' objPosFelder enthält die Feldnamen, die mit dem Prefix vorangestellt
  '' in der Liste enthalten sind, wenn diese gedruckt werden soll
  Friend objPosFelder As clsFormulartypDesignVarsFields
  Public Property Prefix As String

  ''' <summary>
  ''' This base returns Nothing, so runtime printing needs an override that returns a DataSet with
  ''' at least one table.
  ''' </summary>
  Friend Overridable Function GetDataset() As DataSet
      Return Nothing
  End Function

  ''' <summary>
  ''' Definiert die Druckfelder.
  ''' Wird vom LL Event Handler aufgerufen, wenn ein neuer Ausdruck gestartet wird.
  ''' Im Designmodus (LL schreibt XPP Datei) werden die Druckfelder mit irgendwelchen Werten definiert.
  ''' Der Austausch erfolgt später zur Laufzeit von LL.
  ''' </summary>
  ''' <param name="DatenEmpfänger">Datenempfänger Interface zur Verbindung mit LL</param>
  ''' <param name="DesignModus">Usermodus/Designmodus Schalter</param>

  Public Overrides Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger,
                                             ByVal DesignModus As Boolean)

      Dim sKomma As String = ""
      Dim iAnzFelder As Integer
      Dim iLoop As Integer
      Dim objField As clsFormulartypDesignVarsFields.clsVariableFeld
      Dim dsDaten As DataSet

      ' In design mode no data is read. Design values are sent, converted to double or integer
      ' according to field type.
      If DesignModus Then
          'Spalten definieren und Designwert übergeben
          DatenEmpfänger.SetField(Prefix & ".Gefunden", True)
          iAnzFelder = objPosFelder.DataFelder.Count()
          For iLoop = 1 To iAnzFelder
              objField = objPosFelder.DataFelder.Item(iLoop)
              Select Case objField.LLTyp
                  Case CType(134217728, LlFieldType) 'double
                      DatenEmpfänger.SetField(Prefix & "." & objField.Name, CDbl(objField.DesignWert))
                  Case CType(134217730, LlFieldType) 'long
                      DatenEmpfänger.SetField(Prefix & "." & objField.Name, CInt(objField.DesignWert))
                  Case Else
                      DatenEmpfänger.SetField(Prefix & "." & objField.Name, objField.DesignWert)
              End Select
          Next
      Else
          iAnzFelder = objPosFelder.DataFelder.Count
          For iLoop = 1 To iAnzFelder
              'SELECT-Anweisung zusammenbauen
              objField = objPosFelder.DataFelder.Item(iLoop)
              If objField.DefaultWertString <> "" Then
                  sKomma &= "ISNULL(" & objField.Name & "," & objField.DefaultWertString & ") AS Pos" & objField.Name & ","
              Else
                  sKomma &= objField.Name & ","
              End If
          Next
          dsDaten = GetDataset()
          ' Prefix.Gefunden tells the template whether a record exists.
          DatenEmpfänger.SetField(Prefix & ".Gefunden", (dsDaten.Tables(0).Rows.Count > 0))
          ' With no rows, every field gets 0 or an empty string according to its type, so the
          ' template still finds all fields.
          If dsDaten.Tables(0).Rows.Count = 0 Then
              'Kein Posdatensatz zu der Auftragsnummer gefunden: Defaultwerte einsetzen
              iAnzFelder = objPosFelder.DataFelder.Count()
              For iLoop = 1 To iAnzFelder
                  objField = objPosFelder.DataFelder.Item(iLoop)
                  Select Case objField.LLTyp
                      Case CType(134217728, LlFieldType) 'double
                          DatenEmpfänger.SetField(Prefix & "." & objField.Name, CDbl(0))
                      Case CType(134217730, LlFieldType) 'long
                          DatenEmpfänger.SetField(Prefix & "." & objField.Name, CInt(0))
                      Case Else
                          DatenEmpfänger.SetField(Prefix & "." & objField.Name, "")
                  End Select
              Next
          Else
              'Daten aus Dataset generieren
              iAnzFelder = objPosFelder.DataFelder.Count()
              For iLoop = 1 To iAnzFelder
                  objField = objPosFelder.DataFelder.Item(iLoop)
                  ' Only the first row is used. Its columns must be named "Pos" plus the field
                  ' name, as GetFelderSELECT produces.
                  DatenEmpfänger.SetField(Prefix & "." & objField.Name, dsDaten.Tables(0).Rows(0).Item("Pos" & objField.Name))
              Next
          End If
      End If
  End Sub

  Friend Overridable Function GetFeldSelect(ByVal Feld As clsFormulartypDesignVarsFields.clsVariableFeld) As String
      Return "ISNULL(" & Feld.Name & "," & Feld.DefaultWertString & ")"
  End Function

  ''' <summary>
  ''' Fields A and B give "ISNULL(A,x) AS PosA,ISNULL(B,y) AS PosB"; the trailing comma is cut
  ''' off.
  ''' </summary>
  Friend Function GetFelderSELECT() As String
      Dim objField As clsFormulartypDesignVarsFields.clsVariableFeld
      Dim sKomma As String = ""
      Dim iAnzFelder As Integer = objPosFelder.DataFelder.Count()
      For iLoop As Integer = 1 To iAnzFelder
          objField = objPosFelder.DataFelder.Item(iLoop)
          sKomma &= GetFeldSelect(objField) & " AS Pos" & objField.Name & ","
      Next
      Return Left(sKomma, Len(sKomma) - 1)
  End Function

  ''' <summary>
  ''' Hinzufügen der abzufragenden Felder aus der DB
  ''' </summary>
  Friend Overridable Sub DefineSelectFelder()
      objPosFelder = New clsFormulartypDesignVarsFields
  End Sub

  ''' <summary>
  ''' DefineSelectFelder is overridable and called here, so a subclass override runs before the
  ''' subclass constructor body.
  ''' </summary>
  Public Sub New(ByVal APrefix As String)
      Me.Prefix = APrefix
      DefineSelectFelder()
  End Sub

End Class
