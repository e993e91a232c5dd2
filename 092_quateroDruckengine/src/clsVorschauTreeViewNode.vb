Option Compare Text

Imports System.Windows.Forms

''' <summary>
''' Angepasste Version einer TreeNode für das Vorschaufenster.
''' </summary>
Public Class clsVorschauTreeViewNode
    Inherits System.Windows.Forms.TreeNode

    ''' <summary>
    ''' Beim Erstellen einer Vorschaudatei wird dieser Wert und die Progressbar aktualisiert.
    ''' Dazu erhält die Druckengine von LL ein Event.
    ''' </summary>
    Private intProzentErledigt As Short

    Public Property ProzentErledigt() As Short
        Get
            Return intProzentErledigt
        End Get
        Set(ByVal value As Short)
            intProzentErledigt = value
        End Set
    End Property
    Public Property DruckenWennVorschauFertig As Boolean
    Public Property Vorschaudatei As clsBaseAusgabeErgebnis = Nothing
    Public Property LetzteGewählteSeite As Integer = 0
    Public Property LetztZoomProzent As Double
    Public Property PDFDateiname As String = ""

    ''' <summary>
    ''' True only while the receiver's thread is marked as started; a node without a receiver is
    ''' never busy.
    ''' </summary>
    Public Function VorschauWirdErstellt() As Boolean
        If Not IsNothing(DruckDatenEmpfänger) Then
            Return DruckDatenEmpfänger.ThreadGestartet
        End If
        Return False
    End Function
    
    Public Function IsPDFDatei() As Boolean
        ' An empty name means the node has no PDF file.
        Return PDFDateiname <> ""
    End Function
    Public Function IsVorschaudatei() As Boolean
        Return Not IsNothing(Vorschaudatei)
    End Function
    ''' <summary>
    ''' Allgemeine Vorschaunode ohne Info.
    ''' Beispiel: "Es wird noch ein Druck ausgegeben. Bitte gedulden Sie sich ein wenig."
    ''' </summary>
    Public Sub New(ByVal Text As String)
        MyBase.New(Text)
    End Sub
    ''' <summary>
    ''' Allgemeine Vorschaunode welche ein konkrete Vorschaudatei enthält
    ''' </summary>
    Public Sub New(ByVal VorschauInfo As clsBaseAusgabeErgebnis)
        MyBase.New(VorschauInfo.GetAusgabeBezeichnung())
        Me.Vorschaudatei = VorschauInfo
        ' Nodes with a preview file use image 1 in every state; others use image 0.
        If IsVorschaudatei() Then
            ImageIndex = 1
            SelectedImageIndex = 1
            StateImageIndex = 1
        Else
            ImageIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' StartThreadFürNode starts the preview thread for this receiver, so it must be set before the
    ''' node is used there.
    ''' </summary>
    Public Property DruckDatenEmpfänger As clsLLDruckDatenEmpfänger
End Class
