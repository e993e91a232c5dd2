' Manages picture folders for tree nodes. Each folder is named after a numeric id below the data
' path, and a picture node keeps that id as its ObjektID. New ids are the highest ObjektID among
' KD_Baum rows with Typ 9, plus one, so an id counts as taken only once a row stores it.
Imports Quatero.Basis.Datentypen

Public Class KDBilderProvider

    ''' <summary>
    ''' Creates the folder but writes nothing to the database, so until a node stores the id, a
    ''' second call returns the same number.
    ''' </summary>
    Public Shared Function BilderPfadAnlegen() As Integer
        Dim nBilderID As Integer = GetNeueBilderID()
        CreateBilderPfad(nBilderID)
        Return nBilderID
    End Function

    Public Shared Function GetNeueBilderID() As Integer
        Return UtilInt.NZ(KDConnect.SqlConnector.DMax("ObjektID", "KD_Baum", "Typ=" & 9)) + 1
    End Function

    ''' <summary>
    ''' Example: id 17 gives DatenPfad followed by KD_Bilder\17\.
    ''' </summary>
    Public Shared Function GetBilderPfad(ByVal nBilderID As Integer) As String
        Return Basis.App.ProgPfad.DatenPfad & "KD_Bilder\" & nBilderID & "\"
    End Function

    Public Shared Sub CreateBilderPfad(ByVal nBilderID As Integer)

        Dim sPfad As String = GetBilderPfad(nBilderID)
        IO.Directory.CreateDirectory(sPfad)

    End Sub

    Public Shared Sub KopiereBilderPfad(ByVal nSourceBilderID As Integer, ByVal nZielBilderID As Integer)
        Basis.IxmeTo.UtilDienst.CopyAll(GetBilderPfad(nSourceBilderID), GetBilderPfad(nZielBilderID))
    End Sub

    ''' <summary>
    ''' Counts the files in the folder and all its subfolders; a missing folder counts as 0.
    ''' </summary>
    Public Shared Function GetAnzahlDokumente(ByVal nBilderID As Integer) As Integer
        ' Anzahl aller enthaltenen Dateien, auch in Unterverzeichnissen
        Dim nSum As Integer = 0
        Dim sRoot As String = GetBilderPfad(nBilderID)
        If IO.Directory.Exists(sRoot) Then
            Dim sa() As String = IO.Directory.GetFiles(sRoot, "*.*", IO.SearchOption.AllDirectories)
            If Not sa Is Nothing Then
                nSum = sa.Count()
            End If
        End If
        Return nSum
    End Function

    ''' <summary>
    ''' Ids of 0 or less are ignored. The folder is deleted recursively, and a failure is only shown
    ''' in a message, not passed on.
    ''' </summary>
    Public Shared Sub BilderPfadLöschen(ByVal nBilderID As Integer)
        If nBilderID <= 0 Then
            Exit Sub
        End If

        Dim sBilderPfad As String = GetBilderPfad(nBilderID)
        If IO.Directory.Exists(sBilderPfad) Then
            Try
                IO.Directory.Delete(sBilderPfad, True)
            Catch ex As Exception
                MsgBox("Beim Löschen des Bilderpfades ist ein Problem aufgetreten." & ControlChars.CrLf & ex.Message, MsgBoxStyle.Exclamation, "Kundendienst - Bilder löschen")
            End Try
        End If
    End Sub

End Class
