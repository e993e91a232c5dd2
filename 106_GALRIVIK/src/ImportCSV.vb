' Lets the user pick a CSV file, split each line on a delimiter they enter, and assign header
' columns to ISBN, customer and quantity through three combo boxes. Loading the form and the read
' button both call EinlesenCSV, which fills lstCSV with the split rows and offers the first row's
' cells as choices. Start finds the chosen column indexes, builds one list per data row in the
' order ISBN, quantity, customer, stores it as Result and closes the form.
Imports System.IO
Public Class ImportCSV
   Dim m_objutil As clsUtils
   Dim strPathCSVFile As String = ""
   ''' <summary>
   ''' Holds each split line of the chosen file, header row first; the header cells serve as the
   ''' column names.
   ''' </summary>
   Dim lstCSV As New List(Of String())
   Dim lstResult As New List(Of List(Of String))

   Private Sub ImportCSV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      EinlesenCSV()
   End Sub

   Private Sub EinlesenCSV()
      Dim csvReadLine() As String
      Dim FullLine As String
      Dim ISBNFeld As String = ""
      Dim KundeFeld As String = ""
      Dim MengeFeld As String = ""
      Dim PictureFeld As String = ""
      Dim Delimiter As String = ";"

      ' Standart Delimiter ist Semikolon
      If txt_Delimiter.Text = "" Then
         ' This check comes before clearContent, so an empty delimiter leaves the rows and choices
         ' from an earlier read in place.
         m_objutil.showPushInfo("Es wurde kein Trennzeichen angegeben. Einlesen nicht möglich", 10)
         Exit Sub
      Else
         Delimiter = txt_Delimiter.Text
      End If

      ' Cleared before the dialog opens, so cancelling it leaves no rows and no column choices.
      clearContent()
      With OpenFileDialog1
         .Filter = "CSV Dateien (*.csv)|*.csv"
         .ShowDialog()
         If Not .FileName = "" Then
            If File.Exists(.FileName) Then
               Using sr As New System.IO.StreamReader(.FileName)
                  Dim i As Integer
                  Dim line As String = ""
                  line = sr.ReadLine()
                  Try
                     If Not line Is Nothing Then
                        ' Split matches a multi-character delimiter as a whole and gives quotes no
                        ' special meaning, so a;"b;c" gives the three cells a, "b and c".
                        csvReadLine = Split(line, Delimiter)
                        lstCSV.Add(csvReadLine)
                     End If
                     i = 1
                     While Not sr.EndOfStream
                        line = sr.ReadLine
                        If Not line Is Nothing Then
                           lstCSV.Add(Split(line, Delimiter))
                        End If
                     End While
                  Catch ex As Exception

                  End Try
                  ' Array auslesen
                  If lstCSV.Count > 0 Then
                     ' Every header cell goes into all three combo boxes, so any column can be
                     ' chosen for any role.
                     For x As Integer = 0 To lstCSV(0).Count - 1
                        cmb_ISBN.Items.Add(lstCSV(0)(x))
                        cmb_Kunde.Items.Add(lstCSV(0)(x))
                        cmb_menge.Items.Add(lstCSV(0)(x))
                     Next
                  End If
               End Using
            End If
         End If
         ' Reset so that cancelling the next dialog yields an empty name and skips reading,
         ' instead of reusing the last file.
         .FileName = ""
      End With
   End Sub

   Private Sub clearContent()
      cmb_ISBN.Items.Clear()
      cmb_Kunde.Items.Clear()
      cmb_menge.Items.Clear()
      lstCSV.Clear()
   End Sub

   Public Sub New(ByVal objUtil As clsUtils, ByVal PathCSVFile As String)

      ' This call is required by the Windows Form Designer.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.
      m_objutil = objUtil
      If File.Exists(PathCSVFile) Then
         strPathCSVFile = PathCSVFile
      End If
   End Sub

   Public ReadOnly Property Result As List(Of List(Of String))
      Get
         Return lstResult
      End Get
   End Property

   Private Sub cmd_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Start.Click
      Dim iPosIsbn As Integer = -1
      Dim iPosKunde As Integer = -1
      Dim iPosMenge As Integer = -1

      If lstCSV.Count > 0 Then
         For x As Integer = 0 To lstCSV(0).Count - 1
            ' If a header name appears twice, the later column wins; an empty combo text never
            ' matches.
            If lstCSV(0)(x) = cmb_ISBN.Text And cmb_ISBN.Text <> "" Then
               iPosIsbn = x
            End If
            If lstCSV(0)(x) = cmb_Kunde.Text And cmb_Kunde.Text <> "" Then
               iPosKunde = x
            End If
            If lstCSV(0)(x) = cmb_menge.Text And cmb_menge.Text <> "" Then
               iPosMenge = x
            End If
         Next
      End If

      ' lstResult aufbauen
      Dim lstResult As New List(Of List(Of String))
      ' Without an ISBN column nothing is built. Quantity falls back to "1" and customer to "".
      ' For example, with header ISBN;Menge, row 123;4 and only ISBN chosen, the result is {123,
      ' 1, ""}.
      If iPosIsbn > -1 Then

         ' Starts at 1 to skip the header; each data row needs more cells than the largest chosen
         ' index.
         For x As Integer = 1 To lstCSV.Count - 1
            Dim tmplst As New List(Of String)
            tmplst.Add(lstCSV(x)(iPosIsbn))
            If iPosMenge > -1 Then
               tmplst.Add(lstCSV(x)(iPosMenge))
            Else
               tmplst.Add("1")
            End If
            If iPosKunde > -1 Then
               tmplst.Add(lstCSV(x)(iPosKunde))
            Else
               tmplst.Add("")
            End If
            lstResult.Add(tmplst)
         Next
         ' The field is replaced only here, so Result keeps its earlier contents when the ISBN
         ' check fails.
         Me.lstResult = lstResult
         Me.Close()
      Else
         m_objutil.showMessageOK("Es wurde keine Angabe für das ISBN Feld gemacht. Import wird abgebrochen", "Fehler beim Import")
      End If
   End Sub

   Private Sub cmd_Einlesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Einlesen.Click
      EinlesenCSV()
   End Sub
End Class
