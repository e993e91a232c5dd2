''' <summary>
''' One entry of the heating-label code lists: the ID kept in the database, the code as it stands
''' in the XML, and the text shown to the user.
''' </summary>
Public Class HeatingLabelConst

    Public ReadOnly Property ID As Integer
    Public ReadOnly Property Code As String
    Public ReadOnly Property Beschreibung As String

    Public Sub New(ByVal ID As Integer, ByVal Code As String, ByVal Beschreibung As String)
        Me.ID = ID
        Me.Code = Code
        Me.Beschreibung = Beschreibung
    End Sub

End Class

''' <summary>
''' A product type of the heating label; FreieMengeMöglich tells whether its quantity may be entered freely.
''' </summary>
Public Class HeatingLabelProdukttyp
    Inherits HeatingLabelConst

    Public ReadOnly Property FreieMengeMöglich As Boolean

    Public Sub New(ByVal ID As Integer, ByVal Code As String, ByVal Beschreibung As String, ByVal FreieMengeMöglich As Boolean)
        MyBase.New(ID, Code, Beschreibung)
        Me.FreieMengeMöglich = FreieMengeMöglich
    End Sub

End Class
