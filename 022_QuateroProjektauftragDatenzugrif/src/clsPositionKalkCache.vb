''' <summary>
''' Takes a snapshot of a position's calculation values and can write them back later. The
''' constructor assigns ParentPos, whose setter reads eleven values from that position into matching
''' public fields. Because the setter reads from the position, assigning Nothing throws. CopyTo
''' first calls RemoveKalkDatenCache on the target and then writes the fields back, using the Direkt
''' setters for some of them. The fields are public, so values can be changed between capture and
''' CopyTo.
''' </summary>
Public Class clsPositionKalkCache
    Public Menge As Double
    Public Lohnminuten As Double
    Public LohnminutenEigen As Double
    Public LohnminutenFremd As Double
    Public EP As Double
    Public Multi As Double
    Public Zuschlaggruppe As String
    Public AuslösungProStd As Double
    Public GemeinkostenProzent As Double
    Public LohnGebKostenProzent As Double
    Public PreisProLohnminute As Double
    Private objParentPos As clsBaseAuftragPosition
    Public Property ParentPos() As clsBaseAuftragPosition
        Get
            Return objParentPos
        End Get
        Set(value As clsBaseAuftragPosition)
            objParentPos = value
            Menge = objParentPos.AktAnzeigeMenge
            EP = objParentPos.EP
            Multi = objParentPos.Multi
            GemeinkostenProzent = objParentPos.Gemeinkosten
            LohnGebKostenProzent = objParentPos.LohngebKosten
            PreisProLohnminute = objParentPos.PreisProLohnMinute
            Zuschlaggruppe = objParentPos.ZuschlagGruppe
            AuslösungProStd = objParentPos.AuslösungProStd
            Lohnminuten = objParentPos.Lohnminuten
            LohnminutenEigen = objParentPos.LohnMinutenEigen
            LohnminutenFremd = objParentPos.LohnMinutenFremd
        End Set
    End Property
    ''' <summary>
    ''' The target does not have to be the position the snapshot was taken from, so values can be
    ''' carried over to another position.
    ''' </summary>
    Public Sub CopyTo(Pos As clsBaseAuftragPosition)
        Pos.RemoveKalkDatenCache()
        Pos.AktAnzeigeMenge = Menge
        Pos.EP = EP
        Pos.MultiDirekt = Multi
        Pos.Gemeinkosten = GemeinkostenProzent
        Pos.LohngebKosten = LohnGebKostenProzent
        Pos.PreisProLohnMinuteDirekt = PreisProLohnminute
        Pos.ZuschlagGruppeDirekt = Zuschlaggruppe
        Pos.AuslösungProStd = AuslösungProStd
        Pos.Lohnminuten = Lohnminuten
        Pos.LohnMinutenEigenDirekt = LohnminutenEigen
        Pos.LohnMinutenFremdDirekt = LohnminutenFremd
    End Sub
    Sub New(Pos As clsBaseAuftragPosition)
        ParentPos = Pos
    End Sub
End Class
