' Moves the display options of the line / bottom sole fastening between its settings form,
' module-level variables and the ATT03 configuration section, and prepares a t_At3_don record for
' calculation. BL03_Sav_OptAff reads the form into the variables and then writes them as
' space-separated strings. BL03_Load_OptVue reads the same keys back, with defaults, through the
' xai/xas arrays that DecompCfgStr fills. BL03_Ini_calcul clears a record's results and flags, and
' BL03_calcul_pince_trusq derives its computed bolt distances.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module Calcul_Attaches_Planchers
    '******************
    'Nota interligne
    '03
    '****************************************************************************************************************
    '       Sauvegarde les options d'affichage de : 03_ attache  ligne / semelle basse
    '****************************************************************************************************************
    Public Sub BL03_Sav_OptAff(ByRef frm As Object)
        Dim Cfg_C3 As Integer
        '------------------------------------------------------------------------------------------------------------------------------
        If rac = "JV" Then
            ' Drawing mode and error count come from the form only when rac is "JV"; otherwise the
            ' values already stored are kept and saved again.
            OptAffAtt(e_typatt.Sol_Attache).ModeDessin = frm.cmb_ModeDessin.SelectedIndex
            OptAffAtt(e_typatt.Sol_Attache).Aff_NbErr = cmn_ml_jv.caltxt(frm.txtNbErr.text)
        End If
        ' Affichage solive | potelets
        AffVueAtt_SolPou_elev = frm.chkVueAttache_SolPou_Elev.Checked
        AffVueAtt_SolPou_Dessus = frm.chkVueAttache_SolPou_Dessus.Checked
        AffVueAtt_SolPou_Cote = frm.chkVueAttache_SolPou_cote.Checked
        AffVueAtt_PouPot_elev = frm.chkVueAttache_PouPot_Elev.Checked
        AffVueAtt_PouPot_Dessus = frm.chkVueAttache_PouPot_Dessus.Checked
        AffVueAtt_PouPot_Cote = frm.chkVueAttache_PouPot_cote.Checked
        ' Nota interligne
        VueAtt_Nota_Interligne = DBLval(frm.txtVueAtt_Nota_Interligne.Text)
        ' Profils
        OptAffAtt(e_typatt.Sol_Attache).Elev_NomSec_P = frm.chkVueAtt_Prof_Name.Checked
        VueAtt_Prof_csize = DBLval(frm.txtVueAtt_Prof_Csize.Text)
        ' A zero or negative character size, including an empty field, is forced to 1 so the
        ' profile text always has a usable size.
        If VueAtt_Prof_csize <= 0 Then
            VueAtt_Prof_csize = 1
        End If
        ' Longueur semelle sol
        BL03_LngSol_Coupe = Get_DIM(frm.txt03_LngS_Coupe.Text, True, True)
        ' frm is ByRef, so this also clears the caller's reference; every form read must come
        ' before this line.
        frm = Nothing
        ' The ModeDessin, Aff_NbErr and Elev_NomSec_P values written below are read from entry 3
        ' of OptAffAtt, while the form values above went to the e_typatt.Sol_Attache entry.
        Cfg_C3 = 3
        ' Each key holds several values joined by single spaces, in the order BL03_Load_OptVue
        ' reads them back by position.
        WCfgStr("ATT03", "AFF_ATT_SOLPOU_VUES", AffVueAtt_SolPou_elev & " " & AffVueAtt_SolPou_Dessus & " " & AffVueAtt_SolPou_Cote)
        WCfgStr("ATT03", "AFF_ATT_POUPOT_VUES", AffVueAtt_PouPot_elev & " " & AffVueAtt_PouPot_Dessus & " " & AffVueAtt_PouPot_Cote)
        WCfgStr("ATT03", "AFF_ATT_POUPOT_VUES_TXT", VueAtt_Nota_Interligne & " " & CShort(OptAffAtt(Cfg_C3).Elev_NomSec_P) & " " & VueAtt_Prof_csize)
        ' CShort of a Boolean gives -1 or 0, so an error count of 5 is saved as "-1 5" and a count
        ' of 0 as "0 0". Only the second value is read back on load.
        WCfgStr("ATT03", "AFF_MSG.ERR", CShort(OptAffAtt(Cfg_C3).Aff_NbErr > 0) & " " & OptAffAtt(Cfg_C3).Aff_NbErr)
        WCfgStr("ATT03", "AFF_SOL", BL03_LngSol_Coupe)
        WCfgStr("ATT03", "TYP_VUE", OptAffAtt(Cfg_C3).ModeDessin)
    End Sub
    '****************************************************************************************************************
    '       Chargement des options d'affichage de : 03_ attache  ligne / semelle basse
    '****************************************************************************************************************
    Public Sub BL03_Load_OptVue()
        Dim Cfg_C3 As Integer
        '---------------------------------------------------------------------------------------------
        Cfg_C3 = 3
        ' The default string is used when the key is absent. Its values are read by position
        ' through xai, here 1 to 3.
        DecompCfgStr("AFF_ATT_SOLPOU_VUES", "-1 0 -1", False, "ATT03")                '       Affichage solive | potelets
        AffVueAtt_SolPou_elev = xai(1)
        AffVueAtt_SolPou_Dessus = xai(2)
        AffVueAtt_SolPou_Cote = xai(3)
        DecompCfgStr("AFF_ATT_POUPOT_VUES", "-1 0 -1", False, "ATT03")              '       Affichage solive | potelets
        AffVueAtt_PouPot_elev = xai(1)
        AffVueAtt_PouPot_Dessus = xai(2)
        AffVueAtt_PouPot_Cote = xai(3)
        ' Positions 1 and 3 are taken from xas and position 2 from xai, matching the order written
        ' by the save routine. The defaults are 10, -1 and 1.5.
        DecompCfgStr("AFF_ATT_POUPOT_VUES_TXT", "10 -1 1.5", False, "ATT03")     'Nota interligne
        VueAtt_Nota_Interligne = xas(1)
        OptAffAtt(Cfg_C3).Elev_NomSec_P = xai(2)                                 'Profils
        VueAtt_Prof_csize = xas(3)
        DecompCfgStr("AFF_MSG.ERR", "-1 999", False, "ATT03")
        OptAffAtt(Cfg_C3).Aff_NbErr = xai(2)
        DecompCfgStr("TYP_VUE", "0", False, "ATT03")
        OptAffAtt(Cfg_C3).ModeDessin = xai(1)
        DecompCfgStr("AFF_SOL", "-1", False, "ATT03")                '       Longueur semelle sol
        BL03_LngSol_Coupe = xas(1)
    End Sub

    '************************************************************************************************************
    '       calcul distance pinces cal
    '       1   2   3   4   5               3
    '     |<- ->   <- ->   <- ->INTERVALLE<- ->|
    '************************************************************************************************************
    Public Sub BL03_calcul_pince_trusq(ByRef att As t_At3_don, Optional ByRef coef_unite_dia As Single = 0.001)
        ' coef_unite_dia scales the hole diameter before it is combined with the pitch, 0.001 by
        ' default.
        att.P_BOU.pince_cal = Dim_x_Dim(att.P_BOU.pince, att.P_BOU.dia_trou * coef_unite_dia)
        ' A computed pitch past mid-length is measured from the other end. With C_lng 100 and
        ' pince_cal 70, the result is 30.
        If att.P_BOU.pince_cal > att.C_lng / 2 Then att.P_BOU.pince_cal = att.C_lng - att.P_BOU.pince_cal '3 bouloni exentrer
        att.P_BOU.Dist_H_cal = Dim_x_Dim(att.P_BOU.Dist_H, att.P_BOU.dia_trou * coef_unite_dia)
        att.P_BOU.trusq_cal = Dim_x_Dim(att.P_BOU.trusq, att.C_Sec.pro.b)
        att.S_bou.pince_cal = Dim_x_Dim(att.S_bou.pince, att.S_bou.dia_trou * coef_unite_dia)
        If att.S_bou.pince_cal > att.C_lng / 2 Then att.S_bou.pince_cal = att.C_lng - att.S_bou.pince_cal
        att.S_bou.Dist_H_cal = Dim_x_Dim(att.S_bou.Dist_H, att.S_bou.dia_trou * coef_unite_dia)
        ' A secondary trusquinage of zero inherits the primary value. att is ByRef, so the
        ' caller's record keeps that copied value.
        If att.S_bou.trusq = 0 Then att.S_bou.trusq = att.P_BOU.trusq
        att.S_bou.trusq_cal = Dim_x_Dim(att.S_bou.trusq, att.C_Sec.pro.h)
    End Sub
    ' .....................................................................................................................
    Public Sub BL03_Ini_calcul(ByRef a As t_At3_don)
        ' Clears the calculated state, bolt totals, error flags and notch sizes so that a new
        ' calculation starts from zero.
        a.cal = False
        a.txtrv = 0      '0.0
        a.txtrv_bou_prm = 0  '0.0
        a.txtrv_bou_sec = 0  '0.0
        a.P_pb_colli = False  'xp
        a.S_pb_colli = False  'xP secondaire
        a.C_pb_colli = False
        a.pb_pince = False     'erreurs message
        a.pb_colli = False
        a.P_BOU.pb_pince = False
        a.P_BOU.pb_colli = False
        a.P_BOU.nbre_total = 0
        a.S_bou.pb_pince = False
        a.S_bou.pb_colli = False
        a.S_bou.nbre_total = 0
        a.grug_inf.h = 0    'prepartion dimomension des platines ,vu installé la cornieres
        a.grug_inf.l = 0    'cornieres au dessus ou dessous
        a.grug_sup.h = 0
        a.grug_sup.l = 0
        a.grug_lat.h = 0    'methode avec goussets
        a.grug_lat.l = 0
        a.C_lng = 0      '0.0
        a.nberr = 0  ' 0
        ' A tolerance below 0, above 1 or equal to this exact value is reset to 0. Values inside 0
        ' to 1 are kept.
        If a.ProfilesCollisionTolerance < 0 Or a.ProfilesCollisionTolerance = -2147484.0F Or a.ProfilesCollisionTolerance > 1 Then
            a.ProfilesCollisionTolerance = 0
        End If
    End Sub
    'Fininter
End Module
