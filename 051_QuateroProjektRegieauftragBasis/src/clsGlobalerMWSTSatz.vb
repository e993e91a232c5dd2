' Represents a VAT rate backed either by a Vorgabe_MWSTSaetze row or, when Row is Nothing, by the
' storage of the base clsMWSTSatz. Each overridden property checks Row on every access, so
' assigning Row switches all later reads and writes to the row. The row holds the rate as a
' decimal, and the percentage property converts by a factor of 100.
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben

Public Class clsGlobalerMWSTSatz
    Inherits clsMWSTSatz
    Public Property Row As tblVorgabe_MWSTSaetze.Vorgabe_MWSTSaetzeRow


    Public Overrides Property ID As Byte
        Get
            If Row Is Nothing Then Return MyBase.ID

            Return Row.ID
        End Get
        Set(value As Byte)
            If Row Is Nothing Then
                MyBase.ID = value
            Else
                Row.ID = value
            End If
        End Set
    End Property
    Public Overrides Property Bezeichnung As String
        Get
            If Row Is Nothing Then Return MyBase.Bezeichnung

            Return Row.Bezeichnung
        End Get
        Set(value As String)
            If Row Is Nothing Then
                MyBase.Bezeichnung = value
            Else
                Row.Bezeichnung = value
            End If
            MyBase.PropertyChanged("Bezeichnung")
        End Set
    End Property
    Public Overrides Property GegenKonto As String
        Get
            If Row Is Nothing Then Return MyBase.GegenKonto

            Return Row.GegenKonto
        End Get
        Set(value As String)
            If Row Is Nothing Then
                MyBase.GegenKonto = value
            Else
                Row.GegenKonto = value
            End If
            MyBase.PropertyChanged("GegenKonto")
        End Set
    End Property
    Public Overrides Property MWSTSatzProzent As Double
        Get
            If Row Is Nothing Then Return MyBase.MWSTSatzProzent
            Return Row.SatzDezimal * 100

        End Get
        Set(value As Double)
            ' Setting the current rate again raises no notifications; with a row, 19 is stored as
            ' 0.19 and both the decimal and percent notifications fire.
            If MWSTSatzProzent = value Then Exit Property
            If Row Is Nothing Then
                MyBase.MWSTSatzProzent = value
            Else
                Row.SatzDezimal = value / 100
                MyBase.PropertyChanged("MWSTSatzDezimal")
                MyBase.PropertyChanged("MWSTSatzProzent")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The base is built from the row's values first and Row is assigned afterwards, so during base
    ''' construction the overrides still use base storage.
    ''' </summary>
    Public Sub New(ARow As tblVorgabe_MWSTSaetze.Vorgabe_MWSTSaetzeRow)
        Me.New(ARow.ID, ARow.SatzDezimal * 100, ARow.Bezeichnung)
        Row = ARow
    End Sub
    ''' <summary>
    ''' The base receives what the Vorgabe lookups return under MWST_Satz and MWST_Bez plus the ID,
    ''' e.g. MWST_Satz3, with the arguments as defaults.
    ''' </summary>
    Public Sub New(ID As Integer, AMWSTProzent As Double, ABezeichnung As String)
        'etwas Verwirrung: die Üerlebensdauer der Vorgaben ist langer als die der Objekte, dadurhc
        'wird aus irischen Gruenden immer der erste default Wert in die Tabelle geschrieben

        MyBase.New(ID, VorgabeDouble.GetVorgabewert("MWST_Satz" & ID, AMWSTProzent), VorgabeStr.GetVorgabewert("MWST_Bez" & ID, ABezeichnung))
    End Sub
End Class
