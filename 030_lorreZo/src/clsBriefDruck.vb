' Builds the data for printing a short letter to one or all of its recipients. LoadData reads a
' Vorgang table of letter and recipient address data, then a Details table with one copy of the
' letter's RTF per recipient, address placeholders filled in. The two tables are linked on
' KundenNr. GetDataSet and GetDesignDataSet both call LoadData with the letter ID stored by the
' constructor. Option Compare Text makes the <> string test below case-insensitive.
Option Compare Text

Imports combit.ListLabel25.DatabaseAPI
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.SQL

Imports System.Data.SqlClient

Public Class clsBriefDruck
    Inherits clsDruckvorlage

#Region "Felder"
    Private isDesign As Boolean = False
    ''' <summary>
    ''' Recipient filter for LoadData: -1 loads every recipient of the letter, while any other value
    ''' keeps only the KurzBriefUser row with that ID.
    ''' </summary>
    Private mUserID As Integer
    ''' <summary>
    ''' LoadData overwrites this with the fallback ID when the requested letter does not exist.
    ''' </summary>
    Private BriefID As Integer

    Private objEmpfänger As System.Data.DataTable

#End Region

#Region "Öffentliche Funktionen"

    ''' <summary>
    ''' Returns a DataSet with the tables Vorgang and Details, or Nothing after a message box when
    ''' any step fails.
    ''' </summary>
    Public Function LoadData(ByVal ABriefID As Integer) As System.Data.DataSet
        Try
            Dim dtGlobal As New DataTable
            Dim dtDetails As New DataTable
            Dim dsBriefDruck As New DataSet
            Dim objCon As New SqlConnector
            Dim objRow As DataRow
            Dim objSQLC As SqlClient.SqlCommand

            With objCon
                .ConnectionString = ConnectString

                ' A missing letter falls back to the lowest BriefID. If that lookup throws, for
                ' example on an empty table, the user is asked to create a letter and Nothing is
                ' returned.
                If .DCount("BriefID", "KurzBriefBrief", "BriefID=" & ABriefID) = 0 Then
                    Try
                        ABriefID = .DMin("BriefID", "KurzBriefBrief", "")
                        BriefID = ABriefID
                    Catch ex As Exception
                        MsgBox("Fehler beim öffnen der Vorlage. Es muss mindestens ein Brief angelegt sein.")
                        Return Nothing
                    End Try

                End If
                objSQLC = .CreateSqlCommand

                Dim strVorgang As String

                ' Joins the letter with its recipients and their group-1 customer addresses.
                ' CONVERT style 104 turns the dates into dd.mm.yyyy text.
                strVorgang = " SELECT B.BriefID AS BriefID,U.Anrede as [Anschrift.Anrede],U.KundenNr, a.Suchname As [Anschrift.Suchname], " _
                        & "U.Name1 as [Anschrift.Name1],U.Name2 as [Anschrift.Name2],U.zuHänden as [Anschrift.zuHänden],  " _
                        & "U.Straße as [Anschrift.Straße],U.PLZ as [Anschrift.PLZ], " _
                        & "U.Ort as [Anschrift.Ort],U.Land as [Anschrift.Land],U.Fax as [Anschrift.Fax],U.eMail as [Anschrift.eMail],  " _
                        & "B.UnserZeichen as UnserZeichen, U.IhrZeichen as IhrZeichen,B.Sachbearbeiter as Sachbearbeiter,B.Betreff as Betreff,  " _
                        & "CONVERT(nvarchar(10),B.Datum,104) as Datum, " _
                        & "CONVERT(nvarchar(10),U.IhreNachricht,104) as IhreNachrichtVom,CONVERT(nvarchar(10),B.UnsereNachricht,104) as UnsereNachrichtVom,RegieVorgang  " _
                        & "FROM KurzBriefBrief as B " _
                        & "LEFT JOIN KurzBriefUser as U ON (B.BriefID = U.BriefID)  " _
                        & "LEFT JOIN Adressen As a ON (U.KundenNr=a.Nummer AND a.Gruppe=1)  " _
                        & "WHERE B.BriefID = " & ABriefID
                If mUserID <> -1 Then strVorgang &= " AND U.ID = " & mUserID
                objSQLC.CommandText = strVorgang

                'Daten laden
                dtGlobal = .GetData(objSQLC)
                dtGlobal.TableName = "Vorgang"
                Me.DataMember = "Vorgang"

                dsBriefDruck.Tables.Add(dtGlobal)

                Dim BriefText As String

                BriefText = .DLookUp("RTF", "KurzBriefBrief", "BriefID = " & ABriefID)

                ' Each pass adds one Details row for one recipient, so three recipient rows give
                ' three Details rows.
                For Each objRowParent As DataRow In dtGlobal.Rows

                    ' Reloads the unmodified RTF on every pass, so replacements never carry over
                    ' from the previous recipient.
                    dtDetails = .GetData("Select BriefID, 0 AS KundenNr, 'KurzBrief' As Titel, RTF as RTF " _
                                         & "FROM KurzBriefBrief " _
                                         & "WHERE BriefID=" & ABriefID)

                    objRow = dtDetails.Rows(0)

                    ' The first pass adds the fresh table itself as Details. Later passes copy its
                    ' single row into that table, so the last Details row always belongs to the
                    ' current recipient.
                    If dsBriefDruck.Tables.Count = 1 Then
                        dsBriefDruck.Tables.Add(dtDetails)
                        dsBriefDruck.Tables(1).TableName = "Details"
                    Else
                        dsBriefDruck.Tables(1).ImportRow(objRow)
                    End If

                    Dim Anrede As String = "Sehr geehrte Damen und Herren,"

                    ' The default salutation is replaced only when the address's Briefanrede is
                    ' neither NULL nor empty.
                    If Not IsDBNull(New SqlConnector().DLookUp("Briefanrede", "Adressen", "[Nummer] = " & objRowParent("KundenNr"))) Then

                        If .DLookUp("Briefanrede", "Adressen", "[Nummer] = " & objRowParent("KundenNr")) <> "" Then
                            Anrede = .DLookUp("Briefanrede", "Adressen", "[Nummer] = " & objRowParent("KundenNr"))
                        End If
                    End If

                    Dim Name1 As String = ""
                    Dim Name2 As String = ""
                    Dim zuHänden As String = ""
                    Dim Straße As String = ""
                    Dim PLZ As String = ""
                    Dim Ort As String = ""

                    ' NULL address parts become empty strings, so their placeholders are removed
                    ' rather than the String assignment throwing.
                    If Not IsDBNull(objRowParent("Anschrift.Name1")) Then Name1 = objRowParent("Anschrift.Name1")
                    If Not IsDBNull(objRowParent("Anschrift.Name2")) Then Name2 = objRowParent("Anschrift.Name2")
                    If Not IsDBNull(objRowParent("Anschrift.zuHänden")) Then zuHänden = objRowParent("Anschrift.zuHänden")
                    If Not IsDBNull(objRowParent("Anschrift.Straße")) Then Straße = objRowParent("Anschrift.Straße")
                    If Not IsDBNull(objRowParent("Anschrift.PLZ")) Then PLZ = objRowParent("Anschrift.PLZ")
                    If Not IsDBNull(objRowParent("Anschrift.Ort")) Then Ort = objRowParent("Anschrift.Ort")

                    Dim Werte As String = dtDetails.Rows(0)("RTF")
                    Werte = Werte.Replace("[Briefanrede]", Anrede)
                    Werte = Werte.Replace("[Name1]", Name1)
                    Werte = Werte.Replace("[Name2]", Name2)
                    ' These placeholders contain ä and ß, which the RTF text stores as \'hh
                    ' escapes, so they are matched in that form.
                    Werte = Werte.Replace("[zuH\'e4nden]", zuHänden)
                    Werte = Werte.Replace("[Stra\'dfe]", Straße)
                    Werte = Werte.Replace("[PLZ]", PLZ)
                    Werte = Werte.Replace("[Ort]", Ort)

                    ' Writes the filled RTF and the recipient's KundenNr into this pass's row;
                    ' KundenNr is the key of the relation below.
                    With dsBriefDruck.Tables(1).Rows(dsBriefDruck.Tables(1).Rows.Count - 1)
                        .Item("RTF") = Werte
                        .Item("KundenNr") = objRowParent("KundenNr")
                    End With
                Next

            End With


            'Beziehung zwischen Vorgang und tblInhalt herstellen

            Dim objPrimaryKeyTCont As UniqueConstraint = New UniqueConstraint("Constraint", New DataColumn() { _
        dsBriefDruck.Tables("Vorgang").Columns("BriefID"), dsBriefDruck.Tables("Vorgang").Columns("KundenNr")})

            objPrimaryKeyTCont = New UniqueConstraint("Constraint2", New DataColumn() { _
        dsBriefDruck.Tables("Vorgang").Columns("BriefID"), dsBriefDruck.Tables("Vorgang").Columns("KundenNr")})

            ' A duplicate BriefID/KundenNr pair in Vorgang makes Add throw, and LoadData then
            ' returns Nothing.
            dsBriefDruck.Tables("Vorgang").Constraints.Add(objPrimaryKeyTCont)


            Dim objFKTCont As ForeignKeyConstraint = New ForeignKeyConstraint _
    ("FKConstraint1", dsBriefDruck.Tables("Vorgang").Columns("BriefID"), dsBriefDruck.Tables("Details").Columns("BriefID"))

            objFKTCont.DeleteRule = System.Data.Rule.None
            objFKTCont.UpdateRule = System.Data.Rule.None
            objFKTCont.AcceptRejectRule = System.Data.AcceptRejectRule.None

            objFKTCont = New ForeignKeyConstraint _
    ("FKConstraint2", dsBriefDruck.Tables("Vorgang").Columns("KundenNr"), dsBriefDruck.Tables("Details").Columns("KundenNr"))

            objFKTCont.DeleteRule = System.Data.Rule.None
            objFKTCont.UpdateRule = System.Data.Rule.None
            objFKTCont.AcceptRejectRule = System.Data.AcceptRejectRule.None

            dsBriefDruck.EnforceConstraints = True

            ' With constraints enforced, every Details KundenNr must exist in Vorgang; the loop
            ' copied them from there, so they match.
            dsBriefDruck.Tables("Details").Constraints.Add(objFKTCont)

            ' Parent-child relation on KundenNr, so each Vorgang row reaches its Details rows
            ' through GetChildRows.
            dsBriefDruck.Relations.Add(dsBriefDruck.Tables("Vorgang").Columns("KundenNr"), dsBriefDruck.Tables("Details").Columns("KundenNr"))

            Return dsBriefDruck

        Catch ex As Exception
            ' Shows the full exception and falls through to Return Nothing.
            MsgBox(ex.ToString)
        End Try
        Return Nothing

    End Function


    Public Overrides Function GetDataSet() As DataSet

        Return LoadData(BriefID)

    End Function

    Public Overrides Function GetDesignDataSet() As DataSet
        ' Design mode also loads the real letter rather than a sample.
        Return LoadData(BriefID)
    End Function

    Sub New(ByVal UserID As Integer, ByVal BriefID As Integer, Optional ByVal useDesignDataset As Boolean = False)
        ' Registers the template with the base class: an identifier, the name, the .LST project
        ' path and the List project type.
        MyBase.New(10010, "AdressenKurzBrief", "$Daten$Formular\AdressenKurzBrief.LST", combit.ListLabel25.LlProject.List)
        isDesign = useDesignDataset
        mUserID = UserID
        Me.BriefID = BriefID
    End Sub

#End Region

End Class
