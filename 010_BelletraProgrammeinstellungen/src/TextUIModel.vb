Imports Belletra.Basis.Attributes
Imports Belletra.Basis.WPF
Imports Belletra.Basis.Datentypen.UtilString

''' <summary>
''' One predefined text. Kürzel and Kennung together form the key, matching the Nummer and Kennung
''' columns. Kürzel holds at most 5 characters and Kurzbezeichnung at most 20.
''' </summary>
Public Class TextUIModel
    Inherits BelletraUIModelBase

    <BelletraUIModel(DataField:="Nummer", PrimaryKey:=True, UniqueField:=False, NullAllowed:=False, EmptyStringAllowed:=False, MaxStringLength:=5)>
    Public Property Kürzel As String

    <BelletraUIModel(DataField:="Kennung", PrimaryKey:=True, UniqueField:=False, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property Kennung As Int16

    <BelletraUIModel(DataField:="Bezeichnung", MaxStringLength:=20)>
    Public Property Kurzbezeichnung As String


    <BelletraUIModel()>
    Public Property Text As String

    <BelletraUIModel()>
    Public Property Standard As Byte
End Class
