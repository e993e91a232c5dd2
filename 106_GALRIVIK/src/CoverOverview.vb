''' <summary>
''' A form that downloads the pictures listed in colBilder on a background thread, shows each one as
''' a thumbnail in flow_Overview, and shows the selected one in pic_Detail with a sliding animation.
''' Load starts downloadImages on its own thread; each picture it gets is passed to insertImage,
''' which builds a PictureBox and adds it on the UI thread through Invoke. A thumbnail click or the
''' forward and back buttons change m_curPictureBox, move the gray highlight, and call initNewImage
''' to slide the old image out and the new one in. Closing the form aborts the download thread.
''' </summary>
Public Class CoverOverview
    Inherits LightForm

    Private Delegate Sub del_getImages()
    ''' <summary>
    ''' The signature matches Controls.Add, so Invoke can call the add with a single PictureBox
    ''' argument.
    ''' </summary>
    Private Delegate Sub del_InsertImage(ByVal pb As PictureBox)
    Private colBilder As clsBaseCollection
    Private lstImages As New List(Of Drawing.Image)
    Private objStrings As New clsString
    Private ImageInserter As del_InsertImage
    Private objUtil As New clsUtils
    Private thr As Threading.Thread
    ''' <summary>
    ''' The selected thumbnail. insertImage sets it to the first thumbnail added, and the click and
    ''' navigation handlers replace it.
    ''' </summary>
    Private m_curPictureBox As PictureBox
    ''' <summary>
    ''' Passed unchanged to DownloadPicture for every entry.
    ''' </summary>
    Private isVlbMode As Boolean = False
    Public Property Ueberschrift() As String
        Get
            Return lbl_Ueberschrift.Text
        End Get
        Set(value As String)
            lbl_Ueberschrift.Text = value
        End Set
    End Property
    Public Sub New(ByVal imagesURLs As clsBaseCollection, Optional ByVal Ueberschrift As String = "Bildübersicht", Optional ByVal vlbMode As Boolean = False)
        'Aufruf des Designers
        InitializeComponent()
        colBilder = imagesURLs
        Me.Ueberschrift = Ueberschrift
        ' Bound to the panel's Controls.Add so that the worker thread can add thumbnails only by
        ' marshalling through Invoke.
        ImageInserter = AddressOf flow_Overview.Controls.Add
        cmd_back.ForeColor = Color.Transparent
        cmd_forward.ForeColor = Color.Transparent
        isVlbMode = vlbMode
    End Sub
    Private Sub CoverOverview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Controls refrehen
        Application.DoEvents()
        ' Thumbnails appear one at a time, as soon as each download returns, while the form stays
        ' responsive.
        thr = New Threading.Thread(AddressOf downloadImages)
        thr.Start()
    End Sub

    Private Function getPictureBox(ByVal img As Drawing.Image) As PictureBox
        'Picturebox erzeugen
        Dim pb As New PictureBox
        ' A fixed 200x140 box with Zoom mode scales each picture to fit while keeping its aspect
        ' ratio.
        pb.Width = 200
        pb.Height = 140
        pb.Image = img
        pb.SizeMode = PictureBoxSizeMode.Zoom
        AddHandler pb.Click, AddressOf showBig

        Return pb
    End Function

    Private Sub downloadImages()
        If colBilder IsNot Nothing Then
            For i As Integer = 0 To colBilder.Count - 1
                ' Entries that are Nothing or empty are skipped, and so are downloads that return
                ' Nothing. Because of this, a thumbnail's panel index need not match its index in
                ' colBilder.
                If colBilder(i) IsNot Nothing AndAlso colBilder(i) <> "" Then
                    Dim curCover As Drawing.Image = objStrings.DownloadPicture(colBilder(i), isVlbMode)
                    If curCover IsNot Nothing Then insertImage(curCover)
                    curCover = Nothing
                End If
            Next
        End If
    End Sub
    Private Sub insertImage(img As Drawing.Image)
        Try
            If img IsNot Nothing Then
                Dim pb As PictureBox = getPictureBox(img)
                ' Only the first thumbnail added becomes the selection. Later ones leave it
                ' unchanged.
                If m_curPictureBox Is Nothing Then
                    m_curPictureBox = pb
                End If
                ' Invoke needs a window handle. Without one, the thumbnail is built but never
                ' added to the panel.
                If Me.IsHandleCreated Then
                    flow_Overview.Invoke(ImageInserter, pb)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub showBig(sender As Object, e As EventArgs)
        Try
            ActivatePictureBox(DirectCast(sender, PictureBox))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoverOverview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Stops any download still running. Any exception from the abort is ignored so the
            ' form still closes.
            thr.Abort()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Order matters: clear all highlights before marking the new one, and scroll and paint before
    ''' initNewImage blocks in its animation loop.
    ''' </summary>
    Private Sub ActivatePictureBox(pb As PictureBox)
        m_curPictureBox = pb
        m_curPictureBox.Focus()
        dehighlightAll()
        highlight(m_curPictureBox)
        flow_Overview.ScrollControlIntoView(m_curPictureBox)
        Application.DoEvents()
        initNewImage(m_curPictureBox.Image)
    End Sub
    Private Sub highlight(pb As PictureBox)
        Try
            doHighlight(pb, Color.LightGray)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dehighlight(pb As PictureBox)
        Try
            doHighlight(pb, Color.White)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dehighlightAll()
        Try
            ' Every control in the panel comes from getPictureBox, so the PictureBox cast holds
            ' for each one.
            For Each curPic As PictureBox In flow_Overview.Controls
                dehighlight(curPic)
            Next

        Catch ex As Exception

        End Try
    End Sub
    Private Sub doHighlight(pb As PictureBox, c As Color)
        Try
            pb.BackColor = c
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmd_forward_Click(sender As Object, e As EventArgs) Handles cmd_forward.Click
        cmd_back.Enabled = True
        Try
            If m_curPictureBox Is Nothing Then
                m_curPictureBox = flow_Overview.Controls(0)
                doHighlight(m_curPictureBox, Color.LightGray)
                flow_Overview.ScrollControlIntoView(m_curPictureBox)
            Else
                'Nach rechts wechseln
                For i As Integer = 0 To flow_Overview.Controls.Count - 1
                    Try
                        ' Finds the selected thumbnail's position by matching its Image object
                        ' against each thumbnail's image in the panel.
                        If DirectCast(flow_Overview.Controls(i), PictureBox).Image.Equals(m_curPictureBox.Image) Then
                            ' On the last thumbnail the forward button is disabled. The selection
                            ' then moves to index i + 1 and the old box is reset to white.
                            If i = flow_Overview.Controls.Count - 1 Then
                                cmd_forward.Enabled = False
                            End If
                            doHighlight(flow_Overview.Controls(i + 1), Color.LightGray)
                            doHighlight(flow_Overview.Controls(i), Color.White)
                            m_curPictureBox = flow_Overview.Controls(i + 1)
                            Exit For
                        End If
                    Catch ex As Exception

                    End Try
                Next
            End If
            ' Focuses and scrolls to the new selection, then animates it into the detail view.
            m_curPictureBox.Select()
            m_curPictureBox.Focus()
            flow_Overview.ScrollControlIntoView(m_curPictureBox)
            initNewImage(m_curPictureBox.Image)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmd_back_Click(sender As Object, e As EventArgs) Handles cmd_back.Click
        cmd_forward.Enabled = True
        Try
            If m_curPictureBox Is Nothing Then
                m_curPictureBox = flow_Overview.Controls(0)
                doHighlight(m_curPictureBox, Color.LightGray)
                flow_Overview.ScrollControlIntoView(m_curPictureBox)
            Else
                'Nach links wechseln
                For i As Integer = 0 To flow_Overview.Controls.Count - 1
                    Try
                        If DirectCast(flow_Overview.Controls(i), PictureBox).Image.Equals(m_curPictureBox.Image) Then
                            ' Mirrors the forward handler: on the first thumbnail the back button
                            ' is disabled before the move to index i - 1.
                            If i = 0 Then
                                cmd_back.Enabled = False
                            End If
                            doHighlight(flow_Overview.Controls(i - 1), Color.LightGray)
                            doHighlight(flow_Overview.Controls(i), Color.White)
                            m_curPictureBox = flow_Overview.Controls(i - 1)
                            Exit For
                        End If
                    Catch ex As Exception

                    End Try
                Next
            End If
            m_curPictureBox.Select()
            m_curPictureBox.Focus()
            flow_Overview.ScrollControlIntoView(m_curPictureBox)
            initNewImage(m_curPictureBox.Image)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Swaps the detail image with a slide. pic_slide takes the old image at the detail position,
    ''' and pic_Detail, holding the new image, starts one form width to the right. Both then move
    ''' left in steps until pic_Detail reaches the original spot. The buttons stay disabled so that
    ''' no navigation can start during the animation.
    ''' </summary>
    Private Sub initNewImage(img)
        cmd_back.Enabled = False
        cmd_forward.Enabled = False
        Dim p As Point = pic_Detail.Location
        Dim Schrittweite = 20
        pic_slide.Image = pic_Detail.Image
        pic_slide.Visible = True
        pic_Detail.Image = Nothing
        ' Clearing the image before the move keeps the new picture from flashing at the old
        ' position.
        pic_Detail.Location = New Point(pic_Detail.Location.X + Me.Width, pic_Detail.Location.Y)
        pic_Detail.Image = img
        Dim Ziel = pic_Detail.Location
        ' Example: with a form width of 800, a step of 20 gives 41 frames (i = 0 to 800). When
        ' maximized, the step is 40 so a wider form still animates quickly.
        If Me.WindowState = FormWindowState.Maximized Then Schrittweite = 40
        For i = 0 To Me.Width Step Schrittweite
            pic_slide.Location = New Point(p.X - i, p.Y)
            pic_Detail.Location = New Point(Ziel.X - i, Ziel.Y)
            ' The loop runs on the UI thread, so DoEvents repaints each frame.
            Application.DoEvents()
        Next
        pic_Detail.Image = img
        pic_slide.Visible = False
        ' Both boxes go back to the saved point so that the next call starts from the same layout.
        pic_slide.Location = p
        pic_Detail.Location = p
        cmd_back.Enabled = True
        cmd_forward.Enabled = True
    End Sub
End Class
