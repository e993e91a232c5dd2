' Splits one recorded time span, from a start moment to an end moment, into consecutive pieces
' according to an employee's working-time model, and tags each piece with a category and a
' multiplier. The model has one normal window and four overtime windows per weekday. The
' constructor looks up the employee's model ID, loads the full model row into private per-weekday
' fields, and copies the windows for the start moment's weekday into the MZ properties. It also
' adjusts overtime windows whose begin lies after their end. GetZeitenCollection then runs the
' recursive GetZeitenDT, which finds the window containing Von, cuts at that window's end, appends
' each piece to ZeitenListe and continues from the cut. Von is advanced during splitting, so the
' instance carries state from one call to the next.
Imports Quatero.Zeiterfassung
Imports Quatero.Zeiterfassung.BLL
Imports Quatero.Zeiterfassung.BLL.ZFFeiertage
Imports Quatero.Zeiterfassung.Anwesenheit
Imports Quatero.MobileZeiterfassung.MZeitConnect
Imports Quatero.Basis.Datentypen
''' <summary>
''' An instance serves one employee and one span. The model data is fixed at construction, and only
''' Von, the MZ values and ZeitenListe change afterwards.
''' </summary>
Public Class ZeitenAufbereiten
    ''' <summary>
    ''' AdrNummer and AdrGruppe together select the employee's row in ZF_Personal_SollArbeitszeiten.
    ''' The ModellID found there selects the row of ZeitErf_Arbeitszeiten that fills all the
    ''' per-weekday fields below.
    ''' </summary>
    Property AdrNummer As Integer
    Property AdrGruppe As Integer
    Property ModellID As Integer
    ''' <summary>
    ''' Normal window and pause per weekday, as loaded by GetZeiten. A null Beginn or Ende column
    ''' becomes 1:00:00 on 1 Jan 1900, and a null pause leaves 0. Only their time of day matters
    ''' later, because GetZeitenDT moves the selected window onto Von's date.
    ''' </summary>
    Private Property Mo_Beginn As Date
    Private Property Mo_Ende As Date
    Private Property Mo_Pause As Double
    Private Property Di_Beginn As Date
    Private Property Di_Ende As Date
    Private Property Di_Pause As Double
    Private Property Mi_Beginn As Date
    Private Property Mi_Ende As Date
    Private Property Mi_Pause As Double
    Private Property Do_Beginn As Date
    Private Property Do_Ende As Date
    Private Property Do_Pause As Double
    Private Property Fr_Beginn As Date
    Private Property Fr_Ende As Date
    Private Property Fr_Pause As Double
    Private Property Sa_Beginn As Date
    Private Property Sa_Ende As Date
    Private Property Sa_Pause As Double
    Private Property So_Beginn As Date
    Private Property So_Ende As Date
    Private Property So_Pause As Double
    ''' <summary>
    ''' Four overtime windows per weekday, loaded with the same null replacement as the normal
    ''' window. SetzeMZ picks one weekday's set into MZÜ1 to MZÜ4.
    ''' </summary>
    Private Property Ü1_Mo_Beginn As Date
    Private Property Ü1_Mo_Ende As Date
    Private Property Ü1_Di_Beginn As Date
    Private Property Ü1_Di_Ende As Date
    Private Property Ü1_Mi_Beginn As Date
    Private Property Ü1_Mi_Ende As Date
    Private Property Ü1_Do_Beginn As Date
    Private Property Ü1_Do_Ende As Date
    Private Property Ü1_Fr_Beginn As Date
    Private Property Ü1_Fr_Ende As Date
    Private Property Ü1_Sa_Beginn As Date
    Private Property Ü1_Sa_Ende As Date
    Private Property Ü1_So_Beginn As Date
    Private Property Ü1_So_Ende As Date
    Private Property Ü2_Mo_Beginn As Date
    Private Property Ü2_Mo_Ende As Date
    Private Property Ü2_Di_Beginn As Date
    Private Property Ü2_Di_Ende As Date
    Private Property Ü2_Mi_Beginn As Date
    Private Property Ü2_Mi_Ende As Date
    Private Property Ü2_Do_Beginn As Date
    Private Property Ü2_Do_Ende As Date
    Private Property Ü2_Fr_Beginn As Date
    Private Property Ü2_Fr_Ende As Date
    Private Property Ü2_Sa_Beginn As Date
    Private Property Ü2_Sa_Ende As Date
    Private Property Ü2_So_Beginn As Date
    Private Property Ü2_So_Ende As Date
    Private Property Ü3_Mo_Beginn As Date
    Private Property Ü3_Mo_Ende As Date
    Private Property Ü3_Di_Beginn As Date
    Private Property Ü3_Di_Ende As Date
    Private Property Ü3_Mi_Beginn As Date
    Private Property Ü3_Mi_Ende As Date
    Private Property Ü3_Do_Beginn As Date
    Private Property Ü3_Do_Ende As Date
    Private Property Ü3_Fr_Beginn As Date
    Private Property Ü3_Fr_Ende As Date
    Private Property Ü3_Sa_Beginn As Date
    Private Property Ü3_Sa_Ende As Date
    Private Property Ü3_So_Beginn As Date
    Private Property Ü3_So_Ende As Date
    Private Property Ü4_Mo_Beginn As Date
    Private Property Ü4_Mo_Ende As Date
    Private Property Ü4_Di_Beginn As Date
    Private Property Ü4_Di_Ende As Date
    Private Property Ü4_Mi_Beginn As Date
    Private Property Ü4_Mi_Ende As Date
    Private Property Ü4_Do_Beginn As Date
    Private Property Ü4_Do_Ende As Date
    Private Property Ü4_Fr_Beginn As Date
    Private Property Ü4_Fr_Ende As Date
    Private Property Ü4_Sa_Beginn As Date
    Private Property Ü4_Sa_Ende As Date
    Private Property Ü4_So_Beginn As Date
    Private Property Ü4_So_Ende As Date
    ''' <summary>
    ''' Multipliers for overtime categories 1 to 4. GetZeitenDT copies them into the Multi of each
    ''' overtime piece, and they stay 0 when the column is null.
    ''' </summary>
    Property Ü1_Multi As Double
    Property Ü2_Multi As Double
    Property Ü3_Multi As Double
    Property Ü4_Multi As Double
    ''' <summary>
    ''' Weekday of the start moment, numbered 1 for Monday through 7 for Sunday so that it matches
    ''' the Case values in SetzeMZ.
    ''' </summary>
    Property DayOfWeek As Integer
    ''' <summary>
    ''' The windows chosen for DayOfWeek. GetZeitenDT overwrites them with copies placed on Von's
    ''' date, so after the first split they no longer hold the model's stored dates.
    ''' </summary>
    Property MZBeginn As Date
    Property MZEnde As Date
    Property MZÜ1Beginn As Date
    Property MZÜ1Ende As Date
    Property MZÜ2Beginn As Date
    Property MZÜ2Ende As Date
    Property MZÜ3Beginn As Date
    Property MZÜ3Ende As Date
    Property MZÜ4Beginn As Date
    Property MZÜ4Ende As Date
    ''' <summary>
    ''' Von is the start of the part still to be split and is advanced to each cut point. Bis stays
    ''' fixed, and only its time of day is compared.
    ''' </summary>
    Property Von As Date
    Property Bis As Date
    ''' <summary>
    ''' Pause of the selected weekday. It is attached only to pieces that fall into the normal
    ''' window.
    ''' </summary>
    Property Pause As Double
    ''' <summary>
    ''' Receives the columns von, bis and multi in the constructor.
    ''' </summary>
    Private returnDT As New DataTable
    ''' <summary>
    ''' Collects every piece produced by GetZeitenDT. Nothing here clears it, so a repeated run
    ''' appends to the existing entries.
    ''' </summary>
    Private ZeitenListe As New ZeitenCollection

    ''' <summary>
    ''' The step order matters. AdrNummer and AdrGruppe must be set before GetZeitenModellID builds
    ''' its filter. ModellID must be set before GetZeiten passes it as the query parameter.
    ''' GetZeiten must run before SetzeMZ copies the loaded fields. The weekday comes from _Von
    ''' alone, so a span whose Bis falls on a later date still uses _Von's weekday windows.
    ''' </summary>
    Sub New(AdrNr As Integer, AdrGr As Integer, _Von As Date, _Bis As Date)
        AdrNummer = AdrNr
        AdrGruppe = AdrGr
        ModellID = GetZeitenModellID()
        GetZeiten()
        ' CInt of Date.DayOfWeek yields 0 for Sunday through 6 for Saturday. Sunday is remapped to
        ' 7 so that Monday is 1 and the values fit SetzeMZ.
        DayOfWeek = CInt(_Von.DayOfWeek)
        If DayOfWeek = 0 Then DayOfWeek = 7
        SetzeMZ()
        returnDT.Columns.Add("von", GetType(Date))
        returnDT.Columns.Add("bis", GetType(Date))
        returnDT.Columns.Add("multi", GetType(Double))
        Von = _Von
        Bis = _Bis
        ' An overtime window whose begin is later than its end crosses midnight, so its end is
        ' moved back one second and forward one day. Example: with begin 22:00 and end 00:00
        ' stored on the same date, the end becomes 23:59:59 on that date. GetZeitenDT keeps only
        ' the clock time, so the window applied is 22:00 to 23:59:59 on Von's date.
        If MZÜ1Beginn > MZÜ1Ende Then
            ' Subtracting a one-second TimeSpan has the same effect as the AddSeconds(-1) used for
            ' the other three windows.
            MZÜ1Ende = MZÜ1Ende.Subtract(New TimeSpan(0, 0, 1))
            MZÜ1Ende = MZÜ1Ende.AddDays(1)
        End If
        If MZÜ2Beginn > MZÜ2Ende Then
            MZÜ2Ende = MZÜ2Ende.AddSeconds(-1)
            MZÜ2Ende = MZÜ2Ende.AddDays(1)
        End If
        If MZÜ3Beginn > MZÜ3Ende Then
            MZÜ3Ende = MZÜ3Ende.AddSeconds(-1)
            MZÜ3Ende = MZÜ3Ende.AddDays(1)
        End If
        If MZÜ4Beginn > MZÜ4Ende Then
            MZÜ4Ende = MZÜ4Ende.AddSeconds(-1)
            MZÜ4Ende = MZÜ4Ende.AddDays(1)
        End If
    End Sub

    ''' <summary>
    ''' Copies the normal window, the four overtime windows and the pause for DayOfWeek into the MZ
    ''' properties and Pause. A DayOfWeek outside 1 to 7 matches no Case and leaves them unchanged.
    ''' The constructor itself only produces 1 to 7, but the property is publicly settable.
    ''' </summary>
    Private Sub SetzeMZ()
        Select Case DayOfWeek
            Case 1
                MZBeginn = Mo_Beginn
                MZEnde = Mo_Ende
                MZÜ1Beginn = Ü1_Mo_Beginn
                MZÜ1Ende = Ü1_Mo_Ende
                MZÜ2Beginn = Ü2_Mo_Beginn
                MZÜ2Ende = Ü2_Mo_Ende
                MZÜ3Beginn = Ü3_Mo_Beginn
                MZÜ3Ende = Ü3_Mo_Ende
                MZÜ4Beginn = Ü4_Mo_Beginn
                MZÜ4Ende = Ü4_Mo_Ende
                Pause = Mo_Pause
            Case 2
                MZBeginn = Di_Beginn
                MZEnde = Di_Ende
                MZÜ1Beginn = Ü1_Di_Beginn
                MZÜ1Ende = Ü1_Di_Ende
                MZÜ2Beginn = Ü2_Di_Beginn
                MZÜ2Ende = Ü2_Di_Ende
                MZÜ3Beginn = Ü3_Di_Beginn
                MZÜ3Ende = Ü3_Di_Ende
                MZÜ4Beginn = Ü4_Di_Beginn
                MZÜ4Ende = Ü4_Di_Ende
                Pause = Di_Pause
            Case 3
                MZBeginn = Mi_Beginn
                MZEnde = Mi_Ende
                MZÜ1Beginn = Ü1_Mi_Beginn
                MZÜ1Ende = Ü1_Mi_Ende
                MZÜ2Beginn = Ü2_Mi_Beginn
                MZÜ2Ende = Ü2_Mi_Ende
                MZÜ3Beginn = Ü3_Mi_Beginn
                MZÜ3Ende = Ü3_Mi_Ende
                MZÜ4Beginn = Ü4_Mi_Beginn
                MZÜ4Ende = Ü4_Mi_Ende
                Pause = Mi_Pause
            Case 4
                MZBeginn = Do_Beginn
                MZEnde = Do_Ende
                MZÜ1Beginn = Ü1_Do_Beginn
                MZÜ1Ende = Ü1_Do_Ende
                MZÜ2Beginn = Ü2_Do_Beginn
                MZÜ2Ende = Ü2_Do_Ende
                MZÜ3Beginn = Ü3_Do_Beginn
                MZÜ3Ende = Ü3_Do_Ende
                MZÜ4Beginn = Ü4_Do_Beginn
                MZÜ4Ende = Ü4_Do_Ende
                Pause = Do_Pause
            Case 5
                MZBeginn = Fr_Beginn
                MZEnde = Fr_Ende
                MZÜ1Beginn = Ü1_Fr_Beginn
                MZÜ1Ende = Ü1_Fr_Ende
                MZÜ2Beginn = Ü2_Fr_Beginn
                MZÜ2Ende = Ü2_Fr_Ende
                MZÜ3Beginn = Ü3_Fr_Beginn
                MZÜ3Ende = Ü3_Fr_Ende
                MZÜ4Beginn = Ü4_Fr_Beginn
                MZÜ4Ende = Ü4_Fr_Ende
                Pause = Fr_Pause
            Case 6
                MZBeginn = Sa_Beginn
                MZEnde = Sa_Ende
                MZÜ1Beginn = Ü1_Sa_Beginn
                MZÜ1Ende = Ü1_Sa_Ende
                MZÜ2Beginn = Ü2_Sa_Beginn
                MZÜ2Ende = Ü2_Sa_Ende
                MZÜ3Beginn = Ü3_Sa_Beginn
                MZÜ3Ende = Ü3_Sa_Ende
                MZÜ4Beginn = Ü4_Sa_Beginn
                MZÜ4Ende = Ü4_Sa_Ende
                Pause = Sa_Pause
            Case 7
                MZBeginn = So_Beginn
                MZEnde = So_Ende
                MZÜ1Beginn = Ü1_So_Beginn
                MZÜ1Ende = Ü1_So_Ende
                MZÜ2Beginn = Ü2_So_Beginn
                MZÜ2Ende = Ü2_So_Ende
                MZÜ3Beginn = Ü3_So_Beginn
                MZÜ3Ende = Ü3_So_Ende
                MZÜ4Beginn = Ü4_So_Beginn
                MZÜ4Ende = Ü4_So_Ende
                Pause = So_Pause
        End Select

    End Sub


    ''' <summary>
    ''' Reads the model ID through SqlConnector.DLookUp. The filter is built by concatenating the
    ''' two integer keys into the condition text, and CInt converts the returned value. The local
    ''' ModellID hides the property of the same name, so the constructor assigns the result itself.
    ''' </summary>
    Private Function GetZeitenModellID() As Integer
        Dim ModellID As Integer = CInt(SqlConnector.DLookUp("ModellID", "ZF_Personal_SollArbeitszeiten", "AdrGruppe = " & AdrGruppe & " AND AdrNummer = " & AdrNummer))
        Return ModellID
    End Function

    ''' <summary>
    ''' Loads the model row with a parameterized query on FID_Modell and copies each column into its
    ''' matching field. Only the first row is read. An empty result makes Rows(0) throw, so a model
    ''' row must exist for ModellID.
    ''' </summary>
    Private Function GetZeiten() As Boolean
        Dim cmdVar As New SqlClient.SqlCommand
        Dim tempDT As New DataTable
        cmdVar.Connection = SqlConnector.GetSqlCon
        cmdVar.CommandType = CommandType.Text
        cmdVar.CommandText = "SELECT * FROM ZeitErf_Arbeitszeiten WHERE FID_Modell = @ModellID"
        cmdVar.Parameters.AddWithValue("@ModellID", ModellID)
        tempDT = SqlConnector.GetData(cmdVar)
        ' Every Beginn and Ende column is read this way: the database value when present,
        ' otherwise 1:00:00 on 1 Jan 1900. The matching conditions in GetZeitenDT compare against
        ' that same fixed value.
        If Not IsDBNull(tempDT.Rows(0)("Mo_Beginn")) Then
            Mo_Beginn = tempDT.Rows(0)("Mo_Beginn")
        Else
            Mo_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Mo_Ende")) Then
            Mo_Ende = tempDT.Rows(0)("Mo_Ende")
        Else
            Mo_Ende = #1/1/1900 1:00:00 AM#
        End If
        ' Pause columns have no Else branch, so a null leaves the field at its default of 0.
        If Not IsDBNull(tempDT.Rows(0)("Mo_Pause")) Then
            Mo_Pause = tempDT.Rows(0)("Mo_Pause")
        End If
        If Not IsDBNull(tempDT.Rows(0)("Di_Beginn")) Then
            Di_Beginn = tempDT.Rows(0)("Di_Beginn")
        Else
            Di_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Di_Ende")) Then
            Di_Ende = tempDT.Rows(0)("Di_Ende")
        Else
            Di_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Di_Pause")) Then
            Di_Pause = tempDT.Rows(0)("Di_Pause")
        End If
        If Not IsDBNull(tempDT.Rows(0)("Mi_Beginn")) Then
            Mi_Beginn = tempDT.Rows(0)("Mi_Beginn")
        Else
            Mi_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Mi_Ende")) Then
            Mi_Ende = tempDT.Rows(0)("Mi_Ende")
        Else
            Mi_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Mi_Pause")) Then
            Mi_Pause = tempDT.Rows(0)("Mi_Pause")
        End If
        If Not IsDBNull(tempDT.Rows(0)("Do_Beginn")) Then
            Do_Beginn = tempDT.Rows(0)("Do_Beginn")
        Else
            Do_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Do_Ende")) Then
            Do_Ende = tempDT.Rows(0)("Do_Ende")
        Else
            Do_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Do_Pause")) Then
            Do_Pause = tempDT.Rows(0)("Do_Pause")
        End If
        If Not IsDBNull(tempDT.Rows(0)("Fr_Beginn")) Then
            Fr_Beginn = tempDT.Rows(0)("Fr_Beginn")
        Else
            Fr_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Fr_Ende")) Then
            Fr_Ende = tempDT.Rows(0)("Fr_Ende")
        Else
            Fr_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Fr_Pause")) Then
            Fr_Pause = tempDT.Rows(0)("Fr_Pause")
        End If
        If Not IsDBNull(tempDT.Rows(0)("Sa_Beginn")) Then
            Sa_Beginn = tempDT.Rows(0)("Sa_Beginn")
        Else
            Sa_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Sa_Ende")) Then
            Sa_Ende = tempDT.Rows(0)("Sa_Ende")
        Else
            Sa_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Sa_Pause")) Then
            Sa_Pause = tempDT.Rows(0)("Sa_Pause")
        End If
        If Not IsDBNull(tempDT.Rows(0)("So_Beginn")) Then
            So_Beginn = tempDT.Rows(0)("So_Beginn")
        Else
            So_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("So_Ende")) Then
            So_Ende = tempDT.Rows(0)("So_Ende")
        Else
            So_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("So_Pause")) Then
            So_Pause = tempDT.Rows(0)("So_Pause")
        End If
        ' Overtime columns follow the same pattern as the normal window, one Beginn and one Ende
        ' column per category and weekday.
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Mo_Beginn")) Then
            Ü1_Mo_Beginn = tempDT.Rows(0)("Ü1_Mo_Beginn")
        Else
            Ü1_Mo_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Mo_Ende")) Then
            Ü1_Mo_Ende = tempDT.Rows(0)("Ü1_Mo_Ende")
        Else
            Ü1_Mo_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Di_Beginn")) Then
            Ü1_Di_Beginn = tempDT.Rows(0)("Ü1_Di_Beginn")
        Else
            Ü1_Di_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Di_Ende")) Then
            Ü1_Di_Ende = tempDT.Rows(0)("Ü1_Di_Ende")
        Else
            Ü1_Di_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Mi_Beginn")) Then
            Ü1_Mi_Beginn = tempDT.Rows(0)("Ü1_Mi_Beginn")
        Else
            Ü1_Mi_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Mi_Ende")) Then
            Ü1_Mi_Ende = tempDT.Rows(0)("Ü1_Mi_Ende")
        Else
            Ü1_Mi_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Do_Beginn")) Then
            Ü1_Do_Beginn = tempDT.Rows(0)("Ü1_Do_Beginn")
        Else
            Ü1_Do_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Do_Ende")) Then
            Ü1_Do_Ende = tempDT.Rows(0)("Ü1_Do_Ende")
        Else
            Ü1_Do_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Fr_Beginn")) Then
            Ü1_Fr_Beginn = tempDT.Rows(0)("Ü1_Fr_Beginn")
        Else
            Ü1_Fr_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Fr_Ende")) Then
            Ü1_Fr_Ende = tempDT.Rows(0)("Ü1_Fr_Ende")
        Else
            Ü1_Fr_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Sa_Beginn")) Then
            Ü1_Sa_Beginn = tempDT.Rows(0)("Ü1_Sa_Beginn")
        Else
            Ü1_Sa_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Sa_Ende")) Then
            Ü1_Sa_Ende = tempDT.Rows(0)("Ü1_Sa_Ende")
        Else
            Ü1_Sa_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_So_Beginn")) Then
            Ü1_So_Beginn = tempDT.Rows(0)("Ü1_So_Beginn")
        Else
            Ü1_So_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü1_So_Ende")) Then
            Ü1_So_Ende = tempDT.Rows(0)("Ü1_So_Ende")
        Else
            Ü1_So_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Mo_Beginn")) Then
            Ü2_Mo_Beginn = tempDT.Rows(0)("Ü2_Mo_Beginn")
        Else
            Ü2_Mo_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Mo_Ende")) Then
            Ü2_Mo_Ende = tempDT.Rows(0)("Ü2_Mo_Ende")
        Else
            Ü2_Mo_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Di_Beginn")) Then
            Ü2_Di_Beginn = tempDT.Rows(0)("Ü2_Di_Beginn")
        Else
            Ü2_Di_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Di_Ende")) Then
            Ü2_Di_Ende = tempDT.Rows(0)("Ü2_Di_Ende")
        Else
            Ü2_Di_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Mi_Beginn")) Then
            Ü2_Mi_Beginn = tempDT.Rows(0)("Ü2_Mi_Beginn")
        Else
            Ü2_Mi_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Mi_Ende")) Then
            Ü2_Mi_Ende = tempDT.Rows(0)("Ü2_Mi_Ende")
        Else
            Ü2_Mi_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Do_Beginn")) Then
            Ü2_Do_Beginn = tempDT.Rows(0)("Ü2_Do_Beginn")
        Else
            Ü2_Do_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Do_Ende")) Then
            Ü2_Do_Ende = tempDT.Rows(0)("Ü2_Do_Ende")
        Else
            Ü2_Do_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Fr_Beginn")) Then
            Ü2_Fr_Beginn = tempDT.Rows(0)("Ü2_Fr_Beginn")
        Else
            Ü2_Fr_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Fr_Ende")) Then
            Ü2_Fr_Ende = tempDT.Rows(0)("Ü2_Fr_Ende")
        Else
            Ü2_Fr_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Sa_Beginn")) Then
            Ü2_Sa_Beginn = tempDT.Rows(0)("Ü2_Sa_Beginn")
        Else
            Ü2_Sa_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Sa_Ende")) Then
            Ü2_Sa_Ende = tempDT.Rows(0)("Ü2_Sa_Ende")
        Else
            Ü2_Sa_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_So_Beginn")) Then
            Ü2_So_Beginn = tempDT.Rows(0)("Ü2_So_Beginn")
        Else
            Ü2_So_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_So_Ende")) Then
            Ü2_So_Ende = tempDT.Rows(0)("Ü2_So_Ende")
        Else
            Ü2_So_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Mo_Beginn")) Then
            Ü3_Mo_Beginn = tempDT.Rows(0)("Ü3_Mo_Beginn")
        Else
            Ü3_Mo_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Mo_Ende")) Then
            Ü3_Mo_Ende = tempDT.Rows(0)("Ü3_Mo_Ende")
        Else
            Ü3_Mo_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Di_Beginn")) Then
            Ü3_Di_Beginn = tempDT.Rows(0)("Ü3_Di_Beginn")
        Else
            Ü3_Di_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Di_Ende")) Then
            Ü3_Di_Ende = tempDT.Rows(0)("Ü3_Di_Ende")
        Else
            Ü3_Di_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Mi_Beginn")) Then
            Ü3_Mi_Beginn = tempDT.Rows(0)("Ü3_Mi_Beginn")
        Else
            Ü3_Mi_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Mi_Ende")) Then
            Ü3_Mi_Ende = tempDT.Rows(0)("Ü3_Mi_Ende")
        Else
            Ü3_Mi_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Do_Beginn")) Then
            Ü3_Do_Beginn = tempDT.Rows(0)("Ü3_Do_Beginn")
        Else
            Ü3_Do_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Do_Ende")) Then
            Ü3_Do_Ende = tempDT.Rows(0)("Ü3_Do_Ende")
        Else
            Ü3_Do_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Fr_Beginn")) Then
            Ü3_Fr_Beginn = tempDT.Rows(0)("Ü3_Fr_Beginn")
        Else
            Ü3_Fr_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Fr_Ende")) Then
            Ü3_Fr_Ende = tempDT.Rows(0)("Ü3_Fr_Ende")
        Else
            Ü3_Fr_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Sa_Beginn")) Then
            Ü3_Sa_Beginn = tempDT.Rows(0)("Ü3_Sa_Beginn")
        Else
            Ü3_Sa_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Sa_Ende")) Then
            Ü3_Sa_Ende = tempDT.Rows(0)("Ü3_Sa_Ende")
        Else
            Ü3_Sa_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_So_Beginn")) Then
            Ü3_So_Beginn = tempDT.Rows(0)("Ü3_So_Beginn")
        Else
            Ü3_So_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_So_Ende")) Then
            Ü3_So_Ende = tempDT.Rows(0)("Ü3_So_Ende")
        Else
            Ü3_So_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Mo_Beginn")) Then
            Ü4_Mo_Beginn = tempDT.Rows(0)("Ü4_Mo_Beginn")
        Else
            Ü4_Mo_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Mo_Ende")) Then
            Ü4_Mo_Ende = tempDT.Rows(0)("Ü4_Mo_Ende")
        Else
            Ü4_Mo_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Di_Beginn")) Then
            Ü4_Di_Beginn = tempDT.Rows(0)("Ü4_Di_Beginn")
        Else
            Ü4_Di_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Di_Ende")) Then
            Ü4_Di_Ende = tempDT.Rows(0)("Ü4_Di_Ende")
        Else
            Ü4_Di_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Mi_Beginn")) Then
            Ü4_Mi_Beginn = tempDT.Rows(0)("Ü4_Mi_Beginn")
        Else
            Ü4_Mi_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Mi_Ende")) Then
            Ü4_Mi_Ende = tempDT.Rows(0)("Ü4_Mi_Ende")
        Else
            Ü4_Mi_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Do_Beginn")) Then
            Ü4_Do_Beginn = tempDT.Rows(0)("Ü4_Do_Beginn")
        Else
            Ü4_Do_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Do_Ende")) Then
            Ü4_Do_Ende = tempDT.Rows(0)("Ü4_Do_Ende")
        Else
            Ü4_Do_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Fr_Beginn")) Then
            Ü4_Fr_Beginn = tempDT.Rows(0)("Ü4_Fr_Beginn")
        Else
            Ü4_Fr_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Fr_Ende")) Then
            Ü4_Fr_Ende = tempDT.Rows(0)("Ü4_Fr_Ende")
        Else
            Ü4_Fr_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Sa_Beginn")) Then
            Ü4_Sa_Beginn = tempDT.Rows(0)("Ü4_Sa_Beginn")
        Else
            Ü4_Sa_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Sa_Ende")) Then
            Ü4_Sa_Ende = tempDT.Rows(0)("Ü4_Sa_Ende")
        Else
            Ü4_Sa_Ende = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_So_Beginn")) Then
            Ü4_So_Beginn = tempDT.Rows(0)("Ü4_So_Beginn")
        Else
            Ü4_So_Beginn = #1/1/1900 1:00:00 AM#
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_So_Ende")) Then
            Ü4_So_Ende = tempDT.Rows(0)("Ü4_So_Ende")
        Else
            Ü4_So_Ende = #1/1/1900 1:00:00 AM#
        End If
        ' Multiplier columns also have no Else branch. A null leaves 0, which then becomes the
        ' Multi of every piece in that category.
        If Not IsDBNull(tempDT.Rows(0)("Ü1_Multi")) Then
            Ü1_Multi = tempDT.Rows(0)("Ü1_Multi")
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü2_Multi")) Then
            Ü2_Multi = tempDT.Rows(0)("Ü2_Multi")
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü3_Multi")) Then
            Ü3_Multi = tempDT.Rows(0)("Ü3_Multi")
        End If
        If Not IsDBNull(tempDT.Rows(0)("Ü4_Multi")) Then
            Ü4_Multi = tempDT.Rows(0)("Ü4_Multi")
        End If
        ' Reached whenever the copying finishes. The constructor does not use the result.
        Return True
    End Function

    ''' <summary>
    ''' Produces one piece starting at Von. If Bis lies past the end of the window containing Von,
    ''' it advances Von to that end and calls itself for the rest, so one run can add several
    ''' consecutive pieces. Each call creates its own tempZeit, so every list entry is a separate
    ''' object.
    ''' </summary>
    Private Sub GetZeitenDT()
        Dim ZeitProperty As Integer = 0
        Dim tempZeit As New Zeiten
        ' Each window's clock time is placed onto Von's date so that Von can be compared with it
        ' directly. Only hour, minute and second carry over, so any day shift from the constructor
        ' and any sub-second part are dropped. Recursive calls repeat this step on the same date,
        ' because every cut stays on Von's date.
        MZBeginn = New Date(Von.Year, Von.Month, Von.Day, MZBeginn.Hour, MZBeginn.Minute, MZBeginn.Second)
        MZEnde = New Date(Von.Year, Von.Month, Von.Day, MZEnde.Hour, MZEnde.Minute, MZEnde.Second)
        MZÜ1Beginn = New Date(Von.Year, Von.Month, Von.Day, MZÜ1Beginn.Hour, MZÜ1Beginn.Minute, MZÜ1Beginn.Second)
        MZÜ1Ende = New Date(Von.Year, Von.Month, Von.Day, MZÜ1Ende.Hour, MZÜ1Ende.Minute, MZÜ1Ende.Second)
        MZÜ2Beginn = New Date(Von.Year, Von.Month, Von.Day, MZÜ2Beginn.Hour, MZÜ2Beginn.Minute, MZÜ2Beginn.Second)
        MZÜ2Ende = New Date(Von.Year, Von.Month, Von.Day, MZÜ2Ende.Hour, MZÜ2Ende.Minute, MZÜ2Ende.Second)
        MZÜ3Beginn = New Date(Von.Year, Von.Month, Von.Day, MZÜ3Beginn.Hour, MZÜ3Beginn.Minute, MZÜ3Beginn.Second)
        MZÜ3Ende = New Date(Von.Year, Von.Month, Von.Day, MZÜ3Ende.Hour, MZÜ3Ende.Minute, MZÜ3Ende.Second)
        MZÜ4Beginn = New Date(Von.Year, Von.Month, Von.Day, MZÜ4Beginn.Hour, MZÜ4Beginn.Minute, MZÜ4Beginn.Second)
        MZÜ4Ende = New Date(Von.Year, Von.Month, Von.Day, MZÜ4Ende.Hour, MZÜ4Ende.Minute, MZÜ4Ende.Second)
        ' Windows are tested in the order normal, Ü1, Ü2, Ü3, Ü4, and the first one containing Von
        ' wins. Begin is inclusive and end is exclusive, so a Von exactly at a window's end moves
        ' on to the next test. If no window contains Von, ZeitProperty keeps its initial 0 and the
        ' piece is booked as normal time.
        If MZBeginn <> #1/1/1900 1:00:00 AM# AndAlso Von >= MZBeginn AndAlso MZEnde <> #1/1/1900 1:00:00 AM# AndAlso Von < MZEnde Then
            ZeitProperty = 0
        ElseIf MZÜ1Beginn <> #1/1/1900 1:00:00 AM# AndAlso Von >= MZÜ1Beginn AndAlso MZÜ1Ende <> #1/1/1900 1:00:00 AM# AndAlso Von < MZÜ1Ende Then
            ZeitProperty = 1
        ElseIf MZÜ2Beginn <> #1/1/1900 1:00:00 AM# AndAlso Von >= MZÜ2Beginn AndAlso MZÜ2Ende <> #1/1/1900 1:00:00 AM# AndAlso Von < MZÜ2Ende Then
            ZeitProperty = 2
        ElseIf MZÜ3Beginn <> #1/1/1900 1:00:00 AM# AndAlso Von >= MZÜ3Beginn AndAlso MZÜ3Ende <> #1/1/1900 1:00:00 AM# AndAlso Von < MZÜ3Ende Then
            ZeitProperty = 3
        ElseIf MZÜ4Beginn <> #1/1/1900 1:00:00 AM# AndAlso Von >= MZÜ4Beginn AndAlso MZÜ4Ende <> #1/1/1900 1:00:00 AM# AndAlso Von < MZÜ4Ende Then
            ZeitProperty = 4
        End If

        ' Bis's clock time and the chosen window's end are both placed on 1 Jan 2000, so only
        ' clock times are compared and Bis's date plays no part. Example: Bis at 18:00 compared
        ' with an end of 16:00 on a different date still counts as past the end.
        Dim TempUhrzeit As New Date(2000, 1, 1, Bis.Hour, Bis.Minute, Bis.Second)
        Select Case ZeitProperty
            Case 0
                Dim MZEndeUhrzeit As New Date(2000, 1, 1, MZEnde.Hour, MZEnde.Minute, MZEnde.Second)
                ' When Bis is at or before the window end, the whole remainder fits. It is added
                ' as the final piece and the recursion stops here.
                If TempUhrzeit <= MZEndeUhrzeit Then
                    tempZeit.StartTime = Von
                    tempZeit.EndTime = Bis
                    ' Normal-window pieces always get multiplier 1.0 and carry the weekday's
                    ' pause.
                    tempZeit.Multi = 1.0
                    tempZeit.Pause = Pause
                    tempZeit.ÜstKat = Uestkat.Normal
                    ZeitenListe.Add(tempZeit)
                Else
                    ' Otherwise the piece is cut at the window's end on Von's date, and the rest
                    ' is handled by the next call.
                    Dim tempDate As New Date(Von.Year, Von.Month, Von.Day, MZEnde.Hour, MZEnde.Minute, MZEnde.Second)
                    tempZeit.StartTime = Von
                    tempZeit.EndTime = tempDate
                    tempZeit.Multi = 1.0
                    tempZeit.Pause = Pause
                    tempZeit.ÜstKat = Uestkat.Normal
                    ZeitenListe.Add(tempZeit)
                    ' Example: normal 07:00 to 16:00, Ü1 16:00 to 20:00 with Ü1_Multi 1.25, Von
                    ' 14:00 and Bis 18:00. The first call adds 14:00 to 16:00 at 1.0 and sets Von
                    ' to 16:00. The second call fails the normal test because 16:00 < 16:00 is
                    ' false. It matches Ü1 and adds 16:00 to 18:00 at 1.25.
                    Von = tempDate
                    GetZeitenDT()
                End If
            Case 1
                Dim MZÜ1EndeUhrzeit As New Date(2000, 1, 1, MZÜ1Ende.Hour, MZÜ1Ende.Minute, MZÜ1Ende.Second)
                If TempUhrzeit <= MZÜ1EndeUhrzeit Then
                    tempZeit.StartTime = Von
                    tempZeit.EndTime = Bis
                    ' Overtime pieces take their category's multiplier, and no Pause is set on
                    ' them.
                    tempZeit.Multi = Ü1_Multi
                    tempZeit.ÜstKat = Uestkat.Ü1
                    ZeitenListe.Add(tempZeit)
                Else
                    Dim tempDate As New Date(Von.Year, Von.Month, Von.Day, MZÜ1Ende.Hour, MZÜ1Ende.Minute, MZÜ1Ende.Second)
                    tempZeit.StartTime = Von
                    tempZeit.EndTime = tempDate
                    tempZeit.Multi = Ü1_Multi
                    tempZeit.ÜstKat = Uestkat.Ü1
                    ZeitenListe.Add(tempZeit)
                    Von = tempDate
                    GetZeitenDT()
                End If
            ' Ü2 to Ü4 repeat the Ü1 logic, each with its own window end, multiplier and category.
            Case 2
                Dim MZÜ2EndeUhrzeit As New Date(2000, 1, 1, MZÜ2Ende.Hour, MZÜ2Ende.Minute, MZÜ2Ende.Second)
                If TempUhrzeit <= MZÜ2EndeUhrzeit Then
                    tempZeit.StartTime = Von
                    tempZeit.EndTime = Bis
                    tempZeit.Multi = Ü2_Multi
                    tempZeit.ÜstKat = Uestkat.Ü2
                    ZeitenListe.Add(tempZeit)
                Else
                    Dim tempDate As New Date(Von.Year, Von.Month, Von.Day, MZÜ2Ende.Hour, MZÜ2Ende.Minute, MZÜ2Ende.Second)
                    tempZeit.StartTime = Von
                    tempZeit.EndTime = tempDate
                    tempZeit.Multi = Ü2_Multi
                    tempZeit.ÜstKat = Uestkat.Ü2
                    ZeitenListe.Add(tempZeit)
                    Von = tempDate
                    GetZeitenDT()
                End If
            Case 3
                Dim MZÜ3EndeUhrzeit As New Date(2000, 1, 1, MZÜ3Ende.Hour, MZÜ3Ende.Minute, MZÜ3Ende.Second)
                If TempUhrzeit <= MZÜ3EndeUhrzeit Then
                    tempZeit.StartTime = Von
                    tempZeit.EndTime = Bis
                    tempZeit.Multi = Ü3_Multi
                    tempZeit.ÜstKat = Uestkat.Ü3
                    ZeitenListe.Add(tempZeit)
                Else
                    Dim tempDate As New Date(Von.Year, Von.Month, Von.Day, MZÜ3Ende.Hour, MZÜ3Ende.Minute, MZÜ3Ende.Second)
                    tempZeit.StartTime = Von
                    tempZeit.EndTime = tempDate
                    tempZeit.Multi = Ü3_Multi
                    tempZeit.ÜstKat = Uestkat.Ü3
                    ZeitenListe.Add(tempZeit)
                    Von = tempDate
                    GetZeitenDT()
                End If
            Case 4
                Dim MZÜ4EndeUhrzeit As New Date(2000, 1, 1, MZÜ4Ende.Hour, MZÜ4Ende.Minute, MZÜ4Ende.Second)
                If TempUhrzeit <= MZÜ4EndeUhrzeit Then
                    tempZeit.StartTime = Von
                    tempZeit.EndTime = Bis
                    tempZeit.Multi = Ü4_Multi
                    tempZeit.ÜstKat = Uestkat.Ü4
                    ZeitenListe.Add(tempZeit)
                Else
                    Dim tempDate As New Date(Von.Year, Von.Month, Von.Day, MZÜ4Ende.Hour, MZÜ4Ende.Minute, MZÜ4Ende.Second)
                    tempZeit.StartTime = Von
                    tempZeit.EndTime = tempDate
                    tempZeit.Multi = Ü4_Multi
                    tempZeit.ÜstKat = Uestkat.Ü4
                    ZeitenListe.Add(tempZeit)
                    Von = tempDate
                    GetZeitenDT()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Public entry point. It splits from the current Von to Bis and returns the shared list. Von
    ''' has been advanced and the list is not cleared, so a second call appends further pieces
    ''' starting at the last cut.
    ''' </summary>
    Function GetZeitenCollection() As ZeitenCollection
        GetZeitenDT()
        Return ZeitenListe
    End Function

End Class
