' Extends an address record with the data a customer-service tree needs: counts, a subgroup name
' and a display text. Every instance starts in the Kunde group. Nachlesen reloads the base data
' first and then reads the subgroup name. The next and previous lookups walk neighbouring address
' numbers in the same group, counting only those that also have a KD_Baum row with Typ=1.
' GetStandardBaumText then builds the label shown for the address.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Kundendienst.Allgemein
Imports System.Data.SqlClient
Imports System.Data

Public Class KDBaumAdresse
    Inherits Adresse
#Region " Properties "

    Public Property AnzahlAnlagen As Integer
    Public Property AnzahlVorgänge As Integer
    ''' <summary>
    ''' Filled only by Nachlesen; GetStandardBaumText puts it in front of the number when it is not
    ''' empty.
    ''' </summary>
    Public Property UnterGruppeText As String

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Setting the group here means both neighbour lookups search the Kunde group unless a caller
    ''' changes Gruppe.
    ''' </summary>
    Public Sub New()
        Me.m_Gruppe = AdrGruppe.Kunde
    End Sub

    Public Sub New(ByVal Nummer As Integer)
        MyClass.New()
        Me.m_Nummer = Nummer
    End Sub

#End Region


#Region " Methods "

    Public Overrides Sub Nachlesen()
        ' The base reload runs first, then a second query keyed on the same Gruppe and Nummer
        ' reads the subgroup name through a left join.
        MyBase.Nachlesen()
        Dim tb As DataTable
        Dim cmd As SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = " SELECT ag.Gruppe As UnterGruppeText " & _
                            " FROM Adressen As a " & _
                            "   LEFT OUTER JOIN AdrGruppe As ag ON ag.Nummer=a.UnterGruppe " & _
                            " WHERE(a.Gruppe = @Gruppe And a.Nummer = @Nummer) "
        cmd.Parameters.AddWithValue("@Gruppe", Me.Gruppe)
        cmd.Parameters.AddWithValue("@Nummer", Me.Nummer)
        tb = KDConnect.SqlConnector.GetData(cmd)
        ' When the address row is missing, UnterGruppeText keeps whatever value it held before.
        If tb IsNot Nothing AndAlso tb.Rows.Count > 0 Then
            Me.UnterGruppeText = UtilString.NZ(tb.Rows(0).Item("UnterGruppeText"))
        End If
    End Sub

    Public Function GetNextKDBaumAdresse() As KDBaumAdresse
        Dim nextKDBaumAdresse = New KDBaumAdresse
        ' Takes the smallest number above this one in the same group that has a KD_Baum entry with
        ' Typ=1; for example, tree numbers 10, 15 and 20 with Me.Nummer 12 give 15.
        nextKDBaumAdresse.Nummer = UtilInt.NZ(KDConnect.SqlConnector.GetOneValue("SELECT Min(Nummer) As Nummer FROM Adressen " &
                                                                       "WHERE Gruppe=" & CStr(Me.Gruppe) &
                                                                       " AND Nummer > " & Me.Nummer &
                                                                       " AND EXISTS(SELECT * FROM KD_Baum WHERE Typ=1 AND ObjektID=Adressen.Nummer) "))
        nextKDBaumAdresse.Gruppe = Me.Gruppe
        ' Without a match the number is not positive, so Nothing marks the end of the list; a
        ' returned object carries only Nummer and Gruppe.
        If nextKDBaumAdresse.Nummer > 0 Then
            Return nextKDBaumAdresse
        Else
            Return Nothing
        End If
    End Function

    Public Function GetPreviousKDBaumAdresse() As KDBaumAdresse
        Dim previousKDBaumAdresse = New KDBaumAdresse
        ' Mirrors the next lookup with Max and "<": in the example above, Me.Nummer 12 gives 10.
        previousKDBaumAdresse.Nummer = UtilInt.NZ(KDConnect.SqlConnector.GetOneValue("SELECT Max(Nummer) As Nummer FROM Adressen " &
                                                                           "WHERE Gruppe=" & CStr(Me.Gruppe) &
                                                                           " AND Nummer < " & Me.Nummer &
                                                                           " AND EXISTS(SELECT * FROM KD_Baum WHERE Typ=1 AND ObjektID=Adressen.Nummer) "))
        previousKDBaumAdresse.Gruppe = Me.Gruppe
        If previousKDBaumAdresse.Nummer > 0 Then
            Return previousKDBaumAdresse
        Else
            Return Nothing
        End If
    End Function

    Public Function GetStandardBaumText() As String
        Dim tx = ""
        If Not UtilString.IsStringLeer(Me.UnterGruppeText) Then
            tx &= Me.UnterGruppeText & ": "
        End If
        ' With UnterGruppeText "A", Nummer 42 and Name1 "B" this yields "A: 42, B"; with an empty
        ' subgroup it yields "42, B".
        tx &= Me.Nummer & ", " & Me.Name1
        Return tx
    End Function

#End Region

End Class
