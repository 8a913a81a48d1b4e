' Data records for a column base (anchor rod, bêche, concrete, column), a routine that draws one
' anchor rod in elevation, and two routines that write report text into a GrRtfDocumentEngine.
' TIG_DessinElev reads a t_PiedTige and builds its outline in local coordinates. It then passes
' the outline to trace_gosub, which moves it onto the fixing point and draws it.
' Ed_VerifSoudabilité prints a warning only when a thickness falls below a positive minimum, and
' PLATIG_Ed_Tige_Res2 lays out a bolt table from the shared PiedCirc_PLA data. A t_PiedTige must
' go through New(dummy) or setFrom before its error list is used.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports RTFENGINECOMLib
Imports IxveLin.mdlDefTypesPublics
Imports IxveLin.COMMUN
Imports IxveLin.CONSTANT
Imports IxveLin.mdl_batiment
Imports IxveLin.mdl_brides
Imports IxveLin.mdl_plaques
Imports IxveLin.mdl_tigesfilet
Imports IxveLin.MODULE2D
Imports IxveLin.mdl_ssols
Imports IxveLin.DOC_GRP

Imports IxveLin.Plaque_Module
Imports IxveLin.Math2D
Imports IxveLin.Generique
Imports IxveLin.BRIDES_SPE
Imports IxveLin.METAL
Imports IxveLin.MODULE3D
Imports IxveLin.mdl_rigid
Imports IxveLin.mdl_cala

Imports IxveLin.mdl_frot_cisaill
Imports IxveLin.BL15_PlaqBou_NyMxMz
Imports IxveLin.xPm
Imports IxveLin.RTF_module
Imports IxveLin.mdlBumpMaping
Imports IxveLin.mdlBLEND
Imports IxveLin.mdlMOHR

Partial Module mdl_pieds

#Region "Tiges Filetées"


    ''' <summary>
    ''' plaque has no explicit value, so it takes 4. TIG_DessinElev picks the outline from this
    ''' value, and crosse2D and crosse3D share one drawing.
    ''' </summary>
    Public Enum e_TypeTige
        droite = 1
        crosse2D = 2
        crosse3D = 3
        plaque
    End Enum '2 plus courants (D et L) & 3D pour les cas complexes

    ''' <summary>
    ''' Where the rod bends (TIG.FlexionMode), in the order of the cmbTIG_ModeFlexion items of
    ''' TIG_FormLoad: no bending, at the top of the grout ("épaisseur calage"), at the top of the
    ''' plate ("épaisseur calage+platine").
    ''' </summary>
    Public Enum e_PiedFlexionMode As Short
        Non = 0
        DessusBéton = 1
        DessusPlaque = 2
    End Enum


    ''' <summary>
    ''' Holds one rod's data and results: plated, straight and hooked geometry, check rates with
    ''' their governing case text, and an error list. The VBFixedArray attribute does not allocate
    ''' lsterr, so it stays Nothing until New(dummy) or setFrom sizes it.
    ''' </summary>
    Public Structure t_PiedTige

        Public cls As Single    'classe
        Public dia As Single    'diametre-D (voir constdesignation% SI18....) les mm sont a rajouter
        Public cls_nfo As METAL.Tclas   'classe
        Public dia_nfo As METAL.Tbou   'diametre-D (voir constdesignation% SI18....) les mm sont a rajouter

        Public tx As Single 'Ancrage   mm
        Public typ As e_TypeTige        'droite|crosse2D|crosse3D
        Public coefadh As Single        '1|1.5|2
        Public SensCrosses As Short         'pour les tiges 3D, Sign(x0a-x0b)

        '-------------- PLAQUEES -------------
        'voir B15_PlaqBoul_NMxMz
        Public h As Single
        Public Plaquette_e As Single    ''r_cross
        Public Plaquette_b_ini As Single   'nfo
        Public Plaquette_b As Single

        '-------------- DROITES --------------
        Public dsq_r As Single
        Public dsq_e As Single
        Public d1 As Single
        Public coef_d1 As Single
        Public dst_v As Single

        '-------------- CROSSE ---------------
        Public crs_r As Single
        ''' <summary>
        ''' As TIG_DessinElev uses them, crs_r is the radius of the hook's centre line and crs_ret
        ''' the height of its straight return leg.
        ''' </summary>
        Public crs_ret As Single

        '-------------- 2D/3D ----------------
        Public FlexionMode As Short     'H2D|VB
        Public exc As Single            '    ->ED_enregDonnées

        Public exc_F2 As String

        Public PRE_NoShear As Boolean

        Public LgD As Single            ' longueur droite
        Public EpSerr As Single

        ''' <summary>
        ''' In the elevation, Lsup is how far the rod rises above the fixing point and LgD how far
        ''' its straight part goes below it.
        ''' </summary>
        Public Lsup As Single

        Public DiaCis As Single

        Public LGP As Single

        Public VP As Single            ' Kp
        Public Np As Single
        Public Wpl As Single
        Public MP As Single

        Public txA As Single

        Public txA_efN As Single
        Public txA_efV As Single
        Public txA_efM As Single
        Public txA_cas As String

        '---- arrachement tige isolée
        Public Ld_Nx As Single
        Public Ld_Nx_F1 As String
        Public Ld_Nx_F2 As String
        Public Dq_Nx As Single
        Public Dq_Nx_F1 As String
        Public Dq_Nx_F2 As String

        Public txB As Single               'taux => carot   '->ED_Carot
        Public txB_efN As Single

        Public txB_cas As String

        '---- Erreurs de calcul conditions 2D/3D
        Public nberr As Short         'pas sur le dessin ED_pied mais ED_tige
        ''' <summary>
        ''' Once allocated by New, holds indices 0 to 20, which is 21 entries.
        ''' </summary>
        <VB.VBFixedArray(20)> Public lsterr() As String  'pas sur le dessin ED_pied mais ED_tige

        ''' <summary>
        ''' A structure cannot declare a parameterless constructor, so the dummy argument only
        ''' selects this one. Its sole job is allocating lsterr.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim lsterr(20)
        End Sub

        ''' <summary>
        ''' Copies every field of val. A plain structure assignment would leave both values sharing
        ''' one lsterr array, so the array is reallocated to val's upper bound and filled element by
        ''' element. val.lsterr must already be allocated, because UBound throws on an unallocated
        ''' array.
        ''' </summary>
        Public Sub setFrom(ByVal val As t_PiedTige)

            cls = val.cls    'classe
            dia = val.dia    'diametre-D (voir constdesignation% SI18....) les mm sont a rajouter
            cls_nfo = val.cls_nfo   'classe
            dia_nfo = val.dia_nfo   'diametre

            tx = val.tx 'Ancrage   mm
            typ = val.typ        'droite|crosse2D|crosse3D
            coefadh = val.coefadh        '1|1.5|2
            SensCrosses = val.SensCrosses         'pour les tiges 3D, Sign(x0a-x0b)

            '-------------- PLAQUEES -------------
            'voir B15_PlaqBoul_NMxMz
            h = val.h
            Plaquette_e = val.Plaquette_e    ''r_cross
            Plaquette_b_ini = val.Plaquette_b_ini   'nfo
            Plaquette_b = val.Plaquette_b

            '-------------- DROITES --------------
            dsq_r = val.dsq_r
            dsq_e = val.dsq_e
            d1 = val.d1
            coef_d1 = val.coef_d1
            dst_v = val.dst_v

            '-------------- CROSSE ---------------
            crs_r = val.crs_r
            crs_ret = val.crs_ret

            '-------------- 2D/3D ----------------
            FlexionMode = val.FlexionMode     'H2D|VB
            exc = val.exc            '    ->ED_enregDonnées

            exc_F2 = val.exc_F2

            PRE_NoShear = val.PRE_NoShear

            LgD = val.LgD            ' longueur droite
            EpSerr = val.EpSerr

            Lsup = val.Lsup

            DiaCis = val.DiaCis


            LGP = val.LGP


            VP = val.VP            ' Kp
            Np = val.Np            ' Tension Np
            Wpl = val.Wpl
            MP = val.MP

            txA = val.txA

            txA_efN = val.txA_efN
            txA_efV = val.txA_efV
            txA_efM = val.txA_efM
            txA_cas = val.txA_cas


            '---- arrachement tige isolée
            Ld_Nx = val.Ld_Nx
            Ld_Nx_F1 = val.Ld_Nx_F1
            Ld_Nx_F2 = val.Ld_Nx_F2
            Dq_Nx = val.Dq_Nx
            Dq_Nx_F1 = val.Dq_Nx_F1
            Dq_Nx_F2 = val.Dq_Nx_F2


            txB = val.txB               'taux
            txB_efN = val.txB_efN

            txB_cas = val.txB_cas

            '---- Erreurs de calcul conditions 2D/3D
            nberr = val.nberr               'pas sur le dessin ED_pied mais ED_tige
            ReDim lsterr(UBound(val.lsterr))
            For k = 0 To UBound(val.lsterr)
                lsterr(k) = val.lsterr(k)   'pas sur le dessin ED_pied mais ED_tige
            Next


        End Sub

    End Structure

#End Region

#Region "Table pied, tiges recourbées"

    ''' <summary>
    ''' Record for one bêche: its section, a rotation flag, length and material number. Then come
    ''' shear values and rates, most numeric results followed by two companion string fields, and
    ''' each rate has a value and a case text.
    ''' </summary>
    Public Structure t_PiedBeche

        Public titre As String
        Public sec As METAL.t_section

        Public tourne As Boolean

        Public lng As Single

        Public numat As Short

        Public Av1 As Single
        Public Av1F1 As String
        Public Av1F2 As String
        Public V1pA As Single          'V1 efforts
        Public V1pA1 As String
        Public V1pA2 As String
        Public tx1A As Single
        Public tx1A_V As Single
        Public tx1A_cas As String

        Public av2 As Single
        Public Av2F1 As String
        Public Av2F2 As String
        Public V2pA As Single
        Public V2pA1 As String
        Public V2pA2 As String
        Public tx2A As Single
        Public tx2A_V As Single
        Public tx2A_cas As String

        Public V1pB As Single
        Public V1pB1 As String
        Public V1pB2 As String
        Public tx1B As Single
        Public tx1B_V As Single
        Public tx1B_cas As String

        '================================================================================================
        Public V2pBf As Single
        Public V2pBf1 As String
        Public V2pBf2 As String


        '' Renfort courant  NY_MXz*PB* 
        Public V2pAw_q As Single
        Public V2pAw_AbaqName As String
        Public V2pAw_Mmax As Single
        Public V2pAw_Mmax1 As String
        Public V2pAw_Mmax2 As String
        Public V2pAw_Pmax As Single
        Public V2pAw_Pmax1 As String
        Public V2pAw_Pmax2 As String
        Public V2pAw_Fmax As Single
        Public V2pAw_Fmax1 As String
        Public V2pAw_Fmax2 As String


        Public V2pBw_Fmax As Single
        Public V2pBw_Fmax1 As String
        Public V2pBw_Fmax2 As String


        '================================================================================================
        Public V2pB As Single
        Public V2pB1 As String
        Public V2pB2 As String


        Public tx2B As Single
        Public tx2B_V As Single

        Public tx2B_cas As String

        Public tx As Single

    End Structure

#End Region


#Region "BETONS"


    ''' <summary>
    ''' Concrete data: material number, strength values, and an allowable stress ts_adm with its two
    ''' companion strings.
    ''' </summary>
    Public Structure t_PiedBeton

        Public numat As Short

        Public fc28 As Single
        Public ftj As Single
        Public fc As Single
        Public ts_adm As Single
        Public ts_admF1 As String
        Public ts_admF2 As String
    End Structure

#End Region

#Region "Poteau"
    ''' <summary>
    ''' Column data: section, material number, fy, nurev, a rate tx and a rotation flag.
    ''' </summary>
    Public Structure t_PiedPoteau

        Public sec As METAL.t_section
        Public numat As Short
        Public fy As Single
        Public nurev As Short
        Public tx As Single
        Public tourne As Boolean
    End Structure

#End Region

#Region "TIGE.VB/TIG_DessinElev"
    ''' <summary>
    ''' Draws one rod in elevation around the fixing point (xtig, ytig). The outline is built in
    ''' l_xw/l_yw (1-based, up to 30 points), then trace_gosub translates and draws it. sensTIG is
    ''' applied only to hooked rods, to choose the side the hook turns to; the plated and straight
    ''' outlines are symmetric about the axis.
    ''' </summary>
    Public Sub TIG_DessinElev(ByRef xtig As Single, ByRef ytig As Single,
                              ByRef TIG As t_PiedTige, ByRef sensTIG As Short,
                              ByRef AffCot_BarAncr_X As Boolean)

        Const GAMMAB = 1.5

        Dim ideg As Short
        Dim d1_dia_tig As Single 'RTR
        Dim pas As Single
        Dim rfil As Single
        Dim rtrou As Single
        Dim k As Short
        Dim i As Short
        Dim j As Short
        Dim xcot As Single
        Dim ycot As Single

        Dim l_xw(30) As Single
        Dim NAN As Single
        Dim l_yw(30) As Single

        Dim xcd(2) As Single

        Dim ycd As Single


        ' The bolt diameter from dia_nfo divided by 1000 gives the rod width w used by every
        ' outline. rtrou, half the hole diameter, is only used for the circle drawn in the hook.
        d1_dia_tig = TIG.dia_nfo.diabou / 1000
        rfil = d1_dia_tig / 2
        rtrou = TIG.dia_nfo.DiaTrou / 2

        PEN_set(penBOU, (TIG.tx > 0))
        'avant que ce soit un tx, maintenant >0 veut dire qu'il y a une ancre

        ideg = 8

        ' ideg = 8 splits each half-circle of a hook into 8 steps of PI/8.
        Select Case TIG.typ

            Case e_TypeTige.plaque

                '_ Points pour graphique d'une Plaquette tige Amont (5points)
                k = 4
                ' Rod as a width-w rectangle from Lsup down to h + dsq_e + w below the fixing
                ' point. That is one rod width past the bottom of the plate drawn next.
                l_xw(1) = (-((d1_dia_tig) / 2))
                l_yw(1) = TIG.Lsup

                NAN = -TIG.h
                l_xw(2) = l_xw(1)
                l_yw(2) = (NAN - TIG.dsq_e - d1_dia_tig)
                l_xw(3) = (-l_xw(1))
                l_yw(3) = l_yw(2)
                l_xw(4) = l_xw(3)
                l_yw(4) = l_yw(1)

                trace_gosub(k, l_yw, l_xw, xtig, ytig)

                '_ Points pour graphique d'une Plaquette tige Aval
                l_xw(1) = (TIG.dsq_r * 1)
                ' The previous call overwrote the arrays with absolute coordinates, so every point
                ' of the plate is set again. The plate spans x from -dsq_r to dsq_r and y from -h
                ' to -h - dsq_e.
                l_yw(1) = NAN

                l_xw(2) = l_xw(1)
                l_yw(2) = (l_yw(1) - TIG.dsq_e)
                l_xw(3) = (-l_xw(1))
                l_yw(3) = l_yw(2)
                l_xw(4) = (-l_xw(1))
                l_yw(4) = l_yw(1)

                trace_gosub(k, l_yw, l_xw, xtig, ytig)


            Case e_TypeTige.droite

                'placage de IXVELIN

                k = 4

                ' Straight rod: a width-w rectangle from Lsup down to -LgD.
                l_xw(1) = -((d1_dia_tig) / 2)

                l_yw(1) = TIG.Lsup

                l_xw(2) = l_xw(1)
                l_yw(2) = -TIG.LgD

                l_xw(3) = -l_xw(1)
                l_yw(3) = l_yw(2)

                l_xw(4) = l_xw(3)
                l_yw(4) = l_yw(1)

                trace_gosub(k, l_yw, l_xw, xtig, ytig)


            Case e_TypeTige.crosse3D, e_TypeTige.crosse2D

                'placage de l'autre....

                l_xw(1) = (-((d1_dia_tig) / 2))
                ' The hooked rod is traced as one 22-point path: down the left face, round the
                ' outer arc, up and across the return leg, back round the inner arc and up the
                ' right face.
                l_yw(1) = TIG.Lsup

                l_xw(2) = l_xw(1)
                l_yw(2) = -TIG.LgD

                k = 2

                pas = (System.Math.PI / ideg)

                ' Outer arc of radius crs_r + w/2 about the hook centre (crs_r, -LgD). i starts at
                ' 1 because i = 0 would repeat point 2 at x = -w/2. Example: crs_r = 50 and w = 20
                ' give radius 60, the bottom point (50, -LgD - 60) at i = 4 and point 10 at (110,
                ' -LgD).
                rfil = TIG.crs_r + d1_dia_tig / 2

                For i = 1 To ideg
                    j = 2 + i
                    l_xw(j) = TIG.crs_r - (System.Math.Cos(pas * i) * rfil)
                    l_yw(j) = l_yw(2) - (System.Math.Sin(pas * i) * rfil)
                Next i

                ' k = 10, as the outer arc filled points 3 to 10.
                k = 2 + ideg

                ' Return leg: up crs_ret along the outer face, one rod width across, then back
                ' down to arc level. With the example, point 13 lands at x = 90, the start of the
                ' inner arc.
                l_xw(k + 1) = l_xw(k)
                l_yw(k + 1) = l_yw(k) + TIG.crs_ret

                l_xw(k + 2) = l_xw(k) - d1_dia_tig
                l_yw(k + 2) = l_yw(k + 1)

                l_xw(k + 3) = l_xw(k + 2)
                l_yw(k + 3) = l_yw(k)

                k = k + 3

                ' Inner arc of radius crs_r - w/2, walked back from x = crs_r + rfil to x = crs_r
                ' - rfil = w/2. These are points 14 to 21, running from 90 down to 10 in the
                ' example.
                rfil = TIG.crs_r - d1_dia_tig / 2
                For i = 1 To ideg
                    j = k + i
                    l_xw(j) = TIG.crs_r + (System.Math.Cos(pas * i) * rfil)
                    l_yw(j) = l_yw(2) - (System.Math.Sin(pas * i) * rfil)
                Next i

                ' k becomes 22, and the last point closes the right face at Lsup, well inside the
                ' 30-slot arrays.
                k = k + ideg + 1

                l_xw(k) = l_xw(k - 1)
                l_yw(k) = l_yw(1)

                ' Mirroring happens before translation, so sensTIG = -1 turns the hook to the
                ' other side of the rod axis.
                For i = 1 To k
                    l_xw(i) = l_xw(i) * sensTIG
                Next i

                trace_gosub(k, l_yw, l_xw, xtig, ytig)


                ' The arrays now hold absolute coordinates, so ycot starts from ytig - LgD, drops
                ' crs_r and rises rtrou + GAMMAB*rtrou. xcot is the hook centre mapped by the same
                ' x = xtig - local rule, and the circle radius is GAMMAB*rtrou.
                ycot = l_yw(2) - TIG.crs_r + (rtrou) + rtrou * GAMMAB
                xcot = xtig - (TIG.crs_r * sensTIG)

                '27/05/10

                Gcercle(xcot, ycot, ((rtrou) * GAMMAB))

        End Select

        'Affichage Cotes de l'ancrage 

        If AffCot_BarAncr_X And (xcot <> 0) Then

            ' Reached only for hooked rods, since other types leave xcot at its default 0. The
            ' dimension runs from x = 0 to xcot, swapped so that xcd(1) <= xcd(2), and sits
            ' 2*crs_r below ycot.
            xcd(1) = 0
            xcd(2) = xcot

            If xcot < 0 Then swap(xcd(1), xcd(2))

            ycd = ycot - (TIG.crs_r * 2)

            glorg(e_lorg.sup_milieu) '0 -de B en B1 ou en B2 milieu, 1 -order



            GcotH(1, ycd, xcd, -1, 1)


        End If


    End Sub

    ''' <summary>
    ''' Converts points 1..n in place to drawing coordinates (x = xtig - x, y = ytig + y) and hands
    ''' them to Gpolyline. Because the arrays are changed, callers must refill them before reuse.
    ''' </summary>
    Private Sub trace_gosub(ByRef n As Short, ByRef yw As Single(), ByRef xw As Single(), ByRef xtig As Single, ByRef ytig As Single)

        Dim i As Short
        '/ Translation origine sur point de fixation de l'asse

        For i = 1 To n
            xw(i) = xtig - (xw(i))
            yw(i) = ytig + (yw(i))
        Next

        Gpolyline(n, xw, yw, True)

    End Sub

#End Region



    ''' <summary>
    ''' Writes a weldability warning when tw is below t1min or t2min, and a limit of 0 or less turns
    ''' its check off. rtf must be supplied whenever a check fails, since its members are called
    ''' directly. Example: tw = 4, t1min = 5 and t2min = 0 print the heading and only the t1 line.
    ''' </summary>
    Public Sub Ed_VerifSoudabilité(ByRef tw As Single, ByRef t1min As Single, ByRef t2min As Single, Optional ByRef rtf As GrRtfDocumentEngine = Nothing)

        If (tw < t1min And t1min > 0) Or (tw < t2min And t2min > 0) Then

            ' rtfSTL(rtf, 1) brackets the block, once before the heading and once after the detail
            ' lines.
            rtfSTL(rtf, 1)
            rtf.SetBold(True)
            rtf.SetUnderline(True)

            rtfPRINT(rtf, "#116# #-657#", True, False, False)

            rtf.SetBold(False)
            rtf.SetUnderline(False)

            If tw < t1min And t1min > 0 Then
                rtfPRINT(rtf, "t" & RTFindice("min") & "=" & Format_DIM(tw, False, e_ZeroMode.formated) & " < t1" & RTFindice("min") & "=" & Format_DIM(t1min, False, e_ZeroMode.formated) & " -> " & imag(490, False, False) & " " & imag(491, False, False), True, False, False)
            End If

            If tw < t2min And t2min > 0 Then
                rtfPRINT(rtf, "t" & RTFindice("min") & "=" & Format_DIM(tw, False, e_ZeroMode.formated) & " < t2" & RTFindice("min") & "=" & Format_DIM(t2min, False, e_ZeroMode.formated) & " -> " & imag(493, False, False), True, False, False)

            End If

            rtfSTL(rtf, 1)

        End If

    End Sub


    ''' <summary>
    ''' Writes a table with one row per bolt of PiedCirc_PLA.PlatD: number, X, Z, optional group and
    ''' index columns, and rate.
    ''' </summary>
    Public Sub PLATIG_Ed_Tige_Res2(ByRef PlatD As t_PiedPlat_Datas, Optional ByRef rtf As GrRtfDocumentEngine = Nothing, Optional ByRef nomobj As String = "#-613#")

        Dim n As Short
        Dim k As Short
        Dim kndx As Short
        Dim ktx As Short


        'Contour des trous avec vis/écrous sur la plaque
        Dim t As Short
        Dim Lst(100) As Short

        'Boulonnage & saisie des coordonéess

        For t = 1 To PiedCirc_PLA.PlatD.Nb

            ' Only positive group numbers are passed to Aj_LstInt together with n, which starts at
            ' 0, and Lst. The resulting n decides below whether the group columns appear.
            If (PiedCirc_PLA.PlatD.Bgrp(t) > 0) Then
                Aj_LstInt(PiedCirc_PLA.PlatD.Bgrp(t), n, Lst)  'Ensemble des x0 des boulons
            End If

        Next t

        RTFtab_Raz()

        ' Columns 1 to 3 are fixed. k, kndx and ktx start at 0, are given to the column set-up
        ' calls, and are then used as the column numbers in each row.
        RTFtab_inicol_num(1, nomobj, 2, "C")
        RTFtab_inicol_DIM(2, "X", 2)
        RTFtab_inicol_DIM(3, "Z", 2)

        ' Group and index columns are added only when n is above 1.
        If (n > 1) Then
            RTFtab_inicol_num(k, "#-441#", 2, "C")
            RTFtab_inicol_num(kndx, "index", 2, "C")
        End If

        RTFtab_inicol_tx(ktx, "taux", 1.3, 5)

        RTFtab_Start(rtf, "", True, True, True, 0)

        ' Each row is started by RTFtab_init_Text, filled column by column, then written by
        ' RTFtab_WriteLine.
        For t = 1 To PiedCirc_PLA.PlatD.Nb

            RTFtab_init_Text()

            RTFtab_val(1, t, 0, False, e_ZeroMode.formated)
            RTFtab_val(2, PiedCirc_PLA.PlatD.bX(t), 0, False, e_ZeroMode.formated)
            RTFtab_val(3, PiedCirc_PLA.PlatD.bZ(t), 0, False, e_ZeroMode.formated)

            If (n > 0) Then
                RTFtab_val(k, PiedCirc_PLA.PlatD.Bgrp(t), 0, False, e_ZeroMode.formated)
                RTFtab_val(kndx, PiedCirc_PLA.PlatD.Bndx(t), 0, False, e_ZeroMode.formated)
            End If
            RTFtab_val(ktx, PiedCirc_PLA.PlatD.Btaux(t), 0, False, e_ZeroMode.formated)

            RTFtab_WriteLine(rtf, False, False, False, 0, False)

        Next t

        ' Closes the table opened by RTFtab_Start.
        RTFtab_end(rtf, True)

    End Sub



End Module
