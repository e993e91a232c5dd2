Option Compare Text
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Partial Public Class Sätze
    Partial Public Class ArtikelSatzDefinition

        Public Property ListenVk As Decimal

    End Class

    Public Class ArtikelSatz
        Inherits ArtikelSatzDefinition

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub SatzFüllen(ByVal dtrow As DataRow, Optional ByVal strNummerFeld As String = "Nummer", Optional ByVal DatenSourceFürOpenFestlegen As DatenSourceBeimLesen = DatenSourceBeimLesen.Artikel)
            ' The reset comes first, so a reused record keeps nothing from an earlier row.
            ArtikelSatzInit()

            ' The row is read only when the number column is non-zero, or for every Artikel_UGS
            ' row, even one with number 0. Otherwise the record keeps the ArtikelSatzInit
            ' defaults. Or does not short-circuit, so the number column is read for every source.
            If UtilInt.NZ(dtrow(strNummerFeld), 0) <> 0 Or DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS Then
                ArtikelID = UtilInt.NZ(dtrow(strNummerFeld))

                HKZ = UtilString.NZ(dtrow("HKZ"))
                BestellNr = UtilString.NZ(dtrow("Bestellnr"))
                ArtikelNummer = UtilString.NZ(dtrow("ArtikelNummer"))
                AlternativeArtikelNr = UtilString.NZ(dtrow("AlternativeArtikelNr"))
                HerstellerNr = UtilString.NZ(dtrow("HerstellerNr"))
                EuroArtikelNr = UtilString.NZ(dtrow("EuroArtikelNr"))
                Text1 = UtilString.NZ(dtrow("Text1"))
                Text2 = UtilString.NZ(dtrow("Text2"))
                Text3 = UtilString.NZ(dtrow("Text3"))
                Matchcode = UtilString.NZ(dtrow("Matchcode"))
                Brutto = UtilDouble.NZ(dtrow("Brutto"))
                Netto = UtilDouble.NZ(dtrow("Netto"))
                LohnMinuten = UtilDouble.NZ(dtrow("LohnMinuten"))
                MengenEinheit = UtilString.NZ(dtrow("MengenEinheit"))
                Mwst = UtilString.NZ(dtrow("Mwst"))
                LangTextImmerDrucken = UtilBool.NZ(dtrow("LangTextImmerDrucken"))
                Para35Anteil = UtilDouble.NZ(dtrow("Para35Anteil"))
                PreisPer = UtilInt.NZ(dtrow("PreisPer"))
                EK = UtilDouble.NZ(dtrow("EK"))

                ' Each source names the same values differently. Artikel reads RevNummer, Werks
                ' and EigeneLohnMinuten, while Artikel_Gefunden reads ReferenzNummer, Werkspreis
                ' and LohnMinutenEigen. A missing column makes the DataRow indexer throw.
                If DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel Then
                    ListenVk = UtilDouble.NZ(dtrow("VkListe"))
                    VKListeFest = UtilBool.NZ(dtrow("VKListeFest"))
                    VKZuschlagFest = UtilBool.NZ(dtrow("VKZuschlagFest"))
                    EKFest = UtilBool.NZ(dtrow("EKFest"))
                    Kennung = UtilInt.NZ(dtrow("Kennung"))
                    RabattGr = UtilString.NZ(dtrow("RabattGr"))
                    Werkspreis = UtilDouble.NZ(dtrow("Werks"))
                    LohnminutenEigen = UtilDouble.NZ(dtrow("EigeneLohnMinuten"))
                    ' KZ and Kennung are both filled from the Kennung column, and only for the
                    ' Artikel source.
                    KZ = UtilInt.NZ(dtrow("Kennung"))
                    ReferenzNummer = UtilString.NZ(dtrow("RevNummer"))
                End If

                If DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_Gefunden Then
                    ReferenzNummer = UtilString.NZ(dtrow("ReferenzNummer"))
                    LohnminutenEigen = UtilDouble.NZ(dtrow("LohnMinutenEigen"))
                    Werkspreis = UtilDouble.NZ(dtrow("Werkspreis"))
                End If

                ' Artikel_SuchenStored sets no Werkspreis, so it stays 0 from ArtikelSatzInit.
                If DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_SuchenStored Then
                    ReferenzNummer = UtilString.NZ(dtrow("RevNummer"))
                    LohnminutenEigen = UtilDouble.NZ(dtrow("EigeneLohnMinuten"))
                End If
                If DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS Then
                    ReferenzNummer = UtilString.NZ(dtrow("RevNummer"))
                    LohnminutenEigen = UtilDouble.NZ(dtrow("LohnMinutenEigen"))
                    Werkspreis = UtilDouble.NZ(dtrow("Werkspreis"))
                End If

                ' VKMulti is read for every source, so every query feeding this method must return
                ' that column.
                VKMulti = UtilDouble.NZ(dtrow("VKMulti"))
            End If
        End Sub

        Public Sub ArtikelSatzInit()

            ArtikelID = 0
            HKZ = ""
            BestellNr = ""
            ArtikelNummer = ""
            AlternativeArtikelNr = ""
            HerstellerNr = ""
            EuroArtikelNr = ""
            Text1 = ""
            Text2 = ""
            Text3 = ""
            Matchcode = ""
            Brutto = 0
            Netto = 0
            LohnMinuten = 0
            MengenEinheit = ""
            Mwst = "1"
            LangTextImmerDrucken = False
            Para35Anteil = 0
            PreisPer = 1
            EK = 0
            ReferenzNummer = ""
            VKListeFest = False
            VKZuschlagFest = False
            EKFest = False
            Kennung = 0
            LohnminutenEigen = 0
            Werkspreis = 0
            VKMulti = 1
            RabattGr = ""
            Werkspreis = 0
            LohnminutenEigen = 0
            ' SatzFüllen never reads dates, so after it runs every date field still holds this
            ' value.
            AnlageDatum = "01.01.2000"
            AenderungsDatum = "01.01.2000"
            PreisAenderungsDatum = "01.01.2000"
            BewegungsDatum = "01.01.2000"
            LetztEKDatum = "01.01.2000"
            LöschDatum = "01.01.2000"

        End Sub

    End Class

    Public Enum DatenSourceBeimLesen
        Artikel = 0
        Artikel_Gefunden = 1
        Artikel_UGS = 2
        Artikel_SuchenStored = 3
    End Enum

    Public Enum Schreibart
        Anlegen = 1
        Update = 2
    End Enum

    Public Enum TextArt_Artikel
        ArtikelText = 0
        EigenerText = 1
        DatormText = 2
    End Enum

End Class

Public Class clsZwischenAblageHandling
    Public Shared Sub GewaehltePosInZWKopieren(ByVal VorherLöschen As Boolean, SelectedItems As IList)
        Dim bSort As Boolean = False
        Dim ObserCo As New SortableObservableCollection

        Dim Pos As clsDaten_ArtikelMakros_Row_Anzeige

        ' Items of any other type are skipped silently.
        For Each objPos In SelectedItems
            Pos = TryCast(objPos, clsDaten_ArtikelMakros_Row_Anzeige)
            If Pos IsNot Nothing Then ObserCo.Add(Pos)
        Next
        ObserCo.Sort()
        PositionenInZWKopieren(ObserCo, VorherLöschen)

    End Sub
    Protected Shared Sub PositionenInZWKopieren(ByVal PosCol As Collection(Of clsDaten_ArtikelMakros_Row_Anzeige), ByVal VorherLöschen As Boolean)
        ' A Nothing or empty collection leaves the clipboard unchanged and raises no notification.
        If PosCol IsNot Nothing AndAlso PosCol.Count > 0 Then
            Dim PosArray(0 To PosCol.Count - 1) As Object
            Dim ClipZ As clsArtikelMakroZwischenablage = clsArtikelMakroZwischenablage.EvrovanClipboard

            Dim ObserPosCo As System.Collections.ObjectModel.ObservableCollection(Of clsDaten_ArtikelMakros_Row_Anzeige) = Nothing

            ' When appending, an existing "Pos" entry gets the new positions and no entry is
            ' replaced. If none exists, the flag flips to True, so the store is cleared and a
            ' single new "Pos" entry is added.
            If Not VorherLöschen Then
                VorherLöschen = True
                '   Bestehende Ablagen durchsuchen ob Pos wieder als Header vorhanden
                '   ist.
                If ClipZ.Ablagen.Count > 0 Then
                    For Each SzAblItm As clsEvrovanZwischenablageItem In ClipZ.Ablagen
                        ' Option Compare Text makes this comparison case-insensitive, so "pos"
                        ' also matches.
                        If SzAblItm.Header = "Pos" Then
                            ' DirectCast throws if a "Pos" entry holds any other data type.
                            ObserPosCo = DirectCast(SzAblItm.Data, System.Collections.ObjectModel.ObservableCollection(Of clsDaten_ArtikelMakros_Row_Anzeige))
                            VorherLöschen = False
                            Exit For
                        End If
                    Next
                End If
            End If
            If ObserPosCo Is Nothing Then
                ObserPosCo = New System.Collections.ObjectModel.ObservableCollection(Of clsDaten_ArtikelMakros_Row_Anzeige)
            End If
            For Each objPos In PosCol
                Dim APosD As clsDaten_ArtikelMakros_Row_Anzeige = TryCast(objPos, clsDaten_ArtikelMakros_Row_Anzeige)
                Dim APos As clsDaten_ArtikelMakros_Row_Anzeige
                If APosD IsNot Nothing Then
                    ' Each item gets a new object filled by CopyFromRow, so the clipboard never
                    ' holds the selected objects themselves.
                    APos = New clsDaten_ArtikelMakros_Row_Anzeige(APosD.Row, APosD.objclsDaten_ArtikelMakros_Anzeige, APosD.objTableAdapter)
                Else
                    ' A Nothing entry aborts here. Positions already added to an existing "Pos"
                    ' collection stay there.
                    Throw New Exception("Kopieren in Zwischenablage nicht möglich")
                End If
                APos.CopyFromRow(APosD, True)
                ObserPosCo.Add(APos)
            Next
            If VorherLöschen Then
                ClipZ.Ablagen.Clear()
                ClipZ.Ablagen.Add(New clsEvrovanZwischenablageItem("Pos", ObserPosCo))
            End If
            ' This is raised on both the replace and the append path, so bound views refresh
            ' AblagenErste either way.
            ClipZ.PropertyChanged("AblagenErste")
        End If

    End Sub
End Class

Public Class clsArtikelMakroZwischenablage
    Implements INotifyPropertyChanged

    Public Event ZwischenablageChanged(ZW As Object)

    Private Shared objEvrovanClipboard As clsArtikelMakroZwischenablage
    Private objAblagen As ObservableCollection(Of clsEvrovanZwischenablageItem)

    ''' <summary>
    ''' The instance is created on first access and then shared by every caller.
    ''' </summary>
    Public Shared ReadOnly Property EvrovanClipboard() As clsArtikelMakroZwischenablage
        Get
            If objEvrovanClipboard Is Nothing Then
                objEvrovanClipboard = New clsArtikelMakroZwischenablage
            End If
            Return objEvrovanClipboard
        End Get
    End Property

    Public ReadOnly Property Ablagen As ObservableCollection(Of clsEvrovanZwischenablageItem)
        Get
            If objAblagen Is Nothing Then
                objAblagen = New ObservableCollection(Of clsEvrovanZwischenablageItem)
            End If
            Return objAblagen
        End Get
    End Property
    Public ReadOnly Property AblagenErste() As clsEvrovanZwischenablageItem
        Get
            ' This reads the field, not Ablagen, so the getter never creates the collection. It
            ' returns Nothing while the store is empty.
            If objAblagen IsNot Nothing AndAlso objAblagen.Count > 0 Then
                Return objAblagen.First
            Else
                Return Nothing
            End If

        End Get
    End Property

    ''' <summary>
    ''' The event is private, so it is raised only through PropertyChanged(Name).
    ''' </summary>
    Private Event CallPropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class


Public Class clsEvrovanZwischenablageItem

    Implements INotifyPropertyChanged
    Private Event CallPropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal N As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(N))
    End Sub

    Public ReadOnly Property Data As Object
    Friend strHeader As String
    Public ReadOnly Property Header As String
        Get
            Return strHeader
        End Get
    End Property

    Public Sub New(ByVal AHeader As String, ByVal ADataObjekt As Object)
        strHeader = AHeader
        ' Data is set only here and never changes afterwards.
        _Data = ADataObjekt
    End Sub

End Class

Public Class SortableObservableCollection
    Inherits ObservableCollection(Of clsDaten_ArtikelMakros_Row_Anzeige)

    Sub New()
    End Sub

    Public Sub Sort()
        Dim List = Enumerable.ToList(Me)
        ' String.Compare compares text, not numbers, so Pos "10" sorts before "9".
        List.Sort(Function(i1, i2) String.Compare(i1.Pos, i2.Pos))
        ' This iterates a snapshot because Move reorders the collection during the loop. Move
        ' raises one change notification per item.
        For Each b In Me.ToList
            Move(IndexOf(b), List.IndexOf(b))
        Next
    End Sub

End Class
