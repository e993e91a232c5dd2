Namespace BestellElementeAuswahl_PreiseTableAdapters
    
    Partial Public Class BestellElementeAuswahl_PreiseTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal ProgID As String, ByVal Sort As String, ByVal HKZ_1 As String, ByVal BestellNr_1 As String, ByVal Ek_1 As Global.System.Nullable(Of Double), ByVal OK_1 As Boolean, ByVal HauptArtikel_1 As Boolean, ByVal HKZ_2 As String, ByVal BestellNr_2 As String, ByVal Ek_2 As Global.System.Nullable(Of Double), ByVal OK_2 As Boolean, ByVal HauptArtikel_2 As Boolean, ByVal HKZ_3 As String, ByVal BestellNr_3 As String, ByVal Ek_3 As Global.System.Nullable(Of Double), ByVal OK_3 As Boolean, ByVal HauptArtikel_3 As Boolean, ByVal HKZ_4 As String, ByVal BestellNr_4 As String, ByVal Ek_4 As Global.System.Nullable(Of Double), ByVal OK_4 As Boolean, ByVal HauptArtikel_4 As Boolean, ByVal HKZ_5 As String, ByVal BestellNr_5 As String, ByVal Ek_5 As Global.System.Nullable(Of Double), ByVal OK_5 As Boolean, ByVal HauptArtikel_5 As Boolean, ByVal HKZ_6 As String, ByVal BestellNr_6 As String, ByVal Ek_6 As Global.System.Nullable(Of Double), ByVal OK_6 As Boolean, ByVal HauptArtikel_6 As Boolean, ByVal HKZ_7 As String, ByVal BestellNr_7 As String, ByVal Ek_7 As Global.System.Nullable(Of Double), ByVal OK_7 As Boolean, ByVal HauptArtikel_7 As Boolean, ByVal HKZ_8 As String, ByVal BestellNr_8 As String, ByVal Ek_8 As Global.System.Nullable(Of Double), ByVal OK_8 As Boolean, ByVal HauptArtikel_8 As Boolean, ByVal HKZ_9 As String, ByVal BestellNr_9 As String, ByVal Ek_9 As Global.System.Nullable(Of Double), ByVal OK_9 As Boolean, ByVal HauptArtikel_9 As Boolean, ByVal HKZ_10 As String, ByVal BestellNr_10 As String, ByVal Ek_10 As Global.System.Nullable(Of Double), ByVal OK_10 As Boolean, ByVal HauptArtikel_10 As Boolean, ByVal HKZ_11 As String, ByVal BestellNr_11 As String, ByVal Ek_11 As Global.System.Nullable(Of Double), ByVal OK_11 As Boolean, ByVal HauptArtikel_11 As Boolean, ByVal HKZ_12 As String, ByVal BestellNr_12 As String, ByVal Ek_12 As Global.System.Nullable(Of Double), ByVal OK_12 As Boolean, ByVal HauptArtikel_12 As Boolean, ByVal HKZ_13 As String, ByVal BestellNr_13 As String, ByVal Ek_13 As Global.System.Nullable(Of Double), ByVal OK_13 As Boolean, ByVal HauptArtikel_13 As Boolean, ByVal HKZ_14 As String, ByVal BestellNr_14 As String, ByVal Ek_14 As Global.System.Nullable(Of Double), ByVal OK_14 As Boolean, ByVal HauptArtikel_14 As Boolean, ByVal HKZ_15 As String, ByVal BestellNr_15 As String, ByVal Ek_15 As Global.System.Nullable(Of Double), ByVal OK_15 As Boolean, ByVal HauptArtikel_15 As Boolean, ByVal HKZ_16 As String, ByVal BestellNr_16 As String, ByVal Ek_16 As Global.System.Nullable(Of Double), ByVal OK_16 As Boolean, ByVal HauptArtikel_16 As Boolean, ByVal HKZ_17 As String, ByVal BestellNr_17 As String, ByVal Ek_17 As Global.System.Nullable(Of Double), ByVal OK_17 As Boolean, ByVal HauptArtikel_17 As Boolean, ByVal HKZ_18 As String, ByVal BestellNr_18 As String, ByVal Ek_18 As Global.System.Nullable(Of Double), ByVal OK_18 As Boolean, ByVal HauptArtikel_18 As Boolean, ByVal HKZ_19 As String, ByVal BestellNr_19 As String, ByVal Ek_19 As Global.System.Nullable(Of Double), ByVal OK_19 As Boolean, ByVal HauptArtikel_19 As Boolean, ByVal HKZ_20 As String, ByVal BestellNr_20 As String, ByVal Ek_20 As Global.System.Nullable(Of Double), ByVal OK_20 As Boolean, ByVal HauptArtikel_20 As Boolean) As Integer
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (Sort Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Sort")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Sort,String)
            End If
            If (HKZ_1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(HKZ_1,String)
            End If
            If (BestellNr_1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(BestellNr_1,String)
            End If
            If (Ek_1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Ek_1.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(OK_1,Boolean)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(HauptArtikel_1,Boolean)
            If (HKZ_2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(HKZ_2,String)
            End If
            If (BestellNr_2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(BestellNr_2,String)
            End If
            If (Ek_2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Ek_2.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(OK_2,Boolean)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(HauptArtikel_2,Boolean)
            If (HKZ_3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(HKZ_3,String)
            End If
            If (BestellNr_3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(BestellNr_3,String)
            End If
            If (Ek_3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Ek_3.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(OK_3,Boolean)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(HauptArtikel_3,Boolean)
            If (HKZ_4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(HKZ_4,String)
            End If
            If (BestellNr_4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(BestellNr_4,String)
            End If
            If (Ek_4.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Ek_4.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(OK_4,Boolean)
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(HauptArtikel_4,Boolean)
            If (HKZ_5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(HKZ_5,String)
            End If
            If (BestellNr_5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(BestellNr_5,String)
            End If
            If (Ek_5.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Ek_5.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(OK_5,Boolean)
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(HauptArtikel_5,Boolean)
            If (HKZ_6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(HKZ_6,String)
            End If
            If (BestellNr_6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(BestellNr_6,String)
            End If
            If (Ek_6.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Ek_6.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(OK_6,Boolean)
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(HauptArtikel_6,Boolean)
            If (HKZ_7 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(HKZ_7,String)
            End If
            If (BestellNr_7 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(BestellNr_7,String)
            End If
            If (Ek_7.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(Ek_7.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(35).Value = CType(OK_7,Boolean)
            Me.Adapter.InsertCommand.Parameters(36).Value = CType(HauptArtikel_7,Boolean)
            If (HKZ_8 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(HKZ_8,String)
            End If
            If (BestellNr_8 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(BestellNr_8,String)
            End If
            If (Ek_8.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(Ek_8.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(40).Value = CType(OK_8,Boolean)
            Me.Adapter.InsertCommand.Parameters(41).Value = CType(HauptArtikel_8,Boolean)
            If (HKZ_9 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(HKZ_9,String)
            End If
            If (BestellNr_9 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(BestellNr_9,String)
            End If
            If (Ek_9.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(Ek_9.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(45).Value = CType(OK_9,Boolean)
            Me.Adapter.InsertCommand.Parameters(46).Value = CType(HauptArtikel_9,Boolean)
            If (HKZ_10 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(HKZ_10,String)
            End If
            If (BestellNr_10 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(BestellNr_10,String)
            End If
            If (Ek_10.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(Ek_10.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(50).Value = CType(OK_10,Boolean)
            Me.Adapter.InsertCommand.Parameters(51).Value = CType(HauptArtikel_10,Boolean)
            If (HKZ_11 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(HKZ_11,String)
            End If
            If (BestellNr_11 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(BestellNr_11,String)
            End If
            If (Ek_11.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(Ek_11.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(55).Value = CType(OK_11,Boolean)
            Me.Adapter.InsertCommand.Parameters(56).Value = CType(HauptArtikel_11,Boolean)
            If (HKZ_12 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(HKZ_12,String)
            End If
            If (BestellNr_12 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(BestellNr_12,String)
            End If
            If (Ek_12.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(Ek_12.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(60).Value = CType(OK_12,Boolean)
            Me.Adapter.InsertCommand.Parameters(61).Value = CType(HauptArtikel_12,Boolean)
            If (HKZ_13 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(HKZ_13,String)
            End If
            If (BestellNr_13 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(BestellNr_13,String)
            End If
            If (Ek_13.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(Ek_13.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(65).Value = CType(OK_13,Boolean)
            Me.Adapter.InsertCommand.Parameters(66).Value = CType(HauptArtikel_13,Boolean)
            If (HKZ_14 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(HKZ_14,String)
            End If
            If (BestellNr_14 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(BestellNr_14,String)
            End If
            If (Ek_14.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(Ek_14.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(70).Value = CType(OK_14,Boolean)
            Me.Adapter.InsertCommand.Parameters(71).Value = CType(HauptArtikel_14,Boolean)
            If (HKZ_15 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(HKZ_15,String)
            End If
            If (BestellNr_15 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(73).Value = CType(BestellNr_15,String)
            End If
            If (Ek_15.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(74).Value = CType(Ek_15.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(75).Value = CType(OK_15,Boolean)
            Me.Adapter.InsertCommand.Parameters(76).Value = CType(HauptArtikel_15,Boolean)
            If (HKZ_16 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(77).Value = CType(HKZ_16,String)
            End If
            If (BestellNr_16 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(78).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(78).Value = CType(BestellNr_16,String)
            End If
            If (Ek_16.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(79).Value = CType(Ek_16.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(80).Value = CType(OK_16,Boolean)
            Me.Adapter.InsertCommand.Parameters(81).Value = CType(HauptArtikel_16,Boolean)
            If (HKZ_17 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(82).Value = CType(HKZ_17,String)
            End If
            If (BestellNr_17 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(83).Value = CType(BestellNr_17,String)
            End If
            If (Ek_17.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(84).Value = CType(Ek_17.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(84).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(85).Value = CType(OK_17,Boolean)
            Me.Adapter.InsertCommand.Parameters(86).Value = CType(HauptArtikel_17,Boolean)
            If (HKZ_18 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(87).Value = CType(HKZ_18,String)
            End If
            If (BestellNr_18 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(88).Value = CType(BestellNr_18,String)
            End If
            If (Ek_18.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(89).Value = CType(Ek_18.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(90).Value = CType(OK_18,Boolean)
            Me.Adapter.InsertCommand.Parameters(91).Value = CType(HauptArtikel_18,Boolean)
            If (HKZ_19 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(92).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(92).Value = CType(HKZ_19,String)
            End If
            If (BestellNr_19 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(93).Value = CType(BestellNr_19,String)
            End If
            If (Ek_19.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(94).Value = CType(Ek_19.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(94).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(95).Value = CType(OK_19,Boolean)
            Me.Adapter.InsertCommand.Parameters(96).Value = CType(HauptArtikel_19,Boolean)
            If (HKZ_20 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(97).Value = CType(HKZ_20,String)
            End If
            If (BestellNr_20 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(98).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(98).Value = CType(BestellNr_20,String)
            End If
            If (Ek_20.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(99).Value = CType(Ek_20.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(99).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(100).Value = CType(OK_20,Boolean)
            Me.Adapter.InsertCommand.Parameters(101).Value = CType(HauptArtikel_20,Boolean)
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
