''' <summary>
''' Edits a position's Kennung, an integer of bit flags, through a set of check controls. Assigning
''' Zeilentyp or Kennung pushes the flags into the controls through SetOptions, and the
''' CheckedChanged handlers keep dependent options consistent while the user edits. GetKennung reads
''' the controls back into an integer, and KennungString turns that integer into text through a
''' late-bound call. The Kennung getter returns only the stored field, not the user's edits, so
''' current control state is reachable only through KennungString.
''' </summary>
Public Class EvrovanPositionVerarbeitungKennungEingabe

    Private intZeilentyp As Integer
    Private intKennung As Integer
    Private strKennung As String
    Private blnOK As Boolean

    Public Property Zeilentyp() As Integer
        Get
            Return Me.intZeilentyp
        End Get
        Set(ByVal intZeilentyp As Integer)
            Me.intZeilentyp = intZeilentyp
            Me.SetOptions()
        End Set
    End Property

    Public Property Kennung() As Integer
        Get
            Return Me.intKennung
        End Get
        Set(ByVal intKennung As Integer)
            Me.intKennung = intKennung
            Me.SetOptions()
        End Set
    End Property

    Public ReadOnly Property KennungString() As String
        Get
            Dim strKennung As String = ""
            ' Uses the flags rebuilt from the controls, not intKennung, so the text reflects what
            ' the user has ticked.
            KennungStringCheck(strKennung, Me.GetKennung)
            Return strKennung
        End Get
    End Property

    ''' <summary>
    ''' Quatero.Basis.evrovanProjektauftrag.AB_KennungStringCheck, called late bound: Quatero.Basis
    ''' uses this part, so this part cannot reference it back.
    ''' </summary>
    Private Shared Sub KennungStringCheck(ByRef KennungSt As String, ByVal Kennung As Integer)
        ' InvokeMember writes ByRef results back into this array, so element 0 is read afterwards
        ' rather than the original variable.
        Dim Argumente() As Object = {KennungSt, Kennung}
        ' GetType is called with throwOnError True, so a missing assembly or type raises an
        ' exception instead of returning Nothing.
        Type.GetType("Quatero.Basis.evrovanProjektauftrag, Quatero.Basis", True).InvokeMember("AB_KennungStringCheck", _
            Reflection.BindingFlags.InvokeMethod Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static, Nothing, Nothing, Argumente)
        KennungSt = CStr(Argumente(0))
    End Sub

    Public ReadOnly Property AuswahlBestätigt() As Boolean
        Get
            ' Returns blnOK as it stands; nothing in this class assigns it.
            Return Me.blnOK
        End Get
    End Property

    Private Function SetOptions() As Boolean
        Me.InitKennung()
        ' The integer is converted to Boolean, so any set 256 bit ticks the box; a clear bit
        ' leaves the box as it was.
        If Me.intKennung And 256 Then
            Me.EinzelpreiseDrucken.Checked = True
        End If
        ' For Zeilentyp 70 the 512 bit is dropped from the stored value, e.g. 768 becomes 256; Xor
        ' only clears here because the bit is known to be set.
        If (Me.intKennung And 512) = 512 And Me.Zeilentyp = 70 Then
            Me.intKennung = Me.intKennung Xor 512
        End If
        Me.Fixpreis.Checked = ((Me.intKennung And 512) = 512) And Not Me.Zeilentyp = 70
        Me.Fixpreis.Enabled = Not Me.Zeilentyp = 70
        Me.OhneBerechnung.Checked = (Me.intKennung And 1024) = 1024
        ' Setting these states can raise the CheckedChanged handlers below, which change
        ' enablement and may clear linked boxes, so assignment order affects the result.
        Me.Pos.Checked = True
        Me.Normal.Checked = True
        Me.Anfang.Checked = (Me.intKennung And 4) = 4
        Me.Ende.Checked = (Me.intKennung And 1) = 1
        Me.OhneEinzelArtikel.Checked = (Me.intKennung And 2) = 2
        Me.Eventual.Checked = (Me.intKennung And 8) = 8
        Me.Alternativ.Checked = (Me.intKennung And 16) = 16
        Me.Pauschalpreis.Checked = (Me.intKennung And 32) = 32
        Me.Langtext.Checked = (Me.intKennung And 64) = 64
        Me.Ignorieren.Checked = (Me.intKennung And 128) = 128
    End Function

    Private Function GetKennung() As Integer
        ' CInt(True) is -1 in VB, so Math.Abs turns each ticked box into 1 before weighting;
        ' Anfang plus Fixpreis gives 4 + 512 = 516. Pos and Normal add no bit.
        Return Math.Abs(CInt(Me.Anfang.Checked)) * 4 + _
               Math.Abs(CInt(Me.Ende.Checked)) * 1 + _
               Math.Abs(CInt(Me.EinzelpreiseDrucken.Checked)) * 256 + _
               Math.Abs(CInt(Me.Fixpreis.Checked)) * 512 + _
               Math.Abs(CInt(Me.OhneBerechnung.Checked)) * 1024 + _
               Math.Abs(CInt(Me.OhneEinzelArtikel.Checked)) * 2 + _
               Math.Abs(CInt(Me.Alternativ.Checked)) * 16 + _
               Math.Abs(CInt(Me.Eventual.Checked)) * 8 + _
               Math.Abs(CInt(Me.Pauschalpreis.Checked)) * 32 + _
               Math.Abs(CInt(Me.Langtext.Checked)) * 64 + _
               Math.Abs(CInt(Me.Ignorieren.Checked)) * 128
    End Function


    Private Sub InitKennung()
        ' Resets the boxes that SetOptions does not set from a flag before the flags are applied.
        Me.Normal.Checked = True
        Me.Pauschalpreis.Checked = False
        Me.OhneEinzelArtikel.Checked = False
        Me.Langtext.Checked = False
        Me.Ignorieren.Checked = False
    End Sub

    Private Sub Pos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pos.CheckedChanged
        ' Everything is re-enabled first, then restricted according to whichever of Pos, Anfang or
        ' Ende is checked, tested in that order.
        Me.Normal.Enabled = True
        Me.Alternativ.Enabled = True
        Me.Eventual.Enabled = True
        Me.Pauschalpreis.Enabled = True
        Me.OhneEinzelArtikel.Enabled = True
        Me.EinzelpreiseDrucken.Enabled = True
        Me.Fixpreis.Enabled = True
        If Me.Pos.Checked Then
            Me.OhneEinzelArtikel.Checked = False
            Me.OhneEinzelArtikel.Enabled = False
            Me.EinzelpreiseDrucken.Checked = False
            Me.EinzelpreiseDrucken.Enabled = False
        ElseIf Me.Anfang.Checked Then
            Me.Pauschalpreis.Checked = False
            Me.Pauschalpreis.Enabled = False
        ElseIf Me.Ende.Checked Then
            Me.OhneEinzelArtikel.Checked = False
            Me.OhneEinzelArtikel.Enabled = False
            Me.EinzelpreiseDrucken.Enabled = False
            Me.Pauschalpreis.Checked = False
            Me.Pauschalpreis.Enabled = False
            Me.Normal.Checked = True
            Me.Alternativ.Enabled = False
            Me.Eventual.Enabled = False
        End If
    End Sub

    Private Sub OhneEinzelArtikel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OhneEinzelArtikel.CheckedChanged
        ' OhneEinzelArtikel and EinzelpreiseDrucken exclude each other; ticking one clears the
        ' other.
        If Me.OhneEinzelArtikel.Checked Then
            Me.EinzelpreiseDrucken.Checked = False
        End If
    End Sub

    Private Sub EinzelpreiseDrucken_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EinzelpreiseDrucken.CheckedChanged
        If Me.EinzelpreiseDrucken.Checked Then
            Me.OhneEinzelArtikel.Checked = False
        End If
    End Sub

    Private Sub Anfang_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anfang.CheckedChanged
        ' The two item-related boxes are usable only while Anfang is checked.
        Me.OhneEinzelArtikel.Enabled = Me.Anfang.Checked
        Me.EinzelpreiseDrucken.Enabled = Me.Anfang.Checked
    End Sub

    Private Sub Ende_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ende.CheckedChanged
        ' Unticking Ende leaves both boxes disabled until another handler re-enables them.
        If Me.Ende.Checked Then
            Me.OhneEinzelArtikel.Enabled = False
            Me.OhneEinzelArtikel.Checked = False
            Me.EinzelpreiseDrucken.Enabled = False
            Me.EinzelpreiseDrucken.Checked = False
        End If
    End Sub

End Class
