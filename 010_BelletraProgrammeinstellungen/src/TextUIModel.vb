' Bindable model of one text entry; each attribute maps a property to a data field. Kürzel and
' Kennung are both flagged as primary key, so together they identify a row.
Imports Belletra.Basis.Attributes
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen.UtilString

Public Class TextUIModel
    Inherits EvrovanUIModelBase

    ''' <summary>
    ''' Kürzel is stored in the Nummer field and is limited to 5 characters.
    ''' </summary>
    <EvrovanUIModel(DataField:="Nummer", PrimaryKey:=True, UniqueField:=False, NullAllowed:=False, EmptyStringAllowed:=False, MaxStringLength:=5)>
    Public Property Kürzel As String

    <EvrovanUIModel(DataField:="Kennung", PrimaryKey:=True, UniqueField:=False, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property Kennung As Int16

    <EvrovanUIModel(DataField:="Bezeichnung", MaxStringLength:=20)>
    Public Property Kurzbezeichnung As String


    <EvrovanUIModel()>
    Public Property Text As String

    <EvrovanUIModel()>
    Public Property Standard As Byte
End Class
