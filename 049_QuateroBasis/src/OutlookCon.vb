' Wraps a late-bound Outlook automation session to pick a calendar folder, create appointments in
' it, find them again and delete them. The constructor starts Outlook and opens its MAPI
' namespace, and most other methods use that namespace, so callers check IsInstalled or
' CheckOutlook first. A calendar is identified by the folder EntryID and StoreID captured in
' OutlookKalenderWählen. These are kept by the caller through IOutlookConKalender and resolved
' again by GetOutlookFolder before an appointment is added. Appointments are identified by the
' EntryID that OutlookTerminAnlegen returns, and the delete and lookup methods take that ID.
Imports Microsoft.VisualBasic
Imports Quatero.Basis.Datentypen

Public Class OutlookCon

    ''' <summary>
    ''' Late-bound Outlook.Application instance; IsInstalled reports only whether this is Nothing.
    ''' </summary>
    Dim oApp As Object = Nothing
    Dim oNamespace As Object = Nothing

    Public Sub New()
        Try
            ' Versuche Outlook zu starten
            oApp = CreateObject("Outlook.Application")
            oNamespace = oApp.GetNamespace("MAPI")
        Catch oErr As Exception
            ' A failure either creating the application or getting the namespace lands here, so
            ' IsInstalled returns False in both cases.
            oApp = Nothing
        End Try
    End Sub

    Public Function CheckOutlook() As Boolean
        If IsInstalled = True Then
            Return True
        Else
            ' Shows a warning box as a side effect, so this suits interactive checks; IsInstalled
            ' gives the same answer silently.
            MsgBox("Microsoft Outlook ist an Ihrem Arbeitsplatz nicht installiert!", MsgBoxStyle.Exclamation, "!!! Hinweise !!!")
            Return False
        End If
    End Function

    Public Function GetOutlookFolder(ByVal nOutlookConKalender As IOutlookConKalender) As Object
        ' With a StoreID the EntryID is resolved inside that specific store; without one
        ' GetFolderFromID is called with the EntryID alone.
        If Not UtilString.IsStringLeer(nOutlookConKalender.OutlookKalenderOrdner_StoreID) Then
            Return oNamespace.GetFolderFromID(nOutlookConKalender.OutlookKalenderOrdner, nOutlookConKalender.OutlookKalenderOrdner_StoreID)
        Else
            Return oNamespace.GetFolderFromID(nOutlookConKalender.OutlookKalenderOrdner)
        End If
    End Function

    Public Function OutlookTerminAnlegen(ByVal nOutlookConTermin As OutlookConTermin, ByVal nOutlookConKalender As IOutlookConKalender) As String
        Dim oOutlookCalenderFolder As Object = GetOutlookFolder(nOutlookConKalender)
        ' Items.Add on a calendar folder creates a new item of the folder's default type; it only
        ' gets a usable EntryID once it is saved.
        Dim oTermin As Object = oOutlookCalenderFolder.Items.Add

        oTermin.Start = nOutlookConTermin.Start
        ' Outlook takes Duration in minutes and derives the end time from Start plus Duration.
        oTermin.Duration = nOutlookConTermin.Duration
        oTermin.ReminderSet = nOutlookConTermin.ReminderSet
        oTermin.AllDayEvent = nOutlookConTermin.AllDayEvent
        oTermin.Subject = nOutlookConTermin.Subject
        oTermin.Body = nOutlookConTermin.Body
        oTermin.Location = nOutlookConTermin.Location
        oTermin.Categories = nOutlookConTermin.Categories
        oTermin.Save()

        ' This EntryID is the key callers keep to find or delete the appointment later.
        Return oTermin.EntryID
    End Function

    Public Class OutlookConTermin
        Public Property Start As DateTime
        Public Property Duration As Double
        Public Property ReminderSet As Boolean
        Public Property AllDayEvent As Boolean
        Public Property Subject As String
        Public Property Body As String
        Public Property Location As String
        Public Property Categories As String
    End Class

    Public Function OutlookKalenderWählen() As OutlookConKalender
        Dim oOutlookConKalender As New OutlookConKalender
        ' Opens Outlook's folder picker dialog; cancelling gives Nothing, which is passed on to
        ' the caller.
        Dim oFolder As Object = oNamespace.pickfolder
        If oFolder Is Nothing Then
            Return Nothing
        End If

        If oFolder.DefaultItemType = 1 Then ' Kalender
            ' EntryID and StoreID together let GetOutlookFolder reopen exactly this folder later.
            oOutlookConKalender.OutlookKalenderOrdner = oFolder.EntryID
            oOutlookConKalender.OutlookKalenderOrdner_StoreID = oFolder.StoreID
            Return oOutlookConKalender
        Else
            MsgBox("Sie haben keinen Kalender ausgewählt, in dem Termine gespeichert werden können.", MsgBoxStyle.Exclamation, "Hinweis")
            Return Nothing
        End If
    End Function

    Public Function OutlookTerminLöschen(ByVal OutlookTerminID As String) As Boolean
        Dim Termin As Object
        Try
            ' Termin holen
            Termin = oNamespace.GetItemFromID(OutlookTerminID)
            If Not Termin Is Nothing Then
                Termin.Delete
            Else
                Return False
            End If
        Catch oErr As Exception
            ' Termin existiert nicht mehr
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Looks the appointment up by EntryID across the whole session rather than inside the given
    ''' folder.
    ''' </summary>
    Public Function CheckOutlookTerminExists(ByVal OutlookTerminID As String, ByVal OutlookFolder As Object) As Boolean
        Dim Termin As Object
        Try
            ' Termin holen
            Termin = oNamespace.GetItemFromID(OutlookTerminID)
            If Termin Is Nothing Then
                Return False
            End If
        Catch oErr As Exception
            ' Termin existiert nicht mehr
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The subject is cut to this many characters before it is compared in the Restrict filter.
    ''' </summary>
    Public Const TERMIN_SUBJECT_MAX_LENGTH As Integer = 253
    Public Function CheckOutlookTerminExists(ByVal TerminStart As DateTime, ByVal TerminSubject As String, ByVal OutlookFolder As Object, ByRef OutlookTerminID As String) As Boolean
        Dim oFolderItems As Object = OutlookFolder.Items
        ' Start is formatted with the current culture's short date and short time, so seconds are
        ' dropped and the filter works to the minute.
        Dim cStart As String = TerminStart.ToShortDateString & " " & TerminStart.ToShortTimeString

        ' Both bounds use the same string, so only items starting in exactly that minute and
        ' having the same truncated subject remain.
        oFolderItems = oFolderItems.Restrict("[Start] >= '" & cStart & "' And [Start] <= '" & cStart & "' And [Subject]='" & UtilString.NZLeft(TerminSubject, TERMIN_SUBJECT_MAX_LENGTH) & "'")

        If oFolderItems.Count > 0 Then
            ' Outlook collections are 1-based; when several items match, the first one's EntryID
            ' is returned, and OutlookTerminID is left unchanged when none match.
            OutlookTerminID = oFolderItems.Item(1).EntryID
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Storage contract for a chosen calendar, so any caller object holding these two strings can
    ''' be passed to GetOutlookFolder and OutlookTerminAnlegen.
    ''' </summary>
    Public Interface IOutlookConKalender
        Property OutlookKalenderOrdner As String
        Property OutlookKalenderOrdner_StoreID As String
    End Interface

    Public Class OutlookConKalender
        Implements IOutlookConKalender

        Public Property OutlookKalenderOrdner As String Implements IOutlookConKalender.OutlookKalenderOrdner
        Public Property OutlookKalenderOrdner_StoreID As String Implements IOutlookConKalender.OutlookKalenderOrdner_StoreID
    End Class

    Public ReadOnly Property IsInstalled As Boolean
        Get
            If oApp Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

End Class
