' Reads a tube-flange joint from a .BLF09 text file into the module record Att09 and the program's
' attachment data, loads this joint type's display and result flags from configuration, and fills
' the bolt and plate quantity lists. BL09_Load reads a header line and a title, then loops over
' keyword lines and hands each block keyword (GEN, POU, BRD, BOU, CMB, CBA) to a reader that
' consumes lines up to its FIN. The readers share the token arrays xac/xai/xas/xad filled by
' LectDecode and a line counter passed by reference for error messages. After the read, the file
' name, recent-file list and an optional .BLG09 options file are handled.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module BL09_Module_AttTUBE_Brides
	
	''' <summary>
	''' Index into CMN_PTQ_ATT.OptAffAtt, used to test the auto-load option for this joint type.
	''' </summary>
	Const attTYP As Short = 9
    ''' <summary>
    ''' Configuration section name for the display and result flags read in BL09_Load_Cfg.
    ''' </summary>
    Private Const nprg As String = "ML_ATT09"
	Dim OA As CMN_PTQ_ATT.t_OptAffAtt
	
	''' <summary>
	''' Configured list file for rectangular flanges. It defaults to BRD_R only if BRD_R.BLF09
	''' exists in COMMUN.dSTANDARD, otherwise to an empty string.
	''' </summary>
	Public UTI2_A09_Fic_BrdR As String
	''' <summary>
	''' Circular-flange counterpart of UTI2_A09_Fic_BrdR, with the same BRD_C default rule.
	''' </summary>
	Public UTI2_A09_Fic_BrdC As String
	
	'Affichage dans dessin d'axes
	Public A09_Vue_Platine As Boolean
	''' <summary>
	''' Set in BL09_Load_Cfg from the first value of the VueBRD_MasquerTUBE setting: any nonzero
	''' value makes it True.
	''' </summary>
	Public A09_VueBRD_MasquerTUBE As Boolean
	''' <summary>
	''' Filled, with A09_Elev_mskPLAd, in that order from the OptAff_Elev.MSK setting.
	''' </summary>
	Public A09_Elev_mskPLAg As Boolean
	Public A09_Elev_mskPLAd As Boolean
	''' <summary>
	''' Filled from OptAff_Elev.BOU, which lists the axes flag first and this holes flag second.
	''' </summary>
	Public A09_ElevBou_trous As Boolean
	Public A09_ElevBou_axes As Boolean
	
	''' <summary>
	''' This flag and the next two are filled in order from ED_RES, whose default is "-1 0".
	''' </summary>
	Public ED09_détails As Boolean
	Public ED09_Soudure As Boolean
	Public ED09_ValInterm As Boolean
	
	''' <summary>
	''' Current joint data; the BRD_*_ini, BOU* and TUB_* fields are written by the block readers
	''' below.
	''' </summary>
	Public Att09 As t09_att
	
	
	
    ''' <summary>
    ''' Resets the bolt list and adds one line: NbBou bolts of the current diameter and class. The
    ''' length is twice the flange thickness scaled by 1000, so BRD_e = 0.02 gives 40.
    ''' </summary>
    Private Sub A09_Métré_LstBou()

        BOLERO1.ATT_Métré_LstBou_ini()

        Dim lg As Single = 2 * Att09.BRD_e
        lg = lg * 1000

        BOLERO1.ATT_Métré_LstBou_add(METAL.libbou, Att09.NbBou, Att09.BouDia.diabou, Att09.BouClasse.ClasBou, lg)

    End Sub

    ''' <summary>
    ''' Resets the section list and adds the flange plate with quantity 2, built from its thickness
    ''' and a width. A circular section uses the flange diameter for both width and length.
    ''' Otherwise the smaller of BrdR_B and BrdR_H is the width and the larger is the length, so B =
    ''' 0.3 and H = 0.2 gives width 0.2 and length 0.3.
    ''' </summary>
    Private Sub A09_Métré_LstSec()

        BOLERO1.ATT_Métré_LstSec_ini()

        Dim sec As METAL.t_section

        If Att09.sec.pro.typ = METAL.e_SectionForm.O Then
            sec = BL_Liaison_UTI.UTI_pl2sec(Att09.BRD_e, Att09.BrdC_Dia)
            BOLERO1.ATT_Métré_LstSec_add(sec, Att09.BRD_numat, Att09.TUB_nurev, Att09.BrdC_Dia, 2, 0.001)
        Else
            sec = BL_Liaison_UTI.UTI_pl2sec(Att09.BRD_e, Math2d.mini(Att09.BrdR_B, Att09.BrdR_H))
            BOLERO1.ATT_Métré_LstSec_add(sec, Att09.BRD_numat, Att09.TUB_nurev, Math2d.maxi(Att09.BrdR_B, Att09.BrdR_H), 2, 0.001)
        End If

    End Sub
	
	''' <summary>
	''' Loads the list-file names and the display and result flags for this joint type. It needs no
	''' file open.
	''' </summary>
	Public Sub BL09_Load_Cfg()
		
		Dim w As String
		
		'LISTES DES VALEURS PROPOSEES SELON TYPE
		
		w = "BRD_R"
		
        ' A missing standard file leaves an empty default, so the configuration value is used only
        ' if one is stored.
        If Not My.Computer.FileSystem.FileExists(COMMUN.dSTANDARD + w & ".BLF09") Then
            w = ""
        End If
		        
		UTI2_A09_Fic_BrdR = COMMUN.GCfgStr(COMMUN.Prog, "UTI2_A09FIC.BRD_R", w, False)
		
		w = "BRD_C"
        If Not My.Computer.FileSystem.FileExists(COMMUN.dSTANDARD + w & ".BLF09") Then
            w = ""
        End If

        UTI2_A09_Fic_BrdC = COMMUN.GCfgStr(COMMUN.Prog, "UTI2_A09FIC.BRD_C", w, False)
		
		
		'PARAM GRAPHIQUES
		
		COMMUN.GCfgLstBln(nprg, "OptAff_Elev.MSK", "", A09_Elev_mskPLAg, A09_Elev_mskPLAd)
		COMMUN.GCfgLstBln(nprg, "OptAff_Elev.BOU", "", A09_ElevBou_axes, A09_ElevBou_trous)
		
		' Loads the shared display options for the TubeBride joint type.
		BL_GRAPH.OptAffAtt_Gcfg(COMMUN.e_JType.TubeBride)
		
		
		'RESULTATS EN DETAILLE SELON LE TYPE DE LA LIASON
		
		COMMUN.GCfgLstBln(nprg, "ED_RES", "-1 0", ED09_détails, ED09_Soudure, ED09_ValInterm)
		

        'AFFICHAGE DANS LA VUE EN ELEVATION TOUT LE TUBE OU PAS

		COMMUN.DecompCfgStr("VueBRD_MasquerTUBE", "", False, nprg)
        ' DecompCfgStr puts its decoded values into COMMUN.xai, and only the first is read here.
        A09_VueBRD_MasquerTUBE = (COMMUN.xai(1) <> 0)
		
	End Sub
	
	''' <summary>
	''' Merge keeps the data already loaded and only adds what the file contains. NoLoad_All skips
	''' combinations, loads and per-attachment info but still reads geometry blocks.
	''' </summary>
	Public Sub BL09_Load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, Optional ByRef NoLoad_All As Boolean = False, Optional ByRef Merge As Boolean = False)
		Dim fst, ext, doc, dir As String
		Dim nuAtt As Short
		Dim v As Single
		
		Dim n, i As Short
		Dim w As String
		Dim UnitMM As Boolean
        Dim nufic, nuBOU, y As Short
		
		Dim inifix As String
		Dim k As String
		Dim rep As Boolean
		Dim ficx As String
		
		inifix = ""
		doc = ""
		k = ""
		dir = ""
		ext = ""
		fst = ""
		
		' A missing file ends the load with nothing changed.
		If Not COMMUN.FichierExiste(f, True) Then
			Exit Sub
		End If
		
		If Not Merge Then
			BOLERO1.init_données_prog(True, False)
            Att09.TUB_nurev = 0
			BOLERO1.TitreStructure = ""
			BOLERO1.TitreAttache = ""
		End If
		
		
		'mise en mémoire du nom du fichier pour modifier
		'la configuration MRU avec le nom du projet si tout
		'se passe bien
		
		If StrRight(f, ".BLF09") Then
			' Set before reading so that error messages from the block readers, which pass fic,
			' name this file.
			COMMUN.fic = f
		End If
		
		CMN_PTQ_ATT.ATT_typ = COMMUN.e_JType.TubeBride
		BOLERO1.ATT_nbbar = 1
		
		
		' The wait cursor is reset in the Catch block and again after the name handling at the
		' end.
		COMMUN.SetCurrentCursor(Cursors.WaitCursor)
		
		'lecture fichier
		
		nufic = COMMUN.FreeFile()
		COMMUN.FileOpen(nufic, f, OpenMode.Input)
		Try
		
		' The header line gives ext, fst and v. Just below, fst is compared with 2006.13: a value
		' such as 2005.5 sets UnitMM, and LecPou then converts sections from millimetres.
		BOLERO1.InputLine1(nufic, ext, fst, v)

        'fst => ext -> fot (12/08/09)
        UnitMM = Val(fst) < 2006.13

        ' Current attachment number, starting at 1. ATT.NUM changes it, and the GEN and POU
        ' readers reset it to 1 through their by-reference argument.
        i = 1

        Input(CType(nufic, Integer), inifix)

        If Not Merge Then
            BOLERO1.TitreAttache = inifix
        End If

        ' Two lines (header and title) are already consumed, so counting resumes from 2.
        y = 2

        While Not EOF(CType(nufic, Integer))

            '1 ère passe : recherche fichiers sources
            LectDecode(nufic, True, False)
            y = y + 1

            ' Lines whose first token starts with an apostrophe are skipped.
            If StrLeft(xac(1), "'") Then
                'commentaire
            Else
                Select Case xac(1)
                    Case ""
                        'vide
                    Case "GEN"
                        LectGEN_sub(NoLoad_All, nufic, y, inifix, i)
                    Case "POU"
                        LecPou(NoLoad_All, nufic, y, i, UnitMM)
                    Case "BRD"
                        LecBrd(nufic, y)
                    Case "BOU"
                        lecBou(nufic, y)

                    Case "CMB"
                        ' With NoLoad_All the whole block is skipped up to its FIN line so that
                        ' the main loop stays in step.
                        If Not NoLoad_All Then
                            CBU_Module.CBU_InputFile(nufic, nuBOU)
                        Else
                            COMMUN.PasserLignes_JusquA(nufic, "FIN")
                        End If

                    Case "CBA"
                        If Not NoLoad_All Then
                            CmbAuto_Module.CmbAuto_InputFile(nufic)
                        Else
                            COMMUN.PasserLignes_JusquA(nufic, "FIN")
                        End If

                    Case "ATT.NUM"
                        If Not NoLoad_All Then
                            'attache courante
                            i = COMMUN.xai(2)
                        End If
                    Case "EFF1"
                        If Not NoLoad_All Then
                            ' Raises nbAtt to at least i, capped at 40. With i = 5 and nbAtt = 3
                            ' it becomes 5; with i = 50 it becomes 40 and the load below is
                            ' skipped.
                            BOLERO1.nbAtt = System.Math.Round(Math2d.mini(Math2d.maxi(i, BOLERO1.nbAtt), 40))
                            If (i > 0 And i <= 40) Then
                                BOLERO1.ATT_Load_eff(i, 1)
                            End If
                        End If
                    Case "EFF2"
                        If Not NoLoad_All Then
                            BOLERO1.nbAtt = System.Math.Round(Math2d.mini(Math2d.maxi(i, BOLERO1.nbAtt), 40))
                            If (i > 0 And i <= 40) Then
                                BOLERO1.ATT_Load_eff(i, 2)
                            End If
                        End If
                End Select
            End If
        End While

        ' nuBOU is reported with message -300 only when positive after the loop.
        If nuBOU > 0 Then
            affmsg(-300, nuBOU & "")
        End If

		Catch
			SetCurrentCursor(Cursors.Default)
			Throw
		Finally
			COMMUN.FileClose(nufic)
		End Try

		
		';Mise à jour du nom de fichier utilisateur une fois toutes les erreurs
		'contrôlées
        If StrRight(f, ".BLF09") Then

            COMMUN.fic = f
            ' Splits the path into drive k, doc, ficref and dir. The drive decides below whether
            ' the last-used location is saved.
            COMMUN.DecompNomFic(f, k, doc, ficref, dir)

            'met à jour le menu déroulant Further files used
            If BOLERO1.MnuDer_FicBLF Then

                COMMUN.saveder(f) '####### DEUXIEMEMENT
                COMMUN.maincaption(f)
                '****** mise à jour du nom en enregistrement raccourci du fichier de données
                rep = k <> "A:" And k <> "B:"
                ' The location is stored only for drives other than A: and B: and for paths
                ' outside the standard directory.
                If rep And Not StrLeft(UCase(f), UCase(COMMUN.dSTANDARD)) Then COMMUN.disc = k & doc : COMMUN.savDisc("")
            End If

            'charge le fichier des options lorsque c'est l'autochargemnt
            If CMN_PTQ_ATT.OptAffAtt(attTYP).AutoLoad Then
                'recherche un nom de fichier pour le chargement
                ficx = StrDelRight(f, 5) & "BLG09"
                ' The options file name is the data file name with its last five characters
                ' replaced, so a.BLF09 becomes a.BLG09. It is loaded only if it exists.
                If COMMUN.FichierExiste(ficx, False) Then BL09_OPTGRA_Load(ficx)
            End If

        End If

        COMMUN.SetCurrentCursor(Cursors.Default)

    End Sub

    ''' <summary>
    ''' Reads the BOU block up to FIN. An unknown keyword raises message -62 with the file, line
    ''' number and keyword, and reading continues.
    ''' </summary>
    Public Sub lecBou(ByRef nufic As Short, ByRef nlf As Short)

        Dim w As String

        While Not EOF(CType(nufic, Integer))

            '1 ère passe : recherche fichiers sources
            LectDecode(nufic, True, False)
            nlf = nlf + 1

            If StrLeft(xac(1), "'") Then
                'commentaire
            Else
                w = xac(1)
                Select Case w

                    Case ""
                        'vide
                    Case "FIC"
                        Att09.BouFic = COMMUN.xac(2)
                    Case "CLS"
                        Att09.BouClasse.ClasBou = COMMUN.xas(2)
                    Case "JEU"
                        Att09.BouJeu = COMMUN.xas(2)
                    Case "DIA"
                        Att09.BouDia.diabou = COMMUN.xas(2)
                    Case "DTUB"
                        Att09.BOU_e1_ini = COMMUN.xas(2)
                    Case "C.PAIR"
                        ' Any nonzero value makes the bolt count even.
                        Att09.BrdC_NbBou_Pair = (COMMUN.xai(2) <> 0)
                    Case "C.NBOU"
                        Att09.BrdC_Bou_NbIni = COMMUN.xai(2)
                    ' R.POS carries two values: an integer position code and a distance.
                    Case "R.POS"
                        Att09.BrdR_Bou_PosIni = COMMUN.xai(2)
                        Att09.BrdR_Bou_dist_ini = COMMUN.xas(3)
                    Case "R.NBOU"
                        Att09.BrdR_Bou_NbIni = COMMUN.xai(2)

                    Case "FIN"
                        Exit Sub
                    Case Else
                        affmsg(-62, fic, nlf & "", xac(1))
                End Select
            End If

        End While

    End Sub

    ''' <summary>
    ''' Reads the GEN block. Keys starting with ATT. go to ATT_Load_INFO for attachment 1. Every
    ''' other unrecognised key goes to BL_LoadGen_Cmn, which receives NoLoad_All itself.
    ''' </summary>
    Private Sub LectGEN_sub(ByRef NoLoad_All As Boolean, ByRef nufic As Short, ByRef nlf As Short, ByRef w As String, ByRef nuatt As Short)

        nuatt = 1

        Dim x As String

        While Not EOF(CType(nufic, Integer))

            '1 ère passe : recherche fichiers sources
            LectDecode(nufic, True, False)
            nlf = nlf + 1

            If StrLeft(xac(1), "'") Then
                'commentaire
            Else
                x = xac(1)
                Select Case x

                    Case "EFF"
                        If Not NoLoad_All Then BOLERO1.ATT_Load_eff(nuatt, 1)

                    Case ""
                        'vide
                    Case "FIN"
                        ' Exit While rather than Exit Sub, so the reset of nuatt below still runs.
                        Exit While
                    Case Else
                        w = xac(1)
                        If wStrLeft(w, "ATT.") Then
                            If Not NoLoad_All Then BOLERO1.ATT_Load_INFO(w, nuatt)
                        Else
                            BOLERO1.BL_LoadGen_Cmn(NoLoad_All, COMMUN.e_JType.TubeBride)
                        End If


                End Select

            End If
        End While

        nuatt = 1

    End Sub

    ''' <summary>
    ''' Reads the tube (POU) block. With NoLoad_All every line except FIN is ignored. Here EFF and
    ''' EFF2 load type-2 loads and EFF1 type-1 loads, each only for attachment numbers 1 to 40.
    ''' </summary>
    Public Sub LecPou(ByRef NoLoad_All As Boolean, ByRef nufic As Short, ByRef nlf As Short, ByRef nuatt As Short, ByRef unitMM As Boolean)

        nuatt = 1

        Dim x As String
        Dim v As Single

        While Not EOF(CType(nufic, Integer))

            '1 ère passe : recherche fichiers sources
            LectDecode(nufic, True, False)
            nlf = nlf + 1

            If StrLeft(xac(1), "'") Then
                'commentaire
            ElseIf NoLoad_All = True Then
                'rien
                If xac(1) = "FIN" Then Exit While
            Else
                x = xac(1)
                Select Case x

                    Case "ATT.NUM"
                        nuatt = xai(2)
                        BOLERO1.nbAtt = System.Math.Round(Math2d.mini(Math2d.maxi(nuatt, BOLERO1.nbAtt), 40))

                    Case "MAT"
                        Att09.TUB_numat = NuMaterio(xac(2), True)

                    Case "REV"
                        Att09.TUB_nurev = METAL.REV_Name2nu(COMMUN.xac(2), True)

                    Case "TOURNE"
                        Att09.tourne = COMMUN.xai(2) <> 0

                    Case "SECTION"
                        METAL.LoadSec_m(Att09.sec, "", 0, 2)
                        ' The conversion applies only to files whose header value is below the
                        ' threshold tested in BL09_Load.
                        If unitMM Then Att09.sec = METAL.cvSECTION_mm2m(Att09.sec)


                    Case "EFF", "EFF2"
                        If (nuatt > 0 And nuatt <= 40) Then
                            BOLERO1.ATT_Load_eff(nuatt, 2)
                        End If

                    Case "EFF1"
                        If (nuatt > 0 And nuatt <= 40) Then
                            BOLERO1.ATT_Load_eff(nuatt, 1)
                        End If

                    Case ""
                        'vide
                    Case "FIN"
                        Exit While
                    Case Else
                        affmsg(-62, COMMUN.fic, nlf & "", COMMUN.xac(1))
                End Select

            End If
        End While

    End Sub

    ''' <summary>
    ''' Reads the flange (BRD) block into the _ini fields of Att09. Unknown keywords raise message
    ''' -62 and reading continues.
    ''' </summary>
    Public Sub LecBrd(ByRef nufic As Short, ByRef nlf As Short)

        Dim w As String

        While Not EOF(CType(nufic, Integer))

            '1 ère passe : recherche fichiers sources
            LectDecode(nufic, True, False)
            nlf = nlf + 1

            If StrLeft(xac(1), "'") Then
                'commentaire
            Else
                w = xac(1)
                Select Case w

                    Case "SOUDURE"
                        ' SOUDURE carries two values: a size read as a double and a material
                        ' number read as an integer.
                        Att09.WLD_a_ini = xad(2)
                        Att09.WLD_numat_ini = xai(3)
                    Case "MAT"
                        ' "=POU" stores 0 instead of looking up a material number.
                        If xac(2) = "=POU" Then Att09.BRD_numat_ini = 0 Else Att09.BRD_numat_ini = NuMaterio(xac(2), True)
                    Case "E"
                        Att09.BRD_e_ini = xad(2)
                    Case "C.DIA"
                        Att09.BrdC_Dia_ini = xad(2)
                    Case "R.B"
                        Att09.BrdR_B_ini = xad(2)
                    Case "R.H"
                        Att09.BrdR_H_ini = xad(2)
                    Case "FIN"
                        Exit Sub
                    Case ""
                        'vide
                    Case Else
                        affmsg(-62, fic, nlf & "", xac(1))
                End Select
            End If
        End While

    End Sub

End Module
