Option Strict Off
Option Explicit On

Namespace tblAuftrag_Kalkulations_ErgebnisseTableAdapters
    
    Partial Public Class Auftrag_Kalkulations_ErgebnisseTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal Status As Short, ByVal MengeAusAufmaß As Boolean, ByVal Netto_Material As Global.System.Nullable(Of Double), ByVal Netto_Lohn As Global.System.Nullable(Of Double), ByVal Netto_Sonder As Global.System.Nullable(Of Double), ByVal Aufschlag_Material As Global.System.Nullable(Of Double), ByVal Aufschlag_Lohn As Global.System.Nullable(Of Double), ByVal Aufschlag_Sonder As Global.System.Nullable(Of Double), ByVal Zuschlag_Material As Global.System.Nullable(Of Double), ByVal Zuschlag_Lohn As Global.System.Nullable(Of Double), ByVal Zuschlag_Sonder As Global.System.Nullable(Of Double), ByVal Zuschlag_MaterialEK As Global.System.Nullable(Of Double), ByVal Zuschlag_LohnEK As Global.System.Nullable(Of Double), ByVal Zuschlag_SonderEK As Global.System.Nullable(Of Double), ByVal Abschlag_Material As Global.System.Nullable(Of Double), ByVal Abschlag_Lohn As Global.System.Nullable(Of Double), ByVal Abschlag_Sonder As Global.System.Nullable(Of Double), ByVal Abschlag_MaterialEK As Global.System.Nullable(Of Double), ByVal Abschlag_LohnEK As Global.System.Nullable(Of Double), ByVal Abschlag_SonderEK As Global.System.Nullable(Of Double), ByVal Auslösung As Global.System.Nullable(Of Double), ByVal GemeinkostenProz As Global.System.Nullable(Of Double), ByVal LohnGebKostenProz As Global.System.Nullable(Of Double), ByVal LohnSelbstkostenProStd As Global.System.Nullable(Of Double), ByVal Aufschlag_MaterialEK As Global.System.Nullable(Of Double), ByVal Aufschlag_SonderEK As Global.System.Nullable(Of Double), ByVal GeldZuschlag As Global.System.Nullable(Of Double), ByVal GeldAbschlag As Global.System.Nullable(Of Double), ByVal MaterialNetto_FIX As Global.System.Nullable(Of Double), ByVal MatAufschlag_FIX As Global.System.Nullable(Of Double), ByVal MatZuschlag_FIX As Global.System.Nullable(Of Double), ByVal MatAbschlag_FIX As Global.System.Nullable(Of Double), ByVal MatAufschlagEK_FIX As Global.System.Nullable(Of Double), ByVal MatZuschlagEK_FIX As Global.System.Nullable(Of Double), ByVal MatAbschlagEK_FIX As Global.System.Nullable(Of Double), ByVal LohnMinAnzahl_FIX As Global.System.Nullable(Of Double), ByVal LohnStdAnzahl_FIX As Global.System.Nullable(Of Double), ByVal LohnStdBetragSumme_FIX As Global.System.Nullable(Of Double), ByVal LohnZuschlagSumme_FIX As Global.System.Nullable(Of Double), ByVal LohnAbschlagSumme_FIX As Global.System.Nullable(Of Double), ByVal LohnZuschlagSummeEK_FIX As Global.System.Nullable(Of Double), ByVal LohnAbschlagSummeEK_FIX As Global.System.Nullable(Of Double), ByVal LohnNettoBetrag_FIX As Global.System.Nullable(Of Double), ByVal MontageProMinSumme_FIX As Global.System.Nullable(Of Double), ByVal OhneKalk_FIX As Global.System.Nullable(Of Double), ByVal OhneKalkAufschlag_FIX As Global.System.Nullable(Of Double), ByVal OhneKalkZuschlag_FIX As Global.System.Nullable(Of Double), ByVal OhneKalkAbschlag_FIX As Global.System.Nullable(Of Double), ByVal OhneKalkAufschlagEK_FIX As Global.System.Nullable(Of Double), ByVal OhneKalkZuschlagEK_FIX As Global.System.Nullable(Of Double), ByVal OhneKalkAbschlagEK_FIX As Global.System.Nullable(Of Double), ByVal MaterialAufschlagsMulti_FIX As Global.System.Nullable(Of Double), ByVal Leih_Netto As Global.System.Nullable(Of Double), ByVal Leih_Brutto As Global.System.Nullable(Of Double), ByVal Leih_Aufschlag As Global.System.Nullable(Of Double), ByVal Leih_Zuschlag As Global.System.Nullable(Of Double), ByVal Leih_Abschlag As Global.System.Nullable(Of Double), ByVal DB As Global.System.Nullable(Of Double), ByVal DB_Std As Global.System.Nullable(Of Double), ByVal LohnStdBetrag As Global.System.Nullable(Of Double), ByVal MontageKostenProMin As Global.System.Nullable(Of Double), ByVal AnzahlLohnMinuten As Global.System.Nullable(Of Double), ByVal AnzahlLohnStd As Global.System.Nullable(Of Double), ByVal LohnNettoBetrag As Global.System.Nullable(Of Double), ByVal SonderBetrag As Global.System.Nullable(Of Double), ByVal KalkMaterial As Global.System.Nullable(Of Double), ByVal Gemeinkosten As Global.System.Nullable(Of Double), ByVal LohnGebKosten As Global.System.Nullable(Of Double), ByVal Endbetrag_Netto As Global.System.Nullable(Of Double), ByVal Endbetrag_Brutto As Global.System.Nullable(Of Double), ByVal KalkDatum As Global.System.Nullable(Of Date), ByVal Benutzer As String) As Integer
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(SonstKey,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(Status,Short)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(MengeAusAufmaß,Boolean)
            If (Netto_Material.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Netto_Material.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Netto_Lohn.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Netto_Lohn.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Netto_Sonder.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Netto_Sonder.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Aufschlag_Material.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Aufschlag_Material.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Aufschlag_Lohn.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Aufschlag_Lohn.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Aufschlag_Sonder.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Aufschlag_Sonder.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_Material.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Zuschlag_Material.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_Lohn.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Zuschlag_Lohn.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_Sonder.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Zuschlag_Sonder.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_MaterialEK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Zuschlag_MaterialEK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_LohnEK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Zuschlag_LohnEK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Zuschlag_SonderEK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Zuschlag_SonderEK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_Material.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Abschlag_Material.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_Lohn.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Abschlag_Lohn.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_Sonder.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Abschlag_Sonder.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_MaterialEK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Abschlag_MaterialEK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_LohnEK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Abschlag_LohnEK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Abschlag_SonderEK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Abschlag_SonderEK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Auslösung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Auslösung.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (GemeinkostenProz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(GemeinkostenProz.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (LohnGebKostenProz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(LohnGebKostenProz.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (LohnSelbstkostenProStd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(LohnSelbstkostenProStd.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Aufschlag_MaterialEK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Aufschlag_MaterialEK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Aufschlag_SonderEK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Aufschlag_SonderEK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (GeldZuschlag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(GeldZuschlag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (GeldAbschlag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(GeldAbschlag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (MaterialNetto_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(MaterialNetto_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (MatAufschlag_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(MatAufschlag_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (MatZuschlag_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(MatZuschlag_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (MatAbschlag_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(MatAbschlag_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (MatAufschlagEK_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(MatAufschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (MatZuschlagEK_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(MatZuschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (MatAbschlagEK_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(MatAbschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (LohnMinAnzahl_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(LohnMinAnzahl_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (LohnStdAnzahl_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(LohnStdAnzahl_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (LohnStdBetragSumme_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(LohnStdBetragSumme_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (LohnZuschlagSumme_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(LohnZuschlagSumme_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (LohnAbschlagSumme_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(LohnAbschlagSumme_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (LohnZuschlagSummeEK_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(LohnZuschlagSummeEK_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (LohnAbschlagSummeEK_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(LohnAbschlagSummeEK_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (LohnNettoBetrag_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(LohnNettoBetrag_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (MontageProMinSumme_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(MontageProMinSumme_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (OhneKalk_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(OhneKalk_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkAufschlag_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(OhneKalkAufschlag_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkZuschlag_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(OhneKalkZuschlag_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkAbschlag_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(OhneKalkAbschlag_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkAufschlagEK_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(OhneKalkAufschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkZuschlagEK_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(OhneKalkZuschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (OhneKalkAbschlagEK_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(OhneKalkAbschlagEK_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (MaterialAufschlagsMulti_FIX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(MaterialAufschlagsMulti_FIX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Leih_Netto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(Leih_Netto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (Leih_Brutto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(Leih_Brutto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (Leih_Aufschlag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(Leih_Aufschlag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (Leih_Zuschlag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(Leih_Zuschlag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (Leih_Abschlag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(Leih_Abschlag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (DB.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(DB.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (DB_Std.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(DB_Std.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (LohnStdBetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(LohnStdBetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (MontageKostenProMin.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(MontageKostenProMin.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (AnzahlLohnMinuten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(AnzahlLohnMinuten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (AnzahlLohnStd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(AnzahlLohnStd.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (LohnNettoBetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(LohnNettoBetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (SonderBetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(SonderBetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (KalkMaterial.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(KalkMaterial.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            If (Gemeinkosten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(Gemeinkosten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (LohnGebKosten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(LohnGebKosten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (Endbetrag_Netto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(Endbetrag_Netto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Endbetrag_Brutto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(71).Value = CType(Endbetrag_Brutto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (KalkDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(KalkDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            If (Benutzer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(73).Value = CType(Benutzer,String)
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
