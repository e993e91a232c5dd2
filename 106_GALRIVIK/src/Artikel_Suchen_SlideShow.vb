' Shows articles as tiles in a flow panel and lets the user move a highlight across them with the
' arrow keys. Callers add tiles, then read back the focused tile's internal number or the numbers
' of all tiles marked for further processing. Each tile keeps its own highlight and mark flags, so
' this class only walks the panel's controls in display order to find them. The ratio property
' should be set to the number of tiles per row so that Up and Down move by one row.
Imports System.Windows.Forms

Public Class Artikel_Suchen_SlideShow
    Private objUtil As New clsUtils
    Private m_ratio As Integer = 0 'wird verwendet, damit man, wenn möglich, mit einem Druck 
    'z.b genau 2 Artikel überspringen kann über 2 Positionen , egal ob mit Up oder Down 
    'Daher speichert der ratio die aktullen Columns und Rows , die dann der ratio entspricht.
    'Wenn man also z.b bei 2 Columns und 2 Rows 2 Items überspringen will, kann man einfach mit budonw-Pfeil nach Unten wechseln, ergibt genau 2 Artikel
    Private _LoadBackGroundColor As Boolean = True


    ''' <summary>
    ''' Gives focus back to the panel after scrolling and lets pending window messages run at once,
    ''' so the panel repaints while scrolling.
    ''' </summary>
    Private Sub Flow_SlideShow_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Flow_SlideShow.Scroll
        Flow_SlideShow.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Stops at the first tile marked for further processing, so the result is True as soon as one
    ''' mark exists.
    ''' </summary>
    Public ReadOnly Property SelektionAktiv() As Boolean
        Get
            Dim s_control As SlideShowArtikel
            For Each s_control In Me.Flow_SlideShow.Controls
                If s_control.zurWeiterverarbeitungMarkiert Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' A tile that fails to be created or added is dropped silently. Update repaints the control
    ''' straight away, so tiles appear one by one during loading.
    ''' </summary>
    Public Sub addArticle(ByVal artikel As clsBaseArtikel, ByVal count As Integer)
        Try
            Me.Flow_SlideShow.Controls.Add(New SlideShowArtikel(artikel, Me, objUtil))
            Me.Update()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub ActivateWarenkorbModus()
        Dim s_control As SlideShowArtikel
        For Each s_control In Me.Flow_SlideShow.Controls
            s_control.WarenkorbModusAktiv = True
        Next
    End Sub

    Public Sub addStartPageArticle(ByVal artikel As clsBaseArtikel, ByVal count As Integer)
        Try
            Me.Flow_SlideShow.Controls.Add(New StartPageArtikel(artikel, Me, objUtil))
            Me.Update()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Looks at which tile holds the keyboard focus, not at the colour highlight. Returns -1 if no
    ''' tile has focus.
    ''' </summary>
    Public Function getSelectedInterneNr() As Long
        Dim s_control As SlideShowArtikel
        Dim return_value As New Long
        return_value = -1
        For Each s_control In Me.Flow_SlideShow.Controls
            If s_control.ContainsFocus Then
                'da isselected nur beim warenkorb als merker , ob Artikel verglichen werden soll, nutzbar
                Return s_control.artikel.LfdNrIntern
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Gives an empty list if nothing is marked. The numbers come in panel order.
    ''' </summary>
    Public Function getListInterneNr() As List(Of Long)
        Dim s_control As SlideShowArtikel
        Dim return_listvalue As New List(Of Long)
        For Each s_control In Me.Flow_SlideShow.Controls
            If s_control.zurWeiterverarbeitungMarkiert Then
                'da isselected nur beim warenkorb als merker , ob Artikel verglichen werden soll, nutzbar
                return_listvalue.Add(s_control.artikel.LfdNrIntern)
            End If
        Next
        Return return_listvalue
    End Function

    Public Function getActiveControl() As SlideShowArtikel
        Dim s_control As SlideShowArtikel
        For Each s_control In Me.Flow_SlideShow.Controls
            If s_control.ContainsFocus Then
                Return s_control
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Highlights only the first tile whose number matches and leaves any other highlight as it is.
    ''' If no tile matches, nothing changes.
    ''' </summary>
    Public Overloads Sub setActiveControl(ByVal lfdNrIntern As Long)
        Dim s_control As SlideShowArtikel
        For Each s_control In Me.Flow_SlideShow.Controls
            If s_control.artikel.LfdNrIntern = lfdNrIntern Then
                s_control.setSelectedColor()
                Return
            End If
        Next
    End Sub

    Public Overloads Sub setActiveControl(ByVal artikel As clsBaseArtikel)
        setActiveControl(artikel.LfdNrIntern)
    End Sub
    ''' <summary>
    ''' Only has an effect if it is set before the Load event runs.
    ''' </summary>
    Public Property LoadBackGroundColor() As Boolean
        Get
            Return _LoadBackGroundColor
        End Get
        Set(ByVal value As Boolean)
            _LoadBackGroundColor = value
        End Set
    End Property

   
    Private Sub Artikel_Suchen_SlideShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LoadBackGroundColor Then
            Me.BackColor = ObjectHandler.MainForm.BackColor
            Me.Flow_SlideShow.BackColor = Me.BackColor
            Me.Flow_SlideShow.Focus()
        End If
    End Sub

    Private Sub Artikel_Suchen_SlideShow_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll
        Flow_SlideShow.Focus()
        Application.DoEvents()
    End Sub

    Private Sub Artikel_Suchen_SlideShow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub

    ''' <summary>
    ''' Finds the highlighted tile, moves the highlight by anzahl positions and clamps the target to
    ''' the first or last tile. Example: with 5 tiles and index 3 highlighted, jump(2) gives 5,
    ''' which is past 4, so the last tile is highlighted. From index 1, jump(-2) gives -1, so index
    ''' 0 is highlighted.
    ''' </summary>
    Private Sub jump(ByVal anzahl As Integer)
        Dim i As Integer
        For i = 0 To Me.Flow_SlideShow.Controls.Count - 1
            ' A cast or colour error on one tile is ignored, and the search goes on with the next
            ' tile.
            Try
                If CType(Me.Flow_SlideShow.Controls(i), SlideShowArtikel).isSelected Then
                    CType(Me.Flow_SlideShow.Controls(i), SlideShowArtikel).setUnselectedColor()
                    If i + anzahl < 0 Then
                        CType(Me.Flow_SlideShow.Controls(0), SlideShowArtikel).setSelectedColor()
                    ElseIf i + anzahl > Me.Flow_SlideShow.Controls.Count - 1 Then
                        CType(Me.Flow_SlideShow.Controls(Me.Flow_SlideShow.Controls.Count - 1), SlideShowArtikel).setSelectedColor()
                    Else
                        CType(Me.Flow_SlideShow.Controls(i + anzahl), SlideShowArtikel).setSelectedColor()
                    End If
                    Return
                End If
            Catch ex As Exception

            End Try
        Next
        ' Reached only when no tile was highlighted. The first tile then becomes the start point.
        Try
            If Me.Flow_SlideShow.Controls.Count > 0 Then
                CType(Me.Flow_SlideShow.Controls(0), SlideShowArtikel).setSelectedColor()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Up and Down move by ratio tiles. While ratio is 0, the highlight unselects and reselects the
    ''' same tile.
    ''' </summary>
    Private Sub Artikel_Suchen_SlideShow_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Left
                jump(-1)
            Case Keys.Right
                jump(+1)
            Case Keys.Up
                jump(ratio * -1)
            Case Keys.Down
                jump(ratio)
        End Select

    End Sub
    Public Property ratio() As Integer
        Get
            Return m_ratio
        End Get
        Set(ByVal Value As Integer)
            m_ratio = Value
        End Set
    End Property
End Class
