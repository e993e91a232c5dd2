' Brings the database up to the current program level in one fixed sequence on the shared static
' SqlConnector. It optionally empties the script-version table, runs the update macro, lets three
' dynamically loaded assemblies create their form types, and imports the bank file if it was never
' read. It then copies text files into the data path and stores the program version, returning
' True whenever it finishes without an exception.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis

Public Class DBConnect

    ''' <summary>
    ''' Shared connector; SQLCodeProvider also creates its commands from it.
    ''' </summary>
    Public Shared Property SqlConnector As New SqlConnector()

    Public Shared Function UpdateDatenbank() As Boolean

        ' If the stored value under EvrovanModul_Adressen is anything but "12" (an absent value
        ' reads as "10"), the script-version table is truncated. Saving "12" right after means
        ' later runs skip the truncate until that value changes.
        If Basis.Vorgaben.VorgabeStr.GetVorgabewert("EvrovanModul_Adressen", "10") <> "12" Then
            SqlConnector.RunSql("TRUNCATE TABLE System_SQLScriptVersionen")
        End If
        Basis.Vorgaben.VorgabeStr.SaveVorgabewert("EvrovanModul_Adressen", "12")

        Dim util As New EvrovanUtility
        util.MacroAufrufen("Update")

        ' Each ClassLoader instantiates the named class from the given assembly and path. The
        ' method calls on the Object result bind at run time, and a Nothing instance just skips
        ' that step.
        Dim ldr4 = New Basis.Datentypen.ClassLoader("Quatero.Adressen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=e56e5e938370b636", "C:\quatero.net\DLLs\Quatero.Adressen.dll", "Quatero.Adressen.AdrDrucken")
        Dim form4 As Object = ldr4.GetInctance
        If form4 IsNot Nothing Then
            form4.CreateAdressenFormulartypen()
        End If

        Dim ldr2 = New Basis.Datentypen.ClassLoader("Quatero.Terminplaner, Version=1.0.0.0, Culture=neutral, PublicKeyToken=dc0b0ce44f6d996d", "C:\quatero.net\DLLs\Quatero.Terminplaner.dll", "Quatero.Terminplaner.tpDruckenProvider")
        Dim form2 As Object = ldr2.GetInctance
        If form2 IsNot Nothing Then
            form2.CreateTerminplanerFormulartypen()
        End If

        Dim ldrKBrief = New Basis.Datentypen.ClassLoader("Quatero.Textverarbeitung.KurzBrief, Version=1.0.0.0, Culture=neutral, PublicKeyToken=7b0238c1e243b657", "C:\quatero.net\DLLs\Quatero.Textverarbeitung.KurzBrief.dll", "Quatero.Textverarbeitung.KurzBrief.BriefDrucken")
        Dim formKBrief As Object = ldrKBrief.GetInctance
        If formKBrief IsNot Nothing Then
            formKBrief.CreateFormulartyp_Brief()
        End If

        'wenn Datenkbank neu angelegt wurde, dann muss jetzt die Bankdatei im Vorgabebaum importiert werden
        Dim bdp As New Quatero.Basis.BankdateiProvider
        If bdp.BankdateiBereitsEingelesen() = False Then
            bdp.BankdateiEinspielen(True)
            Basis.frmBanken.AutoReorg = True
            Basis.Vorgaben.VorgabeApp.IgnoreZugriffRecht = True
            ' Access rights are bypassed only while the Banken node is opened with AutoReorg set,
            ' and are restored immediately afterwards.
            Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Basis.Vorgaben.VorgabeParentNode.Adressen, "Banken", False, Nothing, Basis.Vorgaben.VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
            Basis.Vorgaben.VorgabeApp.IgnoreZugriffRecht = False
            Application.DoEvents()
        End If

        Dim uprovider As New UpdateTextDateienProvider
        uprovider.KopiereDateienInDatenPfad()

        ProgVersionInDbSchreiben()

        Return True

    End Function

    Private Shared Sub ProgVersionInDbSchreiben()
        Dim dbVersion = Vorgaben.VorgabeDouble.GetVorgabewert("Version")
        Dim progVersion = Basis.App.Globals.ProgrammVersion
        ' The stored version is only ever raised: with DB version 2.5 and program version 2.4, 2.5
        ' stays.
        If progVersion > dbVersion Then
            Vorgaben.VorgabeDouble.SaveVorgabewert("Version", progVersion)
        End If
    End Sub
End Class
