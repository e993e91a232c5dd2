Partial Public Class clsKleinteilElementeCollection

    ''' <summary>
    ''' Structure data of a Regieauftrag: every line below a Teilrechnung (Z_HStufe1) gets it as
    ''' ParentPos, lines before the first one get Nothing; then StrukturChanged is raised.
    ''' </summary>
    Public Sub StrukturdatenAktualisieren()
        Dim Teilrechnung As clsKleinteilElementeEntity = Nothing
        For Each Pos As clsKleinteilElementeEntity In Me
            If Pos.Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe1 Then
                Pos.ParentPos = Nothing
                Teilrechnung = Pos
            Else
                Pos.ParentPos = Teilrechnung
            End If
        Next
        RaiseEvent StrukturChanged()
    End Sub
End Class
