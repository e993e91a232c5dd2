' Wraps one BestellKopfRow so its columns can be read and written through typed properties that
' raise change notifications. Each getter returns the matching column passed through a UtilString,
' UtilInt, UtilBool, UtilDouble or UtilDate NZ call. Each setter passes the incoming value through
' the same call, writes it to the column, and then raises PropertyChanged with the wrapper
' property's own name. The only stored state is the row reference, so no column value is cached
' and every read goes to the row. The row must be supplied through the constructor or Row before
' any column property is touched.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen

''' <summary>
''' The interface event is declared further down as a private event under another name, so listeners
''' can attach only through an INotifyPropertyChanged reference, while the public PropertyChanged
''' method raises it.
''' </summary>
Public Class clsDaten_BestellKopf_Row_Definition
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Backing field for Row, assigned only in the Row setter. Every column property dereferences
    ''' Row, so touching any of them while this is Nothing throws a NullReferenceException.
    ''' </summary>
    Private m_Row As BestellKopf.BestellKopfRow
    ''' <summary>
    ''' Replacing the row redirects every column property to the new row at once, because none of
    ''' them keeps its own copy of a value.
    ''' </summary>
    Public Property Row() As BestellKopf.BestellKopfRow
        Get
            Return m_Row
        End Get
        Set(ByVal value As BestellKopf.BestellKopfRow)
            ' The field is assigned before the notification, so a handler that reads Row or any
            ' column property while handling "Row" already sees the new row.
            m_Row = value
            ' Only the name "Row" is raised when the row is swapped; a listener that needs the
            ' column properties re-read has to react to this name itself.
            PropertyChanged("Row")
        End Set
    End Property
    ''' <summary>
    ''' Example of the pattern every column property follows: assigning Nummer = "A1" stores the
    ''' result of UtilString.NZ("A1", "") in Row.Nummer and then raises "Nummer". Reading Nummer
    ''' passes Row.Nummer through the same call again.
    ''' </summary>
    Public Property Nummer() As String
        Get
            ' Getters raise nothing and write nothing, so reading any property leaves the row
            ' unchanged.
            Return UtilString.NZ(Row.Nummer, "")
        End Get

        Set(ByVal value As String)
            Row.Nummer = UtilString.NZ(value, "")
            ' The notification name is a string literal, so renaming the property without changing
            ' this literal leaves listeners watching the old name.
            PropertyChanged("Nummer")
        End Set
    End Property
    Public Property Bezeichnung() As String
        Get
            Return UtilString.NZ(Row.Bezeichnung, "")
        End Get

        Set(ByVal value As String)
            Row.Bezeichnung = UtilString.NZ(value, "")
            PropertyChanged("Bezeichnung")
        End Set
    End Property
    Public Property HKZ() As String
        Get
            Return UtilString.NZ(Row.HKZ, "")
        End Get

        Set(ByVal value As String)
            Row.HKZ = UtilString.NZ(value, "")
            PropertyChanged("HKZ")
        End Set
    End Property
    ''' <summary>
    ''' Because value is declared as Integer, VB turns an assigned Nothing into 0 before the setter
    ''' runs, so the setter always receives a number. Most integer columns pass 0 as the second NZ
    ''' argument; HausWährung and DruckWährung pass 1.
    ''' </summary>
    Public Property Gruppe() As Integer
        Get
            Return UtilInt.NZ(Row.Gruppe, 0)
        End Get

        Set(ByVal value As Integer)
            Row.Gruppe = UtilInt.NZ(value, 0)
            PropertyChanged("Gruppe")
        End Set
    End Property
    ''' <summary>
    ''' KundenNummer, B_KundenNummer and L_KundenNummer are separate columns with separate
    ''' notifications; setting one never changes the others.
    ''' </summary>
    Public Property KundenNummer() As Integer
        Get
            Return UtilInt.NZ(Row.KundenNummer, 0)
        End Get

        Set(ByVal value As Integer)
            Row.KundenNummer = UtilInt.NZ(value, 0)
            PropertyChanged("KundenNummer")
        End Set
    End Property
    ''' <summary>
    ''' Anrede through Ort form the main address fields. The B_ and L_ prefixed properties further
    ''' down repeat the same fields against their own columns.
    ''' </summary>
    Public Property Anrede() As String
        Get
            Return UtilString.NZ(Row.Anrede, "")
        End Get

        Set(ByVal value As String)
            Row.Anrede = UtilString.NZ(value, "")
            PropertyChanged("Anrede")
        End Set
    End Property
    Public Property Name1() As String
        Get
            Return UtilString.NZ(Row.Name1, "")
        End Get

        Set(ByVal value As String)
            Row.Name1 = UtilString.NZ(value, "")
            PropertyChanged("Name1")
        End Set
    End Property
    Public Property Name2() As String
        Get
            Return UtilString.NZ(Row.Name2, "")
        End Get

        Set(ByVal value As String)
            Row.Name2 = UtilString.NZ(value, "")
            PropertyChanged("Name2")
        End Set
    End Property
    Public Property Name3() As String
        Get
            Return UtilString.NZ(Row.Name3, "")
        End Get

        Set(ByVal value As String)
            Row.Name3 = UtilString.NZ(value, "")
            PropertyChanged("Name3")
        End Set
    End Property
    Public Property Strasse() As String
        Get
            Return UtilString.NZ(Row.Strasse, "")
        End Get

        Set(ByVal value As String)
            Row.Strasse = UtilString.NZ(value, "")
            PropertyChanged("Strasse")
        End Set
    End Property
    ''' <summary>
    ''' PLZ is handled as a String, so leading zeros and letters reach the column unchanged by any
    ''' numeric conversion here.
    ''' </summary>
    Public Property PLZ() As String
        Get
            Return UtilString.NZ(Row.PLZ, "")
        End Get

        Set(ByVal value As String)
            Row.PLZ = UtilString.NZ(value, "")
            PropertyChanged("PLZ")
        End Set
    End Property
    Public Property Ort() As String
        Get
            Return UtilString.NZ(Row.Ort, "")
        End Get

        Set(ByVal value As String)
            Row.Ort = UtilString.NZ(value, "")
            PropertyChanged("Ort")
        End Set
    End Property
    Public Property VorNummer() As String
        Get
            Return UtilString.NZ(Row.VorNummer, "")
        End Get

        Set(ByVal value As String)
            Row.VorNummer = UtilString.NZ(value, "")
            PropertyChanged("VorNummer")
        End Set
    End Property
    Public Property VorText() As String
        Get
            Return UtilString.NZ(Row.VorText, "")
        End Get

        Set(ByVal value As String)
            Row.VorText = UtilString.NZ(value, "")
            PropertyChanged("VorText")
        End Set
    End Property
    Public Property SchlussNummer() As String
        Get
            Return UtilString.NZ(Row.SchlussNummer, "")
        End Get

        Set(ByVal value As String)
            Row.SchlussNummer = UtilString.NZ(value, "")
            PropertyChanged("SchlussNummer")
        End Set
    End Property
    Public Property SchlussText() As String
        Get
            Return UtilString.NZ(Row.SchlussText, "")
        End Get

        Set(ByVal value As String)
            Row.SchlussText = UtilString.NZ(value, "")
            PropertyChanged("SchlussText")
        End Set
    End Property
    Public Property ZahlNummer() As String
        Get
            Return UtilString.NZ(Row.ZahlNummer, "")
        End Get

        Set(ByVal value As String)
            Row.ZahlNummer = UtilString.NZ(value, "")
            PropertyChanged("ZahlNummer")
        End Set
    End Property
    Public Property ZahlBedingung() As String
        Get
            Return UtilString.NZ(Row.ZahlBedingung, "")
        End Get

        Set(ByVal value As String)
            Row.ZahlBedingung = UtilString.NZ(value, "")
            PropertyChanged("ZahlBedingung")
        End Set
    End Property
    ''' <summary>
    ''' UtilDate.NZ is called with a single argument in every date property, unlike the other NZ
    ''' calls in this class, which pass an explicit second argument.
    ''' </summary>
    Public Property ErfassungsDatum() As Date
        Get
            Return UtilDate.NZ(Row.ErfassungsDatum)
        End Get

        Set(ByVal value As Date)
            Row.ErfassungsDatum = UtilDate.NZ(value)
            PropertyChanged("ErfassungsDatum")
        End Set
    End Property
    Public Property LieferDatum() As Date
        Get
            Return UtilDate.NZ(Row.LieferDatum)
        End Get

        Set(ByVal value As Date)
            Row.LieferDatum = UtilDate.NZ(value)
            PropertyChanged("LieferDatum")
        End Set
    End Property
    Public Property BestellDatum() As Date
        Get
            Return UtilDate.NZ(Row.BestellDatum)
        End Get

        Set(ByVal value As Date)
            Row.BestellDatum = UtilDate.NZ(value)
            PropertyChanged("BestellDatum")
        End Set
    End Property
    ''' <summary>
    ''' Boolean properties pass False as the second NZ argument both when reading and when writing.
    ''' </summary>
    Public Property BS_Gedruckt() As Boolean
        Get
            Return UtilBool.NZ(Row.BS_Gedruckt, False)
        End Get

        Set(ByVal value As Boolean)
            Row.BS_Gedruckt = UtilBool.NZ(value, False)
            PropertyChanged("BS_Gedruckt")
        End Set
    End Property
    Public Property Ware_Eingegangen() As Boolean
        Get
            Return UtilBool.NZ(Row.Ware_Eingegangen, False)
        End Get

        Set(ByVal value As Boolean)
            Row.Ware_Eingegangen = UtilBool.NZ(value, False)
            PropertyChanged("Ware_Eingegangen")
        End Set
    End Property
    Public Property Lieferung_Ueberfaellig() As Boolean
        Get
            Return UtilBool.NZ(Row.Lieferung_Ueberfaellig, False)
        End Get

        Set(ByVal value As Boolean)
            Row.Lieferung_Ueberfaellig = UtilBool.NZ(value, False)
            PropertyChanged("Lieferung_Ueberfaellig")
        End Set
    End Property
    ''' <summary>
    ''' Rabatt and Skonto are stored as given; no rounding, range check or percentage conversion is
    ''' applied in this class.
    ''' </summary>
    Public Property Rabatt() As Double
        Get
            Return UtilDouble.NZ(Row.Rabatt, 0)
        End Get

        Set(ByVal value As Double)
            Row.Rabatt = UtilDouble.NZ(value, 0)
            PropertyChanged("Rabatt")
        End Set
    End Property
    Public Property Skonto() As Double
        Get
            Return UtilDouble.NZ(Row.Skonto, 0)
        End Get

        Set(ByVal value As Double)
            Row.Skonto = UtilDouble.NZ(value, 0)
            PropertyChanged("Skonto")
        End Set
    End Property
    Public Property Beschreibung() As String
        Get
            Return UtilString.NZ(Row.Beschreibung, "")
        End Get

        Set(ByVal value As String)
            Row.Beschreibung = UtilString.NZ(value, "")
            PropertyChanged("Beschreibung")
        End Set
    End Property
    Public Property Art() As Integer
        Get
            Return UtilInt.NZ(Row.Art, 0)
        End Get

        Set(ByVal value As Integer)
            Row.Art = UtilInt.NZ(value, 0)
            PropertyChanged("Art")
        End Set
    End Property

    ''' <summary>
    ''' SkontoZiel and ZahlungZiel are plain integer columns; nothing here relates them to Skonto or
    ''' to any date property.
    ''' </summary>
    Public Property SkontoZiel() As Integer
        Get
            Return UtilInt.NZ(Row.SkontoZiel, 0)
        End Get

        Set(ByVal value As Integer)
            Row.SkontoZiel = UtilInt.NZ(value, 0)
            PropertyChanged("SkontoZiel")
        End Set
    End Property
    Public Property ZahlungZiel() As Integer
        Get
            Return UtilInt.NZ(Row.ZahlungZiel, 0)
        End Get

        Set(ByVal value As Integer)
            Row.ZahlungZiel = UtilInt.NZ(value, 0)
            PropertyChanged("ZahlungZiel")
        End Set
    End Property
    ''' <summary>
    ''' Setting Abgeschlossen only writes the flag; no other property is locked or changed as a
    ''' result.
    ''' </summary>
    Public Property Abgeschlossen() As Boolean
        Get
            Return UtilBool.NZ(Row.Abgeschlossen, False)
        End Get

        Set(ByVal value As Boolean)
            Row.Abgeschlossen = UtilBool.NZ(value, False)
            PropertyChanged("Abgeschlossen")
        End Set
    End Property
    Public Property Kopieren() As Boolean
        Get
            Return UtilBool.NZ(Row.Kopieren, False)
        End Get

        Set(ByVal value As Boolean)
            Row.Kopieren = UtilBool.NZ(value, False)
            PropertyChanged("Kopieren")
        End Set
    End Property
    Public Property Preisgruppe() As String
        Get
            Return UtilString.NZ(Row.Preisgruppe, "")
        End Get

        Set(ByVal value As String)
            Row.Preisgruppe = UtilString.NZ(value, "")
            PropertyChanged("Preisgruppe")
        End Set
    End Property
    Public Property Land() As String
        Get
            Return UtilString.NZ(Row.Land, "")
        End Get

        Set(ByVal value As String)
            Row.Land = UtilString.NZ(value, "")
            PropertyChanged("Land")
        End Set
    End Property
    ''' <summary>
    ''' BestellBetrag is written exactly as the caller supplies it; this class does not compute it
    ''' from Rabatt, Skonto or anything else.
    ''' </summary>
    Public Property BestellBetrag() As Double
        Get
            Return UtilDouble.NZ(Row.BestellBetrag, 0)
        End Get

        Set(ByVal value As Double)
            Row.BestellBetrag = UtilDouble.NZ(value, 0)
            PropertyChanged("BestellBetrag")
        End Set
    End Property
    Public Property SuchName() As String
        Get
            Return UtilString.NZ(Row.SuchName, "")
        End Get

        Set(ByVal value As String)
            Row.SuchName = UtilString.NZ(value, "")
            PropertyChanged("SuchName")
        End Set
    End Property
    Public Property EuroBestellung() As Boolean
        Get
            Return UtilBool.NZ(Row.EuroBestellung, False)
        End Get

        Set(ByVal value As Boolean)
            Row.EuroBestellung = UtilBool.NZ(value, False)
            PropertyChanged("EuroBestellung")
        End Set
    End Property
    ''' <summary>
    ''' This and DruckWährung pass 1 as the second NZ argument, while every other integer property
    ''' shown passes 0 or nothing. The umlaut in the name is a legal VB identifier, and the
    ''' notification literal must contain the same character.
    ''' </summary>
    Public Property HausWährung() As Integer
        Get
            Return UtilInt.NZ(Row.HausWährung, 1)
        End Get

        Set(ByVal value As Integer)
            Row.HausWährung = UtilInt.NZ(value, 1)
            PropertyChanged("HausWährung")
        End Set
    End Property
    ''' <summary>
    ''' DruckWährung is independent of HausWährung; setting one does not copy or check the other.
    ''' </summary>
    Public Property DruckWährung() As Integer
        Get
            Return UtilInt.NZ(Row.DruckWährung, 1)
        End Get

        Set(ByVal value As Integer)
            Row.DruckWährung = UtilInt.NZ(value, 1)
            PropertyChanged("DruckWährung")
        End Set
    End Property
    ''' <summary>
    ''' The B_ group covers customer number, group, salutation, three name lines, street, postcode
    ''' and town, but has no Land property. Land and L_Land are the only country fields.
    ''' </summary>
    Public Property B_KundenNummer() As Integer
        Get
            Return UtilInt.NZ(Row.B_KundenNummer, 0)
        End Get

        Set(ByVal value As Integer)
            Row.B_KundenNummer = UtilInt.NZ(value, 0)
            PropertyChanged("B_KundenNummer")
        End Set
    End Property

    Public Property B_Gruppe() As Integer
        Get
            Return UtilInt.NZ(Row.B_Gruppe, 0)
        End Get

        Set(ByVal value As Integer)
            Row.B_Gruppe = UtilInt.NZ(value, 0)
            PropertyChanged("B_Gruppe")
        End Set
    End Property

    Public Property B_Anrede() As String
        Get
            Return UtilString.NZ(Row.B_Anrede, "")
        End Get

        Set(ByVal value As String)
            Row.B_Anrede = UtilString.NZ(value, "")
            PropertyChanged("B_Anrede")
        End Set
    End Property

    Public Property B_Name1() As String
        Get
            Return UtilString.NZ(Row.B_Name1, "")
        End Get

        Set(ByVal value As String)
            Row.B_Name1 = UtilString.NZ(value, "")
            PropertyChanged("B_Name1")
        End Set
    End Property
    Public Property B_Name2() As String
        Get
            Return UtilString.NZ(Row.B_Name2, "")
        End Get

        Set(ByVal value As String)
            Row.B_Name2 = UtilString.NZ(value, "")
            PropertyChanged("B_Name2")
        End Set
    End Property
    Public Property B_Name3() As String
        Get
            Return UtilString.NZ(Row.B_Name3, "")
        End Get

        Set(ByVal value As String)
            Row.B_Name3 = UtilString.NZ(value, "")
            PropertyChanged("B_Name3")
        End Set
    End Property
    Public Property B_Strasse() As String
        Get
            Return UtilString.NZ(Row.B_Strasse, "")
        End Get

        Set(ByVal value As String)
            Row.B_Strasse = UtilString.NZ(value, "")
            PropertyChanged("B_Strasse")
        End Set
    End Property
    Public Property B_PLZ() As String
        Get
            Return UtilString.NZ(Row.B_PLZ, "")
        End Get

        Set(ByVal value As String)
            Row.B_PLZ = UtilString.NZ(value, "")
            PropertyChanged("B_PLZ")
        End Set
    End Property
    Public Property B_Ort() As String
        Get
            Return UtilString.NZ(Row.B_Ort, "")
        End Get

        Set(ByVal value As String)
            Row.B_Ort = UtilString.NZ(value, "")
            PropertyChanged("B_Ort")
        End Set
    End Property
    ''' <summary>
    ''' The L_ group mirrors the B_ group and adds L_Land. Every member writes to its own L_ column.
    ''' </summary>
    Public Property L_KundenNummer() As Integer
        Get
            Return UtilInt.NZ(Row.L_KundenNummer, 0)
        End Get

        Set(ByVal value As Integer)
            Row.L_KundenNummer = UtilInt.NZ(value, 0)
            PropertyChanged("L_KundenNummer")
        End Set
    End Property
    Public Property L_Gruppe() As Integer
        Get
            Return UtilInt.NZ(Row.L_Gruppe, 0)
        End Get

        Set(ByVal value As Integer)
            Row.L_Gruppe = UtilInt.NZ(value, 0)
            PropertyChanged("L_Gruppe")
        End Set
    End Property
    Public Property L_Anrede() As String
        Get
            Return UtilString.NZ(Row.L_Anrede, "")
        End Get

        Set(ByVal value As String)
            Row.L_Anrede = UtilString.NZ(value, "")
            PropertyChanged("L_Anrede")
        End Set
    End Property
    Public Property L_Name1() As String
        Get
            Return UtilString.NZ(Row.L_Name1, "")
        End Get

        Set(ByVal value As String)
            Row.L_Name1 = UtilString.NZ(value, "")
            PropertyChanged("L_Name1")
        End Set
    End Property
    Public Property L_Name2() As String
        Get
            Return UtilString.NZ(Row.L_Name2, "")
        End Get

        Set(ByVal value As String)
            Row.L_Name2 = UtilString.NZ(value, "")
            PropertyChanged("L_Name2")
        End Set
    End Property
    Public Property L_Name3() As String
        Get
            Return UtilString.NZ(Row.L_Name3, "")
        End Get

        Set(ByVal value As String)
            Row.L_Name3 = UtilString.NZ(value, "")
            PropertyChanged("L_Name3")
        End Set
    End Property
    Public Property L_Strasse() As String
        Get
            Return UtilString.NZ(Row.L_Strasse, "")
        End Get

        Set(ByVal value As String)
            Row.L_Strasse = UtilString.NZ(value, "")
            PropertyChanged("L_Strasse")
        End Set
    End Property
    Public Property L_PLZ() As String
        Get
            Return UtilString.NZ(Row.L_PLZ, "")
        End Get

        Set(ByVal value As String)
            Row.L_PLZ = UtilString.NZ(value, "")
            PropertyChanged("L_PLZ")
        End Set
    End Property
    Public Property L_Ort() As String
        Get
            Return UtilString.NZ(Row.L_Ort, "")
        End Get

        Set(ByVal value As String)
            Row.L_Ort = UtilString.NZ(value, "")
            PropertyChanged("L_Ort")
        End Set
    End Property
    ''' <summary>
    ''' L_Land is separate from the unprefixed Land property, so changing one leaves the other
    ''' unchanged.
    ''' </summary>
    Public Property L_Land() As String
        Get
            Return UtilString.NZ(Row.L_Land, "")
        End Get

        Set(ByVal value As String)
            Row.L_Land = UtilString.NZ(value, "")
            PropertyChanged("L_Land")
        End Set
    End Property
    ''' <summary>
    ''' Konto and GegenKonto are stored as strings, so no numeric validation or formatting happens
    ''' on the way to the row.
    ''' </summary>
    Public Property Konto() As String
        Get
            Return UtilString.NZ(Row.Konto, "")
        End Get

        Set(ByVal value As String)
            Row.Konto = UtilString.NZ(value, "")
            PropertyChanged("Konto")
        End Set
    End Property
    Public Property GegenKonto() As String
        Get
            Return UtilString.NZ(Row.GegenKonto, "")
        End Get

        Set(ByVal value As String)
            Row.GegenKonto = UtilString.NZ(value, "")
            PropertyChanged("GegenKonto")
        End Set
    End Property

    ''' <summary>
    ''' The Set block has no parameter list, so VB supplies an implicit parameter named Value of the
    ''' property's type. It behaves like the explicit ByVal value setters above.
    ''' </summary>
    Public Property BestellStatus As Integer
        Get
            Return UtilInt.NZ(Row.BestellStatus, 0)
        End Get
        Set
            Row.BestellStatus = UtilInt.NZ(Value, 0)
            PropertyChanged("BestellStatus")
        End Set
    End Property
    ''' <summary>
    ''' NurEinHKZ is an Integer column, unlike the String property HKZ, and the two are read and
    ''' written independently.
    ''' </summary>
    Public Property NurEinHKZ As Integer
        Get
            Return UtilInt.NZ(Row.NurEinHKZ, 0)
        End Get
        Set
            Row.NurEinHKZ = UtilInt.NZ(Value, 0)
            PropertyChanged("NurEinHKZ")
        End Set
    End Property
    ''' <summary>
    ''' The wrapper is spelled SachBearbeiter while the column is Row.Sachbearbeiter. VB resolves
    ''' the column case-insensitively, and the notification literal uses the wrapper's spelling.
    ''' </summary>
    Public Property SachBearbeiter() As String
        Get
            Return UtilString.NZ(Row.Sachbearbeiter, "")
        End Get

        Set(ByVal value As String)
            Row.Sachbearbeiter = UtilString.NZ(value, "")
            PropertyChanged("SachBearbeiter")
        End Set
    End Property
    Public Property BestellInfo() As String
        Get
            Return UtilString.NZ(Row.BestellInfo, "")
        End Get

        Set(ByVal value As String)
            Row.BestellInfo = UtilString.NZ(value, "")
            PropertyChanged("BestellInfo")
        End Set
    End Property
    Public Property Gewerk() As String
        Get
            Return UtilString.NZ(Row.Gewerk, "")
        End Get

        Set(ByVal value As String)
            Row.Gewerk = UtilString.NZ(value, "")
            PropertyChanged("Gewerk")
        End Set
    End Property
    Public Property Fax() As String
        Get
            Return UtilString.NZ(Row.Fax, "")
        End Get

        Set(ByVal value As String)
            Row.Fax = UtilString.NZ(value, "")
            PropertyChanged("Fax")
        End Set
    End Property

    Public Property KommissionsNr() As String
        Get
            Return UtilString.NZ(Row.KommissionsNr, "")
        End Get

        Set(ByVal value As String)
            Row.KommissionsNr = UtilString.NZ(value, "")
            PropertyChanged("KommissionsNr")
        End Set
    End Property
    ''' <summary>
    ''' ÜberwachungsText and Überwachungsdatum are separate columns with their own notifications;
    ''' setting the text does not set the date.
    ''' </summary>
    Public Property ÜberwachungsText() As String
        Get
            Return UtilString.NZ(Row.ÜberwachungsText, "")
        End Get

        Set(ByVal value As String)
            Row.ÜberwachungsText = UtilString.NZ(value, "")
            PropertyChanged("ÜberwachungsText")
        End Set
    End Property
    Public Property PosAusTabelle() As String
        Get
            Return UtilString.NZ(Row.PosAusTabelle, "")
        End Get

        Set(ByVal value As String)
            Row.PosAusTabelle = UtilString.NZ(value, "")
            PropertyChanged("PosAusTabelle")
        End Set
    End Property

    ''' <summary>
    ''' BestellInfoLS is a separate column from BestellInfo, and each raises only its own name.
    ''' </summary>
    Public Property BestellInfoLS() As String
        Get
            Return UtilString.NZ(Row.BestellInfoLS, "")
        End Get

        Set(ByVal value As String)
            Row.BestellInfoLS = UtilString.NZ(value, "")
            PropertyChanged("BestellInfoLS")
        End Set
    End Property

    Public Property GesamtRabatt() As Boolean
        Get
            Return UtilBool.NZ(Row.GesamtRabatt, False)
        End Get

        Set(ByVal value As Boolean)
            Row.GesamtRabatt = UtilBool.NZ(value, False)
            PropertyChanged("GesamtRabatt")
        End Set
    End Property
    Public Property Zusammengefasst() As Boolean
        Get
            Return UtilBool.NZ(Row.Zusammengefasst, False)
        End Get

        Set(ByVal value As Boolean)
            Row.Zusammengefasst = UtilBool.NZ(value, False)
            PropertyChanged("Zusammengefasst")
        End Set
    End Property

    Public Property Überwachungsdatum() As Date
        Get
            Return UtilDate.NZ(Row.Überwachungsdatum)
        End Get

        Set(ByVal value As Date)
            Row.Überwachungsdatum = UtilDate.NZ(value)
            PropertyChanged("Überwachungsdatum")
        End Set
    End Property

    ''' <summary>
    ''' UtilInt.NZ is called here with one argument, as it is for Vor_Druckvorlage; all other
    ''' integer properties pass an explicit default. The ID is written like any other column, and
    ''' nothing in this class checks it for uniqueness.
    ''' </summary>
    Public Property ID() As Integer
        Get
            Return UtilInt.NZ(Row.ID)
        End Get

        Set(ByVal value As Integer)
            Row.ID = UtilInt.NZ(value)
            PropertyChanged("ID")
        End Set
    End Property

    ''' <summary>
    ''' MWSTDruck is an integer rather than a Boolean, so callers can store any Integer value; this
    ''' class does not restrict it to 0 or 1.
    ''' </summary>
    Public Property MWSTDruck As Integer
        Get
            Return UtilInt.NZ(Row.MWSTDruck, 0)
        End Get
        Set
            Row.MWSTDruck = UtilInt.NZ(Value, 0)
            PropertyChanged("MWSTDruck")
        End Set
    End Property

    ''' <summary>
    ''' Setting Bestellung_Gedruckt does not fill Bestellung_GedrucktAm. Callers that record a print
    ''' must set the flag and its date separately, and each raises its own notification.
    ''' </summary>
    Public Property Bestellung_Gedruckt As Boolean
        Get
            Return UtilBool.NZ(Row.Bestellung_Gedruckt, False)
        End Get
        Set
            Row.Bestellung_Gedruckt = UtilBool.NZ(Value, False)
            PropertyChanged("Bestellung_Gedruckt")
        End Set
    End Property

    ''' <summary>
    ''' The Reklamation flag and date follow the same rule as the Bestellung pair: the flag and the
    ''' date are two independent columns.
    ''' </summary>
    Public Property Reklamation_Gedruckt As Boolean
        Get
            Return UtilBool.NZ(Row.Reklamation_Gedruckt, False)
        End Get
        Set
            Row.Reklamation_Gedruckt = UtilBool.NZ(Value, False)
            PropertyChanged("Reklamation_Gedruckt")
        End Set
    End Property

    Public Property Bestellung_GedrucktAm As Date
        Get
            Return UtilDate.NZ(Row.Bestellung_GedrucktAm)
        End Get
        Set
            Row.Bestellung_GedrucktAm = UtilDate.NZ(Value)
            PropertyChanged("Bestellung_GedrucktAm")
        End Set
    End Property

    Public Property Reklamation_GedrucktAm As Date
        Get
            Return UtilDate.NZ(Row.Reklamation_GedrucktAm)
        End Get
        Set
            Row.Reklamation_GedrucktAm = UtilDate.NZ(Value)
            PropertyChanged("Reklamation_GedrucktAm")
        End Set
    End Property

    ''' <summary>
    ''' Preisanfrage_Gedruckt and Preisanfrage_GedrucktAm are also independent; setting one never
    ''' touches the other or the Bestellung and Reklamation pairs.
    ''' </summary>
    Public Property Preisanfrage_Gedruckt As Boolean
        Get
            Return UtilBool.NZ(Row.Preisanfrage_Gedruckt, False)
        End Get
        Set
            Row.Preisanfrage_Gedruckt = UtilBool.NZ(Value, False)
            PropertyChanged("Preisanfrage_Gedruckt")
        End Set
    End Property
    Public Property Preisanfrage_GedrucktAm As Date
        Get
            Return UtilDate.NZ(Row.Preisanfrage_GedrucktAm)
        End Get
        Set
            Row.Preisanfrage_GedrucktAm = UtilDate.NZ(Value)
            PropertyChanged("Preisanfrage_GedrucktAm")
        End Set
    End Property

    ''' <summary>
    ''' Vor_Druckvorlage is stored as an integer. This class does not check that the number refers
    ''' to anything existing.
    ''' </summary>
    Public Property Vor_Druckvorlage As Integer
        Get
            Return UtilInt.NZ(Row.Vor_Druckvorlage)
        End Get
        Set
            Row.Vor_Druckvorlage = UtilInt.NZ(Value)
            PropertyChanged("Vor_Druckvorlage")
        End Set
    End Property
    ''' <summary>
    ''' Like the other flags, this only writes the Boolean column and notifies; no printing logic
    ''' reacts here.
    ''' </summary>
    Public Property Vor_VorDruckPositionieren As Boolean
        Get
            Return UtilBool.NZ(Row.Vor_VorDruckPositionieren, False)
        End Get
        Set
            Row.Vor_VorDruckPositionieren = UtilBool.NZ(Value, False)
            PropertyChanged("Vor_VorDruckPositionieren")
        End Set
    End Property

    ''' <summary>
    ''' AbrufAuftrag is the last column property. Any column added later needs its own getter,
    ''' setter and a matching notification literal, following the same pattern.
    ''' </summary>
    Public Property AbrufAuftrag As Boolean
        Get
            Return UtilBool.NZ(Row.AbrufAuftrag, False)
        End Get
        Set
            Row.AbrufAuftrag = UtilBool.NZ(Value, False)
            PropertyChanged("AbrufAuftrag")
        End Set
    End Property

    ''' <summary>
    ''' The event is named CallPropertyChanged because the public method below already uses the name
    ''' PropertyChanged, and a class cannot declare an event and a method under the same name. The
    ''' Implements clause still exposes it as INotifyPropertyChanged.PropertyChanged.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Public, so code outside the class can raise a notification for any name, for example after
    ''' changing the row directly without going through these properties.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        ' RaiseEvent does nothing when no handler is attached. Otherwise it calls each handler
        ' synchronously on the calling thread. An exception thrown by a handler leaves the setter
        ' after the column has already been written.
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
    ''' <summary>
    ''' The row is assigned through the Row property, so "Row" is raised during construction, when
    ''' no handler can be attached yet. A Nothing argument is accepted here, but the first column
    ''' property access then throws.
    ''' </summary>
    Public Sub New(ByVal R As BestellKopf.BestellKopfRow)
        Row = R
    End Sub
End Class
