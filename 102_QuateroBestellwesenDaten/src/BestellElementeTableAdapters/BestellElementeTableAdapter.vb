' Writes one order-element row to the database through the adapter's insert command. Insert copies
' each argument, in a fixed order, into the command's parameters by position, from 0 through 51.
' Absent strings and nullable values without a value become DBNull. It then runs the command on
' the command's own connection. That connection is opened only when it is not already open, and it
' is closed afterwards only if it started out closed, so a caller that opened it beforehand still
' finds it open. The parameter values stay on the command until the next call replaces them.
Namespace BestellElementeTableAdapters
    
    Partial Public Class BestellElementeTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Inserts a single row and returns the count that ExecuteNonQuery reports. Each argument
        ''' is written to a fixed parameter index, so the command's parameter collection must hold
        ''' its parameters in exactly this order. Adding, removing or reordering an argument needs
        ''' the same change in the command's parameters and in the indexes used below. The
        ''' attributes make the debugger step over the method and mark it as the default insert
        ''' method for designers that bind to data objects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal KopfNummer As String,  _
                    ByVal LaufendeNummer As Integer,  _
                    ByVal MatchCode As String,  _
                    ByVal ArtikelNummer As String,  _
                    ByVal HKZ As String,  _
                    ByVal Bezeichnung As String,  _
                    ByVal BestellNummer As String,  _
                    ByVal Text1 As String,  _
                    ByVal Text2 As String,  _
                    ByVal Text3 As String,  _
                    ByVal Langtext As String,  _
                    ByVal Ek As Global.System.Nullable(Of Double),  _
                    ByVal Vk1 As Global.System.Nullable(Of Double),  _
                    ByVal Vk2 As Global.System.Nullable(Of Double),  _
                    ByVal Multi As Global.System.Nullable(Of Double),  _
                    ByVal Rabatt As Global.System.Nullable(Of Double),  _
                    ByVal Stueck As Global.System.Nullable(Of Double),  _
                    ByVal LohnMinuten As Global.System.Nullable(Of Double),  _
                    ByVal Kennziffer As String,  _
                    ByVal VonPos As Global.System.Nullable(Of Integer),  _
                    ByVal BisPos As Global.System.Nullable(Of Integer),  _
                    ByVal Paket As String,  _
                    ByVal Kopieren As Boolean,  _
                    ByVal Gedruckt As Boolean,  _
                    ByVal Verarbeitet As Boolean,  _
                    ByVal Mwst As String,  _
                    ByVal Ware_Gekommen As Boolean,  _
                    ByVal MengenEinheit As String,  _
                    ByVal LieferMenge As Global.System.Nullable(Of Double),  _
                    ByVal LieferDatum As Global.System.Nullable(Of Double),  _
                    ByVal PreisPer As Global.System.Nullable(Of Short),  _
                    ByVal Stueck_Bestellt As Global.System.Nullable(Of Double),  _
                    ByVal Bestellen As Boolean,  _
                    ByVal ArtikelIdent As Global.System.Nullable(Of Integer),  _
                    ByVal Geliefert As Global.System.Nullable(Of Boolean),  _
                    ByVal AlternativeArtikelNr As String,  _
                    ByVal Bestellt As Boolean,  _
                    ByVal PosAusProjekt As String,  _
                    ByVal PositionsNummer As String,  _
                    ByVal Rabatt_2 As Global.System.Nullable(Of Double),  _
                    ByVal Rabatt_3 As Global.System.Nullable(Of Double),  _
                    ByVal Artikel_Ek As Global.System.Nullable(Of Double),  _
                    ByVal Langtext_Drucken As Boolean,  _
                    ByVal TeuerungsZuschlag As Global.System.Nullable(Of Double),  _
                    ByVal LagerMenge As Global.System.Nullable(Of Double),  _
                    ByVal LagerGebucht As Boolean,  _
                    ByVal Reklamiert As Boolean,  _
                    ByVal GH_Lieferdatum As Global.System.Nullable(Of Date),  _
                    ByVal GH_AuftragNummer As String,  _
                    ByVal GH_LieferungEintragen As Boolean,  _
                    ByVal UPosLfdZaehler As Global.System.Nullable(Of Integer),  _
                    ByVal MWSTSatz As Global.System.Nullable(Of Double)) As Integer
            ' KopfNummer is the only string argument that is required. Nothing raises
            ' ArgumentNullException before any parameter is assigned, so nothing runs, and values
            ' from an earlier call stay on the command. An empty string is not rejected and is
            ' passed on as it is.
            If (KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KopfNummer")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(KopfNummer,String)
            End If
            ' LaufendeNummer is a plain Integer and is always written, so this method can never
            ' send NULL for it.
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(LaufendeNummer,Integer)
            ' Each optional string follows the same pattern. Nothing becomes DBNull.Value, because
            ' ADO.NET treats a parameter whose Value is Nothing as having no value rather than as
            ' SQL NULL. An empty string is written as an empty string, not as NULL.
            If (MatchCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(MatchCode,String)
            End If
            If (ArtikelNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(ArtikelNummer,String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(HKZ,String)
            End If
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Bezeichnung,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(BestellNummer,String)
            End If
            If (Text1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Text1,String)
            End If
            If (Text2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Text2,String)
            End If
            If (Text3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Text3,String)
            End If
            If (Langtext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Langtext,String)
            End If
            ' Nullable numbers are tested with HasValue. Ek = 12.5 puts 12.5 into parameter 11,
            ' while an Ek without a value puts DBNull.Value there. Reading Ek.Value without this
            ' test would throw InvalidOperationException for an empty nullable.
            If (Ek.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Ek.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Vk1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Vk1.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Vk2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Vk2.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Multi.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Multi.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Rabatt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Stueck.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Stueck.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (LohnMinuten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(LohnMinuten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Kennziffer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Kennziffer,String)
            End If
            ' VonPos and BisPos go to positions 19 and 20 as integers. Nothing here relates the
            ' two, so a BisPos smaller than VonPos is passed through unchanged.
            If (VonPos.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(VonPos.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (BisPos.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(BisPos.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Paket Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Paket,String)
            End If
            ' Kopieren, Gedruckt and Verarbeitet are non-nullable Booleans, so positions 22 to 24
            ' always receive True or False and never DBNull. The same holds further down for
            ' Ware_Gekommen, Bestellen, Bestellt, Langtext_Drucken, LagerGebucht, Reklamiert and
            ' GH_LieferungEintragen.
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(Kopieren,Boolean)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(Gedruckt,Boolean)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(Verarbeitet,Boolean)
            If (Mwst Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Mwst,String)
            End If
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(Ware_Gekommen,Boolean)
            If (MengenEinheit Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(MengenEinheit,String)
            End If
            If (LieferMenge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(LieferMenge.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            ' LieferDatum is taken as a Double, not a Date, so parameter 29 receives whatever
            ' number the caller passes, with no conversion here.
            If (LieferDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(LieferDatum.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            ' PreisPer is a Short, so its range of -32768 to 32767 is enforced by the argument
            ' type. Any larger value must be handled by the caller before this call.
            If (PreisPer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(PreisPer.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Stueck_Bestellt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Stueck_Bestellt.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(32).Value = CType(Bestellen,Boolean)
            If (ArtikelIdent.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(ArtikelIdent.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            ' Geliefert is the only nullable Boolean. Unlike the plain flags it can be stored as
            ' NULL, so position 34 gets one of three states: True, False or DBNull.
            If (Geliefert.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(Geliefert.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (AlternativeArtikelNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(AlternativeArtikelNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(36).Value = CType(Bestellt,Boolean)
            If (PosAusProjekt Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(PosAusProjekt,String)
            End If
            If (PositionsNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(PositionsNummer,String)
            End If
            If (Rabatt_2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(Rabatt_2.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Rabatt_3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(Rabatt_3.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (Artikel_Ek.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(Artikel_Ek.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(42).Value = CType(Langtext_Drucken,Boolean)
            If (TeuerungsZuschlag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(TeuerungsZuschlag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (LagerMenge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(LagerMenge.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(45).Value = CType(LagerGebucht,Boolean)
            Me.Adapter.InsertCommand.Parameters(46).Value = CType(Reklamiert,Boolean)
            ' GH_Lieferdatum is the only argument typed as Date. When it has a value, that value
            ' goes to position 47 unchanged, time part included; otherwise NULL is stored.
            If (GH_Lieferdatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(GH_Lieferdatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (GH_AuftragNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(GH_AuftragNummer,String)
            End If
            Me.Adapter.InsertCommand.Parameters(49).Value = CType(GH_LieferungEintragen,Boolean)
            ' UPosLfdZaehler and MWSTSatz fill the last two positions, 50 and 51. By this point
            ' every one of the 52 parameters has been assigned on every path, so no value from a
            ' previous call can carry into this insert.
            If (UPosLfdZaehler.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(UPosLfdZaehler.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (MWSTSatz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(MWSTSatz.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            ' The state is captured before anything is opened so that the Finally block can
            ' restore it. A connection found Closed is closed again after the insert, while one
            ' the caller already had open is left open.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            ' The test masks the state with the Open flag instead of comparing for equality. Any
            ' state whose value includes the Open bit therefore counts as open and is not opened
            ' again here.
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            ' Try/Finally puts the connection back in its earlier state even when ExecuteNonQuery
            ' throws, for example on a constraint violation. The exception still reaches the
            ' caller.
            Try 
                ' ExecuteNonQuery returns the number of rows the statement affected, which for a
                ' single-row insert is normally 1. The value is returned unchanged and not checked
                ' here, so a caller that wants to confirm the insert must test it.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Only an exact Closed state leads to Close. If the connection was Open before the
                ' call, previousConnectionState is Open, the test fails and the connection stays
                ' open for the caller. If it was Closed, it was opened above and is closed again
                ' here.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
