' Writes service endpoints into the running application's .config file and persists the settings
' object after a setup run. writeConfigAfterSetup is the entry point. When a registry flag marks a
' fresh setup, it sets default service URLs and pushes the import configuration into an external
' SQL database through writeBundleConfigToLiBraS. It then calls SaveApplicationConfig, which edits
' the config XML through UpdateApplicationSettings and UpdateServiceReference and saves
' ObjectHandler.Grunddaten through clsXML. Both XML helpers load, edit and save the whole config
' file on every call, and they find nodes by position rather than by name.
Option Strict On

Public Class clsApplicationSettings
    Public Sub SaveApplicationConfig()
        ' The KNVZugang URL is overwritten with a fixed endpoint before the two
        ' UpdateServiceReference calls. Both bindings therefore receive that value, and it is also
        ' written to the XML file at the end.
        ObjectHandler.Grunddaten.KNVZugang.propURL = "http://ws.pcbis.de/knv-2.0/services/KNVWebService.KNVSoap11EndPoint/"
        UpdateApplicationSettings("GALRIVIK_BratavanWsdl_Katalog", ObjectHandler.Grunddaten.BratavanZugang.propURL)

        UpdateServiceReference("KNVSoapBinding", ObjectHandler.Grunddaten.KNVZugang.propURL)
        UpdateServiceReference("KNOKVSWHPortSoapBinding", ObjectHandler.Grunddaten.KNVZugang.propURL)

        Dim xml As New clsXML
        ' Saved last, so the XML file contains the URLs assigned above.
        xml.SavePropertiesToXML(ObjectHandler.Grunddaten, clsGrunddaten.SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath)

    End Sub

    ''' <summary>
    ''' Replaces the value of an applicationSettings entry. The first child of applicationSettings
    ''' is treated as the settings section. Each entry is matched by the value of its first
    ''' attribute, and KeyValue goes into the entry's first child. Every matching entry is changed;
    ''' if nothing matches, the file is still saved unchanged.
    ''' </summary>
    Public Sub UpdateApplicationSettings(ByVal KeyName As String, ByVal KeyValue As String)
        Dim doc As New Xml.XmlDocument

        ' ConfigurationFile of the current AppDomain's setup information is the path of the
        ' running executable's .config file.
        doc.Load(System.AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)

        Dim nde As Xml.XmlElement
        Dim nde2 As Xml.XmlNode
        For Each nde In doc.DocumentElement
            If nde.Name = "applicationSettings" Then
                For Each nde2 In nde.ChildNodes(0).ChildNodes
                    If nde2.Attributes(0).Value = KeyName Then
                        nde2.ChildNodes(0).InnerText = KeyValue
                    End If
                Next
            End If
        Next
        doc.Save(System.AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
    End Sub

    ''' <summary>
    ''' Looks at each child of the second child of system.serviceModel. Where a child's third
    ''' attribute equals KeyName, its first attribute is set to KeyValue. The match therefore
    ''' depends on the order of attributes in the config file, not on their names.
    ''' </summary>
    Public Sub UpdateServiceReference(ByVal KeyName As String, ByVal KeyValue As String)
        Dim doc As New Xml.XmlDocument

        doc.Load(System.AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)

        Dim nde As Xml.XmlElement
        Dim nde2 As Xml.XmlNode
        For Each nde In doc.DocumentElement
            If nde.Name = "system.serviceModel" Then
                For Each nde2 In nde.ChildNodes(1)

                    ' Children with fewer than three attributes throw here, as do nodes without
                    ' attributes such as comments. The empty Catch skips them.
                    Try
                        If nde2.Attributes(2).Value = KeyName Then
                            nde2.Attributes(0).Value = KeyValue
                        End If

                    Catch ex As Exception

                    End Try
                Next
            End If
        Next
        doc.Save(System.AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
    End Sub


    Public Sub writeConfigAfterSetup()
        'GALRIVIK Configurations
        If CBool(GetSetting("GALRIVIK", "Settings", "SetupRun", CStr(False))) Then
            'Wenn es der Setup-Start ist...
            Try
                'Nun werden die Einstellungen gesetzt, welche nach einem MSI-Setup an GALRIVIK übergeben werden.
                'Damit kann man die Konfiguration der WSDLs beeinflussen. Achtung jeder Pfad muss in eigener Zeile stehen und mit einem "/" enden!
                ObjectHandler.Grunddaten.ZVABZugang.propURL = "http://search2.abebooks.com/search?"
                ObjectHandler.Grunddaten.VLBZugang.propURL = "api.vlb.de/api/v1/"
                ObjectHandler.Grunddaten.KNVZugang.propURL = "http://ws.pcbis.de/knv-2.0/services/KNVWebService?wsdl"
                ObjectHandler.Grunddaten.UmbreitZugang.propURL = "http://www.umbreitkatalog.de/bibcgi/ubit_http_latest.dll/"

                ' Runs before SaveApplicationConfig, so the export settings it puts on
                ' Grunddaten.Allgemein are included in the XML saved there.
                writeBundleConfigToLiBraS()

                ' SaveApplicationConfig replaces the KNVZugang URL set above with its own fixed
                ' endpoint before saving.
                SaveApplicationConfig()
                Try
                    ' The flag is cleared only after both steps have returned. An exception before
                    ' this point jumps to the outer Catch and leaves the flag set, so the block
                    ' runs again at the next start.
                    DeleteSetting("GALRIVIK", "Settings", "SetupRun")
                Catch ex As Exception

                End Try
            Catch ex As Exception
                Dim fs As New FehlerSenden(ObjectHandler.MainForm, "Fehler beim schreiben der WSDL Konfiguration", "Hauptformular -> Init", "")
                fs.Show()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Points the external database's import entry (function number 3) at a galrivik.xml file and
    ''' switches this program's export to XML at that same path. A message box reports the outcome
    ''' in each case where the server option is on.
    ''' </summary>
    Private Sub writeBundleConfigToLiBraS()

        Dim clsUt As New clsUtils
        Dim disableLibrasSettingAfterUse As Boolean = False

        ' If the server option is off but a connection string exists, the option is switched on
        ' just for this method and restored at the end. If the option is off and the string is
        ' empty, nothing happens and no message appears.
        If Not ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver And Not ObjectHandler.Grunddaten.LibrasZugang.LiBrasConnectionString = "" Then
            ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver = True
            disableLibrasSettingAfterUse = True
        End If

        Try
            If ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver = True Then
                Dim connection As SqlClient.SqlConnection = ObjectHandler.LiBraSSQL.getConnection()

                ' Reconnects only when the handler reports no working connection and the current
                ' one is missing or closed. Failures are swallowed and end in the error message
                ' below.
                If Not ObjectHandler.LiBraSSQL.ConnectOK Then
                    If connection Is Nothing OrElse connection.State = ConnectionState.Closed Then
                        Try
                            If ObjectHandler.LiBraSSQL.initConnection("", False) Then
                                connection = ObjectHandler.LiBraSSQL.getConnection()
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                End If

                If Not connection Is Nothing AndAlso connection.State = ConnectionState.Open Then
                    Dim cmd2 As SqlClient.SqlCommand
                    Dim reader2 As SqlClient.SqlDataReader = Nothing
                    Dim ImportDateiPath As String = ""
                    Dim importPath As String = ""
                    Dim galrivikXMLFile As String = ""

                    cmd2 = connection.CreateCommand()
                    cmd2.CommandType = CommandType.Text

                    cmd2.CommandText = "SELECT ImportDatei, AufrufFunktionNr FROM VorgabewerteImport WHERE AufrufFunktionNr = 3"
                    reader2 = cmd2.ExecuteReader()
                    Try
                        ' Each row overwrites ImportDateiPath, so with several rows the last one
                        ' read wins. A row whose value cannot be read as a string keeps the
                        ' previous value.
                        While reader2.Read
                            Try
                                ImportDateiPath = reader2.GetString(0).ToString()
                            Catch ex As Exception

                            End Try
                        End While
                    Catch ex As Exception

                    End Try

                    ' galrivik.xml goes into the folder of the current import file, e.g.
                    ' "D:\Import\daten.txt" gives "D:\Import\galrivik.xml". This happens only if
                    ' that folder exists; otherwise the fixed fallback below is used.
                    If Not ImportDateiPath Is Nothing AndAlso Not ImportDateiPath = "" Then
                        ' GetDirectoryName returns "" for a bare file name such as "daten.txt",
                        ' which also leads to the fallback below.
                        importPath = System.IO.Path.GetDirectoryName(ImportDateiPath)
                        If Not importPath = "" AndAlso System.IO.Directory.Exists(importPath) Then
                            galrivikXMLFile = importPath & "\galrivik.xml"
                        End If
                    End If

                    'Exportpfad der Konfiguration eintragen
                    If galrivikXMLFile = "" Then
                        galrivikXMLFile = "C:\temp\galrivik.xml"
                    End If

                    cmd2 = connection.CreateCommand()
                    ' Moves the rows from function number 3 to 8. A repeated run therefore finds
                    ' no row with 3, falls back to C:\temp, and updates nothing in the database.
                    ' It still sets that fallback as the export path below.
                    cmd2.CommandText = "Update VorgabewerteImport SET AufrufFunktionnr = 8, ImportDatei = @ImportDatei WHERE AufrufFunktionNr = 3"
                    cmd2.Parameters.AddWithValue("@ImportDatei", galrivikXMLFile)
                    cmd2.ExecuteNonQuery()
                    ' Export switches to XML only, at the same path the database now expects to
                    ' import from.
                    ObjectHandler.Grunddaten.Allgemein.propExportPfad = galrivikXMLFile
                    ObjectHandler.Grunddaten.Allgemein.propExportTXT = False
                    ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = False
                    ObjectHandler.Grunddaten.Allgemein.propExportXML = True

                    clsUt.showMessageOK("Die Bundle-Konfiguration wurde in GALRIVIK und LiBraS aktualisiert. Bitte starten Sie die beide Programme an diesem Rechner neu damit der Import weiterhin funktioniert.", "Bundle Konfiguration aktualisiert")
                Else
                    clsUt.showMessageOK("Beim schreiben der Bundle-Konfiguration ist ein Fehler aufgetreten. Die Verbindung zu LiBraS konnte nicht hergestellt werden. Bitte informieren Sie den DORDEREL Support!", "Bundle Konfiguration fehlgeschlagen")
                End If
            End If
        Catch ex As Exception
            MsgBox("Unbekannter Fehler beim schreiben der Bundle-Konfiguration in GALRIVIK und LiBraS, eventuell funktioniert die Datenübermittlung nach LiBraS nicht mehr. Bitte informieren Sie den LiBraS Support!", MsgBoxStyle.Critical, "Bundle Konfiguration fehlgeschlagen")
        End Try

        ' Placed after the Try, so the temporary switch from above is undone even when an
        ' exception occurred.
        If disableLibrasSettingAfterUse Then ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver = False
    End Sub

End Class
