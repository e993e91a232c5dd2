' Written for a gap: the windows of the position editing program (namespaces
' Quatero.Projektauftrag.PosBearbeitung and Quatero.ProjektRegieauftrag.WPF) stand in no file of the
' first commit. In their plainest working form, built in code: only what AccessAufrufe calls, on
' the order classes of 022.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports Quatero.Basis.Datenbank
Imports Quatero.Projektauftrag.Datenzugriff

Namespace Global.Quatero.Projektauftrag.PosBearbeitung

    Public Module Fenster

        ''' <summary>
        ''' Puts Inhalt above an OK and a cancel button into W; OK closes W with DialogResult True, or
        ''' runs the command OkBefehl of W's DataContext when given.
        ''' </summary>
        Public Sub Aufbauen(ByVal W As Window, ByVal Titel As String, ByVal Inhalt As UIElement, Optional ByVal OkBefehl As String = Nothing)
            Dim dp As New DockPanel With {.Margin = New Thickness(8)}
            Dim leiste As New StackPanel With {.Orientation = Orientation.Horizontal, .HorizontalAlignment = HorizontalAlignment.Right}
            Dim ok As New Button With {.Content = "OK", .IsDefault = True, .Width = 90, .Margin = New Thickness(4)}
            If OkBefehl Is Nothing Then
                AddHandler ok.Click, Sub() W.DialogResult = True
            Else
                ok.SetBinding(Button.CommandProperty, New Binding(OkBefehl))
            End If
            leiste.Children.Add(ok)
            leiste.Children.Add(New Button With {.Content = "Abbrechen", .IsCancel = True, .Width = 90, .Margin = New Thickness(4)})
            DockPanel.SetDock(leiste, Dock.Bottom)
            dp.Children.Add(leiste)
            dp.Children.Add(Inhalt)
            W.Title = Titel
            W.Content = dp
            W.SizeToContent = SizeToContent.WidthAndHeight
            W.WindowStartupLocation = WindowStartupLocation.CenterScreen
        End Sub

        ''' <summary>
        ''' A grid of positions with the named columns; those in Bearbeitbar can be edited.
        ''' </summary>
        Friend Function Raster(ByVal Spalten() As String, Optional ByVal Bearbeitbar() As String = Nothing) As DataGrid
            Dim g As New DataGrid With {.AutoGenerateColumns = False, .SelectionMode = DataGridSelectionMode.Single, .MaxHeight = 600, .CanUserAddRows = False}
            For Each s In Spalten
                g.Columns.Add(New DataGridTextColumn With {.Header = s, .Binding = New Binding(s),
                              .IsReadOnly = Bearbeitbar Is Nothing OrElse Array.IndexOf(Bearbeitbar, s) < 0})
            Next
            Return g
        End Function

        ''' <summary>
        ''' The order's positions of status and key in a grid whose columns Bearbeitbar are edited in
        ''' place; OK saves the order.
        ''' </summary>
        Friend Function PositionenBearbeiten(ByVal W As Window, ByVal Titel As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal Bearbeitbar() As String) As clsAuftragPosition
            Dim objAuftrag As New clsProjektauftrag
            objAuftrag.Connection = SqlConnect.GetSqlCon
            objAuftrag.SetAuftragDaten(AuftragNr, AuftragStatus, SonstKey)
            Dim g = Raster({"LfdNummer", "OZFormatiert", "Kurz1", "Menge", "Einheit", "EP", "Multi", "ZuschlagGruppe", "GP"}, Bearbeitbar)
            g.ItemsSource = objAuftrag.PositionenZuStatus(CType(AuftragStatus, evrovanProjektauftrag.TypAuftragStatus), SonstKey, False)
            Aufbauen(W, Titel & " " & AuftragNr, g)
            If W.ShowDialog() = True Then
                objAuftrag.SaveChanges()
                Return TryCast(g.SelectedItem, clsAuftragPosition)
            End If
            Return Nothing
        End Function

    End Module

    ''' <summary>
    ''' Short list of positions (running number, OZ, quantity, unit, marker, text) of the
    ''' collection set as DataContext.
    ''' </summary>
    Public Class PositionenKurzAnzeige
        Inherits UserControl

        Public Sub New()
            Dim g = Raster({"LfdNummer", "OZFormatiert", "Menge", "Einheit", "KennungString", "Kurz1"})
            g.SetBinding(ItemsControl.ItemsSourceProperty, New Binding())
            Content = g
        End Sub

    End Class

    ''' <summary>
    ''' Lets the user pick one position of an order.
    ''' </summary>
    Public Class frmPositionenAusAuftrag
        Inherits Window

        ''' <summary>
        ''' Lists the positions of AuftragNr/AuftragStatus/SonstKey (only those of article HKZ and
        ''' BestellNr when given, at most MaxAnzahl when above 0) with LfdNummer preselected; OK
        ''' hands the chosen position's keys back, cancel leaves them as they are.
        ''' </summary>
        Public Shared Sub ShowPositionen(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String,
                                         ByVal LfdNummer As String, ByVal HKZ As String, ByVal BestellNr As String, ByVal MehrereAngeboteMöglich As Boolean,
                                         ByRef Gewählt_AuftragNr As String, ByRef Gewählt_AuftragStatus As Integer, ByRef Gewählt_SonstKey As String,
                                         ByRef Gewählt_LfdNummer As String, ByVal MaxAnzahl As Integer, ByVal Besitzer As Window)
            Dim dt As DataTable = SqlConnect.OpenDataset(evrovanProjektauftrag.AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich)).Tables(0)
            Dim rows = dt.AsEnumerable.Where(Function(r) (HKZ = "" OrElse r("HKZ").ToString = HKZ) AndAlso (BestellNr = "" OrElse r("BestellNummer").ToString = BestellNr))
            If MaxAnzahl > 0 Then rows = rows.Take(MaxAnzahl)
            Dim g = Raster({"LfdNummer", "Kurz1", "MENGE", "EINHEIT", "EP", "HKZ", "BestellNummer"})
            g.ItemsSource = If(rows.Any, rows.CopyToDataTable, dt.Clone).DefaultView
            For Each v As DataRowView In g.ItemsSource
                If v("LfdNummer").ToString = LfdNummer Then g.SelectedItem = v
            Next
            Dim w As New frmPositionenAusAuftrag With {.Owner = Besitzer}
            Aufbauen(w, "Positionen aus Auftrag " & AuftragNr, g)
            If w.ShowDialog() = True AndAlso g.SelectedItem IsNot Nothing Then
                Gewählt_AuftragNr = AuftragNr
                Gewählt_AuftragStatus = AuftragStatus
                Gewählt_SonstKey = SonstKey
                Gewählt_LfdNummer = CType(g.SelectedItem, DataRowView)("LfdNummer").ToString
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Picks the orders whose prices the order AuftragNr takes over; kept per workstation
    ''' (ProgID) in TmpAuftraege_Preisuebernahme.
    ''' </summary>
    Public Class frmAuftraegePreisuebernahmeOptionen
        Inherits Window

        Public Shared Sub ShowOptionen(ByVal ProgID As String, ByVal AuftragNr As String)
            Dim con = SqlConnect.GetSqlCon
            Dim cmd As New SqlClient.SqlCommand("SELECT A.AuftragNr, A.LVBEZ, CAST(CASE WHEN T.QuellAuftragNr IS NULL THEN 0 ELSE 1 END AS BIT) AS Gewaehlt" &
                " FROM Auftrag AS A LEFT JOIN TmpAuftraege_Preisuebernahme AS T ON T.ProgID = @ProgID AND T.AuftragNr = @AuftragNr AND T.QuellAuftragNr = A.AuftragNr" &
                " WHERE A.AuftragNr <> @AuftragNr ORDER BY A.AuftragNr", con)
            cmd.Parameters.AddWithValue("@ProgID", ProgID)
            cmd.Parameters.AddWithValue("@AuftragNr", AuftragNr)
            Dim dt As New DataTable
            Call New SqlClient.SqlDataAdapter(cmd).Fill(dt)
            Dim g = Raster({"AuftragNr", "LVBEZ"})
            g.Columns.Insert(0, New DataGridCheckBoxColumn With {.Header = "Übernehmen", .Binding = New Binding("Gewaehlt")})
            g.ItemsSource = dt.DefaultView
            Dim w As New frmAuftraegePreisuebernahmeOptionen
            Aufbauen(w, "Aufträge für die Preisübernahme in " & AuftragNr, g)
            If w.ShowDialog() <> True Then Return
            cmd.CommandText = "DELETE FROM TmpAuftraege_Preisuebernahme WHERE ProgID = @ProgID AND AuftragNr = @AuftragNr"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "INSERT INTO TmpAuftraege_Preisuebernahme (ProgID, AuftragNr, QuellAuftragNr) VALUES (@ProgID, @AuftragNr, @Quelle)"
            Dim p = cmd.Parameters.Add("@Quelle", SqlDbType.VarChar)
            For Each r As DataRow In dt.Select("Gewaehlt = True")
                p.Value = r("AuftragNr")
                cmd.ExecuteNonQuery()
            Next
        End Sub

    End Class

    ''' <summary>
    ''' The order's screen data, with the model of its heating label.
    ''' </summary>
    Public Class clsUiProjektauftrag
        Inherits clsProjektauftrag

        Private objHeatinglabelModel As clsHeatinglabelModel

        Public ReadOnly Property HeatinglabelModel As clsHeatinglabelModel
            Get
                If objHeatinglabelModel Is Nothing Then objHeatinglabelModel = New clsHeatinglabelModel(Me)
                Return objHeatinglabelModel
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The heating label data of an order (Heatinglabel) for its window; OK saves them.
    ''' </summary>
    Public Class clsHeatinglabelModel

        Public Property ParentForm As Window
        Public ReadOnly Property Projektauftrag As clsProjektauftrag
        Public ReadOnly Property CmdOK As New Quatero.Basis.WPF.UiDelegateCommand(Sub()
                                                                                     Projektauftrag.SaveChangesHeatinglabel()
                                                                                     ParentForm.DialogResult = True
                                                                                 End Sub)

        Public ReadOnly Property Heatinglabel As clsAuftrag_HeatinglabelEntity
            Get
                Return Projektauftrag.Heatinglabel
            End Get
        End Property

        Public Sub New(ByVal P As clsProjektauftrag)
            Projektauftrag = P
        End Sub

    End Class

    ''' <summary>
    ''' The heating label fields of the order (DataContext: clsHeatinglabelModel).
    ''' </summary>
    Public Class frmAuftragGrunddatenHeadinglabel
        Inherits Window

        Public Sub New()
            Dim g As New Grid
            g.ColumnDefinitions.Add(New ColumnDefinition With {.Width = GridLength.Auto})
            g.ColumnDefinitions.Add(New ColumnDefinition With {.Width = New GridLength(240)})
            For Each f In {"Anlagenfunktion", "Anlagentyp", "Einbausituation", "Lastprofil", "LieferantVerbundanlage", "Solarverwendung"}
                g.RowDefinitions.Add(New RowDefinition)
                Dim l As New Label With {.Content = f}
                Dim t As New TextBox With {.Margin = New Thickness(2)}
                t.SetBinding(TextBox.TextProperty, New Binding("Heatinglabel." & f))
                Grid.SetRow(l, g.RowDefinitions.Count - 1)
                Grid.SetRow(t, g.RowDefinitions.Count - 1)
                Grid.SetColumn(t, 1)
                g.Children.Add(l)
                g.Children.Add(t)
            Next
            Aufbauen(Me, "Heatinglabel", g, "CmdOK")
        End Sub

    End Class

    ''' <summary>
    ''' Input of a position's markers (letters of clsPositionsKennungen); only allowed letters are
    ''' taken.
    ''' </summary>
    Public Class clsPositionKennungEingabeModel
        Implements ComponentModel.INotifyPropertyChanged

        Private ReadOnly objKennungen As evrovanProjektauftrag.clsPositionsKennungen
        Private strKennung As String

        Public Property ParentForm As Window
        Public ReadOnly Property MaxLaenge As Integer
        Public ReadOnly Property NurAnzeige As Boolean

        Public ReadOnly Property ListeMoeglicheKennungen
            Get
                Return objKennungen.ListeMoeglicheKennungen
            End Get
        End Property

        ''' <summary>
        ''' A new value keeps the current markers and adds each allowed new letter in its place.
        ''' </summary>
        Public Property KennungString As String
            Get
                Return strKennung
            End Get
            Set(ByVal value As String)
                Dim strNeu As String = ""
                For Each c As Char In value
                    objKennungen.AktPositionsKennung = strNeu
                    If objKennungen.ValidChar(c) Then strNeu = objKennungen.KorrektKennungStringForInsert(strNeu, c)
                Next
                strKennung = strNeu
                objKennungen.AktPositionsKennung = strNeu
                RaiseEvent PropertyChanged(Me, New ComponentModel.PropertyChangedEventArgs("KennungString"))
            End Set
        End Property

        Public Event PropertyChanged As ComponentModel.PropertyChangedEventHandler Implements ComponentModel.INotifyPropertyChanged.PropertyChanged

        Public Sub New(ByVal AktKennung As String, ByVal GAEBBieter As Boolean, ByVal MaxLaenge As Integer, ByVal NurAnzeige As Boolean)
            objKennungen = New evrovanProjektauftrag.clsPositionsKennungen(GAEBBieter)
            objKennungen.AktPositionsKennung = AktKennung
            strKennung = AktKennung
            Me.MaxLaenge = MaxLaenge
            Me.NurAnzeige = NurAnzeige
        End Sub

    End Class

    ''' <summary>
    ''' The window of clsPositionKennungEingabeModel: the markers and the list of possible ones.
    ''' </summary>
    Public Class frmPositionKennungEingabe
        Inherits Window

        Public Sub New()
            Dim sp As New StackPanel
            Dim t As New TextBox With {.Margin = New Thickness(2), .CharacterCasing = CharacterCasing.Upper}
            t.SetBinding(TextBox.TextProperty, New Binding("KennungString") With {.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged})
            t.SetBinding(TextBox.IsReadOnlyProperty, New Binding("NurAnzeige"))
            Dim l As New ListBox With {.DisplayMemberPath = "DropDownText", .MaxHeight = 300}
            l.SetBinding(ItemsControl.ItemsSourceProperty, New Binding("ListeMoeglicheKennungen"))
            sp.Children.Add(t)
            sp.Children.Add(l)
            Aufbauen(Me, "Positionskennung", sp)
        End Sub

    End Class

    ''' <summary>
    ''' A position on screen in the batch editing.
    ''' </summary>
    Public Class clsUiBasePosition
    End Class

    ''' <summary>
    ''' Batch editing of an order's positions: the columns that the chosen kinds change are edited
    ''' in the list; OK saves the order.
    ''' </summary>
    Public Class frmPosStapelBearbeiten
        Inherits Window

        Public Shared Sub ShowPosWahl(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String,
                                      ByVal Art As clsStapelBearbeitungOptionen.TypStapelBearbeitungsArt, ByVal GAEBBieter As Boolean, ByRef AktPosition As clsAuftragPosition)
            Dim lst As New List(Of String)
            If (Art And clsStapelBearbeitungOptionen.TypStapelBearbeitungsArt.Zuschlaggruppe) <> 0 Then lst.Add("ZuschlagGruppe")
            If (Art And clsStapelBearbeitungOptionen.TypStapelBearbeitungsArt.Multi) <> 0 Then lst.Add("Multi")
            If (Art And clsStapelBearbeitungOptionen.TypStapelBearbeitungsArt.Preispflege) <> 0 Then lst.Add("EP")
            If (Art And clsStapelBearbeitungOptionen.TypStapelBearbeitungsArt.Textpflege) <> 0 Then lst.Add("Kurz1")
            Dim objPos = PositionenBearbeiten(New frmPosStapelBearbeiten, "Positionen bearbeiten", AuftragNr, AuftragStatus, SonstKey, lst.ToArray)
            If objPos IsNot Nothing Then AktPosition = objPos
        End Sub

    End Class

    ''' <summary>
    ''' The position editing of an order (its order confirmation).
    ''' </summary>
    Public Class MainWindow
        Inherits Window

        Private ReadOnly strAuftragNr As String

        Public Sub New(ByVal AuftragNr As String)
            strAuftragNr = AuftragNr
        End Sub

        Public Shadows Sub Show()
            PositionenBearbeiten(Me, "Auftragsbearbeitung", strAuftragNr, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "",
                                 {"Kurz1", "Menge", "Einheit", "EP", "Multi", "ZuschlagGruppe"})
        End Sub

    End Class

End Namespace

Namespace Global.Quatero.ProjektRegieauftrag.WPF

    ''' <summary>
    ''' The OZ mask of a project or small order.
    ''' </summary>
    Public Class OZEinstellenModel

        Private ReadOnly objVorgang As Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang

        Public Property OZMaske As String
            Get
                Return objVorgang.OZMaske
            End Get
            Set(ByVal value As String)
                objVorgang.OZMaske = value
            End Set
        End Property

        Public Sub New(ByVal Vorgang As Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang)
            objVorgang = Vorgang
        End Sub

    End Class

    ''' <summary>
    ''' The window of OZEinstellenModel.
    ''' </summary>
    Public Class frmOZEinstellen
        Inherits Window

        Public Sub New()
            Dim t As New TextBox With {.MinWidth = 200, .Margin = New Thickness(2)}
            t.SetBinding(TextBox.TextProperty, New Binding("OZMaske"))
            Quatero.Projektauftrag.PosBearbeitung.Fenster.Aufbauen(Me, "OZ-Maske", t)
        End Sub

    End Class

End Namespace
