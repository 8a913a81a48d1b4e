' Handles the main form's menu commands and keeps its menus in step with the joint currently being
' edited. Most click handlers only turn a menu item into a command string for cmd, and a few read
' the joint type ATT_typ to pick the command. refreshmnu recomputes menu visibility, captions and
' enabled states from shared globals: ATT_typ, typ_enc1, sys(20), the traverse heights trag.h and
' trad.h, and counters such as nbcas. It keeps static copies of the last type and subtype so the
' menu layout is rebuilt only when they change. openUTI records a chosen UTI file, runs the
' BL_UTI2 dialog modally, then recalculates, redraws and dispatches according to retourUTI and
' ATT_typ. The remaining subs zoom the drawing with the mouse wheel and fill the EC3 tools and
' save menus.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class Main_Renamed
    Inherits System.Windows.Forms.Form

    '##Retour
    '##type: CMD
    '##nom: EC3.OUT.CAR_SEC
    Public Sub OutilsEC3_CarSection()

        ' Prepares section_tmp for the SECTION dialog. A default IPE 400 profile is computed
        ' first, so section_tmp always holds a complete profile even when nothing was saved. A
        ' stored profile then overwrites it, and the result is written back only if the dialog
        ' returns -1.
        Dim nuprf As Short
        Dim car As METAL.Tcar
        Dim pro As METAL.Tprof

        METAL.profcar_metre("IPE", 400, nuprf, car, pro, 0)
        section_tmp.nuprf = nuprf : section_tmp.car = car : section_tmp.pro = pro

        ' -9999 is the "not stored" default. When GCfgInt returns it, the IPE 400 values stay in
        ' place. Otherwise the stored number, characteristics and profile data replace them
        ' together.
        nuprf = GCfgInt(Prog, "EC3.CAR.SEC_NUPRF", -9999)
        If nuprf <> -9999 Then
            section_tmp.nuprf = nuprf
            Call GcfgCAR("EC3.CAR.SEC_CAR", section_tmp.car)
            Call GcfgPRO("EC3.CAR.SEC_PRO", section_tmp.pro)
        End If
        ' The material number falls back to nuMatAcier when no value has been saved under this
        ' key.
        SECTION.numat = GCfgInt(Prog, "EC3.CAR.SEC_NUMAT", nuMatAcier)

        ' ML_str and ML_val are globals read by the SECTION form, so they must be filled before
        ' ShowForm. Style 1 shows the form modally, so the check below runs only after the form
        ' closes.
        ML_str(1) = "Caractéristiques section simple suivant EC3"
        ML_val(1) = 999 : ML_val(2) = 999 : ML_val(3) = 0
        VB6.ShowForm(My.Forms.SECTION, 1)
        ' ML_retour is set by the form, and only -1 leads to saving. The save uses the same
        ' EC3.CAR.SEC prefix as the keys read above. The material number is taken from the form
        ' after it closes, so the value chosen there is the one stored.
        If ML_retour = -1 Then
            Call WCfgSec("EC3.CAR.SEC", section_tmp)
            Call wcfgInt(Prog, "EC3.CAR.SEC_NUMAT", My.Forms.SECTION.numat)
        End If
    End Sub


    '##Retour
    '##type:CMD
    '##nom:SOMMAIRE.OUTILS
    Public Sub mnuOutils_Sommaire_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOutils_Sommaire.Click
        ' Unlike the other handlers, this one bypasses cmd and passes a topic path and a key
        ' straight to CHM.
        CHM("/htm/Sommaire", "FRA_MEL_ATT_TOOLS")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:CREA.PIED.RECT.DEF
    Public Sub mnus2new12_defaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnus2new12_defaut.Click
        ' Like most handlers below, this only forwards a command string to cmd. The string passed,
        ' not the menu item's name, decides what runs.
        Call Me.cmd("CREA_PIED.TUBR")
    End Sub

    '##Retour
    '##type:CMD
    '##nom: CREA.PIED.CIRC.PLA.DEF
    Public Sub mnus2new13_defaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnus2new13_defaut.Click
        Call Me.cmd("CREA_PIED.TUBCIRC.PLA")
    End Sub

    '##Retour
    '##type:CMD
    '##nom: CREA.PIED.CIRC.VIS.DEF
    Public Sub mnus2new14_defaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnus2new14_defaut.Click
        Call Me.cmd("CREA_PIED.TUBCIRC.BRD")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:BL_UTI_FICDEF
    Public Sub mnuUTI_FICDEF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUTI_FICDEF.Click
        Call Me.cmd("BL_UTI_FICDEF")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:VALDEF (valeurs par défaut)
    Public Sub mnuvaldef_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuValDef.Click
        Call Me.cmd("VALDEF")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:BL......
    Public Sub mnuDon4Bar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon4Bar.Click
        ' The same menu item runs a different command per joint type. TypAtt_TubeSoudure goes to
        ' BL11_BAR and TypAtt_CornGousset to BL04_BAR. Every other type, including TypAtt_Aucun,
        ' goes to BL05_PROP.
        Select Case ATT_typ
            Case e_TypAtt.TypAtt_TubeSoudure : Call Me.cmd("BL11_BAR")
            Case e_TypAtt.TypAtt_CornGousset : Call cmd("BL04_BAR")
            Case Else : Call cmd("BL05_PROP")
        End Select
    End Sub

    '##Retour
    '##type:CMD
    '##nom:EFF
    Public Sub mnuDon4Eff_Diag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon4Eff_Diag.Click
        ' mnuPotDch_Click dispatches the same EFF command, so these two items behave identically.
        Call Me.cmd("EFF")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:EFFORTS_MEMB
    Public Sub mnuDon4Eff_memb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon4Eff_memb.Click
        Call Me.cmd("EFFORTS_MEMB")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:DON.GEN
    Public Sub mnuDon4Gen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon4Gen.Click
        ' mnuDonGen_Click sends the same DON.GEN command.
        Call Me.cmd("DON.GEN")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:PROP
    Public Sub mnuDonAppui_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDonAppui.Click
        Call Me.cmd("PROP")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:DON.GEN
    Public Sub mnuDonGen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDonGen.Click
        Call Me.cmd("DON.GEN")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:ENVIRON
    Public Sub mnuENVIRON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEnviron.Click
        Call Me.cmd("ENVIRON")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:EXPORT.DXF
    Public Sub mnuExportDXF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExportDXF.Click
        Call Me.cmd("EXPORT.DXF")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:EXPORT.HGL
    Public Sub mnuExportHPGL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExportHPGL.Click
        Call Me.cmd("EXPORT.HGL")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:EDITER_OPT1
    Public Sub mnuEditer_Opt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditer_Opt1.Click
        Call Me.cmd("EDITER_OPT1")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:EDITER_OPT2
    Public Sub mnuEditer_Opt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditer_Opt2.Click
        Call Me.cmd("EDITER_OPT2")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:TRACER
    Public Sub mnuImprDessin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImprDessin.Click
        Call Me.cmd("TRACER")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:CREA_NOE_L_MEMB_INF
    Public Sub mnuNew41_inf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNew41_inf.Click
        Call Me.cmd("CREA_NOE_L_MEMB_INF")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:CREA_NOE_L_CVT
    Public Sub mnuNew42_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNew42.Click
        Call Me.cmd("CREA_NOE_L_CVT")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:ART_POTPOU
    Public Sub mnuNewArtPotPou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewArtPotPou.Click
        Call Me.cmd("ART_POTPOU")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:ART_POUPOT
    Public Sub mnuNewArtPouPot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewArtPouPot.Click
        Call Me.cmd("ART_POUPOT")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:ART_POUPOU
    Public Sub mnuNewArtPouPou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewArtPouPou.Click
        Call Me.cmd("ART_POUPOU")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:ENC_POTPOU
    Public Sub mnuNewEncPotPou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewEncPotPou.Click
        Call Me.cmd("ENC_POTPOU")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:ENC_POUPOT
    Public Sub mnuNewEncPouPot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewEncPouPot.Click
        Call Me.cmd("ENC_POUPOT")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:NOUVEAU_PIED_ART
    Public Sub mnuNewPiedART_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewPiedART.Click
        Call Me.cmd("NOUVEAU_PIED_ART")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:NOUVEAU_PIED_ENC
    Public Sub mnuNewPiedENC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewPiedENC.Click
        Call Me.cmd("NOUVEAU_PIED_ENC")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:ENC_POUPOU
    Public Sub mnuNewPouPou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewPouPou.Click
        Call Me.cmd("ENC_POUPOU")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:EFF
    Public Sub mnuPotDch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPotDch.Click
        Call Me.cmd("EFF")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:POT.DETAIL
    Public Sub mnuPoteauDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPoteauDetails.Click
        Call Me.cmd("POT.DETAIL")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:POT.RAID
    Public Sub mnuPoteauRaid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPoteauRaid.Click
        Call Me.cmd("POT.RAID")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:POT.PROF
    Public Sub mnuPoteauSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPoteauSection.Click
        Call Me.cmd("POT.PROF")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:QUITTER
    Public Sub mnuQuitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQuitter.Click
        Call Me.cmd("QUITTER")
    End Sub

    '########################################################################################################################################################
    Public Sub refreshmnu()
        Dim boo, ena As Boolean
        Dim i As Short
        Static m_ATT_typ As e_TypAtt
        Static m_typ_enc1 As e_typ_enc1
        ' boo drives two opposite states. Most data-entry and calculation items get Enabled = Not
        ' boo. mnuCalculQuitter at the end gets Enabled = boo, so it is usable exactly when those
        ' items are not.
        boo = (sys(20) = 1) 'indique que l'on peut calculer
        imgPROP.Visible = True
        ' All four data menus are hidden first, and the Select below shows only the one for the
        ' current ATT_typ. Afterwards exactly one of mnuDon, mnuDon3, mnuDon4 and mnuDon6 is
        ' visible.
        mnuDon3.Visible = False : mnuDon4.Visible = False : mnuDon6.Visible = False : mnuDon.Visible = False

        ' ena is False only for TypAtt_Aucun. It gates the table entries and the display-option
        ' items below.
        ena = ATT_typ <> e_TypAtt.TypAtt_Aucun

        ' Items 0 and 1 of the Tables menu are never touched here. From index 2 to the last item,
        ' visibility follows ena. With fewer than three items the loop does not run.
        For i = 2 To mnuTables.DropDownItems.Count - 1
            mnuTables.DropDownItems.Item(i).Visible = ena
        Next i
        mnuOptAff1.Enabled = ena : mnuOptAff2.Enabled = ena : mnuOptAff_Load.Enabled = ena : mnuOptAff_Save.Enabled = ena
        mnuOptAffTpl.Enabled = ena

        Dim str As String
        str = "#-519#UTI: "
        ' ficlia is set by openUTI when a UTI file is opened. So the tooltip gets the longer text
        ' only once such a file has been loaded in this session.
        If ficlia > "" Then
            str = str & "#-603#=#-497# actuel, #-607#=#-713#"
        Else
            str = str & "#-603#=#-497#"
        End If
        addTooltipToControl(imgUTI, MsgNum(str, False))

        With mnuTables.DropDownItems
            ' Each table caption gets its current count appended. For example, with nbcas = 3 the
            ' item reads its message text followed by " (3)". The nuMnuTab indexes must stay
            ' within the DropDownItems range.
            .Item(nuMnuTabCha).Text = msgout(-484, "", "", "") & " (" & nbcas & ")"
            .Item(nuMnuTabCmbUSER).Text = msgout(-599, "", "", "") & " (" & nbcmb & ")"
            .Item(nuMnuTabCmbAUTO).Text = msgout(-611, "", "", "") & " (" & nbCmbAuto & ")"
            .Item(nuMnuTabAtt).Text = MsgNum("#-389# && #-477#", False) & " (" & nbAtt & ")"
            .Item(nuMnuTabTYJ).Text = msgout(-888, "", "", "")
        End With

        ' The check mark is re-read from TURBO_MODE on each refresh, so a change to the flag
        ' elsewhere shows only after refreshmnu runs.
        mnuOptAff_TextTurbo.Checked = TURBO_MODE

        'gestion des enregistrements
        Call EC3_Module.refreshMnuOuvrirAN3()
        'refresh menu assistants
        Call Assistants.refreshMnuASS()

        '---Détermine quels sont les menus (mnuDON...) affichés -------------------------------------
        Select Case ATT_typ
            Case e_TypAtt.TypAtt_Eclissage
                ' Eclissage, Enc_PouPou, TubeBride and the three Pied_Tube types get only mnuDon6
                ' and an enabled mnuEd. The mnuCAL block further down does not touch their
                ' calculation items.
                mnuDon6.Visible = True : mnuEd.Enabled = True
            Case e_TypAtt.TypAtt_Enc_PouPou
                mnuDon6.Visible = True : mnuEd.Enabled = True
            Case e_TypAtt.TypAtt_TubeBride
                mnuDon6.Visible = True : mnuEd.Enabled = True
            Case e_TypAtt.TypAtt_Pied_TubeRect
                mnuDon6.Visible = True : mnuEd.Enabled = True
            Case e_TypAtt.TypAtt_Pied_TubeCirc_PLA
                mnuDon6.Visible = True : mnuEd.Enabled = True
            Case e_TypAtt.TypAtt_Pied_TubeCirc_BRD
                mnuDon6.Visible = True : mnuEd.Enabled = True
            Case e_TypAtt.TypAtt_TubeSoudure '271108
                ' TubeSoudure, CornGousset and Tube all show a single calculation item, mnuCalD
                ' captioned &Attache. They hide the left and foot calculation items.
                mnuDon4.Visible = True : mnuEd.Enabled = True : mnuCALCUL.Enabled = True
                mnuCalD.Text = "&Attache" : mnuCalD.Visible = True : mnuCalD.Enabled = Not boo
                mnuCalG.Visible = False : mnuCalPied.Visible = False
            Case e_TypAtt.TypAtt_CornGousset
                ' mnuDon4Eff_memb sends EFFORTS_MEMB. It is enabled only when BL04_TypePrim(True)
                ' returns BL4_prim_membrure.
                mnuDon4Eff_memb.Enabled = BL04_TypePrim(True) = BL04_module_AttCORN_Gousset.e04_prim_type.BL4_prim_membrure
                mnuDon4.Visible = True : mnuEd.Enabled = True : mnuCALCUL.Enabled = True
                mnuCalD.Text = "&Attache" : mnuCalD.Visible = True : mnuCalD.Enabled = Not boo
                mnuCalG.Visible = False : mnuCalPied.Visible = False
            Case e_TypAtt.TypAtt_Tube
                mnuDon4Eff_memb.Enabled = BL04_TypePrim(True) = BL04_module_AttCORN_Gousset.e04_prim_type.BL4_prim_membrure
                mnuDon4.Visible = True : mnuEd.Enabled = True : mnuCALCUL.Enabled = True
                mnuCalD.Text = "&Attache" : mnuCalD.Visible = True : mnuCalD.Enabled = Not boo
                mnuCalG.Visible = False : mnuCalPied.Visible = False
            Case e_TypAtt.TypAtt_Art_Corn
                ' CalTrav_gosub shows the side calculation items according to which traverse has a
                ' positive height. mnuDon3 is editable only while boo is False.
                Call CalTrav_gosub(boo) : mnuDon3.Visible = True : mnuDon3.Enabled = Not boo : mnuEd.Enabled = True
            Case Else
                ' Types not matched above fall here, including TypAtt_Aucun. These enabled states
                ' are reset on every call, while the visibility layout in the block below is
                ' rebuilt only on change.
                mnuDon.Visible = True : mnuDon.Enabled = Not boo
                mnuDonPot.Enabled = Not boo : mnuCalPied.Enabled = Not boo
                ' This block runs only when the joint type or sub-type changed since the last call,
                ' or when there is no type; otherwise the visibility set on an earlier call is left
                ' as it was.
                If m_ATT_typ <> ATT_typ Or m_typ_enc1 <> typ_enc1 Or ATT_typ = e_TypAtt.TypAtt_Aucun Then
                    Dim b As Boolean
                    b = (ATT_typ <> e_TypAtt.TypAtt_Aucun)
                    mnuDon.Enabled = b : mnuCALCUL.Enabled = b : mnuEd.Enabled = b
                    ' With no joint type the sub ends here, before the mnuCAL block and before
                    ' mnuCalculQuitter is updated. No type is stored, so the next call with a real
                    ' type always runs this reconfiguration again.
                    If ATT_typ = e_TypAtt.TypAtt_Aucun Then m_ATT_typ = ATT_typ : Exit Sub

                    ' For typatt_enc the layout depends on the subtype. ENC1_POUPOU and
                    ' ENC1_POTPOU show only mnuTRD, captioned Poutre; mnuTRDcha is kept for POUPOU
                    ' and hidden for POTPOU. ENC1_POUPOT shows both traverse menus with all their
                    ' sub-items. Any other subtype changes nothing here.
                    Select Case ATT_typ
                        Case e_TypAtt.typatt_enc
                            Select Case typ_enc1
                                Case e_typ_enc1.ENC1_POUPOU
                                    mnuDonPot.Visible = False
                                    mnuDonAppui.Visible = False
                                    mnuTRG.Visible = False
                                    mnuTRD.Visible = True : mnuTRD.Text = "Poutre" : mnuTRDcha.Visible = True : mnuTRDannul.Visible = False : mnuTRDnul.Visible = False
                                    mnuCalPied.Visible = False
                                Case e_typ_enc1.ENC1_POUPOT
                                    mnuDonPot.Visible = True
                                    mnuDonAppui.Visible = False
                                    mnuPoteauRaid.Visible = True : mnuPoteauDetails.Visible = True : mnuPotDch.Visible = False
                                    mnuTRG.Visible = True : mnuTRD.Visible = True
                                    mnuTRD.Text = "Traverse &droite" : mnuTRG.Text = "Traverse &gauche" : mnuTRDcha.Visible = True : mnuTRDannul.Visible = True : mnuTRDnul.Visible = True
                                    mnuCalPied.Visible = False
                                Case e_typ_enc1.ENC1_POTPOU
                                    mnuPotDch.Visible = True : mnuPotDch.Text = "&Efforts"
                                    mnuPoteauDetails.Visible = False
                                    mnuPoteauRaid.Visible = False : mnuDonAppui.Visible = False : mnuDonPot.Visible = True
                                    mnuTRD.Visible = True : mnuTRD.Text = "Poutre" : mnuTRDcha.Visible = False : mnuTRDannul.Visible = False : mnuTRDnul.Visible = False
                                    mnuTRG.Visible = False
                            End Select
                        ' For typatt_pied the column menu and foot calculation item are shown,
                        ' with mnuPotDch captioned &Descente de charge. Both traverse menus and
                        ' both side calculation items are hidden.
                        Case e_TypAtt.typatt_pied
                            mnuDonAppui.Visible = True : mnuDonPot.Visible = True : mnuDonPot.Enabled = Not boo
                            mnuPoteauRaid.Visible = False : mnuPoteauDetails.Visible = False : mnuPotDch.Visible = True : mnuPotDch.Text = "&Descente de charge" : mnuCalPied.Visible = True
                            mnuTRG.Visible = False : mnuTRD.Visible = False
                            mnuCalG.Visible = False : mnuCalD.Visible = False
                        Case e_TypAtt.TypAtt_Art_Corn
                            mnuCalPied.Visible = False
                    End Select
                    ' Storing both values marks this layout as current. The next call then skips
                    ' the rebuild unless the type or subtype differs.
                    m_ATT_typ = ATT_typ : m_typ_enc1 = typ_enc1
                End If
        End Select
        ' m_ATT_typ can differ from ATT_typ here only when one of the specific cases above handled
        ' the type, because the Case Else path stores it. Resetting it to TypAtt_Aucun forces a
        ' rebuild the next time a Case Else type comes back. For example, Eclissage followed by
        ' typatt_enc always reruns the layout block.
        If m_ATT_typ <> ATT_typ Then m_ATT_typ = e_TypAtt.TypAtt_Aucun
        '---Détermine quels sont les menus (mnuCAL...) affichés -------------------------------------
        Select Case ATT_typ
            ' This second Select runs on every call that gets past the early exit, so captions and
            ' enabled states that depend on boo are refreshed each time. For ENC1_POUPOT,
            ' CalTrav_gosub first makes mnuCalD visible only if trad.h is positive, and then its
            ' caption is replaced.
            Case e_TypAtt.typatt_enc
                Select Case typ_enc1
                    Case e_typ_enc1.ENC1_POUPOT
                        Call CalTrav_gosub(boo)
                        mnuCalD.Text = "Poutre à &droite"
                    Case e_typ_enc1.ENC1_POUPOU
                        mnuCalD.Visible = True : mnuCalD.Enabled = Not boo : mnuCalD.Text = "Poutre"
                        mnuCalG.Visible = False : mnuCalPied.Visible = False
                    Case e_typ_enc1.ENC1_POTPOU
                        mnuCalD.Visible = True : mnuCalD.Enabled = Not boo : mnuCalD.Text = "Poteau sous poutre"
                        mnuCalG.Visible = False : mnuCalPied.Visible = False
                End Select
            ' For typatt_pied, mnuDon is forced enabled even when boo disabled it above. Its
            ' individual items, set just below, still follow Not boo.
            Case e_TypAtt.typatt_pied
                mnuDonPot.Visible = True 'bizarre
                mnuDon.Enabled = True
                mnuDonGen.Enabled = Not boo
                mnuPoteauDetails.Visible = False
                mnuPotDch.Enabled = Not boo
                mnuCalPied.Enabled = Not boo : mnuPoteauSection.Enabled = Not boo
                mnuCalG.Visible = False : mnuCalD.Visible = False
        End Select

        ' Reached for every joint type except TypAtt_Aucun, so this item always ends up matching
        ' boo.
        mnuCalculQuitter.Enabled = boo

    End Sub
    '####################################################################################################################
    Private Sub CalTrav_gosub(ByRef cal As Boolean)
        '####################################################################################################################
        Dim ena_g, ena_d As Boolean
        ' A traverse counts as present when its height h is positive. Each side calculation item
        ' is visible only for a present traverse, and both are enabled only while cal is False.
        ' cal is ByRef but is not changed here.
        ena_g = (trag.h > 0)
        ena_d = (trad.h > 0)
        mnuCalG.Visible = ena_g : mnuCalD.Visible = ena_d
        mnuCalG.Enabled = Not cal : mnuCalD.Enabled = Not cal
        mnuCalPied.Visible = False

        '020908
        If Not cal And ATT_typ = e_TypAtt.typatt_enc And typ_enc1 = e_typ_enc1.ENC1_POUPOT Then
            With mnuTRD
                .Text = IIf(trad.h > 0, UCase(.Text), LCase(.Text))
            End With
            With mnuTRG
                .Text = IIf(trag.h > 0, UCase(.Text), LCase(.Text))
            End With
        End If
    End Sub
    '##Retour
    '##type:CMD
    '##nom:DEL.TRD (travée de droite)
    Public Sub mnuTRDannul_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRDannul.Click
        ' DEL.TRD and DEL.TRG, like the load and geometry items that follow, are handled entirely
        ' inside cmd.
        Call Me.cmd("DEL.TRD")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:DON.TRD.CHA (charges sur la traverse de droite)
    Public Sub mnuTRDcha_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRDcha.Click
        Call Me.cmd("DON.TRD.CHA")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:DON.TRD.GEO (géométrie de la traverse de droite)
    Public Sub mnuTRDgeo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRDgeo.Click
        Call Me.cmd("DON.TRD.GEO")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:DEL.TRG (travee gauche)
    Public Sub mnuTRGannul_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRGannul.Click
        Call Me.cmd("DEL.TRG")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:DON.TRG.CHA (charges sur la traverse de gauche)
    Public Sub mnuTRGcha_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRGcha.Click
        Call Me.cmd("DON.TRG.CHA")
    End Sub

    '##Retour
    '##type:CMD
    '##nom:DON.TRG.GEO (géométrie de la traverse de gauche)
    Public Sub mnuTRGgeo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRGgeo.Click
        Call Me.cmd("DON.TRG.GEO")
    End Sub

    '####################################################################################################################
    Private Sub openUTI(ByRef f As String)
        '####################################################################################################################
        If FichierExiste(f, True) Then
            ' f is ByRef, so the caller's variable is upper-cased too. The upper-cased path is
            ' what saveder, maincaption and ficlia receive.
            f = UCase(f)
            Call SetCurrentCursor(System.Windows.Forms.Cursors.WaitCursor)
            Call saveder(f)
            Call maincaption(f)
            ' The main form is disabled while BL_UTI2 runs modally with Me as owner, then
            ' re-enabled. retourUTI is cleared first, so a dialog that does not set it leaves 0;
            ' that matches no case below and nothing is recalculated.
            Me.Enabled = False
            ficlia = f
            retourUTI = 0
            VB6.ShowForm(My.Forms.BL_UTI2, 1, Me)
            Me.Enabled = True
            ' retourUTI selects the follow-up. 1 leads to CALCUL.G except for TypAtt_Tube, 4 leads
            ' to CALCUL.PIED, and 2 leads to a sequence that depends on the joint type.
            Select Case retourUTI
                Case 1
                    Select Case ATT_typ
                        ' TypAtt_Tube gets the same calculate, redraw and BL05_PROP sequence
                        ' whether retourUTI is 1 or 2.
                        Case e_TypAtt.TypAtt_Tube
                            Call BL05_calcul(Nothing) : BL_GRAPH.redess()
                            Call Me.cmd("BL05_PROP")
                        Case Else
                            Call Me.cmd("CALCUL.G")
                    End Select
                Case 2
                    ' Each branch runs its calculation before BL_GRAPH.redess, so the drawing uses
                    ' the new results, then opens that type's property or data command. TubeBride
                    ' and Eclissage only redraw. Types not listed fall back to CALCUL.D.
                    Select Case ATT_typ
                        Case e_TypAtt.TypAtt_Pied_TubeRect
                            Call BL12_calcul() : BL_GRAPH.redess()
                            Call Me.cmd("PROP")
                        Case e_TypAtt.TypAtt_Pied_TubeCirc_PLA
                            Call BL13_calcul() : BL_GRAPH.redess()
                            Call Me.cmd("PROP")
                        Case e_TypAtt.TypAtt_TubeSoudure
                            Call BL11_calcul() : BL_GRAPH.redess()

                            Call Me.cmd("PROP")
                        Case e_TypAtt.Tool_PlaqNyMxMy
                            Call BL15_calcul() : BL_GRAPH.redess()
                            Call Me.cmd("PROP")
                        Case e_TypAtt.TypAtt_TubeGousset
                            Call BL10_calcul(Nothing) : BL_GRAPH.redess()
                            Call Me.cmd("PROP")
                        Case e_TypAtt.TypAtt_TubeBride
                            Call BL_GRAPH.redess()
                            Call Me.cmd("BL09_PROP")
                        Case e_TypAtt.TypAtt_Art_Corn
                            Call BL03_calcul() : BL_GRAPH.redess()
                            Call Me.cmd("BL3_ATT")
                        Case e_TypAtt.TypAtt_CornGousset
                            Call BL04_calcul() : BL_GRAPH.redess()
                            Call Me.cmd("BL04_BAR")
                        Case e_TypAtt.TypAtt_Tube
                            Call BL05_calcul(Nothing) : BL_GRAPH.redess()
                            Call Me.cmd("BL05_PROP")
                        Case e_TypAtt.TypAtt_Eclissage
                            Call BL_GRAPH.redess()
                            Call Me.cmd("BL06_PROP")
                        Case e_TypAtt.TypAtt_Enc_PouPou
                            Call BL07_calcul()
                            BL_GRAPH.redess()
                            Call Me.cmd("BL07_PROP")
                        Case Else
                            Call Me.cmd("CALCUL.D")
                    End Select
                Case 4
                    Call Me.cmd("CALCUL.PIED")
            End Select
        End If
    End Sub

    '{************* gestion de la molette de la souris ***********}
    '############################################################################################################
    Private Sub MouseScroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        '############################################################################################################
        Dim delta As Integer
        ' Delta counts 120 per wheel notch and is scaled by the user's lines-per-notch setting.
        ' With Delta = 120 and 3 lines, delta = 3 and factor = 1 - 3/30 = 0.9. Delta = -120 gives
        ' factor 1.1. The quotient is rounded when it is stored in the Integer.
        delta = eventArgs.Delta * SystemInformation.MouseWheelScrollLines / 120
        ' Only positive totals are capped. At the cap of 30, factor is exactly 0 and the check
        ' below returns without zooming, so only upward totals under 30 lines zoom.
        If delta > 30 Then delta = 30
        Dim factor As Single : factor = 1 - delta / 30
        If factor <= 0 Then Exit Sub

        ' The zoom point comes from xmouse and ymouse, not from the coordinates in eventArgs.
        Call GRAPH.zoom_xy(xmouse, ymouse, factor)
    End Sub


    Public Sub tag2cmd(ByVal tag_Renamed As String)
        ' Lets a tag string act as a menu command. The tag goes through NoBlanc and then follows
        ' the same cmd path as a menu click.
        Call Me.cmd(NoBlanc(tag_Renamed))
    End Sub

    Public Sub Ini_mnuEC3tools()
        ' The same idx variable is handed to each call. Entries are added in the listed order,
        ' with 0 as the last argument for all of them.
        Dim idx As Short
        Call Me.Aj_MnuEC3Tools(idx, "Caractéristiques de sections simples", "EC3.CAR.SEC", 0)
        Call Me.Aj_MnuEC3Tools(idx, "Caractéristiques d'une paroi en console", "EC3.PAROI_CONSOLE", 0)
        Call Me.Aj_MnuEC3Tools(idx, "Caractéristiques d'une paroi intérieure", "EC3.PAROI_INTERIEURE", 0)
        Call Me.Aj_MnuEC3Tools(idx, "17 Résistance d'un PRS en flexion simple", "EC3.CAR.PRS", 0)
    End Sub

    Public Sub Ini_Sauver()
        ' Captions are given either as a message number (-388, -501) or as text with embedded #n#
        ' codes. The "-" caption with an empty command adds the separator, which puts
        ' AFFICHER_SAVE below the save commands.
        Dim idx As Short
        Call Me.Aj_MnuSauver(idx, -388, "ENREG", 0) 'Enregistrer
        Call Me.Aj_MnuSauver(idx, "#-388# sous", "ENREG.SOUS", 0) 'Enregistrer sous
        Call Me.Aj_MnuSauver(idx, "#-388# #-959# UTI", "ENREG_UTI", 0) 'Enregistrer utilisateur
        Call Me.Aj_MnuSauver(idx, "#-388# comme #-891#", "ENREG_STD_BLF", 0) 'Enregistrer BOLERO forcés
        Call Me.Aj_MnuSauver(idx, "#-388# comme #-890#", "ENREG_STD_BLS", 0) 'Enregistrer BOLERO simplifiés
        Call Me.Aj_MnuSauver(idx, "-", "", 0) 'Menu séparateur
        Call Me.Aj_MnuSauver(idx, -501, "AFFICHER_SAVE", 0)
    End Sub

End Class
