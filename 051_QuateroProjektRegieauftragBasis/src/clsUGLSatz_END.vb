' Reads and writes the closing END line of a UGL text file as a fixed-width record backed by a
' Laum_ENDRow with four 40-character text fields. Write pads the texts and appends filler, and
' TryParse checks the "END" identifier before reading the texts back in the same layout. Copies
' from project positions and P records are accepted, while copying to other positions is refused.
Option Compare Text
Imports System.IO
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets.tblLaum_END

''' <summary>
''' Zeilenklasse für UGL Positionen
''' </summary>
''' <remarks></remarks>
Public Class clsUGLSatz_END
    Inherits clsBaseImportExportSatz
    ''' <summary>
    ''' Satzdaten
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Row As Laum_ENDRow

    ''' <summary>
    ''' Identifier written first in the line and compared first when parsing.
    ''' </summary>
    Public Overrides ReadOnly Property KZ As String
        Get
            Return "END"
        End Get
    End Property

    Public Overrides Sub ReadFromArtikel(objSource As ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Microsoft.VisualBasic.Collection, Rohstoffe As Microsoft.VisualBasic.Collection, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)
    End Sub

    Public Overrides Function CanCopyFrom(Src As clsBasePosition) As Boolean
        If TypeOf Src Is clsBaseProjektRegiePosition Then
            Return True
        ElseIf TypeOf Src Is clsUGLSatz_P Then
            Return True
        Else
            Return MyBase.CanCopyFrom(Src)
        End If
    End Function
    Public Overrides Sub CopyFrom(P As clsBasePosition)
    End Sub
    Public Overrides Function CanCopyTo(Dest As clsBasePosition) As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Übernimmt Daten in eine Position
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub CopyTo(P As clsBasePosition)

    End Sub
    Private intInfoFlag As Integer = 0
    ''' <summary>
    ''' Setter also raises the warning and error names and their tooltips so dependent bindings
    ''' refresh.
    ''' </summary>
    Public Overridable Property InfoFlag() As Integer
        Get
            Return intInfoFlag
        End Get
        Set(ByVal value As Integer)
            intInfoFlag = value
            PropertyChanged("InfoFlag")
            PropertyChanged("HatWarnung")
            PropertyChanged("WarnungenToolTip")
            PropertyChanged("HatFehler")
            PropertyChanged("FehlerToolTip")
        End Set
    End Property


    Public Overrides Sub UpdateAuftragPosition()
        Throw New NotImplementedException
    End Sub
    ''' <summary>
    ''' Schreibt einen Satz ins Textfile
    ''' </summary>
    ''' <param name="m_fs"></param>
    ''' <remarks></remarks>
    Public Overrides Sub Write(m_fs As StreamWriter)
        With Row
            ' Four 40-character texts plus 37 filler spaces and the 3-character identifier give a
            ' 200-character line; texts longer than 40 characters are not cut and lengthen the
            ' line.
            Dim S As String = KZ & String.Format("{0,-40:G}", .Text_1) & String.Format("{0,-40:G}", .Text_2) & String.Format("{0,-40:G}", .Text_3) & _
                   String.Format("{0,-40:G}", .Text_4) & StrDup(37, " ")
            m_fs.WriteLine(S)
        End With
    End Sub
    Public Overrides Function TryParse(S As String) As Boolean
        ' Identifier match is case-insensitive under Option Compare Text; a line with another
        ' identifier returns False and leaves the row unchanged.
        If CutLeft(S, 3) = KZ Then
            DosToWin(S)
            With Row
                .Kennung = KZ
                ' The four texts are read in Write's order and width, with trailing spaces
                ' trimmed.
                .Text_1 = RTrim(CutLeft(S, 40))
                .Text_2 = RTrim(CutLeft(S, 40))
                .Text_3 = RTrim(CutLeft(S, 40))
                .Text_4 = RTrim(CutLeft(S, 40))
                Return True
            End With
        Else
            Return False
        End If

    End Function
    Sub New(ParentCol As clsBasePositionCollection, R As Laum_ENDRow)
        ' Base receives the parent's item count plus one, e.g. 4 for a parent holding 3 items.
        MyBase.New(ParentCol, ParentCol.Count + 1, "")
        Row = R
    End Sub
    Public Overrides Function PositionKalkulieren() As clsKalkulationDetails
        Throw New NotImplementedException

    End Function
    Public Overrides Function PaketKalkulieren(MittelwerteBerechnen As Boolean, DruckwerteKalkulieren As Boolean) As clsKalkulationDetails
        Throw New NotImplementedException
    End Function

End Class
