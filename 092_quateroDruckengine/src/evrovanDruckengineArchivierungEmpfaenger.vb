' Opens the List & Label designer for a print template and models the nodes of the form-design
' tree. OpenDesign switches the inherited print machinery to design view and starts List & Label.
' If the resolved format file exists, it binds the data provider's design source as "KopfDaten"
' and opens the layout. Afterwards it detaches the provider and ends List & Label, whether or not
' the file was found. clsFormGestaltungTreeViewNode carries computer name, form and template
' numbers, node kind and editing flags, and derives its permission checks from those values.
Option Compare Text

Public Class clsLLMasterDetailDruckdatenEmpfänger
    Inherits clsDruckAllgemein

    Public Sub New(AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, DatenPfad As String, LokalerPfad As String)
        MyBase.New(AusgabeModus, DatenPfad, LokalerPfad)
    End Sub

    Public Sub OpenDesign(DatenProvider As clsBaseLLDatenProvider)

        ' Design view is forced here whatever output mode was passed to the constructor; the form
        ' and template numbers come from the provider.
        Me.SetAusgabeOptionen(clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Entwurfsansicht, DatenProvider.FormNummer, DatenProvider.VorlageNr)

        StartLL()

        ' The format file path comes from VorlageSchachtInfo.FormatDatei, resolved through
        ' ProgVars. If no file exists at that path, only a message is shown and the designer is
        ' never opened.
        If Quatero.Basis.IxmeTo.UtilSystem.FileExist(ProgVars.GetDateinameAllgemein(VorlageSchachtInfo.FormatDatei)) Then
            ' The provider is stored on the instance because the cleanup after the If clears the
            ' LL reference through Me.DatenProvider.
            Me.DatenProvider = DatenProvider

            ' The provider holds the live LL object only while the designer runs; it is set back
            ' to Nothing before EndLL.
            DatenProvider.LL = objLL
            ' Clears earlier variable and field definitions so that only the bindings made below
            ' reach the designer.
            Me.objLL.Core.LlDefineVariableStart()
            Me.objLL.Core.LlDefineFieldStart()

            Me.objLL.SetDataBinding(DatenProvider.GetLLDataSource_Design, "KopfDaten")

            ' These calls dispatch to this class's own SetVariable overrides below.
            Me.SetVariable("AusgabeModus", intAusgabeModus, "[AusgabeModus]", False, False)
            Me.SetVariable("Exemplar", 0, "[Exemplar]", False, False)

            ' Blocks until the designer closes: no parent window handle, title "test", list
            ' project, and the same resolved format file that was checked above.
            Me.objLL.Core.LlDefineLayout(IntPtr.Zero, "test", _
             combit.ListLabel25.LlProject.List, _
             ProgVars.GetDateinameAllgemein(VorlageSchachtInfo.FormatDatei))

        Else
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Vorlage '" & ProgVars.GetDateinameAllgemein(VorlageSchachtInfo.FormatDatei) & "' nicht gefunden!", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

        Me.DatenProvider.LL = Nothing
        Me.EndLL()
    End Sub

    ''' <summary>
    ''' All six overloads override the base with empty bodies, so any SetVariable call on this type
    ''' defines nothing in List &amp; Label, including the two made in OpenDesign.
    ''' </summary>
    Public Overrides Sub SetVariable(VariablenName As String, Wert As Boolean, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As Date, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    End Sub

    Public Overrides Sub SetVariable(VariablenName As String, Wert As Double, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    End Sub
    Public Overrides Sub SetVariable(VariablenName As String, Wert As Integer, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    End Sub
    Public Overrides Sub SetVariable(VariablenName As String, Wert As String, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    End Sub
    Public Overrides Sub SetVariable(VariablenName As String, Wert As System.Drawing.Image, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    End Sub

End Class

Public Class clsFormGestaltungTreeViewNode
    Inherits TreeNode

    Property RechnerName As String

    Property FormNr As Integer
    Property VorlageNr As Integer
    Property NodeArt As TypNodeArt
    Property VerarbFlags As clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags

    ''' <summary>
    ''' Each Darf check is true only when every bit of the named flag is set in VerarbFlags.
    ''' </summary>
    Function DarfVorlageAnlegen() As Boolean
        Return (VerarbFlags And clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageAnlegen) = clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageAnlegen
    End Function

    Function DarfVorlageLöschen() As Boolean
        Return (VerarbFlags And clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageLöschen) = clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageLöschen
    End Function

    Function DarfVorlageUmbenennen() As Boolean
        Return (VerarbFlags And clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageUmbenennen) = clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageUmbenennen
    End Function

    Function DarfUserDefVorlageAnlegen() As Boolean
        Return (VerarbFlags And clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageUserDefAnlegen) = clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageUserDefAnlegen
    End Function

    Function DarfUserDefVorlageLöschen() As Boolean
        ' Also requires a template node above 1000. For example, a Vorlage node with VorlageNr
        ' 1001 and the flag set returns True, while VorlageNr 1000 returns False even with the
        ' flag.
        Return (NodeArt = clsFormGestaltungTreeViewNode.TypNodeArt.Vorlage AndAlso
                VorlageNr > 1000 AndAlso
                (VerarbFlags And clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageUserDefLöschen) = clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageUserDefLöschen)
    End Function

    Function DarfUserDefVorlageUmbenennen() As Boolean
        Return (NodeArt = clsFormGestaltungTreeViewNode.TypNodeArt.Vorlage AndAlso
                VorlageNr > 1000 AndAlso
                (VerarbFlags And clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageUserDefUmbenennen) = clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.VorlageUserDefUmbenennen)
    End Function

    ''' <summary>
    ''' Uses ImageKey for both the normal and the selected image and passes KeineEinschränkungen as
    ''' the flags.
    ''' </summary>
    Sub New(RechnerName As String, Text As String, NodeArt As TypNodeArt, FormNummer As Integer, VorlageNr As Integer, ImageKey As String)
        Me.New(RechnerName, Text, NodeArt, FormNummer, VorlageNr, ImageKey, ImageKey, clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.KeineEinschränkungen)
    End Sub

    Sub New(
           RechnerName As String,
           Text As String,
           NodeArt As TypNodeArt,
           FormNummer As Integer,
           VorlageNr As Integer,
           ImageKey As String,
           SelectedImageKey As String,
           AVerarbFlags As clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags)
        ' Text goes to the base TreeNode. Each other value is copied into its property.
        MyBase.New(Text)
        Me.VerarbFlags = AVerarbFlags
        Me.NodeArt = NodeArt
        Me.FormNr = FormNummer
        Me.VorlageNr = VorlageNr
        ' An empty key leaves the TreeNode's existing image key untouched instead of clearing it.
        If ImageKey <> "" Then
            Me.ImageKey = ImageKey
        End If
        If SelectedImageKey <> "" Then
            Me.SelectedImageKey = SelectedImageKey
        End If
        Me.RechnerName = RechnerName
    End Sub

    Sub New(
           RechnerName As String,
           Text As String,
           NodeArt As TypNodeArt,
           FormNummer As Integer,
           VorlageNr As Integer)
        ' Passes an empty image key, so the node keeps TreeNode's default images.
        Me.New(RechnerName, Text, NodeArt, FormNummer, VorlageNr, "")

    End Sub


    '            Knoten ist untergeordnet Projektauftrag sind die Daten

    Function IsProjektauftragAusdruck() As Boolean
        ' Inclusive range check on the form number: 10 and 80 give True, 9 and 81 give False. Both
        ' comparisons are always evaluated.
        Return Me.FormNr >= 10 And
            Me.FormNr <= 80
    End Function

    Function IsRegieAusdruck() As Boolean
        ' Always False, whatever the node's values.
        Return False
    End Function
    ''' <summary>
    ''' Values are explicit and 16 is not used, so new members need fresh numbers rather than
    ''' renumbering.
    ''' </summary>
    Enum TypNodeArt

        Gruppe = 1
        Form = 2
        Vorlage = 3
        Formatdatei = 4

        PDFArchivMailVersand = 5
        Texte = 6

        DruckerSchächte = 7
        DruckerSchächteGlobal = 8
        DruckerSchächteLokal = 9
        EloArchivierung = 10
        EloArchivierungGlobal = 11
        EloArchivierungLokal = 12

        BenutzerVariablen = 13
        DruckerSchächteGlobalUser = 14
        DruckerSchächteLokalUser = 15

        Mahnung_AllgTexte = 17
        Mahnung_VorSchlußTexte_Stufe1 = 18
        Mahnung_VorSchlußTexte_Stufe2 = 19
        Mahnung_VorSchlußTexte_Stufe3 = 20
        ExportFormatdateien = 21
    End Enum
End Class
