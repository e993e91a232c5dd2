''' <summary>
''' Holds settings for the automatic article import: whether it runs, how often, whether imported
''' files are deleted, whether logging is on, and the KNV source's type, format, file path and CSV
''' delimiter. All members are plain get/set pairs except ImportIntervall, which replaces 0 with the
''' default interval. Values are held in memory only, and nothing here starts or runs an import.
''' </summary>
Public Class clsSettingsImport
    Private blnImportActivated As Boolean = False
    ''' <summary>
    ''' Imported files are deleted by default unless this is switched off.
    ''' </summary>
    Private blnDeleteFileAfterImport As Boolean = True
    ''' <summary>
    ''' The default interval is 3, and an interval of 0 is also mapped back to 3 by the getter.
    ''' </summary>
    Private intImportIntervall As Integer = 3
    Private blnActivateImportLog As Boolean = False

    ''' <summary>
    ''' The KNV import defaults to file-based import in BWA format with ";" as delimiter and no file
    ''' path.
    ''' </summary>
    Private int_KNV_ImportTyp As ArtikelImportTyp = ArtikelImportTyp.Filebased
    Private int_KNV_ImportFormat As ArtikelImportFormat = ArtikelImportFormat.BWA
    Private str_KNV_PfadImportdatei As String = ""
    Private str_KNV_CSVDelimiter As String = ";"

    Public Property ImportIntervall() As Integer
        Get
            ' A stored 0 is replaced by 3 and kept. For example, after setting 0, the next read
            ' returns 3. Negative values pass through unchanged.
            If intImportIntervall = 0 Then intImportIntervall = 3
            Return intImportIntervall
        End Get
        Set(ByVal value As Integer)
            intImportIntervall = value
        End Set
    End Property
    Public Property DeleteFileAfterImport() As Boolean
        Get
            Return blnDeleteFileAfterImport
        End Get
        Set(ByVal value As Boolean)
            blnDeleteFileAfterImport = value
        End Set
    End Property
    Public Property ImportActivated() As Boolean
        Get
            Return blnImportActivated
        End Get
        Set(ByVal value As Boolean)
            blnImportActivated = value

        End Set
    End Property

    Property KNV_ImportTyp() As ArtikelImportTyp
        Get
            Return int_KNV_ImportTyp
        End Get
        Set(ByVal value As ArtikelImportTyp)
            int_KNV_ImportTyp = value
        End Set
    End Property
    Property KNV_ImportFormat() As ArtikelImportFormat
        Get
            Return int_KNV_ImportFormat
        End Get
        Set(ByVal value As ArtikelImportFormat)
            int_KNV_ImportFormat = value
        End Set
    End Property
    Property KNV_PfadImportdatei() As String
        Get
            Return str_KNV_PfadImportdatei
        End Get
        Set(ByVal value As String)
            str_KNV_PfadImportdatei = value
        End Set
    End Property
    ''' <summary>
    ''' Held as a String, so a delimiter longer than one character is not rejected here.
    ''' </summary>
    Property KNV_CSVDelimiter() As String
        Get
            Return str_KNV_CSVDelimiter
        End Get
        Set(ByVal value As String)
            str_KNV_CSVDelimiter = value
        End Set
    End Property
    Public Property ActivateImportLog() As Boolean
        Get
            Return blnActivateImportLog
        End Get
        Set(ByVal value As Boolean)
            blnActivateImportLog = value
        End Set
    End Property

End Class
