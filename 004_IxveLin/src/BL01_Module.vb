' Holds the display and print options for the bolted joint, and uses them to draw a bolt-check
' text window and elevation views of stiffeners and reinforcements. BL01_Load_Cfg reads each
' option string through DecompCfgStr and copies the parsed xai/xas values into the public flags.
' BL1_affctrlbou reads those flags, together with the per-bolt arrays BouC, nzz, d, dnzz and dnz2
' (indexed 1 to Nb), to name each bolt and write one row per bolt into Encas_CtrlB_Form. The
' elevation routines draw through the G* graphics calls and the OA options. In them, M multiplies
' horizontal offsets to mirror the shape and also selects the label origin.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Partial Module BL01_module

#Region "Renforts de liaison"
    ''' <summary>
    ''' Passed as the program key to every configuration read in BL01_Load_Cfg.
    ''' </summary>
    Private Const nprg As String = "ML_ATT01" ' Nom du programme

#End Region

#Region "Déclaration des variables GLOBALES"

    ''' <summary>
    ''' Its notas flag controls the thickness labels, and its AffCota flag controls the dimension
    ''' line in the elevation routines.
    ''' </summary>
    Private OA As t_OptAffAtt           ' Variables Globales Option d'Affichage ELEVATION ou COUPE

    Public AlwaysSaveBL01_ForAS As Boolean


    ''' <summary>
    ''' Upper bound of every per-bolt loop. BouC must hold at least Nb+1 elements, and Nb must not
    ''' exceed BL1_NBMAX, the bound of d, nzz, dnzz and dnz2.
    ''' </summary>
    Public Nb As Short
    Public ENCAS_BouOrdi_Verif As Boolean

    ''' <summary>
    ''' These Short flags are tested with a plain If, so any nonzero value counts as on. Because
    ''' True converts to -1, combining a flag with a Boolean through And keeps a nonzero flag
    ''' nonzero.
    ''' </summary>
    Public CTRLB_FORMUL1 As Short
    Public CTRLB_Y As Short
    Public CTRLB_PV As Short
    Public CTRLB_Diagn As Short
    Public CTRLB_TRV As Short
    Public CTRLB_FORMUL2 As Short
    Public CTRLB_AutoHeight As Short

    Public CTRLA_AffConseils As Short
    Public CTRLA_visible As Short
    Public CTRLB_visible As Short
    Public ENCAS_BouOrdi_AffVerif As Short
    Public CTRLA_AffValCalcul As Short

    Public poto As Tprof        ' Tole ou Profilé d'âme

    Public EdRes As Short
    Public edBL1_Don As Short
    Public EdResNorm As Short
    Public edBL1_Verif_BouOrdi As Short
    Public EdResSoud As Short
    Public EdResBou As Short
    Public edBL1_LstCmbAuto As Short
    Public EdResBou_Ni As Short
    Public EdResBou_Ni_formulMAX As Short
    Public EdResBou_Ni_formulTout As Short
    Public edBL1_EffIni_Pla As Short

    Public edBL1_DonAtt As Short
    Public edBL1_conseils As Short

    Public BL1_AffNiv As Short
    Public BL1_Aff_DebRenf As Short
    Public BL1_Aff_DebRenf_LongMini As Single
    Public BL1_Acro_AffLng As Short
    Public BL1_Acro_AffDeb As Short
    Public BL1_AffPente As Short
    Public xENC_Aff_DebRenf As Boolean

    ' The column's outline in the drawing, corners 1 to 4.
    Private X(4), Y(4) As Single

    Public Encas_CtrlB_Form As BL_CTRLB

    ''' <summary>
    ''' Column 1 is divided by 1000 and shown as the bolt's Y value through FormatDIM.
    ''' </summary>
    Public d(BL1_NBMAX, 2) As Single   'y'=d(,Trav)
    ''' <summary>
    ''' Divided by 1000 and shown through FormatEFP in the Nadm column.
    ''' </summary>
    Public nzz(BL1_NBMAX) As Single
    ''' <summary>
    ''' Used from index 1; element 0 is never read here.
    ''' </summary>
    Public BouC() As TBC

    ''' <summary>
    ''' For k = 1 (sup) and k = 2 (inf), the TRV column shows dnzz(n,k)*100*dnz2(n,k); for example,
    ''' 0.25 and 1 give 25.
    ''' </summary>
    Public dnzz(BL1_NBMAX, 2) As Single, dnz2(BL1_NBMAX, 2) As Single

    ''' <summary>
    ''' Filled by Load_DefaultFile_Names under the MELODY_ATTACHES_ENCASTR key.
    ''' </summary>
    Public O1_UseDefaultFile(2) As Short
    Public O1_DefaultFileName(2) As String

#End Region
#Region "CTRLB"

    Public Sub BL1_affctrlbou()
        ' -Verifie s'il faut creer la fenetre et affiche les infos centralisees sur les BOULONS
        Dim nz As Short
        Dim Rep, Formul, Formul2, Formul41, Formul42, sVal As String
        Dim nbc, i, n, Long_Art As Short
        Dim xs, ys As Single
        nbc = 0
        ' Codes -1 and -2 are treated like exterior and interior bolts. Central bolts are counted
        ' on their own, so the types EXT, CENT, CENT give "Centraux 1" and "Centraux 2". Any other
        ' type keeps its earlier name. Naming also runs in batch mode.
        For n = 1 To Nb
            Select Case BouC(n).typ
                Case -1, e_pos_boulons_encastrement.EXTERIEURS
                    BouC(n).nom = "Exterieurs"
                Case -2, e_pos_boulons_encastrement.INTERIEURS
                    BouC(n).nom = "Interieurs"
                Case e_pos_boulons_encastrement.CENTRAUX
                    nbc = nbc + 1
                    BouC(n).nom = "Centraux " & nbc
            End Select
        Next n
        ' Batch mode skips all window work, but the verification block below still runs and can
        ' raise txtrvmax.
        If ModeBatch Then
        Else
            If CTRLB_visible Then
                ' The window is reused while it still exists, and recreated only when it is absent
                ' or its handle is gone.
                If Encas_CtrlB_Form Is Nothing OrElse Not Encas_CtrlB_Form.Created Then
                    Encas_CtrlB_Form = New BL_CTRLB
                    VB6.ShowForm(Encas_CtrlB_Form, 0, MainForm)
                End If
            Else
                ' When the window is off, it is closed and disposed, and Exit Sub also skips the
                ' verification block. The variable keeps the disposed form, whose Created is then
                ' False, so the next call builds a new window.
                If Not Encas_CtrlB_Form Is Nothing Then
                    With Encas_CtrlB_Form : .Close() : .Dispose() : End With
                End If
                Exit Sub
            End If
            clearGraphics_Form(Encas_CtrlB_Form)
            With Encas_CtrlB_Form
                DrawTextEx(.BackgroundImage, .Font, .ForeColor, "Boulons     ", False, 0)
                ' Rep gains one field per enabled column, in the same order as the values that the
                ' row loop stores in s() and v().
                Rep = "\          \ " 'clef dynamometrique
                If CTRLB_PV Then
                    ' The unit is put in s(1) just before the header's usin call, whose mask has
                    ' one field for it.
                    s(1) = "(" & Unit_EFP() & ")"
                    DrawTextEx(.BackgroundImage, .Font, .ForeColor, "       " & usin("Nadm\   \ "), False, 0)
                    Rep = Rep & "\" & Space(5) & "\ "
                End If
                If CTRLB_Diagn Then
                    DrawTextEx(.BackgroundImage, .Font, .ForeColor, "     ", False, 0)
                    Rep = Rep & "\   \ "
                End If
                If CTRLB_Y Then
                    s(1) = "(" & Unit_DIM() & ")"
                    DrawTextEx(.BackgroundImage, .Font, .ForeColor, " " & usin("Y\   \ "), False, 0)
                    Rep = Rep & "\    \ "
                End If
                If CTRLB_TRV Then
                    DrawTextEx(.BackgroundImage, .Font, .ForeColor, "   %sup %inf ", False, 0)
                    Rep = Rep & " ##0 ##0"
                End If

                If CTRLB_FORMUL1 Or CTRLB_FORMUL2 Then
                    DrawTextEx(.BackgroundImage, .Font, .ForeColor, " " & "formules_Nadm", False, 0)
                End If
                DrawTextEx(.BackgroundImage, .Font, .ForeColor, "", True, 0)
            End With 'Encas_CtrlB_Form
            ' Counts the drawn lines, starting at 1 for the header; the automatic height uses it
            ' at the end.
            nz = 1
            For n = 1 To Nb

                s(1) = BouC(n).nom
                ' Index of the last filled slot, with the name in s(1). With PV and Y on, s(2)
                ' holds Nadm and s(3) holds Y.
                Long_Art = 1

                If CTRLB_PV Then
                    sVal = Space(7)
                    ' Right-aligns the formatted value in a 7-character field.
                    sVal = RSet(FormatEFP(nzz(n) / 1000, e_ZeroMode.formated), Len(sVal))
                    Long_Art = Long_Art + 1
                    s(Long_Art) = sVal
                End If

                If CTRLB_Diagn Then
                    Long_Art = Long_Art + 1
                    s(Long_Art) = BouC(n).Lim
                End If

                If CTRLB_Y Then
                    Long_Art = Long_Art + 1
                    s(Long_Art) = FormatDIM(d(n, 1) / 1000)
                End If

                If CTRLB_TRV Then
                    Long_Art = Long_Art + 1
                    ' The TRV values go into v() rather than s(), but they use the same Long_Art
                    ' counter.
                    v(Long_Art) = dnzz(n, 1) * 100.0! * dnz2(n, 1)
                    Long_Art = Long_Art + 1
                    v(Long_Art) = dnzz(n, 2) * 100.0! * dnz2(n, 2)
                End If

                ' Shows the formula of the governing case, nuFormulMaxi, with its spaces removed.
                Formul = RTF_replaceSYM(BouC(n).formul1(BouC(n).nuFormulMaxi)) 'Aff formule_Nadm
                Formul = Replace(Formul, " ", "", 1, -1, CompareMethod.Binary)
                Formul2 = BouC(n).formul2(BouC(n).nuFormulMaxi)
                Formul41 = ""
                Formul42 = ""
                ' The second-part formula exists only when nNi4 > 0 and one of the two case
                ' indexes is nonzero. Otherwise Formul41 and Formul42 stay empty and print
                ' nothing.
                If BouC(n).nNi4 > 0 AndAlso (BouC(n).nuFormul4Maxi > 0 Or BouC(n).nuFormulMaxi <> 0) Then
                    Formul41 = RTF_replaceSYM(BouC(n).formul41(BouC(n).nuFormul4Maxi))
                    Formul41 = Replace(Formul41, " ", "", 1, -1, CompareMethod.Binary)
                    Formul42 = BouC(n).formul42(BouC(n).nuFormul4Maxi)
                End If

                With Encas_CtrlB_Form

                    ' With FORMUL1, the main row carries the formula. Continuation lines for
                    ' Formul41, Formul2 and Formul42 are indented by Len(Rep)+2 so they line up
                    ' after the row's fields.
                    If CTRLB_FORMUL1 And Formul > "" Then
                        DrawTextEx(.BackgroundImage, .Font, .ForeColor, usin(Rep) & "  " & Formul, True, 0)
                        nz = nz + 1
                        If Formul41 > "" Then
                            DrawTextEx(.BackgroundImage, .Font, .ForeColor, Space(Len(Rep)) & "  " & "+" & Formul41, True, 0)
                            nz = nz + 1
                        End If

                        If CTRLB_FORMUL2 And Formul2 > "" Then

                            DrawTextEx(.BackgroundImage, .Font, .ForeColor, Space(Len(Rep)) & "  " & Formul2, True, 0)
                            nz = nz + 1
                            If Formul42 > "" Then
                                DrawTextEx(.BackgroundImage, .Font, .ForeColor, Space(Len(Rep)) & "  " & "+" & Formul42, True, 0)
                                nz = nz + 1
                            End If
                        End If
                    ElseIf CTRLB_FORMUL2 And Formul2 > "" Then
                        ' With only FORMUL2 set, Formul2 is stored in the next s() slot after the
                        ' row's values.
                        Long_Art = Long_Art + 1
                        s(Long_Art) = Formul2

                        DrawTextEx(.BackgroundImage, .Font, .ForeColor, usin(Rep), True, 0)
                        nz = nz + 1
                        If Formul42 > "" Then
                            DrawTextEx(.BackgroundImage, .Font, .ForeColor, Space(Len(Rep)) & "  " & "+" & Formul42, True, 0)
                            nz = nz + 1
                        End If
                    Else

                        ' No formula to show, so the row holds only the column values.
                        DrawTextEx(.BackgroundImage, .Font, .ForeColor, usin(Rep), True, 0)
                        nz = nz + 1
                    End If
                End With 'Encas_CtrlB_Form
            Next n
        End If

        'VERIF BOULONS
        If kPVs = 0.0# And ENCAS_BouOrdi_Verif Then
            ' Runs only when kPVs is exactly zero and the check is enabled. Rep is reused here as
            ' the warning marker.
            Rep = ""
            ' "!!!!" marks either stress above the allowable plx.cla.sig.
            If sigmaxsup > plx.cla.sig Or sigmaxinf > plx.cla.sig Then
                Rep = "!!!!"
            End If
            If ENCAS_BouOrdi_AffVerif Or Rep > "" Then
                ' Keeps the largest ratio seen so far; for example, 0.3 against 0.24 gives 1.25.
                txtrvmax = maxi(txtrvmax, sigmaxsup / plx.cla.sig)
                txtrvmax = maxi(txtrvmax, sigmaxinf / plx.cla.sig)
                ' Clamped to 999 for display only; the ratios above use the values before
                ' clamping.
                xs = sigmaxsup : If xs > 999 Then xs = 999
                ys = sigmaxinf : If ys > 999 Then ys = 999

                s(1) = valPRS(xs * 1000)
                s(2) = valPRS(ys * 1000)
                s(3) = valPRS(plx.cla.sig * 1000) & Unit_PRS()
                s(4) = Rep
                If ModeBatch Then
                Else
                    With Encas_CtrlB_Form
                        DrawTextEx(.BackgroundImage, .Font, .ForeColor, usin("Contr Sup& Inf& Adm& \ \"), True, 0)
                    End With 'Encas_CtrlB_Form
                End If

                ' Counted even in batch mode, where no line was drawn.
                nz = nz + 1

            End If
        End If

        ' Past this point the window exists, because the hidden case already returned.
        If ModeBatch Then Exit Sub

        ' The height is (nz+3) text lines measured on "X". For example, 10 lines give 13 times the
        ' text height, passed through TwipsToPixelsY.
        If CTRLB_AutoHeight And Encas_CtrlB_Form.Visible And Encas_CtrlB_Form.WindowState <> FormWindowState.Minimized Then
            Encas_CtrlB_Form.Height = VB6.TwipsToPixelsY((nz + 3) * getTextHeight(Encas_CtrlB_Form.BackgroundImage, "X", Encas_CtrlB_Form.Font))
        End If

    End Sub

    Public Sub BL01_Load_Cfg()
        Dim l_S_, l_, ck_ As String
        OptAffAtt_Gcfg(e_JType.enc)
        GCfgLstBln(nprg, "AlwaysSaveBL01_ForAS", "0", AlwaysSaveBL01_ForAS, False, False, False, False, False, False)

        l_ = "OPT_ED_RES" ' Encastrements BOLERO
        ' Each block names a key and a default string of numbers for DecompCfgStr, then copies the
        ' xai positions into flags in order.
        l_S_ = "-1 -1 -1 -1 0 0"
        DecompCfgStr(l_, l_S_, False, nprg)
        EdRes = xai(1)     ' Resultats Acier
        EdResNorm = xai(2) ' Resultats Verification des normes
        EdResSoud = xai(3) ' Resultats Dimensionnement des soudures
        EdResBou = xai(4)  ' Resultats Verification des boulons
        edBL1_Verif_BouOrdi = xai(5)
        edBL1_LstCmbAuto = xai(6)

        l_ = "OPT_ED_RESBOU_NI"
        l_S_ = "0 3 0"
        DecompCfgStr(l_, l_S_, False, nprg)
        EdResBou_Ni = xai(1)
        EdResBou_Ni_formulMAX = xai(2)
        EdResBou_Ni_formulTout = xai(3)

        l_ = "OPT_ED_RES2"
        l_S_ = "-1 -1"
        DecompCfgStr(l_, l_S_, False, nprg)
        edBL1_DonAtt = xai(1)
        edBL1_conseils = xai(2)  ' Resultats Conseils

        l_ = "OPT_ED_DON"
        l_S_ = "-1 -1 -1 -1 -1"
        DecompCfgStr(l_, l_S_, False, nprg)
        edBL1_Don = xai(1)     ' Resultats Acier

        l_ = "ED.EFFINI.PLA"
        ' The default is empty, so xai(1) depends on the stored setting.
        l_S_ = "" 'pas d'effort par défaut
        DecompCfgStr(l_, l_S_, False, nprg)
        edBL1_EffIni_Pla = xai(1)

        l_ = "OPT.CTRL.BOU"
        l_S_ = "1 1 1 1 1 1 0 0 0"
        DecompCfgStr(l_, l_S_, False, nprg)
        CTRLB_PV = xai(1)
        CTRLB_Diagn = xai(2)
        CTRLB_Y = xai(3)
        CTRLB_TRV = xai(4)
        CTRLB_visible = xai(5)
        CTRLB_AutoHeight = xai(6)    'Ajustement automatique de la hauteur
        ENCAS_BouOrdi_AffVerif = xai(7)   'Flag Affichage des Verifs Boulons / Effort
        CTRLB_FORMUL1 = xai(8)   'Flag Affichage des Verifs Boulons / Effort
        CTRLB_FORMUL2 = xai(9)   'Flag Affichage des Verifs Boulons / Formules theoriques

        l_ = "OPT.CTRL.ASS"
        l_S_ = "1 1 1"
        DecompCfgStr(l_, l_S_, False, nprg)
        CTRLA_visible = xai(1)
        ' When xi is not above 1, the second and third flags fall back to 1.
        CTRLA_AffConseils = IIf(xi > 1, xai(2), 1)   'Flag Affichage des Verifs Boulons
        CTRLA_AffValCalcul = IIf(xi > 1, xai(3), 1)   'Flag Affichage des Verifs Boulons

        l_ = "OPT_AFF_RAID" ' Raidisseurs
        l_S_ = "1 0"
        DecompCfgStr(l_, l_S_, False, nprg)
        FormRaidExt = xai(1)
        BL1_AffNzz = xai(2) ' Nzz effort vertical de compression

        l_ = "OPT_AFF.ELEV"
        l_S_ = "0 1 0 1 500"
        DecompCfgStr(l_, l_S_, False, nprg)
        BL1_AffNiv = xai(1)
        BL1_Acro_AffDeb = xai(2)
        BL1_Acro_AffLng = xai(3)
        BL1_Aff_DebRenf = xai(4)
        BL1_Aff_DebRenf_LongMini = xas(5)
        ' A zero stored length is replaced by 500.
        If BL1_Aff_DebRenf_LongMini = 0.0# Then BL1_Aff_DebRenf_LongMini = 500.0#

        l_ = "OPT_AFF_ELEV_DIV"
        l_S_ = "1"
        DecompCfgStr(l_, l_S_, False, nprg)
        BL1_AffPente = xai(1)

        ck_ = "MELODY_ATTACHES_ENCASTR"
        Load_DefaultFile_Names(ck_, O1_UseDefaultFile, O1_DefaultFileName)

    End Sub

    Public Sub BL1_ElevRaidPoto(ByRef Y As Single, ByRef ep As Short, ByRef typ As Short, ByRef M As Short)
        ' Soudure de la tole en elevation
        Dim ht As Single
        Dim Cra As Single
        ' Cra is the inner face of the flange. With h=300 and tf=10, Cra=140 and ht=280, or 140
        ' when typ=1. For M=1, the rectangle, centred on Y with thickness ep, runs from x=140 to
        ' -140, or to 0 for the half plate.
        Cra = Poto.h / 2 - Poto.tf
        ht = Poto.h - 2 * Poto.tf
        If typ = 1 Then ht = ht / 2
        Gtrait(PlaTrait)
        GIrectangle((Cra * M), (Y - (ep / 2)), (-ht * M), ep)
        If OA.notas Then
            gldir(0.0#)
            FNT_set(fntNOTA)
            Dim lorg As Short
            ' The label is anchored at x=0 on the top edge Y+ep/2. Its origin flips with the side,
            ' 7 when M=1.
            If M = 1 Then lorg = 7 Else lorg = 1
            glorg(lorg)
            gmove(0.0#, (Y + ep / 2))
            glabel(" e" & VB6.Format(ep) & " ")
        End If
    End Sub

    Public Sub ElevRaidRex(ByRef ang As Single, ByRef Rex As Trex, ByRef X As Single, ByRef Y As Single, ByRef M As Short, ByRef p As Short)
        ' P est le Signe de la Platine Raidisseur en cote poteau ...
        Dim CosDirAxe, SinDirAxe, TAnDir, sa As Single
        Dim xr(5), yr(5) As Single
        CosDirAxe = Math.Cos(ang) : SinDirAxe = Math.Sin(ang) : TAnDir = Math.Tan(ang)
        ' With ang=0, l=100, b=60 and M=p=1, the points are (X,Y), (X+100,Y), (X+100,Y+30),
        ' (X+70,Y+60) and (X,Y+60). Here sa=b*cos(ang)/2=30 sets the chamfer, and p flips the
        ' shape vertically.
        xr(1) = X : yr(1) = Y
        xr(2) = xr(1) + Rex.l * CosDirAxe * M
        yr(2) = yr(1) + Rex.l * SinDirAxe * M
        sa = Rex.b * CosDirAxe / 2
        xr(3) = xr(2) - sa * SinDirAxe * p
        yr(3) = yr(2) + sa * CosDirAxe * p
        xr(4) = xr(3) - sa * SinDirAxe * p - sa * CosDirAxe * M
        yr(4) = yr(3) + sa * CosDirAxe * p - sa * SinDirAxe * M
        xr(5) = xr(1)
        yr(5) = yr(1) + Rex.b * p
        Gtrait(PlaTrait)
        Dim ItCara As Short = 5
        ' With FormRaidExt=1, point 3 takes point 5's place and only three points are drawn: in
        ' the example, (X,Y), (X+100,Y) and (X,Y+60).
        If FormRaidExt = 1 Then
            xr(3) = xr(5)
            yr(3) = yr(5)
            ItCara = 3
        End If
        Gpolyline(ItCara, xr, yr, True)
    End Sub

    Public Sub ElevRen(ByRef pla As Tpla, ByRef ang As Single, ByRef tra As Tprof, ByRef ren As TRen, ByRef X As Single, ByRef Y As Single, ByRef M As Short, ByRef xAR() As Single, ByRef yAR() As Single, ByRef xSR() As Single, ByRef ySR() As Single, ByRef xrr() As Single, ByRef yrr() As Single, ByRef xRT() As Single, ByRef yRT() As Single)
        Gtrait(BarTrait)
        CoupeRenf_Gpolyline(3, xAR, yAR, True) 'ame du renfort
        'demi-semelles du renfort
        CoupeRenf_Gpolyline(4, xSR, ySR, True)
        ' The plate is drawn only when it has a thickness and xENC_Aff_DebRenf is off.
        If ren.rdt.ep > 0 And Not xENC_Aff_DebRenf Then 'semelle du debouchant
            Gtrait(PlaTrait)
            Gpolyline(4, xRT, yRT, True)
            If OA.notas Then
                ' The label sits at the midpoint of points 2 and 3, turned by ang converted to
                ' degrees. Here origin 7 goes with M=-1, the opposite of BL1_ElevRaidPoto.
                gmove((xRT(3) + xRT(2)) / 2, (yRT(3) + yRT(2)) / 2)
                Dim lorg As Short
                If M = -1 Then lorg = 7 Else lorg = 1
                glorg(lorg)
                FNT_set(fntNOTA)
                gldir(ang * 180 / 3.14159265358979)
                glabel(" e" & VB6.Format(ren.rdt.ep) & " ")
            End If
        End If
        ' Drawn with the reinforcement's section width ren.sec.b.
        If pla.ers > 0 Then ' cale de montage Plaque Ame Raid DIM(1)
            BL_ElevRenSemInf(xrr, yrr, M, pla.ers, ren.sec.b)
        End If
        ' Dimensions the span from half-flange point 1 to point 4.
        If OA.AffCota And Not xENC_Aff_DebRenf Then
            glorg(e_lorg.sup_milieu)
            GCotq(xSR(1), ySR(1), xSR(4), ySR(4))
        End If
    End Sub

#End Region

End Module
