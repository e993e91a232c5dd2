Imports System.IO
Imports System.Reflection
Imports Quatero.Projektauftrag.AddInInterface

''' <summary>
''' The position info window that evrovanPositionInfoAnzeige opens for the Access front end. It holds
''' the add-ins (the BaseAnzeigeControl classes in the DLLs of AddInPfad) one below the other in their
''' ReihenfolgePos order; for the order status each add-in is left out, shown minimized or shown with
''' its details, as its display options say, and it loads its data for the position set.
''' </summary>
Public Class frmPosAnzeige
    Inherits Form

    Private ReadOnly pnlAddIns As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}
    Private colAddIns As New List(Of BaseAnzeigeControl)
    Private strAuftragNr As String
    Private strSonstKey As String
    Private intAuftragStatus As Integer

    Public Property AddInPfad As String
    Public Property ProgUser As Integer

    Public Sub New()
        Text = "Positionsinfo"
        Size = New Size(360, 480)
        Controls.Add(pnlAddIns)
    End Sub

    ''' <summary>The add-ins of the folder, one instance of each class.</summary>
    Friend Shared Function AddInsSuchen(ByVal Pfad As String) As List(Of BaseAnzeigeControl)
        Dim AddIns As New List(Of BaseAnzeigeControl)
        If String.IsNullOrEmpty(Pfad) OrElse Not Directory.Exists(Pfad) Then Return AddIns
        For Each Datei As String In Directory.GetFiles(Pfad, "*.dll")
            Try
                For Each Typ As Type In Assembly.LoadFrom(Datei).GetExportedTypes()
                    If Typ.IsSubclassOf(GetType(BaseAnzeigeControl)) AndAlso Not Typ.IsAbstract Then
                        AddIns.Add(CType(Activator.CreateInstance(Typ), BaseAnzeigeControl))
                    End If
                Next
            Catch ex As BadImageFormatException
                ' keine .NET-DLL
            End Try
        Next
        Return AddIns
    End Function

    Public Sub AddInsFürPosAnzeigeLaden()
        pnlAddIns.Controls.Clear()
        colAddIns = AddInsSuchen(AddInPfad).OrderBy(Function(a) a.ReihenfolgePos).ToList()
        For Each AddIn As BaseAnzeigeControl In colAddIns
            AddIn.ProgUser = ProgUser
            pnlAddIns.Controls.Add(AddIn)
        Next
        If strAuftragNr IsNot Nothing Then SetAuftragDaten(strAuftragNr, strSonstKey, intAuftragStatus)
    End Sub

    Public Sub SetAuftragDaten(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal AuftragStatus As Integer)
        strAuftragNr = AuftragNr
        strSonstKey = SonstKey
        intAuftragStatus = AuftragStatus
        For Each AddIn As BaseAnzeigeControl In colAddIns
            AddIn.AuftragStatus = AuftragStatus
            AddIn.Visible = AddIn.AnzeigeImStatus(AuftragStatus)
            AddIn.PlusMinus.Text = If(AddIn.AnzeigeMitDetaildaten(AuftragStatus), "-", "+")
        Next
    End Sub

    Public Sub SetPosition(ByVal LfdZaehler As Integer)
        For Each AddIn As BaseAnzeigeControl In colAddIns
            If AddIn.AnzeigeImStatus(intAuftragStatus) Then AddIn.SetPosition(strAuftragNr, strSonstKey, intAuftragStatus, LfdZaehler)
        Next
    End Sub

End Class
