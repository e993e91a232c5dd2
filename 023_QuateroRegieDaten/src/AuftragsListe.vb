' Fetches the job list for the cart's account from SQL Server, and checks the device and fitter
' numbers on single job rows. GetAuftragsListe reads the server number, customer number,
' credentials and worker numbers from the outer EvrovanWarenKorb held in clsEvrovanWarenKorb, so
' that field must be set first. Without a callback it fills a DataTable and reads the @rc and
' @FehlerTxt outputs. With a callback it only starts the reader and returns Nothing, leaving the
' results to the callback. AnzahlWebAufträge counts matching rows in a view, using
' FilterFürAuftragsliste narrowed to the current ProgID.
#Region "using"
Imports System.Data.SqlClient

Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Forms.EvrovanMsgBox
Imports Quatero.Basis.ProgLog
Imports Quatero.Adressen.Allgemein
Imports System.Security.Cryptography
Imports Quatero.WebService.TelbeNia
Imports Quatero.Basis.Datentypen

#End Region

Partial Public Class EvrovanWarenKorb

    Partial Public Class AuftragsListe
#Region "Properties"

        Public Property AuftragsGUID As String
        Public Property AnlageDatum As Date
        Public Property VorgangsNr As String
        Public Property Bezeichnung As String
        Public Property LetzteAenderung As Date
        Public Property StatusFld As Integer
        Public Property xmlGUID As String

        ''' <summary>
        ''' When False, EingeleseneAufträgeMarkieren returns False for every status.
        ''' </summary>
        Public Property AufträgeBeimEinlesenMarkiert As Boolean

        Public Property Name As String
        Public Property Straße As String


        Public Property Ort As String
        Public Property Telefon As String
        Public Property Handy As String


        ''' <summary>
        ''' Supplies every stored-procedure argument except status, type and WaitChange. If it is
        ''' Nothing, GetAuftragsListe fails inside its Try and returns Nothing.
        ''' </summary>
        Public clsEvrovanWarenKorb As EvrovanWarenKorb
        ''' <summary>
        ''' Set by AuftragListeMitarbeiterPlausi to the fitter number found for the last checked
        ''' row's device. It is 0 when the lookup found none.
        ''' </summary>
        Dim m_MitarbeiterNummer As Integer

        ''' <summary>
        ''' Return code of the last synchronous list call, where 0 means success. An exception
        ''' leaves the previous value in place.
        ''' </summary>
        Dim m_rc As Int64
        Dim m_FehlerTxt As String

        Private m_AuftragsListeCallBack As del_grdWarenkorbSetzen_Async


        Public Property StatusTyp As NotebookAbgleich.StatusTyp
        Public Property GeräteTyp As NotebookAbgleich.AuftragsTyp
        Public Property WaitChange As Boolean


        Public ReadOnly Property rc As Int64
            Get
                Return m_rc
            End Get
        End Property

        Public ReadOnly Property FehlerTxt As String
            Get
                Return m_FehlerTxt
            End Get
        End Property


        ''' <summary>
        ''' SQL condition fragment. AnzahlWebAufträge appends " AND ProgID=..." to it, so it has to
        ''' be a complete condition on its own.
        ''' </summary>
        Public Property FilterFürAuftragsliste As String

#End Region

#Region "Methods"


        Public ReadOnly Property AnzahlWebAufträge As Integer
            Get
                Dim Anzahl As Integer = 0
                ' For example, a filter "StatusFld=1" becomes "StatusFld=1 AND ProgID='<id>'",
                ' where the id comes from GetProgId.
                Dim Filt As String = FilterFürAuftragsliste + " AND ProgID='" + AllgemeineFunktionen.GetProgId() + "'"

                Anzahl = RegieAuftrag.SqlConnector.DCount("VorgangsNr", "Regie_EvrovanWaren_AuftragsListe_View", Filt)

                Return Anzahl


            End Get
        End Property


        '###############################################################################
        '## Private Function GetAuftragsListe As DataTable
        '################################################################################
        Private Function GetAuftragsListe(Optional ByVal AuftragListeCallback As AsyncCallback = Nothing) As DataTable
            ' Stays Nothing after an asynchronous start, a nonzero return code or any exception.
            Dim dtListe As DataTable

            Try
                Dim cmd As New SqlCommand

                If AuftragListeCallback IsNot Nothing Then WaitChange = True

                ' AddWithValue takes the InputOutput parameter's size from this value, so the 120
                ' spaces leave room for an error text of up to 120 characters.
                m_FehlerTxt = Space(120)

                If WaitChange Then
                    cmd.Connection = RegieAuftrag.SqlConnector.GetSqlConNeu()
                Else
                    cmd.Connection = RegieAuftrag.SqlConnector.GetSqlCon()
                End If

                ' This changes the shared EvrovanWarenKorb object. The office value -1 is sent as
                ' 0 from now on.
                If clsEvrovanWarenKorb.FuerMitarbeiterNrFld = -1 Then clsEvrovanWarenKorb.FuerMitarbeiterNrFld = 0

                ' 180 seconds for the synchronous call. The asynchronous branch raises it to 18000
                ' seconds.
                cmd.CommandTimeout = 180
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "NotebookAbgleich_AuftragsListe"

                cmd.Parameters.AddWithValue("@Evrovan_ServerNr", clsEvrovanWarenKorb.Evrovan_ServerNr)
                cmd.Parameters.AddWithValue("@MDEVersion", App.Globals.ProgrammVersion)
                cmd.Parameters.AddWithValue("@Evrovan_Kdnr", clsEvrovanWarenKorb.Evrovan_KdNr)
                cmd.Parameters.AddWithValue("@MitarbeiterNr", clsEvrovanWarenKorb.MitarbeiterNrFld)
                cmd.Parameters.AddWithValue("@Benutzer", clsEvrovanWarenKorb.Benutzer)
                cmd.Parameters.AddWithValue("@Passwort", clsEvrovanWarenKorb.Passwort)
                cmd.Parameters.AddWithValue("@FuerMitarbeiterNr", clsEvrovanWarenKorb.FuerMitarbeiterNrFld)
                cmd.Parameters.AddWithValue("@Status", StatusTyp)
                cmd.Parameters.AddWithValue("@Typ", GeräteTyp)

                If WaitChange Then
                    Debug.Print("WaitChange True")
                    cmd.Parameters.AddWithValue("@WaitChange", 1)
                Else
                    Debug.Print("WaitChange False")
                    cmd.Parameters.AddWithValue("@WaitChange", 0)
                End If

                ' The current m_rc is also sent as input, because the direction is InputOutput.
                cmd.Parameters.AddWithValue("@rc", m_rc)
                cmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
                cmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                cmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

                If AuftragListeCallback IsNot Nothing Then
                    dtListe = Nothing
                    cmd.CommandTimeout = 18000
                    ' The command is passed as the async state, so the callback can take it from
                    ' AsyncState and call EndExecuteReader. The @rc and @FehlerTxt outputs are not
                    ' read in this branch.
                    cmd.BeginExecuteReader(AuftragListeCallback, cmd)
                Else
                    dtListe = RegieAuftrag.SqlConnector.GetData(cmd)

                    ' Output values are read only after GetData has run. NZ turns a DBNull into a
                    ' plain value.
                    m_rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
                    m_FehlerTxt = UtilString.NZ(cmd.Parameters("@FehlerTxt").Value)

                    If m_rc = 0 Then
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "Auftragsliste abgerufen", ProgLog.Wichtigkeit.unkritisch)
                    Else
                        Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureCritical, "Auftragsliste - Fehler bei der Verbindung")
                        dtListe = Nothing
                    End If
                End If

            Catch ex As Exception
                ' Failures are swallowed without a message, so callers see only a Nothing result.
                dtListe = Nothing
            End Try

            Return dtListe

        End Function

        ''' <summary>
        ''' True only when marking on import is enabled and the row's status is AngelegtVorOrt.
        ''' </summary>
        Private Function EingeleseneAufträgeMarkieren(Status As NotebookAbgleich.StatusTyp) As Boolean
            If Not AufträgeBeimEinlesenMarkiert Then Return False

            Return (Status = NotebookAbgleich.StatusTyp.AngelegtVorOrt)

        End Function


        '###########################################################################
        '## Private Function AuftragListeMitarbeiterPlausi 
        '###########################################################################

        Private Function AuftragListeMitarbeiterPlausi(r As DataRow, Optional ByVal FürHistorie As Boolean = False) As Boolean

            If Not FürHistorie Then
                If UtilInt.NZ(r("FuerMitarbeiterNr")) < 2 Then
                    Show("WEBSERVICE: Es wurde keine gültige Gereätenummer: " + CStr(UtilInt.NZ(r("FuerMitarbeiterNr"))) + " übermittelt, Vorgang: " + UtilString.NZ(r("VorgangsNr")) + " kann nicht angezeigt werden", EvrovanMsgBoxStyle.ButtonOKOnly)
                    Return False
                End If

                Dim clsMon As Monteure
                clsMon = New Monteure

                ' The device number from the row is mapped to a fitter number, with 0 as the
                ' fallback.
                m_MitarbeiterNummer = UtilInt.NZ(clsMon.GetMonteurNummerFromGerät(UtilInt.NZ(r("FuerMitarbeiterNr"))), 0) 'Monteur

                If (m_MitarbeiterNummer = 0) Then

                    Show("WEBSERVICE: Ungültige Monteurnummer:" + CStr(m_MitarbeiterNummer) + " bei Gereätenummer: " + CStr(UtilInt.NZ(r("FuerMitarbeiterNr"))) + ". Bitte laden Sie zuerst die Gerätekonfiguration", EvrovanMsgBoxStyle.ButtonOKOnly)
                    Return True
                End If

                ' The fitter number must be set on clsMon before GetMonteurName is called.
                clsMon.MonteurNummer = m_MitarbeiterNummer

                Dim MonteurName As String
                MonteurName = UtilString.NZ(clsMon.GetMonteurName())

                If (UtilString.IsStringLeer(MonteurName)) Then
                End If

            End If

            Return True

        End Function

#End Region


    End Class


End Class
