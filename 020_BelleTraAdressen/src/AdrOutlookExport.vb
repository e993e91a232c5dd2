''' <summary>
''' Copies the addresses of a group into the Outlook contacts (late-bound Outlook.Application):
''' one contact per address with name, postal address, phone numbers and e-mail.
''' </summary>
Public Class AdrOutlookExport
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Outlook's contacts folder number, passed to GetDefaultFolder.
    ''' </summary>
    Private Const OL_FOLDER_CONTACTS As Integer = 10
    ''' <summary>
    ''' Outlook's contact item type, passed to Items.Add so that each address becomes a contact.
    ''' </summary>
    Private Const OL_CONTACT_ITEM As Integer = 2
    Private ReadOnly cmbGruppe As New ComboBox With {.Name = "cmbGruppe", .DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
    Private ReadOnly btnStart As New Button With {.Name = "btnStart", .Text = "Nach Outlook übertragen", .Dock = DockStyle.Top}
    Private ReadOnly lblStatus As New Label With {.Name = "lblStatus", .Dock = DockStyle.Fill}

    Public Sub New()
        MyBase.New()
        Text = "Adressen nach Outlook"
        Size = New Size(360, 160)
        ' Docking follows reverse adding order: cmbGruppe, added last, sits at the top, btnStart
        ' below it, and lblStatus fills the rest.
        Controls.AddRange({lblStatus, btnStart, cmbGruppe})
        ' The list holds the enum values themselves, so SelectedItem can be cast straight back to
        ' AdrGruppe.
        cmbGruppe.DataSource = {AdrGruppe.Kunde, AdrGruppe.Lieferant, AdrGruppe.Personal}
        ' The label shows the count Uebertragen returns, which is 0 when Outlook could not be
        ' reached.
        AddHandler btnStart.Click, Sub() lblStatus.Text = Uebertragen(CType(cmbGruppe.SelectedItem, AdrGruppe)) & " Adressen übertragen."
    End Sub

    ''' <summary>Returns the number of contacts written.</summary>
    Private Function Uebertragen(ByVal Gruppe As AdrGruppe) As Integer
        ' Every address of the chosen group is read, in ascending number order.
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData("SELECT Nummer, Name1, Name2, Strasse, PLZ, Ort, Land, Telefon, Fax, Handy, eMail, Homepage FROM Adressen WHERE Gruppe=" & CInt(Gruppe) & " ORDER BY Nummer", False)
        Dim Kontakte As Object
        Try
            ' The call is late-bound, so creating Outlook or opening its contacts folder fails
            ' here at run time, and nothing is written.
            Kontakte = CreateObject("Outlook.Application").GetNamespace("MAPI").GetDefaultFolder(OL_FOLDER_CONTACTS)
        Catch ex As Exception
            MsgBox("Outlook konnte nicht gestartet werden." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, Text)
            Return 0
        End Try
        Dim Anzahl As Integer = 0
        For Each r As DataRow In dt.Rows
            ' Each row adds a new contact item to the default contacts folder.
            Dim k As Object = Kontakte.Items.Add(OL_CONTACT_ITEM)
            k.FullName = Quatero.Basis.Datentypen.UtilString.NZ(r("Name1"))
            k.CompanyName = Quatero.Basis.Datentypen.UtilString.NZ(r("Name2"))
            k.BusinessAddressStreet = Quatero.Basis.Datentypen.UtilString.NZ(r("Strasse"))
            k.BusinessAddressPostalCode = Quatero.Basis.Datentypen.UtilString.NZ(r("PLZ"))
            k.BusinessAddressCity = Quatero.Basis.Datentypen.UtilString.NZ(r("Ort"))
            k.BusinessAddressCountry = Quatero.Basis.Datentypen.UtilString.NZ(r("Land"))
            k.BusinessTelephoneNumber = Quatero.Basis.Datentypen.UtilString.NZ(r("Telefon"))
            k.BusinessFaxNumber = Quatero.Basis.Datentypen.UtilString.NZ(r("Fax"))
            k.MobileTelephoneNumber = Quatero.Basis.Datentypen.UtilString.NZ(r("Handy"))
            k.Email1Address = Quatero.Basis.Datentypen.UtilString.NZ(r("eMail"))
            k.WebPage = Quatero.Basis.Datentypen.UtilString.NZ(r("Homepage"))
            ' The address number is stored in the contact's Account field.
            k.Account = CStr(r("Nummer"))
            k.Save()
            ' The count rises only after Save; contacts saved before an error in a later row stay
            ' in Outlook.
            Anzahl += 1
        Next
        Return Anzahl
    End Function
End Class
