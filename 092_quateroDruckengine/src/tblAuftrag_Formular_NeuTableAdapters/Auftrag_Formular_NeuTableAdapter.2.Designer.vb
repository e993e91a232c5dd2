Namespace tblAuftrag_Formular_NeuTableAdapters
    
    Partial Public Class Auftrag_Formular_NeuTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal FormNummer As Integer, ByVal FormStatus As Integer, ByVal Formatdatei As String, ByVal PDFArchivDatei As String, ByVal Absender As String, ByVal Kopftext As String, ByVal ProjektText As String, ByVal BauherrText As String, ByVal GewerkText As String, ByVal AngebotNrText As String, ByVal ProjektNrText As String, ByVal KundenNrText As String, ByVal SachbearbeiterText As String, ByVal DatumText As String, ByVal ÜberschriftText As String, ByVal BetreffText As String, ByVal Anschrift As String, ByVal BetreffTexte As String, ByVal NettoBetragText As String, ByVal MwStText As String, ByVal EndBetragText As String, ByVal Übertrag As String, ByVal FussZeile1 As String, ByVal FussZeile2 As String, ByVal FussZeile3 As String, ByVal KopfZeile1 As String, ByVal KopfZeile2 As String, ByVal KopfZeile3 As String, ByVal AnzahlKopien As Global.System.Nullable(Of Short), ByVal AllgemeinSchlussText As String, ByVal BerichtArt As Global.System.Nullable(Of Short), ByVal MEFont_Name As String, ByVal MEFont_Size As Global.System.Nullable(Of Short), ByVal MEFont_Bold As Global.System.Nullable(Of Boolean), ByVal MEFont_Italic As Global.System.Nullable(Of Boolean), ByVal MEFont_Underline As Global.System.Nullable(Of Boolean), ByVal MEFont_Strikethrough As Global.System.Nullable(Of Boolean), ByVal MEFont_Color As Global.System.Nullable(Of Integer), ByVal MengenEinheitFormat As String, ByVal FussZeile4 As String, ByVal FussZeile5 As String, ByVal FussZeile6 As String, ByVal FussZeile7 As String, ByVal FussZeile8 As String, ByVal FussZeile9 As String, ByVal FussZeile10 As String, ByVal KopfGrafik As String, ByVal FussGrafik As String, ByVal DeckblattDatei As String, ByVal VorlagenBez As String, ByVal PDFWeiterverarbeitung As Global.System.Nullable(Of Short), ByVal PDFDateinameMailVersand As String, ByVal PDFMailBetreff As String, ByVal PDFMailText As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(FormNummer,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(FormStatus,Integer)
            If (Formatdatei Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Formatdatei,String)
            End If
            If (PDFArchivDatei Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(PDFArchivDatei,String)
            End If
            If (Absender Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Absender,String)
            End If
            If (Kopftext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Kopftext,String)
            End If
            If (ProjektText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(ProjektText,String)
            End If
            If (BauherrText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(BauherrText,String)
            End If
            If (GewerkText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(GewerkText,String)
            End If
            If (AngebotNrText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(AngebotNrText,String)
            End If
            If (ProjektNrText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(ProjektNrText,String)
            End If
            If (KundenNrText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(KundenNrText,String)
            End If
            If (SachbearbeiterText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(SachbearbeiterText,String)
            End If
            If (DatumText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(DatumText,String)
            End If
            If (ÜberschriftText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(ÜberschriftText,String)
            End If
            If (BetreffText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(BetreffText,String)
            End If
            If (Anschrift Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Anschrift,String)
            End If
            If (BetreffTexte Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(BetreffTexte,String)
            End If
            If (NettoBetragText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(NettoBetragText,String)
            End If
            If (MwStText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(MwStText,String)
            End If
            If (EndBetragText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(EndBetragText,String)
            End If
            If (Übertrag Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Übertrag,String)
            End If
            If (FussZeile1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(FussZeile1,String)
            End If
            If (FussZeile2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(FussZeile2,String)
            End If
            If (FussZeile3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(FussZeile3,String)
            End If
            If (KopfZeile1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(KopfZeile1,String)
            End If
            If (KopfZeile2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(KopfZeile2,String)
            End If
            If (KopfZeile3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(KopfZeile3,String)
            End If
            If (AnzahlKopien.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(AnzahlKopien.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (AllgemeinSchlussText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(AllgemeinSchlussText,String)
            End If
            If (BerichtArt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(BerichtArt.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (MEFont_Name Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(MEFont_Name,String)
            End If
            If (MEFont_Size.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(MEFont_Size.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (MEFont_Bold.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(MEFont_Bold.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (MEFont_Italic.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(MEFont_Italic.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (MEFont_Underline.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(MEFont_Underline.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (MEFont_Strikethrough.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(MEFont_Strikethrough.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (MEFont_Color.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(MEFont_Color.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (MengenEinheitFormat Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(MengenEinheitFormat,String)
            End If
            If (FussZeile4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(FussZeile4,String)
            End If
            If (FussZeile5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(FussZeile5,String)
            End If
            If (FussZeile6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(FussZeile6,String)
            End If
            If (FussZeile7 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(FussZeile7,String)
            End If
            If (FussZeile8 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(FussZeile8,String)
            End If
            If (FussZeile9 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(FussZeile9,String)
            End If
            If (FussZeile10 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(FussZeile10,String)
            End If
            If (KopfGrafik Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(KopfGrafik,String)
            End If
            If (FussGrafik Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(FussGrafik,String)
            End If
            If (DeckblattDatei Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(DeckblattDatei,String)
            End If
            If (VorlagenBez Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(VorlagenBez,String)
            End If
            If (PDFWeiterverarbeitung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(PDFWeiterverarbeitung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (PDFDateinameMailVersand Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(PDFDateinameMailVersand,String)
            End If
            If (PDFMailBetreff Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(PDFMailBetreff,String)
            End If
            If (PDFMailText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(PDFMailText,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
