' Builds the outline contours of composite profiles, made of one or two base profiles and their
' copies, and gives such profiles a display name. PrfCmb_Op_CON is the main path. It decodes the
' code into the forms of both profiles and the count of the second one, then builds c(1) and c(2)
' at their own origins. A per-code branch shifts, turns and mirrors them into c(1..Nc). Codes
' without a branch go to a table-driven operation list, and negative codes finally get a
' whole-assembly rotation. QNomPrfCmb uses the same count decomposition to build the name, and
' PrfCmb_UseDatas reports which extra creation data a code relies on.
Option Strict Off
Option Explicit On

Imports IxveLin.Math2d
Imports System.Math
Partial Module PrfCmb_Module
    ''' <summary>
    ''' Kinds of step an operation list can hold: a frame change of one contour, or a copy made by X
    ''' or Y symmetry.
    ''' </summary>
    Public Enum e_Ope_CmbPrf
        Ope_CmbPrf_ChgRep = 0
        Ope_CmbPrf_symX = 1
        Ope_CmbPrf_symY = 2
    End Enum
    ''' <summary>
    ''' One step of a composite-profile operation list, applied to the contour numbered nuCON; dX,
    ''' dy and rot describe a frame change and matter only for Ope_CmbPrf_ChgRep steps.
    ''' </summary>
    Public Structure t_Ope_CmbPrf
        Dim nuCON As Byte 'contour 1 à 10
        Dim Ope As e_Ope_CmbPrf
        'params ope changt repere
        Dim dX As Single
        Dim dy As Single
        Dim rot As Single
        Dim nuINI As Byte 'mini sur le contour 0 à 1 (0 pas d'origine)
    End Structure
    ''' <summary>
    ''' Appends three steps to LstOp; nbOp is passed ByRef so each OpCmbPrf_Aj_* call can advance
    ''' the shared count. Contour 1 keeps zero offsets and angle, contour 2 is offset in y by the
    ''' mean of the two heights, and a Y-symmetry step then links contours 3 and 2. Example: p1.h =
    ''' 300 and p2.h = 100 give an offset of 200.
    ''' </summary>
    Private Sub formI_O2T_gosub(ByRef nbOp As Short, _
                                ByRef LstOp() As t_Ope_CmbPrf, _
                                ByRef p1 As Tprof, ByRef p2 As Tprof)
        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (p1.h + p2.h) / 2, 0, 0)
        OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 2)
    End Sub
    ''' <summary>
    ''' Same pattern for two turned profiles. Contour 1 gets (Je1 + p1.b) / 2 and -PI / 2 and is
    ''' paired with contour 3 by X symmetry. Contour 2 gets (p1.h + p2.tw) / 2 and PI / 2 and is
    ''' paired with contour 4 by Y symmetry. Example: Je1 = 20 and p1.b = 100 give 60.
    ''' </summary>
    Private Sub formI_2UD2pl_gosub(ByRef nbOp As Short, _
                                   ByRef LstOp() As t_Ope_CmbPrf, _
                                   ByRef p1 As Tprof, ByRef p2 As Tprof, _
                                   ByRef Je1 As Single)
        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (Je1 + p1.b) / 2, 0, -PI / 2, 0)
        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 1)
        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (p1.h + p2.tw) / 2, PI / 2, 0)
        OpCmbPrf_Aj_SymY(nbOp, LstOp, 4, 2)
    End Sub
    'Generation des contours des profils composé (p ----> c)
    Public Sub PrfCmb_Op_CON(ByRef jcod As e_cmbprf, _
                             ByRef p1 As Tprof, ByRef p02 As Tprof, _
                             ByRef Je1 As Single, ByRef Nc As Short, _
                             ByRef c() As t_contour, _
                             ByRef Je2 As Single, _
                             ByRef Jr1 As Boolean, ByRef Jr2 As Boolean)
        'PrfCmb_Op_CON
        '
        'Genere les contours pour un profil composé donné
        '------------------------------------------------------------------------
        'Entrée :
        'jcod          code du profil composé
        'p1            1er profil généré (code dans c(1).nuprf)
        'p02 et Nc     caractéristiques du 2nd profil
        '              si nulle ou nuprf02=p1.nuprof:profil double
        'Je1    position du profil 1 (2pl,O2T)          [en unités DXF]
        'Je2    interval entre profil 2 (2pl,O2T)       [en unités DXF]
        '              identique pour horizontal et vertical
        'Jr1Jr2        repére systeme structure ou repére profil
        'Sorties ........
        'Nc            nombre de contours élémentaires
        'c(1 à Nc)     coordonnées des contours élémentaires
        '                  (itinéraire,curviligne,type trait)
        '------------------------------------------------------------------------
        Dim f1 As Boolean, f2 As Boolean
        ' nuOpCmb receives from PrfCmb_NbPrf the count deciding whether a second contour is built.
        ' Only the Case Else branch can fill Nc1, so OpCmbPrf_Contours runs only for codes
        ' resolved through the operation list.
        Dim nuOpCmb As Short, Nc1 As Short
        Dim LstOp() As t_Ope_CmbPrf
        Dim nf1 As METAL.e_SectionForm, nf2 As METAL.e_SectionForm, j As Short
        Dim L1, decR As Single
        Dim jc As e_cmbprf
        Dim L2, H2 As Single
        Dim rot As Single
        ' Working copy of p02 whose typ is replaced by the form decoded from jcod; all
        ' second-profile offsets below read from it.
        Dim p2 As Tprof

        ' Nc starts at 0, so a code that no branch and no list resolves leaves no contours and the
        ' final rotation loop does nothing.
        ReDim LstOp(10) : Nc = 0
        rot = 0 'angle de rotation de l'ensemble
        'lecture de la composition du profil composé
        Call PrfCmb_NbPrf(jcod, 0, nuOpCmb)
        ' Splits the code into nf1 and nf2, the section forms of the first and second component
        ' profiles.
        Call PrfCmb_DecompoJCOD(jcod, nf1, nf2, False)
        ' The flag is True only for the I, K, O, U and C forms; it is passed to contour() as its
        ' second argument.
        Select Case nf1
            Case e_SectionForm.I, e_SectionForm.K, e_SectionForm.O, e_SectionForm.U, e_SectionForm.C : f1 = True
        End Select
        Select Case nf2
            Case e_SectionForm.I, e_SectionForm.K, e_SectionForm.O, e_SectionForm.U, e_SectionForm.C : f2 = True
        End Select
        'mise en place du premier profil (lui même composé)
        c(1).setFrom(contour(p1, f1, 0))
        c(1).nuprf = 1
        'Cas des IE et UL et LL
        If p1.typ = e_SectionForm.L Then
            c(2).setFrom(Contour_Sym_X(c(1)))
            c(1).setFrom(c(2))
            c(3).setFrom(Contour_Sym_Y(c(2)))
            c(1).setFrom(c(3))
        End If
        '--------------------------------------------------------
        If nuOpCmb > 0 Then
            ' The second contour is built only when PrfCmb_NbPrf reported a positive count for it.
            p2 = p02 : p2.typ = nf2 : c(2).setFrom(contour(p2, f2, 0))
            c(2).nuprf = 2
            'mise en place du second profil
            'Cas des IE et UL et LL
            If p2.typ = e_SectionForm.L Then
                c(3).setFrom(Contour_Sym_Y(c(2)))
                c(2).setFrom(c(3))
                c(3).setFrom(Contour_Sym_X(c(2)))
                c(2).setFrom(c(3))
            End If
            'Pas de doubles profils coplanaires dans la vérsion 2002 ,
            '      seulement 2pl (décallés ou non)
            '--decomposition de la compo à la mano
        End If
        ' Placement depends only on the absolute code; the sign matters only for the final
        ' whole-assembly rotation.
        jc = Math.Abs(jcod)
        '==========================================
        '                   formK_2U_2plat
        '==========================================
        Select Case jc

            ' c(1) is offset in y by (p1.b - p2.h) / 2 - Je1 and mirrored into c(3), and c(2) is
            ' offset left by half of p1.h + p2.tw and mirrored into c(4). Example: p1.b = 200,
            ' p2.h = 100, Je1 = 10 give a y offset of 40.
            Case e_cmbprf.formK_2U_2plat
                Nc = 4
                'profils de gauche : on-crée  2 fois avec rotation
                Contour_ChangeRepere(c(1), 0, (p1.b - p2.h) / 2 - Je1, 0)
                c(3).setFrom(Contour_Sym_Y(c(1)))
                Contour_ChangeRepere(c(2), -(p1.h + p2.tw) / 2, 0, 0)
                c(4).setFrom(Contour_Sym_X(c(2)))
                rot = PI / 2

                '==========================================
                '                   form2LG_R
                '==========================================
            Case e_cmbprf.form2LG_R
                Nc = 3
                'profil de gauche : création avec rotation pi
                c(3).setFrom(c(2))
                ' Half turn before the shift, so the shift of (p1.b + Je1) / 2 is measured in the
                ' turned frame.
                Contour_ChangeRepere(c(1), 0, 0, PI)
                Contour_ChangeRepere(c(1), -(p1.b + Je1) / 2, 0, 0)
                c(2).setFrom(Contour_Sym_X(c(1)))
                Contour_ChangeRepere(c(3), 0, 0, PI / 2)
                Contour_ChangeRepere(c(3), 0, (p1.h + p2.tw) / 2, 0)
                rot = PI

                '==========================================
                '                   form2LP_R
                '==========================================
            Case e_cmbprf.form2LP_R
                Nc = 3
                'profil de gauche : création avec rotation -pi/2
                c(3).setFrom(c(2))
                ' Quarter turn clockwise, after which the first profile's height is the horizontal
                ' extent, hence (p1.h + Je1) / 2 on the next line.
                Contour_ChangeRepere(c(1), 0, 0, -PI / 2)
                Contour_ChangeRepere(c(1), (p1.h + Je1) / 2, 0, 0)
                c(2).setFrom(Contour_Sym_X(c(1)))
                Contour_ChangeRepere(c(3), 0, 0, PI / 2)
                Contour_ChangeRepere(c(3), 0, (p1.b + p2.tw) / 2, 0)
                rot = PI

                '==========================================
                '                   formO_O1R
                '==========================================
            Case e_cmbprf.formO_O1R
                Nc = 2
                ' Offset is the sum of the two half-heights. Example: p1.h = 200 and p2.h = 100
                ' put the second contour's origin at y = -150.
                Contour_ChangeRepere(c(2), 0, -(p1.h + p2.h) / 2, 0) : rot = PI
                '==========================================
                '                   formO_O2R
                '==========================================
            Case e_cmbprf.formO_O2R
                Nc = 3
                Contour_ChangeRepere(c(2), 0, -(p1.h + p2.h) / 2, 0)
                ' The Y mirror places a second copy on the opposite side of the first profile.
                c(3).setFrom(Contour_Sym_Y(c(2)))
                rot = PI / 2
                '==========================================
                '                   formO_O4R
                '==========================================
            Case e_cmbprf.formO_O4R
                'creation du premier profil avec symetrie puis decallage sur X
                Nc = 5
                ' c(4) mirrors the offset c(2). c(3) is a copy of that same offset contour given a
                ' quarter turn about the origin, and c(5) mirrors c(3), giving four copies around
                ' c(1).
                Contour_ChangeRepere(c(2), 0, -(p1.h + p2.h) / 2, 0)
                c(4).setFrom(Contour_Sym_Y(c(2)))
                c(3).setFrom(c(2))
                Contour_ChangeRepere(c(3), 0, 0, PI / 2)
                c(5).setFrom(Contour_Sym_X(c(3)))
                rot = PI

                '==========================================
                '                   form2R form2K
                '==========================================
            Case e_cmbprf.form2R, e_cmbprf.form2K
                Nc = 2
                ' Option Strict Off lets the Object returned by IIf go into a Single. The half-gap
                ' uses web thickness for form2R and flange width for form2K, for example tw = 10
                ' and Je1 = 20 give an x offset of 15.
                L1 = IIf(jc = e_cmbprf.form2R, p1.tw, p1.b)
                Contour_ChangeRepere(c(1), (L1 + Je1) / 2, 0, 0)
                c(2).setFrom(Contour_Sym_X(c(1)))
                rot = PI / 2

                '==========================================
                '                   formT_Rmax_2Rmax
                '==========================================
            Case e_cmbprf.formT_Rmax_2Rmax
                Nc = 3
                'decalage sur x uniquement(deja fait)
                'decalage sur Y
                Contour_ChangeRepere(c(2), (p1.tw + p2.tw) / 2, (p1.h - p2.h) / 2 - Je1, 0)
                'sym y
                c(3).setFrom(Contour_Sym_X(c(2)))
                rot = PI

                '==========================================
                '                   formT_Rmax_2Rmin
                '==========================================
            Case e_cmbprf.formT_Rmax_2Rmin
                Nc = 3
                'decalage sur x et y
                Contour_ChangeRepere(c(2), (p1.tw + p2.h) / 2, (p1.h - p2.tw) / 2 - Je1, PI / 2)
                c(3).setFrom(Contour_Sym_X(c(2)))
                rot = PI

                '==========================================
                '                   formk_2r
                '==========================================
            Case e_cmbprf.formk_2r
                Nc = 4
                'decalage sur x et y
                Contour_ChangeRepere(c(1), (p2.h - p1.tw) / 2 - Je1, 0, 0)
                Contour_ChangeRepere(c(2), 0, (p1.h + p2.tw) / 2, PI / 2)
                c(3).setFrom(Contour_Sym_X(c(1)))
                c(4).setFrom(Contour_Sym_Y(c(2)))
                rot = PI / 2
                '==========================================
                '                   formI_R__4R(max ou min)
                '==========================================
            Case e_cmbprf.formI_R_4Kmax, e_cmbprf.formI_R_4Rmax
                Nc = 5
                ' H2 and L2 hold the second profile's extents; K uses its flange width b and R
                ' uses its web thickness tw for the x offset.
                If jc = e_cmbprf.formI_R_4Kmax Then H2 = p2.h : L2 = p2.b
                If jc = e_cmbprf.formI_R_4Rmax Then H2 = p2.h : L2 = p2.tw
                ' Example: p1.tw = 10, L2 = 20, p1.h = 300, H2 = 100 put c(2) at x = 15, y = 100.
                ' Three mirrors then fill the other corners.
                Contour_ChangeRepere(c(2), (p1.tw + L2) / 2, (p1.h - H2) / 2, 0)
                c(3).setFrom(Contour_Sym_X(c(2)))
                c(4).setFrom(Contour_Sym_Y(c(2)))
                c(5).setFrom(Contour_Sym_Y(c(3)))
                rot = PI / 2
                '==========================================
                '                   formK_AileMaxi formKmin.aile
                '==========================================
            Case e_cmbprf.formKmax_Aile, e_cmbprf.formKmin_Aile
                If jc = e_cmbprf.formKmax_Aile Then H2 = p1.h : L2 = p1.b : rot = 0
                ' For Kmin the first contour is given a quarter turn, so its b becomes the
                ' vertical extent; H2 and L2 swap accordingly.
                If jc = e_cmbprf.formKmin_Aile Then H2 = p1.b : L2 = p1.h : Contour_ChangeRepere(c(1), 0, 0, PI / 2) : rot = PI / 2
                Nc = 3
                Contour_ChangeRepere(c(2), (L2 + p2.h) / 2, (H2 - p2.tw) / 2, PI / 2)
                c(3).setFrom(Contour_Sym_X(c(2)))
                rot = PI
                '==========================================
                '                   Formmax_1R Kmin_1R formmax_2R Kmin_2R
                '==========================================
            Case e_cmbprf.formKmax_1R, e_cmbprf.formKmin_1R, e_cmbprf.formKmax_2R, e_cmbprf.formKmin_2R
                If jc = e_cmbprf.formKmax_1R Or jc = e_cmbprf.formKmax_2R Then H2 = p1.h : rot = 0
                ' Same rule: a quarter-turned first profile uses p1.b as the height the second
                ' profile sits on.
                If jc = e_cmbprf.formKmin_1R Or jc = e_cmbprf.formKmin_2R Then H2 = p1.b : Contour_ChangeRepere(c(1), 0, 0, PI / 2) : rot = PI / 2
                Nc = 2
                Contour_ChangeRepere(c(2), 0, (H2 + p2.tw) / 2, PI / 2)
                rot = PI
                ' The 2R variants add the Y mirror of c(2), giving a copy on the other side.
                If jc = e_cmbprf.formKmax_2R Or jc = e_cmbprf.formKmin_2R Then
                    Nc = 3
                    c(3).setFrom(Contour_Sym_Y(c(2)))
                    rot = PI / 2
                End If
                '==========================================
                '                   form2Kmax_2Rv form2Kmin_2Rv
                '==========================================
            Case e_cmbprf.form2Kmax_2Rv, e_cmbprf.form2Kmin_2Rv
                H2 = p1.h : L2 = p1.b
                If jc = e_cmbprf.form2Kmin_2Rv Then
                    ' swap exchanges H2 and L2 to match the quarter turn given to c(1) on the next
                    ' line.
                    Call swap(H2, L2)
                    Contour_ChangeRepere(c(1), 0, 0, PI / 2)
                End If
                Nc = 4
                ' Example: p2.h = 200, H2 = 100, Je1 = 10 give a y offset of 60.
                Contour_ChangeRepere(c(1), 0, (p2.h - H2) / 2 + Je1, 0)
                c(3).setFrom(Contour_Sym_Y(c(1)))
                Contour_ChangeRepere(c(2), -(L2 + p2.tw) / 2, 0, 0)
                c(4).setFrom(Contour_Sym_X(c(2)))
                rot = PI / 2
                '==========================================
                '                   formI_2Kmax_R
                '==========================================
            Case e_cmbprf.formI_R2Kmax, e_cmbprf.formI_R2Kmin
                If jc = e_cmbprf.formI_R2Kmax Then H2 = p2.h : rot = 0
                If jc = e_cmbprf.formI_R2Kmin Then H2 = p2.b : rot = PI / 2
                Nc = 3
                ' rot serves first as the turn of the second profile, 0 for Kmax and PI / 2 for
                ' Kmin, and is then reset to the assembly rotation.
                Contour_ChangeRepere(c(2), 0, (p1.h + H2) / 2, rot)
                c(3).setFrom(Contour_Sym_Y(c(2)))
                rot = PI / 2
                '==========================================
                '                  formI_2O_R
                '==========================================
            Case e_cmbprf.formI_R2O
                Nc = 3
                Contour_ChangeRepere(c(2), 0, (p1.h + p2.h) / 2, 0)
                c(3).setFrom(Contour_Sym_Y(c(2)))
                rot = PI / 2
                '==========================================
                '                   form2I_Plat_Aile(4I_Plat_Aile) formAE
                '==========================================
            Case e_cmbprf.formI_2PlatAile, e_cmbprf.formI_4PlatAile
                'invariant(comme dans le vb6 !!!)  PENDANT LA DEFINITION
                Nc = 3
                ' The second profile is turned a quarter turn and offset sideways by (p1.b + p2.h)
                ' / 2 and vertically by (p1.h - p2.tw) / 2.
                Contour_ChangeRepere(c(2), (p1.b + p2.h) / 2, (p1.h - p2.tw) / 2, PI / 2)
                c(3).setFrom(Contour_Sym_X(c(2)))
                ' The front view keeps three contours; the other variant adds Y mirrors of both
                ' side pieces for five.
                If jc = e_cmbprf.formI_2PlatAile Then
                    'DESSIN DE FACE
                    rot = PI
                Else
                    'dessin en perspective
                    Nc = 5
                    c(4).setFrom(Contour_Sym_Y(c(2)))
                    c(5).setFrom(Contour_Sym_Y(c(3))) : rot = PI / 2
                End If

                '==========================================
                '                   formI_1R_Plat(form2R)
                '==========================================
            Case e_cmbprf.formI_2R_AileDx, e_cmbprf.formI_4R_AileDx, e_cmbprf.formI_2R_Aile
                Nc = 3
                ' The vertical offset is 0 for formI_2R_Aile and Je1 for the two AileDx variants.
                Contour_ChangeRepere(c(2), (p1.tw + p2.h) / 2, _
                        IIf(jc = e_cmbprf.formI_2R_Aile, 0, Je1), PI / 2)
                c(3).setFrom(Contour_Sym_X(c(2)))
                Select Case jc
                    Case e_cmbprf.formI_4R_AileDx
                        Nc = 5
                        c(4).setFrom(Contour_Sym_Y(c(2)))
                        c(5).setFrom(Contour_Sym_Y(c(3))) : rot = PI / 2
                    Case e_cmbprf.formI_2R_Aile
                        rot = PI / 2
                    Case e_cmbprf.formI_2R_AileDx
                        rot = PI
                End Select
            Case e_cmbprf.formT_PRS
                Nc = 2
                Contour_ChangeRepere(c(2), 0, (p1.h + p2.tw) / 2, PI / 2) : rot = PI

            Case e_cmbprf.formKmax_2L, e_cmbprf.formKmax_4L, e_cmbprf.formPlat_2L, e_cmbprf.formPlat_4L
                Nc = 3
                H2 = p1.h : L2 = p1.b
                If jc = e_cmbprf.formPlat_2L Or jc = e_cmbprf.formPlat_4L Then L2 = p1.tw
                ' The half turn comes before the translation, so the translation of the next line
                ' applies in the final frame. L2 is the web thickness for the plate variants and
                ' the flange width otherwise.
                Contour_ChangeRepere(c(2), 0, 0, PI)
                ' Example: L2 = 100, p2.b = 50, H2 = 200, p2.h = 50 give x = -75, y = 75.
                Contour_ChangeRepere(c(2), -(L2 + p2.b) / 2, (H2 - p2.h) / 2, 0)
                c(3).setFrom(Contour_Sym_X(c(2))) : rot = PI
                If jc = e_cmbprf.formKmax_4L Or jc = e_cmbprf.formPlat_4L Then
                    rot = PI / 2 : Nc = 5 : c(4).setFrom(Contour_Sym_Y(c(2))) : c(5).setFrom(Contour_Sym_Y(c(3)))
                End If
            Case e_cmbprf.formKmin_2L, e_cmbprf.formKmin_4L

                ' The first profile is given a quarter turn, so on the next line p1.h acts as its
                ' width and p1.b as its height.
                Nc = 3 : Contour_ChangeRepere(c(1), 0, 0, PI / 2) : Contour_ChangeRepere(c(2), 0, 0, PI)
                Contour_ChangeRepere(c(2), -(p1.h + p2.b) / 2, (p1.b - p2.h) / 2, 0)
                c(3).setFrom(Contour_Sym_X(c(2))) : rot = PI
                If jc = e_cmbprf.formKmin_4L Then rot = PI / 2 : Nc = 5 : c(4).setFrom(Contour_Sym_Y(c(2))) : c(5).setFrom(Contour_Sym_Y(c(3)))
            Case e_cmbprf.formI_1R_plat
                Nc = 2
                Contour_ChangeRepere(c(2), 0, (p1.h + p2.tw) / 2, PI / 2) : rot = PI
            Case e_cmbprf.formI_2R_plat
                Nc = 3
                Contour_ChangeRepere(c(2), 0, (p1.h + p2.tw) / 2, PI / 2)
                ' The second copy is a half turn of c(2) about the origin, not a mirror, so it
                ' sits on the opposite side.
                c(3).setFrom(c(2)) : Contour_ChangeRepere(c(3), 0, 0, PI) : rot = PI / 2
            Case e_cmbprf.formI_1R_debout
                Nc = 2
                Contour_ChangeRepere(c(2), 0, (p1.h + p2.h) / 2, 0) : rot = PI
            Case e_cmbprf.formI_2R_debout
                Nc = 3
                Contour_ChangeRepere(c(2), 0, (p1.h + p2.h) / 2, 0)
                c(3).setFrom(c(2)) : Contour_ChangeRepere(c(3), 0, 0, PI) : rot = PI / 2

                '==========================================
                '                   formI2H
                '==========================================
            Case e_cmbprf.formI2H
                Nc = 3
                Contour_ChangeRepere(c(1), 0, 0, PI / 2)
                Contour_ChangeRepere(c(2), 0, (p1.tw + p2.h) / 2, 0)
                c(3).setFrom(c(2))
                Contour_ChangeRepere(c(3), 0, 0, PI) : rot = PI / 2
                '==========================================
                '                   formI2T
                '==========================================
            Case e_cmbprf.formI2T
                Nc = 3
                Contour_ChangeRepere(c(1), 0, 0, PI / 2)
                Contour_ChangeRepere(c(2), 0, (p1.tw + p2.h) / 2, 0)
                c(3).setFrom(c(2))
                Contour_ChangeRepere(c(3), 0, 0, PI) : rot = PI / 2
                '==========================================
                '                   formIT90
                '==========================================
            Case e_cmbprf.formIT90
                Nc = 2
                ' The second profile is turned -PI / 2 and offset sideways by half of p1.tw +
                ' p2.h.
                Contour_ChangeRepere(c(2), (p1.tw + p2.h) / 2, 0, -PI / 2) : rot = PI

                '==========================================
                '                   formIt
                '==========================================
            Case e_cmbprf.formit
                Nc = 2
                Contour_ChangeRepere(c(1), 0, 0, PI / 2)
                Contour_ChangeRepere(c(2), 0, (p1.tw + p2.h) / 2, 0) : rot = PI
            Case e_cmbprf.formI2U
                Nc = 3
                Contour_ChangeRepere(c(2), 0, (p1.h + p2.b) / 2, 0)
                c(3).setFrom(c(2))
                Contour_ChangeRepere(c(3), 0, 0, PI) : rot = PI / 2
            Case e_cmbprf.formIu
                Nc = 2
                Contour_ChangeRepere(c(2), 0, (p1.h + p2.b) / 2, 0) : rot = PI
            Case e_cmbprf.formIrenfT
                Nc = 2
                Contour_ChangeRepere(c(2), 0, (p1.h + p2.h) / 2, 0) : rot = PI
            Case e_cmbprf.formk2u
                Nc = 2
                Contour_ChangeRepere(c(1), 0, 0, PI / 2)
                ' formk2u offsets the turned profile by +(Je1 + p1.b) / 2 and formud below by the
                ' same amount with negative sign; both copy it with a half turn.
                Contour_ChangeRepere(c(1), (Je1 + p1.b) / 2, 0, 0)
                c(2).setFrom(c(1))
                Contour_ChangeRepere(c(2), 0, 0, PI) : rot = PI / 2
            Case e_cmbprf.formud
                Nc = 2
                Contour_ChangeRepere(c(1), 0, 0, PI / 2)
                Contour_ChangeRepere(c(1), -(Je1 + p1.b) / 2, 0, 0)
                c(2).setFrom(c(1))
                Contour_ChangeRepere(c(2), 0, 0, PI) : rot = PI / 2
                '==========================================
                '                   formHI
                '==========================================
            Case e_cmbprf.formHI
                Nc = 2
                ' Offset in x by (p1.tw + p2.h) / 2 with a quarter turn.
                Contour_ChangeRepere(c(2), (p1.tw + p2.h) / 2, 0, PI / 2) : rot = PI
                '==========================================
                '                   formIH
                '==========================================
            Case e_cmbprf.formIH
                Nc = 2
                ' The first profile turns instead of the second, the reverse of formHI.
                Contour_ChangeRepere(c(1), 0, 0, PI / 2)
                Contour_ChangeRepere(c(2), 0, (p1.tw + p2.h) / 2, 0)
                rot = PI

            Case e_cmbprf.formI2L_ame_milieu, e_cmbprf.formI2L_ame_dessus
                If jc = e_cmbprf.formI2L_ame_dessus Then 'ame au dessus
                    ' decR is measured from the face nearer Je1's sign. Example: p1.h = 200 gives
                    ' 70 for Je1 = 30 and -70 for Je1 = -30; otherwise Je1 is used directly.
                    decR = IIf(Je1 < 0, -p1.h / 2 - Je1, p1.h / 2 - Je1)
                Else
                    decR = Je1
                End If
                Nc = 3
                Contour_ChangeRepere(c(2), 0, 0, PI)
                ' With decR = 70 and p2.h = 60 the turned angle's origin lands at y = 40.
                Contour_ChangeRepere(c(2), -(p1.tw + p2.b) / 2, decR - p2.h / 2, 0)
                c(3).setFrom(Contour_Sym_X(c(2))) : rot = PI

            Case e_cmbprf.formI2L, e_cmbprf.formI4L
                Nc = 3
                Contour_ChangeRepere(c(2), 0, 0, PI)
                ' Example: p1.b = 100, p2.b = 50, p1.h = 200, p2.h = 50 give x = 75, y = 75.
                Contour_ChangeRepere(c(2), (p1.b + p2.b) / 2, (p1.h - p2.h) / 2, 0)
                c(3).setFrom(Contour_Sym_X(c(2))) : rot = PI
                If jc = e_cmbprf.formI4L Then rot = PI / 2 : Nc = 5 : c(4).setFrom(Contour_Sym_Y(c(2))) : c(5).setFrom(Contour_Sym_Y(c(3)))
            Case Else
                'On cherche dans la structure lst de la table cmbprf
                '--------------------------------------------------
                Call PrfCmb_Op_Lst(jc, p1, p2, Je1, Je2, Nc1, LstOp, rot, Jr2)
        End Select

        ' Applies the collected steps to the contours; this runs only when the list route set Nc1.
        If Nc1 > 0 Then OpCmbPrf_Contours(Nc1, LstOp, Nc, c)
        'si rot, on fait une rotation pour tout replacer
        If jcod < 0 And rot <> 0 Then
            For j = 1 To Nc
                Contour_ChangeRepere(c(j), 0, 0, rot)
            Next j
        End If
    End Sub
    ''' <summary>
    ''' Builds names like count, first name, "+", count, second name, with counts written only when
    ''' above 1.
    ''' </summary>
    Public Function QNomPrfCmb( _
                        ByRef jcod As e_cmbprf, _
                        ByRef nuprf1 As Short, ByRef nuprf2 As Short, _
                        ByRef Je1 As Single, _
                        Optional ByRef n1 As Short = 0, Optional ByRef Nom1 As String = "", _
                        Optional ByRef n2 As Short = 0, Optional ByRef Nom2 As String = "") As String
        'QNomPrfCmb
        '------------------------------------------------------------------------
        'donne le nom d'un profil composé
        'entree :
        'jcod          code de profil compose (valeur absolue)
        'nuprf1        numero premier profil
        'nuprf2        numero deuxiéme profil
        'Je1           entraxe entre profils
        'entree/sortie:
        'n1            repetition du premier profil
        'n2            repetition du second profil
        'nom1          nom premier profil
        'nom2          nom second profil
        'sortie
        'QNomPrfCmb    caractere contenant le nom du profil
        'see also      PrfCmb_NbPrf , QNomPrf
        '------------------------------------------------------------------------
        QNomPrfCmb = ""
        ' n1 and n2 are overwritten with the counts for jcod, so the caller's values are replaced.
        Call PrfCmb_NbPrf(jcod, n1, n2)
        ' The same profile used twice is named once with the summed count; example: counts 2 and 2
        ' become n1 = 4, n2 = 0.
        If nuprf1 = nuprf2 Then n1 = n1 + n2 : n2 = 0
        ' Option Strict Off turns the Short count into text, so n1 = 4 gives the prefix "4".
        If n1 > 1 Then QNomPrfCmb = n1
        Nom1 = METAL.QNomProf(nuprf1, 0)
        QNomPrfCmb = QNomPrfCmb & Nom1
        Nom2 = ""
        ' The second part is added only for a nonzero profile number with a positive count;
        ' otherwise Nom2 stays empty.
        If nuprf2 <> 0 And n2 > 0 Then
            QNomPrfCmb = QNomPrfCmb & "+"
            If n2 > 1 Then QNomPrfCmb = QNomPrfCmb & n2
            Nom2 = METAL.QNomProf(nuprf2, 0)
            QNomPrfCmb = QNomPrfCmb & Nom2
        End If
    End Function
    ''' <summary>
    ''' Sets four flags saying whether a code uses the creation data of each profile; the flags are
    ''' cleared first, so codes not listed return all False.
    ''' </summary>
    Public Sub PrfCmb_UseDatas(ByRef jcod As e_cmbprf, _
     Optional ByRef fE1 As Boolean = False, _
     Optional ByRef fE2 As Boolean = False, _
     Optional ByRef fR1 As Boolean = False, _
     Optional ByRef fR2 As Boolean = False)
        '                    PrfCmb_UseDatas             09/07/04
        '
        '------------------------------------------------------------------------
        'But : expliciter pour un profilage epaisseur
        '      si l'on utilise des donnees propre a la creation du profil
        '------------------------------------------------------------------------
        'Entree : jcod        Code du profil (valeur absolue)
        'Sortie
        'fe1 et 2  ici romdatas est 0 si llpar=0 sinon le code est valide
        'fR1 et 2  ici rofdatas mis a 0 si rofdatasPar=0 sinon code valide
        '------------------------------------------------------------------------

        fE1 = False : fE2 = False : fR1 = False : fR2 = False

        ' The sign of the code is ignored, so negative codes get the same flags as their absolute
        ' value.
        Select Case System.Math.Abs(jcod)
            Case 7105, 7106, 7107, 7108, 1105, 1106, 1107
                'Si 2 cornieres,2 pieces,pieces composees,formkmax_aile,formkmin_aile
                fE1 = True
            Case 702, 701, 7801
                '702:2PL,        701:2plans+plat
                fE1 = True : fE2 = True
            Case 801, 802, 5105, 5106, 5504, 5505, 5506, 501, 301, _
                 5701, 5702, 5307, 5308, 5801, 7103, 7104, 5802, 5803, 5804, 5805, _
                 5507, 5508, 105, 1102, 101, 5806, _
                 8103, 8105, 8106, 8105, 8106, 8107, 8108, 8104, _
                 5113, 5112, 601, 703, 704, 8701, 8703, 8702, 8704
                'si 2 plats, plats et I2r,i et 2r,i & 2pl_alle
                'i et plats,i et plat_aile,dble plat et I2r
                'plats et Tr,ifC chemin de cables,i et 2 pl
                'ifC2 chemin de cable,ll,axele et I2r
                'I debout et r,I debout et plat,h&I, UPE 300 escalier
                'passage a niveau type poutre ent Rail
                'Plat precontraint a gauche et a droite --> 7103, 7104 --> 701,702

                fE1 = True
            ' These codes set only fR2, leaving both fE flags False.
            Case 3101, 3102, 3103, 3104, 3105, 3801, 3802
                'i 2r dans facade materiaux
                fR2 = True
            ' These codes set fE1 together with fR2.
            Case 7109, 7110, 7802, 7803
                'plat i2r et aile i2r
                fE1 = True : fR2 = True
        End Select

    End Sub
End Module
