' Shows a Bonität level as a 16x16 coloured dot with a tooltip. The constructor loads every
' Bonitätsgruppen row into a collection keyed by Stufe as text. Setting Bonität looks up the
' matching group, maps its Ampelfarbe to a green, yellow or red image, and sets the tooltip to the
' group's Bezeichnung. A level with no matching group gets no image and the placeholder text
' "Keine". BonitätsGruppe holds one row's values, and BonitätsGruppeCollection derives each row's
' key.
Imports Quatero.Basis

Public Class BonitätPictureBox
    Inherits PictureBox

    Private m_Bonität As Integer
    Private m_BonitätsGruppen As New BonitätsGruppeCollection
    Private objToolTip As New ToolTip

    Public Sub New()
        MyBase.New()
        Me.Width = 16
        Me.Height = 16
        ' The groups are loaded once per control, so later table changes are not seen by an
        ' existing instance.
        BonitätsGruppenEinlesen()
    End Sub

    ''' <summary>
    ''' The table is read only when a connection string is set or an Access application exists.
    ''' Otherwise the collection stays empty, so every Bonität falls back to no image and "Keine".
    ''' </summary>
    Private Sub BonitätsGruppenEinlesen()
        '*******************************************************************************************
        'Prozedur:      BonitätsGruppenEinlesen()
        'Erstellt:      09.04.2014
        'Beschreibung:  Liest die records der Tabelle Bonitätsgruppen und erstellt in "BonitätsGruppe"
        '*******************************************************************************************
        If Not Datentypen.UtilString.IsStringLeer(Datenbank.SQLConnect.ConnectionString) Or Not App.AccessApplication Is Nothing Then
            Dim objData As Data.DataTable = AdrConnect.SqlConnector.GetData("SELECT * FROM Bonitätsgruppen", False)
            If Not objData Is Nothing Then
                If objData.Rows.Count > 0 Then
                    For Each Row As Data.DataRow In objData.Rows
                        If Not Row Is Nothing Then
                            Dim objGruppe As New BonitätsGruppe
                            objGruppe.Stufe = Row("Stufe")
                            objGruppe.Bezeichnung = Datentypen.UtilString.NZ(Row("Bezeichnung"))
                            objGruppe.Ampelfarbe = Datentypen.UtilInt.NZ(Row("Ampelfarbe"))
                            objGruppe.Gesperrt = Datentypen.UtilBool.NZ(Row("Sperren"))
                            ' KeyedCollection.Add throws on a key already present, so two rows
                            ' with the same Stufe cannot both be stored.
                            m_BonitätsGruppen.Add(objGruppe)
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The indexer throws for a missing key, and the catch turns that into Aus. For example,
    ''' Bonität 3 with no Stufe 3 row gives Aus, then no image.
    ''' </summary>
    Private Function GetAmpelZuGruppe(ByVal Bonität As Integer) As BonitätsAmpelStatus

        Try
            Return m_BonitätsGruppen(CStr(Bonität)).Ampelfarbe
        Catch ex As Exception
            Return BonitätsAmpelStatus.Aus
        End Try
    End Function

    ''' <summary>
    ''' Reads m_Bonität, not an argument, so it reflects the last value set. On a miss it builds a
    ''' new placeholder with Stufe 0.
    ''' </summary>
    Public Function GetBonitätInfo() As BonitätsGruppe
        Try
            Return m_BonitätsGruppen(CStr(m_Bonität))
        Catch ex As Exception
            Dim objNoGroup As New BonitätsGruppe
            objNoGroup.Ampelfarbe = BonitätsAmpelStatus.Aus
            objNoGroup.Bezeichnung = "Keine"
            objNoGroup.Gesperrt = False
            objNoGroup.Stufe = 0
            Return objNoGroup
        End Try

    End Function

    Private Function GetBildZuAmpel(Ampel As BonitätsAmpelStatus) As Image
        Select Case Ampel
            Case BonitätsAmpelStatus.Grün
                Return My.Resources.dot_green
            Case BonitätsAmpelStatus.Gelb
                Return My.Resources.dot_yellow
            Case BonitätsAmpelStatus.Rot
                Return My.Resources.dot_red
            ' Aus and any unlisted colour return Nothing, which clears the displayed image.
            Case Else
                Return Nothing
        End Select
    End Function
    Public Property Bonität As Integer
        Get

            Return m_Bonität
        End Get
        Set(value As Integer)

            ' The field must be stored first, because GetBonitätInfo on the tooltip line reads
            ' m_Bonität.
            m_Bonität = value
            Me.Image = GetBildZuAmpel(GetAmpelZuGruppe(value))
            objToolTip.SetToolTip(Me, GetBonitätInfo.Bezeichnung)
        End Set
    End Property
End Class

Public Class BonitätsGruppe
    Private m_Stufe As Integer
    Private m_Bezeichnung As String
    Private m_Ampelfarbe As BonitätsAmpelStatus
    Private m_Gesperrt As Boolean

    Public Sub New()

    End Sub
    Public Property Gesperrt As Boolean
        Get
            Return m_Gesperrt
        End Get
        Set(value As Boolean)
            m_Gesperrt = value
        End Set
    End Property

    Public Property Stufe As Integer
        Get
            Return m_Stufe
        End Get
        Set(value As Integer)
            m_Stufe = value
        End Set
    End Property

    Public Property Bezeichnung As String
        Get
            Return m_Bezeichnung
        End Get
        Set(value As String)
            m_Bezeichnung = value
        End Set
    End Property

    Public Property Ampelfarbe As BonitätsAmpelStatus
        Get
            Return m_Ampelfarbe
        End Get
        Set(value As BonitätsAmpelStatus)
            m_Ampelfarbe = value
        End Set
    End Property
End Class

''' <summary>
''' The Bonitätsgruppen rows of BonitätPictureBox, keyed by Stufe as a string (CStr(Bonität)).
''' </summary>
Public Class BonitätsGruppeCollection : Inherits ObjectModel.KeyedCollection(Of String, BonitätsGruppe)
    ''' <summary>
    ''' Must produce the same text as CStr(Bonität) in the lookups, so Stufe 2 becomes key "2".
    ''' </summary>
    Protected Overrides Function GetKeyForItem(ByVal item As BonitätsGruppe) As String
        Return CStr(item.Stufe)
    End Function
End Class
