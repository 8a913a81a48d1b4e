Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Module BL10_Module_AttTUBE_Gousset


    ''' <summary>
    ''' Joint data for a tube joint with gusset plates. Its arrays are Nothing until New(dummy) or
    ''' setFrom allocates them, because a VB structure cannot have a parameterless constructor.
    ''' </summary>
    Structure t_att10
        '
        Dim sec As METAL.t_section     'Section de la barre
        '
        Dim sec_ini As METAL.t_section 'Section de la barre

        '
        Dim prim_tourne As Boolean
        '
        Dim P_numat As Short    'numéro du matériau
        '
        Dim P_nurev As Short    'numéro du réviseur (BAES)

        ''' <summary>
        ''' Must not exceed 3. diag runs from 0 to 3, and the report loops read diag(1) to
        ''' diag(nbre_diag), so diag(0) is never shown there.
        ''' </summary>
        Dim nbre_diag As Short  'nbre effectif de diagonales dotées de gousset
        '
        Dim prim_angle As Single  'Angle du gousset

        Dim MaxNb As Short
        ''' <summary>
        ''' Each bound of 2 * 10 is an upper bound, so these arrays hold 21 elements (0 to 20).
        ''' MaxEff holds 21 x 4 values.
        ''' </summary>
        <VBFixedArray(2 * 10)> Dim MaxNfo() As BOLERO1.t_MaxNfo
        <VBFixedArray(2 * 10, 3)> Dim MaxEff(,) As Single

        Dim PGOU_NoVerifPince As Boolean
        Dim SBAR_NoVerif As Boolean
        Dim NoVerif_EpChp As Boolean
        <VBFixedArray(4 - 1)> Dim diag() As t10_diag

        Dim BouFic As String
        Dim BouClasse As METAL.Tclas
        Dim Bou_MaxTXTRV As Single


        'Position du gousset sur le tube
        Dim GOU_e As Single
        Dim GOU_sigma As Single

        'Trou de cheville
        Dim GOU_B As Single
        Dim GOU_H As Single
        '
        Dim coefPdia As Short               '0=Paxe, 1=Prd
        Dim PGOU_PdiaMAX As Single
        Dim PGOU_txtrv As Single            'Taux de travail à la pression diamétrale du gousset
        Dim PGOU_txWPOT As Single

        Dim PGOU_numat_ini As Short
        Dim PGOU_numat As Short
        Dim PGOU_fy As Single               'Limite d'élasticité du gousset (7.1.0)

        '
        Dim PGOU_dx_avant As Single
        Dim PGOU_dx_arriere As Single
        '
        Dim PGOU_PostTrait As Byte
        'renforts ajoutés pour réduire les dimensions du gousset
        Dim PGOU_PostTrait_LstBord As Short
        '
        Dim PGOU_INI_np As Short
        ''' <summary>
        ''' Both polygons have 21 slots (0 to 20). PGOU_INI_np and PGOU_np give how many are in use.
        ''' </summary>
        <VBFixedArray(2 * 10)> Dim PGOU_INI() As Math2d.point2D
        <VBFixedArray(2 * 10)> Dim PGOU() As Math2d.point2D
        Dim PGOU_np As Short

        'BOULONS
        Dim nbou As Short
        ''' <summary>
        ''' Upper bound 50, so 51 slots; nbou gives how many are in use.
        ''' </summary>
        <VBFixedArray(5 * 10)> Dim bou() As BL_GRAPH.t_BOUgou

        Dim DeformationGenante As Boolean
        Dim FiletageNoCis As Boolean
        Dim txtrv As Single

        Dim PWLD As BL_Soudures.t_weld
        Dim WLD_numat_ini As Short
        Dim WLD_numat As Short

        Dim nberr As Short
        <VBFixedArray(2 * 10)> Dim lsterr() As String

        ''' <summary>
        ''' The argument is not used. It only makes a constructor possible, and that constructor
        ''' sizes every array to the bounds declared above.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim MaxNfo(2 * 10)
            ReDim MaxEff(2 * 10, 3)
            ReDim diag(4 - 1)
            ReDim PGOU_INI(2 * 10)
            ReDim PGOU(2 * 10)
            ReDim bou(5 * 10)
            ReDim lsterr(2 * 10)
        End Sub

        ''' <summary>
        ''' Assigning one structure to another copies only the array references, so both would share
        ''' the same arrays. This method gives Me new arrays with val's bounds and copies each
        ''' element into them. val's arrays must already be allocated, or UBound fails.
        ''' </summary>
        Sub setFrom(ByVal val As t_att10)

            Me.sec = val.sec
            Me.sec_ini = val.sec_ini


            Me.prim_tourne = val.prim_tourne
            Me.P_numat = val.P_numat
            Me.P_nurev = val.P_nurev
            Me.nbre_diag = val.nbre_diag
            Me.prim_angle = val.prim_angle
            Me.MaxNb = val.MaxNb
            Me.PGOU_NoVerifPince = val.PGOU_NoVerifPince
            Me.SBAR_NoVerif = val.SBAR_NoVerif
            Me.NoVerif_EpChp = val.NoVerif_EpChp

            Me.BouFic = val.BouFic
            Me.BouClasse = val.BouClasse
            Me.Bou_MaxTXTRV = val.Bou_MaxTXTRV

            Me.GOU_e = val.GOU_e
            Me.GOU_sigma = val.GOU_sigma

            Me.GOU_B = val.GOU_B
            Me.GOU_H = val.GOU_H

            Me.coefPdia = val.coefPdia
            Me.PGOU_PdiaMAX = val.PGOU_PdiaMAX
            Me.PGOU_txtrv = val.PGOU_txtrv
            Me.PGOU_txWPOT = val.PGOU_txWPOT


            Me.PGOU_numat_ini = val.PGOU_numat_ini
            Me.PGOU_numat = val.PGOU_numat

            Me.PGOU_fy = val.PGOU_fy

            Me.PGOU_dx_avant = val.PGOU_dx_avant
            Me.PGOU_dx_arriere = val.PGOU_dx_arriere

            Me.PGOU_PostTrait = val.PGOU_PostTrait
            Me.PGOU_PostTrait_LstBord = val.PGOU_PostTrait_LstBord


            Me.PGOU_INI_np = val.PGOU_INI_np
            Me.PGOU_np = val.PGOU_np
            Me.nbou = val.nbou

            Me.DeformationGenante = val.DeformationGenante
            Me.FiletageNoCis = val.FiletageNoCis

            Me.txtrv = val.txtrv

            Me.PWLD = val.PWLD
            Me.WLD_numat_ini = val.WLD_numat_ini
            Me.WLD_numat = val.WLD_numat

            Me.nberr = val.nberr

            ' Each array takes the bounds of val, not the declared ones, so an array that val has
            ' re-dimensioned is copied in full.
            ReDim Me.bou(UBound(val.bou))
            ReDim Me.PGOU(UBound(val.PGOU))
            ReDim Me.PGOU_INI(UBound(val.PGOU_INI))
            ReDim Me.diag(UBound(val.diag))
            ReDim Me.lsterr(UBound(val.lsterr))
            ReDim Me.MaxNfo(UBound(val.MaxNfo))
            ReDim Me.MaxEff(UBound(val.MaxEff, 1), UBound(val.MaxEff, 2))

            Dim i As Integer
            For i = 0 To UBound(Me.bou)
                Me.bou(i) = val.bou(i)
            Next i
            For i = 0 To UBound(Me.PGOU)
                Me.PGOU(i) = val.PGOU(i)
            Next i
            For i = 0 To UBound(Me.PGOU_INI)
                Me.PGOU_INI(i) = val.PGOU_INI(i)
            Next i
            For i = 0 To UBound(Me.diag)
                Me.diag(i) = val.diag(i)
            Next i
            For i = 0 To UBound(Me.lsterr)
                Me.lsterr(i) = val.lsterr(i)
            Next i
            For i = 0 To UBound(Me.MaxNfo)
                Me.MaxNfo(i) = val.MaxNfo(i)
            Next i
            ' Both dimensions are walked, so every one of the 21 x 4 values is copied.
            For i = 0 To UBound(Me.MaxEff, 1)
                Dim j As Integer
                For j = 0 To UBound(Me.MaxEff, 2)
                    Me.MaxEff(i, j) = val.MaxEff(i, j)
                Next j
            Next i

        End Sub


    End Structure


    ''' <summary>
    ''' One diagonal bar with its gusset. The sign of the axial forces decides the checks: MaxFx
    ''' &gt; 0 is tension, MinFx &lt; 0 is compression, and a value of zero triggers neither.
    ''' </summary>
    Structure t10_diag
        Dim CopieDiag1 As Boolean   'diagonale identique à la première dans le cas ou le profil est le meme et que le nombre de barre par diag est identique
        '
        Dim sec_ini As METAL.t_section 'Section de la barre
        Dim sec As METAL.t_section     'Section de la barre
        '
        Dim angle As Single         'Angle (en dégrés) de la barre avec l'horizontale
        Dim tourne As Boolean   'Barre tournée ou z vers l'opposé du cercle
        Dim numat As Short      'numéro du matériau (diag)
        Dim fy As Single            'Limite d'élasticité des diagonales
        ''' <summary>
        ''' Only a positive value adds the tension cells (Nr, Nmax) to this bar's row in the report.
        ''' </summary>
        Dim MaxFx As Single
        Dim MaxFx_nucmb As CmbAuto_Module.t_NewNuCmb
        Dim MinFx As Single
        Dim MinFx_nucmb As CmbAuto_Module.t_NewNuCmb
        '
        Dim dx_deb As Single
        '
        Dim BAR_EC3_Sx As Single
        Dim BAR_ClasseEC3 As Byte
        Dim BAR_txtrv As Single    '(07.0.0)
        Dim BAR_Np As Single       '(07.0.0)
        Dim BAR_Nr As Single       '(07.0.0)
        '
        Dim WLD_txtrv As Single
        Dim P_Bloc As EC3_Module.tEC3_VerifBloc
        Dim S_Bloc As EC3_Module.tEC3_VerifBloc
        '
        Dim txtrv As Single
        Dim gchp As t10_GChp

    End Structure

    Structure t10_GChp
        'Gousset de traction de DIAGGOU avec (ou sans) cheville (7.1.0)
        'Echantillon de DIAGGOU
        '      Prof_: profil de la barre de DIAGGOU
        'Diagonales armant la croix du fachage
        '      Diag_: diagonales
        'Cheville: double pour diamètre 16
        '          simple pour diamètres 14,18,20
        Dim fxmax As Single
        '
        Dim GOU_e As Single
        Dim Gou_E_ini As Single
        Dim GOU_H As Single
        Dim Gou_H_ini As Single
        Dim GOU_B As Single
        Dim Gou_B_ini As Single

        Dim Gou_Nb As Short        '1 ou 2
        Dim Gou_Pos As CONSTANT.e_alignt_plan
        Dim Gou_Coin As Single     '0=gauche 1=droite
        Dim Gou_Asoud_ini As Single
        Dim Gou_Asoud As Single
        '
        Dim GOU_numat As Short
        Dim GOU_numat_cal As Short
        Dim GOU_fy As Single           'Limite d'élasticité du gousset
        Dim GOU_fu As Single
        '
        Dim debord As Single
        Dim SGOU_SigNet As Single
        Dim SGOU_Pdia As Single
        Dim SGOU_txtrv As Single
        Dim PGOU_Pdia As Single        'Pression diamétrale du gousset
        'Soudures sur Profil de tube
        Dim Gou_Pen As Boolean
        Dim Pen_L_ini As Single
        Dim Pen_L_mini As Single
        Dim Pen_L As Single
        Dim Pen_Asoud_ini As Single
        Dim Pen_Asoud As Single
        Dim Pen_Sou_txtrv As Single
        Dim Pen_Tub_txtrv As Single
        '
        Dim W_TubChp_txtrv As Single
        Dim W_ChpGou_txtrv As Single
        '
        Dim BouDiaIni As Short
        Dim BouDia As METAL.Tbou
        Dim BouJeu As Single
        Dim Bou_Sigma As Single

        Dim Bou_NX As Short
        Dim Bou_NY As Short
        Dim Bou_dx_ini As Single
        Dim Bou_dx As Single
        Dim Bou_dy_ini As Single
        Dim Bou_dy As Single

        Dim Bou_Pince1_ini As Single
        Dim Bou_Pince1 As Single

        Dim Bou_Pince2_ini As Single
        Dim Bou_Pince2 As Single
        '
        'Dimension geometrique de la cheville
        Dim Chp_E_ini As Single
        Dim Chp_E As Single
        Dim Chp_E_mini As Single
        Dim Chp_B_ini As Single
        Dim Chp_B As Single
        Dim Chp_H_ini As Single
        Dim Chp_H As Single
        Dim Chp_Asoud_ini As Single
        Dim Chp_Asoud As Single
        '
        Dim Jeu_Chape As Single
        Dim jeu_prim As Single
        Dim dx_local As Single

    End Structure

    '
    '






    ''' <summary>
    ''' Writes one row per diagonal, with fy and Sx, then tension and EC3 compression columns. Each
    ''' group of columns is added only when at least one diagonal needs it. Nothing is written when
    ''' no bar is in tension or compression.
    ''' </summary>
    Private Sub BL10_Ed_Verif_SBAR(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        '************************************************************************
        'BUT: ECRIT DANS UN TABLEAU LES SECTIONS DES BARRES
        '     ET EVENTUELLEMENT, LES RESULTATS CORRESPONDANTS
        '************************************************************************
        ' Variables locales
        Dim nbne As Short
        Dim nbne_N As Boolean

        Dim nbne_M As Boolean

        Dim c_typ As Short
        Dim c_sy As Short
        Dim c_NEu As Short
        Dim c_sec As Short
        Dim c_Nomax As Short
        Dim c_Mxomax As Short
        Dim c_Nommax As Short
        Dim c_Mxommax As Short
        Dim c_txMi As Short
        Dim c_EC3_cla As Short
        Dim c_EC3_sx As Short
        Dim c_EC3_np As Short
        Dim c_EC3_Nomin As Short
        Dim c_ty As Short
        '
        Dim i As Short
        '
        Dim ss_titre As String
        Dim val As Short, frmt As Short, k As Short
        Dim av As Single
        Dim ap As Single

        Dim vrai As Boolean

        With att10
            For i = 1 To .nbre_diag
                RTFtab_init_Text()

                RTFtab_val((1), (i), 0, False, e_ZeroMode.formated) '(00.0.0)
                With .diag(i)
                    ' These flags are set by exactly the same tests that are used per row below. A
                    ' row can therefore only write into tension or compression columns that the
                    ' header has created.
                    If .MaxFx > 0 Then nbne_N = True
                    If .MinFx < 0 Then nbne_M = True
                End With
            Next i
            'rien à calculer
            If Not nbne_N And Not nbne_M Then Exit Sub
            '
            rtfPtitre(rtf, "Vérification des sections des secondaires", "", False, False, False, False, False, False)
            '(05.1.5) ON ECRIT UNIQUEMENT S'IL Y A AU MOINS UN CALCUL
            If uRTF Then
                ' The column numbers start at zero here and are passed to the RTFtab_inicol calls.
                ' RTFtab_Xtitre then uses them to span a group title from its first to its last
                ' column.
                RTFtab_Raz()
                'numéro de bar
                RTFtab_inicol_num((1), ("num"), 1.2, ("C"))
                'DIAGONALES
                RTFtab_inicol_PRS(c_typ, ("fy"), 0)
                RTFtab_inicol_SEC(c_sec, ("Sx"), 0)
                RTFtab_Xtitre((0), ("Secondaires"), 1, c_sec)
                'TRACTION
                If nbne_N Then
                    RTFtab_inicol_EFP(c_Nommax, ("Nr"), 0)
                    RTFtab_inicol_EFP(c_Nomax, ("Nmax"), 0)
                    RTFtab_Xtitre((0), ("Traction"), c_Nommax, c_Nomax)
                End If
                'COMPRESSION
                If nbne_M Then
                    ' The compression group runs from the class column to Nmin, in the order of
                    ' these calls. That is the range RTFtab_Xtitre is given.
                    RTFtab_inicol(c_EC3_cla, ("classe"), 1.5, (""), (""), 1, ("C"), 5) '(14.1.0)
                    RTFtab_inicol_SEC(c_EC3_sx, ("Sx.eff"), 0)
                    RTFtab_inicol_EFP(c_EC3_np, ("Np"), 0)
                    RTFtab_inicol_EFP(c_EC3_Nomin, ("Nmin"), 0)
                    RTFtab_Xtitre((0), ("Compression (selon EC3)"), c_EC3_cla, c_EC3_Nomin)
                End If
                ' The rate column is always present, even when only one of the two groups exists.
                RTFtab_inicol_tx(c_ty, (""), 1.3, (5))
                RTFtab_Xtitre((0), ("Taux"), c_ty, c_ty)
                ' The header must be complete before this call. The rows written below only fill
                ' columns that have already been declared.
                RTFtab_Start(rtf, (""), False, True, True, -1)
                '
                '
                For i = 1 To .nbre_diag
                    RTFtab_init_Text()
                    RTFtab_val((1), (i), 0, False, e_ZeroMode.formated)
                    With .diag(i)
                        RTFtab_val(c_typ, (.fy), 0, False, e_ZeroMode.formated)
                        RTFtab_val(c_sec, (.sec.car.a), 0, False, e_ZeroMode.formated)
                        '
                        'tractions
                        If .MaxFx > 0 Then
                            ' A bar that is not in tension leaves these cells empty in its row.
                            RTFtab_val(c_Nommax, (.BAR_Nr), 0, False, e_ZeroMode.formated)  '(07.0.0)
                            RTFtab_val(c_Nomax, (.MaxFx), 0, False, e_ZeroMode.formated)
                        End If
                        'Compression
                        If .MinFx < 0 Then
                            ' A bar that is not in compression leaves the four EC3 cells empty.
                            RTFtab_val(c_EC3_cla, (.BAR_ClasseEC3), 0, False, e_ZeroMode.formated)
                            RTFtab_val(c_EC3_sx, (.BAR_EC3_Sx), 0, False, e_ZeroMode.formated)
                            RTFtab_val(c_EC3_np, (.BAR_Np), 0, False, e_ZeroMode.formated) '(07.0.0)
                            RTFtab_val(c_EC3_Nomin, (.MinFx), 0, False, e_ZeroMode.formated)
                        End If
                        'taux
                        RTFtab_val(c_ty, (.BAR_txtrv), 0, False, e_ZeroMode.formated)
                    End With
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                Next i
                RTFtab_end(rtf, True)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads report options, one "KEY value" per line. The first token is the key and the second
    ''' its value. Any nonzero value means True, so the -1 written by BL10_NoteSave reads back as
    ''' True.
    ''' </summary>
    Public Sub BL10_NoteLoad(ByRef f As String)

        Dim k As Short
        Dim lin As String ' ligne lue dans le fichier
        Dim lin1 As String ' reste de la ligne lue
        Dim nbl As Short
        'initialisation des lignes
        '(Comme VB6 initialise toujours tableau de String vides et
        ' le tableau de variants à zero, inutile de le faire!)
        Dim nuf As Short
        Dim nval As Short
        'Une variable pour chaque cas
        Dim Val_num As Single
        Dim Fich_val As Short
        Dim Lin_tab(30) As String
        Dim Val_tab(30) As Single
        '
        nuf = FreeFile()
        FileOpen(nuf, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        Do While Not EOF(nuf)

            ' Blank lines are still split. Their key matches no case and is ignored.
            lin = LineInput(nuf)
            lin = Trim(lin) 'on supprime les espaces de debut et de fin
            'on cherche le premier espace de la ligne
            '(seule l'instruction, pas les variables associées)
            k = InStr(lin, " ")
            'si on a trouvé un espace
            'on cherche le premier caractere qui n'est pas un espace (2eme variable)
            If k <> 0 Then
                lin1 = Trim(Mid(lin, k))
            Else
                lin1 = ""
            End If

            'on lit toutes les autres variables (si elles existent)
            DecompString(lin, (" "), 30, Lin_tab, nval, False)
            '
            For k = 1 To nval
                ' Val returns 0 for text that is not a number, so a value that cannot be read sets
                ' the option to False. Val only takes "." as the decimal sign.
                Val_tab(k) = Val(Lin_tab(k))
            Next k
            '
            Val_num = Val_tab(2)
            '
            '
            Select Case Lin_tab(1)

                'Editer les résultats du calcul
                Case "RES" : If Val_num = 0 Then ED10_Res_Calcul = False Else ED10_Res_Calcul = True

                'Visualisation des points
                Case "DAO" : If Val_num = 0 Then ED10_Points = False Else ED10_Points = True

                'Editer les sollicitations
                Case "SOUD" : If Val_num = 0 Then ED10_PWLD = False Else ED10_PWLD = True

                ' Keys starting with "EDCMN_" go to the common options, and keys starting with
                ' "ED." go to the generic options of the tube gusset joint. Any other key is
                ' ignored.
                Case Else

                    'Les variables communes
                    If wStrLeft(Lin_tab(1), ("EDCMN_")) Then
                        Note_Load_CMN(Lin_tab, Val_tab)
                        'Les variables specifiques du module en cours
                    ElseIf wStrLeft(Lin_tab(1), "ED.") Then
                        'appel de procedure GENERIQUE
                        Note_Load_ATTOPT(Lin_tab, Val_tab, e_JType.TubeGusset)
                    End If

            End Select
        Loop
        FileClose(nuf)

    End Sub

    ''' <summary>
    ''' OpenMode.Output empties the file before writing. The keys written here are the ones
    ''' BL10_NoteLoad reads.
    ''' </summary>
    Public Sub BL10_NoteSave(ByRef f As String)

        Dim nuf As Short = FreeFile()
        Dim nbel As Short

        FileOpen(nuf, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

        'Traiter l'editeur NOTE

        'Editer les résultats des calculs
        PrintLine(nuf, "RES         " & CStr(CShort(ED10_Res_Calcul)))

        'Visualisation des points
        PrintLine(nuf, "DAO         " & CStr(CShort(ED10_Points)))

        'Editer les sollicitations
        PrintLine(nuf, "SOUD        " & CStr(CShort(ED10_PWLD)))

        'Traiter spécifiquement TOUS les tableaux
        ' ceux qui concernent le code sont dans ce code
        ' ceux qui concernent la form sont dans les modules EDnn_OPTTAB
        '(appel de procedure GENERIQUE)
        AttOptED_SaveNote(nuf, e_JType.TubeGusset)


        ' Page layout is saved only when EdSavMisePage is set.
        If EdSavMisePage Then SaveMisePage(nuf)

        FileClose(nuf)

    End Sub


    ''' <summary>
    ''' Reads display options. A bare file name, with no ":" and no "\", is looked for first in
    ''' dSTANDARD and otherwise in dprg. If the file still cannot be found, message -19 is shown and
    ''' nothing is read.
    ''' </summary>
    Public Sub BL10_OPTGRA_Load(ByVal f As String)

        Dim lin As String
        Dim k As Short
        Dim premier_mot As String
        Dim DossierEtude As Boolean
        Dim nuf As Short
        Dim chaine40 As String

        Dim ReAff As Boolean

        Dim idx As Integer
        Dim err_num As Short


        Dim ss_item As Short

        'VERIFICATION ET INTERPRETATION DU NOM RECU********************
        If Not FichierExiste(f, False) And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
            If FichierExiste(dSTANDARD & f, False) Then
                f = dSTANDARD & f

            Else
                ' dprg is used without checking. The existence test below catches a name that is
                ' in neither folder.
                f = dprg & f
            End If
        End If
        'VERIFICATION ET INTERPRETATION DU NOM RECU********************

        If Not FichierExiste(f, False) Then err_num = -19 : affmsg(err_num, f, "", "", "") : Exit Sub

        nuf = FreeFile()
        FileOpen(nuf, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        Do While Not EOF(nuf)

            ' Decimal commas become points, so "1,5" reads as 1.5. This also turns every other
            ' comma on the line into a point.
            lin = LineInput(nuf)
            'On remplace toutes les virgules par les points (systeme international) (05.1.4)
            '(VBLINEARD remplace la virgule par le point si virgule par 03/01/98)
            remplace(lin, ",", ".", -1)
            lin = Trim(lin) 'on supprime les espaces de debut et de fin

            'testé pour supprimer les lignes en commentaire ' et les lignes vides
            If Not StrLeft(lin, "'", False) And lin > "" Then

                'on lit jusqu'au caractere espace
                'DecompLineInput,xac(),xai(),xvi(),xvr()
                DecompLineInput(lin, " ")

                ' A key ending in "*" has that "*" removed, and every "*" in the second token
                ' becomes a space. This lets a second token hold spaces although the line is split
                ' on spaces.
                If StrRight(xac(1), "*", False) Then
                    remplace(xac(2), "*", " ", -1)
                    xac(1) = Left(xac(1), Len(xac(1)) - 1)
                End If
                xac(1) = UCase(xac(1))

                idx = 10
                premier_mot = xac(1)
                '-----------------------------------------------------------
                '(xac(1), ss_type)
                'MISEPAGE
                'DIV
                'PEN
                'ELEV: PGOU, PLAT, BOUE, BOUS, COTE
                '-----------------------------------------------------------
                If premier_mot = "MISEPAGE" Then

                ElseIf premier_mot = "DIV" Then
                    ' A DIV line can set ReAff, which asks for a redraw and a zoom reset after the
                    ' whole file has been read.
                    OPTGRA_Load_LineDiv(ReAff)

                ElseIf premier_mot = "PEN" Then
                    OPTGRA_Load_LinePen()

                ElseIf premier_mot = "PLAT" Then
                    'Pour Lecture ancienne version
                    'dans une ligne pourrait y avoir SEC, ARM, TXTRV...
                    '
                    ss_item = 2
                    ' PLAT lines are accepted but change no option here.
                    If xac(ss_item) = "COT" Then
                    End If


                ElseIf premier_mot = "ELEV.GOU" Then
                    ' ELEV.GOU must be tested before ELEV. Both are exact comparisons on the whole
                    ' first word.
                    ElevGOU_OPTGRA_Load(A10_ElevPGOU)


                ElseIf premier_mot = "ELEV" Then
                    ss_item = 2
                    If xac(ss_item) = "PGOU_INI" Then
                        ' xai(3) is the first value after the sub-key. Any nonzero value means
                        ' True, so the -1 written by BL10_OPTGRA_save reads back as True.
                        A10_Elev_PGOU_ini = (xai(3) <> 0)

                    ElseIf xac(ss_item) = "TXTWLD" Then
                        ' Underscores become spaces again, undoing BL10_OPTGRA_save. An underscore
                        ' that was typed in the text therefore comes back as a space.
                        A10_txt_PWLD = Replace(xac(3), "_", " ", 1, -1, CompareMethod.Binary)
                    ElseIf xac(ss_item) = "SCOT" Then
                        A10_Elev_SBOU_cotX = (xai(3) <> 0)
                        A10_Elev_SGOU_cotX = (xai(4) <> 0)
                        A10_Elev_SBOU_cotY = (xai(5) <> 0)
                        A10_Elev_SGOU_cotY = (xai(6) <> 0)

                    ElseIf xac(ss_item) = "SBOU" Then
                        ' Same order as the "ELEV SBOU" line written by BL10_OPTGRA_save: axis
                        ' first, then hole.
                        A10_Elev_SBOU_axe = (xai(3) <> 0)
                        A10_Elev_SBOU_trou = (xai(4) <> 0)

                    End If
                Else
                    ' STOCKAGE DES OPTIONS COMMUNES (7.1.1)
                    Call OPTGRA_Load_Cmn(e_JType.TubeGusset)


                End If
            End If
        Loop

        'par sécurité on force l'affectation 03/08/06
        'On la redefinit s'il y a une etude reinitialisée dans OPTGRA_Load_CMN
        OptAff_FileName = f
        'selon les options du menu derouler
        If MnuDer_FicAFF Then saveder(f)

        ' The redraw happens before FileClose, so the file stays open while it runs.
        If ReAff Then
            redess()
            '(05.1.3)
            Call ZoomInit(False)
        End If

        FileClose(nuf)

    End Sub

    ''' <summary>
    ''' Writes display options in the format BL10_OPTGRA_Load reads. OpenMode.Output empties the
    ''' file first.
    ''' </summary>
    Public Sub BL10_OPTGRA_save(ByRef f As String)
        Dim nuf As Short = FreeFile()
        Dim chp_c As String


        FileOpen(nuf, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

        PrintLine(nuf, "")
        PrintLine(nuf, "REM Options d'affichage ")
        PrintLine(nuf, "REM Attaches de tubes par gousset")
        PrintLine(nuf, "")

        'STOCKAGE DES OPTIONS COMMUNES (7.1.1)

        chp_c = "   BL" & CStr(10) & "  "
        OPTGRA_Save_Cmn(nuf, e_JType.TubeGusset, chp_c)

        ' CShort gives -1 for True and 0 for False. The loader treats any nonzero value as True.
        PrintLine(nuf, "ELEV PGOU_INI " & CStr(CShort(A10_Elev_PGOU_ini)))

        PrintLstInt(nuf, "ELEV SBOU ", CShort(A10_Elev_SBOU_axe), CShort(A10_Elev_SBOU_trou), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
        PrintLstInt(nuf, "ELEV SCOT ", CShort(A10_Elev_SBOU_cotX), CShort(A10_Elev_SGOU_cotX), CShort(A10_Elev_SBOU_cotY), CShort(A10_Elev_SGOU_cotY), 32767, 32767, 32767, 32767, 32767, 32767, 32767)

        ' Spaces are stored as underscores so that the text stays one token when the line is split
        ' on spaces. For example, "Soudure 5 mm" is saved as "Soudure_5_mm".
        PrintLine(nuf, "ELEV TXTWLD " & Replace(A10_txt_PWLD, " ", "_", 1, -1, CompareMethod.Binary))

        ElevGOU_OPTGRA_Save(nuf, A10_ElevPGOU)
        '
        OptAff_FileName = f
        FileClose(nuf)

    End Sub
End Module
