' Holds one invoice attachment (path, name, type code, issuer ID, MIME code, transmit flag) and
' writes it Base64-embedded as a ram:AdditionalReferencedDocument element into a ZUGFeRD 2.1 XML
' document. Setters mark the object modified, call the overridable PropertyChanged hook and mostly
' call ZUGFeRDDatenChanged; those for MimeCode, TypeCode and IssuerAssignedID also raise
' ZUGFeRDBegingungenErfuelltChanged, so listeners can refresh ZUGFeRD_Meldungen and the condition
' flag. ToString and ReadFromString persist the object as a pipe-separated line. Setting Filename
' derives MimeCode from the extension, so assignment order matters.
Imports Quatero.Basis.Interfaces
Imports System.IO
Imports System.Convert

''' <summary>
''' Anhang einer Rechnung mit Informationen zum korrekten Übertragen auf elektronischem Weg (ZUGFeRD)
''' </summary>
Public Class clsZUGFeRD_Dateianhang
    Implements IZUGFeRD_Dateianhang

    Private blnUebertragen As Boolean   'Muss im Zusammenhang mit ZUGFeRD mit in den Datensatz eingebettet werden

    ''' <summary>
    ''' Empty overridable hook called by the setters of Uebertragen, MimeCode, TypeCode, and of
    ''' Filename and IssuerAssignedID on change, so derived classes can react to data that ends up
    ''' in the ZUGFeRD output.
    ''' </summary>
    Public Overridable Overloads Sub ZUGFeRDDatenChanged() Implements IZUGFeRD_Dateianhang.ZUGFeRDDatenChanged
    End Sub

    Public Property Uebertragen() As Boolean Implements IZUGFeRD_Dateianhang.Uebertragen
        Get
            Return blnUebertragen
        End Get
        Set(ByVal value As Boolean)
            ' Notifies and calls the hook on every assignment, but leaves Modified unchanged.
            blnUebertragen = value
            PropertyChanged("Uebertragen")
            ZUGFeRDDatenChanged()
        End Set
    End Property

    ''' <summary>
    ''' Set to True by any actual change of MimeCode, Filename, Name, TypeCode or IssuerAssignedID;
    ''' nothing in this class sets it back.
    ''' </summary>
    Private blnModified As Boolean
    ReadOnly Property Modified() As Boolean Implements IZUGFeRD_Dateianhang.Modified
        Get
            Return blnModified
        End Get
    End Property

    Const cZUGFeRD_Meldungen = "ZUGFeRD_Meldungen"
    ''' <summary>
    ''' Collects one German message per failed check, each followed by ", ", then cuts the last
    ''' separator; an invalid MIME code plus an empty IssuerAssignedID gives "ungültiger MimeCode,
    ''' Dokumentenkennung muss angegeben werden". When every check passes the result is empty; file
    ''' existence is not part of these messages.
    ''' </summary>
    Public ReadOnly Property ZUGFeRD_Meldungen() As String Implements IZUGFeRD_Dateianhang.ZUGFeRD_Meldungen
        Get
            Dim strM As String = ""
            If Not MimeCode_Ok Then
                strM = "ungültiger MimeCode, "
            End If
            If Not ValidTypeCode(TypeCode) Then
                strM &= "ungültige Art (TypeCode), "
            End If
            If IssuerAssignedID = "" Then
                strM &= "Dokumentenkennung muss angegeben werden, "
            End If
            If strM <> "" Then
                Return Left(strM, strM.Length - 2)
            Else
                Return strM
            End If
        End Get
    End Property

    ReadOnly Property ZUGFeRDBegingungenErfuellt() As Boolean Implements IZUGFeRD_Dateianhang.ZUGFeRDBegingungenErfuellt
        Get
            ' True whenever the attachment is not to be transmitted; otherwise the MIME code, type
            ' code and issuer ID must be valid and the file must exist on disk.
            Return (Not Uebertragen) OrElse _
                (ValidMimeCode(MimeCode) AndAlso _
                    ValidTypeCode(TypeCode) AndAlso _
                    IssuerAssignedID <> "" AndAlso FileExists)
        End Get
    End Property


    Private Function GetMimeCodeFromFilename(ByVal FN As String) As String
        ' Compares the last four characters in lower case, so ".PDF" matches; ".jpeg" has five
        ' characters, hence the "jpeg" case. The two spreadsheet types are never derived and yield
        ' an empty string.
        Select Case Right(FN, 4).ToLower
            Case ".pdf"
                Return "application/pdf"
            Case ".png"
                Return "image/png"
            Case ".jpg", "jpeg"
                Return "image/jpeg"
            Case ".csv"
                Return "text/csv"
            Case Else
                Return ""
        End Select
    End Function


    Private strMimeCode As String
    Property MimeCode() As String Implements IZUGFeRD_Dateianhang.MimeCode
        Get
            Return strMimeCode
        End Get
        Set(ByVal value As String)
            ' Modified and the MimeCode and MimeCode_Ok notifications follow only a real change,
            ' but the message text, the condition event and the hook fire on every assignment, so
            ' assigning the current value still refreshes them.
            If strMimeCode <> value Then
                strMimeCode = value
                blnModified = True
                PropertyChanged("MimeCode")
                PropertyChanged("MimeCode_Ok")
            End If
            PropertyChanged(cZUGFeRD_Meldungen)
            RaiseEvent_ZUGFeRDBegingungenErfuelltChanged()
            ZUGFeRDDatenChanged()
        End Set
    End Property

    Private strFilename As String
    Overridable Overloads Property Filename() As String Implements IZUGFeRD_Dateianhang.Filename
        Get
            Return strFilename
        End Get
        Set(ByVal value As String)
            If strFilename <> value Then
                strFilename = value
                blnModified = True
                PropertyChanged("Filename")
                PropertyChanged("FilenameOnly")
                ' Only a recognised extension replaces MimeCode, through its setter and therefore
                ' with its notifications; otherwise the previous MIME code stays.
                If GetMimeCodeFromFilename(Filename) <> "" Then
                    MimeCode = GetMimeCodeFromFilename(Filename)
                End If
                ZUGFeRDDatenChanged()
            End If
        End Set
    End Property

    Property FilenameOnly() As String Implements IZUGFeRD_Dateianhang.FilenameOnly
        Get
            Try
                ' Any exception from GetFileName gives an empty string instead of propagating.
                Return IO.Path.GetFileName(Filename)
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(ByVal value As String)
            ' An empty name is ignored; otherwise the directory of the current Filename is kept,
            ' the new name is appended and the result goes through the Filename setter.
            If value <> "" Then
                Filename = IO.Path.Combine(IO.Path.GetDirectoryName(Filename), value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Overridable source of the path written by ToString; the base version returns Filename
    ''' unchanged.
    ''' </summary>
    Overridable Overloads Function FilenameAllgemein() As String Implements IZUGFeRD_Dateianhang.FilenameAllgemein
        Return Filename
    End Function

    Public ReadOnly Property FileExists() As Boolean Implements IZUGFeRD_Dateianhang.FileExists
        Get
            Return File.Exists(Filename)
        End Get
    End Property

    Private strName As String
    Property Name() As String Implements IZUGFeRD_Dateianhang.Name
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            If strName <> value Then
                strName = value
                blnModified = True
                PropertyChanged("Name")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 916, listed as Referenzpapier in DocumentTypeCodes2_1; the constructor keeps
    ''' this value when it is passed an empty type code.
    ''' </summary>
    Private strTypeCode As String = "916"
    Property TypeCode() As String Implements IZUGFeRD_Dateianhang.TypeCode
        Get
            Return strTypeCode
        End Get
        Set(ByVal value As String)
            If strTypeCode <> value Then
                strTypeCode = value
                blnModified = True
                PropertyChanged("TypeCode")
            End If
            PropertyChanged(cZUGFeRD_Meldungen)
            RaiseEvent_ZUGFeRDBegingungenErfuelltChanged()
            ZUGFeRDDatenChanged()
        End Set
    End Property

    Protected Function ValidTypeCode(ByVal TC As String) As Boolean
        ' Wrapping the trimmed code in semicolons forces a whole-entry match, so " 916 " passes,
        ' while "5" or "13" are not found inside 50 or 130.
        Return InStr(";50;130;916;", ";" & TC.Trim & ";") > 0
    End Function

    Private strIssuerAssignedID As String
    Property IssuerAssignedID() As String Implements IZUGFeRD_Dateianhang.IssuerAssignedID
        Get
            Return strIssuerAssignedID
        End Get
        Set(ByVal value As String)
            If strIssuerAssignedID <> value Then
                strIssuerAssignedID = value
                blnModified = True
                PropertyChanged("IssuerAssignedID")
                PropertyChanged(cZUGFeRD_Meldungen)
                RaiseEvent_ZUGFeRDBegingungenErfuelltChanged()
                ZUGFeRDDatenChanged()
            End If
        End Set
    End Property

    ReadOnly Property MimeCode_Ok() As Boolean Implements IZUGFeRD_Dateianhang.MimeCode_Ok
        Get
            ' The empty check is needed because ValidMimeCode("") would find ";" in the list and
            ' return True.
            Return MimeCode <> "" AndAlso ValidMimeCode(MimeCode)
        End Get
    End Property
    Const C_MimeCodes As String = "application/pdf;image/png;image/jpeg;text/csv;application/vnd.openxmlformats-officedocument.spreadsheetml.sheet;application/vnd.oasis.opendocument.spreadsheet;"
    Protected Function ValidMimeCode(ByVal MC As String) As Boolean
        ' Appending ";" requires the code to end where a list entry ends; the list holds the same
        ' six types as Mimecodes_ZUGFeRD2_1.
        Return InStr(C_MimeCodes, MC & ";") > 0
    End Function

    ''' <summary>
    ''' Appends one ram:AdditionalReferencedDocument below objDestNode and returns it. Elements are
    ''' created in the strRAMUri namespace as IssuerAssignedID, TypeCode, Name and the embedded
    ''' file, in that order. When the attachment is not to be transmitted or fails the conditions,
    ''' it returns Nothing and leaves the document untouched.
    ''' </summary>
    Public Function AddToZUGFeRD2_1(ByVal DestDoc As Xml.XmlDocument, _
                                    ByVal objDestNode As Xml.XmlNode, _
                                    ByVal strRAMUri As String, _
                                    ByVal XRechnungErstellen As Boolean) As Xml.XmlNode

        If Me.Uebertragen AndAlso Me.ZUGFeRDBegingungenErfuellt Then

            Dim DocNode As Xml.XmlNode = objDestNode.AppendChild(DestDoc.CreateElement("ram:AdditionalReferencedDocument", strRAMUri))
            With DocNode

                'E202-00 Dokumentenkennung
                'Schlüssel: BR-DE-6
                'Regel: Eine eindeutige Identifikationsnummer für jede mit dem Referenzpapier verbundene Datei. Innerhalb des Eigentümerbereichs der Dokumentenkennung eindeutig vergeben.
                'XRechnung: Muss (in Deutschland/Deutsche Leitweg-ID)
                ' <ram:IssuerAssignedID>E-00815</ram:IssuerAssignedID>
                .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:IssuerAssignedID", Me.IssuerAssignedID))

                'E202-05 Dokumenttyp
                'Schlüssel: BR-DE-7
                'Regel: Textlicher Beschreibung des Typs der Datei Referenzpapier.
                'XRechnung: Muss ("Referenzpapier")
                '<ram:TypeCode></ram:TypeCode>
                'Codelist: Rechnungsart 
                '130 	Rechnungsdatenblatt
                '50 	Validated priced tender (M=MANDATORY) 
                '916 	Referenzpapier 

                '<ram:Name></ram:Name>
                'Code list of MIME-Codes
                '<ram:AttachmentBinaryObject 
                'mimeCode="application/pdf" 
                'filename="XXXXX.pdf">MN==</ram:AttachmentBinaryObject>
                .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:TypeCode", Me.TypeCode))
                .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", Me.Name))

                'E202-11 Einbettung des Referenzpapiers
                'Das Referenzpapier ist in den Datensatz einzubetten. Die Zugriffsdateinamens muss
                '"|ATTACHMENT|" und der Name der übergebenen Datei sein (siehe rücksprache
                'bei Herausgeber des Referenzpapiers)
                'Schlüssel: BR-DE-1/8
                'Regel: Das Referenzpapier ist in den Datensatz einzubetten. Die Zugriffs-URL muss "|ATTACHMENT|"
                'und der Name der übergebenen Datei sein.
                'XRechnung: Muss (eingebettet in den Datensatz)
                '<ram:AttachmentBinaryObject mimeCode="application/pdf" filename="XXXXX.pdf">., </ram:AttachmentBinaryObject>
                Dim AttachmentNode As Xml.XmlNode = .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:AttachmentBinaryObject", ToBase64String(File.ReadAllBytes(Me.Filename))))
                ' The file is read whole and Base64-encoded as the element text; mimeCode and
                ' filename are then added as attributes.
                clsXMLObjectPropertyConnector.SetAttribute(AttachmentNode, "mimeCode", Me.MimeCode)
                ' Only the file name, without its directory, goes into the output.
                clsXMLObjectPropertyConnector.SetAttribute(AttachmentNode, "filename", IO.Path.GetFileName(Me.Filename))

            End With

            Return DocNode

        Else
            Return Nothing
        End If

    End Function

    Public Event ZUGFeRDBegingungenErfuelltChanged() Implements IZUGFeRD_Dateianhang.ZUGFeRDBegingungenErfuelltChanged
    ''' <summary>
    ''' Raises the event for listeners that re-evaluate ZUGFeRDBegingungenErfuellt; the MimeCode,
    ''' TypeCode and IssuerAssignedID setters call it.
    ''' </summary>
    Sub RaiseEvent_ZUGFeRDBegingungenErfuelltChanged() Implements IZUGFeRD_Dateianhang.RaiseEvent_ZUGFeRDBegingungenErfuelltChanged
        RaiseEvent ZUGFeRDBegingungenErfuelltChanged()
    End Sub

    Const cSep As String = "|"

    ''' <summary>
    ''' Writes six pipe-separated fields in the order ReadFromString expects; CInt(True) is -1, so a
    ''' transmitted PDF gives, e.g., "C:\a.pdf|Offer|916|X1|application/pdf|-1".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me.FilenameAllgemein & cSep & _
            Me.Name & cSep & _
            Me.TypeCode & cSep & _
            Me.IssuerAssignedID & cSep & _
            Me.MimeCode & cSep & _
            CInt(Me.Uebertragen)
    End Function

    ''' <summary>
    ''' Requires at least five fields (path, name, type code, issuer ID, MIME code) and throws
    ''' ArgumentException otherwise.
    ''' </summary>
    Sub ReadFromString(ByVal S As String)
        Dim D() As String = S.Split(cSep)
        If UBound(D) >= 4 Then
            ' Filename is assigned first, so the MIME code derived from its extension is then
            ' replaced by the stored fifth field.
            Me.Filename = D(0)
            Me.Name = D(1)
            Me.TypeCode = D(2)
            Me.IssuerAssignedID = D(3)
            Me.MimeCode = D(4)
            If strMimeCode = "" Then
                'Für Kompatibilität hereingeholt, anfangs wurde MimeCode nicht mitübertragen
                Me.MimeCode = Me.MimeCode
            End If
            If UBound(D) >= 5 Then
                ' Compares the text numerically: "0" gives False, and "-1" as written by ToString
                ' gives True.
                Me.Uebertragen = (D(5) <> 0)
            Else
                ' Strings without a sixth field count as transmitted; 1 converts to True.
                Me.Uebertragen = 1
            End If
        Else
            Throw New ArgumentException("S ist keine gültige Dateiangabe")
        End If
    End Sub

    Public Sub New(ByVal S As String)
        ReadFromString(S)
    End Sub

    Public Sub New(ByVal _Mimecode As String, _
                   ByVal _Filename As String, _
                   ByVal _Name As String, _
                   ByVal _TypeCode As String, _
                   ByVal _IssuerAssignedID As String, _
                   ByVal _Uebertragen As Boolean)
        ' MimeCode is assigned before Filename, so a recognised extension overrides it: text/csv
        ' passed with a.pdf ends as application/pdf.
        Me.MimeCode = _Mimecode
        Me.Filename = _Filename
        Me.Name = _Name
        ' An empty type code keeps the default 916.
        If _TypeCode <> "" Then Me.TypeCode = _TypeCode
        Me.IssuerAssignedID = _IssuerAssignedID
        Me.Uebertragen = _Uebertragen
    End Sub

    ''' <summary>
    ''' Empty overridable hook that receives the name of each changed property, including
    ''' ZUGFeRD_Meldungen and MimeCode_Ok.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String)
    End Sub

End Class
