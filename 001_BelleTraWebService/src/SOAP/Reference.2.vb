' Declares the completion-callback delegates and XML-serializable enumerations used by the SOAP
' proxy in this namespace. Each delegate has the (sender, e) shape of a completion event whose
' argument type is named after one service operation, such as AddArtikel or Kaufe, so the result
' of an asynchronous call reaches its handler through e. The enumerations carry the web service's
' XML namespace, so their member names are part of the messages exchanged with the server.
Namespace SOAP

  ''' <summary>
  ''' Handlers of this shape receive the outcome of an asynchronous AddAnbieter call through e; the
  ''' same pattern repeats for each delegate below, one per operation.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>
  Public Delegate Sub AddAnbieterCompletedEventHandler(ByVal sender As Object, ByVal e As AddAnbieterCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>
  Public Delegate Sub AddAngebotCompletedEventHandler(ByVal sender As Object, ByVal e As AddAngebotCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>
  Public Delegate Sub AddArtikelCompletedEventHandler(ByVal sender As Object, ByVal e As AddArtikelCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>
  Public Delegate Sub AddGesuchCompletedEventHandler(ByVal sender As Object, ByVal e As AddGesuchCompletedEventArgs)

  ''' <summary>
  ''' XmlSerializer writes enum members by name, so renaming a member changes what the server
  ''' receives, while the explicit numbers only fix in-process values and integer conversions.
  ''' </summary>
  <System.SerializableAttribute(),
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/WebService/")>
  Public Enum AngebotsSuchEnum
    ''' <summary>
    ''' GesuchsSuchEnum has the same kind of members but no ArtikelNummer, so equal-named members
    ''' from ISBN on carry different numbers (ISBN is 4 here and 3 there) and must not be converted
    ''' between the two enums by value.
    ''' </summary>
    AngebotsGUID = 0
    KdGruppe = 1
    KdNummer = 2
    ArtikelNummer = 3
    ISBN = 4
    Titel = 5
    Autor = 6
    Verlag = 7
    Besonderheiten = 8
    VollText = 9
    Ort = 10
  End Enum

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>
  Public Delegate Sub AngebotsSucheCompletedEventHandler(ByVal sender As Object, ByVal e As AngebotsSucheCompletedEventArgs)

  <System.SerializableAttribute(),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/WebService/"),
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060")>
  Public Enum BildTyp
    ''' <summary>
    ''' keinBild is zero, which is also the value an uninitialised BildTyp field holds.
    ''' </summary>
    keinBild = 0
    jpg = 1
  End Enum

  <System.SerializableAttribute(),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/WebService/"),
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060")>
  Public Enum GesuchsSuchEnum
    GesuchsGUID = 0
    KdGruppe = 1
    KdNummer = 2
    ISBN = 3
    Titel = 4
    Autor = 5
    Verlag = 6
    Beschreibung = 7
    VollText = 8
    Ort = 9
  End Enum

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>
  Public Delegate Sub GesuchsSucheCompletedEventHandler(ByVal sender As Object, ByVal e As GesuchsSucheCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>
  Public Delegate Sub KaufeCompletedEventHandler(ByVal sender As Object, ByVal e As KaufeCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>
  Public Delegate Sub LoescheAngebotCompletedEventHandler(ByVal sender As Object, ByVal e As LoescheAngebotCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>
  Public Delegate Sub LoescheGesuchCompletedEventHandler(ByVal sender As Object, ByVal e As LoescheGesuchCompletedEventArgs)

  <System.SerializableAttribute(),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/WebService/"),
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060")>
  Public Enum TypMWSTArt
    ''' <summary>
    ''' NichtDefiniert is zero, so an unset TypMWSTArt field is sent as NichtDefiniert rather than
    ''' as one of the other members.
    ''' </summary>
    NichtDefiniert = 0
    Halb = 1
    Voll = 2
    Ohne = 3
  End Enum

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>
  Public Delegate Sub VerkaufeCompletedEventHandler(ByVal sender As Object, ByVal e As VerkaufeCompletedEventArgs)

End Namespace
