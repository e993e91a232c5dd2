' Gives interface models a shared base as drag-and-drop participants (IDropFile) with
' property-change notification. One private flag backs both IsZielModel and IsQuellModel, so the
' two always hold opposite values. A new instance starts as a source because the flag defaults to
' False. Subclasses provide the model, header text, selection control and the CanReceiveFrom
' check.
Imports System.IO.Compression

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

Public MustInherit Class clsBaseImportExportSchnittstelle
  Implements System.ComponentModel.INotifyPropertyChanged
  Implements IDropFile

#Region " Properties "

#Region " Dokumenteigenschaften "
  ''' <summary>Hausklassenkürzel mit dem der Import vorbelegt werden soll
  ''' </summary>
  Public Overridable Property VorgabeHKZ As String
#End Region

#Region " Properties "
  ''' <summary>Dateiname der Importdatei
  ''' </summary>
  Public Overridable Property Dateiname As String

  ''' <summary>Übergeordnetes Schnittstellenmodel
  ''' </summary>
  Public Property ParentSchnittstellenModel As Object

  Public MustOverride ReadOnly Property Model As Object

  ''' <summary>Ermitteln, ob die Datei berechnet werden kann oder nicht
  ''' </summary>
  Public Overridable Function CanComputeFile(FileName As String) As Boolean
    Return False
  End Function

  Public MustOverride ReadOnly Property HeaderText() As String
  Public MustOverride ReadOnly Property AuswahlControl() As System.Windows.Controls.Control

  Public Overridable ReadOnly Property PosZusammenstellenInterface As IPosZusammenstellen Implements IDropFile.PosZusammenstellenInterface
    Get
      ' The result is Nothing unless the concrete subclass also implements IPosZusammenstellen.
      Return TryCast(Me, IPosZusammenstellen)
    End Get
  End Property

  Public Overridable Property IsZielModel As Boolean Implements IDropFile.IsZielModel
    Get
      Return Me.blnIsZielModel
    End Get
    Set(value As Boolean)
      blnIsZielModel = value
    End Set
  End Property
  Dim blnIsZielModel As Boolean

  Public Property IsQuellModel As Boolean
    Get
      Return Not Me.blnIsZielModel
    End Get
    Set(value As Boolean)
      ' Setting IsQuellModel to True stores False in the shared flag, which makes IsZielModel
      ' False.
      blnIsZielModel = Not value
    End Set
  End Property

  ''' <summary>Anzeige des Logos
  ''' </summary>
  Public Overridable ReadOnly Property AnzeigeBild As System.Windows.Controls.Image Implements IDropFile.Image
    Get
      Return Nothing
    End Get
  End Property
#End Region
#End Region

#Region " Methoden "
  Public MustOverride Function CanReceiveFrom(Source As Object) As Boolean

#End Region

#Region " Infrastruktur "
  ''' <summary>
  ''' The event is Private but still reaches listeners through INotifyPropertyChanged. It is raised
  ''' only through the PropertyChanged method.
  ''' </summary>
  Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

  ''' <summary>Properties aktualisieren
  ''' </summary>
  ''' <param name="Name">Name der Property, die geändert wurde</param>
  Public Sub PropertyChanged(Name As String)
    ' Auto-properties such as Dateiname and VorgabeHKZ do not call this, so bindings to them are
    ' not notified of changes.
    RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))

  End Sub

#End Region

End Class
