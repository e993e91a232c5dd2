''' <summary>
''' Abstract base for bibliography search sources. SucheStarten drives a subclass through
''' OpenDatabase, repeated SucheAbsetzen calls and CloseDatabase, while subclasses fill
''' objCurArtikel for each hit in GefundeneDatenÜbernehmen. The shared helper objects, the hit count
''' and the source name in curDB live here, so every subclass uses the same instances. All UI
''' updates go through Invoke on ObjectHandler.MainForm.
''' </summary>
Public MustInherit Class clsBaseBibliographieAPI
    ''' <summary>
    ''' Number of hits the current search reported. Subclasses set it and compare their progress
    ''' counter against it.
    ''' </summary>
    Public intAnzahlGefunden As Integer = 0
    ''' <summary>
    ''' Source label that subclasses copy into each article's DatenbankHerkunft.
    ''' </summary>
    Public curDB As String = ""
    Public objStrings As New clsString
    Public objUtil As New clsUtils
    Public objDouble As New clsDouble
    Public objEAN As New clsEAN
    ''' <summary>
    ''' Article currently being filled. A subclass assigns a fresh instance before each
    ''' GefundeneDatenÜbernehmen call.
    ''' </summary>
    Friend objCurArtikel As clsBaseArtikel

    Protected MustOverride Function SucheAbsetzen() As Boolean
    Protected MustOverride Function EndeErgebnisseErreicht() As Boolean
    Protected MustOverride Function EndeSucheErreicht() As Boolean

    Public MustOverride ReadOnly Property KurzBez() As String
    Public MustOverride Function OpenDatabase() As Boolean
    Public MustOverride Sub CloseDatabase()
    Protected MustOverride Function GefundeneDatenÜbernehmen() As Boolean
    Protected MustOverride Sub GetVerlagsdaten(ByVal objAdr As clsBaseAdresse)

    ''' <summary>
    ''' Returns False when OpenDatabase fails. Otherwise it returns True only if SucheAbsetzen
    ''' returned False at least once before returning True.
    ''' </summary>
    Public Function SucheStarten() As Boolean
        Me.AlternativeSucheAktiv = False
        If Me.OpenDatabase Then 'muss vor der eigentlichen Suche einmal aufgerufen werden, um den Pfad zur .mdb festzulegen
            Dim NichtGefunden As Boolean = False
            ' SucheAbsetzen is called repeatedly until it returns True, so a subclass signals
            ' completion, or failure, by returning True.
            Do Until SucheAbsetzen()
                NichtGefunden = True
            Loop
            Me.CloseDatabase()
            Return NichtGefunden
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Linear scan of ArtikelHandler.GefundeneArtikel by exact EAN match. With no match it returns
    ''' a new empty article, never Nothing.
    ''' </summary>
    Public Function ArtikelDetailsHolen(ByVal Suchbegriff As String) As clsBaseArtikel
        For Each objArt As clsBaseArtikel In ArtikelHandler.GefundeneArtikel
            If objArt.EAN = Suchbegriff Then Return objArt
        Next
        Return New clsBaseArtikel
    End Function

    Public Sub UpdateInfoLeiste(ByVal Nachricht As String, Optional ByVal Typ As HinweisTyp = HinweisTyp.Ok)
        Try
            ' Invoke marshals the call onto the main form's UI thread. Any exception is caught and
            ' dropped, so a failed status update does not abort the caller.
            ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_SetInfoLeiste(AddressOf ObjectHandler.MainForm.SetInfoLeiste.Invoke), Nachricht, Typ)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub UpdateHighlighting(ByRef cmd As ToolStripButton, ByVal DB As String, ByVal lst As List(Of clsBaseArtikel))
        ' Only the list's count is passed to the form, together with the button to highlight.
        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke), cmd, lst.Count)
    End Sub


    Public Delegate Function StartSuche(ByVal SuchBegriff As String) As Boolean
    Public Delegate Function ErgebnisseEOF() As Boolean

    Private strSucheStichwort As String
    Public Property SucheStichwort() As String
        Get
            Return strSucheStichwort
        End Get
        Set(ByVal value As String)
            strSucheStichwort = value
        End Set
    End Property
    Private strSucheVolltext As String = ""
    Public Property SucheVolltext() As String
        Get
            ' Normalises an assigned Nothing to an empty string, so callers can concatenate the
            ' value without a null check.
            If strSucheVolltext Is Nothing Then strSucheVolltext = ""
            Return strSucheVolltext
        End Get
        Set(ByVal value As String)
            strSucheVolltext = value
        End Set
    End Property
    Private blnSucheAktiviert As Boolean
    Public Property APISucheAktiviert() As Boolean
        Get
            Return blnSucheAktiviert
        End Get
        Set(ByVal value As Boolean)
            blnSucheAktiviert = value
        End Set
    End Property
    Private blnAlternativeSucheAktiv As Boolean = False
    ''' <summary>
    ''' SucheStarten resets this to False before every search run.
    ''' </summary>
    Public Property AlternativeSucheAktiv() As Boolean
        Get
            Return blnAlternativeSucheAktiv
        End Get
        Set(ByVal value As Boolean)
            blnAlternativeSucheAktiv = value

        End Set
    End Property

End Class
