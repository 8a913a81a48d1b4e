' Saves, initialises and draws a tube-to-flange joint (joint type TubeBride), working on the
' shared Att09 record. BL09_Save writes the joint data file as POU, BRD and BOU sections, each
' ending in FIN. BL09_OPTGRA_save writes the display options to their own file. BL09_SaveUTI
' replaces each attachment's blocks in the link file ficlia, using the shared savUTI_nufic,
' savUTI_nulin and savUTI_NbColN fields. BL09_Data_Def resets Att09 to defaults. BL09_graph runs
' BL09_calcul, Ginit and then BL09_Init_graph (which calls ini_OA to fill OA and the
' VueElev/VueCote extents) before drawing the elevation, plan or perspective views.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module BL09_Module_AttTUBE_Brides

    '==================================================================================================
    'TUBE/BRIDE
    '==================================================================================================

#Region "SAVE"

    ''' <summary>
    ''' The sections that get written depend on two flags filled by ATT_Save_Deb. The result block
    ''' is written only when fBLK is False, and the tube and per-attachment lines only when fUTI is
    ''' True. The flange and bolt sections are always written. The file number nf returned by that
    ''' call is closed here.
    ''' </summary>
    Public Sub BL09_Save(ByRef fx As String)

        Dim iNumAtt As Short
        Dim iefficace As Short
        Dim fUTI As Boolean
        Dim fBLK As Boolean
        Dim nf As Short

        ' This call must come first: it sets nf, fUTI and fBLK by reference, and every later
        ' PrintLine goes to nf.
        Call BOLERO1.ATT_Save_Deb(fx, COMMUN.e_JType.TubeBride, fUTI, nf, fBLK, False)

        '================
        'ResultatAttache
        '================
        If Not fBLK Then

            Call PrintLine(nf, "")

            Call BL_Save_taux(nf, Att09.txtrv, "")

            Call PrintLine(nf, "   'NBERR " & Att09.nberr)
            Call PrintLine(nf, "   'REGLE CIDECT")

            ' The error list is written only when the link flag is set and there is at least one
            ' error; with nberr = 0 only the NBERR 0 line appears.
            If fUTI And Att09.nberr > 0 Then
                Call BL_SavBlkERR(nf, Att09.nberr, Att09.lsterr)
            End If

        End If

        ' This FIN is printed even when fBLK skipped the result lines, so the leading section is
        ' always closed.
        Call PrintLine(nf, "FIN")

        '=========
        ' TUBE
        '=========
        If fUTI Then

            Call PrintLine(nf, "POU")

            'MATERIAU
            Call PrintLine(nf, "  MAT     " & NomMateriau(Att09.TUB_numat))
            If Att09.TUB_nurev > 0 Then
                Call PrintLine(nf, "  REV     " & rev(Att09.TUB_nurev).nom)
            End If

            ' PROFIL
            Call SaveSec(nf, "SECTION", Att09.sec, False)
            ' CShort of a Boolean gives -1 for True and 0 for False, so TOURNE is written as -1 or
            ' 0.
            Call PrintLine(nf, "  TOURNE " & CShort(Att09.tourne))
            Call PrintLine(nf, "FIN")

            '==========
            ' ATTACHES
            '==========

            For iNumAtt = 1 To BOLERO1.nbAtt
                Call PrintLine(nf, "")
                Call PrintLine(nf, "  ATT.NUM " & iNumAtt)

                'EFFICACE
                iefficace = 1
                ' iefficace is set back to 1 on every pass, so each attachment's call starts from
                ' the same value.
                Call BOLERO1.ATT_Save_eff(nf, iNumAtt, iefficace)

                Call PrintLine(nf, "")
            Next

        End If

        '=========
        ' BRIDE
        '=========
        Call PrintLine(nf, "BRD")
        'MATERIAU
        If Att09.BRD_numat_ini = 0 Then
            ' A flange material number of 0 writes the token =POU in place of a material name.
            Call PrintLine(nf, "  MAT =POU")

        Else
            Call PrintLine(nf, "  MAT " & NomMateriau(Att09.BRD_numat_ini))
        End If

        Call PrintLine(nf, "  E   " & Att09.BRD_e_ini)

        'DIAMETRE ou SECTION RECTANGULAIRE
        If Att09.sec.pro.typ = METAL.e_SectionForm.O Then
            Call PrintLine(nf, "  C.DIA " & Att09.BrdC_Dia_ini)
        Else
            Call PrintLine(nf, "  R.B   " & Att09.BrdR_B_ini)
            Call PrintLine(nf, "  R.H   " & Att09.BrdR_H_ini)
        End If

        'SOUDURE
        If Att09.WLD_numat_ini > 0 Then
            ' The weld material name is appended only when a material was entered; BL09_Data_Def
            ' leaves it at 0.
            Call PrintLine(nf, "  SOUDURE " & Att09.WLD_a_ini & " " & NomMateriau(Att09.WLD_numat_ini))
        Else
            Call PrintLine(nf, "  SOUDURE " & Att09.WLD_a_ini)
        End If

        Call PrintLine(nf, "FIN")

        '=========
        ' BOULON
        '=========
        Call PrintLine(nf, "BOU")
        Call PrintLine(nf, "  FIC  " & Att09.BouFic)
        Call PrintLine(nf, "  CLS  " & Att09.BouClasse.ClasBou)
        Call PrintLine(nf, "  DIA  " & Att09.BouDia.diabou)
        Call PrintLine(nf, "  JEU  " & Att09.BouJeu)
        Call PrintLine(nf, "  DTUB " & Att09.BOU_e1_ini)

        ' BOULON (CIRCULAIRE)
        If Att09.sec.pro.typ = METAL.e_SectionForm.O Then
            ' As with TOURNE, the Boolean pair flag is written as -1 or 0.
            Call PrintLine(nf, "  C.PAIR " & CShort(Att09.BrdC_NbBou_Pair))
            Call PrintLine(nf, "  C.NBOU " & Att09.BrdC_Bou_NbIni)

        Else

            ' BOULON (RECTANGULAIRE)
            Call PrintLine(nf, "  R.POS  " & Att09.BrdR_Bou_PosIni & " " & Att09.BrdR_Bou_dist_ini)

            Call PrintLine(nf, "  R.NBOU " & Att09.BrdR_Bou_NbIni)

        End If
        Call PrintLine(nf, "FIN")

        '---------------------------------
        'File for CodeBloc (UTI) Avec le BLF
        '---------------------------------
        If fUTI Then
            ' These blocks go after the BOU section's FIN and before the result lists, and only
            ' for a linked save.
            Call CBU_Module.CBU_PrintFile(nf, True)
            Call CmbAuto_Module.CmbAuto_PrintFile(nf)
        End If

        '===========
        ' RESULTATS
        '===========
        If Not fBLK Then
            ' Each list is rebuilt from Att09 just before it is written, so the saved lists match
            ' the current data.
            Call A09_Métré_LstBou()
            Call ATT_Métré_LstBou_SaveBLF(nf)

            Call A09_Métré_LstSec()
            Call ATT_Métré_LstSec_SaveBLF(nf)

        End If
        Call FileClose(nf)

        ' The variable no longer holds an attachment value at this point; here it only carries the
        ' message number passed to affmsg.
        iefficace = -17 'Affichage associé au fichier sauvegardé
        Call affmsg(iefficace, fx, "", "", "")

        If fUTI Then
            ' OnSaveBLF is called only after FileClose, so it sees the finished file.
            Call OnSaveBLF(fx)
        End If

    End Sub

    ''' <summary>
    ''' Opens its own file number in Output mode, so any earlier file at path f is overwritten. It
    ''' writes the common options and then three joint-specific lines whose Booleans appear as -1 or
    ''' 0. It also records f in OptAff_FileName.
    ''' </summary>
    Public Sub BL09_OPTGRA_save(ByRef f As String)

        Dim nf As Short

        nf = CShort(FreeFile())

        FileOpen(nf, f, OpenMode.Output)

        Call PrintLine(nf, "")
        Call PrintLine(nf, "REM Options d'affichage ")
        Call PrintLine(nf, "REM Attaches de tubes par bride")
        Call PrintLine(nf, "")

        ' "BL" & 9 concatenates to BL9, so the prefix passed is "   BL9  ".
        Call BL_GRAPH.OPTGRA_Save_Cmn(nf, COMMUN.e_JType.TubeBride, "   BL" & 9 & "  ")

        Call PrintLine(nf, "ELEV MSK " & CShort(A09_Elev_mskPLAg) & " " & CShort(A09_Elev_mskPLAd))
        Call PrintLine(nf, "ELEV BOU " & CShort(A09_ElevBou_axes) & " " & CShort(A09_ElevBou_trous))
        Call PrintLine(nf, "PLAT MSK " & CShort(A09_VueBRD_MasquerTUBE))

        OptAff_FileName = f
        FileClose(nf)

    End Sub


    ''' <summary>
    ''' Returns silently when the link file does not exist. Otherwise it recalculates and rebuilds
    ''' the bolt and section lists. It deletes every attachment's old ???_ATT blocks before the file
    ''' is opened, then appends one DON_ATT block per attachment.
    ''' </summary>
    Public Sub BL09_SaveUTI()

        Dim iatt As Short
        Dim iell As Short

        'Verif que la liaison est active
        If FichierExiste(ficlia, False) = False Then Exit Sub

        Call BL09_calcul()

        Call A09_Métré_LstBou()
        Call A09_Métré_LstSec()

        'Suppression des lignes précédentes
        For iatt = 1 To BOLERO1.nbAtt
            ' Deletion is done in its own loop before FileOpen, so the file is not open in Append
            ' mode while blocks are removed.
            DelBlocUTI(ficlia, "???_ATT", BOLERO1.ATT_info(iatt).att_num)
        Next iatt

        ' The file number is kept in a shared field because BL09_SaveUTI_aff, called inside the
        ' loop, writes to the same open file.
        savUTI_nufic = CShort(FreeFile())
        FileOpen(savUTI_nufic, ficlia, OpenMode.Append)

        savUTI_NbColN = 5

        For iell = 1 To BOLERO1.nbAtt

            ' iell only indexes ATT_info; iatt becomes the attachment number used in the block
            ' headers and result lines.
            iatt = BOLERO1.ATT_info(iell).att_num

            'Att Entete des numéros de lignes
            savUTI_NbColN = 5
            ' The 6 agrees with the six savUTI_WLin lines written below for either shape: BRD_E,
            ' BRD, BOU.x, BOU, BOU_DIA and SOUD.
            Call DecBlocUTI(savUTI_nufic, "DON_ATT", 6, savUTI_NbColN, 2, _
                            iatt)
            ' The line counter restarts at 0 after each header, so numbering is per block.
            savUTI_nulin = 0

            '-------------------
            '      BRIDE
            '-------------------

            Call BL_Liaison_UTI.savUTI_WLin("BRD_E", "", Att09.BRD_e_ini, Att09.BRD_e, Att09.BRD_numat_ini, Att09.BRD_numat)

            ' As in BL09_Save, form O gives the circular lines and any other form the rectangular
            ' ones. Each line pairs an initial (_ini) value with its computed counterpart.
            If Att09.sec.pro.typ = METAL.e_SectionForm.O Then
                'bride circulaire
                Call BL_Liaison_UTI.savUTI_WLin("BRD.C", "", Att09.BrdC_Dia_ini, Att09.BrdC_Dia)
                Call BL_Liaison_UTI.savUTI_WLin("BOU.C", "", CShort(Att09.BrdC_NbBou_Pair), Att09.BrdC_Bou_NbIni, Att09.BrdC_Bou_Nb)

            Else
                'bride rectangulaire
                Call BL_Liaison_UTI.savUTI_WLin("BRD.R", "", Att09.BrdR_B_ini, Att09.BrdR_B, Att09.BrdR_H_ini, Att09.BrdR_H)
                Call BL_Liaison_UTI.savUTI_WLin("BOU.R", "", Att09.BrdR_Bou_PosIni, Att09.BrdR_Bou_Pos, Att09.BrdR_Bou_NbIni, Att09.BrdR_Bou_Nb, Att09.BrdR_Bou_dist_ini)
            End If

            '-------------------
            '      BOULON
            '-------------------
            Call BL_Liaison_UTI.savUTI_WLin("BOU", Att09.BouFic, Att09.BouClasse.ClasBou, Att09.BouClasse.sig, Att09.BouJeu, Att09.BOU_e1_ini, Att09.BOU_e1)
            Call BL_Liaison_UTI.savUTI_WLin("BOU_DIA", "", Att09.BouDia.diabou, Att09.BouDia.DiaCle, Att09.BouDia.DiaRond, Att09.BouDia.DiaTrou, Att09.BouDia.EpRond, Att09.BouDia.Hcle, Att09.BouDia.surf)

            '-------------------
            '      SOUDURE
            '-------------------
            Call BL_Liaison_UTI.savUTI_WLin("SOUD", "", Att09.WLD_a_ini, Att09.WLD_a, Att09.WLD_numat_ini, Att09.WLD_numat, Att09.WLD_fy, Att09.WLD_txtrv)

            '-------------------
            '      RESULTAT
            '-------------------

            Call BL_Liaison_UTI.savUTIRES(COMMUN.e_JType.TubeBride, iatt, Att09.txtrv, Att09.nberr = 0, Att09.nberr)

            Call ATT_Métré_LstBou_SaveUTI(iatt)
            Call ATT_Métré_LstSec_SaveUTI(iatt)

            'Affichage
            If OptAffAtt(9).AutoSave Then
                BL09_SaveUTI_aff(iatt)
            End If

        Next


        FileClose(savUTI_nufic)

    End Sub

    ''' <summary>
    ''' Must run only while BL09_SaveUTI has savUTI_nufic open, since it writes an AFF_ATT block
    ''' there. It sets savUTI_NbColN to 10, which is why the caller resets that field for each
    ''' attachment.
    ''' </summary>
    Private Sub BL09_SaveUTI_aff(ByRef attNUM As Short)

        Dim qnulin As Short

        qnulin = 26    '== NBRE DE PARAMETRES
        savUTI_NbColN = 10  '== Nombre de colonnes 

        Call DecBlocUTI(savUTI_nufic, "AFF_ATT", qnulin, savUTI_NbColN, 2, _
                        attNUM)
        savUTI_nulin = 0

        Call BL_Liaison_UTI.savUTI_WLin("VUE_PLA_MSK", "", CShort(A09_VueBRD_MasquerTUBE))
        Call BL_Liaison_UTI.savUTI_WLin("VUE_ELEV_MSK", "", CShort(A09_Elev_mskPLAg), CShort(A09_Elev_mskPLAd))
        Call BL_Liaison_UTI.savUTI_WLin("VUE_ELEV_BOU", "", CShort(A09_ElevBou_axes), CShort(A09_ElevBou_trous))

        Call OptAffAtt_SaveUTI()

    End Sub

#End Region

#Region "INIT"

    Public Sub BL09_Data_Def()

        Dim ichaine As String
        Dim value As String = ""
        Dim bIniFileExists As Boolean = False

        Etude = ""
        TitreStructure = ""
        TitreAttache = ""

        ' Att09 is rebuilt first, so any field not set below keeps the value given by New
        ' t09_att(0).
        Att09 = New t09_att(0)

        'Flag calculé
        Att09.cal = False

        'Nombre de barres
        ATT_nbbar = 1

        'Flags
        Att09.pb_collision = False
        Att09.pb_pince = False

        'Rev non calculé
        Att09.TUB_nurev = 0

        'Données
        Att09.tourne = False 'Sections tubulaire

        'Définition des données par défaut

        ichaine = "BL09_BOU"
        ' xac(1) and xas(2) are read right after this call on the BL09_BOU key (default ORDINAIR
        ' 8.8), so the bolt file and class assignments must follow it.
        Call DecompCfgStr(ichaine, "ORDINAIR 8.8", bIniFileExists, value)

        'Boulon    
        Att09.BouFic = xac(1)
        Att09.BouClasse.ClasBou = xas(2)
        Call profcar_metre("TCARC", 1004, Att09.sec.nuprf, Att09.sec.car, Att09.sec.pro, 0)


        'Materiaux
        Att09.TUB_numat = nuMatAcier
        Att09.BRD_numat_ini = numat_S235

        Att09.BouDia.diabou = 14  'Val defaut
        Att09.BouJeu = -2147484.0F
        Att09.BrdR_Bou_dist_ini = -3 'Idem que colonne de Bolero 7
        Att09.WLD_a_ini = -0.7F 'Idem que sections en acier Bolero 1
        Att09.WLD_numat_ini = 0 'Pas de saisie

        'Initialisation des méthodes de calcul
        Att09.TUB_txtrv = 0
        Att09.TUB_colli = False
        Att09.BRD_txtrv = 0
        Att09.Bou_Sigma = 0
        Att09.WLD_sigma = 0
        Att09.WLD_txtrv = 0
        Att09.nr = 0

    End Sub

    ''' <summary>
    ''' Largest flange dimension: the diameter for form O, otherwise the larger of B and H (B = 200,
    ''' H = 300 gives 300). It reads computed values, not the _ini ones, so it is meaningful only
    ''' after BL09_calcul.
    ''' </summary>
    Private Function DimMaxBRD() As Single

        If Att09.sec.pro.typ = METAL.e_SectionForm.O Then
            DimMaxBRD = Att09.BrdC_Dia
        Else
            DimMaxBRD = maxi(Att09.BrdR_B, Att09.BrdR_H)
        End If

    End Function

    ''' <summary>
    ''' Largest tube dimension by form: h for O, max(h, tw) for R, max(h, b) for K. Any other form
    ''' matches no case and returns 0, the default of a Single function.
    ''' </summary>
    Private Function DimMaxTUB() As Single

        Select Case Att09.sec.pro.typ
            Case METAL.e_SectionForm.O
                DimMaxTUB = Att09.sec.pro.h
            Case METAL.e_SectionForm.R
                DimMaxTUB = maxi(Att09.sec.pro.h, Att09.sec.pro.tw)

            Case METAL.e_SectionForm.K
                DimMaxTUB = maxi(Att09.sec.pro.h, Att09.sec.pro.b)
        End Select

    End Function


    ''' <summary>
    ''' Fills OA from the type-9 display options, then turns the lead lengths into drawing lengths.
    ''' A stored 0 becomes 0.5, a negative value is a multiple of the tube's largest dimension, and
    ''' a positive value is kept. For example, -2 with DimMaxTU = 100 gives 200.
    ''' </summary>
    Private Sub ini_OA()

        Dim DimMaxTU As Single

        Call BL_ini_OA(COMMUN.e_JType.TubeBride)

        OA = OptAffAtt(9)

        DimMaxTU = DimMaxTUB()

        'Correction des valeurs nulles
        With OA

            ' Starting again from the INI value on every call keeps repeated calls from scaling an
            ' already converted length.
            .BarP_amorce = .BarP_amorceINI

            Select Case .BarP_amorce
                Case 0 : .BarP_amorce = 0.5
                Case Is < 0 : .BarP_amorce = -.BarP_amorce * DimMaxTU
            End Select

            .BarS_amorce = .BarS_amorceINI

            Select Case .BarS_amorce
                Case 0 : .BarS_amorce = 0.5
                Case Is < 0 : .BarS_amorce = -.BarS_amorce * DimMaxTU
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Sets the elevation view extents around the origin. Horizontally each side is the flange
    ''' thickness plus the lead, unless that bar is masked (ep 20, lead 50 gives 70; masked gives
    ''' 20). Vertically each side is half the flange's largest dimension. For a face drawing, the
    ''' plan view is then placed beside the elevation.
    ''' </summary>
    Private Sub BL09_Init_graph()

        Dim DimMaxBR As Single
        Dim DimMaxTU As Single
        Dim ep As Single

        ' ini_OA must run first, because the extents below read OA.
        Call ini_OA()

        DimMaxTU = DimMaxTUB()
        DimMaxBR = DimMaxBRD()
        ep = Att09.BRD_e

        'Cote en haut à gauche
        VueElev.X = 0
        VueElev.Y = 0

        VueElev.dxg = ep + IIf(OA.Elev_mskBAR_P, 0, OA.BarP_amorce)
        VueElev.DxD = ep + IIf(OA.Elev_mskBAR_S, 0, OA.BarS_amorce)
        VueElev.DySup = DimMaxBR / 2
        VueElev.DyInf = VueElev.DySup

        Select Case OA.ModeDessin

            Case CONSTANT.e_DessPers.de_face 'existe
                VuePers = False
                Call MiseEnPage_MargeDEF(COMMUN.e_JType.TubeBride)

                'VueCote
                VueCote.dxg = DimMaxBR / 2
                ' The plan view gets the same half-size DimMaxBR / 2 on all four sides.
                VueCote.DxD = VueCote.dxg
                VueCote.DyInf = VueCote.dxg
                VueCote.DySup = VueCote.DyInf

                'Positionnement de la vue de Cote
                Select Case OA.VPLA_Pos

                    Case CONSTANT.e_PosPlan.en_haut
                        ' The plan centre is offset by both half-heights plus the gap. For
                        ' example, DySup 150, VPLA_Dis 50 and DyInf 150 give Y = 350.
                        VueCote.Y = VueElev.Y + VueElev.DySup + OA.VPLA_Dis + VueCote.DyInf
                        VueCote.X = VueElev.X

                    Case CONSTANT.e_PosPlan.en_bas
                        VueCote.Y = VueElev.Y - VueElev.DyInf - OA.VPLA_Dis - VueCote.DySup
                        VueCote.X = VueElev.X


                    Case CONSTANT.e_PosPlan.a_droite

                        VueCote.Y = VueElev.Y
                        VueCote.X = VueElev.X + VueElev.DxD + OA.VPLA_Dis + VueCote.dxg

                    Case CONSTANT.e_PosPlan.a_gauche

                        VueCote.Y = VueElev.Y
                        VueCote.X = VueElev.X - VueElev.dxg - OA.VPLA_Dis - VueCote.DxD

                End Select


            Case CONSTANT.e_DessPers.perspective
                'VueIsom
                VuePers = True
                Call G3D_InitCoefView()

        End Select

    End Sub

#End Region


#Region "GRAPH"


    ''' <summary>
    ''' Recalculates the joint, opens the graphic device, clears the screen when drawing to it, and
    ''' lays out the views. It then draws the title or template and the error list, sets the zoom,
    ''' draws the views for the current mode, and closes output for any non-screen device.
    ''' </summary>
    Public Sub BL09_graph(ByRef qtyp As GRAPH.e_Periph_graph, _
                          Optional ByRef qfic As String = "")

        Dim ep As Single
        Dim cercla As Boolean
        Dim affCota As Boolean

        Dim rbou As Single
        Dim tbr As GRAPH.t_trait
        Dim tsec As GRAPH.t_trait

        Dim DoEcr As Single
        Dim Dbrdc As Single
        Dim ToleBRD As Single
        Dim tt As METAL.Tprof
        Dim tBRD As METAL.Tprof
        Dim tTUB As METAL.Tprof
        Dim cPOU As GRAPH.t_DétailContour
        Dim cTRO As GRAPH.t_contour
        Dim Txt_cPOU As GRAPH.t_trait

        Dim ContourTU As GRAPH.t_contour
        Dim ContourBR As GRAPH.t_contour
        Dim cTUB As GRAPH.t_contour
        Dim PenTU As GRAPH.t_trait
        Dim dcTU As Single
        Dim dyTu As Single
        Dim dxTu As Single
        Dim ep_sup As Single
        Dim ep_inf As Single

        cPOU = New GRAPH.t_DétailContour(0)
        cTUB = New GRAPH.t_contour(0)
        ContourTU = New GRAPH.t_contour(0)
        cTRO = New GRAPH.t_contour(0)
        tBRD = Nothing
        ContourBR = New GRAPH.t_contour(0)

        ToleBRD = 0.05
        Call BL09_calcul()

        'Activation du mode sans zoom auto si la variable NoZoomAuto est True
        G_Gzon = False

        Call GRAPH.Ginit(qtyp, qfic)

        'EFFACEMENT ECRAN
        If qtyp = GRAPH.e_Periph_graph.ecran Then
            Call Gclear()
        End If

        'Mention EDUCATIONAL si nécessaire
        Call LicenseEDU_GraphicMSG()

        Call BL09_Init_graph()

        Call GRAPH.Gdegre()

        affCota = CMN_PTQ_ATT.OptAffAtt(9).AffCota

        tt = Nothing

        ep = Att09.BRD_e
        rbou = Att09.BouDia.DiaTrou / 2

        'Bulb
        Txt_cPOU = BL_GRAPH.BarTrait

        'Trait des profilés
        tsec = BL_GRAPH.SecTrait
        ' A collision or a tube ratio above 1 switches both the bulb and the section outline to
        ' the ruin pen; the flange and bolt pens below follow their own ratios.
        If Att09.TUB_colli Or Att09.TUB_txtrv > 1 Then
            Txt_cPOU = GRAPH.TraitRuin
            tsec = GRAPH.TraitRuin
        End If

        'Trait des brides
        tbr = BL_GRAPH.PlaTrait
        If Att09.BRD_txtrv > 1 Then
            tbr = GRAPH.TraitRuin
        End If

        'Parti masquee
        With COMMUN.PEN_tab(COMMUN.penBOU)
            PenTU.DrawColor = .Color
            PenTU.DrawStyle = .Style
            PenTU.DrawWidth = .Width
        End With

        If Att09.Bou_txtrv > 1 Then
            PenTU = GRAPH.TraitRuin
        End If

        'Dimmesion de la section tubulaire
        Select Case Att09.sec.pro.typ
            Case METAL.e_SectionForm.K
                dxTu = Att09.sec.pro.h
                dyTu = Att09.sec.pro.b
                ep_inf = Att09.sec.pro.tf

            Case METAL.e_SectionForm.O
                dxTu = Att09.sec.pro.h
                dyTu = Att09.sec.pro.h
                ep_inf = Att09.sec.pro.tw
                cercla = True
            Case METAL.e_SectionForm.R
                If Att09.tourne Then
                    dxTu = Att09.sec.pro.tw
                    ep_inf = Att09.sec.pro.h
                    dyTu = Att09.sec.pro.h
                Else
                    dxTu = Att09.sec.pro.h
                    ep_inf = Att09.sec.pro.tw
                    dyTu = Att09.sec.pro.tw
                End If

        End Select

        'CREATION DU CONTOUR <cTRO> DU TROU
        tt.typ = METAL.e_SectionForm.O
        ' The hole contour is a circle of diameter DiaTrou, since rbou is half of it.
        tt.h = 2 * rbou

        cTRO = contour(tt, False, 0)

        'PROFIL DE LA BRIDE
        If cercla Then
            ' A circular flange uses its diameter for both Dbrdc and DoEcr. A rectangular one puts
            ' H in h and B in tw.
            Dbrdc = Att09.BrdC_Dia
            DoEcr = Dbrdc
            tBRD.typ = METAL.e_SectionForm.O
            tBRD.h = Dbrdc
        Else
            Dbrdc = Att09.BrdR_H
            DoEcr = Att09.BrdR_B
            tBRD.typ = METAL.e_SectionForm.R
            tBRD.h = Dbrdc
            tBRD.tw = DoEcr
        End If

        'CREATION DU CONTOUR <cTUB> DU TUBE
        tTUB = Att09.sec.pro
        ' With hidden lines off and ModeDessin 1, the tube is drawn as a solid outline: a round
        ' tube gets wall 0, and a K section is drawn as an R section with tw = b.
        If Not CMN_PTQ_ATT.OptAffAtt(9).Pers_LigneCaché And CMN_PTQ_ATT.OptAffAtt(9).ModeDessin = 1 Then
            With tTUB
                Select Case .typ
                    Case METAL.e_SectionForm.O
                        .tw = 0
                    Case METAL.e_SectionForm.K
                        .typ = METAL.e_SectionForm.R
                        .tw = .b
                End Select
            End With
        End If
        cTUB = GRAPH.contour(tTUB, True, 0)

        'CREATION DU CONTOUR <ContourBR> de la bride
        ContourBR = GRAPH.contour(tBRD, False, 0)

        'Debut tracé Bride et Platine
        G_Gzon = False

        'Titre , bordures et cartouche
        If Math.Abs(CInt(qtyp)) <> 9 Then

            Call MsgAssOK(Math.Round(Att09.txtrv * 100), Att09.nberr = 0, "")

            Select Case template.Aff_Tpl(CInt(template.nutpl))
                Case 2
                    Call TPL_draw(qtyp)
                Case 1
                    Call MLcartouche(qtyp)
                Case 0
                    Call Aff_Titre_Graphique(qtyp)
            End Select

            ' The error list is placed at the top left of point (0, 90), and only when the
            ' template mode is not 2, the option asks for it and errors exist.
            If (template.Aff_Tpl(CInt(template.nutpl)) <> 2) And _
                CMN_PTQ_ATT.OptAffAtt(9).Aff_NbErr > 0 And Att09.nberr > 0 Then
                Call Gpoint(0, 90)
                Call glorg(CONSTANT.e_lorg.sup_gauche)
                Call Gtrait(GRAPH.TPLtxt)
                Call Gcsize(3.0!, 0.6)
                Call BL09_Graph_LstErr()
            End If
        End If

        ' Limits are recomputed unless NoZoomAuto is set; Gshow is always called with whatever
        ' limits are current.
        If Not NoZoomAuto Then
            Call BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        End If
        Call GRAPH.Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)

        Call CMN_PTQ_ATT.GCsizeTXT(0)

        'Vues d'aspects
        Select Case OA.ModeDessin
            Case CONSTANT.e_DessPers.de_face

                'Elevation (de la tube)
                Call VueElev_gosub(rbou, dxTu, ep_inf, _
                                   cercla, PenTU, Dbrdc, ep, _
                                   tbr)

                'Plan
                If OA.VPLA_Pos <> CONSTANT.e_PosPlan.aucun Then

                    Call VueCoté(ep_sup, Dbrdc, tsec, cTUB, ContourBR, tbr, cercla, _
                                 dyTu, rbou, affCota, dxTu, dcTU, ToleBRD, DoEcr, PenTU)

                End If

            Case CONSTANT.e_DessPers.perspective

                Call Persp(dyTu, dxTu, cercla, Txt_cPOU, cPOU, cTUB, PenTU, _
                           cTRO, ep, ContourBR, tbr, ContourTU)

        End Select

        'CLOTURE si export
        If qtyp <> GRAPH.e_Periph_graph.ecran Then
            ' galpha ends the drawing only for export devices, so the screen stays in graphic
            ' mode.
            Call galpha()
        End If

    End Sub

#End Region

End Module
