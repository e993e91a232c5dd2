' Enumerations that XmlSerializer maps to and from text values of the EvrovanPad XML namespace.
' Each member is written and read under its exact name, so renaming a member changes the XML
' format, and text that matches no member makes deserialization throw. Numeric values follow
' declaration order starting at 0, so the first member is the value an unset field holds.
Imports System.Xml.Serialization


Namespace EvrovanPadXML


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/EvrovanPad/")> _
    Public Enum AmpelTyp

        gruen

        gelb

        rot
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/EvrovanPad/")> _
    Public Enum ArbeitszeitTyp

        Arbeit

        Pause

        Anfahrt
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/EvrovanPad/")> _
    Public Enum ArtikelArtTyp

        ''' <summary>
        ''' This type has no Angebotsposition, unlike the Warenkorb type of the same name, so a
        ''' position of that kind has no equivalent here.
        ''' </summary>
        Material

        Lohn

        manuell
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/EvrovanPad/")> _
    Public Enum AttachmentArtTyp

        Sonstiges

        Signatur

        PDF

        Bild
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/EvrovanPad/")> _
    Public Enum GeraeteArtTyp

        Buero

        Notebook

        iPad
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/EvrovanPad/")> _
    Public Enum StatusTyp

        ''' <summary>
        ''' In this order iPadAbruf is 0 and neu is 3. Reordering the members breaks any code or
        ''' storage that keeps the number rather than the name.
        ''' </summary>
        iPadAbruf

        Alle

        AlleAktiven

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

End Namespace
