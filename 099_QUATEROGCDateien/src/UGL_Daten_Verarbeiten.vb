' Copies an article image file into an "ArtikelBilder" folder below the data path, creating the
' folder if needed, and returns the new full path, or an empty string when the source name is
' blank, the file is missing or no data path is set. The target name comes from Auf_Dateiname,
' else from HKZ and BestellNr, else from the cleaned source name. In the HKZ/BestellNr case an
' Artikel_Bilder row can be updated or inserted with the new path. An existing target is replaced,
' and the source can be deleted afterwards. Text comparison makes InStr case-insensitive.
Option Compare Text

Imports Quatero.Artikel
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports System.IO
Public Class UGL_Daten_Verarbeiten
   Public Function ArtikelBilderKopieren(ByVal Von_Dateiname As String,
                      Optional ByVal HKZ As String = "",
                      Optional ByVal BestellNr As String = "",
                      Optional ByVal Auf_Dateiname As String = "",
                       Optional ByVal Von_Datei_Löschen As Boolean = False _
                    , Optional ByVal BilderTabelleUpdate As Boolean = True _
                 ) As String

      Dim PfadUndDateiName As String = ""
      ArtikelBilderKopieren = ""

      If UtilString.IsStringLeer(Von_Dateiname) Then
         Exit Function
      End If

      Von_Dateiname = Trim(Von_Dateiname)
      If Not File.Exists(Von_Dateiname) Then
         Exit Function
      End If
      If UtilString.IsStringLeer(App.ProgPfad.DatenPfad) Then
         Exit Function
      End If

      'Erzeugen des ZielPfad
      Dim UngültigeZeichenBereinigt As String = UtilString.MakeValidFileName(Von_Dateiname)
      Dim Verz_Name As String
      Verz_Name = UtilString.BackslashAnhängen(App.ProgPfad.DatenPfad) & "ArtikelBilder"
      If Not Directory.Exists(Verz_Name) Then
         Directory.CreateDirectory(Verz_Name)
      End If
      Verz_Name = UtilString.BackslashAnhängen(Verz_Name)

      ' Pos is the first dot anywhere in the full path, and Ext keeps at most five characters from
      ' it, so "bild.jpeg" gives ".jpeg".
      Dim Pos As Integer = UtilInt.NZ(InStr(1, Von_Dateiname, "."), 0)
      Dim Ext As String
      If Pos > 0 Then
         Ext = Mid(Von_Dateiname, Pos, 5)
      Else
         Ext = ""
      End If

      If Not UtilString.IsStringLeer(Auf_Dateiname) Then
         PfadUndDateiName = Verz_Name & Auf_Dateiname
         Pos = UtilInt.NZ(InStr(1, Auf_Dateiname, "."), 0)
         ' The source extension is added only when Auf_Dateiname has no dot of its own.
         If Pos = 0 Then
            PfadUndDateiName = Trim(PfadUndDateiName) & Ext
         End If

      ElseIf Not UtilString.IsStringLeer(HKZ) _
         And Not UtilString.IsStringLeer(BestellNr) Then

         PfadUndDateiName = Verz_Name & HKZ & "_" & BestellNr & Ext
         ' The file name keeps the full number, but the table gets it without its last two
         ' characters, so "123456" becomes "1234".
         BestellNr = Left(BestellNr, Len(BestellNr) - 2)
         If BilderTabelleUpdate Then
            Dim Bild_ID As Integer = UtilInt.NZ(SqlConnector.DLookUp("ID", "Artikel_Bilder", "DateiName='" & Replace(Von_Dateiname, "'", "''") & "' AND HKZ='" & Replace(HKZ, "'", "''") & "' AND Bestellnummer='" & Replace(BestellNr, "'", "''") & "'"), 0)
            If Bild_ID <> 0 Then
               SqlConnector.RunSql("Update Artikel_Bilder SET Dateiname='" & Replace(PfadUndDateiName, "'", "''") & "' WHERE ID=" & Bild_ID)
            Else
               SqlConnector.RunSql("Insert INTO Artikel_Bilder (HKZ,BestellNummer,Dateiname) Values ('" & Replace(HKZ, "'", "''") & "','" & Replace(BestellNr, "'", "''") & "','" & Replace(PfadUndDateiName, "'", "''") & "')")
            End If
         End If
      Else
         PfadUndDateiName = Verz_Name & UngültigeZeichenBereinigt
      End If

      ' File.Copy without overwrite fails on an existing target, so that file is deleted first.
      If File.Exists(PfadUndDateiName) Then
         File.Delete(PfadUndDateiName)
      End If

      File.Copy(Von_Dateiname, PfadUndDateiName)

      If Von_Datei_Löschen Then
         File.Delete(Von_Dateiname)
      End If

      ArtikelBilderKopieren = PfadUndDateiName
   End Function
End Class
