''' <summary>
''' Exposes company master data as shared properties, each backed by one row of the Vorgaben table
''' identified by its FeldName. Every get runs a fresh DLookUp of the Wert column and passes it
''' through NZ, so nothing is cached and each read costs a database round trip. Every set issues an
''' UPDATE on the matching row through the single shared SqlConnector. Because setters only update,
''' a row that does not already exist is not created, and the write affects zero rows.
''' </summary>
Public Class Firmendaten
    ''' <summary>
    ''' The connector is created once, when the class is first used, and is shared by every property
    ''' get and set.
    ''' </summary>
    Private Shared SqlConnector As New Datenbank.SqlConnector

    Public Shared Property Bezeichnung_1 As String
        Get
            ' NZ turns a null or missing lookup result into a string, so callers always receive a
            ' String. Here no fallback argument is passed.
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_Bez1'"))
        End Get
        Set(ByVal value As String)
            ' Single quotes in the value are doubled before concatenation so the text stays inside
            ' the SQL string literal; for example, Müller's is stored as 'Müller''s'. A Nothing
            ' value is first mapped through NZ.
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_Bez1'")
        End Set
    End Property

    Public Shared Property Bezeichnung_2 As String
        Get
            ' The key here is Firma_Bez2, which differs from the property name Bezeichnung_2. The
            ' stored FeldName is what matters.
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_Bez2'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_Bez2'")
        End Set
    End Property

    Public Shared Property Name As String
        Get
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_Name'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_Name'")
        End Set
    End Property

    Public Shared Property Straße As String
        Get
            ' The key contains ß, so it only matches if the stored FeldName uses the same
            ' character.
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_Straße'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_Straße'")
        End Set
    End Property

    Public Shared Property PLZ As String
        Get
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_PLZ'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_PLZ'")
        End Set
    End Property

    Public Shared Property Ort As String
        Get
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_Ort'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_Ort'")
        End Set
    End Property

    Public Shared Property Land As String
        Get
            ' This property alone passes a fallback to NZ. An empty or missing country yields "DE"
            ' on read, while a set still writes whatever value is given.
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_Land'"), "DE")
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_Land'")
        End Set
    End Property

    Public Shared Property Telefon As String
        Get
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_Telefon'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_Telefon'")
        End Set
    End Property

    Public Shared Property Fax As String
        Get
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_Fax'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_Fax'")
        End Set
    End Property

    Public Shared Property eMail As String
        Get
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_eMail'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_eMail'")
        End Set
    End Property

    Public Shared Property ILN As String
        Get
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_ILN'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_ILN'")
        End Set
    End Property

    Public Shared Property GläubigerID As String
        Get
            ' The key contains ä and must match the stored FeldName character for character.
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Firma_GläubigerID'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='Firma_GläubigerID'")
        End Set
    End Property

    Public Shared Property UStIdNr As String
        Get
            ' From here on the keys use the upper-case prefix FIRMA_. Whether they match rows
            ' stored as Firma_ depends on the database's string comparison rules.
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='FIRMA_UStIdNr'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='FIRMA_UStIdNr'")
        End Set
    End Property

    Public Shared Property Steuernummer As String
        Get
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='FIRMA_Steuernummer'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='FIRMA_Steuernummer'")
        End Set
    End Property

    Public Shared Property Registergericht As String
        Get
            ' The stored key is FIRMA_RegGericht, which is shorter than the property name.
            ' Renaming the property does not change which row is read or written.
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='FIRMA_RegGericht'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='FIRMA_RegGericht'")
        End Set
    End Property

    Public Shared Property HRB_Nr As String
        Get
            ' Reads and writes the FIRMA_HRBNr row; the key omits the underscore that the property
            ' name has.
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='FIRMA_HRBNr'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='FIRMA_HRBNr'")
        End Set
    End Property

    Public Shared Property Geschaeftsfuehrung As String
        Get
            ' The stored key is the abbreviation FIRMA_GF, not the property name.
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='FIRMA_GF'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='FIRMA_GF'")
        End Set
    End Property

    Public Shared Property WeitereZUGFeRD_Daten As String
        Get
            ' The value is stored and returned as a single string with no structure imposed here.
            ' Its content is interpreted only by whatever code reads it.
            Return Datentypen.UtilString.NZ(SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='FIRMA_ZUGFeRDDaten'"))
        End Get
        Set(ByVal value As String)
            SqlConnector.RunSql("Update Vorgaben Set Wert='" & Replace(Datentypen.UtilString.NZ(value), "'", "''") & "' From Vorgaben WHERE FeldName='FIRMA_ZUGFeRDDaten'")
        End Set
    End Property
End Class
