''' <summary>
''' The print engine of the cash desk and the book trade as the callers hold it: the common work
''' (data, List &amp; Label, print, preview, export, designer) stands in clsBaseFormAusdrucke; this
''' class adds the ways the programs start it and the short print jobs they ask for by name.
''' </summary>
Public Class FormAusdrucke
    Inherits clsBaseFormAusdrucke

    ''' <summary>What a short print job does with its template: print it, show it, or open the designer.</summary>
    Public Enum PrintMode
        Druck = 0
        Print = Druck
        Preview = 1
        Design = 2
    End Enum

    Public Sub New()
    End Sub

    ''' <summary>The engine on the given database; IsDemoversion as the caller states it.</summary>
    Public Sub New(ByVal ConnectString As String, Optional ByVal IsDemoversion As Boolean = True)
        Me.ConnectString = ConnectString
        Me.IsDemoversion = IsDemoversion
    End Sub

    ''' <summary>A new engine on the program's paths and its database connection.</summary>
    Public Shared Function getDruckengineObject() As FormAusdrucke
        Dim objEngine As New FormAusdrucke(Quatero.Basis.Datenbank.SqlConnect.ConnectionString)
        objEngine.Datenpfad = Quatero.Basis.App.ProgPfad.DatenPfad
        objEngine.LokalerPfad = Quatero.Basis.App.ProgPfad.LokalerPfad
        Return objEngine
    End Function

    ''' <summary>
    ''' Prints or shows one cash receipt in the layout the cash desk is set to (Kasse_DefaultBeleg:
    ''' 4 = A4 book-trade receipt, 2 = A4, else A6), as the cash desk prints it. A reprint names its
    ''' printer (the closing printer for A4, else the receipt printer); a first print leaves the
    ''' choice to the receipt.
    ''' </summary>
    Public Sub AusgabeKassenbeleg(ByVal KassenNr As Integer, ByVal BelegNr As Long, ByVal Vorschau As Boolean, ByVal Nachdruck As Boolean)
        Dim Vorlage As KassenBelegeVorlage = KassenBelegeVorlage.A6
        Dim Drucker As String = Belletra.Basis.Variables.GlobalVar.Bondrucker
        Select Case Val(Belletra.Basis.Variables.GlobalVar.GetCustomPropertyDefault("Kasse_DefaultBeleg", "0"))
            Case 4
                Vorlage = KassenBelegeVorlage.FachBuch
                Drucker = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker
            Case 2
                Vorlage = KassenBelegeVorlage.A4
                Drucker = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker
        End Select
        Dim objBeleg As clsKassenBelegDruck
        If Nachdruck Then
            objBeleg = New clsKassenBelegDruck(KassenNr, BelegNr, False, Vorlage, Drucker, False)
        Else
            objBeleg = New clsKassenBelegDruck(KassenNr, BelegNr, False, Vorlage, False)
        End If
        If Vorschau Then
            Preview(objBeleg)
        Else
            Print(objBeleg)
        End If
    End Sub

    ''' <summary>
    ''' Prints (Ausgabe 3) or shows (Ausgabe 1) the order VorgangNr in template VorlageNr, its
    ''' positions sorted by the column Sortierung. Further options the callers pass are not read.
    ''' </summary>
    Public Sub AusgabeBestellVorgang(ByVal VorgangNr As Long, ByVal VorlageNr As Integer, ByVal Ausgabe As Integer, ByVal Sortierung As String, ByVal ParamArray WeitereOptionen() As Object)
        Dim objBestellung As New clsBestellVorgangDruck(VorgangNr, VorlageNr, Sortierung)
        If Ausgabe = 1 Then
            Preview(objBestellung)
        Else
            Print(objBestellung)
        End If
    End Sub

    ''' <summary>Prints, shows or designs a plain text on the receipt printer.</summary>
    Public Sub AusgabeSimpleBonPrint(ByVal Content As String, ByVal Druckername As String, ByVal Modus As PrintMode)
        Dim objBon As New clsKasseSimplePrint(Content, Druckername)
        Select Case Modus
            Case PrintMode.Preview
                Preview(objBon)
            Case PrintMode.Design
                OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.KasseSimpleBon, 1)
            Case Else
                Print(objBon)
        End Select
    End Sub

    ''' <summary>The company data as the variables Firma.Name, Firma.Straße, Firma.PLZ, Firma.Ort, Firma.Land, Firma.UStIdNr, Firma.Steuernummer and Firma.GLN.</summary>
    Public Sub InsertFirmenDatenAsVariables(ByVal Firma As Belletra.Basis.Firmierung)
        If Firma Is Nothing Then Firma = New Belletra.Basis.Firmierung
        objLL.Variables.Add("Firma.Name", Firma.Name)
        objLL.Variables.Add("Firma.Straße", Firma.Straße)
        objLL.Variables.Add("Firma.PLZ", Firma.PLZ)
        objLL.Variables.Add("Firma.Ort", Firma.Ort)
        objLL.Variables.Add("Firma.Land", Firma.Land)
        objLL.Variables.Add("Firma.UStIdNr", Firma.Umsatzsteuernummer)
        objLL.Variables.Add("Firma.Steuernummer", Firma.Steuernummer)
        objLL.Variables.Add("Firma.GLN", Firma.GLN)
    End Sub

End Class
