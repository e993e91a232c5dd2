' A List & Label data provider that passes its construction arguments to the base provider and
' changes one behaviour. When a ListLabel instance is assigned, it hooks the AutoDefineField event
' so that automatically defined fields under the "Detaildaten." prefix are suppressed. With Option
' Compare Text, string comparisons in this file ignore case.
Option Compare Text

Public Class clsAllgemeinerLLDatenProvider
  Inherits quatero.Druckengine.clsBaseLLDatenProvider

  Private _Ausgabebezeichnung As String

  Public Overrides Property LL() As combit.ListLabel25.ListLabel
    Get
      Return MyBase.LL
    End Get
    Set(ByVal value As combit.ListLabel25.ListLabel)
      MyBase.LL = value

      Try
        If Not objLL Is Nothing Then
          ' The handler is attached on each assignment of LL, and any exception raised while
          ' hooking it up is caught so the assignment still completes.
          AddHandler objLL.AutoDefineField, AddressOf LLAutoDefineField
        End If
      Catch ex As Exception

      End Try

    End Set
  End Property

  Public Overrides Property Ausgabebezeichnung() As String
    Get
      Return _Ausgabebezeichnung
    End Get
    Set(ByVal value As String)
      _Ausgabebezeichnung = value
    End Set
  End Property

  Private Sub LLAutoDefineField(ByVal Sender As Object, ByVal e As combit.ListLabel25.AutoDefineElementEventArgs)
    ' Left returns the first twelve characters, so "detaildaten.Menge" also matches because case
    ' is ignored. A name shorter than the prefix is returned whole and never matches.
    If Left(e.Name, 12) = "Detaildaten." Then
      e.Suppress = True
    End If
  End Sub

  Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal KopfDaten As DataSet, ByVal DetailDaten As DataSet, ByVal Ausgabebezeichnung As String, ByVal DatenFürDateinameerzeugung As Boolean)
    MyBase.New(FormNummer, VorlageNr, KopfDaten, DetailDaten, Ausgabebezeichnung, DatenFürDateinameerzeugung)
  End Sub

  Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal KopfDaten As DataSet, ByVal DetailDaten As DataSet, ByVal Ausgabebezeichnung As String)
    MyBase.New(FormNummer, VorlageNr, KopfDaten, DetailDaten, Ausgabebezeichnung)
  End Sub

  Public Sub New()

  End Sub
End Class
