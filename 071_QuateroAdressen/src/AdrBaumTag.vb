Option Explicit On
Option Strict On
Option Infer Off

Imports Quatero.Adressen.Allgemein

''' <summary>
''' This data is attached to a node of the address tree. It names the address the node refers to and
''' the image it shows.
''' </summary>
Public Class AdrBaumTag

  ''' <summary>Eine Adressnummer</summary>
  Public Property AdrNummer As Integer
''' <summary>Die Tabelle des Bezugs (Kunde/Person)</summary>
  Public Property AdrGruppe As AdrGruppe

   
''' <summary>Der Key des Images </summary>
  Public Property ImageKey As String

  Public Sub New(ByVal nAdrNummer As Integer, ByVal nAdrGruppe As AdrGruppe, ByVal nImageKey As String)
    AdrNummer = nAdrNummer
    Me.AdrGruppe = nAdrGruppe
    ImageKey = nImageKey
  End Sub

End Class
