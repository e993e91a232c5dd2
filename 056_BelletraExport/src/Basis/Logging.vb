Namespace Global.Belletra.Basis
    ''' <summary>
    ''' The Belletra program log: one line per entry with time, module, level and text, written to
    ''' the trace listeners of the process (the host decides where they go). An instance logs the
    ''' errors of one area of work under its module and area name.
    ''' </summary>
    Public NotInheritable Class Logging
        Implements IDisposable
        Public Enum LibrasModul
            Export = 25
            KBL_Orderman = 26
            Adressen
            Adressverwaltung
            AdrAuswahl
            Personalverwaltung
            Filialmodul
            Vierbasis
            POS
            DSFinVK
            HardwareModul
            WebBestell
            DruckEngine
            ArtikelStamm
            Inventur
        End Enum

        ''' <summary>Level of an entry; the values are those of Quatero.Basis.ProgLog.Wichtigkeit, which takes them.</summary>
        Public Enum Wichtigkeit
            Normal = 1
            Warnung = 2
        End Enum

        Private Shared Sub Schreiben(Modul As LibrasModul, Stufe As String, Text As String, Optional ex As System.Exception = Nothing)
            If ex IsNot Nothing Then Text &= " - " & ex.Message
            Trace.WriteLine(Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & Modul.ToString & vbTab & Stufe & vbTab & Text)
        End Sub

        Public Shared Sub Anlegen(Text As String, Modul As LibrasModul)
            Schreiben(Modul, "Eintrag", Text)
        End Sub

        Public Shared Sub Info(Modul As LibrasModul, Text As String)
            Schreiben(Modul, "Info", Text)
        End Sub

        Public Shared Sub Alert(Modul As LibrasModul, Text As String, Optional ex As System.Exception = Nothing)
            Schreiben(Modul, "Alert", Text, ex)
        End Sub

        Public Shared Sub Warn(Modul As LibrasModul, ex As System.Exception)
            Schreiben(Modul, "Warnung", "", ex)
        End Sub

        Public Shared Sub Warn(Modul As LibrasModul, Text As String, Optional ex As System.Exception = Nothing)
            Schreiben(Modul, "Warnung", Text, ex)
        End Sub

        Public Shared Sub Exception(Modul As LibrasModul, ex As System.Exception)
            Schreiben(Modul, "Fehler", "", ex)
        End Sub

        Private ReadOnly m_Modul As LibrasModul
        Private ReadOnly m_Bereich As String

        Public Sub New(Modul As LibrasModul, Bereich As String)
            m_Modul = Modul
            m_Bereich = Bereich
        End Sub

        ''' <summary>Logs an error of the area.</summary>
        Public Sub Create(ex As System.Exception)
            Schreiben(m_Modul, "Fehler", m_Bereich, ex)
        End Sub

        ''' <summary>The entries are written at once; there is nothing to release.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
