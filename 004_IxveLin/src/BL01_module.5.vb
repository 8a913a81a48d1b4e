Imports RTFENGINECOMLib
Imports stdole
Imports System.IO.Directory
Imports VB = Microsoft.VisualBasic
'NOTES SUR LES FONCTIONS RELATIVES A L'APPUI SUR PAROI METALLIQUE
'------------------------------------------------------------------
'   l'appui élastique est retenu si: COMMUN.CasAppPla.exist=vrai
'   pour obtenir cette valeur vraie, il faut trois conditions simultanées:
' 1) les propriétés (AS.PLA.E,B,H, Y) doivent etre remplies: ce test est effectué
'       dans "BL_Load_Pla" (propriétés de la paroi)
' 2) les propriétés de l'appui doivent etre remplies: PLA.DEP.TRA.EP et EW
'       ce test est effectué dans "BL_Load_Cas" pour chaque appui
' 3) un jeu de valeurs de "support élastique AS" doit etre associé à chaque appui
'       ce test est effectué dans "BL_Main"


Partial Module BL01_module

    Public acro As Tprof

    Public NuColNat As Short
    Public NuColEff2 As Short
    Public NuColEff1 As Short
    Public NuColEff3 As Short

    '-----------------------------------------------------------------------
    Private Sub BL01_PrnEffIni_Pla(ByRef rtf As GrRtfDocumentEngine, ByRef eff(,) As Double)
        '-----------------------------------------------------------------------
        '   IMPRESSION DES EFFORTS INITIAUX (POUR PLAQUES)
        '-----------------------------------------------------------------------
        'déclaration des variables
        Dim cd As Single 's A09_idcpt(1)
        Dim traduction_type As String 's A09_idcpt(2)
        Dim fx As Single 's A09_idcpt(3)
        Dim fy As Single 's A09_idcpt(4)
        Dim mz As Single 's A09_idcpt(5)
        Dim iCas_Neige As Short 's A09_idcpt(6)
        Dim iCas_Expl As Short 's A09_idcpt(7)
        Dim iCas_Pont As Short 's A09_idcpt(7)
        Dim iCas_rdm As Short 's A09_idcpt(8)
        Dim iCas_Vent As Short
        Dim i As Short

        Dim imag As String
        ' ang is in degrees here. cang is in radians and is the value passed to Format_ROT for the
        ' footnote.
        Dim cang As Single = ang / 180 * Math.PI
        Dim sang As Single = Math.Sin(cang)
        Dim cosang As Single = Math.Cos(cang)
        Dim iCas_Temp As Short
        Dim yZ As Single

        imag = COMMUN.imag(32, False, False)
        iCas_rdm = 0
        iCas_Pont = 0
        iCas_Vent = 0
        i = 1

        ' Always scans exactly 80 case slots, so eff, nat, tcas and ncas must be indexable up to
        ' 80.
        Do While i <= 80
            mz = eff(i, 3)
            yZ = eff(i, 2)
            fy = eff(i, 1)
            ' A line is skipped only when all three values are within 1e-4 and the case is RDM.
            ' Every other case type is printed even when it is all zero.
            If Math.Abs(yZ) <= 0.0001 And Math.Abs(fy) <= 0.0001 And Math.Abs(mz) <= 0.0001 And nat(i) = e_CaseType.RDM Then
                '--- pas de force ni de moment --> pas d'impression
            Else
                If (typ_enc1 = e_typ_enc1.POUPOT And ecretage = True) Then
                    ' Clipping rule: Mz <- (|Mz| - |Ty|*Hpoto/2/cos(ang)) * Sign(Ty). Hpoto is
                    ' divided by 1000 because poto.h is in mm and the lever arm is wanted in
                    ' metres. The sign comes from Ty, not from Mz, so Ty = 0 gives Mz = 0.
                    ' Example: Mz=10, Ty=-20, h=300, ang=0 gives (10 - 20*0.15)*(-1) = -7.
                    mz = (Math.Abs(mz) - Math.Abs(yZ) * poto.h / 2 / 1000 / cosang) * Math.Sign(yZ)
                End If

                ' Rotation by the connection angle, done after clipping so clipping sees the
                ' unrotated Ty. Example: ang=30, eff(i,1)=10, eff(i,2)=0 gives Fx=8.66 and
                ' Fy=5.00.
                fx = fy * cosang - yZ * sang
                cd = fy * sang + yZ * cosang


                Select Case nat(i)
                    Case e_CaseType.RDM
                        iCas_rdm = iCas_rdm + 1
                        traduction_type = "RDM" & Str(iCas_rdm)
                    Case e_CaseType.PERM
                        traduction_type = "CP"
                    Case e_CaseType.SNOW
                        traduction_type = "NEIGE"
                        iCas_Neige = iCas_Neige + 1
                    Case e_CaseType.TEMP
                        traduction_type = "TEMP"
                        iCas_Temp = iCas_Temp + 1
                    Case e_CaseType.ACC
                        traduction_type = "N ACC"
                        iCas_Neige = iCas_Neige + 1
                    Case e_CaseType.WIND
                        iCas_Vent = iCas_Vent + 1
                        traduction_type = "VENT" & Str(iCas_Vent)
                    Case e_CaseType.PR
                        iCas_Pont = iCas_Pont + 1
                        traduction_type = "PONT" & xnupont(iCas_Pont)
                    Case e_CaseType.EX1
                        iCas_Expl = iCas_Expl + 1
                        traduction_type = "EXPL" & CStr(iCas_Expl)
                        ' EX1 advances the shared explosion counter twice, so successive EX1
                        ' labels run 1, 3, 5. EX2 also uses this counter.
                        iCas_Expl = iCas_Expl + 1   'le cas de cpt avait été créé x 2
                    Case e_CaseType.EX2
                        iCas_Expl = iCas_Expl + 1
                        traduction_type = "EXPL" & xnupont(iCas_Expl)
                    Case e_CaseType.ELU
                        traduction_type = "POND"
                    Case Else
                        traduction_type = "????"
                End Select

                ' uRTF selects table output to the RTF document. Otherwise one formatted line is
                ' written to file Nued.
                If uRTF = True Then
                    RTFtab_text(1) = tcas(i)
                    RTFtab_text(2) = ncas(i)
                    ' A column number of 0 or less suppresses that value in the RTF table.
                    If NuColEff1 > 0 Then RTFtab_val(NuColEff1, fx, 0, False, e_ZeroMode.formated)
                    If NuColEff2 > 0 Then RTFtab_val(NuColEff2, cd, 0, False, e_ZeroMode.formated)
                    If NuColEff3 > 0 Then RTFtab_val(NuColEff3, mz, 0, False, e_ZeroMode.formated)
                    RTFtab_text(NuColNat) = traduction_type
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                Else
                    ' Text mode fills the s/v slots 1..6 that the usin(imag) line format consumes.
                    ' The slot order must match that format.
                    s(1) = tcas(i)
                    s(2) = ncas(i)
                    v(3) = fx
                    v(4) = cd
                    v(5) = mz
                    s(6) = traduction_type
                    PrintLine(Nued, usin(imag))
                End If
            End If
            i = i + 1
        Loop
        RTFtab_end(rtf, False)
        rtfSTL(rtf, 1)
        ' Footnote for the clipping, printed under the same condition as the clipping itself so
        ' the report matches what was applied.
        If typ_enc1 = e_typ_enc1.POUPOT And ecretage = True Then rtfPRINT(rtf, "Mz <- |Mz|-|Ty|*Hpoto/2/Cos(ang)  avec Hpoto=" & Format_DIM(poto.h / 1000, False, e_ZeroMode.formated), True, False, False)
        rtfPRINT(rtf, "Fx <- Fx * Cos(ang) - Fy * Sin(ang)    avec ang=" & Format_ROT(cang, False), True, False, False)
        rtfPRINT(rtf, "Fy <- Fx * Sin(ang) + Fy * Cos(ang)", True, False, False)
    End Sub

    Private Sub BL01_Load_Tra(ByRef nufic As Short, ByRef gam As String, ByRef ref As Single, ByRef gtra As Short,
                              ByRef btra As Short, ByRef tra As Tprof, ByRef dy As Single, ByRef ang As Single,
                              ByRef ren As TRen, ByRef pla As Tpla, ByRef eff(,) As Double, ByRef numat As Short)
        '-----------------------------------------------------------------------
        'å Mettre à jour le 28/04/99
        '   LECTURE DES DETAILS DES PLAQUES TRANGLE
        '    Caractéristiques géométriques (E,B,H,Y) ;
        '    Location and Number of Soudure de La Pièce principale sur la plaque ;
        '    Cornieres de Jonction entre deux pièces ;
        '    Boulons de la Liaison pièce-plaque ;
        '    Renfort de plaque ;
        '    Raidisseur de plaque
        '    Efforts dans la plaque.
        'modif 04/09/97 pour lecture des propriétés des bou dans les profilés tranglé par appel de profcar
        'modif 31/10/94 pour identifier les profilés du CM66 associés "CF60/.../.../..." par appel de "prof_effel2melody"
        'déclaration des variables
        Dim car As Tcar
        Dim errr As Short
        Dim ntot As Short

        ' Throats are reset before reading, so a section without a SOU line leaves both at 0.
        pla.eww = 0
        pla.ewf = 0
        ' Reads until FIN or end of file. Keys not listed are ignored without a message.
        Do While EOF(nufic) = False
            LectDecode(nufic, True, False)

            Select Case xac(1)
                Case "MAT"
                    numat = NuMaterio(xac(2), False, -2147484)
                Case "EFF"
                    Lire__eff(eff)
                Case "PRO"
                    gam = xac(2) : ref = xad(3)
                    profcar(gam, ref, ntot, car, tra, errr)
                    If errr <> 0 Then
                        ' If the name is not found, it is translated by Prof_effel2melody and
                        ' looked up again. The parentheses pass gam by value, so the translation
                        ' writes into gam and ref through the later arguments.
                        If Prof_effel2melody((gam), ref, gam, ref, False) Then profcar(gam, ref, ntot, car, tra, errr)
                    End If
                Case "I"
                    gam = "" : ref = 0 'ref=0 règle pb si entrée sous le même nom d'un traRnglé avec deux valeurs différentes
                    tra.h = (xad(2)) : tra.tw = (xad(3)) : tra.b = (xad(4)) : tra.tf = (xad(5))
                    tra.r = (xad(6)) : tra.typ = e_SectionForm.I
                Case "ANG"
                    ang = (xad(2))
                Case "DY"
                    dy = (xad(2))
                Case "LIA"
                    gtra = xai(2) 'groupe positif du trangle avec son pot
                    btra = xai(3)
                Case "PLA"
                    pla.e = xai(2) : pla.b = xai(3) : pla.h = xai(4)
                    pla.Y = xad(5)
                    ' Only set when nothing has claimed the call yet. An existing caller is never
                    ' overwritten.
                    If Called = e_Called.CalledBy_None Then
                        '-----   source console
                        Called = e_Called.CalledBy_AS
                    End If
                Case "FIL"
                    pla.Nf = xai(2) : pla.s = xai(3) : pla.sp = xai(4)
                Case "SOU"
                    pla.eww = xas(2) : pla.ewf = xas(3)
                Case "BOU"
                    Select Case xac(2)
                    '---------prioritaire si il y a BOU.CLASBOU ET BOU.FIC--------
                        Case "CLS" : pla.cla.ClasBou = xad(3)
                        Case "FIC" : pla.ficbou = xac(3) : METAL.ficbou = pla.ficbou
                        Case "INF" : pla.src.a = xai(3)
                        Case "TRA" : pla.sr1.a = xai(3) : pla.sr1.s = xai(4) : pla.sr1.n = xai(5)
                        Case "REN" : pla.sr2.a = xai(3) : pla.sr2.s = xai(4) : pla.sr2.n = xai(5)
                        Case "DIA" : pla.bou.diabou = xai(3) : pla.bou.DiaTrou = xai(5)
                            If xad(4) = 0 And wStrLeft(xac(4), METAL.ficbou) Then
                                'si Valeur classe non presente charchage à partir du diametre du boulon et le fichier des boulon
                                xad(4) = Val(xac(4))
                            End If
                            ' The class is only overwritten when positive, so a CLS value read
                            ' earlier survives a DIA line with no class.
                            If xad(4) > 0 Then pla.cla.ClasBou = xad(4)
                            If Called = e_Called.CalledBy_None Then '-----   source console
                                Called = e_Called.CalledBy_AS
                            End If
                        Case "EXT"
                            Select Case xac(3)
                                Case "SUP" : pla.srxs.a = xai(4)
                                Case "INF" : pla.srxi.a = xai(4)
                            End Select
                    End Select
                Case "REN"
                    Select Case xac(2)
                        Case "INF" : ren.lng = xad(3) : ren.sec.h = xad(4)
                        Case "REN" : pla.ers = xai(3) 'renflot=1 --> renfor ;renflot=2 --> flotta
                        Case "SEM"
                            Select Case xac(3)
                                Case "INF" : pla.ers = xai(4)
                            End Select
                    End Select
                Case "RAI"
                    Select Case xac(2)
                        Case "PLA"
                            Select Case xac(3)
                                Case "SUP" : pla.rxs.b = xai(4) : pla.rxs.e = xai(5) : pla.rxs.l = xai(6)
                                Case "INF" : pla.rxi.b = xai(4) : pla.rxi.e = xai(5) : pla.rxi.l = xai(6)
                            End Select
                        Case "TRA" : ren.rdt.ep = xai(3) : ren.rdt.Ty = xai(4) : ren.rdt.ew = xad(5)
                        Case "POT" 'Raidisseur de pot
                            Select Case xac(3)
                                Case "REN"
                                    Select Case xac(4)
                                        Case "INF" : pla.rdinf.ep = xai(5) : pla.rdinf.Ty = xai(6)
                                    End Select
                                Case "TRA"
                                    Select Case xac(4)
                                        Case "INF" : pla.rdinf.ep = xai(5) : pla.rdinf.Ty = xai(6) : pla.rdinf.ew = xad(7)
                                        Case "SUP" : pla.rdsup.ep = xai(5) : pla.rdsup.Ty = xai(6) : pla.rdsup.ew = xad(7)
                                    End Select
                            End Select
                    End Select
                Case ""
                Case "FIN" : Exit Do
                Case Else
                    Dim s1 As String = UCase(xac(1))
                    If wStrLeft(s1, "PLA.") Then
                        '--- cas de la varsion_2 avec des lignes PLA.excitables-modifiables
                        Select Case s1
                            Case "E" : pla.e = xai(2)
                            Case "B" : pla.b = xai(2)
                            Case "H" : pla.h = xai(2)
                            Case "Y" : pla.Y = xad(2)
                        End Select
                    ElseIf wStrLeft(s1, "BOU.") Then
                        '--- cas des propriétes du boulon
                        Select Case s1
                            Case "DIA" : pla.bou.diabou = xas(2)
                            Case "CLS" : pla.cla.ClasBou = xas(2)
                            Case "DTR" : pla.bou.DiaTrou = xas(2)
                            Case "FIC" : pla.ficbou = xac(2)
                            Case "LIB" : pla.libbou = xac(2)
                        End Select
                    End If
            End Select
        Loop
    End Sub
    '-----------------------------------------------------------------------
    Private Sub LectGEN(ByRef nufic As Short, ByRef nl As Short)
        '-----------------------------------------------------------------------
        'modif 26/01/2009 ajout de la variable atmosX
        '------------------------------------------------------------------------------------------

        atmosX = 0 : NoArt91N = 0
        Do While EOF(nufic) = False
            LectDecode(nufic, True, False)
            nl = nl + 1
            '----- Selection des affectations ou des lignes spéciales
            Select Case Left(xac(1), 3)
                Case "ATM" : atmosX = xai(2)
                Case "A91" : NoArt91N = xai(2)
                Case "BOU" 'Classe, nuf et ficbou
                    Classe = xai(2) : nuf = xad(3) : ficbou = xac(4)
                Case "FRX" 'UC ou RI cadratique de raidisseur d'ame du poteau
                    FormRaidExt = xai(2)
                Case "EQU"  'ignoré pour l'instant
                Case "Y", "XY" : Lire__gen_xy()
                Case ""
                Case "FIN" : Exit Do  'fin de l'affectation de BAG
                Case Else
                    Select Case xac(1)
                        Case "NOEUD_NUM" : Noe = xai(2)
                        Case "NOEUD_XYZ" : With ATT_info(1)
                                .noe_X = xad(2) : .noe_Y = xad(3) : .noe_Z = xad(4)
                            End With
                        Case "CTICM97"
                            CTICM97 = xai(2) 'sélection du modèle de calcul de CM97
                            gammaM0_cis_poteau = xad(3)
                            ' Any value other than 1 or 1.1, including 0 from a missing field, is
                            ' forced to 1.1.
                            If gammaM0_cis_poteau <> 1 And gammaM0_cis_poteau <> 1.1 Then gammaM0_cis_poteau = 1.1
                            EncHaut_1erBOU = xai(4) 'Ecartement du première boulon du haut (donné par l'utilisateur dans le fichier .ini)
                        Case "OPT_CAL_1"
                            ' These Boolean options take any nonzero integer as True.
                            ENCAS_BouOrdi_Verif = xai(2)
                            ENCAS_ModeCalcul_EffCis_AmePot = xai(3)
                            A01_NoCisAmePot_2Pou = xai(4)
                            A01_NoCisAmePot = xai(5)

                        Case "ECRET_MZ"
                            ecretage = xai(2)
                        Case Else
                            ' Unrecognised full names are passed to the common general loader
                            ' instead of being rejected.
                            BL_LoadGen_Cmn(False, e_JType.enc)
                    End Select
            End Select
        Loop
        ' When no BOU line names a bolt file, the HR file is used.
        If ficbou = "" Then ficbou = "HR"
    End Sub

    '-----------------------------------------------------------------------
    Private Sub LectPot(ByRef nufic As Short, ByRef nl As Short, ByRef npr As Short, ByRef erro As Short, ByRef car As Tcar)
        '-----------------------------------------------------------------------
        'å Mettre à jour le 27/02/99 à 17h00
        '   LECTURE DES CARACTERISTIQUES DU POTEAU
        '   Le profile du poteau est donne par son melody 2  ;
        '   Indicateur de continuite du poteau
        '-------------------------------------------------------------------------------------
        While EOF(nufic) = False
            LectDecode(nufic, True, False)
            nl = nl + 1
            '----- Selection des cartes particulieres ou des affectations
            Select Case Left(xac(1), 3)
                Case "MAT" : poto_numat = NuMaterio(xac(2), False, -2147484)
                Case "PRO"
                    pgam = xac(2)
                    pref = xad(3)
                    ' profcar failures are returned through erro. There is no name-translation
                    ' retry here, unlike the plate reader.
                    profcar(pgam, pref, npr, car, poto, erro)
                Case "I"
                    '-----   Si le profile n'est pas tranglé ou bien melody 2 définir par :
                    pgam = "" : pref = 0
                    poto.h = (xad(2)) : poto.tw = (xad(3)) : poto.b = (xad(4)) : poto.tf = (xad(5))
                    poto.r = (xad(6)) : poto.typ = e_SectionForm.I
                Case "CON"
                    '-----   Indicateur de presence de continuite
                    Select Case Left(xac(2), 1)
                        ' Only the first character of the value is tested. Any other character
                        ' leaves Pcontinu at its previous value.
                        Case "N", "0" : Pcontinu = e_ColumnContinuity.COIFFE
                        Case "P", "1", "O" : Pcontinu = e_ColumnContinuity.CONTINU
                        Case "A", "2" : Pcontinu = e_ColumnContinuity.ACR
                    End Select
                Case "RAI"
                    '================================================
                    '= 20/10/2019 Raidisseur ame et boulons ame
                    '================================================
                    Select Case Left(xac(2), 3)
                        Case "AME"
                            Select Case xac(3)
                                Case "OBLIQ"  'cas raidisseur d'Ame Oblique
                                    EpRaidAme = xai(4)
                                    DgRaidAme = xai(5)
                                    ' DgRaidAme is kept from the line for OBLIQ but is not touched
                                    ' for PLAQ, so it may hold an earlier value.
                                    ENC_RaidAme_Type = 1
                                Case "PLAQ"  'cas raidisseur d'Ame plaquette
                                    EpRaidAme = xai(4)
                                    ENC_PlaqAmePot_Nbre = xai(5) 'Pote=-Pras+0.7*Aw*0.8*fuom
                                    'Pour tenir compte de l'effort de cohésion en choisissant un raidisseur en forme de pastilles
                                    ENC_RaidAme_Type = 2
                                Case Else
                                    ' Form without a subtype word: the thickness sits at position
                                    ' 3, and the stiffener counts as oblique only when that
                                    ' thickness is positive.
                                    EpRaidAme = xai(3)
                                    DgRaidAme = xai(4)
                                    ENC_RaidAme_Type = IIf(EpRaidAme > 0, 1, 0)
                            End Select
                    End Select
                Case "LIA"
                    '-----   Groupe et Boulon de liaison entre deux poteaux solidaires
                    gpoto = xai(2) : bpoto = xai(3)
                Case ""
                Case "FIN" : Exit While
                Case Else
                    ' An unknown key is reported with the file and line count nl, and reading
                    ' continues.
                    MsgBatch_Add(msgout(-62, ficLecture, CStr(nl), xac(1)))
            End Select
        End While
    End Sub

    '-----------------------------------------------------------------------
    Private Sub LectAcr(ByRef nufic As Short, ByRef nl As Short, ByRef npr As Short, ByRef erro As Short, ByRef car As Tcar)
        '-----------------------------------------------------------------------
        'å Mettre à jour le 27/02/99 à 17h00
        '-------------------------------------------------------------------------------------

        While EOF(nufic) = False
            LectDecode(nufic, True, False)
            nl = nl + 1
            '----- Selection des cartes particulieres ou des affectations
            Select Case Left(xac(1), 3)
                ' Only PRO, Y, LIA and FIN are accepted for the parapet. Any other key, including
                ' MAT, is reported as unknown.
                Case "PRO" : agam = xac(2) : aref = xad(3)
                    profcar(agam, aref, npr, car, acro, erro)
                Case "Y" : yacro = xad(2)
                Case "LIA"
                    '-----   Groupe et Boulon de liaison entre deux poteaux solidaires
                    gacro = xai(2) : bacro = xai(3) : nacro = xai(4)
                Case ""
                Case "FIN" : Exit While
                Case Else
                    MsgBatch_Add(msgout(-62, ficLecture, CStr(nl), xac(1)))
            End Select
        End While
    End Sub

End Module
