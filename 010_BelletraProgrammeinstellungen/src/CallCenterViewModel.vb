' Backs the call-center settings page with three parts: a list of Abgleich choices, a flag that
' switches two SQL Server triggers on or off, and a command for a full Abgleich. The triggers
' queue changed articles and reservation orders into tracking tables. Loading starts True, so
' values applied while the view is set up are only stored. After the view clears Loading, toggling
' the flag asks the user and then creates or drops the triggers. The full Abgleich touches the
' tracked columns so the triggers queue every relevant row, then calls
' COM_CallCenterStarteAbgleich.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF

Public Class CallCenterViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Item of AbgleichList; this class sets only Bezeichnung, so ID stays 0 for every entry.
    ''' </summary>
    Public Class AbgleichObjekt
        Inherits EvrovanUIModelBase
        Public Property ID As Integer
        Public Property Bezeichnung As String

    End Class

    Public Sub New()
        Loading = True


        Dim l As New List(Of AbgleichObjekt)
        ' Labels are plain text with a comma as decimal separator, for example "0,25"; no numeric
        ' value is stored with them.
        l.Add(New AbgleichObjekt With {.Bezeichnung = "0,25"})

        l.Add(New AbgleichObjekt With {.Bezeichnung = "0,5"})

        l.Add(New AbgleichObjekt With {.Bezeichnung = "1"})

        l.Add(New AbgleichObjekt With {.Bezeichnung = "1,5"})

        l.Add(New AbgleichObjekt With {.Bezeichnung = "2"})

        l.Add(New AbgleichObjekt With {.Bezeichnung = "3"})

        l.Add(New AbgleichObjekt With {.Bezeichnung = "4"})

        l.Add(New AbgleichObjekt With {.Bezeichnung = "8"})

        AbgleichList = l
    End Sub

    Private _AbgleichList As List(Of AbgleichObjekt)

    Public Property AbgleichList As List(Of AbgleichObjekt)
        Get
            Return _AbgleichList
        End Get
        Set(ByVal value As List(Of AbgleichObjekt))
            If _AbgleichList Is value Then Exit Property
            SetAndNotify(_AbgleichList, value)
        End Set
    End Property

    ''' <summary>
    ''' Gate for the setter below: while True, changing CallCenterAbgleichAktiviert only stores the
    ''' value and touches no database.
    ''' </summary>
    Public Property Loading As Boolean

    Private _CallCenterAbgleichAktiviert As Boolean

    Public Property CallCenterAbgleichAktiviert As Boolean
        Get
            Return _CallCenterAbgleichAktiviert
        End Get
        Set(value As Boolean)
            ' Value is passed ByRef, so the called method can overwrite it. If the user declines,
            ' value comes back as the old field value and the stored flag stays as it was.
            If Loading = False Then
                CallCenterModul_WebInterfaceAktivieren(value)
            End If
            _CallCenterAbgleichAktiviert = value
            SetAndNotify(_CallCenterAbgleichAktiviert, value)
        End Set
    End Property

    Sub CallCenterModul_WebInterfaceAktivieren(ByRef Activated As Boolean)
        If EvrovanWpfMsgBox.ShowSimple("Sollen die notwendigen Datenbankaktualisierungen für das Call Center Modul jetzt durchgeführt werden?", "CallCenter Modul", "Datenbank jetzt aktualisieren", "Datenbank nicht aktualisieren") = MsgBoxResult.Yes Then
            ' Yes with True creates both triggers; Yes with False drops both.
            If Activated = True Then

                ' Queues each changed VorgangNr at most once. Inserts and updates of MengeBestellt
                ' or MengeZugewiesen add it with WurdeGelöscht 0. Other changes, such as deletes,
                ' add it with 1 only when no details rows for that order remain.
                Dim SQLTrigger5 As String = "CREATE TRIGGER Artikel_KundenReservierung_Details_Trigger2
                                          ON dbo.Artikel_KundenReservierung_Details 
                                          FOR INSERT, UPDATE, DELETE 
                                          AS
                                           DECLARE @VorgangNr varchar(20)
 
                                           IF UPDATE (MengeBestellt) OR UPDATE(MengeZugewiesen)
                                           BEGIN
	                                          INSERT INTO Artikel_KundenReservierung_geändert(VorgangNr,WurdeGelöscht) 
		                                          SELECT inserted.VorgangNr, 0 as WurdeGelöscht FROM inserted WHERE NOT EXISTS (SELECT VorgangNr FROM Artikel_KundenReservierung_geändert WHERE Artikel_KundenReservierung_geändert.VorgangNr=inserted.VorgangNr)
			
                                           END
                                           ELSE
                                           BEGIN
	                                          INSERT INTO Artikel_KundenReservierung_geändert(VorgangNr,WurdeGelöscht) 
		                                          SELECT deleted.VorgangNr, 1 as WurdeGelöscht FROM deleted 
			                                          WHERE NOT EXISTS (SELECT VorgangNr FROM Artikel_KundenReservierung_geändert WHERE Artikel_KundenReservierung_geändert.VorgangNr=deleted.VorgangNr) AND
				                                          NOT EXISTS (SELECT VorgangNr FROM Artikel_KundenReservierung_Details WHERE Artikel_KundenReservierung_Details.VorgangNr=deleted.VorgangNr)	
                                           END"

                ' On any insert or update touching Bestand, deletes the queue row of each affected
                ' article and inserts a fresh one with updated and gelöscht set to 0.
                Dim SqlTrigger6 As String = "CREATE TRIGGER Artikel_Trigger3
                                          ON dbo.Artikel
                                          FOR UPDATE, INSERT
                                          AS
	                                          IF UPDATE (Bestand)
	                                          BEGIN
		                                          DELETE FROM Artikel_geändert_callcenter WHERE Artikelident IN (SELECT Artikelident FROM inserted)
		                                          INSERT INTO Artikel_geändert_callcenter(Artikelident,updated,gelöscht) SELECT Artikelident,0,0 FROM inserted
	                                          END"



                SQLConnect.RunSql(SqlTrigger6)
                SQLConnect.RunSql(SQLTrigger5)
            Else
                SQLConnect.RunSql("DROP TRIGGER Artikel_Trigger3")
                SQLConnect.RunSql("DROP TRIGGER Artikel_KundenReservierung_Details_Trigger2")
            End If
        Else
            ' Declined: the current field value goes back through the ByRef parameter, so the
            ' setter keeps the old state.
            Activated = _CallCenterAbgleichAktiviert

        End If

    End Sub

    Private _cmdCallCenterKomplettAbgleich As UiDelegateCommand
    Public ReadOnly Property doCallCenterKomplettAbgleich As System.Windows.Input.ICommand
        Get
            If _cmdCallCenterKomplettAbgleich Is Nothing Then
                _cmdCallCenterKomplettAbgleich = New UiDelegateCommand(AddressOf CallCenterKomplettAbgleich)
            End If
            Return _cmdCallCenterKomplettAbgleich
        End Get
    End Property

    Private Sub CallCenterKomplettAbgleich()
        If CallCenterAbgleichAktiviert Then


            ' Setting Bestand to itself changes no data but fires Artikel_Trigger3, so every
            ' article with stock above zero is queued.
            SQLConnect.RunSql("UPDATE Artikel Set Bestand = Bestand WHERE Bestand > 0")


            ' Same approach for reservation details: every row with a non-zero ordered or assigned
            ' quantity is queued through the details trigger.
            SQLConnect.RunSql("UPDATE Artikel_KundenReservierung_Details 
                        SET Artikel_KundenReservierung_Details.MengeBestellt = Artikel_KundenReservierung_Details.MengeBestellt 
                        WHERE Artikel_KundenReservierung_Details.MengeBestellt<>0 
                        OR Artikel_KundenReservierung_Details.MengeZugewiesen<>0")


            Dim acc As New EvrovanWpfAccessAufruf
            ' Passes the same one-character string for every argument after the function name.
            acc.RunFunctionWithArgs("COM_CallCenterStarteAbgleich", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
        End If
    End Sub

End Class
