Imports System.Math
Imports VB = Microsoft.VisualBasic 'Evite de taper Microsoft.VisualBasic.Left ci par ex

Partial Module BL05_module
    Public Structure t_R5max
        <VBFixedArray(4)> Dim SigBou() As Single
        Dim SigSup As Single
        Dim SigInf As Single

        Dim y0 As Single
        Dim Etat As e_etat_section
        Dim n As Single
        Dim M As Single
        ''' <summary>
        ''' SigBou is copied element by element, so this copy does not share its array with val.
        ''' val.SigBou must already be allocated, because UBound fails on Nothing.
        ''' </summary>
        Public Sub setFrom(ByVal val As t_R5max)
            Me.SigSup = val.SigSup
            Me.SigInf = val.SigInf
            Me.y0 = val.y0
            Me.Etat = val.Etat
            Me.n = val.n
            Me.M = val.M
            ReDim Me.SigBou(UBound(val.SigBou))
            Dim i As Integer
            For i = 0 To UBound(val.SigBou)
                Me.SigBou(i) = val.SigBou(i)
            Next i
        End Sub

        ''' <summary>
        ''' VB structures cannot declare a parameterless constructor. The dummy argument only makes
        ''' this one callable, so that SigBou gets indices 0 to 4.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim SigBou(4)
        End Sub
    End Structure

    'affichage du nom de la section sur les membrures

    Partial Public Structure t_don5
        Dim nbre_diag As Short
        Dim mode_angle_diag As e_mode_angle
        Dim excentr As Single 'excentrement de l'effort axal Nu par rapport à l'axe de la membrure
        'section memb
        Dim prim_section As t_section
        Dim prim_tourne As Boolean
        Dim prim_numat As Short
        Dim prim_angle As Single 'angle facultatif de la section du diag1 dans le repère principal
        Dim memb_MaxFX As BL04_module_AttCORN_Gousset.t_BL4_MaxEff
        Dim memb_MaxMZ As BL04_module_AttCORN_Gousset.t_BL4_MaxEff
        <VBFixedArray(2)> Dim diag() As t_BL5_diag
        Dim pos_diag2_1 As CONSTANT.e_alignt_vertical
        Dim diag2_ds_diag1 As Boolean
        Dim Max_TxTrv As Single 'trv max de flexion

        Dim G_txtrv_MaxMax As Single 'txtrv max pour edition du gain

        'LIGNE PLAT
        Dim memb_txtrv_max As Single 'trv max de la membrure sous Fx
        Dim TypAtt As e5_typatt 'type d'attache de tube : poteau par platine ou par pl faîtage
        'plat =platine poteau ou faîtage
        Dim Plat_E, Plat_E_ini, Plat_B_ini As Single 'épaisseur, et dimensions initiales platine
        Dim Plat_B As Single 'largeur de la platine au droit des boulons extrêmes
        Dim Plat_H_ini As Single 'dimensions initiales platine
        Dim Plat_H As Single 'largeur de la platine au droit des boulons sup et inf
        Dim Pla_Hmin As Single, Plat_numat As Short
        Dim Pla_XLmax, Pla_XLmin As Single
        Dim Plat_débord_sup As Single
        Dim Plat_débord_inf As Single
        Dim NRaidPot As Short
        Dim RaidPot, RaidPlaSup, RaidPlaInf, RaidPlaBouCent, RaidPotBouCent As t5_raid
        Dim nuDiagInf As Short, nuDiagSup As Short
        Dim Poteau_Coupe As Boolean
        'boulon
        Dim bou_cls As Single 'classe du boulon
        Dim BOU_Dia As Short 'code libelle du BOULON
        Dim Bou_surf As Single 'surface résistante exprimée par unité de longueur
        Dim bou_SigmaAdm As Single 'sigma adm limite élastique corrigé
        Dim Bou_Sigma As Single 'contrainte de calcul op courante
        Dim Bou_txtrv As Single 'trv ft dans bou sous efforts diag et memb
        Dim Bou_dtr As Short 'trou 0:pas de trou, 1:norm, 2:surdim, 3:oblong
        Dim Bou_dy_ini As Single
        Dim Bou_dy As Single 'hauteur d'entraxe des boulons limités le cas échéant par les dimension initiales
        Dim bou_dy_max As Single 'hauteur maximale admissible par rapport aux dimensions géométriques
        Dim bou_psup_ini As Single, bou_pince_sup As Single 'pininitiale et minimale pince par rapport au bord sup
        Dim bou_pinf_ini As Single, bou_pince_inf As Single 'pininitiale et minimale pince par rapport au bord inf
        Dim PosRaidPotInf As Short, PosRaidPotSup As Short 'position des x alignés par rap aux diag sur les bou ext
        Dim PosRaidPlaInf As Short, PosRaidPlaSup As Short
        'boulons centraux
        Dim bou_centraux_ajust As CONSTANT.e_alignt_vertical 'disposition des boulons centraux
        Dim bou_centraux_nb As Short 'nb de boulons central = 0,1
        'distance centre à centre ou bord à bord
        <VBFixedArray(2)> Dim bou_centraux_dist() As Single
        Dim bou_centraux_dx As Single
        'PLAQUETTE
        Dim TypPla As e5_typpla 'type de plaquette des attaches de tubes sur facades
        Dim Bride_Sigma As Single 'contrainte dans la bridure
        Dim Plat_SigmaAdm As Single 'sigma adm corrigé s/ platine/faitage ou bride cad courant(BL05_Cherche_Efforts_Bride) et C_BL05_Calcul_plat
        Dim BridR_Bou_Nb As Short, BridR_Bou_NbIni As Short

        Dim bou_nb As Short
        <VBFixedArray(4)> Dim bou_x() As Single 'abscisse (distance à partir du centre en vertic)
        Dim bou_fx_max As Single 'effort max transmis dans les boulons à l'ultime
        Dim bou_fx_max_adm As Single

        Dim gous_e As Single 'epaisseur platine goussetB
        Dim gous_b_ini As Single, gous_b As Single 'largeur du gousst
        Dim gous_asoud_ini As Single, gous_asoud As Single 'soudure
        Dim gous_sigma As Single 'max dans le gousset
        Dim G_Coin_sup_x As Single, G_Coin_sup_y As Single 'au coin de la platine
        Dim G_Coin_inf_x As Single, G_Coin_inf_y As Single 'au coin de la platine
        Dim d_bou_gous_min As Single, d_bou_gous As Single 'au coin de la platine
        Dim GOU_txtrv As Single 'trv dans le gousset sous fx au droit de la platine

        Dim Soud_numat As Short

        Dim txtrvmax As Single 'TXTRV max à l'ultime
        ''' <summary>
        ''' This allocates diag 0..2, bou_centraux_dist 0..2 and bou_x 0..4. Without this
        ''' constructor the arrays stay Nothing.
        ''' </summary>
        Public Sub New(dummy As Integer)
            ReDim diag(2)
            ReDim bou_centraux_dist(2)
            ReDim bou_x(4)
        End Sub
    End Structure
    ''' <summary>
    ''' The caller must set s(1) and must guarantee a non-negligible excMAX(l, 2) before calling. k
    ''' is overwritten with the combination label.
    ''' </summary>
    Private Sub LigneExcMax(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef k As String, ByRef im As String, ByRef nucmb As t_NewNuCmb, ByRef l As Short)
        k = CasMax_Libellé(nucmb)
        If uRTF Then
            RTFtab_text(1) = ""
            RTFtab_text(2) = s(1)
            If NuColEff1 > 0 Then RTFtab_val(NuColEff1, CSng(excMAX(l, 3) / excMAX(l, 2))) 'excentrement / N
            If NuColEff2 > 0 Then RTFtab_val(NuColEff2, CSng(excMAX(l, 2)))
            If NuColEff3 > 0 Then RTFtab_val(NuColEff3, CSng(excMAX(l, 3)))
            RTFtab_text(NuColCmb) = k
            RTFtab_WriteLine(rtf)
        Else
            v(2) = CSng(excMAX(l, 3) / excMAX(l, 2)) 'excentrement /N
            v(3) = CSng(excMAX(l, 2))
            v(4) = CSng(excMAX(l, 3))
            v(5) = nucmb.Base
            s(6) = k
            PrintLine(Nued, usin(im))
        End If
    End Sub
    Private Sub PrnExcMax(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        Dim kn As String, im As String
        kn = "" : im = ""
        Dim l As Short, nMax As Boolean, nMin As Boolean
        ' Row 2 of excMAX belongs to the maximum-eccentricity combination and row 1 to the minimum
        ' one. Column 2 holds N and column 3 holds M.
        If iCmbMaxExc.Base <> 0 Then
            l = 2
            ' Both terms must exceed 0.0001. LigneExcMax divides column 3 (M) by column 2 (N), so
            ' this test keeps that division away from zero.
            If Abs(excMAX(l, 3)) > 0.0001 And Abs(excMAX(l, 2)) > 0.0001 Then nMax = True
        End If
        If iCmbMinExc.Base <> 0 Then
            l = 1
            If Abs(excMAX(l, 3)) > 0.0001 And Abs(excMAX(l, 2)) > 0.0001 Then nMin = True
        End If
        ' If neither row is usable, no table header is written at all.
        If Not (nMax Or nMin) Then Exit Sub

        rtfSTL(rtf, eStl.Normal)
        If uRTF Then
            ini_rtftab_effmax("Excentrement", rtf, "Exc{DIM", "Fx", "Mz", True, "", 1.5)
        Else
            Pimag(460, True)
            im = imag(462, False, False)
        End If
        If nMax Then
            s(1) = "M/N max"
            LigneExcMax(rtf, kn, im, iCmbMaxExc, 2)
        End If
        If nMin Then
            s(1) = "M/N min"
            LigneExcMax(rtf, kn, im, iCmbMinExc, 1)
        End If

        RTFtab_end(rtf, True)
    End Sub
    Private Sub PrnLstMax(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        Dim kn As String, im As String
        kn = "" : im = ""
        Dim N As Single, n_max As Single, n_min As Single
        Dim c As Single, c_max As Single, c_min As Single 'contraintes
        Dim bou_max(4) As Single

        Dim nmb As t_NewNuCmb, l As Short, l5 As Short

        rtfSTL(rtf, eStl.Normal)
        If uRTF Then
            ini_rtftab_effmax("", rtf, "Fx", "Fy", "Mz", True, "", 1.5)
        Else
            Pimag(461, True)
            im = imag(462, False, False)
        End If

        ' lstcmb, ef5 and R5max are read from index 1 up to R5_NbMax, so they must be dimensioned
        ' at least that far.
        For l5 = 1 To R5_NbMax
            nmb = lstcmb(l5)
            kn = CasMax_Libellé(nmb)
            If uRTF Then
                RTFtab_text(1) = ""
                RTFtab_text(2) = "Env" & l5
                RTFtab_val(3, ef5(l5, 1))
                RTFtab_val(4, ef5(l5, 2))
                RTFtab_val(5, ef5(l5, 3))
                RTFtab_text(NuColCmb) = kn
                RTFtab_WriteLine(rtf)
            Else
                s(1) = "Env" & CStr(l5)
                v(2) = ef5(l5, 1)
                v(3) = ef5(l5, 2)
                v(4) = ef5(l5, 3)
                v(5) = nmb.Base
                s(6) = kn
                PrintLine(Nued, usin(im))
            End If
        Next l5
        RTFtab_end(rtf)

        rtfSTL(rtf, eStl.Normal)
        If BL5_EdRes_Calcul Then
            Dim etat As String
            If uRTF Then
                RTFtab_Raz()
                RTFtab_inicol_num(1, "Env", 2, "C")
                RTFtab_inicol_PRS(2, "Sigma Inf")
                RTFtab_inicol_PRS(3, "Sigma Sup")
                RTFtab_inicol_DIM(4, "H.comp", 2)
                ' Bolt columns take indices 1 to bou_nb in bou_max, SigBou and bou_x, which are
                ' all bounded at 4. bou_nb must therefore not exceed 4.
                For l = 1 To don5.bou_nb
                    RTFtab_inicol_PRS(4 + l, "Sigma Bou" & l)
                Next l
                ' The state column follows the bolt columns, so its index moves with bou_nb.
                RTFtab_inicol(5 + don5.bou_nb, "Etat", 4, "", "", 1, "G", 5)
                RTFtab_Start(rtf, "", False, True, Ed_Unit <> 0, 0)
            Else
                Print(Nued, "  Env;SigmaInf;SigmaSup;H.comp")
                For l = 1 To don5.bou_nb
                    Print(Nued, ";SigBou" & l)
                Next l
                PrintLine(Nued, ";Etat")

                kn = ";###0.00"
                im = "  ###; ###0.00; ###0.00;######"
            End If

            ' The RTF table receives stresses times 1000 and y0 divided by 1000, while the text
            ' output prints the raw values.
            For l5 = 1 To R5_NbMax
                With R5max(l5)
                    If uRTF Then
                        RTFtab_val(1, l5)
                        RTFtab_val(2, .SigInf * 1000)
                        RTFtab_val(3, .SigSup * 1000)
                        RTFtab_val(4, .y0 / 1000)
                    Else
                        v(1) = l5
                        v(2) = .SigInf
                        v(3) = .SigSup
                        v(4) = .y0

                    End If
                    ' The extremes start at 0, so Max+ is never below zero and Max- never above
                    ' it. n tracks SigInf and c tracks SigSup.
                    n_max = Maxi(n_max, .SigInf)
                    c_max = Maxi(c_max, .SigSup)

                    n_min = Mini(n_min, .SigInf)
                    c_min = Mini(c_min, .SigSup)

                    ' In text mode each row is built with Print calls that do not end the line.
                    ' The bolt fields and the state are appended, and PrintLine closes the row.
                    If Not uRTF Then Print(Nued, usin(im))
                    'BOULONS
                    For l = 1 To don5.bou_nb
                        ' Only positive bolt stresses enter the maximum and are shown. Other cells
                        ' are left blank.
                        If .SigBou(l) > 0 Then
                            bou_max(l) = Maxi(bou_max(l), .SigBou(l))
                            If uRTF Then
                                RTFtab_val(4 + l, .SigBou(l) * 1000)
                            Else
                                Print(Nued, usinV(kn, .SigBou(l)))
                            End If
                        Else
                            If uRTF Then
                                RTFtab_text(4 + l) = ""
                            Else
                                ' The blank has the same width as the kn format, so the following
                                ' columns stay aligned.
                                Print(Nued, Space(Len(kn)))
                            End If
                        End If
                    Next l
                    ' Section states map to consecutive message numbers starting at 463. The order
                    ' of e_etat_section must follow those messages.
                    etat = imag(463 + .Etat, False, False)
                    If uRTF Then
                        RTFtab_text(5 + don5.bou_nb) = etat
                        ' Unstable sections are printed in bold.
                        RTFtab_set_bold(.Etat = e_etat_section.instable, 5 + don5.bou_nb)
                        RTFtab_WriteLine(rtf, , , True)
                    Else
                        PrintLine(Nued, " " & etat)
                    End If
                End With
            Next l5

            If uRTF Then
                RTFtab_text(1) = "Max+"
                RTFtab_val(2, n_max * 1000)
                RTFtab_val(3, c_max * 1000)

                For l = 1 To don5.bou_nb
                    RTFtab_val(4 + l, bou_max(l) * 1000)
                Next l
                RTFtab_WriteLine(rtf)

                ' The Max- row appears only when some stress went below zero.
                If n_min <> 0 Or c_min <> 0 Then
                    RTFtab_text(1) = "Max-"
                    RTFtab_val(2, n_min * 1000)
                    RTFtab_val(3, c_min * 1000)
                    RTFtab_WriteLine(rtf)
                End If
                RTFtab_end(rtf)
            Else
                im = "  \  \;###0.00; ###0.00;      "
                s(1) = "Max+"
                v(2) = n_max
                v(3) = c_max
                Print(Nued, usin(im))

                For l = 1 To don5.bou_nb
                    v(1) = bou_max(l)
                    Print(Nued, usin(kn))
                Next l
                PrintLine(Nued, "")

                If n_min <> 0 Or c_min <> 0 Then
                    s(1) = "Max-"
                    v(2) = n_min
                    v(3) = c_min
                    PrintLine(Nued, usin(im))
                End If
            End If
            If uRTF Then
            Else
                Print(Nued, "  distance file;/;bas platine;")
                For l = 1 To don5.bou_nb
                    v(1) = don5.bou_x(l)
                    Print(Nued, usin(kn))
                Next l
                PrintLine(Nued, "")
            End If
            rtfSTL(rtf, eStl.Normal)
        End If

    End Sub
    Public Function BL5_Titre_AttTube() As String
        Dim s As String
        s = "Attaches de tubes"
        ' Other joint types, and ridge joints whose plate is not PlatRect, keep the generic title.
        Select Case don5.TypAtt
            Case e5_typatt.e5_att_plat_poteau
                s = "Attaches de tubes sur poteau par platine"
            Case e5_typatt.e5_att_plat_faitage
                Select Case don5.TypPla
                    Case e5_typpla.PlatRect

                        s = "Attaches de tubes par platine"
                End Select
        End Select
        BL5_Titre_AttTube = s
    End Function
    ''' <summary>
    ''' A zero width falls back to -0.7, and any negative width is read as a factor of the thickness
    ''' ep. For example, 0 with ep = 10 gives 7, and -0.5 with ep = 12 gives 6. A positive asoud_ini
    ''' is returned unchanged.
    ''' </summary>
    Public Function cal_asoud(ByRef asoud_ini As Single, ByRef ep As Single) As Single
        With don5
            cal_asoud = asoud_ini
            ' Leave the branch order as is: the zero default has to become negative first so that
            ' the next line scales it by ep.
            If asoud_ini = 0 Then cal_asoud = -0.7 'mm
            If cal_asoud < 0 Then cal_asoud = -cal_asoud * ep
        End With
    End Function
    ''' <summary>
    ''' The caller must fill xad(1) to xad(4) first, in the order thickness, initial width, initial
    ''' height, weld throat.
    ''' </summary>
    Public Sub BLUTI_Load05_Raid(ByRef r As t5_raid)
        With r
            .e = CSng(xad(1))
            .b_ini = CSng(xad(2))
            .H_ini = CSng(xad(3))
            .asoud_ini = CSng(xad(4))
        End With
    End Sub
    Public Sub BL05_OPTGRA_save(ByRef f As String)
        Dim nFile1 As Short
        Dim s As String
        nFile1 = FreeFile()
        ' Output mode replaces any existing file with this name.
        FileOpen(nFile1, f, OpenMode.Output)
        PrintLine(nFile1, "")
        PrintLine(nFile1, "REM Options d'affichage des attaches de tubes")
        PrintLine(nFile1, "")

        ' This produces the prefix "   BL5  " that starts every option line of this joint type.
        s = "   BL" & 5 & "  "
        BL_GRAPH.OPTGRA_Save_Cmn(nFile1, e_JType.Tube, s)

        ' Within each keyword line the values are space separated in a fixed order. Reordering the
        ' variables changes the file format.
        PrintLine(nFile1, s & "AFF1  " & BL5_affsec_diag & " " & BL5_affsec_memb & " " & BL5_Aff_TxTrv & " " & BL5_Aff_ElevPlat)
        PrintLine(nFile1, s & "AFF2 " & BL5_D_SecDiag & " " & BL5_D_SecMemb & " " & BL5_D_ElevPla)
        PrintLine(nFile1, s & "AFF_NOMSEC " & BL5_AffMemb_NomSec & " " & BL5_AffDiag_NomSec)
        ' Index 5 of OptAffAtt supplies the dimension text size for this joint type.
        PrintLine(nFile1, s & "COTA " & BL5_Cot_Dist & " " & OptAffAtt(5).Cota_Csize & " " & BL5_COT_BOU & " " & BL5_COT_PLA)
        PrintLine(nFile1, s & "ENV  " & BL5_Aff_NuMax)

        FileClose(nFile1)
    End Sub
End Module
