' Builds an options panel for a display add-in once a parent add-in is assigned. It reads order
' statuses up to 80 and asks the parent which ones to offer. For each offered status it adds a
' right-aligned label and shows an existing combo box with three display modes, all in one column.
' Each combo box is tagged with the parent's option key plus the status number, and the handlers
' use that tag to read and write the parent's local or global settings. A text field edits the
' parent's sort position.
Imports Quatero.Projektauftrag.AddInInterface
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls

Public Class evrovanBaseABAnzeigeAddInOptions

    ''' <summary>
    ''' First holds the new labels for alignment, then is replaced by the combo boxes that every
    ''' handler iterates.
    ''' </summary>
    Private objColControls As Collection
    Private objParentAddIn As BaseAnzeigeControl

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Public Property ParentAddIn As BaseAnzeigeControl
        Get
            Return objParentAddIn
        End Get
        Set(ByVal value As BaseAnzeigeControl)
            Dim rs As DataSet = SqlConnect.OpenDataset("SELECT * FROM Auftrag_Status WHERE StatusNr <= 80")
            Dim anzeigeName As String = ""
            Dim comboBox As ComboBox
            Dim p As evrovanLabel
            Dim top As Integer = IndexReihenfolge.Bottom + 3
            Dim maxAnzeigeName As Integer = 0
            Dim i As Integer = 0

            ' Only the first assignment builds the layout and stores the parent; later assignments
            ' change nothing except running the query above.
            If objColControls Is Nothing Then


                SuspendLayout()
                objColControls = New Collection
                objParentAddIn = value

                For Each Rec As DataRow In rs.Tables(0).Rows
                    anzeigeName = ""
                    ' The parent may fill anzeigeName with its own caption; if it stays empty, the
                    ' status text is used instead.
                    If (objParentAddIn.AnsichtOptionFürStatusAnzeigen(Rec("StatusNr"), anzeigeName)) Then
                        If anzeigeName = "" Then
                            anzeigeName = Rec("StatusText")
                        End If

                        p = New evrovanLabel
                        ' The name "L" plus option key plus status number equals the combo box
                        ' Tag, so the combo box can later find this label by that key.
                        p.Name = "L" & objParentAddIn.GetOptionPK() & Rec("StatusNr")
                        p.Text = anzeigeName
                        p.Top = top
                        p.TextAlign = System.Drawing.ContentAlignment.TopRight
                        p.Left = 10
                        p.Visible = True
                        p.AutoSize = True
                        Me.Controls.Add(p)
                        objColControls.Add(p)
                        ' Tracks the widest label plus a 10 px margin.
                        If maxAnzeigeName < p.Width + 10 Then
                            maxAnzeigeName = p.Width + 10
                        End If
                        top = top + p.Height + 10
                    End If
                Next

                maxAnzeigeName = maxAnzeigeName + 3

                ' Right-aligns the labels on one edge, e.g. maxAnzeigeName 113 and width 60 give
                ' Left 53.
                For Each p In objColControls
                    p.Left = maxAnzeigeName - p.Width
                Next

                LIndexReihenfolge.Left = maxAnzeigeName - LIndexReihenfolge.Width


                ' The parent's extended options go below the last label and may widen the panel.
                If Not objParentAddIn.ErweiterteOptionenControl() Is Nothing Then
                    objParentAddIn.ErweiterteOptionenControl.Top = top
                    objParentAddIn.ErweiterteOptionenControl.Left = 0
                    If (objParentAddIn.ErweiterteOptionenControl.Width > Me.Width) Then
                        Me.Width = objParentAddIn.ErweiterteOptionenControl.Width
                    End If
                    Me.Controls.Add(objParentAddIn.ErweiterteOptionenControl)
                    top = objParentAddIn.ErweiterteOptionenControl.Bottom + 10
                End If

                cmdAlsGlobal.Top = top
                cmdVonGlobal.Top = top


                ' The combo boxes start 3 px past the label column's edge.
                maxAnzeigeName = maxAnzeigeName + 3

                objColControls = New Collection

                For Each Rec As DataRow In rs.Tables(0).Rows
                    ' Repeats the same filter as the first pass, so each combo box matches a label
                    ' created above.
                    If (objParentAddIn.AnsichtOptionFürStatusAnzeigen(Rec("StatusNr"), anzeigeName)) Then
                        ' The combo box must already exist, named "CB" plus the status number
                        ' divided by 10, e.g. status 30 looks up "CB3".
                        comboBox = Me.Controls.Item("CB" & Rec("StatusNr") / 10)
                        comboBox.Visible = True


                        comboBox.DataSource = Me.GetAnzeigeModi()

                        comboBox.Left = maxAnzeigeName
                        comboBox.Tag = objParentAddIn.GetOptionPK() & Rec("StatusNr")
                        comboBox.Top = Me.Controls.Item("L" & (comboBox.Tag)).Top

                        Dim tt As Int16
                        ' Val turns the stored local value into a number; empty or non-numeric
                        ' text gives 0, the "Maximierte Anzeige" row.
                        tt = Val(objParentAddIn.GetAnsichtOptionenLokal(comboBox.Tag))
                        comboBox.SelectedValue = tt
                        AddHandler comboBox.SelectionChangeCommitted, AddressOf ComboBox_SelectionChangeCommitted

                        objColControls.Add(comboBox)
                        i = i + 1
                    End If
                Next

                IndexReihenfolge.Left = maxAnzeigeName
                IndexReihenfolge.Text = objParentAddIn.ReihenfolgePos

                Me.Height = cmdAlsGlobal.Bottom + 10

                ' Widens the panel so every visible control ends at least 10 px inside it.
                For Each c As Control In Me.Controls
                    If c.Visible Then
                        If c.Right > Me.Width Then
                            Me.Width = c.Right + 10
                        End If
                    End If
                Next

                ResumeLayout(True)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Builds the three display modes with IDs 2, 1 and 0; each combo box receives its own copy of
    ''' the table.
    ''' </summary>
    Private Function GetAnzeigeModi() As DataTable
        Dim dt As New DataTable
        Dim id As Int16
        Try
            dt.Columns.Add("ID", Type.GetType("System.Int16"))
        Catch ex As Exception
        End Try

        dt.Columns.Add("Bez")

        id = 2
        dt.Rows.Add(id, "Keine Anzeige")

        id = 1
        dt.Rows.Add(id, "Minimierte Anzeige")

        id = 0
        dt.Rows.Add(id, "Maximierte Anzeige")

        Return dt.Copy()
    End Function

    ''' <summary>
    ''' Writes only the sender's value under its Tag, then marks the local options as changed.
    ''' </summary>
    Private Sub ComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim comboBox As ComboBox
        For Each ctrl In objColControls
            comboBox = ctrl
            If comboBox Is sender Then
                ParentAddIn.SetAnsichtOptionenLokal(comboBox.Tag, comboBox.SelectedValue)
            End If
        Next
        ParentAddIn.SetLokaleOptionGeändert()
    End Sub


    Private Sub IndexReihenfolge_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndexReihenfolge.TextDurchEingabeGeaendert
        ' Non-numeric text becomes 0 through Val.
        ParentAddIn.ReihenfolgePos = Val(IndexReihenfolge.Text)
    End Sub


   
    ''' <summary>
    ''' Copies every combo box's current value into the global options, then flags them as changed.
    ''' </summary>
    Private Sub cmdAlsGlobal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAlsGlobal.Click
        Dim comboBox As ComboBox
        For Each ctrl In objColControls
            comboBox = ctrl
            ParentAddIn.SetAnsichtOptionenGlobal(comboBox.Tag, comboBox.SelectedValue)
        Next
        ParentAddIn.SetGlobaleOptionenGeändert()
    End Sub

    ''' <summary>
    ''' Setting SelectedValue in code does not raise SelectionChangeCommitted, so this handler only
    ''' sets the local change flag after loading the global values.
    ''' </summary>
    Private Sub cmdVonGlobal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVonGlobal.Click
        Dim comboBox As ComboBox
        For Each ctrl In objColControls
            comboBox = ctrl
            comboBox.SelectedValue = ParentAddIn.GetAnsichtOptionenGlobal(comboBox.Tag)
        Next
        ParentAddIn.SetLokaleOptionGeändert()
    End Sub
End Class
