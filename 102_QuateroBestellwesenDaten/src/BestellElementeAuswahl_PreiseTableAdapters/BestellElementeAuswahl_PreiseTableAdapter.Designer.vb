Namespace BestellElementeAuswahl_PreiseTableAdapters
    
    Partial Public Class BestellElementeAuswahl_PreiseTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_ProgID As String, ByVal Original_Sort As String, ByVal Original_HKZ_1 As String, ByVal Original_BestellNr_1 As String, ByVal Original_Ek_1 As Global.System.Nullable(Of Double), ByVal Original_OK_1 As Boolean, ByVal Original_HauptArtikel_1 As Boolean, ByVal Original_HKZ_2 As String, ByVal Original_BestellNr_2 As String, ByVal Original_Ek_2 As Global.System.Nullable(Of Double), ByVal Original_OK_2 As Boolean, ByVal Original_HauptArtikel_2 As Boolean, ByVal Original_HKZ_3 As String, ByVal Original_BestellNr_3 As String, ByVal Original_Ek_3 As Global.System.Nullable(Of Double), ByVal Original_OK_3 As Boolean, ByVal Original_HauptArtikel_3 As Boolean, ByVal Original_HKZ_4 As String, ByVal Original_BestellNr_4 As String, ByVal Original_Ek_4 As Global.System.Nullable(Of Double), ByVal Original_OK_4 As Boolean, ByVal Original_HauptArtikel_4 As Boolean, ByVal Original_HKZ_5 As String, ByVal Original_BestellNr_5 As String, ByVal Original_Ek_5 As Global.System.Nullable(Of Double), ByVal Original_OK_5 As Boolean, ByVal Original_HauptArtikel_5 As Boolean, ByVal Original_HKZ_6 As String, ByVal Original_BestellNr_6 As String, ByVal Original_Ek_6 As Global.System.Nullable(Of Double), ByVal Original_OK_6 As Boolean, ByVal Original_HauptArtikel_6 As Boolean, ByVal Original_HKZ_7 As String, ByVal Original_BestellNr_7 As String, ByVal Original_Ek_7 As Global.System.Nullable(Of Double), ByVal Original_OK_7 As Boolean, ByVal Original_HauptArtikel_7 As Boolean, ByVal Original_HKZ_8 As String, ByVal Original_BestellNr_8 As String, ByVal Original_Ek_8 As Global.System.Nullable(Of Double), ByVal Original_OK_8 As Boolean, ByVal Original_HauptArtikel_8 As Boolean, ByVal Original_HKZ_9 As String, ByVal Original_BestellNr_9 As String, ByVal Original_Ek_9 As Global.System.Nullable(Of Double), ByVal Original_OK_9 As Boolean, ByVal Original_HauptArtikel_9 As Boolean, ByVal Original_HKZ_10 As String, ByVal Original_BestellNr_10 As String, ByVal Original_Ek_10 As Global.System.Nullable(Of Double), ByVal Original_OK_10 As Boolean, ByVal Original_HauptArtikel_10 As Boolean, ByVal Original_HKZ_11 As String, ByVal Original_BestellNr_11 As String, ByVal Original_Ek_11 As Global.System.Nullable(Of Double), ByVal Original_OK_11 As Boolean, ByVal Original_HauptArtikel_11 As Boolean, ByVal Original_HKZ_12 As String, ByVal Original_BestellNr_12 As String, ByVal Original_Ek_12 As Global.System.Nullable(Of Double), ByVal Original_OK_12 As Boolean, ByVal Original_HauptArtikel_12 As Boolean, ByVal Original_HKZ_13 As String, ByVal Original_BestellNr_13 As String, ByVal Original_Ek_13 As Global.System.Nullable(Of Double), ByVal Original_OK_13 As Boolean, ByVal Original_HauptArtikel_13 As Boolean, ByVal Original_HKZ_14 As String, ByVal Original_BestellNr_14 As String, ByVal Original_Ek_14 As Global.System.Nullable(Of Double), ByVal Original_OK_14 As Boolean, ByVal Original_HauptArtikel_14 As Boolean, ByVal Original_HKZ_15 As String, ByVal Original_BestellNr_15 As String, ByVal Original_Ek_15 As Global.System.Nullable(Of Double), ByVal Original_OK_15 As Boolean, ByVal Original_HauptArtikel_15 As Boolean, ByVal Original_HKZ_16 As String, ByVal Original_BestellNr_16 As String, ByVal Original_Ek_16 As Global.System.Nullable(Of Double), ByVal Original_OK_16 As Boolean, ByVal Original_HauptArtikel_16 As Boolean, ByVal Original_HKZ_17 As String, ByVal Original_BestellNr_17 As String, ByVal Original_Ek_17 As Global.System.Nullable(Of Double), ByVal Original_OK_17 As Boolean, ByVal Original_HauptArtikel_17 As Boolean, ByVal Original_HKZ_18 As String, ByVal Original_BestellNr_18 As String, ByVal Original_Ek_18 As Global.System.Nullable(Of Double), ByVal Original_OK_18 As Boolean, ByVal Original_HauptArtikel_18 As Boolean, ByVal Original_HKZ_19 As String, ByVal Original_BestellNr_19 As String, ByVal Original_Ek_19 As Global.System.Nullable(Of Double), ByVal Original_OK_19 As Boolean, ByVal Original_HauptArtikel_19 As Boolean, ByVal Original_HKZ_20 As String, ByVal Original_BestellNr_20 As String, ByVal Original_Ek_20 As Global.System.Nullable(Of Double), ByVal Original_OK_20 As Boolean, ByVal Original_HauptArtikel_20 As Boolean) As Integer
            If (Original_ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProgID")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ProgID,String)
            End If
            If (Original_Sort Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Sort")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Sort,String)
            End If
            If (Original_HKZ_1 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_HKZ_1,String)
            End If
            If (Original_BestellNr_1 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_BestellNr_1,String)
            End If
            If (Original_Ek_1.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_Ek_1.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_OK_1,Boolean)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_HauptArtikel_1,Boolean)
            If (Original_HKZ_2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_HKZ_2,String)
            End If
            If (Original_BestellNr_2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_BestellNr_2,String)
            End If
            If (Original_Ek_2.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_Ek_2.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_OK_2,Boolean)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_HauptArtikel_2,Boolean)
            If (Original_HKZ_3 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_HKZ_3,String)
            End If
            If (Original_BestellNr_3 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_BestellNr_3,String)
            End If
            If (Original_Ek_3.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_Ek_3.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_OK_3,Boolean)
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_HauptArtikel_3,Boolean)
            If (Original_HKZ_4 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_HKZ_4,String)
            End If
            If (Original_BestellNr_4 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_BestellNr_4,String)
            End If
            If (Original_Ek_4.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_Ek_4.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_OK_4,Boolean)
            Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_HauptArtikel_4,Boolean)
            If (Original_HKZ_5 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_HKZ_5,String)
            End If
            If (Original_BestellNr_5 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_BestellNr_5,String)
            End If
            If (Original_Ek_5.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_Ek_5.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(40).Value = CType(Original_OK_5,Boolean)
            Me.Adapter.DeleteCommand.Parameters(41).Value = CType(Original_HauptArtikel_5,Boolean)
            If (Original_HKZ_6 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(Original_HKZ_6,String)
            End If
            If (Original_BestellNr_6 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(Original_BestellNr_6,String)
            End If
            If (Original_Ek_6.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(Original_Ek_6.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(48).Value = CType(Original_OK_6,Boolean)
            Me.Adapter.DeleteCommand.Parameters(49).Value = CType(Original_HauptArtikel_6,Boolean)
            If (Original_HKZ_7 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(Original_HKZ_7,String)
            End If
            If (Original_BestellNr_7 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(Original_BestellNr_7,String)
            End If
            If (Original_Ek_7.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(54).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(55).Value = CType(Original_Ek_7.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(54).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(56).Value = CType(Original_OK_7,Boolean)
            Me.Adapter.DeleteCommand.Parameters(57).Value = CType(Original_HauptArtikel_7,Boolean)
            If (Original_HKZ_8 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(58).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(58).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(59).Value = CType(Original_HKZ_8,String)
            End If
            If (Original_BestellNr_8 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(60).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(60).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(61).Value = CType(Original_BestellNr_8,String)
            End If
            If (Original_Ek_8.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(62).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(63).Value = CType(Original_Ek_8.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(62).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(64).Value = CType(Original_OK_8,Boolean)
            Me.Adapter.DeleteCommand.Parameters(65).Value = CType(Original_HauptArtikel_8,Boolean)
            If (Original_HKZ_9 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(66).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(66).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(67).Value = CType(Original_HKZ_9,String)
            End If
            If (Original_BestellNr_9 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(68).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(68).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(69).Value = CType(Original_BestellNr_9,String)
            End If
            If (Original_Ek_9.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(71).Value = CType(Original_Ek_9.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(72).Value = CType(Original_OK_9,Boolean)
            Me.Adapter.DeleteCommand.Parameters(73).Value = CType(Original_HauptArtikel_9,Boolean)
            If (Original_HKZ_10 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(75).Value = CType(Original_HKZ_10,String)
            End If
            If (Original_BestellNr_10 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(76).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(77).Value = CType(Original_BestellNr_10,String)
            End If
            If (Original_Ek_10.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(79).Value = CType(Original_Ek_10.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(80).Value = CType(Original_OK_10,Boolean)
            Me.Adapter.DeleteCommand.Parameters(81).Value = CType(Original_HauptArtikel_10,Boolean)
            If (Original_HKZ_11 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(83).Value = CType(Original_HKZ_11,String)
            End If
            If (Original_BestellNr_11 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(85).Value = CType(Original_BestellNr_11,String)
            End If
            If (Original_Ek_11.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(86).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(87).Value = CType(Original_Ek_11.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(86).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(88).Value = CType(Original_OK_11,Boolean)
            Me.Adapter.DeleteCommand.Parameters(89).Value = CType(Original_HauptArtikel_11,Boolean)
            If (Original_HKZ_12 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(90).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(91).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(91).Value = CType(Original_HKZ_12,String)
            End If
            If (Original_BestellNr_12 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(92).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(92).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(93).Value = CType(Original_BestellNr_12,String)
            End If
            If (Original_Ek_12.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(94).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(95).Value = CType(Original_Ek_12.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(94).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(95).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(96).Value = CType(Original_OK_12,Boolean)
            Me.Adapter.DeleteCommand.Parameters(97).Value = CType(Original_HauptArtikel_12,Boolean)
            If (Original_HKZ_13 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(98).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(99).Value = CType(Original_HKZ_13,String)
            End If
            If (Original_BestellNr_13 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(100).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(101).Value = CType(Original_BestellNr_13,String)
            End If
            If (Original_Ek_13.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(103).Value = CType(Original_Ek_13.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(102).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(103).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(104).Value = CType(Original_OK_13,Boolean)
            Me.Adapter.DeleteCommand.Parameters(105).Value = CType(Original_HauptArtikel_13,Boolean)
            If (Original_HKZ_14 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(106).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(107).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(106).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(107).Value = CType(Original_HKZ_14,String)
            End If
            If (Original_BestellNr_14 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(108).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(109).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(108).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(109).Value = CType(Original_BestellNr_14,String)
            End If
            If (Original_Ek_14.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(110).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(111).Value = CType(Original_Ek_14.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(110).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(111).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(112).Value = CType(Original_OK_14,Boolean)
            Me.Adapter.DeleteCommand.Parameters(113).Value = CType(Original_HauptArtikel_14,Boolean)
            If (Original_HKZ_15 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(114).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(114).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(115).Value = CType(Original_HKZ_15,String)
            End If
            If (Original_BestellNr_15 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(116).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(116).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(117).Value = CType(Original_BestellNr_15,String)
            End If
            If (Original_Ek_15.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(118).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(119).Value = CType(Original_Ek_15.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(118).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(119).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(120).Value = CType(Original_OK_15,Boolean)
            Me.Adapter.DeleteCommand.Parameters(121).Value = CType(Original_HauptArtikel_15,Boolean)
            If (Original_HKZ_16 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(122).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(123).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(122).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(123).Value = CType(Original_HKZ_16,String)
            End If
            If (Original_BestellNr_16 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(124).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(125).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(124).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(125).Value = CType(Original_BestellNr_16,String)
            End If
            If (Original_Ek_16.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(126).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(127).Value = CType(Original_Ek_16.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(126).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(127).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(128).Value = CType(Original_OK_16,Boolean)
            Me.Adapter.DeleteCommand.Parameters(129).Value = CType(Original_HauptArtikel_16,Boolean)
            If (Original_HKZ_17 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(130).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(131).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(130).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(131).Value = CType(Original_HKZ_17,String)
            End If
            If (Original_BestellNr_17 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(132).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(133).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(132).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(133).Value = CType(Original_BestellNr_17,String)
            End If
            If (Original_Ek_17.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(134).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(135).Value = CType(Original_Ek_17.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(134).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(135).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(136).Value = CType(Original_OK_17,Boolean)
            Me.Adapter.DeleteCommand.Parameters(137).Value = CType(Original_HauptArtikel_17,Boolean)
            If (Original_HKZ_18 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(138).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(139).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(138).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(139).Value = CType(Original_HKZ_18,String)
            End If
            If (Original_BestellNr_18 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(140).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(141).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(140).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(141).Value = CType(Original_BestellNr_18,String)
            End If
            If (Original_Ek_18.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(142).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(143).Value = CType(Original_Ek_18.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(142).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(143).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(144).Value = CType(Original_OK_18,Boolean)
            Me.Adapter.DeleteCommand.Parameters(145).Value = CType(Original_HauptArtikel_18,Boolean)
            If (Original_HKZ_19 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(146).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(147).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(146).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(147).Value = CType(Original_HKZ_19,String)
            End If
            If (Original_BestellNr_19 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(148).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(149).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(148).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(149).Value = CType(Original_BestellNr_19,String)
            End If
            If (Original_Ek_19.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(150).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(151).Value = CType(Original_Ek_19.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(150).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(151).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(152).Value = CType(Original_OK_19,Boolean)
            Me.Adapter.DeleteCommand.Parameters(153).Value = CType(Original_HauptArtikel_19,Boolean)
            If (Original_HKZ_20 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(154).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(155).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(154).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(155).Value = CType(Original_HKZ_20,String)
            End If
            If (Original_BestellNr_20 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(156).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(157).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(156).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(157).Value = CType(Original_BestellNr_20,String)
            End If
            If (Original_Ek_20.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(158).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(159).Value = CType(Original_Ek_20.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(158).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(159).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(160).Value = CType(Original_OK_20,Boolean)
            Me.Adapter.DeleteCommand.Parameters(161).Value = CType(Original_HauptArtikel_20,Boolean)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
