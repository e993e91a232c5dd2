' Holds the installation data of a heating label: five byte codes plus the name of the combined
' system's supplier. Each property reads and writes either private fields or the matching column
' of objRow. It uses the fields when no row is bound or TempMode is set, and raises
' PropertyChanged on every set. The three copy methods move values between the field buffer and
' the properties, so a bound row can be edited in a temporary object and written back.
Option Compare Text

Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.CFG.Service
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Lager
Imports Quatero.Basis.DataSets.temp_ArtikelHerstellerWartungTableAdapters
Imports Quatero.Basis.WPF
Imports Quatero.Basis.DataSets.dsOdetteTableAdapters

Public Class clsHeatinglabel_Anlagedaten : Inherits clsBaseDatenhandling

    Protected objRow As DataRow

    ''' <summary>
    ''' When True, properties use the private fields even if a row is bound, so edits stay off the
    ''' row.
    ''' </summary>
    Property TempMode As Boolean

#Region "Anlagendaten"

#Region "Daten-Variablen"
    Protected bytAnlagenfunktion As Byte
    Protected bytAnlagentyp As Byte
    Protected bytLastprofil As Byte
    Protected bytEinbausituation As Byte
    Protected bytSolarverwendung As Byte

    Protected strLieferantVerbundanlage As String

#End Region

    ''' <summary>
    ''' Reads Src's fields directly, not its properties, so Src's buffered values are taken even if
    ''' Src is bound. It writes through Me's properties, reaching Me's row and raising
    ''' PropertyChanged.
    ''' </summary>
    Public Overridable Sub CopyFromTemp(ByVal Src As clsHeatinglabel_Anlagedaten)

        Me.Anlagenfunktion = Src.bytAnlagenfunktion
        Me.Anlagentyp = Src.bytAnlagentyp
        Me.Lastprofil = Src.bytLastprofil
        Me.Einbausituation = Src.bytEinbausituation
        Me.Solarverwendung = Src.bytSolarverwendung
        Me.LieferantVerbundanlage = Src.strLieferantVerbundanlage

    End Sub

    ''' <summary>
    ''' Reads Src's properties, from row or fields, and stores them straight into Me's fields
    ''' without raising PropertyChanged.
    ''' </summary>
    Public Overridable Sub CopyToTemp(ByVal Src As clsHeatinglabel_Anlagedaten)

        Me.bytAnlagenfunktion = Src.Anlagenfunktion
        Me.bytAnlagentyp = Src.Anlagentyp
        Me.bytLastprofil = Src.Lastprofil
        Me.bytEinbausituation = Src.Einbausituation
        Me.bytSolarverwendung = Src.Solarverwendung
        Me.strLieferantVerbundanlage = Src.LieferantVerbundanlage

    End Sub

    Public Overridable Sub CopyFrom(ByVal Src As clsHeatinglabel_Anlagedaten)

        Me.Anlagenfunktion = Src.Anlagenfunktion
        Me.Anlagentyp = Src.Anlagentyp
        Me.Lastprofil = Src.Lastprofil
        Me.Einbausituation = Src.Einbausituation
        Me.Solarverwendung = Src.Solarverwendung
        Me.LieferantVerbundanlage = Src.LieferantVerbundanlage

    End Sub

    Public Property Anlagenfunktion As Byte
        Set(value As Byte)
            If objRow Is Nothing OrElse TempMode Then
                bytAnlagenfunktion = value
            Else
                objRow("Anlagenfunktion") = value
            End If
            PropertyChanged("Anlagenfunktion")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return bytAnlagenfunktion
            Else
                ' The Object column value is converted to Byte on return, so the column must hold
                ' a value in the Byte range.
                Return objRow("Anlagenfunktion")
            End If
        End Get
    End Property

    Public Property Anlagentyp As Byte
        Set(value As Byte)
            If objRow Is Nothing OrElse TempMode Then
                bytAnlagentyp = value
            Else
                objRow("Anlagentyp") = value
            End If
            PropertyChanged("Anlagentyp")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return bytAnlagentyp
            Else
                Return objRow("Anlagentyp")
            End If
        End Get
    End Property

    Public Property Lastprofil As Byte
        Set(value As Byte)
            If objRow Is Nothing OrElse TempMode Then
                bytLastprofil = value
            Else
                objRow("Lastprofil") = value
            End If
            PropertyChanged("Lastprofil")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return bytLastprofil
            Else
                Return objRow("Lastprofil")
            End If
        End Get
    End Property

    Public Property Einbausituation As Byte
        Set(value As Byte)
            If objRow Is Nothing OrElse TempMode Then
                bytEinbausituation = value
            Else
                objRow("Einbausituation") = value
            End If
            PropertyChanged("Einbausituation")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return bytEinbausituation
            Else
                Return objRow("Einbausituation")
            End If
        End Get
    End Property

    Public Property Solarverwendung As Byte
        Set(value As Byte)
            If objRow Is Nothing OrElse TempMode Then
                bytSolarverwendung = value
            Else
                objRow("Solarverwendung") = value
            End If
            PropertyChanged("Solarverwendung")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return bytSolarverwendung
            Else
                Return objRow("Solarverwendung")
            End If
        End Get
    End Property

    Public Property LieferantVerbundanlage As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strLieferantVerbundanlage = value
            Else
                objRow("LieferantVerbundanlage") = value
            End If
            PropertyChanged("LieferantVerbundanlage")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strLieferantVerbundanlage
            Else
                ' ToString turns a DBNull column into "", which matters for the empty test in
                ' DatenGewählt.
                Return objRow("LieferantVerbundanlage").ToString
            End If
        End Get
    End Property


#Region "Regeln zur Anlage des Heatinglabels"

    ''' <summary>
    ''' Returns True when any of the five codes is nonzero or a supplier name is present. With all
    ''' codes 0 and an empty name it returns False; Lastprofil = 2 alone gives True. Under VB
    ''' comparison, a Nothing name also counts as empty.
    ''' </summary>
    Public Function DatenGewählt() As Boolean

        Return Not (Me.Anlagenfunktion = 0 AndAlso _
                    Me.Anlagentyp = 0 AndAlso _
                    Me.Lastprofil = 0 AndAlso _
                    Me.Einbausituation = 0 AndAlso _
                    Me.Solarverwendung = 0) OrElse _
               Me.LieferantVerbundanlage <> ""

    End Function

    Public ReadOnly Property AuswahlOK As Boolean
        Get
            Return True

        End Get
    End Property
#End Region

#End Region


End Class
