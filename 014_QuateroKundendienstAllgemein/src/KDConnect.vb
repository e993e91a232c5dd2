' Shared database entry points for the customer service module. They run the search procedure,
' resolve tree children and billing addresses, and look up who an address is represented by. They
' also load forms and tree providers from the separate Quatero.Kundendienst assembly through
' ClassLoader and late binding. Every query goes through the one shared SqlConnector.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein.AdrConnect
Imports Quatero.Adressen.Allgemein
Imports System.Data.SqlClient
Imports System.Windows.Forms


Public Class KDConnect

#Region "Members"
	''' <summary>
	''' The providers in this module also use this connector, for example
	''' KDChecklisteStandortProvider and KDIndiChecklistePositionProvider.
	''' </summary>
	Public Shared Property SqlConnector As SqlConnector = New SqlConnector
#End Region

#Region "Public Functions"
	''' <summary>
	''' Calls the full overload with NurAnlageAdressen set to False.
	''' </summary>
	Public Shared Function DatenSuche(ByVal SuchBegriff As String, ByVal UnterGruppe As Integer, ByVal SuchFelderOption As AdrSuchFelderOption) As DataTable
		Return DatenSuche(SuchBegriff, UnterGruppe, SuchFelderOption, False)
	End Function
	Public Shared Function DatenSuche(ByVal SuchBegriff As String, ByVal UnterGruppe As Integer, ByVal SuchFelderOption As AdrSuchFelderOption, ByVal NurAnlageAdressen As Boolean) As DataTable

		Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
		' Only the first three split terms, indexes 0 to 2, are passed to the procedure.
		Dim arrSuchBegriffe() As String = SplittSuchbegriff(SuchBegriff, True)
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "KD_Suche"
		cmd.Parameters.AddWithValue("@SuchBegriff", arrSuchBegriffe(0))
		cmd.Parameters.AddWithValue("@SuchBegriff2", arrSuchBegriffe(1))
		cmd.Parameters.AddWithValue("@SuchBegriff3", arrSuchBegriffe(2))
		cmd.Parameters.AddWithValue("@UnterGruppe", UnterGruppe)
		cmd.Parameters.AddWithValue("@SuchFelderOption", SuchFelderOption)
		cmd.Parameters.AddWithValue("@NurAnlageAdressen", NurAnlageAdressen)
		' The search procedure gets up to 300 seconds before the command times out.
		cmd.CommandTimeout = 300
		Return SqlConnector.GetData(cmd)

	End Function
	''' <summary>
	''' Calls the scalar SQL function KD_GetChildID for one tree node and object type and returns
	''' its result as an Integer.
	''' </summary>
	Public Shared Function GetChildID(ByVal nBaumID As Integer, ByVal nTyp As KDObjectTyp) As Integer
		Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
		cmd.CommandText = "SELECT dbo.KD_GetChildID(@BaumID, @Typ)"
		cmd.Parameters.AddWithValue("@BaumID", nBaumID)
		cmd.Parameters.AddWithValue("@Typ", nTyp)
		Return UtilInt.NZ(SqlConnector.GetOneValue(cmd))
	End Function
	Public Shared Function GetChildIDsFromBaumID(ByVal nBaumID As Integer, ByVal nTyp As KDObjectTyp) As KDBaumCollection

		Dim kdBaumCol As New KDBaumCollection

		Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "KD_GetChildIDsFromBaumID"
		cmd.Parameters.AddWithValue("@BaumID", nBaumID)
		' Here the type is passed as an explicit Integer, while GetChildID passes the enum value
		' directly.
		cmd.Parameters.AddWithValue("@Typ", CInt(nTyp))
		Dim table As DataTable = SqlConnector.GetData(cmd)
		If table IsNot Nothing Then
			For Each dr As DataRow In table.Rows
				Dim kdBaum As New KDBaum
				kdBaum.BaumID = UtilInt.NZ(dr("BaumID"))
				kdBaum.ParentID = UtilInt.NZ(dr("ParentID"))
				kdBaum.Typ = nTyp
				kdBaum.BaumID = UtilInt.NZ(dr("BaumID"))

				kdBaumCol.Add(kdBaum)
			Next

		End If
		Return kdBaumCol

	End Function
	''' <summary>
	''' AdrGrp and AdrNr go in as starting values and come back as InputOutput parameters, so the
	''' procedure can replace them. The returned Adresse has only Gruppe and Nummer set.
	''' </summary>
	Public Shared Function GetRechAdresseFromBaumID(ByVal nBaumID As Integer, ByVal PositionsID As Integer, ByVal AdrGrp As Byte, ByVal AdrNr As Long) As Adresse

		Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
		Dim adr As New Adresse
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "KD_GetRechAdresseFromBaumID"
		cmd.Parameters.AddWithValue("@BaumID", nBaumID)
		cmd.Parameters.AddWithValue("@PositionsID", PositionsID)
		cmd.Parameters.AddWithValue("@AdrGrp", AdrGrp)
		cmd.Parameters.AddWithValue("@AdrNr", AdrNr)
		cmd.Parameters("@AdrGrp").Direction = ParameterDirection.InputOutput
		cmd.Parameters("@AdrNr").Direction = ParameterDirection.InputOutput
		cmd.ExecuteNonQuery()
		adr.Gruppe = UtilInt.NZ(cmd.Parameters("@AdrGrp").Value)
		adr.Nummer = UtilInt.NZ(cmd.Parameters("@AdrNr").Value)
		Return adr
	End Function

	''' <summary>
	''' Creates KDBaumProvider from the external assembly at a fixed DLL path. SetProviderParameters
	''' must run before Init, so the provider has its TreeView, main node and form when it
	''' initializes.
	''' </summary>
	Public Shared Function CreateKDBaumProvider(ByVal Baum As TreeView, ByVal MainNode As TreeNode, ByVal MainForm As IBaumMainForm) As IKDBaumProvider
		Dim kdBaumProviderTyp As New ClassLoader("Quatero.Kundendienst, Version=1.0.0.0, Culture=neutral, PublicKeyToken=4e864f00b942c0f4", "C:\quatero.net\DLLs\Quatero.Kundendienst.dll", "Quatero.Kundendienst.KDBaumProvider")
		Dim kdBaumProvider As IKDBaumProvider = kdBaumProviderTyp.GetInctance
		kdBaumProvider.SetProviderParameters(Baum, MainNode, MainForm)
		kdBaumProvider.Init()
		Return kdBaumProvider
	End Function
	''' <summary>
	''' The instance is typed As Object, so ShowKundendienst is late bound. If the class cannot be
	''' loaded, the call is skipped without any notice.
	''' </summary>
	Public Shared Sub KundendienstAnzeigen(ByVal AdrNummer As Integer)
		Dim kdConnectType As New ClassLoader("Quatero.Kundendienst, Version=1.0.0.0, Culture=neutral, PublicKeyToken=4e864f00b942c0f4", "C:\quatero.net\DLLs\Quatero.Kundendienst.dll", "Quatero.Kundendienst.KDConnect")
		Dim kdConnectInstanz As Object = kdConnectType.GetInctance
		If kdConnectInstanz IsNot Nothing Then kdConnectInstanz.ShowKundendienst(AdrNummer)
	End Sub
	''' <summary>
	''' Returns Nothing when the external KDConnect cannot be created, so callers must check the
	''' result.
	''' </summary>
	Public Shared Function KundendienstAnzeigenNeuÖffnen(ByVal AdrNummer As Integer) As IKDMainFormBase
		Dim kdConnectType As New ClassLoader("Quatero.Kundendienst, Version=1.0.0.0, Culture=neutral, PublicKeyToken=4e864f00b942c0f4", "C:\quatero.net\DLLs\Quatero.Kundendienst.dll", "Quatero.Kundendienst.KDConnect")
		Dim kdConnectInstanz As Object = kdConnectType.GetInctance
		If kdConnectInstanz IsNot Nothing Then Return kdConnectInstanz.ShowKundendienstNeuÖffnen(AdrNummer)
		Return Nothing
	End Function
	Public Shared ReadOnly Property IsKundendienstNeuAktiv As Boolean
		Get
			' The setting is read with 10 as its second argument, and only the exact value 12
			' makes this property True.
			Dim VG As Double = Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("EvrovanModul_Kundendienst", 10)
			If VG = 12 Then Return True
			Return False
		End Get
	End Property
	''' <summary>
	''' Returns an Adresse whose SuchName carries the "represented by" text. When the plant address
	''' has no tree node, the plant address comes back unchanged with no SuchName. Otherwise the
	''' Positionen object under the equipment node picks the billing address through the procedure.
	''' </summary>
	Public Shared Function VertretenDurchLesen(ByVal AnlageAdrNr As Integer, ByVal AnlageAdrGrp As Byte, ByVal AusstattungsNr As Integer, ByVal RechnungAdrGrp As Byte, ByVal RechnungAdrNr As Integer) As Adresse
		Dim adr As New Adresse
		Dim baumID As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Adresse, AnlageAdrNr)
		If baumID = 0 Then
			adr.Gruppe = AnlageAdrGrp
			adr.Nummer = AnlageAdrNr
			Return adr
		End If
		Dim baumIDAusstattung As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, AusstattungsNr)
		Dim posKopfID As Integer = KDBaumProviderBasis.GetChildObjectID(baumIDAusstattung, KDObjectTyp.Positionen)

		adr = GetRechAdresseFromBaumID(baumID, posKopfID, RechnungAdrGrp, RechnungAdrNr)

		'PositionsID kann auch 0 sein --> ist bei der Kundenanfrage so, da wurde dann nur die Adresse im Baum abgelegt und keine Position
		Dim sVertretenDurch As String = UtilString.NZ(SqlConnector.DLookUp("VertretenDurch", "KD_Positionen_Kopf", "PositionsKopfID=" & posKopfID), "")
		' An empty VertretenDurch on the position header falls back to the VertretenDurch column
		' of the address row. For example, "vertreten durch X" becomes "durch X" after the word is
		' removed and leading spaces are trimmed.
		If sVertretenDurch = "" Then
			Dim sCritW As String = "Gruppe=" & adr.Gruppe & " AND Nummer=" & adr.Nummer
			adr.SuchName = UtilString.NZ(SqlConnector.DLookUp("VertretenDurch", "Adressen", sCritW), "")
			If adr.SuchName.Contains("vertreten") Then adr.SuchName = LTrim(adr.SuchName.Replace("vertreten", ""))
		Else
			adr.SuchName = sVertretenDurch
		End If
		Return adr
	End Function
#End Region

End Class
