' Holds one bank account record. The fields mirror the columns of
' Auftrag_Kreditoren_KtoStammdaten, plus WKZ, which comes from the Währungen table through a join.
' An instance is built either empty or with an ID, and Nachlesen then fills the fields from the
' database row with that ID. The properties only read and write the fields and never touch the
' database, so this class does not save changes made through them. Suchen is the interactive
' route: it opens a selection dialog and returns the Bankkonto that the form exposes.
Imports Quatero.Basis.DbConnect
Imports Quatero.Basis.Forms
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Public Class Bankkonto
    ''' <summary>
    ''' This is the key used in the WHERE clause of Nachlesen. Changing it through the ID property
    ''' does not reload the other fields.
    ''' </summary>
    Private m_ID As Integer
    Private m_Satzlänge As String
    Private m_Satzart As String
    Private m_Kontoname As String
    Private m_AktBuchungsMonat As Date
    Private m_Dispo As Double
    Private m_IstKassenkonto As Boolean
    Private m_InKassenbuchAktiv As Boolean
    Private m_StartbelegNr As Integer
    Private m_FibuKontoNr As String
    Private m_Kreditinstitut As String
    Private m_BLZ As String
    Private m_Kontonummer As String
    Private m_Kontoinhaber As String
    Private m_Limit As Double
    ''' <summary>
    ''' Holds the raw Währung column, which is the value matched against Währungen.WKZID. m_WKZ
    ''' holds the WKZ column of that joined row.
    ''' </summary>
    Private m_Währung As String
    Private m_WKZ As String
    Private m_IBAN As String
    Private m_BIC As String
    Private m_GläubigerID As String

    ''' <summary>
    ''' Leaves m_ID at 0, so calling Nachlesen on such an instance queries ID=0.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Only stores the key; call Nachlesen afterwards to load the data.
    ''' </summary>
    Public Sub New(ByVal ID As Integer)
        m_ID = ID
    End Sub
    ''' <summary>
    ''' Loads the row whose ID equals m_ID and copies each column into its field. When no row
    ''' matches, nothing is assigned, so the fields keep their previous values, or the type defaults
    ''' on a fresh instance.
    ''' </summary>
    Public Sub Nachlesen()
        Dim dt As DataTable = SqlConnector.GetData("SELECT k.*, w.WKZ FROM Auftrag_Kreditoren_KtoStammdaten As k " & _
                                " LEFT JOIN Währungen As w ON k.Währung=w.WKZID WHERE ID=" & m_ID)
        ' Only the first row is read; any further matching rows are ignored.
        If dt.Rows.Count > 0 Then
            m_Satzlänge = UtilString.NZ(dt.Rows(0).Item("Satzlänge"))
            m_Satzart = UtilString.NZ(dt.Rows(0).Item("Satzart"))
            m_AktBuchungsMonat = UtilString.NZ(dt.Rows(0).Item("AktBuchungsMonat"), #1/1/1900#)
            m_Dispo = UtilDouble.NZ(dt.Rows(0).Item("Dispo"))
            m_IstKassenkonto = UtilString.NZ(dt.Rows(0).Item("IstKassenkonto"), False)
            m_InKassenbuchAktiv = UtilString.NZ(dt.Rows(0).Item("InKassenbuchAktiv"), False)
            m_StartbelegNr = UtilInt.NZ(dt.Rows(0).Item("StartBelegNr"))
            m_FibuKontoNr = UtilString.NZ(dt.Rows(0).Item("FiBuKontoNr"))
            m_Kreditinstitut = UtilString.NZ(dt.Rows(0).Item("Kreditinstitut"))
            m_BLZ = UtilString.NZ(dt.Rows(0).Item("BLZ"))
            m_Kontonummer = UtilString.NZ(dt.Rows(0).Item("Kontonummer"))
            m_Kontoname = UtilString.NZ(dt.Rows(0).Item("Kontoname"))
            m_Kontoinhaber = UtilString.NZ(dt.Rows(0).Item("Kontoinhaber"))
            m_Limit = UtilDouble.NZ(dt.Rows(0).Item("Limit"))
            ' Stored as text, even though it is the value matched against WKZID in the join.
            m_Währung = UtilString.NZ(dt.Rows(0).Item("Währung"))
            m_WKZ = UtilString.NZ(dt.Rows(0).Item("WKZ"))
            m_IBAN = UtilString.NZ(dt.Rows(0).Item("IBAN"))
            m_BIC = UtilString.NZ(dt.Rows(0).Item("BIC"))
            m_GläubigerID = UtilString.NZ(dt.Rows(0).Item("GläubigerID"))
        End If
    End Sub
    ''' <summary>
    ''' Shows frmBankverbindungAuswahl modally, so the call blocks until the dialog closes. It then
    ''' returns that form's BankverbindungAuswahl property, and the form decides what that is when
    ''' nothing was chosen.
    ''' </summary>
    Public Shared Function Suchen() As Bankkonto
        Dim frm As New frmBankverbindungAuswahl
        frm.ShowDialog()
        Suchen = frm.BankverbindungAuswahl
    End Function
    ''' <summary>
    ''' Setting ID only changes the key. The loaded fields still belong to the previous ID until
    ''' Nachlesen runs again.
    ''' </summary>
    Public Property ID As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property
    Public Property Kreditinstitut As String
        Get
            Return m_Kreditinstitut
        End Get
        Set(ByVal value As String)
            m_Kreditinstitut = value
        End Set
    End Property
    Public Property BLZ As String
        Get
            Return m_BLZ
        End Get
        Set(ByVal value As String)
            m_BLZ = value
        End Set
    End Property
    Public Property Kontonummer As String
        Get
            Return m_Kontonummer
        End Get
        Set(ByVal value As String)
            m_Kontonummer = value
        End Set
    End Property
    Public Property Kontoinhaber As String
        Get
            Return m_Kontoinhaber
        End Get
        Set(ByVal value As String)
            m_Kontoinhaber = value
        End Set
    End Property
    Public Property Limit As Double
        Get
            Return m_Limit
        End Get
        Set(ByVal value As Double)
            m_Limit = value
        End Set
    End Property
    Public Property Satzlänge As String
        Get
            Return m_Satzlänge
        End Get
        Set(ByVal value As String)
            m_Satzlänge = value
        End Set
    End Property
    Public Property Satzart As String
        Get
            Return m_Satzart
        End Get
        Set(ByVal value As String)
            m_Satzart = value
        End Set
    End Property
    Public Property Währung As String
        Get
            Return m_Währung
        End Get
        Set(ByVal value As String)
            m_Währung = value
        End Set
    End Property
    Public Property WKZ As String
        Get
            Return m_WKZ
        End Get
        Set(ByVal value As String)
            m_WKZ = value
        End Set
    End Property
    Public Property Kontoname As String
        Get
            Return m_Kontoname
        End Get
        Set(ByVal value As String)
            m_Kontoname = value
        End Set
    End Property
    Public Property AktBuchungsMonat As Date
        Get
            Return m_AktBuchungsMonat
        End Get
        Set(ByVal value As Date)
            m_AktBuchungsMonat = value
        End Set
    End Property
    Public Property Dispo As Double
        Get
            Return m_Dispo
        End Get
        Set(ByVal value As Double)
            m_Dispo = value
        End Set
    End Property
    Public Property IstKassenkonto As Boolean
        Get
            Return m_IstKassenkonto
        End Get
        Set(ByVal value As Boolean)
            m_IstKassenkonto = value
        End Set
    End Property
    Public Property InKassenbuchAktiv As Boolean
        Get
            Return m_InKassenbuchAktiv
        End Get
        Set(ByVal value As Boolean)
            m_InKassenbuchAktiv = value
        End Set
    End Property
    Public Property StartbelegNr As Integer
        Get
            Return m_StartbelegNr
        End Get
        Set(ByVal value As Integer)
            m_StartbelegNr = value
        End Set
    End Property
    Public Property FibuKontoNr As String
        Get
            Return m_FibuKontoNr
        End Get
        Set(ByVal value As String)
            m_FibuKontoNr = value
        End Set
    End Property
    Public Property IBAN As String
        Get
            Return m_IBAN
        End Get
        Set(ByVal value As String)
            m_IBAN = value
        End Set
    End Property
    Public Property BIC As String
        Get
            Return m_BIC
        End Get
        Set(ByVal value As String)
            m_BIC = value
        End Set
    End Property
    Public Property GläubigerID As String
        Get
            Return m_GläubigerID
        End Get
        Set(ByVal value As String)
            m_GläubigerID = value
        End Set
    End Property

End Class
