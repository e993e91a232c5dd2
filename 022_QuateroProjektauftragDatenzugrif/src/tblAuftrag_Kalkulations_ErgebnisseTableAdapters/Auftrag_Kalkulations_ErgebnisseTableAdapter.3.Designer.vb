Option Strict Off
Option Explicit On

Namespace tblAuftrag_Kalkulations_ErgebnisseTableAdapters
    
    Partial Public Class Auftrag_Kalkulations_ErgebnisseTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal AuftragNr As String,  _
                    ByVal SonstKey As String,  _
                    ByVal Status As Short,  _
                    ByVal MengeAusAufmaß As Boolean,  _
                    ByVal Netto_Material As Global.System.Nullable(Of Double),  _
                    ByVal Netto_Lohn As Global.System.Nullable(Of Double),  _
                    ByVal Netto_Sonder As Global.System.Nullable(Of Double),  _
                    ByVal Aufschlag_Material As Global.System.Nullable(Of Double),  _
                    ByVal Aufschlag_Lohn As Global.System.Nullable(Of Double),  _
                    ByVal Aufschlag_Sonder As Global.System.Nullable(Of Double),  _
                    ByVal Zuschlag_Material As Global.System.Nullable(Of Double),  _
                    ByVal Zuschlag_Lohn As Global.System.Nullable(Of Double),  _
                    ByVal Zuschlag_Sonder As Global.System.Nullable(Of Double),  _
                    ByVal Zuschlag_MaterialEK As Global.System.Nullable(Of Double),  _
                    ByVal Zuschlag_LohnEK As Global.System.Nullable(Of Double),  _
                    ByVal Zuschlag_SonderEK As Global.System.Nullable(Of Double),  _
                    ByVal Abschlag_Material As Global.System.Nullable(Of Double),  _
                    ByVal Abschlag_Lohn As Global.System.Nullable(Of Double),  _
                    ByVal Abschlag_Sonder As Global.System.Nullable(Of Double),  _
                    ByVal Abschlag_MaterialEK As Global.System.Nullable(Of Double),  _
                    ByVal Abschlag_LohnEK As Global.System.Nullable(Of Double),  _
                    ByVal Abschlag_SonderEK As Global.System.Nullable(Of Double),  _
                    ByVal Auslösung As Global.System.Nullable(Of Double),  _
                    ByVal GemeinkostenProz As Global.System.Nullable(Of Double),  _
                    ByVal LohnGebKostenProz As Global.System.Nullable(Of Double),  _
                    ByVal LohnSelbstkostenProStd As Global.System.Nullable(Of Double),  _
                    ByVal Aufschlag_MaterialEK As Global.System.Nullable(Of Double),  _
                    ByVal Aufschlag_SonderEK As Global.System.Nullable(Of Double),  _
                    ByVal GeldZuschlag As Global.System.Nullable(Of Double),  _
                    ByVal GeldAbschlag As Global.System.Nullable(Of Double),  _
                    ByVal MaterialNetto_FIX As Global.System.Nullable(Of Double),  _
                    ByVal MatAufschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal MatZuschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal MatAbschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal MatAufschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal MatZuschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal MatAbschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal LohnMinAnzahl_FIX As Global.System.Nullable(Of Double),  _
                    ByVal LohnStdAnzahl_FIX As Global.System.Nullable(Of Double),  _
                    ByVal LohnStdBetragSumme_FIX As Global.System.Nullable(Of Double),  _
                    ByVal LohnZuschlagSumme_FIX As Global.System.Nullable(Of Double),  _
                    ByVal LohnAbschlagSumme_FIX As Global.System.Nullable(Of Double),  _
                    ByVal LohnZuschlagSummeEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal LohnAbschlagSummeEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal LohnNettoBetrag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal MontageProMinSumme_FIX As Global.System.Nullable(Of Double),  _
                    ByVal OhneKalk_FIX As Global.System.Nullable(Of Double),  _
                    ByVal OhneKalkAufschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal OhneKalkZuschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal OhneKalkAbschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal OhneKalkAufschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal OhneKalkZuschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal OhneKalkAbschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal MaterialAufschlagsMulti_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Leih_Netto As Global.System.Nullable(Of Double),  _
                    ByVal Leih_Brutto As Global.System.Nullable(Of Double),  _
                    ByVal Leih_Aufschlag As Global.System.Nullable(Of Double),  _
                    ByVal Leih_Zuschlag As Global.System.Nullable(Of Double),  _
                    ByVal Leih_Abschlag As Global.System.Nullable(Of Double),  _
                    ByVal DB As Global.System.Nullable(Of Double),  _
                    ByVal DB_Std As Global.System.Nullable(Of Double),  _
                    ByVal LohnStdBetrag As Global.System.Nullable(Of Double),  _
                    ByVal MontageKostenProMin As Global.System.Nullable(Of Double),  _
                    ByVal AnzahlLohnMinuten As Global.System.Nullable(Of Double),  _
                    ByVal AnzahlLohnStd As Global.System.Nullable(Of Double),  _
                    ByVal LohnNettoBetrag As Global.System.Nullable(Of Double),  _
                    ByVal SonderBetrag As Global.System.Nullable(Of Double),  _
                    ByVal KalkMaterial As Global.System.Nullable(Of Double),  _
                    ByVal Gemeinkosten As Global.System.Nullable(Of Double),  _
                    ByVal LohnGebKosten As Global.System.Nullable(Of Double),  _
                    ByVal Endbetrag_Netto As Global.System.Nullable(Of Double),  _
                    ByVal Endbetrag_Brutto As Global.System.Nullable(Of Double),  _
                    ByVal KalkDatum As Global.System.Nullable(Of Date),  _
                    ByVal Benutzer As String,  _
                    ByVal Original_AuftragNr As String,  _
                    ByVal Original_SonstKey As String,  _
                    ByVal Original_Status As Short,  _
                    ByVal Original_MengeAusAufmaß As Boolean,  _
                    ByVal Original_Netto_Material As Global.System.Nullable(Of Double),  _
                    ByVal Original_Netto_Lohn As Global.System.Nullable(Of Double),  _
                    ByVal Original_Netto_Sonder As Global.System.Nullable(Of Double),  _
                    ByVal Original_Aufschlag_Material As Global.System.Nullable(Of Double),  _
                    ByVal Original_Aufschlag_Lohn As Global.System.Nullable(Of Double),  _
                    ByVal Original_Aufschlag_Sonder As Global.System.Nullable(Of Double),  _
                    ByVal Original_Zuschlag_Material As Global.System.Nullable(Of Double),  _
                    ByVal Original_Zuschlag_Lohn As Global.System.Nullable(Of Double),  _
                    ByVal Original_Zuschlag_Sonder As Global.System.Nullable(Of Double),  _
                    ByVal Original_Zuschlag_MaterialEK As Global.System.Nullable(Of Double),  _
                    ByVal Original_Zuschlag_LohnEK As Global.System.Nullable(Of Double),  _
                    ByVal Original_Zuschlag_SonderEK As Global.System.Nullable(Of Double),  _
                    ByVal Original_Abschlag_Material As Global.System.Nullable(Of Double),  _
                    ByVal Original_Abschlag_Lohn As Global.System.Nullable(Of Double),  _
                    ByVal Original_Abschlag_Sonder As Global.System.Nullable(Of Double),  _
                    ByVal Original_Abschlag_MaterialEK As Global.System.Nullable(Of Double),  _
                    ByVal Original_Abschlag_LohnEK As Global.System.Nullable(Of Double),  _
                    ByVal Original_Abschlag_SonderEK As Global.System.Nullable(Of Double),  _
                    ByVal Original_Auslösung As Global.System.Nullable(Of Double),  _
                    ByVal Original_GemeinkostenProz As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnGebKostenProz As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnSelbstkostenProStd As Global.System.Nullable(Of Double),  _
                    ByVal Original_Aufschlag_MaterialEK As Global.System.Nullable(Of Double),  _
                    ByVal Original_Aufschlag_SonderEK As Global.System.Nullable(Of Double),  _
                    ByVal Original_GeldZuschlag As Global.System.Nullable(Of Double),  _
                    ByVal Original_GeldAbschlag As Global.System.Nullable(Of Double),  _
                    ByVal Original_MaterialNetto_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_MatAufschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_MatZuschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_MatAbschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_MatAufschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_MatZuschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_MatAbschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnMinAnzahl_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnStdAnzahl_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnStdBetragSumme_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnZuschlagSumme_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnAbschlagSumme_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnZuschlagSummeEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnAbschlagSummeEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnNettoBetrag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_MontageProMinSumme_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_OhneKalk_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_OhneKalkAufschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_OhneKalkZuschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_OhneKalkAbschlag_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_OhneKalkAufschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_OhneKalkZuschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_OhneKalkAbschlagEK_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_MaterialAufschlagsMulti_FIX As Global.System.Nullable(Of Double),  _
                    ByVal Original_Leih_Netto As Global.System.Nullable(Of Double),  _
                    ByVal Original_Leih_Brutto As Global.System.Nullable(Of Double),  _
                    ByVal Original_Leih_Aufschlag As Global.System.Nullable(Of Double),  _
                    ByVal Original_Leih_Zuschlag As Global.System.Nullable(Of Double),  _
                    ByVal Original_Leih_Abschlag As Global.System.Nullable(Of Double),  _
                    ByVal Original_DB As Global.System.Nullable(Of Double),  _
                    ByVal Original_DB_Std As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnStdBetrag As Global.System.Nullable(Of Double),  _
                    ByVal Original_MontageKostenProMin As Global.System.Nullable(Of Double),  _
                    ByVal Original_AnzahlLohnMinuten As Global.System.Nullable(Of Double),  _
                    ByVal Original_AnzahlLohnStd As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnNettoBetrag As Global.System.Nullable(Of Double),  _
                    ByVal Original_SonderBetrag As Global.System.Nullable(Of Double),  _
                    ByVal Original_KalkMaterial As Global.System.Nullable(Of Double),  _
                    ByVal Original_Gemeinkosten As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohnGebKosten As Global.System.Nullable(Of Double),  _
                    ByVal Original_Endbetrag_Netto As Global.System.Nullable(Of Double),  _
                    ByVal Original_Endbetrag_Brutto As Global.System.Nullable(Of Double),  _
                    ByVal Original_KalkDatum As Global.System.Nullable(Of Date),  _
                    ByVal Original_Benutzer As String) As Integer
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(SonstKey,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Status,Short)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(MengeAusAufmaß,Boolean)
            If (Netto_Material.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Netto_Material.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Netto_Lohn.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Netto_Lohn.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Netto_Sonder.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Netto_Sonder.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Aufschlag_Material.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Aufschlag_Material.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Aufschlag_Lohn.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Aufschlag_Lohn.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Aufschlag_Sonder.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Aufschlag_Sonder.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_Material.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Zuschlag_Material.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_Lohn.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Zuschlag_Lohn.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_Sonder.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Zuschlag_Sonder.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_MaterialEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Zuschlag_MaterialEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_LohnEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Zuschlag_LohnEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_SonderEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Zuschlag_SonderEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_Material.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Abschlag_Material.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_Lohn.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Abschlag_Lohn.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_Sonder.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Abschlag_Sonder.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_MaterialEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Abschlag_MaterialEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_LohnEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Abschlag_LohnEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_SonderEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Abschlag_SonderEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Auslösung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Auslösung.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (GemeinkostenProz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(GemeinkostenProz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (LohnGebKostenProz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(LohnGebKostenProz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (LohnSelbstkostenProStd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(LohnSelbstkostenProStd.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Aufschlag_MaterialEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Aufschlag_MaterialEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Aufschlag_SonderEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Aufschlag_SonderEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (GeldZuschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(GeldZuschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (GeldAbschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(GeldAbschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (MaterialNetto_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(MaterialNetto_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (MatAufschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(MatAufschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (MatZuschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(MatZuschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (MatAbschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(MatAbschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (MatAufschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(MatAufschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (MatZuschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(MatZuschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (MatAbschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(MatAbschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (LohnMinAnzahl_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(LohnMinAnzahl_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (LohnStdAnzahl_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(LohnStdAnzahl_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (LohnStdBetragSumme_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(LohnStdBetragSumme_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (LohnZuschlagSumme_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(LohnZuschlagSumme_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (LohnAbschlagSumme_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(LohnAbschlagSumme_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (LohnZuschlagSummeEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(LohnZuschlagSummeEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (LohnAbschlagSummeEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(LohnAbschlagSummeEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (LohnNettoBetrag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(LohnNettoBetrag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (MontageProMinSumme_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(MontageProMinSumme_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (OhneKalk_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(OhneKalk_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkAufschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(OhneKalkAufschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkZuschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(OhneKalkZuschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkAbschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(OhneKalkAbschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkAufschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(OhneKalkAufschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkZuschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(OhneKalkZuschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkAbschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(OhneKalkAbschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (MaterialAufschlagsMulti_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(MaterialAufschlagsMulti_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Leih_Netto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Leih_Netto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (Leih_Brutto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Leih_Brutto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (Leih_Aufschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Leih_Aufschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (Leih_Zuschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Leih_Zuschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (Leih_Abschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Leih_Abschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (DB.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(DB.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (DB_Std.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(DB_Std.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (LohnStdBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(LohnStdBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (MontageKostenProMin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(MontageKostenProMin.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (AnzahlLohnMinuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(AnzahlLohnMinuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (AnzahlLohnStd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(AnzahlLohnStd.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (LohnNettoBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(LohnNettoBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (SonderBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(SonderBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (KalkMaterial.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(KalkMaterial.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            If (Gemeinkosten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Gemeinkosten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (LohnGebKosten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(LohnGebKosten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (Endbetrag_Netto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Endbetrag_Netto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Endbetrag_Brutto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Endbetrag_Brutto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (KalkDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(KalkDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            If (Benutzer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Benutzer,String)
            End If
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Original_AuftragNr,String)
            End If
            If (Original_SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SonstKey")
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_SonstKey,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_Status,Short)
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_MengeAusAufmaß,Boolean)
            If (Original_Netto_Material.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_Netto_Material.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (Original_Netto_Lohn.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_Netto_Lohn.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (Original_Netto_Sonder.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_Netto_Sonder.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            End If
            If (Original_Aufschlag_Material.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_Aufschlag_Material.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (Original_Aufschlag_Lohn.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_Aufschlag_Lohn.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (Original_Aufschlag_Sonder.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_Aufschlag_Sonder.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (Original_Zuschlag_Material.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_Zuschlag_Material.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = Global.System.DBNull.Value
            End If
            If (Original_Zuschlag_Lohn.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_Zuschlag_Lohn.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = Global.System.DBNull.Value
            End If
            If (Original_Zuschlag_Sonder.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_Zuschlag_Sonder.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = Global.System.DBNull.Value
            End If
            If (Original_Zuschlag_MaterialEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_Zuschlag_MaterialEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            End If
            If (Original_Zuschlag_LohnEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_Zuschlag_LohnEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            End If
            If (Original_Zuschlag_SonderEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_Zuschlag_SonderEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            End If
            If (Original_Abschlag_Material.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_Abschlag_Material.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            End If
            If (Original_Abschlag_Lohn.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_Abschlag_Lohn.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            End If
            If (Original_Abschlag_Sonder.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_Abschlag_Sonder.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = Global.System.DBNull.Value
            End If
            If (Original_Abschlag_MaterialEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(Original_Abschlag_MaterialEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            End If
            If (Original_Abschlag_LohnEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(Original_Abschlag_LohnEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            End If
            If (Original_Abschlag_SonderEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_Abschlag_SonderEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            End If
            If (Original_Auslösung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_Auslösung.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            End If
            If (Original_GemeinkostenProz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_GemeinkostenProz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnGebKostenProz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_LohnGebKostenProz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnSelbstkostenProStd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_LohnSelbstkostenProStd.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (Original_Aufschlag_MaterialEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(Original_Aufschlag_MaterialEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            End If
            If (Original_Aufschlag_SonderEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(Original_Aufschlag_SonderEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(125).Value = Global.System.DBNull.Value
            End If
            If (Original_GeldZuschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(Original_GeldZuschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(127).Value = Global.System.DBNull.Value
            End If
            If (Original_GeldAbschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(Original_GeldAbschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(129).Value = Global.System.DBNull.Value
            End If
            If (Original_MaterialNetto_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(Original_MaterialNetto_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(131).Value = Global.System.DBNull.Value
            End If
            If (Original_MatAufschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(Original_MatAufschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(133).Value = Global.System.DBNull.Value
            End If
            If (Original_MatZuschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(Original_MatZuschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(135).Value = Global.System.DBNull.Value
            End If
            If (Original_MatAbschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(Original_MatAbschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(137).Value = Global.System.DBNull.Value
            End If
            If (Original_MatAufschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(Original_MatAufschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(139).Value = Global.System.DBNull.Value
            End If
            If (Original_MatZuschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(Original_MatZuschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(141).Value = Global.System.DBNull.Value
            End If
            If (Original_MatAbschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(Original_MatAbschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(143).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnMinAnzahl_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(Original_LohnMinAnzahl_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(145).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnStdAnzahl_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(Original_LohnStdAnzahl_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(147).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnStdBetragSumme_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(Original_LohnStdBetragSumme_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(149).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnZuschlagSumme_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(Original_LohnZuschlagSumme_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(151).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnAbschlagSumme_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(Original_LohnAbschlagSumme_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(153).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnZuschlagSummeEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(Original_LohnZuschlagSummeEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(155).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnAbschlagSummeEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(Original_LohnAbschlagSummeEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(157).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnNettoBetrag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(Original_LohnNettoBetrag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(159).Value = Global.System.DBNull.Value
            End If
            If (Original_MontageProMinSumme_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(Original_MontageProMinSumme_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(161).Value = Global.System.DBNull.Value
            End If
            If (Original_OhneKalk_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(Original_OhneKalk_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(163).Value = Global.System.DBNull.Value
            End If
            If (Original_OhneKalkAufschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(Original_OhneKalkAufschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(165).Value = Global.System.DBNull.Value
            End If
            If (Original_OhneKalkZuschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(Original_OhneKalkZuschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(167).Value = Global.System.DBNull.Value
            End If
            If (Original_OhneKalkAbschlag_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(Original_OhneKalkAbschlag_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(169).Value = Global.System.DBNull.Value
            End If
            If (Original_OhneKalkAufschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(Original_OhneKalkAufschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(171).Value = Global.System.DBNull.Value
            End If
            If (Original_OhneKalkZuschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(172).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(Original_OhneKalkZuschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(172).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(173).Value = Global.System.DBNull.Value
            End If
            If (Original_OhneKalkAbschlagEK_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(Original_OhneKalkAbschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(175).Value = Global.System.DBNull.Value
            End If
            If (Original_MaterialAufschlagsMulti_FIX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(176).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(Original_MaterialAufschlagsMulti_FIX.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(176).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(177).Value = Global.System.DBNull.Value
            End If
            If (Original_Leih_Netto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(Original_Leih_Netto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(179).Value = Global.System.DBNull.Value
            End If
            If (Original_Leih_Brutto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(180).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(Original_Leih_Brutto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(180).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(181).Value = Global.System.DBNull.Value
            End If
            If (Original_Leih_Aufschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(Original_Leih_Aufschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(183).Value = Global.System.DBNull.Value
            End If
            If (Original_Leih_Zuschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(Original_Leih_Zuschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(185).Value = Global.System.DBNull.Value
            End If
            If (Original_Leih_Abschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(Original_Leih_Abschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(187).Value = Global.System.DBNull.Value
            End If
            If (Original_DB.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(188).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(Original_DB.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(188).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(189).Value = Global.System.DBNull.Value
            End If
            If (Original_DB_Std.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(190).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(191).Value = CType(Original_DB_Std.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(190).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(191).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnStdBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(192).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(193).Value = CType(Original_LohnStdBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(192).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(193).Value = Global.System.DBNull.Value
            End If
            If (Original_MontageKostenProMin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(194).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(195).Value = CType(Original_MontageKostenProMin.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(194).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(195).Value = Global.System.DBNull.Value
            End If
            If (Original_AnzahlLohnMinuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(196).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(197).Value = CType(Original_AnzahlLohnMinuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(196).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(197).Value = Global.System.DBNull.Value
            End If
            If (Original_AnzahlLohnStd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(198).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(Original_AnzahlLohnStd.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(198).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(199).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnNettoBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(201).Value = CType(Original_LohnNettoBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(201).Value = Global.System.DBNull.Value
            End If
            If (Original_SonderBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(202).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(203).Value = CType(Original_SonderBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(202).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(203).Value = Global.System.DBNull.Value
            End If
            If (Original_KalkMaterial.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(204).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(205).Value = CType(Original_KalkMaterial.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(204).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(205).Value = Global.System.DBNull.Value
            End If
            If (Original_Gemeinkosten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(206).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(Original_Gemeinkosten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(206).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(207).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnGebKosten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(208).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(209).Value = CType(Original_LohnGebKosten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(208).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(209).Value = Global.System.DBNull.Value
            End If
            If (Original_Endbetrag_Netto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(210).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(Original_Endbetrag_Netto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(210).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(211).Value = Global.System.DBNull.Value
            End If
            If (Original_Endbetrag_Brutto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(213).Value = CType(Original_Endbetrag_Brutto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(213).Value = Global.System.DBNull.Value
            End If
            If (Original_KalkDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(214).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(Original_KalkDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(214).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(215).Value = Global.System.DBNull.Value
            End If
            If (Original_Benutzer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(216).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(217).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(216).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(Original_Benutzer,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Update = CType(Me.Adapter.UpdateCommand.ExecuteNonQuery,Integer)
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
