' Saves and reloads the tube-gusset joint held in att10 as a keyword text file, and writes its
' block of the link file. BL10_Save writes the GEN, PRIM and DIAG_n blocks, each closed by FIN,
' using savDIAG for each diagonal. BL10_Load reads the file line by line through LectDecode and
' switches on the first token. It hands each block to LectGEN_gosub, LecPrim_sub or LecDiag_sub,
' which read lines up to their own FIN. The writer and the readers share the keyword spellings and
' token positions, so a key changed on one side must change on the other. Forces travel through
' ATT_info(1).eff rather than att10.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports IxveLin.COMMUN
Partial Module BL10_Module_AttTUBE_Gousset


    '====================================================================================
    Public Sub savDIAG(ByRef nudiag As Short, ByRef blf As Boolean, ByRef nusav As Short)
        ' Integer copy of the diagonal number, used as the index into att10.diag for every line
        ' below.
        Dim nu As Integer
        nu = nudiag
        ' When blf is false, only the gusset, bolt and chape lines are written. The angle,
        ' material, section and orientation of the diagonal are left out.
        If blf Then
            PrintLine(nusav, "  ANGLE " & ChgComma(CStr(att10.diag(nu).angle), "", "", "", "", "", ""))
            PrintLine(nusav, "  MAT " & NomMateriau(att10.diag(nu).numat))
            ' DIAG1 is never written for the first diagonal, so its CopieDiag1 keeps whatever
            ' value it already had on reload.
            If nudiag > 1 Then
                PrintLine(nusav, "  DIAG1  " & CShort(att10.diag(nu).CopieDiag1))
            End If
            SaveSec(nusav, "SECTION", att10.diag(nu).sec_ini, False)
            ' Booleans are written with CShort, so True becomes -1. LecDiag_sub tests xai(2) <> 0,
            ' which turns -1 back into True and 0 into False.
            PrintLine(nusav, "  TOURNE " & CShort(att10.diag(nu).tourne))
        End If
        PrintLine(nusav)
        ' LecDiag_sub still reads GOU0.DEBORD into gchp.debord, so the line must stay for the
        ' round trip.
        PrintLine(nusav, "  GOU0.DEBORD " & ChgComma(CStr(att10.diag(nu).gchp.debord), "", "", "", "", "", ""))
        PrintLine(nusav)
        ' The _ini fields are saved, not the computed ones, so the calculation is rebuilt from the
        ' user inputs after loading.
        PrintLine(nusav, "  GOU.E    " & ChgComma(CStr(att10.diag(nu).gchp.Gou_E_ini), "", "", "", "", "", ""))
        PrintLine(nusav, "  GOU.B    " & ChgComma(CStr(att10.diag(nu).gchp.Gou_B_ini), "", "", "", "", "", ""))
        PrintLine(nusav, "  GOU.H    " & ChgComma(CStr(att10.diag(nu).gchp.Gou_H_ini), "", "", "", "", "", ""))
        PrintLine(nusav, "  GOU.CHAN " & ChgComma(CStr(att10.diag(nu).gchp.Gou_Coin), "", "", "", "", "", ""))
        PrintLine(nusav, "  GOU.N    " & CInt(att10.diag(nu).gchp.Gou_Nb))
        PrintLine(nusav, "  GOU.POS  " & CInt(att10.diag(nu).gchp.Gou_Pos))
        ' Material 0 is written as the literal =SEC, which LecDiag_sub maps back to 0. Any other
        ' number is written by name through NomMateriau and turned back into a number by NuMaterio
        ' on load.
        If att10.diag(nu).gchp.GOU_numat = 0 Then
            PrintLine(nusav, "  GOU.MAT  =SEC")
        Else
            PrintLine(nusav, "  GOU.MAT  " & NomMateriau(att10.diag(nu).gchp.GOU_numat))
        End If
        PrintLine(nusav, "  GOU.W    " & ChgComma(CStr(att10.diag(nu).gchp.Gou_Asoud_ini), "", "", "", "", "", ""))
        PrintLine(nusav, "  GOU.JEU  " & ChgComma(CStr(att10.diag(nu).gchp.jeu_prim), "", "", "", "", "", ""))
        PrintLine(nusav, "  GOU.PEN  " & CShort(att10.diag(nu).gchp.Gou_Pen))
        PrintLine(nusav, "  GOU.LPEN " & ChgComma(CStr(att10.diag(nu).gchp.Pen_L_ini), "", "", "", "", "", ""))
        PrintLine(nusav)
        ' Counts and the bolt diameter go through CInt and are read back with xai. Lengths go
        ' through ChgComma and are read back with xas.
        PrintLine(nusav, "  BOU.DIA " & CInt(att10.diag(nu).gchp.BouDiaIni))
        PrintLine(nusav, "  BOU.NX  " & CInt(att10.diag(nu).gchp.Bou_NX))
        PrintLine(nusav, "  BOU.EX  " & ChgComma(CStr(att10.diag(nu).gchp.Bou_dx_ini), "", "", "", "", "", ""))
        PrintLine(nusav, "  BOU.PX1 " & ChgComma(CStr(att10.diag(nu).gchp.Bou_Pince1_ini), "", "", "", "", "", ""))
        PrintLine(nusav, "  BOU.PX2 " & ChgComma(CStr(att10.diag(nu).gchp.Bou_Pince2_ini), "", "", "", "", "", ""))
        PrintLine(nusav, "  BOU.NY  " & CInt(att10.diag(nu).gchp.Bou_NY))
        PrintLine(nusav, "  BOU.EY  " & ChgComma(CStr(att10.diag(nu).gchp.Bou_dy_ini), "", "", "", "", "", ""))
        PrintLine(nusav)
        PrintLine(nusav, "  CHP.W    " & ChgComma(CStr(att10.diag(nu).gchp.Chp_Asoud_ini), "", "", "", "", "", ""))
        PrintLine(nusav, "  CHP.E    " & ChgComma(CStr(att10.diag(nu).gchp.Chp_E_ini), "", "", "", "", "", ""))
        PrintLine(nusav, "  CHP.B    " & ChgComma(CStr(att10.diag(nu).gchp.Chp_B_ini), "", "", "", "", "", ""))
        PrintLine(nusav, "  CHP.H    " & ChgComma(CStr(att10.diag(nu).gchp.Chp_H_ini), "", "", "", "", "", ""))
        PrintLine(nusav, "  CHP.JEU  " & ChgComma(CStr(att10.diag(nu).gchp.Jeu_Chape), "", "", "", "", "", ""))
    End Sub


    '====================================================================================
    ''' <summary>
    ''' Writes the joint to fx in the blocks BL10_Load reads: GEN (LectGEN_gosub keys after the
    ''' common ones), PRIM (LecPrim_sub), one DIAG_n per diagonal (savDIAG, then the forces of
    ''' each load case as EFF lines), then the combinations. Results and quantities are left out
    ''' of a file saved in the standards folder, as in the other joint types.
    ''' </summary>
    Public Sub BL10_Save(ByRef fx As String)
        Dim blf As Boolean
        Dim inSTD As Boolean
        Dim nf As Short
        Dim nudiag As Short
        Dim nocas As Short

        ' ATT_Save_Deb is relied on to set nf, blf and inSTD. Every later write and test in this
        ' routine depends on them.
        BOLERO1.ATT_Save_Deb(fx, e_JType.TubeGusset, blf, nf, inSTD, False)
        ' The five options are written in a fixed order. LectGEN_gosub reads them back by position
        ' from xai(2) to xai(6), so the order must not change.
        PrintLine(nf, "  OPT_CAL " & CShort(att10.DeformationGenante) & " " & CShort(att10.SBAR_NoVerif) & " " & CShort(att10.PGOU_NoVerifPince) & " " & CShort(att10.FiletageNoCis) & " " & CShort(att10.NoVerif_EpChp))
        PrintLine(nf, "  BOU.CLS " & ChgComma(CStr(att10.BouClasse.ClasBou)))
        ' The same count bounds the DIAG_n loop below. On load it is restored only when NoLoad_All
        ' is false.
        PrintLine(nf, "  NBR_DIAG " & att10.nbre_diag)
        ' Q_SOUD is written only for a positive material number. When the key is absent,
        ' LectGEN_gosub leaves WLD_numat as it was.
        If att10.WLD_numat > 0 Then PrintLine(nf, "  Q_SOUD " & NomMateriau(att10.WLD_numat))
        If Not inSTD Then
            PrintLine(nf, "")
            BL_Save_taux(nf, att10.txtrv, "")
            PrintLine(nf, "   'NBERR " & att10.nberr)
            If blf And att10.nberr > 0 Then BL_SavBlkERR(nf, att10.nberr, att10.lsterr)
        End If
        ' FIN is what makes LectGEN_gosub leave its loop. Without it, the PRIM lines would be read
        ' as general keys.
        PrintLine(nf, "FIN")

        PrintLine(nf)
        PrintLine(nf, "PRIM")
        If blf Then
            PrintLine(nf, "  MAT    " & NomMateriau(att10.P_numat))
            PrintLine(nf, "  ANGLE  " & ChgComma(CStr(att10.prim_angle)))
            SaveSec(nf, "SECTION", att10.sec_ini, False)
            PrintLine(nf, "  TOURNE " & CShort(att10.prim_tourne))
        End If
        PrintLine(nf, "  GOU.E   " & ChgComma(CStr(att10.GOU_e)))
        ' Unlike the diagonals, the primary gusset material is saved as a raw number. LecPrim_sub
        ' reads it back with xai(2).
        PrintLine(nf, "  GOU.MAT " & att10.PGOU_numat_ini)
        PrintLine(nf, "  GOUSSET_AV " & ChgComma(CStr(att10.PGOU_dx_avant)))
        PrintLine(nf, "  GOUSSET_AR " & ChgComma(CStr(att10.PGOU_dx_arriere)))
        ' Two integers on one line, which LecPrim_sub reads as xai(2) and xai(3).
        PrintLine(nf, "  GOUSSET_FORME " & att10.PGOU_PostTrait & " " & att10.PGOU_PostTrait_LstBord)
        ' WELD_Save writes the GOU.W data that LecPrim_sub hands to WELD_load.
        WELD_Save(nf, "GOU.W", att10.PWLD)
        PrintLine(nf, "FIN")

        For nudiag = 1 To att10.nbre_diag
            PrintLine(nf)
            ' BL10_Load recognises the names DIAG_1 to DIAG_3 and takes the last character as the
            ' diagonal number. For example, DIAG_2 fills att10.diag(2).
            PrintLine(nf, "DIAG_" & CStr(nudiag))
            savDIAG(nudiag, blf, nf)
            If blf Then
                ' LecDiag_sub reads the forces into the first joint; a case left out reads as zero.
                For nocas = 1 To nbcas
                    If ATT_info(1).eff(nudiag, nocas, 1) <> 0 Then
                        PrintLine(nf, "  EFF " & CStr(nocas) & " " & ChgComma(CStr(ATT_info(1).eff(nudiag, nocas, 1))))
                    End If
                Next
            End If
            PrintLine(nf, "FIN")
        Next

        If blf Then
            ' These blocks are read back in BL10_Load by CBU_InputFile and CmbAuto_InputFile.
            CBU_PrintFile(nf, True)
            CmbAuto_PrintFile(nf)
        End If

        If Not inSTD Then
            ' Each list is rebuilt just before its save call, so the quantities written match the
            ' current data.
            A10_Métré_LstBou()
            ATT_Métré_LstBou_SaveBLF(nf)
            A10_Métré_LstSec()
            ATT_Métré_LstSec_SaveBLF(nf)
        End If
        ' The file is closed before the message and before OnSaveBLF, so both see a complete file.
        FileClose(nf)
        affmsg(-17, fx, "", "", "")
        If blf Then OnSaveBLF(fx)
    End Sub

    ''' <summary>
    ''' Writes the joint's block of the link file (ficlia) for each joint of the list, as
    ''' BL09_SaveUTI does: main plate, each diagonal's plate and bolts, bolt grade, weld, result and
    ''' quantities, then the display options when they are saved with the link.
    ''' </summary>
    Public Sub BL10_SaveUTI()
        Dim iatt As Short
        Dim iell As Short
        Dim diag As Short

        ' Without an existing link file, nothing is written.
        If FichierExiste(ficlia, False) = False Then Exit Sub

        ' The joint is recalculated and the quantity lists are rebuilt first, so the results
        ' written below are current.
        BL10_calcul(Nothing)
        A10_Métré_LstBou()
        A10_Métré_LstSec()

        ' Each listed joint's old blocks are deleted before appending. Repeated saves therefore
        ' replace the blocks instead of piling them up.
        For iatt = 1 To BOLERO1.nbAtt
            delBlocUTI(ficlia, "???_ATT", BOLERO1.ATT_info(iatt).att_num)
        Next iatt

        ' The file number, the column count and the line counter savUTI_nulin are module-level
        ' values. The DecBlocUTI and savUTI_WLin calls below work on them.
        savUTI_nufic = FreeFile()
        FileOpen(savUTI_nufic, ficlia, OpenMode.Append)
        savUTI_NbColN = 10

        ' Every joint in the list receives the same att10 values. Only the joint number in the
        ' block headers differs.
        For iell = 1 To BOLERO1.nbAtt
            iatt = BOLERO1.ATT_info(iell).att_num

            ' The line count matches the writes that follow: one GOU line, one line per diagonal,
            ' then BOU and SOUD. With 2 diagonals, that is 3 + 2 = 5 lines.
            DecBlocUTI(savUTI_nufic, "DON_ATT", 3 + att10.nbre_diag, savUTI_NbColN, 2, iatt)
            ' The line counter restarts at 0 after each block header.
            savUTI_nulin = 0

            BL_Liaison_UTI.savUTI_WLin("GOU", "", att10.GOU_e, att10.GOU_B, att10.GOU_H, att10.PGOU_numat_ini, att10.PGOU_numat, att10.PGOU_txtrv)
            For diag = 1 To att10.nbre_diag
                With att10.diag(diag).gchp
                    ' Unlike the BLF file, this line carries the computed gusset, bolt, chape and
                    ' length values rather than the _ini inputs.
                    BL_Liaison_UTI.savUTI_WLin("DIAG" & diag, "", att10.diag(diag).angle, .GOU_e, .GOU_B, .GOU_H, .Bou_NX, .Bou_NY, .BouDia.diabou, .Chp_E, .Pen_L, att10.diag(diag).txtrv)
                End With
            Next
            BL_Liaison_UTI.savUTI_WLin("BOU", att10.BouFic, att10.BouClasse.ClasBou, att10.BouClasse.sig, att10.Bou_MaxTXTRV)
            BL_Liaison_UTI.savUTI_WLin("SOUD", "", att10.PWLD.a_ini, att10.PWLD.a_cal, att10.WLD_numat_ini, att10.WLD_numat)

            BL_Liaison_UTI.savUTIRES(e_JType.TubeGusset, iatt, att10.txtrv, att10.nberr = 0, att10.nberr)
            ATT_Métré_LstBou_SaveUTI(iatt)
            ATT_Métré_LstSec_SaveUTI(iatt)

            If OptAffAtt(e_JType.TubeGusset).AutoSave Then
                ' OptAffAtt_SaveUTI writes 23 lines.
                DecBlocUTI(savUTI_nufic, "AFF_ATT", 23, 10, 2, iatt)
                savUTI_nulin = 0
                BL_Liaison_UTI.OptAffAtt_SaveUTI()
            End If
        Next

        FileClose(savUTI_nufic)
    End Sub

    '====================================================================================
    Public Sub BL10_Load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, _
         Optional ByRef NoLoad_All As Boolean = False, Optional ByRef Merge As Boolean = False)

        'chargement d'un fichier décrivant un attachement

        Dim version As Single
        ' A freshly built record that, when not merging, overwrites att10 after BL10_Init. When
        ' merging, att10 is kept and only the keys found in the file replace its values.
        Dim att10f As New t_att10(0)
        Dim fi As String, ext As String
        Dim nuprim As Short, nudiag As Short, lud As String
        Dim nucas As Short

        Dim lib1 As String = ""
        Dim lib2 As String = ""
        Dim numfic As Short
        Dim Nomfic As String = ""

        fi = ""
        lud = ""
        ext = ""

        If Not FichierExiste(f, True) Then Exit Sub
        If Not Merge Then
            ' The program data is reset first, then BL10_Init, then the copy from att10f. The
            ' blank record is the last one applied.
            init_données_prog(True, False)
            BL10_Init(False)
            att10.setFrom(att10f)
        End If
        ' The joint type is set even when merging, so later steps treat the data as a tube-gusset
        ' joint.
        ATT_typ = e_JType.TubeGusset
        SetCurrentCursor(Cursors.WaitCursor)

        numfic = FreeFile()
        FileOpen(numfic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        ' On any error the cursor is restored and the error is rethrown. Finally closes the file
        ' whether or not reading succeeded.
        Try
        ' The first line carries the file version and the second the joint's title; both must be
        ' read before the keyword loop starts.
        InputLine1(numfic, lib1, lib2, version) 'lecture de la version du fichier
        ' Nomfic holds the title here and is reused later for the companion .BLG10 name.
        Input(numfic, Nomfic)

        If Not Merge Then
            'sauvegarde d'une ligne de commentaire
            TitreAttache = Nomfic
        End If

        Do While Not EOF(numfic)
            LectDecode(numfic, True, False)
            ' Each block routine reads up to its own FIN. This loop therefore only sees block
            ' names, blank lines and unknown keys, and skips the last two.
            Select Case xac(1)
                Case "GEN"
                    'lecture paramètres généraux de l'attachement
                    LectGEN_gosub(NoLoad_All, numfic)
                ' This is a text range test. Right(xac(1), 1) is converted to Short, so DIAG_3
                ' gives 3.
                Case "DIAG_" & 1 To "DIAG_" & 3
                    nudiag = Right(xac(1), 1)
                    ' nucas comes back holding the last case number read. It is not used
                    ' afterwards in this routine.
                    LecDiag_sub(nudiag, numfic, NoLoad_All, nucas)
                Case "PRIM", "MONT", "MONTANT"
                    LecPrim_sub(NoLoad_All, numfic)
                Case "CMB"
                    If Not NoLoad_All Then
                        ' CBU_InputFile may leave a positive count in nuprim. That count is
                        ' reported by message -300 once the loop ends.
                        CBU_InputFile(numfic, nuprim)
                    Else
                        ' With NoLoad_All set, the combination blocks are skipped up to their FIN
                        ' so that the next block starts cleanly.
                        PasserLignes_JusquA(numfic, "FIN")
                    End If
                Case "CBA"
                    If Not NoLoad_All Then
                        CmbAuto_InputFile(numfic)
                    Else
                        PasserLignes_JusquA(numfic, "FIN")
                    End If
                Case ""
                Case Else
            End Select
        Loop

        If nuprim > 0 Then
            affmsg(-300, CStr(nuprim), "", "", "")
        End If
        Catch
            SetCurrentCursor(Cursors.Default)
            Throw
        Finally
            FileClose(numfic)
        End Try


        ' Only a file name ending in .BLF10 becomes the current file fic, is added to the
        ' recent-file list and may pull in a graphics file.
        If Not StrRight(f, ".BLF10", False) Then
        Else
            'le fichier est un BLF10
            fic = f
            DecompNomFic(f, lud, fi, ficref, ext)
            If MnuDer_FicBLF Then
                saveder(f)
                'affiche le nom du dernier fichier sauvegardé en titre
                maincaption(f)
                ' The folder is remembered unless it is on drive A: or B: or lies under the
                ' standards folder.
                If (lud <> "A:") And (lud <> "B:") And Not StrLeft(UCase(f), UCase(dSTANDARD), False) Then
                    'sauve le répertoire utilisé
                    disc = lud & fi
                    savDisc("")
                End If
            End If
            'on teste s'il faut charger le fichier BLG
            If OptAffAtt(10).AutoLoad Then
                ' Five characters are dropped and BLG10 is added. For example, PORT.BLF10 becomes
                ' PORT.BLG10.
                Nomfic = StrDelRight(f, 5) & "BLG10"

                If FichierExiste(Nomfic, False) Then
                    BL10_OPTGRA_Load(Nomfic)
                End If

            End If

        End If
        If Not NoLoad_All Then
            ' The joint is recalculated only after a full load. With NoLoad_All, the previous
            ' results are left as they were.
            BL10_calcul(Nothing)
        End If
        SetCurrentCursor(Cursors.Default)
    End Sub


    Private Sub LectGEN_gosub(ByRef NoLoad_All As Boolean, ByRef nufic As Short)

        Do While Not EOF(nufic)
            'lecture paramètres généraux de l'attachement
            LectDecode(nufic, True, False)
            Select Case xac(1)
                ' Positions 2 to 6 follow the order BL10_Save writes. A nonzero value means True.
                Case "OPT_CAL"
                    '------------------------------
                    'Déformation genante des diagonales :
                    att10.DeformationGenante = (xai(2) <> 0)
                    '------------------------------
                    'Situation bridage des membrures :
                    att10.SBAR_NoVerif = (xai(3) <> 0)
                    '------------------------------
                    'Calcul du diamètre du boulon :
                    att10.PGOU_NoVerifPince = (xai(4) <> 0)
                    '------------------------------
                    'Verif filetage cisaillé
                    att10.FiletageNoCis = (xai(5) <> 0)
                    '------------------------------
                    'Verif Epaisseur tôle douteuse en arrière de chape
                    att10.NoVerif_EpChp = (xai(6) <> 0)

                ' Both spellings of the key are accepted.
                Case "BOU.CLS", "BOU_CLS"
                    att10.BouClasse.ClasBou = xad(2)
                Case "NBR_DIAG"
                    If Not NoLoad_All Then
                        ' With NoLoad_All, the current diagonal count is kept whatever the file
                        ' says.
                        att10.nbre_diag = xai(2)
                    End If
                Case "Q_SOUD" ' Nom plus adapté: WLD_numat -> renommage 0804
                    att10.WLD_numat = NuMaterio(xac(2), False, -2147484)
                    'soudures avec matériaux automatiques ou standards
                Case ""
                Case "FIN"
                    Exit Do
                Case Else
                    ' Any key not handled here goes to BL_LoadGen_Cmn, which works from the line
                    ' LectDecode has just decoded.
                    BL_LoadGen_Cmn(NoLoad_All, e_JType.TubeGusset)
            End Select

        Loop

    End Sub


    Private Sub LecPrim_sub(ByRef NoLoad_All As Boolean, ByRef nufic As Short)

        'MONTANTS
        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "GOU.W"
                    'attachement tube gousset
                    '                caracteristiques des soudures
                    WELD_load(att10.PWLD)

                ' GOUSSET sets the thickness and the material in one line. GOU.E and GOU.MAT set
                ' them separately, and whichever comes later in the file wins.
                Case "GOUSSET"
                    '-----------------------------------------------------
                    'Gousset par défaut -> Gousset primaire (1/0404)
                    '-----------------------------------------------------
                    att10.GOU_e = xad(2)
                    att10.PGOU_numat_ini = xai(3)
                Case "GOU.E"
                    att10.GOU_e = xad(2)
                Case "GOU.MAT"
                    att10.PGOU_numat_ini = xai(2)
                Case "GOUSSET_AV" '0505
                    att10.PGOU_dx_avant = xad(2)
                Case "GOUSSET_AR"
                    att10.PGOU_dx_arriere = xad(2)
                Case "GOUSSET_FORME"
                    att10.PGOU_PostTrait = xai(2)
                    att10.PGOU_PostTrait_LstBord = xai(3)

                    '-----------------------------------------------------
                Case "MAT"
                    ' Material, orientation, angle and section are skipped under NoLoad_All. The
                    ' gusset keys above are always applied.
                    If Not NoLoad_All Then
                        att10.P_numat = NuMaterio(xac(2), False, -2147484)
                    End If
                Case "TOURNE_SEC", "TOURNE"
                    If Not NoLoad_All Then
                        att10.prim_tourne = (xai(2) <> 0)
                    End If
                Case "ANGLE"
                    If Not NoLoad_All Then
                        att10.prim_angle = xas(2)
                    End If
                Case "SECTION"
                    If Not NoLoad_All Then
                        LoadSec_m(att10.sec_ini, "", 0, 2, 1)
                    End If
                Case ""
                Case "FIN"
                    Exit Do
                ' Unknown keys are ignored, so older or newer files still load.
                Case Else
            End Select
        Loop

    End Sub


    Private Sub LecDiag_sub(ByRef nudiag As Short, ByRef nufic As Short, ByRef NoLoad_All As Boolean, ByRef nucas As Short)

        Dim nu As Integer

        nu = nudiag
        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            ' The keys mirror savDIAG. Material, angle, section and orientation respect
            ' NoLoad_All, while the gusset, bolt and chape values are always loaded.
            Select Case xac(1)
                Case "GOU0.DEBORD"
                    ' CONSTANTE LAISSEE POUR COMPATIBILITE AVEC LES VERSIONS D'EXECUTION
                    att10.diag(nu).gchp.debord = xas(2)
                Case "DIAG1"
                    att10.diag(nu).CopieDiag1 = (xai(2) <> 0)
                Case "MAT"
                    If Not NoLoad_All Then
                        att10.diag(nu).numat = NuMaterio(xac(2), False, -2147484)
                    End If
                Case "ANGLE"
                    If Not NoLoad_All Then
                        att10.diag(nu).angle = xas(2)
                    End If
                Case "SECTION"
                    If Not NoLoad_All Then
                        LoadSec_m(att10.diag(nu).sec_ini, "", 0, 2, 1)
                    End If
                Case "TOURNE_SEC", "TOURNE"
                    If Not NoLoad_All Then
                        att10.diag(nu).tourne = (xai(2) <> 0)
                    End If
                Case "GOU.E"
                    att10.diag(nu).gchp.Gou_E_ini = xas(2)
                Case "GOU.B"
                    att10.diag(nu).gchp.Gou_B_ini = xas(2)
                Case "GOU.H"
                    att10.diag(nu).gchp.Gou_H_ini = xas(2)
                Case "GOU.CHAN"
                    att10.diag(nu).gchp.Gou_Coin = xas(2)
                Case "GOU.N"
                    att10.diag(nu).gchp.Gou_Nb = xai(2)
                Case "GOU.POS"
                    att10.diag(nu).gchp.Gou_Pos = xai(2)
                Case "GOU.MAT"
                    ' =SEC is the form savDIAG writes for material 0.
                    If xac(2) = "=SEC" Then
                        att10.diag(nu).gchp.GOU_numat = 0
                    Else
                        att10.diag(nu).gchp.GOU_numat = NuMaterio(xac(2), False, -2147484)
                    End If
                Case "GOU.W"
                    att10.diag(nu).gchp.Gou_Asoud_ini = xas(2)
                Case "GOU.JEU"
                    att10.diag(nu).gchp.jeu_prim = xas(2)
                Case "GOU.PEN"
                    ' Any nonzero value reads as True. savDIAG writes True as -1.
                    att10.diag(nu).gchp.Gou_Pen = (xai(2) <> 0)
                Case "GOU.LPEN"
                    att10.diag(nu).gchp.Pen_L_ini = xas(2)

                Case "BOU.DIA"
                    att10.diag(nu).gchp.BouDiaIni = xai(2)
                Case "BOU.NX"
                    att10.diag(nu).gchp.Bou_NX = xai(2)
                Case "BOU.EX"
                    att10.diag(nu).gchp.Bou_dx_ini = xas(2)
                Case "BOU.PX1"
                    att10.diag(nu).gchp.Bou_Pince1_ini = xas(2)
                Case "BOU.PX2"
                    att10.diag(nu).gchp.Bou_Pince2_ini = xas(2)
                Case "BOU.NY"
                    att10.diag(nu).gchp.Bou_NY = xai(2)
                Case "BOU.EY"
                    att10.diag(nu).gchp.Bou_dy_ini = xas(2)

                Case "CHP.W"
                    att10.diag(nu).gchp.Chp_Asoud_ini = xas(2)
                Case "CHP.E"
                    att10.diag(nu).gchp.Chp_E_ini = xas(2)
                Case "CHP.B"
                    att10.diag(nu).gchp.Chp_B_ini = xas(2)
                Case "CHP.H"
                    att10.diag(nu).gchp.Chp_H_ini = xas(2)
                Case "CHP.JEU"
                    att10.diag(nu).gchp.Jeu_Chape = xas(2)

                Case "GCHP"
                    ' A GCHP line hands the whole gchp record of this diagonal to BL10_Load_Gchp.
                    BL10_Load_Gchp(att10.diag(nu).gchp)

                Case "EFF"
                    If Not NoLoad_All Then
                        'cas d'efforts différents pour chaque cas elementaire de chaque diagonale
                        nucas = xai(2)
                        ' A case number outside 1 to 80 is dropped without notice. An accepted
                        ' force is stored in the first joint's eff, under this diagonal and index
                        ' 1.
                        If nucas > 0 And nucas <= 80 Then
                            ATT_info(1).eff(nudiag, nucas, 1) = xad(3)
                        End If
                    End If
                Case ""
                Case "FIN"
                    ' FIN returns control to the keyword loop in BL10_Load.
                    Exit Do

                Case Else
            End Select

        Loop
    End Sub

End Module
