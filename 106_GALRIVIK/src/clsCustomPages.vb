' Keeps a list of named custom web pages, each label mapped to a URL, and saves it to the file
' path configured in Grunddaten.Allgemein.SpeicherpfadCustomPages. Call init first to load the
' "label|url" lines into the dictionary and the ordered label list. add, DeleteItem and getURL
' then work on both collections and set the changed flag. SaveToFile writes the file again only
' when that flag is set.
Imports Quatero.Basis
Imports Quatero.Controls
Imports System.IO

Public Class clsCustomPages

  ''' <summary>
  ''' Maps each trimmed label to its URL, while m_Bezeichnungen keeps the same labels in the order
  ''' they were added, so the file is saved in that order.
  ''' </summary>
  Private dicPages As New Generic.Dictionary(Of String, String)
  Private m_Bezeichnungen As New List(Of String)
  Private objutil As New clsUtils

  Private m_completePath As String
  Private m_Filename As String = ""
  Private m_directory As String = ""
  Private blnCHanged As Boolean = False

  Sub New()
    m_completePath = Grunddaten.Allgemein.SpeicherpfadCustomPages
    m_Filename = IO.Path.GetFileName(m_completePath)
    ' SaveToFile needs the directory and the file name as separate arguments, so the directory
    ' gets a trailing backslash here.
    m_directory = (IO.Path.GetDirectoryName(m_completePath)) & "\"
  End Sub

  'Adds a new url-page and its Bezeichnung
  Public Function add(ByVal Bezeichnung As String, ByVal URL As String) As Boolean
    Try
      ' A blank label or blank URL is skipped, but the flag below is still set and True is
      ' returned.
      If Trim(Bezeichnung) <> "" And Trim(URL) <> "" Then
        ' The dictionary add runs first, so a duplicate label throws here and returns False before
        ' the list gets a second copy.
        dicPages.Add(Trim(Bezeichnung), Trim(URL))
        m_Bezeichnungen.Add(Trim(Bezeichnung))
      End If
      blnCHanged = True
    Catch ex As Exception
      Return False
    End Try
    Return True
  End Function

  'Reads data from "Speicherpfad"
  Public Sub init()
    If Grunddaten.Allgemein.SpeicherpfadCustomPages = "" Then Exit Sub
    If File.Exists(Grunddaten.Allgemein.SpeicherpfadCustomPages) = False Then Exit Sub
    Dim content As String = objutil.FileToString(Grunddaten.Allgemein.SpeicherpfadCustomPages)
    If content = "" Then Exit Sub
    ' Each line is split into fields on "|". A line with no "|" throws at index 1 and is skipped.
    ' Any fields after the second are dropped, so a URL that contains "|" gets cut short.
    Dim allLines() As String = Split(content, vbNewLine)
    For i As Integer = 0 To allLines.Count - 1
      If Not allLines(i) Is Nothing Then
        If Not allLines(i) = "" Then
          Try
            add(Split(allLines(i), "|")(0), Split(allLines(i), "|")(1))
          Catch ex As Exception

          End Try
        End If
      End If
    Next
    ' Clears the flag that add set for every loaded line, so an unchanged list is not written
    ' back.
    blnCHanged = False
  End Sub

  Public ReadOnly Property Bezeichnungen() As List(Of String)
    Get
      ' Returns the live list, not a copy.
      Return m_Bezeichnungen
    End Get
  End Property

  Public Function getURL(ByVal Bezeichnung As String) As String
    Try
      ' An unknown label throws KeyNotFoundException, which becomes "".
      Return dicPages(Bezeichnung)
    Catch ex As Exception
      Return ""
    End Try
  End Function

  Public Function DeleteItem(ByVal Bezeichnung As String) As Boolean
    Try
      ' A label that is not present leaves both collections unchanged, but the method still sets
      ' the flag and returns True.
      m_Bezeichnungen.Remove(Bezeichnung)
      dicPages.Remove(Bezeichnung)
      blnCHanged = True
      Return True
    Catch ex As Exception
      Return False
    End Try
  End Function

  Public Sub SaveToFile()
    If blnCHanged Then
      Dim buffer As String = ""
      Dim tmpURL As String = ""
      For i As Integer = 0 To m_Bezeichnungen.Count - 1
        tmpURL = getURL(m_Bezeichnungen.Item(i))
        If tmpURL <> "" Then
          ' Entries whose URL lookup gives "" are left out of the file.
          buffer &= m_Bezeichnungen(i) & "|" & tmpURL & vbNewLine
        End If
        tmpURL = ""
      Next
      ' When no entries remain, nothing is written and the old file stays as it was. The changed
      ' flag is not reset after a save.
      If buffer <> "" Then objutil.FileWriteLine(m_directory, m_Filename, buffer, IO.FileMode.Create)
    End If

  End Sub

End Class
