' Reads and writes UGS interface files, which consist of one header line starting with "V"
' followed by data lines starting with "A". ReadFile turns lines into clsUGSSatz_V and
' clsUGSSatz_A records, built by the overridable factory methods, and fills the header and data
' collections. WriteFile writes the header, data and footer collections back in that order and
' reports each record through DatensatzExportiert. The constructor makes all three collections
' clsUGSPositionCollection, which ErweiterteUGS relies on when it casts Datenzeilen.
Option Compare Text
Imports System.IO
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.DataSets

Public Class clsUGSImportExport
    Inherits clsBaseFileImportExport

    Public Overrides Function CanComputeFile(ByVal FileName As String) As Boolean
        Dim enmDateiTyp As TypSchnittstellendateiArt
        enmDateiTyp = clsBaseFileImportExport.GetDateityp(FileName)
        Return (enmDateiTyp = TypSchnittstellendateiArt.UGS)
    End Function
    Public Overrides Function CreateNewInstance() As clsBaseFileImportExport
        Return New clsUGSImportExport
    End Function

    ''' <summary>
    ''' The returned array has two slots: only index 1 holds the new data record, tied to P, while
    ''' index 0 stays Nothing.
    ''' </summary>
    Public Overrides Function CreateNewElements(P As clsBaseProjektRegiePosition) As clsBaseImportExportSatz()
        Dim obj(1) As clsBaseImportExportSatz
        obj(1) = CreateSatz_A()
        obj(1).AuftragPosition = P
        Return obj
    End Function

    ''' <summary>
    ''' Record numbers are the collection's current count plus one, so records are numbered in the
    ''' order they are created.
    ''' </summary>
    Public Overridable Function CreateSatz_V() As clsUGSSatz_V
        Return New clsUGSSatz_V(Kopfzeilen, Kopfzeilen.Count + 1, "")
    End Function
    Public Overridable Function CreateSatz_A() As clsUGSSatz_A
        Return New clsUGSSatz_A(Datenzeilen, Datenzeilen.Count + 1, "")
    End Function

    Public Overrides Property Dateiname As String
        Get
            Return MyBase.Dateiname
        End Get
        Set(value As String)
            MyBase.Dateiname = value
            ' The setter also notifies ShowVorlaufFelder, so bindings that depend on the file name
            ' refresh.
            PropertyChanged("ShowVorlaufFelder")
        End Set
    End Property

    Private blnErweiterteUGS As Boolean = False
    Public Property ErweiterteUGS As Boolean
        Get
            Return blnErweiterteUGS
        End Get
        Set(value As Boolean)
            blnErweiterteUGS = value
            ' The flag is also pushed into the data collection; the cast holds because the
            ' constructor assigns a clsUGSPositionCollection.
            CType(Datenzeilen, clsUGSPositionCollection).ErweiterteUGS = value
            PropertyChanged("ErweiterteUGS")
        End Set
    End Property

    ''' <summary>
    ''' Treats a file as UGS when its first line starts with "V" and more than 80 % of the checked
    ''' later lines start with "A"; e.g. 9 of 10 gives 0.9 and passes, while 8 of 10 gives exactly
    ''' 0.8 and fails.
    ''' </summary>
    Public Shared Function IsUGSDatei(Filename As String) As Boolean
        Dim tsr As Integer = FreeFile()
        Dim Zeilen As Integer = 0
        Dim AZeilen As Integer = 0

        IsUGSDatei = False
        'Prüfen, ob UGS-Datei durch Öffnen mit INPUT
        FileOpen(tsr, Filename, OpenMode.Input)
        If Not EOF(tsr) Then
            Dim Zeile As String = LineInput(tsr)
            If Left(Zeile, 1) = "V" Then
                ' This second line is read without being checked or counted; Zeilen counts only
                ' lines from the third onward.
                Zeile = LineInput(tsr)
                While Not EOF(tsr)
                    Zeilen += 1
                    Zeile = LineInput(tsr)
                    Select Case Zeile.First
                        Case "A"c
                            AZeilen += 1
                    End Select
                End While
                IsUGSDatei = (AZeilen / Zeilen > 0.8)
            End If
        Else
            IsUGSDatei = False
        End If
        FileClose(tsr)
    End Function


    ''' <summary>
    ''' Returns True for an empty file and leaves both collections as they were; a file whose first
    ''' line is not a header returns False after the collections have been cleared.
    ''' </summary>
    Public Overrides Function ReadFile(ByVal FileName As String) As Boolean
        Try
            Dim tsr As Integer = FreeFile()

            FileOpen(tsr, FileName, OpenMode.Input)
            ReadFile = True
            Try
                If Not EOF(tsr) Then
                    Dim Zeile As String = LineInput(tsr)

                    Kopfzeilen.Clear()
                    Datenzeilen.Clear()

                    If Left(Zeile, 1) = "V" Then
                        ' The header counts as extended when it is longer than 103 characters and
                        ' holds non-blank text somewhere from column 88 onward.
                        If Zeile.Length > 103 AndAlso Trim(Mid(Zeile, 88, 80)) <> "" Then
                            ErweiterteUGS = True
                        Else
                            ErweiterteUGS = False
                        End If
                        Dim objSatz_V As clsUGSSatz_V = CreateSatz_V()
                        objSatz_V.TryParse(Zeile)
                        Kopfzeilen.Add(objSatz_V)

                        While Not EOF(tsr)
                            Zeile = LineInput(tsr)
                            ' Only "A" lines become records; any other line type is skipped.
                            Select Case Zeile.First
                                Case "A"c
                                    Dim objSatz_A As clsUGSSatz_A = CreateSatz_A()
                                    objSatz_A.TryParse(Zeile)
                                    objDatenzeilen.Add(objSatz_A)
                            End Select
                        End While
                        ReadFile = True
                    Else
                        ReadFile = False
                    End If
                End If
            Catch ex As Exception
                ReadFile = False
                ' Read or parse errors are shown in a message box and yield False; the Finally
                ' block still closes the file handle.
                MsgBox(ex.ToString)
            Finally
                FileClose(tsr)
            End Try
        Catch ex As Exception
            ' Failures before the inner block, such as a file that cannot be opened, return False
            ' without a message.
            ReadFile = False
        End Try
        ' Notifications for all three collections go out whatever the outcome.
        PropertyChanged("Kopfzeilen")
        PropertyChanged("Datenzeilen")
        PropertyChanged("Fusszeilen")

    End Function

    Public Overrides Function WriteFile(ByVal FileName As String) As Boolean
        Dim tsr As Integer = FreeFile()
        Dim f As FileStream
        Dim m_fs As StreamWriter

        f = New FileStream(FileName, FileMode.Create)
        ' Code page 850 is the DOS Western European code page; FileMode.Create overwrites an
        ' existing file.
        m_fs = New StreamWriter(f, System.Text.Encoding.GetEncoding(850))

        If objKopfzeilen IsNot Nothing Then
            For Each A As clsBaseImportExportSatz In objKopfzeilen.Items
                A.Write(m_fs)
                DatensatzExportiert(A)
            Next
        End If
        If objDatenzeilen IsNot Nothing Then
            For Each A As clsBaseImportExportSatz In objDatenzeilen.Items
                'auch gelöschte Datensätze müssen beim Export übertragen werden
                A.Write(m_fs)
                DatensatzExportiert(A)
            Next
        End If
        If objFusszeilen IsNot Nothing Then
            For Each A As clsBaseImportExportSatz In objFusszeilen.Items
                A.Write(m_fs)
                DatensatzExportiert(A)

            Next
        End If
        m_fs.Close()
        m_fs.Dispose()
        ' Exceptions while opening or writing propagate to the caller rather than being turned
        ' into False.
        Return True
    End Function

    Public Sub New()
        MyBase.New()
        Datenzeilen = New clsUGSPositionCollection(Me)
        Kopfzeilen = New clsUGSPositionCollection(Me)
        Fusszeilen = New clsUGSPositionCollection(Me)
    End Sub
End Class
