''' <summary>
''' Offers shared helpers for the article search windows: clearing grids, showing a tooltip,
''' replacing missing strings with a default and picking an icon image per media type.
''' ClearAllDataGrids reaches the views through ObjectHandler, so calling it creates any view that
''' does not exist yet.
''' </summary>
Public Class clsBaseFunctions
    ''' <summary>
    ''' One tooltip is shared by all callers. showToolTip disposes and replaces it, so only the
    ''' latest tip stays visible.
    ''' </summary>
    Private Shared tip As New ToolTip()

    Public Shared Sub clearDataGrid(ByRef dg As DataGridView)
        Try

            dg.Rows.Clear()

        Catch ex As Exception

        End Try
    End Sub

    Public Shared Sub showToolTip(ByRef Text As String, ByRef FormControl As Control)
        tip.Dispose()
        tip = Nothing
        tip = New ToolTip
        ' Shows the fixed message beside FormControl for 5000 ms, which is 5 seconds.
        tip.Show("Sie haben keinen Suchbegriff eingegeben. Bitte versuchen Sie es erneut", FormControl, 5000)
    End Sub

    Public Shared Sub ClearAllDataGrids()
        ' A failure in one view does not stop the others from being cleared. The DoEvents call
        ' after each step lets the window process pending messages in between.
        On Error Resume Next
        clearDataGrid(ObjectHandler.propArtikel_Suche_Einzel.grdArtikel)
        Application.DoEvents()
        clearDataGrid(ObjectHandler.propArtikel_Suche_Liste.grdArtikel)
        Application.DoEvents()
        clearDataGrid(ObjectHandler.propArtikel_Suche_Spalte.grdArtikel)
        Application.DoEvents()
        clearDataGrid(ObjectHandler.propArtikel_Suche_Spalte.grdWarengruppen)
        Application.DoEvents()
        ObjectHandler.propArtikel_Suche_SlideShow.Flow_SlideShow.Controls.Clear()
        Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Funktion prüft, ob string .NULL ist bzw. leer oder nicht existiert. Ist dieser Fall aktiv wird  DefaultString zurückgegeben, ansonsten die Eingabe
    ''' </summary>
    ''' <param name="str"></param>
    ''' <param name="DefaultString">Defaultwert, falls str = NULL oder leer ist</param>
    ''' <returns>Antwort ist ungleich NULL, Empty oder leer NULL, Empty oder leer == DefaultString Antwort</returns>
    ''' <remarks></remarks>
    Public Shared Function nz(ByVal str As String, Optional ByVal DefaultString As String = "") As String

        If str Is Nothing Then
            Return DefaultString
        End If

        If (IsDBNull(str)) Then
            Return DefaultString
        End If

        ' Only Nothing and the exact empty string are replaced. nz("", "-") returns "-", but nz("
        ' ", "-") returns " ".
        If (str.Equals(String.Empty)) Then
            Return DefaultString
        End If

        Return str

    End Function

    Public Shared Sub setLocalPicture(ByRef picBox As PictureBox, ByVal art As IconArt)
        ' Image paths point into the img folder under the startup path. Any value not listed gets
        ' hilfestellung.png, the same image as HILFE.
        Select Case art
            Case IconArt.BOOK
                picBox.ImageLocation = Application.StartupPath + "\img\book.png"
            Case IconArt.CDAUDIO
                picBox.ImageLocation = Application.StartupPath + "\img\cdmusic.png"
            Case IconArt.CDROM
                picBox.ImageLocation = Application.StartupPath + "\img\CDROM.png"
            Case IconArt.DVD
                picBox.ImageLocation = Application.StartupPath + "\img\DVD.jpg"
            Case IconArt.EBOOK
                picBox.ImageLocation = Application.StartupPath + "\img\ebook.png"
            Case IconArt.HILFE
                picBox.ImageLocation = Application.StartupPath + "\img\hilfestellung.png"
            Case IconArt.BOOKNOTFOUND
                picBox.ImageLocation = Application.StartupPath + "\img\Buch.png"
            Case IconArt.NONBOOK
                picBox.ImageLocation = Application.StartupPath + "\img\nonbook.png"
            Case IconArt.VIDEO
                picBox.ImageLocation = Application.StartupPath + "\img\Video.png"
            Case IconArt.VIDEOCD
                picBox.ImageLocation = Application.StartupPath + "\img\FILMCD.png"
            Case IconArt.VIDEODVD
                picBox.ImageLocation = Application.StartupPath + "\img\FILMDVD.png"
            Case IconArt.Computer
                picBox.ImageLocation = Application.StartupPath + "\img\Computer.png"
            Case Else
                picBox.ImageLocation = Application.StartupPath + "\img\hilfestellung.png"
        End Select
    End Sub
End Class
