''' <summary>
''' Editable row wrapper that adds name-based property access via reflection, and a save that goes
''' through the table adapter handed to its constructor.
''' </summary>
Public Class clsDaten_BestellElementeAuswahlTMP_Row
    Inherits clsDaten_BestellElementeAuswahlTMP_Row_Definition
    ''' <summary>
    ''' GetProperty looks up a public property by exact name on the runtime type. An unknown name
    ''' returns Nothing, so callers cannot tell a missing property from a property whose value is
    ''' Nothing.
    ''' </summary>
    Public Function Get_Property(ByVal PropName As String) As Object
        Dim PI As System.Reflection.PropertyInfo

        Dim TP As Type = Me.GetType

        PI = TP.GetProperty(PropName)
        If PI IsNot Nothing Then
            Return PI.GetValue(Me, Nothing)
        End If

        Return Nothing
    End Function
    ''' <summary>
    ''' An unknown name is silently ignored. A value of the wrong type makes SetValue throw instead.
    ''' </summary>
    Public Sub Set_Property(ByVal PropName As String, ByVal Value As Object)
        Dim PI As System.Reflection.PropertyInfo

        Dim TP As Type = Me.GetType

        PI = TP.GetProperty(PropName)
        If PI IsNot Nothing Then
            PI.SetValue(Me, Value, Nothing)
        End If

    End Sub

    Private BeimSpeichern As Boolean = False

    ''' <summary>
    ''' BeimSpeichern skips a nested call made while Update is still running, so only the outer call
    ''' writes.
    ''' </summary>
    Sub Speichern()
        If BeimSpeichern = False Then
            BeimSpeichern = True
            objElementeTableAdapter.Update(Row)
            BeimSpeichern = False
        End If
    End Sub


    Dim objElementeTableAdapter As Daten.BestellElementeAuswahlTMPTableAdapters.BestellElementeAuswahlTMPTableAdapter
    Sub New(ByVal R As BestellElementeAuswahlTMP.BestellElementeAuswahlTMPRow,
            ByVal objElementeTableAdapter As Daten.BestellElementeAuswahlTMPTableAdapters.BestellElementeAuswahlTMPTableAdapter)
        MyBase.New(R)
        Me.Row = R
        Me.objElementeTableAdapter = objElementeTableAdapter
    End Sub
    Sub New()
        MyClass.New(Nothing,
                    Nothing)
    End Sub

End Class
