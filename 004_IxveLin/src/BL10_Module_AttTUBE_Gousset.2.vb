' Sizes and reports the bolted gusset connection of each diagonal tube in the att10 connection. A
' computation call works through every diagonal. It sets default dimensions, sizes the secondary
' gusset thickness, checks the welds and the penetration or clevis plate, places the bolts, checks
' block shear, then builds the gusset edge points and runs the bolt-in-gusset verification. A
' later call with fedition set only prints the results. It reads the Static arrays and the att10
' fields that the computation left behind, so it must follow a computation call.
Imports Microsoft.VisualBasic.Compatibility
Imports IxveLin.COMMUN
Imports IxveLin.METAL

Partial Module BL10_Module_AttTUBE_Gousset
    ''' <summary>
    ''' With fedition False the routine computes and stores results; with fedition True it writes
    ''' them to rtf, or as plain text when uRTF is off, and returns without computing.
    ''' </summary>
    Private Sub BL10_Cal_Diag(Optional ByRef fedition As Boolean = False, Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        ' Static arrays keep per-diagonal results between the computation call and the edition
        ' call. Index i runs from 1, so entries 1 to 3 are the usable slots.
        Static fyTube(3) As Single 'limite elastique du tube
        Static Sou_GT(3) As Single 'soudure gousset/tube
        Static Sou_T(3) As Single 'cisaillement tube
        Static epgou(3) As Single 'epaisseur mini du gousset
        Static SectNet(3) As Single 'section nette du gousset secondaire
        Static SouGC(3) As Single 'soudure gousset/chape
        Static SouCT(3) As Single 'soudure chape/tube
        ' Static scalars: fy_Soudure is read again during edition, while Sect_Nette, Sou_GC and
        ' Sou_CT are per-diagonal scratch values copied into the arrays above.
        Static Sect_Nette As Single 'section nette du gousset secondaire
        Static fy_Soudure As Single 'limite elastique des soudures
        Static Sou_GC As Single 'soudure gousset/chape
        Static Sou_CT As Single 'soudure chape/tube

        Dim i As Short, j As Short, k As Short
        Dim d0 As Single 'angle du tube diagonal en rad
        Dim xg As Single, yg As Single, Dtr As Single, ddtr As Single
        Dim nBou As Short, nBIN As Short
        Dim AB_r As Single, AB_t As Single, t As Single

        Dim Antxt As String, AntDim As String
        Dim AntupF1 As String, AntupF2 As String
        Dim titre As String, AntBou As String

        Dim EDJ As Single, bfin As Single
        Dim b As Single, BJ As String, C2 As String
        Dim Bp As Single, hp As Single, ccc As Single
        Dim FDmax As Single, FDtract As Single
        Dim Rt As Single, Asoud As Single, tw As Single
        Dim cs As Single, cb As Single, diambou As Single
        Dim BD_l As Single
        Dim dxPrim As Single, dxGou As Single
        Dim numat As Short
        Dim flag_nouv_epais As Boolean
        Dim np As Integer

        Dim nPin As Short
        Dim nF_x_Maxi As Short, nFiletageNoCis As Short
        Dim nucolA As Short, nucolU As Short, nucolR As Short
        Dim angle_P As Single

        Dim H0 As Single 'Hauteur mini du gousset
        Dim p2D As Math2d.point2D


        ' Edition branch: nothing is recomputed here, so every value shown comes from the last
        ' computation call.
        If fedition Then
            ' Format masks used by usin and the Prn_im* routines; the two kg/cm2 masks differ only
            ' in the width of the admissible column.
            Antxt = "      \                    \ ###0.00 mm"
            AntDim = "      \                    \ ###0.00 mm     !   ##0.00 (#0.00%) &"
            AntupF2 = "      \                    \ ###0.00 kg/cm2 !   ##0.00 (#0.00%) &"
            AntupF1 = "      \                    \ ###0.00 kg/cm2 ! #*##0.00 (#0.00%) &"
            ' Column numbers of the RTF table: admissible value, unit, then ratio and comment.
            nucolA = 3
            nucolU = 4
            nucolR = 5

            'Affichage Pour le cadre compose.
            If att10.FiletageNoCis Then
                rtfPimag(rtf, -60, True, 0, 0, 0)
            End If
            If att10.DeformationGenante Then
                rtfPimag(rtf, -61, True, 0, 0, 0)
            End If


            For i = 1 To att10.nbre_diag

                Call rtfSTL(rtf, 1)
                Dim iD As Integer = i

                ' The diagonal number is added to the title only when there are more than two
                ' diagonals.
                titre = "Calcul de la diagonale" & IIf(att10.nbre_diag > 2, " " & CStr(i), "")
                Dim Impression_OK As Boolean = True

                ' Each diagonal gets its own RTF table with five columns, opened by RTFtab_Start
                ' and closed by RTFtab_end in both branches below.
                If uRTF Then
                    RTFtab_Raz()
                    RTFtab_inicol(1, "", 6, "", "", 1, "G", 5)
                    RTFtab_inicol(2, "Val", 2, "", "", 1, "D", 5)
                    RTFtab_inicol(nucolA, "Adm", 2, "", "", 1, "D", 5)
                    RTFtab_inicol(nucolU, "Unités", 2, "", "", 1, "G", 5)
                    RTFtab_inicol(nucolR, "Taux - Commentaires", 6, "", "", 1, "G", 5)


                    Call RTFtab_Start(rtf, titre, True, True, False, 0)
                    RTFtab_text(1) = "Fx Maxi"
                    RTFtab_text(2) = FormatEFP(att10.diag(iD).gchp.fxmax, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(nucolU) = Unit_EFP()
                    Call RTFtab_WriteLine(rtf, False, False, False, 1, False)

                    ' A zero axial force prints only the force line, and the table is closed at
                    ' once. In text mode Impression_OK stays True, so the details always print.
                    If att10.diag(iD).gchp.fxmax = 0 Then Impression_OK = False
                Else
                    Call ptitre(titre, False, True)
                    PrintLine(Nued, "   Fx Maxi =" & VB6.Format(att10.diag(iD).gchp.fxmax, "0") & "kg")
                End If

                If Not Impression_OK Then

                    Call RTFtab_end(rtf, False)

                Else
                    'Calcul et affichage du boulonnage
                    AntBou = "Boulons " & CStr(att10.diag(iD).gchp.Bou_NX * att10.diag(iD).gchp.Bou_NY) & libbou & ChgComma(CStr(att10.diag(iD).gchp.BouDia.diabou) & " " & CStr(att10.BouClasse.ClasBou), "", "", "", "", "", "")
                    If uRTF Then
                        RTFtab_text(1) = AntBou
                        RTFtab_text(nucolR) = "dtr=" & valDIM(att10.diag(iD).gchp.BouDia.DiaTrou, False, False) & Unit_DIM()

                        Call RTFtab_WriteLine(rtf, False, False, False, 1, False)
                    Else
                        PrintLine(Nued, "   " & AntBou)
                    End If
                    ' Convention for the Prn_im* calls: s(1) is the label, v(2) the computed value
                    ' and v(4) the admissible value.
                    s(1) = "Cisaillement"
                    v(2) = att10.diag(iD).gchp.Bou_Sigma
                    v(4) = att10.BouClasse.sig
                    Call Prn_imSigm(rtf, AntupF2, nucolA, nucolU, nucolR)

                    'Gousset secondaire
                    If uRTF Then
                        RTFtab_text(1) = "Gousset secondaire"
                        Call RTFtab_WriteLine(rtf, False, False, False, 1, False)
                        RTFtab_text(1) = "Section brute"
                        RTFtab_text(2) = FormatSEC(att10.diag(iD).gchp.GOU_H * att10.diag(iD).gchp.GOU_e)
                        RTFtab_text(nucolU) = Unit_SEC()
                        RTFtab_text(nucolR) = "=" & valDIM(att10.diag(iD).gchp.GOU_H, False, False) & "x" & valDIM(att10.diag(iD).gchp.GOU_e, False, False)
                        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
                        RTFtab_text(1) = "Section nette"
                        ' SectNet(i) is the net section from the computation: gusset height minus
                        ' NY hole diameters, times thickness.
                        RTFtab_text(2) = FormatSEC(SectNet(i))
                        RTFtab_text(nucolU) = Unit_SEC()
                        RTFtab_text(nucolR) = "=(" & valDIM(att10.diag(iD).gchp.GOU_H, False, False) & "-dtr)x" & valDIM(att10.diag(iD).gchp.GOU_e, False, False)
                        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
                    Else
                        PrintLine(Nued, "   Calcul gousset de tube")
                        PrintLine(Nued, "      Section brute=" & valDIM(att10.diag(iD).gchp.GOU_H, False, False) & "x" & valDIM(att10.diag(iD).gchp.GOU_e, False, False))
                        PrintLine(Nued, "      Section nette=" & CStr(SectNet(i)) & "mm2")
                    End If
                    ' The thickness line, comparing actual with required thickness epgou(i), is
                    ' skipped when the secondary gusset thickness is zero.
                    If att10.diag(iD).gchp.GOU_e <> 0 Then
                        s(1) = "Epaisseur"
                        v(2) = att10.diag(iD).gchp.GOU_e
                        v(4) = epgou(i)
                        Call Prn_imPdim(rtf, AntDim, nucolA, nucolU, nucolR)
                    End If
                    s(1) = "Contrainte nette"
                    v(2) = att10.diag(iD).gchp.SGOU_SigNet
                    v(4) = att10.diag(iD).gchp.GOU_fy
                    Call Prn_imSigm(rtf, AntupF2, nucolA, nucolU, nucolR)
                    ' For diametral pressure the admissible stress goes in v(5) instead of v(4),
                    ' and angle_P is passed along to Prn_imPdia.
                    s(1) = "Pression diamètrale"
                    v(2) = att10.diag(iD).gchp.SGOU_Pdia
                    v(5) = att10.diag(iD).gchp.GOU_fy
                    Call Prn_imPdia(rtf, AntupF1, nucolA, nucolU, nucolR, angle_P)


                    ' The penetration case reports length and weld and tube shear; the clevis case
                    ' reports plate thickness and its two welds.
                    If att10.diag(iD).gchp.Gou_Pen Then
                        'pénétration
                        s(1) = "Longueur Pénétration"
                        v(2) = att10.diag(iD).gchp.Pen_L
                        ' A length given by the user is printed as a plain value; a computed
                        ' length is compared with its minimum Pen_L_mini.
                        If att10.diag(iD).gchp.Pen_L_ini <> 0 Then
                            Call rtfPRINT(rtf, usin(Antxt), True, False, False)
                        Else
                            v(4) = att10.diag(iD).gchp.Pen_L_mini
                            Call Prn_imDIMmin(rtf, AntDim, nucolA, nucolU, nucolR)
                        End If
                        s(1) = "Soudure Gousset/Tube"
                        v(2) = Sou_GT(i)
                        v(4) = fy_Soudure
                        Call Prn_imSigm(rtf, AntupF2, nucolA, nucolU, nucolR)

                        s(1) = "Cisaillement tube"
                        v(2) = Sou_T(i)
                        v(4) = fyTube(i)
                        Call Prn_imSigm(rtf, AntupF2, nucolA, nucolU, nucolR)
                    Else
                        ' Clevis thickness is compared with the minimum Chp_E_mini from the
                        ' computation, which is zero when the check is disabled.
                        s(1) = "Epaisseur Chape"
                        v(2) = att10.diag(iD).gchp.Chp_E
                        v(4) = att10.diag(iD).gchp.Chp_E_mini
                        Call Prn_imDIMmin(rtf, AntDim, nucolA, nucolU, nucolR)

                        s(1) = "Soudure Gousset/Chape"
                        v(2) = SouGC(i)
                        v(4) = fy_Soudure
                        Call Prn_imSigm(rtf, AntupF2, nucolA, nucolU, nucolR)
                        s(1) = "Soudure Chape/Tube"
                        v(2) = SouCT(i)
                        v(4) = fy_Soudure
                        Call Prn_imSigm(rtf, AntupF2, nucolA, nucolU, nucolR)
                    End If

                    'gousset principal
                    If uRTF Then
                        RTFtab_text(1) = "gousset principal"
                        Call RTFtab_WriteLine(rtf, False, False, False, 1, False)
                        RTFtab_text(1) = "Epaisseur"
                        RTFtab_text(2) = valDIM(att10.GOU_e, False, False)
                        RTFtab_text(nucolU) = Unit_DIM()
                        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
                    Else
                        PrintLine(Nued, "   Calcul gousset sur poteau")

                        ' In text mode the principal gusset thickness is printed only once, with
                        ' the first diagonal.
                        If i = 1 Then
                            PrintLine(Nued, "      Epaisseur=" & CStr(CShort(att10.GOU_e)))
                        End If
                    End If

                    ' Bearing on the principal gusset uses the principal gusset yield stress
                    ' PGOU_fy.
                    s(1) = "Pression diamètrale"
                    v(2) = att10.diag(iD).gchp.PGOU_Pdia
                    v(5) = att10.PGOU_fy
                    Call Prn_imPdia(rtf, AntupF1, nucolA, nucolU, nucolR, angle_P)
                    Call RTFtab_end(rtf, False)
                End If
            Next i
            ' The edition call ends here and leaves all stored results unchanged.
            Exit Sub
        End If

        'V519/05
        Call BL10_ini_Plntrv_diags()

        ' Distance de l'angle du gousset à la position de l'axe du profil primaire
        Dim z As Single = 0.0
        Dim aPri_tourne As Boolean = att10.prim_tourne
        z = att10.sec.pro.h / 2
        Select Case att10.sec.pro.typ
            Case METAL.e_SectionForm.O
            Case METAL.e_SectionForm.I
                If aPri_tourne Then z = att10.sec.pro.tw / 2
            Case METAL.e_SectionForm.K
                If aPri_tourne Then z = att10.sec.pro.b / 2
        End Select


        'Matériau du gousset principal
        'PGOU_numat_ini : Materiau initial du gousset (<>0 si imposé par l'utilisateur)
        'P_numat : Materiau de l'élément primaire
        'Si PGOU_numat_ini est égal à 0 alors on prend P_numat, puis numat_S235

        numat = att10.PGOU_numat_ini
        ' Principal gusset material: the user choice, else the primary member material, else
        ' numat_S235.
        If numat = 0 Then numat = att10.P_numat
        If numat = 0 Then numat = numat_S235
        att10.PGOU_numat = numat
        att10.PGOU_fy = Materiau(numat).fy

        'Matériau des soudures
        'WLD_numat : Materiau des soudures, sinon celui de l'élément primaire
        numat = att10.WLD_numat
        ' Weld material: the weld choice, else the primary member material, else nuMatAcier; its
        ' yield stress is the admissible weld stress for every weld check below.
        If numat = 0 Then numat = att10.P_numat
        'Si cela est toujours égal à 0 alors le matériau est fixé à nuMatAcier
        If numat = 0 Then numat = nuMatAcier
        fy_Soudure = Materiau(numat).fy

        'V373 bug 07/03/01 plantage "division par zéro "provoqué par un PGou_txtrv=1.#ind
        att10.PGOU_txtrv = 0

        '**** dimension mini du gousset
        If att10.GOU_e = 0 Then att10.GOU_e = 0.01

        ' nBIN counts bolts across all diagonals and becomes att10.nbou after the loop.
        nBIN = 0
        For i = 1 To att10.nbre_diag
            Dim id As Integer = i

            ' resistance tube
            fyTube(i) = Materiau(att10.diag(id).numat).fy
            ' Rt is the axial resistance of the tube (area times yield stress) and is used below
            ' to scale the minimum clevis thickness.
            Rt = att10.diag(id).sec.car.a * fyTube(i) ' résistance vis a vis de la force axiale
            Asoud = att10.diag(id).sec.car.sp

            ' The signed extreme of MaxFx and MinFx is stored for display; the rest of the sizing
            ' uses its absolute value.
            FDmax = MaxiAbs(att10.diag(id).MaxFx, att10.diag(id).MinFx)
            att10.diag(id).gchp.fxmax = FDmax
            FDmax = Math.Abs(FDmax)

            tw = att10.diag(id).sec.pro.tw

            ' section de la diagonale
            Select Case att10.diag(id).sec.pro.typ
                Case METAL.e_SectionForm.I
                    Bp = att10.diag(id).sec.pro.b
                    hp = att10.diag(id).sec.pro.h

                Case METAL.e_SectionForm.K
                    Bp = att10.diag(id).sec.pro.b
                    hp = att10.diag(id).sec.pro.h

                Case METAL.e_SectionForm.O
                    Bp = att10.diag(id).sec.pro.h
                    hp = att10.diag(id).sec.pro.h
            End Select

            ' ccc is the smaller cross-section dimension, taken before any swap; a round tube uses
            ' its diameter for both.
            ccc = Mini(Bp, hp)

            ' A rotated non-round section exchanges width and depth, so all later plate dimensions
            ' follow the rotated orientation.
            If att10.diag(id).tourne And Not (att10.diag(id).sec.pro.typ = METAL.e_SectionForm.O) Then
                Swap(Bp, hp)
            End If

            flag_nouv_epais = False
            'variables utilisees pour le boulonnage de gousset de diagonale.
            If att10.diag(id).gchp.Bou_NX = 0 Then att10.diag(id).gchp.Bou_NX = 1
            If att10.diag(id).gchp.Bou_NY = 0 Then att10.diag(id).gchp.Bou_NY = 1

            ' The thickness starts from the user value; a zero value triggers one automatic
            ' resizing pass through ReCal.
            att10.diag(id).gchp.GOU_e = att10.diag(id).gchp.Gou_E_ini
' Everything from here to the resize test is recomputed after the thickness changes, because
' throat, width, height and stresses all depend on it.
ReCal:
            If att10.diag(id).gchp.GOU_e = 0 Then att10.diag(id).gchp.GOU_e = 0.01
            att10.diag(id).gchp.GOU_e = Maxi(att10.diag(id).gchp.GOU_e, 0.005)

            EDJ = 3 * att10.diag(id).gchp.BouDia.DiaTrou

            att10.diag(id).gchp.Bou_dx = att10.diag(id).gchp.Bou_dx_ini
            ' Zero or negative spacing means a multiple of the hole diameter, with zero meaning
            ' three: a 0.018 hole gives dx = 0.054.
            If att10.diag(id).gchp.Bou_dx = 0 Then att10.diag(id).gchp.Bou_dx = -3
            If att10.diag(id).gchp.Bou_dx < 0 Then att10.diag(id).gchp.Bou_dx = -att10.diag(id).gchp.Bou_dx * att10.diag(id).gchp.BouDia.DiaTrou

            att10.diag(id).gchp.Bou_dy = att10.diag(id).gchp.Bou_dy_ini
            If att10.diag(id).gchp.Bou_dy = 0 Then att10.diag(id).gchp.Bou_dy = -3
            If att10.diag(id).gchp.Bou_dy < 0 Then att10.diag(id).gchp.Bou_dy = -att10.diag(id).gchp.Bou_dy * att10.diag(id).gchp.BouDia.DiaTrou

            'Gorge de soudure du gousset
            att10.diag(id).gchp.Gou_Asoud = att10.diag(id).gchp.Gou_Asoud_ini
            ' Zero or negative throat means a fraction of the gusset thickness, with zero meaning
            ' 0.7. For example, e = 0.01 gives 0.007, and the floor then brings anything below
            ' that up to 3 mm.
            If att10.diag(id).gchp.Gou_Asoud = 0 Then att10.diag(id).gchp.Gou_Asoud = -0.7
            If att10.diag(id).gchp.Gou_Asoud < 0 Then att10.diag(id).gchp.Gou_Asoud = -att10.diag(id).gchp.Gou_Asoud * att10.diag(id).gchp.GOU_e

            att10.diag(id).gchp.Gou_Asoud = Maxi(att10.diag(id).gchp.Gou_Asoud, 0.003) 'soudure minimale 3mm .

            'Pinces des boulons
            att10.diag(id).gchp.Bou_Pince1 = att10.diag(id).gchp.Bou_Pince1_ini
            ' Negative edge distances are multiples of the hole diameter; a zero value stays zero.
            If att10.diag(id).gchp.Bou_Pince1 < 0 Then att10.diag(id).gchp.Bou_Pince1 = -att10.diag(id).gchp.Bou_Pince1 * att10.diag(id).gchp.BouDia.DiaTrou

            att10.diag(id).gchp.Bou_Pince2 = att10.diag(id).gchp.Bou_Pince2_ini
            If att10.diag(id).gchp.Bou_Pince2 < 0 Then att10.diag(id).gchp.Bou_Pince2 = -att10.diag(id).gchp.Bou_Pince2 * att10.diag(id).gchp.BouDia.DiaTrou


            att10.diag(id).gchp.GOU_B = att10.diag(id).gchp.Gou_B_ini
            If att10.diag(id).gchp.GOU_B = 0 Then 'largeur avec soudure minimum
                ' Default width: first edge distance plus bolt pitches, plus the larger of second
                ' edge distance plus clevis clearance and throat plus 5 mm.
                att10.diag(id).gchp.GOU_B = att10.diag(id).gchp.Bou_Pince1 + att10.diag(id).gchp.Bou_dx * (att10.diag(id).gchp.Bou_NX - 1) + Maxi(att10.diag(id).gchp.Bou_Pince2 + att10.diag(id).gchp.Jeu_Chape, att10.diag(id).gchp.Gou_Asoud + 0.005)
            End If

            If att10.diag(id).gchp.Gou_Pen Then  'pénétration gousset-tube
                att10.diag(id).gchp.Pen_L = att10.diag(id).gchp.Pen_L_ini
                ' A negative penetration length is a multiple of the tube depth hp; without
                ' penetration the length is zero.
                If att10.diag(id).gchp.Pen_L < 0 Then att10.diag(id).gchp.Pen_L = -att10.diag(id).gchp.Pen_L * hp
            Else    'calcul sur chape
                att10.diag(id).gchp.Pen_L = 0
            End If


            att10.diag(id).gchp.GOU_H = att10.diag(id).gchp.Gou_H_ini
            ' Minimum height: bolt rows plus three hole diameters, for example NY = 2, dy = 0.054,
            ' dtr = 0.018 give 0.054 + 0.054 = 0.108.
            H0 = att10.diag(id).gchp.Bou_dy * (att10.diag(id).gchp.Bou_NY - 1) + 3 * att10.diag(id).gchp.BouDia.DiaTrou
            If att10.diag(id).gchp.GOU_H = 0 Then att10.diag(id).gchp.GOU_H = H0
            ' The value 999 requests the larger of the tube depth and the bolt minimum.
            If att10.diag(id).gchp.GOU_H = 999 Then att10.diag(id).gchp.GOU_H = Maxi(hp, H0)

            If att10.diag(id).gchp.Gou_Pen Then
                ' With penetration the gusset must cover the tube depth plus a weld leg
                ' (throat/0.7) on each side.
                att10.diag(id).gchp.GOU_H = Maxi(att10.diag(id).gchp.GOU_H, hp + 2 * att10.diag(id).gchp.Gou_Asoud / 0.7)
            End If

            'Section boulonnee

            Sect_Nette = (att10.diag(id).gchp.GOU_H - att10.diag(id).gchp.BouDia.DiaTrou * att10.diag(id).gchp.Bou_NY) * att10.diag(id).gchp.GOU_e
            SectNet(i) = Sect_Nette
            ' cs is the total bearing length: bolt diameter, converted from mm by /1000, times the
            ' number of bolts.
            cs = att10.diag(id).gchp.BouDia.diabou / 1000 * att10.diag(id).gchp.Bou_NX * att10.diag(id).gchp.Bou_NY


            cb = Maxi(cb, FDmax / cs)
            att10.diag(id).gchp.SGOU_SigNet = FDmax / Sect_Nette 'section nette du gousset
            att10.diag(id).gchp.SGOU_Pdia = FDmax / (cs * att10.diag(id).gchp.GOU_e)
            ' The work ratio is the worse of net-section stress and bearing stress reduced by
            ' coefPdia, divided by the gusset yield stress.
            att10.diag(id).gchp.SGOU_txtrv = Maxi(att10.diag(id).gchp.SGOU_SigNet, att10.diag(id).gchp.SGOU_Pdia / att10.coefPdia) / att10.diag(id).gchp.GOU_fy

            ' Both stresses vary as 1/e, so thickness times ratio is the thickness that brings the
            ' ratio to about 1. For example, e = 0.01 with ratio 1.4 gives 0.014.
            epgou(i) = att10.diag(id).gchp.GOU_e * att10.diag(id).gchp.SGOU_txtrv

            ' The resize runs at most once, and only when the user gave no thickness; the retry
            ' goes through ReCal with thickness at least 0.01.
            If flag_nouv_epais = False And att10.diag(id).gchp.Gou_E_ini = 0 Then
                att10.diag(id).gchp.GOU_e = Maxi(epgou(i), 0.01)
                flag_nouv_epais = True
                GoTo ReCal
            End If

            'GOUSSET
            att10.diag(id).gchp.PGOU_Pdia = FDmax / (cs * att10.GOU_e)

            If att10.diag(id).gchp.Gou_Pen Then
                '     ***** PENETRATION GOUSSET/TUBE complete  *****
                att10.diag(id).gchp.Pen_L_mini = FDmax / Mini(fy_Soudure * att10.diag(id).gchp.Gou_Asoud, tw * fyTube(i) / Math.Sqrt(3)) / 4
                ' Adding 0.00049 before rounding to three decimals rounds up to the millimetre:
                ' 0.1231 becomes 0.124, while 0.123 stays 0.123.
                If att10.diag(id).gchp.Pen_L_ini = 0 Then att10.diag(id).gchp.Pen_L = Math.Round(att10.diag(id).gchp.Pen_L_mini + 0.00049, 3)

                ' A zero length skips the stresses to avoid dividing by zero.
                If att10.diag(id).gchp.Pen_L = 0 Then
                    Sou_GT(i) = 0
                    Sou_T(i) = 0
                Else
                    Sou_GT(i) = FDmax / (4 * att10.diag(id).gchp.Pen_L * att10.diag(id).gchp.Gou_Asoud)
                    ' Both stresses spread the force over four weld lines of length Pen_L. The
                    ' tube shear is multiplied by sqrt(3) so it compares with yield stress.
                    Sou_T(i) = FDmax / (4 * att10.diag(id).gchp.Pen_L * tw) * Math.Sqrt(3)
                End If

                att10.diag(id).gchp.Pen_Sou_txtrv = Sou_GT(i) / fy_Soudure
                att10.diag(id).gchp.Pen_Tub_txtrv = Sou_T(i) / fyTube(i)
            End If

            ' Bolt stress: force per bolt over bolt area, multiplied by 1.54.
            att10.diag(id).gchp.Bou_Sigma = 1.54 * FDmax / (att10.diag(id).gchp.BouDia.surf) / (att10.diag(id).gchp.Bou_NX * att10.diag(id).gchp.Bou_NY)
            'Chape du tube.
            att10.diag(id).gchp.Chp_Asoud = att10.diag(id).gchp.Chp_Asoud_ini
            ' Clevis throat defaults to 0.7 times the tube wall thickness, with the same 3 mm
            ' floor as the gusset weld.
            If att10.diag(id).gchp.Chp_Asoud = 0 Then att10.diag(id).gchp.Chp_Asoud = -0.7
            If att10.diag(id).gchp.Chp_Asoud < 0 Then
                att10.diag(id).gchp.Chp_Asoud = -att10.diag(id).gchp.Chp_Asoud * tw : End If

            att10.diag(id).gchp.Chp_Asoud = Maxi(att10.diag(id).gchp.Chp_Asoud, 0.003) 'soudure minimale
            att10.diag(id).gchp.Chp_E = att10.diag(id).gchp.Chp_E_ini
            att10.diag(id).gchp.Chp_B = att10.diag(id).gchp.Chp_B_ini
            att10.diag(id).gchp.Chp_H = att10.diag(id).gchp.Chp_H_ini

            If att10.diag(id).gchp.Gou_Pen Then

                'Sans chape
                If att10.diag(id).gchp.Chp_E > 0 Then
                    ' With penetration, clevis dimensions are defaulted only when a clevis
                    ' thickness is given.
                    If att10.diag(id).gchp.Chp_B = 0 Then att10.diag(id).gchp.Chp_B = (Bp - att10.diag(id).gchp.GOU_e - tw) / 2
                    If att10.diag(id).gchp.Chp_H = 0 Then att10.diag(id).gchp.Chp_H = hp - tw
                End If
            Else
                ' With the check disabled the minimum is zero and the default thickness is
                ' O5_GChp_EChp_mini; otherwise the minimum is computed below.
                If att10.NoVerif_EpChp Then
                    att10.diag(id).gchp.Chp_E_mini = 0
                    If att10.diag(id).gchp.Chp_E = 0 Then att10.diag(id).gchp.Chp_E = O5_GChp_EChp_mini
                Else
                    att10.diag(id).gchp.Chp_E_mini = 0.005
                    If Rt > 0 Then
                        ' Minimum clevis thickness grows with the plate overhang (ccc − e)/5 and
                        ' with the fraction of tube resistance used, rounded up to the millimetre
                        ' and never below 5 mm.
                        att10.diag(id).gchp.Chp_E_mini = Math.Round((ccc - att10.diag(id).gchp.GOU_e) / 5 * FDmax / Rt + 0.00049, 3)
                        att10.diag(id).gchp.Chp_E_mini = Maxi(att10.diag(id).gchp.Chp_E_mini, 0.005)
                    End If
                    If att10.diag(id).gchp.Chp_E = 0 Then att10.diag(id).gchp.Chp_E = Maxi(O5_GChp_EChp_mini, att10.diag(id).gchp.Chp_E_mini)
                End If

                ' The clevis exceeds the tube by one weld leg on each side.
                If att10.diag(id).gchp.Chp_B = 0 Then att10.diag(id).gchp.Chp_B = Bp + 2 * att10.diag(id).gchp.Chp_Asoud / 0.7
                If att10.diag(id).gchp.Chp_H = 0 Then att10.diag(id).gchp.Chp_H = hp + 2 * att10.diag(id).gchp.Chp_Asoud / 0.7
                'Calcul des cisaillements sur les soudures secondaires
                Sou_CT = 0
                ' The clevis-to-tube weld shear is left at zero when the weld length Asoud or the
                ' throat is zero.
                If Asoud * att10.diag(id).gchp.Chp_Asoud > 0 Then Sou_CT = FDmax / (Asoud * att10.diag(id).gchp.Chp_Asoud)
                ' The gusset-to-clevis weld uses two lines over the shorter of tube depth and
                ' gusset height, or the gusset height alone when the depth is zero.
                If hp > 0 Then
                    Sou_GC = FDmax / (Mini(hp, att10.diag(id).gchp.GOU_H) * 2 * att10.diag(id).gchp.Gou_Asoud)
                Else
                    Sou_GC = FDmax / (att10.diag(id).gchp.GOU_H * 2 * att10.diag(id).gchp.Gou_Asoud)
                End If

                SouGC(i) = Sou_GC
                SouCT(i) = Sou_CT
                att10.diag(id).gchp.W_TubChp_txtrv = Sou_CT / fy_Soudure
                att10.diag(id).gchp.W_ChpGou_txtrv = Sou_GC / fy_Soudure
            End If

            ' BOLERO1.ang holds the angle between this diagonal and the primary member; a zero
            ' angle leaves dx_local at zero instead of dividing by sin 0.
            BOLERO1.ang = ang_diag_prim(i)

            If BOLERO1.ang <> 0 Then
                ' dx_local is the distance along the diagonal before the gusset starts. At 45°, z
                ' + jeu = 0.1 and H = 0.108, this gives 0.141 + 0.054 = 0.195.
                dxPrim = Math.Abs((z + att10.diag(id).gchp.jeu_prim) / Math.Sin(BOLERO1.ang))
                dxGou = Math.Abs(att10.diag(id).gchp.GOU_H / 2 / Math.Tan(BOLERO1.ang))
                att10.diag(id).gchp.dx_local = dxPrim + dxGou
            Else
                att10.diag(id).gchp.dx_local = 0
            End If


            ' ************ création des boulons du gousset à partir de l'angle de la diagonale **********
            'd0 = angle tube diagonal en rad
            d0 = D2R(att10.diag(i).angle)

            ' nBou numbers bolts within this diagonal, while nBIN indexes att10.bou across all
            ' diagonals.
            nBou = 0
            diambou = att10.diag(id).gchp.BouDia.diabou / 1000
            Dtr = att10.diag(id).gchp.BouDia.DiaTrou
            ddtr = Dtr / 2

            ' AB_r is the distance along the diagonal axis, starting at the first edge distance
            ' beyond dx_local and advancing by dx per column.
            AB_r = att10.diag(id).gchp.dx_local + att10.diag(id).gchp.Bou_Pince1
            ' creation des boulons du gousset
            For k = 1 To att10.diag(id).gchp.Bou_NX 'boucle suivant x
                ' Bou_dy is the spacing between rows across the plate. Rows are centred on
                ' the axis. For example, NY = 3 and dy = 0.05 give offsets -0.05, 0 and 0.05. With
                ' one row the bolt sits on the axis, and t is never needed.
                If att10.diag(id).gchp.Bou_NY < 2 Then
                    AB_t = 0
                Else
                    AB_t = -att10.diag(id).gchp.Bou_dy * (att10.diag(id).gchp.Bou_NY - 1) / 2
                    t = att10.diag(id).gchp.Bou_dy
                End If
                For j = 1 To att10.diag(id).gchp.Bou_NY 'boucle suivant y
                    ' Rotates the local point (along, across) by the diagonal angle d0 to get
                    ' node-based coordinates.
                    xg = AB_r * Math.Cos(d0) - AB_t * Math.Sin(d0)
                    yg = AB_r * Math.Sin(d0) + AB_t * Math.Cos(d0)
                    nBou = nBou + 1
                    nBIN = nBIN + 1
                    With att10.bou(nBIN)
                        .nuelt = id
                        .IndeX = nBou
                        .xg = xg
                        .yg = yg
                        .ang = d0
                        .dtr = Dtr

                        'pour afficher toujours avec % et type boulon
                        If att10.BouClasse.sig Then
                            ' A zero bolt class stress gives ratio 2 instead of a division, so the
                            ' bolt still shows as overloaded.
                            .txtrv = att10.diag(i).gchp.Bou_Sigma / att10.BouClasse.sig
                        Else
                            .txtrv = 2
                        End If
                    End With

                    ' Diameter is stored in the same length unit as the positions, converted from
                    ' mm.
                    att10.bou(nBIN).dia = att10.diag(id).gchp.BouDia.diabou / 1000
                    AB_t = AB_t + t

                Next j

                AB_r = AB_r + att10.diag(id).gchp.Bou_dx
            Next k
            'Calcul effort sur bloc de cisaillement


            If (att10.diag(id).gchp.Bou_NY > 1) And att10.diag(id).MaxFx > 0 Then
                ' Block shear is checked only for a tensile maximum force with at least two bolt
                ' rows. The F1 strings hold the formula and the F2 strings the numbers, for
                ' display.
                FDtract = att10.diag(id).MaxFx

                ' Net tension area between the outer rows: ((NY − 1)dy − dtr)e. For example, NY =
                ' 2, dy = 0.054, dtr = 0.018, e = 0.01 give 0.00036.
                EDJ = (att10.diag(id).gchp.Bou_NY - 1) * att10.diag(id).gchp.Bou_dy - Dtr
                Antxt = "(nby-1)*dy-dtr"
                AntupF2 = "(" & att10.diag(id).gchp.Bou_NY & " -1)*" & valDIM(att10.diag(id).gchp.Bou_dy, False, False) & "-" & valDIM(Dtr, False, False)
                EDJ = EDJ * att10.diag(id).gchp.GOU_e
                Antxt = "(" & Antxt & ")*e"
                AntupF2 = "(" & AntupF2 & ")*" & valDIM(att10.diag(id).gchp.GOU_e, False, False)

                'Bloc de cisaillement sur gousset secondaire
                b = Mini(att10.diag(id).gchp.Bou_Pince1, 5 * diambou)
                BJ = "min(pince,5d)"
                ' Net shear length on one side, with the end distance limited to 5d. For example,
                ' pince 0.04, d = 0.016, NX = 2, dx = 0.054, dtr = 0.018 give 0.04 + 0.054 − 0.027
                ' = 0.067.
                bfin = b + (att10.diag(id).gchp.Bou_NX - 1) * att10.diag(id).gchp.Bou_dx - (att10.diag(id).gchp.Bou_NX - 0.5) * Dtr
                If att10.diag(id).gchp.Bou_NX > 1 Then
                    C2 = BJ & "+(nbx-1)*dx-(nbx-0.5)*dtr"
                    AntupF1 = valDIM(b, False, False) & "+(" & att10.diag(id).gchp.Bou_NX & "-1)*" & valDIM(att10.diag(id).gchp.Bou_dx, False, False) _
                            & "-(" & att10.diag(id).gchp.Bou_NX & "-0.5)*" & valDIM(Dtr, False, False)
                Else
                    C2 = BJ & "-dtr/2"
                    AntupF1 = valDIM(b, False, False) & "-" & valDIM(Dtr, False, False) & "/2"
                End If
                ' Two shear planes, one per side of the bolt group, times the secondary gusset
                ' thickness.
                bfin = 2 * bfin * att10.diag(id).gchp.GOU_e
                C2 = "2*(" & C2 & ")*e"
                AntupF1 = "2*(" & AntupF1 & ")*" & valDIM(att10.diag(id).gchp.GOU_e, False, False)

                numat = att10.diag(id).gchp.GOU_numat_cal
                BD_l = 0

                ' The check reads the areas, material, force and name from S_Bloc and leaves its
                ' ratio in S_Bloc.txtrv.
                att10.diag(id).S_Bloc.Ant = EDJ

                att10.diag(id).S_Bloc.AntF1 = Antxt
                att10.diag(id).S_Bloc.AntF2 = AntupF2

                att10.diag(id).S_Bloc.Anv = bfin
                att10.diag(id).S_Bloc.AnvF1 = C2
                att10.diag(id).S_Bloc.AnvF2 = AntupF1

                att10.diag(id).S_Bloc.numat = numat
                att10.diag(id).S_Bloc.VMax = FDtract
                att10.diag(id).S_Bloc.Excentré = False
                att10.diag(id).S_Bloc.nom = "#-762#/#-778#"

                EC3_BlocCis_Vérifier(att10.diag(id).S_Bloc)

                BD_l = att10.diag(id).S_Bloc.txtrv

                ' Block shear can only raise the secondary gusset ratio. epgou(i) was computed
                ' before this, so it does not reflect block shear.
                att10.diag(id).gchp.SGOU_txtrv = Maxi(BD_l, att10.diag(id).gchp.SGOU_txtrv)


                'Bloc de cisaillement sur gousset principal
                b = Mini(att10.diag(id).gchp.Bou_Pince2, 5 * diambou)
                BJ = "min(pince,5d)"
                ' Same shear path on the principal gusset, but using the second edge distance and,
                ' below, the principal gusset thickness and material.
                bfin = b + (att10.diag(id).gchp.Bou_NX - 1) * att10.diag(id).gchp.Bou_dx - (att10.diag(id).gchp.Bou_NX - 0.5) * Dtr
                If att10.diag(id).gchp.Bou_NX > 1 Then
                    C2 = BJ & "+(nbx-1)*dx-(nbx-0.5)*dtr"
                    AntupF1 = valDIM(b, False, False) & "+(" & att10.diag(id).gchp.Bou_NX & "-1)*" & valDIM(att10.diag(id).gchp.Bou_dx, False, False) _
                            & "-(" & att10.diag(id).gchp.Bou_NX & "-0.5)*" & valDIM(Dtr, False, False)
                Else
                    C2 = BJ & "-dtr/2"
                    AntupF1 = valDIM(b, False, False) & "-" & valDIM(Dtr, False, False) & "/2"
                End If
                bfin = 2 * bfin * att10.GOU_e
                C2 = "2*(" & C2 & ")*e"
                AntupF1 = "2*(" & AntupF1 & ")*" & valDIM(att10.GOU_e, False, False)

                numat = att10.PGOU_numat

                att10.diag(id).P_Bloc.nom = "#-762#/#-780#"
                att10.diag(id).P_Bloc.Ant = EDJ

                att10.diag(id).P_Bloc.AntF1 = Antxt
                att10.diag(id).P_Bloc.AntF2 = AntupF2

                att10.diag(id).P_Bloc.Anv = bfin
                att10.diag(id).P_Bloc.AnvF1 = C2
                att10.diag(id).P_Bloc.AnvF2 = AntupF1

                att10.diag(id).P_Bloc.VMax = FDtract
                att10.diag(id).P_Bloc.numat = numat
                att10.diag(id).P_Bloc.Excentré = False

                ' The principal gusset result stays in P_Bloc and does not change SGOU_txtrv.
                EC3_BlocCis_Vérifier(att10.diag(id).P_Bloc)

            End If

        Next i
        ' Total bolt count for the verification and the drawing.
        att10.nbou = nBIN


        ' points des bords des goussets pour la verification des boulons
        att10.PGOU_np = 0
        For i = 1 To att10.nbre_diag
            Dim id As Integer = i
            ' hp is reused here as half the gusset height, and EDJ as the gusset length from node
            ' to far edge.
            hp = att10.diag(id).gchp.GOU_H / 2
            'longueur du gousset
            EDJ = att10.diag(id).gchp.dx_local + att10.diag(id).gchp.Bou_Pince1 + att10.diag(id).gchp.Bou_dx * (att10.diag(id).gchp.Bou_NX - 1) + att10.diag(id).gchp.Bou_Pince2
            ' Two edges per diagonal, at −1 and +1 times the half-height plus overhang, each
            ' counted into PGOU_np.
            For np = -1 To 1 Step 2
                att10.PGOU_np = att10.PGOU_np + 1
                ' Far point of the diagonal axis, from pEpure along the global diagonal angle.
                p2D = Math2d.Pt_add_pol(pEpure, EDJ, R2D(ang_diag_global(i)), False)
                ' Each edge's two points go into PGOU(np) and PGOU(10 + np), which keeps the two
                ' point sets apart for up to ten edges.
                Call Math2d.Parall_2pt_2pt(pEpure, p2D, (hp + att10.diag(id).gchp.debord) * np, att10.PGOU(10 + att10.PGOU_np), att10.PGOU(att10.PGOU_np))
            Next
        Next i
        ' The principal gusset is computed only after all bolts and edge points exist, then the
        ' bolts are checked against those edges.
        Call BL10_cal_gousset()
        Call BL_GRAPH.Verif_Bou_Gousset(att10.PGOU_np, att10.PGOU, att10.nbou, att10.bou, att10.PGOU_NoVerifPince, nPin, nF_x_Maxi, nFiletageNoCis)
        ' Each positive count left by the verification adds one error entry under the same heading
        ' code.
        If nPin > 0 Then
            Antxt = "#-613#"
            Call BL10_AjErr(Antxt, CStr(nPin) & " boulons en dehors du gousset principal")
        End If
        If nF_x_Maxi > 0 Then
            Antxt = "#-613#"
            Call BL10_AjErr(Antxt, CStr(nF_x_Maxi) & " pinces principales trop faibles")
        End If
        If nFiletageNoCis > 0 Then
            Antxt = "#-613#"
            Call BL10_AjErr(Antxt, CStr(nFiletageNoCis) & " Collisions")
        End If
    End Sub


End Module
