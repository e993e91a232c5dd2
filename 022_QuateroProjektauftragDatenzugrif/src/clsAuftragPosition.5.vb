' Lets each order position read and write its fields through a backing DataRow (objRow) when one
' is attached, and through the base-class storage otherwise. Most setters write both places so the
' two copies agree. Setters for the order number, status, running counter and supplement key also
' push the new value to the position's sub-positions, file links, DEL notes, heating label and
' extra-data rows, so those stay keyed to this position. The Von/Bis range properties keep three
' forms in step: the stored counter, the stored running number and the resolved position object,
' which is looked up lazily in the parent collection. Option Compare Text makes every string = and
' <> in this class case-insensitive.
Option Compare Text

Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.DataSets.DatasetAuftragTableAdapters
Imports Quatero.Basis.DataSets.DatasetAuftrag
Imports Quatero.Basis
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Kostenueberwachung.Datenzugriff

Partial Public Class clsAuftragPosition
  Inherits clsBaseAuftragPosition
  Implements IProjektPosition, IObjectXMLPropertyConnector, IReadFromArtikelSuche

#Region "Properties"

#Region "nach unten verlagerte Properties"

#End Region

  Public Property GAEB_BedarfPositionMitGP As Boolean
    Get
      ' Element 1 of KNR holds the flag: "M" means true, and the setter writes a blank for false.
      ' Because of Option Compare Text, a lower-case "m" also reads as true.
      Return KNR(1) = "M"
    End Get
    Set(ByVal value As Boolean)
      If value Then
        KNR(1) = "M"
      Else
        KNR(1) = " "
      End If
    End Set
  End Property

  ''' <summary>
  ''' Liste von anderen Positionen, die der GMR zu dieser Position (Lohnposition) gehören
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public ReadOnly Property GAEB_ListeBezugPositionen As ObservableCollection(Of clsAuftragPosition)
    Get
      Dim objColl As clsPositionCollection = CType(ParentPositionCollection, clsPositionCollection)
      Dim objListe As ObservableCollection(Of clsAuftragPosition)
      Dim objPos As clsAuftragPosition
      ' The list is built on first access and then cached in objListeBezugPositionen. Later
      ' changes to the collection are not reflected while the field still holds a list.
      If IsNothing(objListeBezugPositionen) Then
        objListe = New ObservableCollection(Of clsAuftragPosition)

        ' Positions 1 to the running number minus one are scanned, so an LfdNummer of "000005"
        ' checks items 1 to 4. A non-numeric LfdNummer makes Val return 0, so the loop does not
        ' run and the list is empty.
        For intIndex = 1 To Val(Me.LfdNummer) - 1
          objPos = ParentPositionCollection.Item(intIndex)
          If Not objPos Is Nothing Then
            ' The LfdNummer check is a case-insensitive string comparison. It orders correctly
            ' only when the numbers have the same width, for example "000003" < "000005".
            If objPos.GAEB_BezugPosition AndAlso objPos.LfdNummer < Me.LfdNummer Then
              objListe.Add(objPos)
            End If
          End If

        Next
        objListeBezugPositionen = objListe
      End If
      Return objListeBezugPositionen
    End Get
  End Property

  ''' <summary>
  ''' In TBL_SALES_ORDER_VP_DAE ist der Charakter MP_PLAN das einzig aussagekräftige
  ''' </summary>
  ''' <value>Charakter M, P oder X</value>
  Public Overrides Property MA() As Boolean
    Get
      If objRow Is Nothing Then
        Return MyBase.MA
      Else
        ' UtilBool.NZ is given False as the fallback for the column value.
        Dim blnMA As Boolean = UtilBool.NZ(objRow.Item("MA"), False)
        Return blnMA
      End If
    End Get
    Set(ByVal value As Boolean)
      If Not objRow Is Nothing Then
        objRow.Item("MA") = value
      End If
      MyBase.MA = value
    End Set
  End Property

  Public Overrides Property In_Auftrag_Positionen_gemovt As Boolean
    Get
      Try
        ' New positions, and orders with a status above 20, take the base-class value instead of
        ' the row column.
        If objRow Is Nothing OrElse Me.AuftragStatus > 20 Then
          ' Für neue Positionen berechnen
          Return MyBase.In_Auftrag_Positionen_gemovt
        ElseIf objRow.Table.Columns.Contains("In_Auftrag_Positionen_gemovt") Then
          Return CBool(objRow.Item("In_Auftrag_Positionen_gemovt"))
        End If
      Catch ex As Exception

      End Try
      ' This is reached when the row lacks the column or when reading or converting it throws. In
      ' either case the position counts as moved.
      Return True
    End Get
    Set(value As Boolean)
      Try
        If Not objRow Is Nothing Then
          If objRow.Table.Columns.Contains("In_Auftrag_Positionen_gemovt") Then
            objRow.Item("In_Auftrag_Positionen_gemovt") = value
          End If
        End If
      Catch ex As Exception

      End Try
      MyBase.In_Auftrag_Positionen_gemovt = value
    End Set
  End Property

  ''' <summary>
  ''' Gibt an, ob in der Position eine Stundenzeitart vorkommt, die auf Stundenlohn zu bewerten ist
  ''' </summary>
  ''' <value></value>
  ''' <returns>True, wenn kein, nicht zu bewertende Stundelohn vorhanden ist</returns>
  ''' <remarks></remarks>
  Public Overrides Property KalkIstOK() As Boolean
    Get
      If objRow Is Nothing Then
        Return MyBase.KalkIstOK
      Else
        ' A null KalkIstOk column is treated as OK (True).
        If Not IsDBNull(objRow.Item("KalkIstOk")) Then
          Dim blnKalkIstOK As Boolean = CBool(objRow.Item("KalkIstOK"))
          Return blnKalkIstOK
        Else
          Return True
        End If
      End If
    End Get
    Set(ByVal Value As Boolean)
      If Not objRow Is Nothing Then
        objRow.Item("KalkIstOK") = Value
      End If
      MyBase.KalkIstOK() = Value
    End Set
  End Property
  Public Overrides Property GAEB_FrMenge As Boolean
    Get
      If objRow Is Nothing Then
        Return MyBase.GAEB_FrMenge
      Else
        Return UtilBool.NZ(objRow.Item("GAEB_FrMenge"))
      End If
    End Get
    Set(ByVal Value As Boolean)
      If Not objRow Is Nothing Then
        objRow.Item("GAEB_FrMenge") = Value
      End If
      MyBase.GAEB_FrMenge = Value
    End Set
  End Property
  Public Overrides Property HatUnterPos As Boolean
    Get
      If objRow Is Nothing Then
        Return MyBase.HatUnterPos
      Else
        Return UtilBool.NZ(objRow.Item("HatUnterPos"))
      End If
    End Get
    Set(ByVal Value As Boolean)
      ' The comparison goes through the getter, so with a row attached the row value decides
      ' whether anything is written. Setting the same value does nothing.
      If Me.HatUnterPos <> Value Then
        If Not objRow Is Nothing Then
          objRow.Item("HatUnterPos") = Value
        End If
        MyBase.HatUnterPos = Value
      End If
    End Set
  End Property
  ''' <summary>
  ''' Gibt an, ob die Position Dateilinks besitzt
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Overridable ReadOnly Property HatDateilinks As Boolean
    Get
      ' A position has file links whenever its Dateilinks collection contains at least one entry.
      Return Dateilinks.Count <> 0
    End Get
  End Property
  Public Overrides Property KalkManuellNichtOk As Byte
    Get
      If objRow Is Nothing Then
        Return MyBase.KalkManuellNichtOk
      Else
        ' A null column reads as 0.
        Return UtilByte.NZ(objRow.Item("KalkManuellNichtOk"), 0)
      End If
    End Get
    Set(ByVal Value As Byte)
      If Not objRow Is Nothing Then
        objRow.Item("KalkManuellNichtOk") = Value
      End If
      MyBase.KalkManuellNichtOk = Value
    End Set
  End Property

  ''' <summary>
  '''  Die Auftragsnummer der Position
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Overrides Property AuftragNr As String
    Get
      Return MyBase.AuftragNr
    End Get
    Set(ByVal value As String)

      ' Under Option Compare Text, a new number that differs only in letter case counts as
      ' unchanged, so neither the base nor the dependants are updated.
      Dim blnGeaendert As Boolean = (Me.AuftragNr <> value)
      If blnGeaendert Then
        MyBase.AuftragNr = value
        'Hier werden die Unterpositionen und Dateilinks angepasst
        If Not Unterpositionen Is Nothing Then
          ' Sub-positions, the heating label and file links carry their own copy of the order
          ' number, so each copy is overwritten to keep them attached to this order.
          For Each objUnterpos As clsUnterposition In Unterpositionen.Items
            objUnterpos.AuftragNr = value
          Next
        End If
        If Not Me.objHeatinglabel Is Nothing Then
          objHeatinglabel.AuftragNr = value
        End If

        If Me.Dateilinks.Count > 0 Then
          For Each objLink As clsPositionDateilink In Dateilinks.Items
            objLink.AuftragNr = value
          Next
        End If
      End If

    End Set
  End Property

  Public Overrides Property AuftragStatus As Integer
    Get
      Return MyBase.AuftragStatus
    End Get
    Set(ByVal Value As Integer)
      ' Unlike the order number, the status is passed on to sub-positions and the heating label on
      ' every assignment, even when it is unchanged.
      MyBase.AuftragStatus = Value
      'Hier werden die Unterpositionen mit eingestellt
      If Not Unterpositionen Is Nothing Then
        Dim posUnter As clsUnterposition
        For Each posUnter In Unterpositionen.Items
          posUnter.AuftragStatus = Value
        Next
      End If
      If Not Me.objHeatinglabel Is Nothing Then
        objHeatinglabel.AuftragStatus = Value
      End If
    End Set
  End Property
  Public Overrides Property LfdZaehler As Integer
    Get
      Return MyBase.LfdZaehler
    End Get
    Set(ByVal Value As Integer)
      ' The running counter is the key that ties dependent objects to this position. When it
      ' changes, every sub-position, file link, DEL note, the heating label and each extra-data
      ' row is rewritten to the new counter.
      If Value <> MyBase.LfdZaehler Then
        MyBase.LfdZaehler = Value
        ' Hier werden auch die Unterpositionen mitgenommen
        If Not Unterpositionen Is Nothing Then
          Dim posUnter As clsUnterposition

          For Each posUnter In Unterpositionen.Items
            posUnter.LfdZaehler = Value
          Next
        End If
        If Not Dateilinks Is Nothing Then
          Dim objLink As clsPositionDateilink
          For Each objLink In Dateilinks.Items
            objLink.LfdZaehler = Value
          Next
        End If
        If Not Me.DELNotizen Is Nothing Then
          For Each objDELNotiz As clsAuftrag_Positionen_CUEntity In DELNotizen
            objDELNotiz.LfdZaehler = Value
          Next
        End If
        If Not Me.objHeatinglabel Is Nothing Then
          objHeatinglabel.LfdZaehler = Value
        End If

        ' Extra-data rows are typed DataRows, so assigning LfdZaehler changes the underlying table
        ' directly.
        If Not Me.objSonstDaten Is Nothing AndAlso Me.objSonstDaten.Count > 0 Then
          For Each objSony As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow In Me.objSonstDaten
            objSony.LfdZaehler = Value
          Next
        End If

      End If
    End Set
  End Property
  ''' <summary>
  ''' In den GAEB-Daten enthaltene Information
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Overrides Property UB As String
    Get
      If objRow Is Nothing Then
        Return MyBase.UB
      Else
        ' ToString turns a null column into an empty string, so this getter does not return
        ' Nothing while a row is attached.
        Return objRow.Item("UB").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      ' The row and the base copy are both written, the same pattern the following GAEB text
      ' fields use.
      If Not objRow Is Nothing Then
        objRow.Item("UB") = Value
      End If
      MyBase.UB = Value
    End Set
  End Property

  ''' <summary>
  ''' In den GAEB-Daten enthaltene Information
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Overrides Property AUSNR As String
    Get
      If objRow Is Nothing Then
        Return MyBase.AUSNR
      Else
        Return objRow.Item("AUSNR").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("AUSNR") = Value
      End If
      MyBase.AUSNR = Value
    End Set
  End Property

  Public Overrides Property ZZ3 As String
    Get
      If objRow Is Nothing Then
        Return MyBase.ZZ3
      Else
        ' Same pattern as UB: read from the row as a string with null becoming empty, or from the
        ' base when there is no row.
        Return objRow.Item("ZZ3").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("ZZ3") = Value
      End If
      MyBase.ZZ3 = Value
    End Set
  End Property

  Public Overrides Property ZZ4 As String
    Get
      If objRow Is Nothing Then
        Return MyBase.ZZ4
      Else
        Return objRow.Item("ZZ4").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("ZZ4") = Value
      End If
      MyBase.ZZ4 = Value
    End Set
  End Property

  Public Overrides Property POSART1 As String
    Get
      If objRow Is Nothing Then
        Return MyBase.POSART1
      Else
        Return objRow.Item("POSART1").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("POSART1") = Value
      End If
      MyBase.POSART1 = Value
    End Set
  End Property

  Public Overrides Property POSART2 As String
    Get
      If objRow Is Nothing Then
        Return MyBase.POSART2
      Else
        ' Null columns read as an empty string here as well.
        Return objRow.Item("POSART2").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("POSART2") = Value
      End If
      MyBase.POSART2 = Value
    End Set
  End Property

  Public Overrides Property STLNR As String
    Get
      If objRow Is Nothing Then
        Return MyBase.STLNR
      Else
        Return objRow.Item("STLNR").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("STLNR") = Value
      End If
      MyBase.STLNR = Value
    End Set
  End Property

  Public Overrides Property POSTYP As String
    Get
      If objRow Is Nothing Then
        Return MyBase.POSTYP
      Else
        ' Read from the row when one is attached, otherwise from the base value.
        Return objRow.Item("POSTYP").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("POSTYP") = Value
      End If

      MyBase.POSTYP = Value
    End Set
  End Property

  Public Overrides Property POSSTAT As String
    Get
      If objRow Is Nothing Then
        Return MyBase.POSSTAT
      Else
        Return objRow.Item("POSSTAT").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("POSSTAT") = Value
      End If
      MyBase.POSSTAT = Value
    End Set
  End Property

  Public Overrides Property ZUSCHLAG As String
    Get
      If objRow Is Nothing Then
        Return MyBase.ZUSCHLAG
      Else
        ' Returned as the raw row text, without trimming.
        Return objRow.Item("ZUSCHLAG").ToString()
      End If
    End Get
    Set(ByVal Value As String)

      If Not objRow Is Nothing Then
        objRow.Item("ZUSCHLAG") = Value
      End If

      MyBase.ZUSCHLAG = Value
    End Set
  End Property

  Public Overrides Property KZFRMENG As String
    Get
      If objRow Is Nothing Then
        Return MyBase.KZFRMENG
      Else
        Return objRow.Item("KZFRMENG").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("KZFRMENG") = Value
      End If

      MyBase.KZFRMENG = Value
    End Set
  End Property

  Public Overrides Property NACHTRKZ As String
    Get
      If objRow Is Nothing Then
        Return MyBase.NACHTRKZ
      Else
        ' Unlike the other text fields, the value is trimmed. Any error while reading the column
        ' yields an empty string.
        Try
          Return objRow.Item("NACHTRKZ").ToString().Trim
        Catch ex As Exception
          Return ""
        End Try

      End If

    End Get
    Set(ByVal Value As String)

      ' Nothing becomes "", then the value is trimmed and cut to three characters: " AB12 " is
      ' stored as "AB1".
      Value = Left(UtilString.NZ(Value, "").Trim, 3)
      If Not objRow Is Nothing Then
        objRow.Item("NACHTRKZ") = Value
      End If
      MyBase.NACHTRKZ = Value
      ' DEL notes use the supplement key as their SonstKey, so they follow every change to it.
      If Not objDELNotizen Is Nothing Then
        For Each objDELNotiz In objDELNotizen
          objDELNotiz.SonstKey = Value
        Next
      End If

    End Set
  End Property
  Public Overrides Property TA As String
    Get
      If objRow Is Nothing Then
        Return MyBase.TA
      Else
        ' Same row-or-base pattern; an empty string stands for a null column.
        Return objRow.Item("TA").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("TA") = Value
      End If
      MyBase.TA = Value
    End Set
  End Property

  Public Overrides Property TB As String
    Get
      If objRow Is Nothing Then
        Return MyBase.TB
      Else
        Return objRow.Item("TB").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("TB") = Value
      End If
      MyBase.TB = Value
    End Set
  End Property

  Public Overrides Property TEXTSYST As String
    Get
      If objRow Is Nothing Then
        Return MyBase.TEXTSYST
      Else
        ' The text system code is read as plain text from the row.
        Return objRow.Item("TEXTSYST").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("TEXTSYST") = Value
      End If
      MyBase.TEXTSYST = Value
    End Set
  End Property

  Public Overrides Property DataNorm As String
    Get
      If objRow Is Nothing Then
        Return MyBase.DataNorm
      Else
        ' Read from the row when present, otherwise from the base value.
        Return objRow.Item("DataNorm").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("DataNorm") = Value
      End If

      MyBase.DataNorm = Value
    End Set
  End Property

  Public Overrides Property LfdNummer As String
    Get
      Return MyBase.LfdNummer
    End Get
    Set(ByVal Value As String)
      ' Only a real change (ignoring letter case) triggers the follow-up updates below.
      If MyBase.LfdNummer <> Value Then
        MyBase.LfdNummer = Value

        ' While the collection has NoRenumber set, only the base number changes. Surcharge
        ' references and LfdNrTmp are left as they were.
        If Not Me.ParentPositionCollection Is Nothing AndAlso Not Me.ParentPositionCollection.NoRenumber Then
          ' Voraussetzung ist, dass zuerst bei den Positionen das Flag NoRenumber rausgenommen wird
          ' Im Zuge der Varianten ist der Bezug an die Position über LfdZaehler verankert.
          If Not ParentPositionCollection.Zuschlagspositionen Is Nothing Then
            ' Zuschlagspositionen is walked from index 1. Each surcharge position whose range
            ' starts or ends at this position's counter gets the new running number written
            ' directly, so its displayed range follows the renumbering.
            For intIndex As Integer = 1 To Me.ParentPositionCollection.Zuschlagspositionen.Count
              Dim objPos As clsAuftragPosition = ParentPositionCollection.Zuschlagspositionen(intIndex)
              If objPos.VonLfdZaehler = Me.LfdZaehler Then
                objPos.VonLfdNrDirekt = Value
              End If
              If objPos.BisLfdZaehler = Me.LfdZaehler Then
                objPos.BisLfdNrDirekt = Value
              End If
            Next
          End If

          If Not Me.DataRow Is Nothing Then
            ' Only a six-character number is copied into LfdNrTmp as a number: "000120" stores
            ' 120. Any other length leaves LfdNrTmp unchanged.
            If Value.Length = 6 Then
              Me.DataRow("LfdNrTmp") = Val(Value)
            End If
          End If
        End If
      End If
    End Set
  End Property

  Public Overrides Property VonLfdZaehler As Integer
    Get
      ' Head positions and invoice closing positions always start their range at the first
      ' position of the collection. Their stored value is ignored.
      If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Kopfposition OrElse Me.IsRechAbschlussPosition Then
        Return Me.ParentPositionCollection.Item(1).LfdZaehler
      Else
        If objRow Is Nothing Then
          ' wenn die Position ein Link (pos.id = 0) auf GMR-Positionen ist, kann es sein dass objRow = Nothing ist.
          Return MyBase.VonLfdZaehler
        ElseIf objRow.RowState = DataRowState.Detached Then
          Return MyBase.VonLfdZaehler
        Else
          ' A null column means no start position and reads as 0.
          If IsDBNull(objRow.Item("VonLfdZaehler")) Then
            Return 0
          Else
            Return CInt(objRow.Item("VonLfdZaehler"))
          End If
        End If

      End If
    End Get
    Set(ByVal Value As Integer)
      ' The row is written only while the position is still in the DataTable.
      If Not Me.PosAusDataTableGelöscht() Then
        objRow.Item("VonLfdZaehler") = Value
      End If
      MyBase.VonLfdZaehler = Value
      ' Resolving the position object goes through the VonPosition setter, which writes the number
      ' and counter through the Direkt variants. Because those variants do not resolve the
      ' position again, the two setters do not call each other in a loop.
      Me.VonPosition = Me.ParentPositionCollection.Item_LfdZaehler(Value)

    End Set
  End Property
  Public Overrides Property VonLfdZaehlerDirekt As Integer
    Get
      ' Same special case as VonLfdZaehler. This variant checks PosAusDataTableGelöscht instead of
      ' only checking for a missing row.
      If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Kopfposition OrElse Me.IsRechAbschlussPosition Then
        Return Me.ParentPositionCollection.Item(1).LfdZaehler
      Else
        If Me.PosAusDataTableGelöscht() Then
          Return MyBase.VonLfdZaehlerDirekt
        Else
          If IsDBNull(objRow.Item("VonLfdZaehler")) Then
            Return 0
          Else
            Return CInt(objRow.Item("VonLfdZaehler"))
          End If
        End If
      End If
    End Get
    Set(ByVal Value As Integer)
      If Not Me.PosAusDataTableGelöscht() Then
        objRow.Item("VonLfdZaehler") = Value
      End If
      ' Only the stored counter and the base value change; VonPosition is not looked up again.
      MyBase.VonLfdZaehlerDirekt = Value
    End Set
  End Property

  Public Overrides Property BisLfdZaehler As Integer
    Get
      ' For head and closing positions, the range ends at the previous position's counter, or 0
      ' when there is no previous position.
      If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Kopfposition OrElse Me.IsRechAbschlussPosition Then
        Dim intZahl As Integer

        If PrevPosition Is Nothing Then
          intZahl = 0
        Else
          intZahl = CType(Me.PrevPosition, clsAuftragPosition).LfdZaehler
        End If
        Return intZahl
      Else
        If Me.PosAusDataTableGelöscht Then
          Return MyBase.BisLfdZaehler
        Else
          ' A null column reads as 0, meaning no end position.
          Return UtilInt.NZ(objRow.Item("BisLfdZaehler"), 0)
        End If


      End If
    End Get
    Set(ByVal Value As Integer)
      If Not Me.PosAusDataTableGelöscht() Then
        objRow.Item("BisLfdZaehler") = Value
      End If

      MyBase.BisLfdZaehler = Value
      ' As with VonLfdZaehler, the lookup sets BisPosition, whose setter stores the number and
      ' counter through the Direkt variants.
      Me.BisPosition = Me.ParentPositionCollection.Item_LfdZaehler(Value)

    End Set
  End Property
  Public Overrides Property BisLfdZaehlerDirekt As Integer
    Get
      If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Kopfposition OrElse Me.IsRechAbschlussPosition Then
        ' The previous position's counter is the end of the range for head and closing positions.
        Return CType(Me.PrevPosition, clsAuftragPosition).LfdZaehler
      Else
        If Me.PosAusDataTableGelöscht Then
          Return MyBase.BisLfdZaehlerDirekt
        Else
          Return UtilInt.NZ(objRow.Item("BisLfdZaehler"), 0)
        End If


      End If
    End Get
    Set(ByVal Value As Integer)
      If Not Me.PosAusDataTableGelöscht() Then
        objRow.Item("BisLfdZaehler") = Value
      End If

      ' Sets only the stored counter and base value, without resolving BisPosition.
      MyBase.BisLfdZaehlerDirekt = Value
    End Set
  End Property

  Public Overrides Property VonPosition As ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition
    Get
      ' The position is resolved lazily, only when none is cached and the counter is non-zero. The
      ' blnInVonPosition flag makes a nested call during the lookup return the current base value
      ' instead of starting another lookup.
      If Not Me.blnInVonPosition AndAlso MyBase.VonPosition Is Nothing AndAlso Me.VonLfdZaehler <> 0 Then
        Me.blnInVonPosition = True
        ' This assigns MyBase directly, bypassing this class's setter, so a lazy lookup does not
        ' rewrite the row.
        MyBase.VonPosition = Me.ParentPositionCollection.Item_LfdZaehler(Me.VonLfdZaehler)
        Me.blnInVonPosition = False
      End If
      Return MyBase.VonPosition
    End Get
    Set(ByVal value As ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition)
      ' Nothing happens when the same object is assigned again. For a position with LfdNummer
      ' "000030" and LfdZaehler 17, the row gets VonLfdNr "000030" and VonLfdZaehler 17. Assigning
      ' Nothing clears them to "" and 0.
      If MyBase.VonPosition Is Nothing OrElse Not MyBase.VonPosition.Equals(value) Then
        MyBase.VonPosition = value
        If Not value Is Nothing Then
          Me.VonLfdNrDirekt = value.LfdNummer
          Me.VonLfdZaehlerDirekt = CType(value, clsAuftragPosition).LfdZaehler
        Else
          Me.VonLfdNrDirekt = ""
          Me.VonLfdZaehlerDirekt = 0
        End If
      End If
    End Set
  End Property
  Public Overrides Property BisPosition As ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition
    Get
      If Not Me.blnInBisPosition AndAlso MyBase.BisPosition Is Nothing AndAlso Me.BisLfdZaehler <> 0 Then
        Me.blnInBisPosition = True
        MyBase.BisPosition = Me.ParentPositionCollection.Item_LfdZaehler(Me.BisLfdZaehler)
        Me.blnInBisPosition = False
      End If
      Return MyBase.BisPosition
    End Get
    Set(ByVal value As ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition)
      ' Mirrors VonPosition: on a change, the end position's number and counter are stored through
      ' the Direkt setters, or cleared to "" and 0 for Nothing.
      If MyBase.BisPosition Is Nothing OrElse Not MyBase.BisPosition.Equals(value) Then
        MyBase.BisPosition = value
        If Not value Is Nothing Then
          Me.BisLfdNrDirekt = value.LfdNummer
          Me.BisLfdZaehlerDirekt = CType(value, clsAuftragPosition).LfdZaehler
        Else
          Me.BisLfdNrDirekt = ""
          Me.BisLfdZaehlerDirekt = 0
        End If
      End If
    End Set
  End Property

  Public Overrides Property VonLfdNr As String
    Get
      ' Reads from the row unless the position has already been removed from the DataTable.
      If Me.PosAusDataTableGelöscht() Then
        Return MyBase.VonLfdNr
      Else
        Return objRow.Item("VonLfdNr").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If objRow IsNot Nothing Then
        ' The column is assigned only when it is null or differs (case-insensitively) from the new
        ' value, so an unchanged value is not reassigned.
        If IsDBNull(objRow.Item("VonLfdNr")) OrElse objRow.Item("VonLfdNr") <> Value Then
          objRow.Item("VonLfdNr") = Value
        End If
      End If
      MyBase.VonLfdNr = Value
    End Set

  End Property
  Public Overrides Property VonLfdNrDirekt As String
    Get
      If Me.PosAusDataTableGelöscht() Then
        Return MyBase.VonLfdNrDirekt
      Else
        ' This variant shares the VonLfdNr column with VonLfdNr. The two differ only in which
        ' base-class member they update.
        Return objRow.Item("VonLfdNr").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If objRow IsNot Nothing Then
        If IsDBNull(objRow.Item("VonLfdNr")) OrElse objRow.Item("VonLfdNr") <> Value Then
          objRow.Item("VonLfdNr") = Value
        End If
      End If
      MyBase.VonLfdNrDirekt = Value
    End Set

  End Property
  Public Overrides Property BisLfdNr As String
    Get
      If Me.PosAusDataTableGelöscht() Then
        Return MyBase.BisLfdNr
      Else
        Return objRow.Item("BisLfdNr").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If objRow IsNot Nothing Then
        ' Same write-only-on-difference rule as VonLfdNr.
        If IsDBNull(objRow.Item("BisLfdNr")) OrElse objRow.Item("BisLfdNr") <> Value Then
          objRow.Item("BisLfdNr") = Value
        End If

      End If
      MyBase.BisLfdNr = Value
    End Set
  End Property
  Public Overrides Property BisLfdNrDirekt As String
    Get
      If Me.PosAusDataTableGelöscht() Then
        Return MyBase.BisLfdNrDirekt
      Else
        ' Shares the BisLfdNr column with BisLfdNr.
        Return objRow.Item("BisLfdNr").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If objRow IsNot Nothing Then
        If IsDBNull(objRow.Item("BisLfdNr")) OrElse objRow.Item("BisLfdNr") <> Value Then
          objRow.Item("BisLfdNr") = Value
        End If

      End If
      MyBase.BisLfdNrDirekt = Value
    End Set
  End Property

  Public Overrides Property PreisInfoArt As String
    Get
      If objRow Is Nothing Then
        Return MyBase.PreisInfoArt
      Else
        ' Read as text from the row, or from the base value without a row.
        Return objRow.Item("PreisInfoArt").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("PreisInfoArt") = Value
      End If
      MyBase.PreisInfoArt = Value
    End Set
  End Property

  Public Overrides Property KURZAN As String
    Get
      If objRow Is Nothing Then
        Return MyBase.KURZAN
      Else
        ' Same row-or-base pattern as the other text fields.
        Return objRow.Item("KURZAN").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("KURZAN") = Value
      End If
      MyBase.KURZAN = Value
    End Set
  End Property
  Public Overrides Property LieferMontierenText As String
    Get
      If objRow Is Nothing Then
        Return MyBase.LieferMontierenText
      Else
        ' A null column reads as an empty string.
        Return objRow.Item("LieferMontierenText").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("LieferMontierenText") = Value
      End If

      MyBase.LieferMontierenText = Value
    End Set
  End Property
  Public Overrides Property Suchwort As String
    Get
      If objRow Is Nothing Then
        Return MyBase.Suchwort
      Else
        ' Null reads as empty; the setter writes both the row and the base.
        Return objRow.Item("Suchwort").ToString()
      End If
    End Get
    Set(ByVal Value As String)
      If Not objRow Is Nothing Then
        objRow.Item("Suchwort") = Value
      End If

      MyBase.Suchwort = Value
    End Set
  End Property

  Public Overrides Property Lohnminuten() As Double
    Get
      Return MyBase.Lohnminuten
    End Get
    Set(ByVal value As Double)
      ' Lohnminuten is held only in the base class; there is no row column for it here.
      MyBase.Lohnminuten = value
      ' -> Das Minuteneingabefeld aktualisieren
      If Not Me.Unterpositionen Is Nothing Then
        ' The sub-position refresh runs only when at least one sub-position exists.
        If Me.Unterpositionen.Count > 0 Then
          UnterPositionenAktualisieren(False, True)
        End If
      End If
    End Set
  End Property

  Public Overrides Property StundenBetrag() As Double
    Get
      If objRow Is Nothing Then
        Return MyBase.StundenBetrag
      Else
        ' A null column reads as 0.
        Return UtilDouble.NZ(objRow.Item("StundenBetrag"), 0)
      End If
    End Get
    Set(ByVal Value As Double)
      If Not objRow Is Nothing Then
        objRow.Item("StundenBetrag") = Value
      End If
      MyBase.StundenBetrag = Value
      ' Muss in diesem Fall auch aktualisiert werden
      ' Er soll den Stundlohn auch ohne Anzahl Stunden behandeln
      If Value <> 0 AndAlso StundenAnzahl = 0 Then
        StundenAnzahl = 1
      Else
        UpdatePreisAusgabe()
      End If
    End Set
  End Property
  Public Overrides Property StundenAnzahl() As Double?
    Get
      If objRow Is Nothing Then
        Return MyBase.StundenAnzahl
      Else
        ' With a row attached, a null column reads as 0, so this getter does not return Nothing in
        ' that case.
        Return UtilDouble.NZ(objRow.Item("StundenAnzahl"), 0)
      End If
    End Get
    Set(ByVal Value As Double?)
      ' With a row attached, only the row receives the value and the base copy is left as it was.
      ' This differs from the other setters, which write both.
      If Not objRow Is Nothing Then
        ' Spezielle NULL-Behandlung bei Prioris
        objRow.Item("StundenAnzahl") = UtilDouble.NZ(Value)
      Else
        MyBase.StundenAnzahl = Value
      End If
      UpdatePreisAusgabe()
    End Set
  End Property

  Public Overrides Property MengeLieferschein As Double
    Get
      If objRow Is Nothing Then
        Return MyBase.MengeLieferschein
      Else
        ' The delivery-note quantity reads a null column as 0.
        Return UtilDouble.NZ(objRow.Item("MengeLieferschein"), 0)
      End If
    End Get
    Set(value As Double)
      ' Written to both the row and the base, as for most numeric fields.
      If Not objRow Is Nothing Then
        objRow.Item("MengeLieferschein") = value
      End If
      MyBase.MengeLieferschein = value
    End Set
  End Property
#Region "KGB-Felder"

  ''' <summary>
  ''' Verkaufspreis
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  Public Overrides Property BruttoPreis() As Double
    Get
      ' Any error while reading yields 0 instead of an exception.
      Try
        If objRow Is Nothing Then
          Return MyBase.BruttoPreis
        Else
          Return UtilDouble.NZ(objRow.Item("BruttoPreis"), 0)
        End If
      Catch ex As Exception
        Return 0
      End Try

    End Get
    Set(ByVal Value As Double)
      Try
        ' Without a row, only the base is set. With a row, only the row is written and a change
        ' notification for BruttoPreis is raised. Any exception is swallowed, so a failed write
        ' leaves the value unchanged.
        If objRow Is Nothing Then
          MyBase.BruttoPreis = Value
        Else
          objRow.Item("BruttoPreis") = Value
          PropertyChanged("BruttoPreis")

        End If
      Catch ex As Exception

      End Try

    End Set
  End Property


#End Region

#End Region

End Class
