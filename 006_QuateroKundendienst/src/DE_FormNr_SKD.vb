''' <summary>
''' Form type numbers of the customer service lists as the batch list window offers them; the
''' first six are the numbers KDDruckProvider registers its form types under (FormularTyp).
''' </summary>
Public Enum DE_FormNr_SKD As Integer
    ''' <summary>
    ''' Gives each customer service list a form type number, and the module below repeats them as
    ''' Integer constants beside their display names. The first six members are bound to
    ''' KDDruckProvider.FormularTyp, so they follow any change there on recompile. The last three
    ''' are fixed literals.
    ''' </summary>
    DE_FormNr_KDAusstattungsliste = KDDruckProvider.FormularTyp.Ausstattung
    DE_FormNr_KDKurzliste = KDDruckProvider.FormularTyp.Kurzliste
    DE_FormNr_KDArbeitsAuftrag = KDDruckProvider.FormularTyp.Arbeitsauftrag
    DE_FormNr_KDMesswerteliste = KDDruckProvider.FormularTyp.Messwerte
    DE_FormNr_Checkliste = KDDruckProvider.FormularTyp.Checkliste
    DE_FormNr_IndividuelleCheckliste = KDDruckProvider.FormularTyp.IndividuelleCheckliste
    ''' <summary>
    ''' These numbers are fixed rather than bound to KDDruckProvider. A new member needs a value
    ''' that no other member uses, or two names would share one number.
    ''' </summary>
    DE_FormNr_KDArbeitsAuftrag_Porto = 6431
    DE_FormNr_RegieArbeitsbeleg_KD = 6470
    DE_FormNr_RegieArbeitsbeleg_RMS = 6480
End Enum

''' <summary>The numbers and names the batch list window shows for its lists.</summary>
Public Module KDFormularNamen
    ''' <summary>
    ''' Each constant copies its enum member at compile time, so callers can compare Integers
    ''' without a cast.
    ''' </summary>
    Public Const DE_FormNr_KDAusstattungsliste As Integer = DE_FormNr_SKD.DE_FormNr_KDAusstattungsliste
    Public Const DE_FormNr_KDKurzliste As Integer = DE_FormNr_SKD.DE_FormNr_KDKurzliste
    Public Const DE_FormNr_KDArbeitsAuftrag As Integer = DE_FormNr_SKD.DE_FormNr_KDArbeitsAuftrag
    Public Const DE_FormNr_KDMesswerteliste As Integer = DE_FormNr_SKD.DE_FormNr_KDMesswerteliste
    Public Const DE_FormNr_Checkliste As Integer = DE_FormNr_SKD.DE_FormNr_Checkliste
    Public Const DE_FormNr_IndividuelleCheckliste As Integer = DE_FormNr_SKD.DE_FormNr_IndividuelleCheckliste
    Public Const DE_FormNr_KDArbeitsAuftrag_Porto As Integer = DE_FormNr_SKD.DE_FormNr_KDArbeitsAuftrag_Porto
    Public Const DE_FormNr_RegieArbeitsbeleg_KD As Integer = DE_FormNr_SKD.DE_FormNr_RegieArbeitsbeleg_KD
    Public Const DE_FormNr_RegieArbeitsbeleg_RMS As Integer = DE_FormNr_SKD.DE_FormNr_RegieArbeitsbeleg_RMS
    ''' <summary>
    ''' These names are plain strings that no code here ties to the numbers above, and there are six
    ''' names for nine numbers.
    ''' </summary>
    Public Const KD_FormularName_Kurzliste As String = "Kurzliste"
    Public Const KD_FormularName_Ausstattung As String = "Ausstattung"
    Public Const KD_FormularName_ArbeitsWartungsAuftrag As String = "Arbeits-/Wartungsauftrag"
    Public Const KD_FormularName_Messwerte As String = "Messwerte"
    Public Const KD_FormularName_CheckListe As String = "Checkliste"
    Public Const KD_FormularName_individueleCheckListe As String = "Individuelle Checkliste"
End Module
