' Holds the key fields of one surcharge position. The compile constant TypedDataSet is True, so a
' typed Auftrag_Positionen_ZU row is used whenever one is attached and TempMode is off, and
' private backing fields are used otherwise. Every setter raises PropertyChanged through the
' interface event. CopyToTemp snapshots another instance's current values into this object's
' backing fields. CopyFromTemp writes such a snapshot back through the setters, and CopyFrom
' copies live values directly.
Option Explicit On
Option Strict On

Public Class clsAuftrag_Positionen_ZUEntity
    Implements System.ComponentModel.INotifyPropertyChanged

#Const TypedDataSet = True
#If TypedDataSet Then
    'Typisiertes Dataset
    Private objRow As tblAuftrag_Positionen_ZU.Auftrag_Positionen_ZURow
#Else
    'Untypisiertes Dataset
    Private objRow As System.Data.DataRow
#End If

    ''' <summary>
    ''' While True, every property ignores the attached row and uses its backing field, so an
    ''' instance bound to a row can still hold a temporary copy.
    ''' </summary>
    Public Property TempMode() As Boolean
    ''' <summary>
    ''' Reads Src's backing fields, not its properties, so Src must hold a snapshot taken by
    ''' CopyToTemp. The values go through this object's setters and into its row, unless this object
    ''' is in TempMode itself.
    ''' </summary>
    Public Sub CopyFromTemp(ByVal Src As clsAuftrag_Positionen_ZUEntity)
        With Src
            AuftragNr = .strAuftragNr
            AuftragStatus = .intAuftragStatus
            SonstKey = .strSonstKey
            LfdZaehler = .intLfdZaehler
            ZuschlagAufLfdZaehler = .intZuschlagAufLfdZaehler
        End With
    End Sub
    ''' <summary>
    ''' Stores Src's current values directly in this object's backing fields, with no change
    ''' notification.
    ''' </summary>
    Public Sub CopyToTemp(ByVal Src As clsAuftrag_Positionen_ZUEntity)
        With Src
            strAuftragNr = .AuftragNr
            intAuftragStatus = .AuftragStatus
            strSonstKey = .SonstKey
            intLfdZaehler = .LfdZaehler
            intZuschlagAufLfdZaehler = .ZuschlagAufLfdZaehler
        End With
    End Sub
    Public Sub CopyFrom(ByVal Src As clsAuftrag_Positionen_ZUEntity)
        With Src
            AuftragNr = .AuftragNr
            AuftragStatus = .AuftragStatus
            SonstKey = .SonstKey
            LfdZaehler = .LfdZaehler
            ZuschlagAufLfdZaehler = .ZuschlagAufLfdZaehler
        End With
    End Sub


    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Only raises the interface event; no parent is marked dirty here.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    Private strAuftragNr As String
    Public Property AuftragNr() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strAuftragNr
            Else
                Return objRow.AuftragNr
            End If
        End Get
        Set(ByVal Value As String)
            If objRow Is Nothing OrElse TempMode Then
                strAuftragNr = Value
            Else
                ' The row is written on every assignment, without comparing against the current
                ' column value.
                objRow.AuftragNr = Value
            End If
            ' Raised on every assignment, whether the value went to the row or to the backing
            ' field.
            PropertyChanged("AuftragNr")
        End Set
    End Property

    Private intAuftragStatus As Integer
    Public Property AuftragStatus() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intAuftragStatus
            Else
                Return objRow.AuftragStatus
            End If
        End Get
        Set(ByVal Value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intAuftragStatus = Value
            Else
                objRow.AuftragStatus = Value
            End If
            PropertyChanged("AuftragStatus")
        End Set
    End Property

    Private strSonstKey As String
    Public Property SonstKey() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strSonstKey
            Else
                Return objRow.SonstKey
            End If
        End Get
        Set(ByVal Value As String)
            If objRow Is Nothing OrElse TempMode Then
                strSonstKey = Value
            Else
                objRow.SonstKey = Value
            End If
            PropertyChanged("SonstKey")
        End Set
    End Property

    Private intLfdZaehler As Integer
    Public Property LfdZaehler() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intLfdZaehler
            Else
                Return objRow.LfdZaehler
            End If
        End Get
        Set(ByVal Value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intLfdZaehler = Value
            Else
                objRow.LfdZaehler = Value
            End If
            PropertyChanged("LfdZaehler")
        End Set
    End Property

    Private intZuschlagAufLfdZaehler As Integer
    Public Property ZuschlagAufLfdZaehler() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intZuschlagAufLfdZaehler
            Else
                Return objRow.ZuschlagAufLfdZaehler
            End If
        End Get
        Set(ByVal Value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intZuschlagAufLfdZaehler = Value
            Else
                objRow.ZuschlagAufLfdZaehler = Value
            End If
            PropertyChanged("ZuschlagAufLfdZaehler")
        End Set
    End Property

End Class
