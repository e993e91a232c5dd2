' Wraps one Auftrag_LieferscheinRow of a parent clsProjektauftrag for binding and XML export, and
' raises PropertyChanged for each change. A change to LieferscheinNr renames the key on the linked
' positions and saves the row at once. Druckdatum lives in the parent's DTDruckdatum table, where
' 1/1/1900 stands for no date, and Sachbearbeiter is stored through
' evrovanProjektauftragSonstigeDaten under the LieferscheinNr. Each instance listens to the
' parent's SonstKeyChanged event and detaches itself once its row is deleted or detached.
Option Compare Text
Imports System.ComponentModel
Imports Quatero.Basis.Datenbank

Public Class clsLieferscheinModel
    Inherits ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements INotifyPropertyChanged


    Private objProjektauftrag As clsProjektauftrag
    Private objR As tblAuftrag_Lieferschein.Auftrag_LieferscheinRow

    ''' <summary>
    ''' Three values are read from the row and two through this object's getters, so the
    ''' LieferscheinNr fallback and the cached Sachbearbeiter apply; Art is not used.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional ByVal Art As Integer = 0) As System.Collections.ObjectModel.Collection(Of Basis.Datentypen.clsXMLObjectPropertyConnector)
        Dim XMLExport As New Collections.ObjectModel.Collection(Of Basis.Datentypen.clsXMLObjectPropertyConnector)
        XMLExport.Add(New Basis.Datentypen.clsXMLObjectPropertyConnector(Me.Row, "LfdNr", 0))
        XMLExport.Add(New Basis.Datentypen.clsXMLObjectPropertyConnector(Me.Row, "Datum", #1/1/1900#))
        XMLExport.Add(New Basis.Datentypen.clsXMLObjectPropertyConnector(Me.Row, "Erläuterung", ""))
        XMLExport.Add(New Basis.Datentypen.clsXMLObjectPropertyConnector(Me, "Sachbearbeiter", ""))
        XMLExport.Add(New Basis.Datentypen.clsXMLObjectPropertyConnector(Me, "LieferscheinNr", ""))


        Return XMLExport
    End Function
    Public Overrides Sub CopyTo(ByVal Ziel As System.Xml.XmlNode)
        Dim XmlNode As System.Xml.XmlNode = Ziel.OwnerDocument.CreateElement("Lieferschein")
        Ziel.AppendChild(XmlNode)
        Basis.Datentypen.clsXMLObjectPropertyConnector.doExport(XMLExportDefinition, XmlNode)
        Dim NodePositionen As System.Xml.XmlNode = Ziel.OwnerDocument.CreateElement("Positionen")
        XmlNode.AppendChild(NodePositionen)
        ' The positions are looked up by the current LieferscheinNr, so it has to be set before
        ' exporting.
        For Each P As clsAuftragPosition In Me.Projektauftrag.PositionenZuStatus(TypAuftragStatus.StatusLieferschein, Me.LieferscheinNr, False).items
            P.CopyTo(NodePositionen)
        Next
    End Sub

    Public Shadows Property Druckdatum As Date?
        Get
            ' Only the first DTDruckdatum row with status Lieferschein and this number counts; a
            ' null date or 1/1/1900 reads as Nothing.
            For Each rDD In Me.Projektauftrag.DTDruckdatum
                If rDD.Status = TypAuftragStatus.StatusLieferschein AndAlso rDD.Nummer = Me.LieferscheinNr Then
                    If rDD.IsDruckDatumNull OrElse rDD.DruckDatum = #1/1/1900# Then Return Nothing
                    Return rDD.DruckDatum
                End If
            Next
            Return Nothing
        End Get
        Set(value As Date?)
            For Each rDD In Me.Projektauftrag.DTDruckdatum
                If rDD.Status = TypAuftragStatus.StatusLieferschein AndAlso rDD.Nummer = Me.LieferscheinNr Then
                    If value.HasValue = False Then
                        rDD.DruckDatum = #1/1/1900#
                    Else
                        rDD.DruckDatum = value.Value
                    End If
                    ' The event is raised with the same old and new key, so every listener,
                    ' including all instances of this class, refreshes its lock-related
                    ' properties. If no matching row exists, nothing is written and no event
                    ' fires.
                    Me.PropertyChanged("Druckdatum")
                    Me.Projektauftrag.RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusLieferschein, Me.LieferscheinNr, Me.LieferscheinNr)
                    Exit For
                End If
            Next
        End Set
    End Property

    Public Property BearbeitenErlaubt As Boolean
        Get
            ' The getter depends only on the parent's GoDBGesperrt, while the setter acts through
            ' Druckdatum: True clears it (stored as 1/1/1900) and False sets today.
            Return Me.Projektauftrag.GoDBGesperrt = False
        End Get
        Set(value As Boolean)

            If value = True Then
                Me.Druckdatum = #1/1/1900#
            Else
                Me.Druckdatum = Date.Today
            End If

            Me.PropertyChanged("BearbeitenErlaubt")
            Me.PropertyChanged("BearbeitungGesperrt")
        End Set
    End Property
    Public Property BearbeitungGesperrt As Boolean
        Get
            Return Not BearbeitenErlaubt
        End Get
        Set(value As Boolean)
            BearbeitenErlaubt = Not value
        End Set
    End Property

    Public ReadOnly Property Projektauftrag As clsProjektauftrag
        Get
            Return Me.objProjektauftrag
        End Get
    End Property

    Public ReadOnly Property Row As tblAuftrag_Lieferschein.Auftrag_LieferscheinRow
        Get
            Return objR
        End Get
    End Property
    Public Property LfdNr As Integer
        Get
            Return Me.objR.LfdNr
        End Get
        Set(value As Integer)
            Me.objR.LfdNr = value
            Me.PropertyChanged("LfdNr")
        End Set
    End Property
    Public Property LieferscheinNr As String
        Get
            ' Any exception while reading the column, for example on a null value, gives "".
            Try
                Return Me.objR.LieferscheinNr
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(value As String)
            Dim AlterWert As String = Me.LieferscheinNr

            ' Positions are renamed only when both the old and the new number are non-empty.
            ' Example: "L1" to "L2" moves every position of this order from L1 to L2. A change
            ' from or to "" leaves the positions alone.
            Dim bUpdatePositionen As Boolean = (Me.objR.LieferscheinNr <> "" AndAlso value <> "")
            If bUpdatePositionen Then
                ' Positions already loaded are changed in memory and saved, so the cached
                ' collection stays in step. Otherwise a direct UPDATE runs, with single quotes
                ' doubled, so O'Neil becomes O''Neil.
                If Me.Projektauftrag.PositionenZuStatusLoaded(TypAuftragStatus.StatusLieferschein, Me.objR.LieferscheinNr, Nothing, False) = True Then
                    Dim c As clsPositionCollection = Me.Projektauftrag.PositionenZuStatus(TypAuftragStatus.StatusLieferschein, Me.objR.LieferscheinNr, True)

                    For Each p As clsAuftragPosition In c
                        p.SonstKey = value
                    Next
                    c.SaveDataTableToDB()
                Else
                    SqlConnect.RunSql("UPDATE Auftrag_Positionen_Lieferscheine SET LieferscheinNummer='" & Replace(value, "'", "''") & "' WHERE AuftragNr='" & Replace(Me.objR.Lieferschein_AuftragNr, "'", "''") & "' AND LieferscheinNummer='" & Replace(Me.objR.LieferscheinNr, "'", "''") & "'")
                End If
            End If


            objR.LieferscheinNr = value
            ' Wenn der LieferscheinNr verändert wird, dann werden auch die Positionen geändert

            Dim A As New tblAuftrag_LieferscheinTableAdapters.Auftrag_LieferscheinTableAdapter
            ' The new number is written to the database right away, then the parent is told the
            ' old and new key captured beforehand.
            A.Update(objR)
            Me.PropertyChanged("LieferscheinNr")
            If Me.objProjektauftrag IsNot Nothing Then
                Me.objProjektauftrag.RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusLieferschein, AlterWert, Me.LieferscheinNr)
            End If
        End Set
    End Property
    Private strSachbearbeiter As String
    Property Sachbearbeiter As String
        Get
            Return strSachbearbeiter
        End Get
        Set(ByVal value As String)
            ' The record is keyed by Row.LieferscheinNr, so an empty value deletes it rather than
            ' saving a blank one.
            If value = "" Then
                evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, Me.Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, Me.Row.LieferscheinNr, TypAuftragStatus.StatusLieferschein, True)
            Else
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, value, Me.Row.LieferscheinNr, TypAuftragStatus.StatusLieferschein, True)
            End If
            strSachbearbeiter = value
            If Projektauftrag IsNot Nothing Then
                Projektauftrag.PropertyChanged("Sachbearbeiter")
            End If
            Me.PropertyChanged("Sachbearbeiter")
        End Set
    End Property



    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Overrides Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
    Public Sub New(ByVal ParentPJ As clsProjektauftrag, ByVal R As tblAuftrag_Lieferschein.Auftrag_LieferscheinRow)
        Me.objProjektauftrag = ParentPJ
        Me.objR = R


        ' The parent must not be Nothing, because its AuftragNr is read here. Apart from the
        ' setter, this is the only place where strSachbearbeiter is passed on to be filled.
        evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Me.Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, strSachbearbeiter, Me.Row.LieferscheinNr, TypAuftragStatus.StatusLieferschein, "", True, False)
        AddHandler objProjektauftrag.SonstKeyChanged, AddressOf HandlePJ_SonstKeyChanged

    End Sub


    Protected Overridable Sub HandlePJ_SonstKeyChanged(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, AlterSonstKey As String, NeuerSonstKey As String)
        ' A deleted or detached row stops receiving parent events; otherwise every event, whatever
        ' its status or key, refreshes the lock-related names for bound views.
        If Me.Row IsNot Nothing AndAlso (Me.Row.RowState = DataRowState.Deleted OrElse Me.Row.RowState = DataRowState.Detached) Then
            RemoveHandler objProjektauftrag.SonstKeyChanged, AddressOf HandlePJ_SonstKeyChanged
            Exit Sub
        End If
        Me.PropertyChanged("BearbeitungGesperrt")
        Me.PropertyChanged("BearbeitungErlaubt")
        Me.PropertyChanged("BearbeitungFremdGesperrt")
        Me.PropertyChanged("Sperrgrund")
    End Sub
    Public Sub New()
        ' Blanko Konstruktor zur Vorbereitung bzw. Füllung aus dem Service
        Dim ADap As New tblAuftrag_LieferscheinTableAdapters.Auftrag_LieferscheinTableAdapter
        Dim DT As tblAuftrag_Lieferschein.Auftrag_LieferscheinDataTable = ADap.GetData
        objR = DT.Rows(0)
    End Sub

    Public Overrides Sub Delete()
        Throw New NotImplementedException
    End Sub
End Class
