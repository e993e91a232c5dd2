''' <summary>
''' A selection form that passes the row type and identifier straight through to UFrmKennung and
''' records whether it was closed with OK or Back, which the caller reads through AuswahlBestätigt.
''' </summary>
Public Class EvrovanPositionVearbeitungAuswahl

    ''' <summary>
    ''' The value is kept only in UFrmKennung, not in this class.
    ''' </summary>
    Property Zeilentyp As Integer
        Get
            Return UFrmKennung.Zeilentyp
        End Get
        Set(ByVal value As Integer)
            UFrmKennung.Zeilentyp = value
        End Set
    End Property

    Property Kennung As Integer
        Get
            Return UFrmKennung.Kennung
        End Get
        Set(ByVal value As Integer)
            UFrmKennung.Kennung = value
        End Set
    End Property

    ReadOnly Property KennungString As String
        Get
            Return UFrmKennung.KennungString
        End Get
    End Property

    ReadOnly Property AuswahlBestätigt As Boolean
        Get
            Return blnOK
        End Get
    End Property

    ''' <summary>
    ''' Stays False until OK is clicked, and both buttons close the form, so this flag alone shows
    ''' which button ended it.
    ''' </summary>
    Private blnOK As Boolean

    Private Sub Zurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zurück.Click
        blnOK = False
        Me.Close()
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        blnOK = True
        Me.Close()
    End Sub

End Class
