' Defines one cart line, WarenkorbPosition, and the enumerations used by its fields and by related
' documents, all mapped by XmlSerializer to elements and text values of the Warenkorb XML
' namespace. A position is filled through its properties, turned into an XML string by Serialize
' and rebuilt by Deserialize. SaveToFile and LoadFromFile wrap those two with file input and
' output. Every one of these calls goes through one shared XmlSerializer that the private
' Serializer property creates on first use. The overloads are layered: a throwing form does the
' work, and Boolean forms call it, catch any exception and report it through ByRef parameters.
Imports System.ComponentModel
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text


Namespace WarenkorbXML


    ''' <summary>
    ''' One cart line. A value-type element that may be absent has a companion XxxSpecified flag.
    ''' XmlSerializer writes the element only when the flag is True, and sets the flag to True when
    ''' it reads that element. So setting NettoPreis = 12.5 without NettoPreisSpecified = True
    ''' leaves NettoPreis out of the XML, and a String left as Nothing produces no element at all.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Class WarenkorbPosition

        Private positionsKennzeichenField As PositionsKennzeichenTyp

        ''' <summary>
        ''' False by default, which keeps PositionsKennzeichen out of the output even though its
        ''' unset value, normal, is a valid member.
        ''' </summary>
        Private positionsKennzeichenFieldSpecified As Boolean

        Private handwerkerPositionsNrField As String

        Private handwerkerUnterPositionsNrField As String

        Private haendlerPositionsNrField As String

        Private haendlerUnterPositionsNrField As String

        ''' <summary>
        ''' The EAN is held as a Decimal, so a 13-digit code fits without overflow, but any leading
        ''' zero of the code is not kept.
        ''' </summary>
        Private eANField As Decimal

        Private eANFieldSpecified As Boolean

        Private hKZField As String

        Private artikelNrField As String

        Private artikelIDField As String

        Private bestellNrField As String

        Private mengeField As Decimal

        Private mengenEinheitField As MengeneinheitenTyp

        Private mengenEinheitFieldSpecified As Boolean

        Private mengenEinheitTextField As String

        Private kurztextField As String

        Private langtextField As String

        Private angebotsPreisField As Decimal

        Private angebotsPreisFieldSpecified As Boolean

        Private nettoPreisField As Decimal

        Private nettoPreisFieldSpecified As Boolean

        Private preisBasisField As Decimal

        Private preisBasisFieldSpecified As Boolean

        Private mehrwertsteuerField As Decimal

        Private mehrwertsteuerFieldSpecified As Boolean

        Private technischeKlaerungField As JaNein

        Private technischeKlaerungFieldSpecified As Boolean

        Private hinweisField As String

        Private fehlercodeField As String

        Private fehlertextField As String

        Private zuschlagField As Decimal

        Private zuschlagFieldSpecified As Boolean

        ''' <summary>
        ''' Created in the constructor, so RohstoffAnteil is already set on a new position and its
        ''' element is written unless a caller replaces it with Nothing.
        ''' </summary>
        Private rohstoffAnteilField As RohstoffAnteilTyp

        Private artikelArtField As ArtikelArtTyp

        Private artikelArtFieldSpecified As Boolean

        Private kurztext1Field As String

        Private kurztext2Field As String

        Private kurztext3Field As String

        Public Sub New()
            MyBase.New()
            Me.rohstoffAnteilField = New RohstoffAnteilTyp()
        End Sub

        ''' <summary>
        ''' The Order numbers 0 to 28 fix the element sequence. XmlSerializer requires Order on
        ''' every serialized member once any member uses it, so a new element needs its own Order,
        ''' and the numbers of later members may have to move.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property PositionsKennzeichen() As PositionsKennzeichenTyp
            Get
                Return Me.positionsKennzeichenField
            End Get
            Set(value As PositionsKennzeichenTyp)
                Me.positionsKennzeichenField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer links it to
        ''' PositionsKennzeichen by the name pattern member plus Specified, so renaming either
        ''' property breaks that link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PositionsKennzeichenSpecified() As Boolean
            Get
                Return Me.positionsKennzeichenFieldSpecified
            End Get
            Set(value As Boolean)
                Me.positionsKennzeichenFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property HandwerkerPositionsNr() As String
            Get
                Return Me.handwerkerPositionsNrField
            End Get
            Set(value As String)
                Me.handwerkerPositionsNrField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property HandwerkerUnterPositionsNr() As String
            Get
                Return Me.handwerkerUnterPositionsNrField
            End Get
            Set(value As String)
                Me.handwerkerUnterPositionsNrField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property HaendlerPositionsNr() As String
            Get
                Return Me.haendlerPositionsNrField
            End Get
            Set(value As String)
                Me.haendlerPositionsNrField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
        Public Property HaendlerUnterPositionsNr() As String
            Get
                Return Me.haendlerUnterPositionsNrField
            End Get
            Set(value As String)
                Me.haendlerUnterPositionsNrField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
        Public Property EAN() As Decimal
            Get
                Return Me.eANField
            End Get
            Set(value As Decimal)
                Me.eANField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be set True together with EAN: EAN = 4006381333931 with EANSpecified still False
        ''' produces no EAN element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EANSpecified() As Boolean
            Get
                Return Me.eANFieldSpecified
            End Get
            Set(value As Boolean)
                Me.eANFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)> _
        Public Property HKZ() As String
            Get
                Return Me.hKZField
            End Get
            Set(value As String)
                Me.hKZField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=7)> _
        Public Property ArtikelNr() As String
            Get
                Return Me.artikelNrField
            End Get
            Set(value As String)
                Me.artikelNrField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=8)> _
        Public Property ArtikelID() As String
            Get
                Return Me.artikelIDField
            End Get
            Set(value As String)
                Me.artikelIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=9)> _
        Public Property BestellNr() As String
            Get
                Return Me.bestellNrField
            End Get
            Set(value As String)
                Me.bestellNrField = value
            End Set
        End Property

        ''' <summary>
        ''' Menge has no Specified flag, so its element is always written, and an unset quantity
        ''' goes out as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)> _
        Public Property Menge() As Decimal
            Get
                Return Me.mengeField
            End Get
            Set(value As Decimal)
                Me.mengeField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as the XmlEnum text of the member, not the member name; see MengeneinheitenTyp,
        ''' where cm is written as cm³.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)> _
        Public Property MengenEinheit() As MengeneinheitenTyp
            Get
                Return Me.mengenEinheitField
            End Get
            Set(value As MengeneinheitenTyp)
                Me.mengenEinheitField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MengenEinheitSpecified() As Boolean
            Get
                Return Me.mengenEinheitFieldSpecified
            End Get
            Set(value As Boolean)
                Me.mengenEinheitFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=12)> _
        Public Property MengenEinheitText() As String
            Get
                Return Me.mengenEinheitTextField
            End Get
            Set(value As String)
                Me.mengenEinheitTextField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=13)> _
        Public Property Kurztext() As String
            Get
                Return Me.kurztextField
            End Get
            Set(value As String)
                Me.kurztextField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=14)> _
        Public Property Langtext() As String
            Get
                Return Me.langtextField
            End Get
            Set(value As String)
                Me.langtextField = value
            End Set
        End Property

        ''' <summary>
        ''' AngebotsPreis, NettoPreis, PreisBasis and Mehrwertsteuer each have their own flag, so a
        ''' line can carry a net price without an offer price. Each price set in code needs its own
        ''' flag to reach the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)> _
        Public Property AngebotsPreis() As Decimal
            Get
                Return Me.angebotsPreisField
            End Get
            Set(value As Decimal)
                Me.angebotsPreisField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AngebotsPreisSpecified() As Boolean
            Get
                Return Me.angebotsPreisFieldSpecified
            End Get
            Set(value As Boolean)
                Me.angebotsPreisFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=16)> _
        Public Property NettoPreis() As Decimal
            Get
                Return Me.nettoPreisField
            End Get
            Set(value As Decimal)
                Me.nettoPreisField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property NettoPreisSpecified() As Boolean
            Get
                Return Me.nettoPreisFieldSpecified
            End Get
            Set(value As Boolean)
                Me.nettoPreisFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=17)> _
        Public Property PreisBasis() As Decimal
            Get
                Return Me.preisBasisField
            End Get
            Set(value As Decimal)
                Me.preisBasisField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PreisBasisSpecified() As Boolean
            Get
                Return Me.preisBasisFieldSpecified
            End Get
            Set(value As Boolean)
                Me.preisBasisFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=18)> _
        Public Property Mehrwertsteuer() As Decimal
            Get
                Return Me.mehrwertsteuerField
            End Get
            Set(value As Decimal)
                Me.mehrwertsteuerField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MehrwertsteuerSpecified() As Boolean
            Get
                Return Me.mehrwertsteuerFieldSpecified
            End Get
            Set(value As Boolean)
                Me.mehrwertsteuerFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Ja is the first JaNein member and so is 0, which means an unset field holds Ja. Only
        ''' TechnischeKlaerungSpecified decides whether that value is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)> _
        Public Property TechnischeKlaerung() As JaNein
            Get
                Return Me.technischeKlaerungField
            End Get
            Set(value As JaNein)
                Me.technischeKlaerungField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TechnischeKlaerungSpecified() As Boolean
            Get
                Return Me.technischeKlaerungFieldSpecified
            End Get
            Set(value As Boolean)
                Me.technischeKlaerungFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=20)> _
        Public Property Hinweis() As String
            Get
                Return Me.hinweisField
            End Get
            Set(value As String)
                Me.hinweisField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as a String but mapped to the XML Schema integer type, which has no fixed size, so
        ''' the text is not bounded by any .NET integer range, for example 42.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Order:=21)> _
        Public Property Fehlercode() As String
            Get
                Return Me.fehlercodeField
            End Get
            Set(value As String)
                Me.fehlercodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Fehlertext and Hinweis are plain strings with no flag, so Nothing leaves the element
        ''' out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)> _
        Public Property Fehlertext() As String
            Get
                Return Me.fehlertextField
            End Get
            Set(value As String)
                Me.fehlertextField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=23)> _
        Public Property Zuschlag() As Decimal
            Get
                Return Me.zuschlagField
            End Get
            Set(value As Decimal)
                Me.zuschlagField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ZuschlagSpecified() As Boolean
            Get
                Return Me.zuschlagFieldSpecified
            End Get
            Set(value As Boolean)
                Me.zuschlagFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=24)> _
        Public Property RohstoffAnteil() As RohstoffAnteilTyp
            Get
                Return Me.rohstoffAnteilField
            End Get
            Set(value As RohstoffAnteilTyp)
                Me.rohstoffAnteilField = value
            End Set
        End Property

        ''' <summary>
        ''' This is the Warenkorb ArtikelArtTyp, which includes Angebotsposition; the EvrovanPad
        ''' enumeration of the same name is a separate type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)> _
        Public Property ArtikelArt() As ArtikelArtTyp
            Get
                Return Me.artikelArtField
            End Get
            Set(value As ArtikelArtTyp)
                Me.artikelArtField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ArtikelArtSpecified() As Boolean
            Get
                Return Me.artikelArtFieldSpecified
            End Get
            Set(value As Boolean)
                Me.artikelArtFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Kurztext1 to Kurztext3 come after all other elements (Order 26 to 28), apart from
        ''' Kurztext at Order 13.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)> _
        Public Property Kurztext1() As String
            Get
                Return Me.kurztext1Field
            End Get
            Set(value As String)
                Me.kurztext1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=27)> _
        Public Property Kurztext2() As String
            Get
                Return Me.kurztext2Field
            End Get
            Set(value As String)
                Me.kurztext2Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=28)> _
        Public Property Kurztext3() As String
            Get
                Return Me.kurztext3Field
            End Get
            Set(value As String)
                Me.kurztext3Field = value
            End Set
        End Property


        ''' <summary>
        ''' Shared by all instances and created lazily by Serializer. Building an XmlSerializer is
        ''' costly, so the instance is kept after first use.
        ''' </summary>
        Private Shared sSerializer As XmlSerializer

        Private Shared ReadOnly Property Serializer() As XmlSerializer
            Get
                ' A call that finds Nothing here builds the serializer; calls after that reuse the
                ' stored instance.
                If (sSerializer Is Nothing) Then
                    sSerializer = New XmlSerializer(GetType(WarenkorbPosition))
                End If
                Return WarenkorbPosition.sSerializer
            End Get
        End Property


        ''' <summary>
        ''' Writes this position into a MemoryStream through an XmlWriter set to the given encoding,
        ''' then reads the bytes back as text. The encoding decides the bytes and the name in the
        ''' XML declaration, while the returned String is ordinary .NET text. So
        ''' Serialize(Encoding.Unicode) returns a string whose declaration says utf-16.
        ''' </summary>
        Public Overridable Overloads Function Serialize(ByVal encoding As System.Text.Encoding) As String
            Dim sReader As System.IO.StreamReader = Nothing
            Dim sStream As System.IO.MemoryStream = Nothing

            Try
                sStream = New System.IO.MemoryStream()
                Dim sw As New Xml.XmlWriterSettings
                sw.Encoding = encoding
                Dim writer As XmlWriter = XmlWriter.Create(sStream, sw)
                Serializer.Serialize(writer, Me)
                ' Writing leaves the position at the end of the stream; without rewinding,
                ' ReadToEnd would return an empty string.
                sStream.Seek(0, System.IO.SeekOrigin.Begin)
                ' This StreamReader detects a byte order mark, so the UTF-8 or UTF-16 preamble
                ' written by the XmlWriter is consumed rather than returned as a leading
                ' character.
                sReader = New System.IO.StreamReader(sStream)
                Return sReader.ReadToEnd()
            Finally
                ' Disposing the reader also closes the stream it wraps. The stream's own Dispose
                ' afterwards then has no further effect, but it still releases the stream when a
                ' failure happens before the reader exists.
                If Not (sReader Is Nothing) Then
                    sReader.Dispose()
                End If
                If Not (sStream Is Nothing) Then
                    sStream.Dispose()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Uses UTF-8, so the declaration in the result names utf-8.
        ''' </summary>
        Public Overridable Overloads Function Serialize() As String
            Return Me.Serialize(Encoding.UTF8)
        End Function

        ''' <summary>
        ''' Does not throw for bad input. On any failure obj is Nothing, exception holds the cause
        ''' and the result is False. Both ByRef outputs are reset first, so values from an earlier
        ''' call do not survive.
        ''' </summary>
        Public Shared Function Deserialize(ByVal xml As String, ByRef obj As WarenkorbPosition, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            obj = Nothing
            Try
                obj = WarenkorbPosition.Deserialize(xml)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Works like the three-argument form, but the exception is dropped, so a caller sees only
        ''' False and obj = Nothing.
        ''' </summary>
        Public Shared Function Deserialize(ByVal xml As String, ByRef obj As WarenkorbPosition) As Boolean
            Dim exception As System.Exception = Nothing
            Return WarenkorbPosition.Deserialize(xml, obj, exception)
        End Function

        ''' <summary>
        ''' The throwing form that the other Deserialize overloads call. XmlSerializer reports
        ''' malformed XML or an unexpected root element as InvalidOperationException, and a Nothing
        ''' xml makes the StringReader constructor throw ArgumentNullException.
        ''' </summary>
        Public Shared Function Deserialize(ByVal xml As String) As WarenkorbPosition
            Dim sReader As System.IO.StringReader = Nothing
            Try
                sReader = New System.IO.StringReader(xml)
                Return CType(Serializer.Deserialize(XmlReader.Create(sReader)), WarenkorbPosition)
            Finally
                If Not (sReader Is Nothing) Then
                    sReader.Dispose()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Boolean wrapper over the throwing SaveToFile. exception is cleared first and is filled
        ''' only when the save fails.
        ''' </summary>
        Public Overridable Overloads Function SaveToFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            Try
                Me.SaveToFile(fileName, encoding)
                Return True
            Catch e As System.Exception
                exception = e
                Return False
            End Try
        End Function

        Public Overridable Overloads Function SaveToFile(ByVal fileName As String, ByRef exception As System.Exception) As Boolean
            Return Me.SaveToFile(fileName, System.Text.Encoding.UTF8, exception)
        End Function

        ''' <summary>
        ''' Uses UTF-8 for serialization and passes it down to the two-argument form, which does the
        ''' writing.
        ''' </summary>
        Public Overridable Overloads Sub SaveToFile(ByVal fileName As String)
            Me.SaveToFile(fileName, System.Text.Encoding.UTF8)
        End Sub

        ''' <summary>
        ''' Serializes first, so a serialization failure throws before the file is opened and leaves
        ''' any existing file untouched. After that the file is created or overwritten (append is
        ''' False), and the XML is written followed by a line break.
        ''' </summary>
        Public Overridable Overloads Sub SaveToFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding)
            Dim sWriter As System.IO.StreamWriter = Nothing
            Try
                Dim xml As String = Me.Serialize(encoding)
                sWriter = New System.IO.StreamWriter(fileName, False, System.Text.Encoding.UTF8)
                sWriter.WriteLine(xml)
                ' Close flushes the text to the file. The Dispose in Finally repeats this
                ' harmlessly and also releases the file when WriteLine throws.
                sWriter.Close()
            Finally
                If Not (sWriter Is Nothing) Then
                    sWriter.Dispose()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Boolean wrapper: obj and exception are reset, then filled from the throwing
        ''' LoadFromFile(fileName, encoding).
        ''' </summary>
        Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding, ByRef obj As WarenkorbPosition, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            obj = Nothing
            Try
                obj = WarenkorbPosition.LoadFromFile(fileName, encoding)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As WarenkorbPosition, ByRef exception As System.Exception) As Boolean
            Return WarenkorbPosition.LoadFromFile(fileName, Encoding.UTF8, obj, exception)
        End Function

        ''' <summary>
        ''' Drops the exception and reaches LoadFromFile(fileName, encoding) with UTF-8 through the
        ''' overload chain.
        ''' </summary>
        Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As WarenkorbPosition) As Boolean
            Dim exception As System.Exception = Nothing
            Return WarenkorbPosition.LoadFromFile(fileName, obj, exception)
        End Function

        Public Shared Function LoadFromFile(ByVal fileName As String) As WarenkorbPosition
            Return WarenkorbPosition.LoadFromFile(fileName, System.Text.Encoding.UTF8)
        End Function

        ''' <summary>
        ''' Reads the whole file as text and hands it to Deserialize. FileMode.Open requires the
        ''' file to exist and throws FileNotFoundException otherwise. The StreamReader still honours
        ''' a byte order mark, so a UTF-8 file with a BOM is read as UTF-8 even when another
        ''' encoding is passed.
        ''' </summary>
        Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding) As WarenkorbPosition
            Dim file As System.IO.FileStream = Nothing
            Dim sr As System.IO.StreamReader = Nothing
            Try
                file = New System.IO.FileStream(fileName, FileMode.Open, FileAccess.Read)
                sr = New System.IO.StreamReader(file, encoding)
                Dim xml As String = sr.ReadToEnd()
                ' Closing here releases the file before parsing starts; the Dispose calls in
                ' Finally cover the paths where reading throws.
                sr.Close()
                file.Close()
                Return WarenkorbPosition.Deserialize(xml)
            Finally
                If Not (file Is Nothing) Then
                    file.Dispose()
                End If
                If Not (sr Is Nothing) Then
                    sr.Dispose()
                End If
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Declared again in the EvrovanPad namespace as a separate type. The two are not
    ''' interchangeable, even with equal member names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum ArbeitszeitTyp

        Arbeit

        Pause

        Anfahrt
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum ArtikelArtTyp

        Material

        Lohn

        manuell

        ''' <summary>
        ''' Angebotsposition is 3 and has no counterpart in the EvrovanPad ArtikelArtTyp, so
        ''' converting it to that type by name with Enum.Parse throws.
        ''' </summary>
        Angebotsposition
    End Enum

    ''' <summary>
    ''' Alle has value 0 here, so Buero is 1. In EvrovanPad GeraeteArtTyp, Buero is 0. Converting
    ''' between the two through their numbers shifts the meaning.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum AuftragsQuellTyp

        Alle

        Buero

        Notebook

        iPad
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum AuftragsTyp

        ''' <summary>
        ''' XmlEnum sets the text that is written and accepted. Here that text contains spaces, so
        ''' the XML holds Auftrag ohne Einheitspreisabkommen while code uses the joined name.
        ''' Renaming the member leaves the XML unchanged; changing the attribute text changes the
        ''' format.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Auftrag ohne Einheitspreisabkommen")> _
        AuftragohneEinheitspreisabkommen

        <System.Xml.Serialization.XmlEnumAttribute("Auftrag mit Einheitspreisabkommen")> _
        AuftragmitEinheitspreisabkommen

        Projektauftrag
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum JaNein

        ''' <summary>
        ''' Ja is 0, the value of any unset JaNein field.
        ''' </summary>
        Ja

        Nein
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum MengeneinheitenTyp

        ''' <summary>
        ''' Member names do not match their XML text. cm is written as cm³, cm1 as cm² and cm2 as
        ''' cm, and in the same way m, m1 and m2 are written as m², m³ and m. Choose a member by its
        ''' XmlEnum text, not its name. Members without the attribute, such as kg or Stk, are
        ''' written under their own names.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("cm³")> _
        cm

        <System.Xml.Serialization.XmlEnumAttribute("cm²")> _
        cm1

        <System.Xml.Serialization.XmlEnumAttribute("cm")> _
        cm2

        dtzd

        gr

        hl

        kg

        km

        l

        mm

        <System.Xml.Serialization.XmlEnumAttribute("m²")> _
        m

        <System.Xml.Serialization.XmlEnumAttribute("m³")> _
        m1

        <System.Xml.Serialization.XmlEnumAttribute("m")> _
        m2

        Stk

        Paar

        Satz

        t
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum PositionsKennzeichenTyp

        ''' <summary>
        ''' normal is 0, so PositionsKennzeichen defaults to normal, though it reaches the XML only
        ''' when PositionsKennzeichenSpecified is True.
        ''' </summary>
        normal

        alternativ

        bedarf
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum RechnungsTyp

        ''' <summary>
        ''' Schlussrechnung is 0, the value of an unset RechnungsTyp field.
        ''' </summary>
        Schlussrechnung

        Abschlagsrechnung
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum RohstoffTyp

        ''' <summary>
        ''' Kupfer is the only member, so any RohstoffTyp read from XML is Kupfer, and any other
        ''' text makes XmlSerializer throw InvalidOperationException.
        ''' </summary>
        Kupfer
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum RueckgabeKennzeichenTyp

        ''' <summary>
        ''' Warenkorbrueckgabe is 0, the value of an unset field of this type.
        ''' </summary>
        Warenkorbrueckgabe

        Bestellung

        Mareon
    End Enum

    ''' <summary>
    ''' Alle is 0 and neu is 1 here. The EvrovanPad StatusTyp puts iPadAbruf and AlleAktiven first,
    ''' so neu is 3 there. Convert between the two by name, not by number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum StatusTyp

        Alle

        neu

        gesehen

        bestaetigt

        abgelehnt

        storniert

        TeilErledigt

        Zwischenbericht

        LeistungErbracht

        erledigt

        archiviert
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum EvrovanVorgangsTyp

        ''' <summary>
        ''' These members are written and read as the single letters P and R.
        ''' </summary>
        P

        R
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum VersandartTyp

        ''' <summary>
        ''' Lieferung is 0, so an unset VersandartTyp field holds Lieferung.
        ''' </summary>
        Lieferung

        Abholung
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/Warenkorb/")> _
    Public Enum estg35aTyp

        ''' <summary>
        ''' keineAngabe is 0, the default. Members with XmlEnum are written with the spaced text of
        ''' their attribute. Handwerkerleistungen and the members containing underscores have no
        ''' attribute, so they are written under their exact names, and renaming one of them changes
        ''' the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("keine Angabe")> _
        keineAngabe

        <System.Xml.Serialization.XmlEnumAttribute("nicht relevant")> _
        nichtrelevant

        <System.Xml.Serialization.XmlEnumAttribute("geringfuegige Beschaeftigungsverhaeltnisse")> _
        geringfuegigeBeschaeftigungsverhaeltnisse

        <System.Xml.Serialization.XmlEnumAttribute("andere geringfuegige Beschaeftigungsverhaeltnisse")> _
        anderegeringfuegigeBeschaeftigungsverhaeltnisse

        <System.Xml.Serialization.XmlEnumAttribute("haushaltsnahe Dienstleistungen")> _
        haushaltsnaheDienstleistungen

        Handwerkerleistungen

        ' The Mareon portal's commission kinds (036_QuateroMareon).
        ohne_35a_keine_Kommission

        ''' <summary>
        ''' The underscore members are matched by their full names when read; text with any other
        ''' spelling makes deserialization throw.
        ''' </summary>
        mit_35a_belegend_richtig

        mit_35a_nicht_belegend_richtig

        mit_35a_nicht_belegend_falsch

        ohne_35a_belegend_richtig

        ohne_35a_belegend_falsch
    End Enum


End Namespace
