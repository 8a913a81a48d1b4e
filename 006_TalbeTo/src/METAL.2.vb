' Loads the catalogue of profile ranges and their references, and fills the selection combos that
' display them. lectprof is the entry point: it reads the random-access range file into gam() and
' ngam, computes each range's cumul offset, and links mirrored ranges. It then loads the alias,
' export, material and colour side files through LectProfAux and sav_gosub, opens the
' obsolete-profile file, flags section files and builds the next/previous chains. Most other
' routines depend on that state (ngam, gam().cumul, nuFicPRO, NomProfAlias), so they must run
' after lectprof. The key nugam*101+nuref identifies a single reference across all ranges.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Module METAL

    ' CARACTERISTIQUES DES GAMMES

    ' tests pour la visibilité des profils suynchro avec CatProfs


    Function PRFftr_testDIM(ByVal ftr As t_DIMftr, ByVal v As Single) As Boolean
        ' The Value filter needs an exact match, and Plage accepts v inside [v1, v2] with both
        ' bounds included. Any other filter value leaves the dimension unconstrained and returns
        ' True.
        Select Case ftr.filter
            Case e_PRFftr.Value
                PRFftr_testDIM = v = ftr.v1
            Case e_PRFftr.Plage
                PRFftr_testDIM = (ftr.v1 <= v) And (v <= ftr.v2)
            Case Else
                PRFftr_testDIM = True
        End Select
    End Function

    ''' <summary>
    ''' Decides whether reference nuref of range nugam is shown. It returns True when the filter is
    ''' off, and also when profcar_metre reports a nonzero profile type. Otherwise all five
    ''' dimensions of the profile must pass the filter stored for the range's section form.
    ''' </summary>
    Function PRFftr_test(ByVal nugam As Short, ByVal nuref As Short) As Boolean

        ' Renvoie vrai si le profil refnum() est visible sur CatProfs
        Dim prof As Tprof
        Dim NumTypProfil As Short
        Dim car As Tcar
        Dim typ As e_SectionForm
        Dim nok As Boolean
        Dim refstr As String

        ' When PRFftr_on is False, every profile counts as visible and the function ends at the
        ' final True.
        If PRFftr_on Then

            prof = New Tprof
            car = New Tcar

            typ = gam(nugam).typ
            refstr = "?"
            ' The combined key packs range and reference into one number, so nugam 3 with nuref 5
            ' gives 3*101+5 = 308. profcar_metre fills prof with the dimensions and sets
            ' NumTypProfil.
            profcar_metre(refstr, 0, (nugam * 101) + nuref, car, prof, NumTypProfil)
            ' A positive NumTypProfil returns True straight away, before any dimension filter is
            ' applied.
            If NumTypProfil > 0 Then
                PRFftr_test = True
                Exit Function
            End If


            ' nok starts True, and any single failing dimension among height, hw, tf, b and tw
            ' makes the result False.
            nok = True
            With PRFftr(typ)
                If Not PRFftr_testDIM(.ht, prof.h) Then nok = False
                If Not PRFftr_testDIM(.hw, pro_hw(prof)) Then nok = False
                If Not PRFftr_testDIM(.tf, prof.tf) Then nok = False
                If Not PRFftr_testDIM(.b, prof.b) Then nok = False
                If Not PRFftr_testDIM(.tw, prof.tw) Then nok = False
            End With
            PRFftr_test = nok
            Exit Function
        End If
        ' Reached only when the filter is off.
        PRFftr_test = True
    End Function

    ''' <summary>
    ''' Fills cmbREF with one entry per reference of range nugam, and stores the numeric reference
    ''' as the item data of each entry. A nugam of 0 leaves the combo empty. References are read
    ''' from nuFicPRO at record gam(nugam).cumul + n, so lectprof must already have opened the file
    ''' and computed cumul.
    ''' </summary>
    Public Sub cmb_ini_cmbref_for_nugam(ByRef nugam As Short, ByRef cmbREF As System.Windows.Forms.ComboBox)

        ' aimplir  combo box  de sélection du profilé pour la ggamme nugam DU LIVRE,
        ' retourne l'index de nuref dans ComboREF  dans  cmbREF.ListIndex

        Dim RefEnr As New TEnrRefProf
        Dim nref As Short
        Dim nrefx As Single
        Dim nmi, kref As Short
        Dim diff, diffm As Single
        Dim nrefm2 As Single
        Dim refnom As String
        Dim nomgam As String
        Dim nrefmax As Short
        Dim prof As New Tprof
        Dim cara As New Tcar
        Dim txt As String = ""

        cmbREF.Items.Clear()

        If nugam = 0 Then Exit Sub
        nomgam = NoBlanc(Trim(gam(nugam).nom))
        nrefmax = gam(nugam).nref
        ' Only the O and K section forms get a naming template. For other forms txt stays empty,
        ' and items are then labelled with the range name followed by the reference number.
        Select Case gam(nugam).typ
            Case e_SectionForm.O
                txt = "%D%x%E%"
            Case e_SectionForm.K
                txt = "%H%x%B%x%E%"
        End Select

        ' When alias display is enabled, the alias loaded from the .cv_prf file replaces the
        ' template, even if that alias is empty.
        If Use_FicCvPrf_Aff = 1 Then
            txt = NomProfAlias(nugam)
        End If

        ' uLong_Renamed is forced to 1 while profile names are built through profcar_metre and
        ' NomOTUAprof, and it is restored after the loop. An exception inside the loop would skip
        ' that restore.
        Dim SAVuLong As Single = uLong_Renamed
        uLong_Renamed = 1

        For nref = 1 To nrefmax
            ' With cumul 5 and nref 2, kref is record 7, because cumul points at the range's own
            ' header record and its references follow it.
            kref = gam(nugam).cumul + nref
            FileGet(nuFicPRO, RefEnr, kref)
            nrefx = Val(RefEnr.ref)

            ' References whose value is 99999 or more are left out of the combo.
            If nrefx < 99999 Then

                Dim refSTR As String = CStr(nrefx)

                If txt > "" Then
                    Dim txtProfid As String = "?"
                    Dim nuTypProfil As Short = 0
                    profcar_metre(txtProfid, 0, nugam * 101 + nref, cara, prof, nuTypProfil)
                    txtProfid = NomOTUAprof(txt, prof, kref, 1000)
                    refnom = txtProfid
                Else
                    refnom = nomgam & " " & refSTR
                End If
                With cmbREF
                    .Items.Add(refnom)
                    ' The item data lets callers recover the numeric reference from the selected
                    ' index, whatever the displayed text is.
                    Call SetItemData(cmbREF, .Items.Count - 1, nrefx)
                    diff = Math.Abs(nrefx - nrefm2)
                    If diff < diffm Then
                        diffm = diff
                        nmi = .Items.Count - 1
                    End If
                End With

            End If
        Next nref

        uLong_Renamed = SAVuLong

        If cmbREF.Items.Count > 0 Then cmbREF.SelectedIndex = nmi
        If nrefm2 = 99999 Then cmbREF.SelectedIndex = cmbREF.Items.Count - 1

    End Sub
    ''' <summary>
    ''' Scans the flat-bar list for width Lrech and thickness Erech. It returns -1 and sets elt to
    ''' "PLA width*thickness" when the pair is listed, and 0 otherwise. The file is opened and
    ''' closed on each call.
    ''' </summary>
    Function ISLargPlat(ByRef Erech As Short, ByRef Lrech As Short, ByRef elt As String) As Short

        ' analyse la liste des plats ; retourne 0 si aucun 'EpPLat=' evec slargeur standart ne convient, -1 s'il y a une largeur standart;
        Dim nuficAUX As Short
        Dim ligne As String
        Dim eprech, Lng As Short
        Dim ok As Short



        ok = 0
        nuficAUX = FreeFile
        FileOpen(nuficAUX, ficPLATS, OpenMode.Input)

        ' The first line is read and discarded before the width/thickness groups begin.
        ligne = LineInput(nuficAUX)

        ' ok is a Short, so Not 0 is -1 (true) and Not -1 is 0 (false). A match therefore ends the
        ' outer loop.
        Do While (Not EOF(nuficAUX)) And (Not ok)

            Input(nuficAUX, Lng)

            ' The width scan stops at the -1 terminator, or at the first width larger than the one
            ' sought, which relies on the widths being in ascending order.
            If Lng > Lrech Or Lng = -1 Then Exit Do

            Do While Not EOF(nuficAUX)

                Input(nuficAUX, eprech)
                ' Each width is followed by its positive thicknesses, and a value of zero or less
                ' ends that group.
                If eprech > 0 Then
                    If eprech = Erech And Lng = Lrech Then
                        ok = -1
                        elt = "PLA " & Lrech & "*" & Erech
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop

        Loop

        FileClose(nuficAUX)

        ISLargPlat = ok

    End Function

    ''' <summary>
    ''' Reads the thickness values from ficPLATS into cmb. An optional "0" entry is placed first,
    ''' and the list stops at the first value of zero or less.
    ''' </summary>
    Public Sub Cmb_Add_EpPlat(ByRef cmb As System.Windows.Forms.ComboBox, ByRef EpNul_autorisée As Boolean)
        ' rempli le  combo Combobox cmb avec
        '    1 - le sliste des épaisseurs de la section PLATS dans le fichier Plats.ml_sec
        '    2 - en antécédent, un zéro si le parammètre EpNul_autorisée est True

        Dim nuficPLT As Short
        Dim Epli As Single


        nuficPLT = FreeFile()

        FileOpen(nuficPLT, ficPLATS, OpenMode.Input)

        With cmb.Items
            .Clear()
            If EpNul_autorisée Then .Add("0")

            ' The first value in the file is read and dropped, so it never appears in the combo.
            Input(nuficPLT, Epli)
            Do While (Not EOF(nuficPLT))

                Input(nuficPLT, Epli)
                If Epli <= 0 Then Exit Do
                .Add(CStr(Epli))

            Loop
        End With

        FileClose(nuficPLT)

    End Sub
    ''' <summary>
    ''' Loads the range catalogue from f, or from dprg &amp; "profil2.mlx" when f is empty, and then
    ''' runs every dependent loader in order. When the file is absent, ngam and gam() keep their
    ''' previous contents and the rest of the routine still runs on them.
    ''' </summary>
    Public Sub lectprof(<System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.DefaultParameterValue("")> ByRef f As String)

        ' ****************************************************************************
        ' ROUTINE DE LECTURE DES FICHIERS très anciens .nom et .profil2
        ' ****************************************************************************
        '   ajouté en fin de l'analyse des gammes: appel de Load_CvPrf_Aff() , Load_Prof_MiniOptim() , PrixProfils_Load (MOD_FRS = MODULE_ENCHAINEUR_FOURNISSEUR)
        ' ****************************************************************************


        Dim posenr As Short
        Dim dansglmin As Boolean
        Dim gamlu(300) As String
        Dim nomgam3D As String
        Dim DebutGam As String
        Dim RefEnr As New TEnrGamProf
        Dim nu, nug, i, nuref As Short
        Dim nrefx As Single
        Dim reponse, NomFic As String
        Dim Buf As String
        Dim debpo, finpo As Short
        Dim cumulref As Short

        If f = "" Then f = dprg & "profil2.mlx"
        If Dir(f) > "" Then
            If nuFicPRO = 0 Then nuFicPRO = FreeFile()
            FileClose(nuFicPRO)
            ' The file stays open in nuFicPRO with 131-byte records. Later routines such as
            ' cmb_ini_cmbref_for_nugam read references from it with FileGet.
            FileOpen(nuFicPRO, f, OpenMode.Random, OpenAccess.Read, , 131)
            posenr = 1
            ngam = 0
            Do While Not EOF(nuFicPRO)

                FileGet(nuFicPRO, RefEnr, posenr)
                DebutGam = Left(RefEnr.nom, 1)
                ' A record whose name starts with a letter A–Z opens a new range. A record
                ' starting with a digit adds one reference to the current range. Any other first
                ' character ends the scan.
                If DebutGam >= "A" And DebutGam <= "Z" Then
                    ' At most 300 ranges are read, which matches the size of gamlu and of the
                    ' local name arrays in the loaders.
                    If ngam = 300 Then Exit Do
                    ngam = ngam + 1
                    dansglmin = False
                    gamlu(ngam) = UCase(Trim(RefEnr.nom))
                    With gam(ngam)
                        .nom = UCase(RefEnr.nom)
                        .Deb = posenr
                        .Mask = GCfgInt("CatPro", .nom, 0)
                        ' The section form is the position of the type letter in "QI.KORTLUC"
                        ' minus one. A letter that is not found gives -1, which is then replaced
                        ' by Q.
                        .typ = InStr("QI.KORTLUC", RefEnr.typ) - 1
                        ' When the title contains "<CRYPT:", the 8 characters after the tag are
                        ' passed to décoder. CryptFile_Found records whether matching ".LOGIN_"
                        ' files exist in dprg.
                        Buf = "<CRYPT:"
                        debpo = InStr(RefEnr.title, Buf)
                        .Encrypted = (debpo > 0)
                        .CryptFile_Found = False
                        If .Encrypted Then
                            Buf = Mid(RefEnr.title, debpo + Len(Buf), 8)
                            .CryptFile_Found = FichiersExistent(dprg & décoder(Buf) & ".LOGIN_" & "*")
                        End If
                        .SurName = ""
                        .SurName_Indice = ""
                        ' Parses "<SGAM:name;index>" from the title. With "<SGAM:ABC;2>", finpo is
                        ' 4 and i is 6, so SurName_Indice is "2" and SurName is "ABC". Without the
                        ' ";", everything up to ">" becomes SurName.
                        Buf = "<SGAM:"
                        debpo = InStr(RefEnr.title, Buf)
                        If debpo Then
                            reponse = Mid(RefEnr.title, debpo + Len(Buf))
                            finpo = InStr(reponse, ";")
                            i = InStr(reponse, ">")
                            If finpo > 0 And finpo < i Then
                                .SurName_Indice = Mid(reponse, finpo + 1, (i - finpo) - 1)
                                i = finpo
                            End If
                            .SurName = Left(reponse, i - 1)

                        End If

                        If .typ = -1 Then
                            .typ = e_SectionForm.Q
                        End If

                        debpo = InStr(UCase(RefEnr.title), "EPGOUSSET=")
                        If debpo > 0 Then
                            .epg = Val(Mid(RefEnr.title, debpo + 10))
                        End If
                        .n0 = Val(RefEnr.n0)
                        .n1 = Val(RefEnr.n1)
                        .Nom1 = RefEnr.Nom1
                        .nref = 0
                        .col = -1
                        .ProfilMince = InStr(UCase(RefEnr.title), "<MINCE>")
                        debpo = InStr(UCase(RefEnr.title), "<ROLLING=")
                        If debpo > 0 Then
                            .RollingType = Val(Mid(RefEnr.title, debpo + 9))
                        End If
                    End With
                Else
                    ' Digit records increment gam(ngam).nref. A digit record before any range
                    ' header would index gam(0).
                    If DebutGam < "0" Or DebutGam > "9" Then
                        Exit Do
                    Else
                        gam(ngam).nref = gam(ngam).nref + 1
                    End If
                End If
                posenr = posenr + 1
            Loop
            ficpro = f
        End If


        ' ******************** VERIF_PROF2 *************************************

        cumulref = 1
        ' cumul is the record number of each range header. With cumulref starting at 1 and nref 3
        ' for range 1, range 1 gets 1 and range 2 gets 5, because each range uses 1 header plus
        ' its references.
        For i = 1 To ngam
            gam(i).cumul = cumulref
            cumulref = cumulref + (1 + gam(i).nref)
            NomProfExport(i) = ""

            gam(i).numat = 0
            gam(i).nugam3D = 0
            gam(i).NEXT_nugam = 0
            gam(i).NEXT_nuref = 0

            gam(i).PREV_nugam = 0
            gam(i).PREV_nuref = 0
        Next i


        ' On cherche les  relations 3D    «   symétriquement   en miroir » de la gamme   ; exemple : pour ssÏ8x4 (ssÏ8x4_) , 'sh8x4


        For i = 1 To ngam

            ' A range whose name ends with "_" is paired with the same name without the "_". The
            ' "_" range stores the positive index of its partner, and the partner stores the
            ' negative index back.
            If strRight(gamlu(i), "_") Then

                nomgam3D = StrDelRight(gamlu(i), 1)

                For nug = 1 To ngam
                    If gamlu(nug) = nomgam3D Then
                        gam(i).nugam3D = nug
                        gam(nug).nugam3D = -i
                        Exit For
                    End If
                Next

            End If

        Next i


        ' **************** Ajout 2009 *****

        ' ---------------------------------------------------------------------------------------------------
        ' Ajout de la  lecure des fichiers Export et Affichage


        Load_CvPrf_Aff(Fic_CvPrf_Aff)


        Load_CvPrf_Export(Fic_CvPrf_Export)

        ' The material and colour side files are matched against gamlu, the upper-cased trimmed
        ' names read above.
        LectProfAux("PROF_MAT.MLX", 1, gamlu)

        LectProfAux("GAMM_COL.MLT", 2, gamlu)
        ' ---------------------------------------------------------------------------------------------------

        If rac = "JV" Or rac = "MX" Then Load_Prof_MiniOptim()



        ' on lit les prix des profilés dans le fichier melody.Mlx-t
        Profil_Fournisseur = GCfgStr("MELODY", "PROFILS_FOURNISSEUR", dprg & "DEFAUT.ML_PRF_PRX")
        ' Prices come from the file named in the PROFILS_FOURNISSEUR setting, or from
        ' DEFAUT.ML_PRF_PRX in dprg when no setting exists.
        PrixProfils_Load(Profil_Fournisseur)

        ' on charge les profilés obsolètes

        Dim NomficObso As String
        Dim Obsol As Boolean

        Obsol = False
        If nufic_vis_prf <> 0 Then FileClose(nufic_vis_prf)

        NomficObso = dprg & "PRO_OBSO.MLX"
        nufic_vis_prf = FreeFile()
        ' The obsolete-profile file is opened random-access with a record length of one Boolean
        ' and stays open in nufic_vis_prf. Any previous handle is closed first.
        FileOpen(nufic_vis_prf, NomficObso, OpenMode.Random, , , Len(Obsol))


        ' ******* Ajout FIN *****


        ' --------------------------------------------------------------------------------------------------------
        ' lecture des fichiers section père-fils
        ' -------------------------------------------------------------------------------------------------------

        NomFic = Dir(dprg & "*.ML_SEC")
        reponse = NomFic
        Do While reponse > ""

            ' Removes the 7-character ".ML_SEC" extension. A remaining name such as "HEA 200"
            ' names one reference, while a name without a space names a whole range.
            reponse = StrDelRight(reponse, 7)

            nug = InStr(reponse, " ")

            If nug > 0 Then ' il faut lire le référence du profile
                nomgam3D = UCase(Trim(Left(reponse, nug - 1)))
                nrefx = Math.Abs(Val(Mid(reponse, nug + 1)))
                profnu(nomgam3D, nrefx, i, nuref, nu)
                If nu > 0 Then
                    reponse = "Le fichier " & NomFic & " ne correspond à aucun profilé de la gamme " & nomgam3D
                    his("'" & reponse, False)
                    If miseaupoint Then MsgBox(reponse)
                Else
                    ' The reference flag uses the same nugam*101+nuref key as the rest of the
                    ' module.
                    gamref(i * 101 + nuref).FicSec = True
                End If
            Else      ' on suppose que l'on a une gamme
                nomgam3D = UCase(Trim(reponse))
                ' For a range-only file, nu = 1 is treated as an unknown range, and the message is
                ' logged and shown in debug mode.
                profnu(nomgam3D, 0, i, 0, nu)
                If nu = 1 Then
                    reponse = "Le fichier " & nomgam3D & " ne correspond à aucune gamme de profilés"
                    his("'" & reponse, False)
                    If miseaupoint Then MsgBox(reponse)
                Else
                    gam(i).FicSec = True
                End If
            End If

            reponse = Dir()
            NomFic = reponse
        Loop

        ' chargement des gammes suivantes
        Load_Prf_Suivant()


    End Sub
    ''' <summary>
    ''' Rebuilds the next/previous chains between ranges from prof_suiv.mlx. All pointers are
    ''' cleared first, so an absent file leaves every range unchained.
    ''' </summary>
    Public Sub Load_Prf_Suivant()

        ' ************************************
        '   chargement du fichie rdes profilés suivants  dans gam(ngam)
        ' ****************************************************

        Dim nomFichier As String
        Dim chemin_nomFichier As String
        Dim Nomgam(10) As String
        Dim ngamx As Short
        Dim nf As Short
        Dim i, ii As Short
        Dim strmsgErr As String
        Dim Buf As String
        Dim Erreur As Boolean

        Dim ing(10) As Short

        nomFichier = "prof_suiv.mlx"
        chemin_nomFichier = dprg & nomFichier
        For ii = 1 To ngam
            With gam(ii)
                .NEXT_nugam = 0
                .NEXT_nuref = 0

                .PREV_nugam = 0
                .PREV_nuref = 0
            End With
        Next ii

        If Not FichierExiste(chemin_nomFichier) Then Exit Sub
        strmsgErr = ""

        nf = FreeFile()
        FileOpen(nf, chemin_nomFichier, OpenMode.Input)
        Do While Not EOF(nf)

            Buf = LineInput(nf)
            Buf = Trim(Buf)
            ' Lines starting with an apostrophe are comments and are skipped.
            If StrLeft(Buf, "'") Then GoTo suivant

            Buf = UCase(Buf)

            ' Each line holds up to 10 range names separated by spaces. Every adjacent pair of
            ' names is linked.
            DecompString(Buf, " ", 10, Nomgam, ngamx)

            Erreur = False

            ' When any name is unknown, it is added to the error text and the whole line is
            ' skipped, so a chain is never partially built.
            For i = 1 To ngamx
                ing(i) = QnuGam(Nomgam(i))
                If ing(i) = 0 Then
                    strmsgErr = strmsgErr & " " & Nomgam(i)
                    Erreur = True
                End If
            Next i

            If Erreur = False Then

                ' construire les pointeurs sur les gammes  précédentes
                For i = 2 To ngamx
                    ' For the line "A B C", B points back to A and C points back to B. The
                    ' previous reference is set to 999.
                    ii = ing(i)
                    gam(ii).PREV_nugam = ing(i - 1)
                    gam(ii).PREV_nuref = 999
                Next i

                ' construire les pointeurs sur les gammes "suivantes"
                For i = 1 To ngamx - 1
                    ' For the same line, A points to B and B points to C, each with next reference
                    ' 1. The last range keeps NEXT_nugam at 0.
                    ii = ing(i)
                    gam(ii).NEXT_nugam = ing(i + 1)
                    gam(ii).NEXT_nuref = 1
                Next i


            End If 'Erreur

suivant:
        Loop

        ' All unknown names from the file are reported together in a single message at the end.
        If strmsgErr > "" Then
            i = -21
            MsgBox(msgout(i, strmsgErr), , "Fichier " & nomFichier)
        End If

        FileClose(nf)

    End Sub
    ''' <summary>
    ''' Loads export aliases from dprg &amp; f &amp; ".cv_prf" into NomProfExport and saves f as the
    ''' FIC_CVPRF_EXPORT setting. The ranges must already be loaded, because names are matched
    ''' against gam().nom.
    ''' </summary>
    Public Sub Load_CvPrf_Export(ByVal f As String)

        ' ----------------------------------------------
        '   ajout Mars 2009
        ' ----------------------------------------------
        '   ATTENTION ne charger apres  on doit  charger les gammes et générer les pointres  CumNgam
        ' ----------------------------------------------


        Dim i As Short
        Dim rep As String
        Dim NomGam(300) As String
        For i = 1 To ngam
            NomProfExport(i) = ""
            NomGam(i) = UCase(Trim(gam(i).nom))
        Next i

        rep = f
        ' An empty f, or a missing file, leaves every export alias cleared.
        If rep > "" Then
            If FichierExiste(dprg & rep & ".cv_prf") Then
                Fic_CvPrf_Export = rep
                LectProfAux(Fic_CvPrf_Export & ".cv_prf", 4, NomGam)
                WCfgStr("MELODY", "FIC_CVPRF_EXPORT", f)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads material/alias pairs from dprg &amp; f &amp; ".cv_mat" into NomMateriauExport.
    ''' Comparisons ignore case.
    ''' </summary>
    Public Sub Load_CvMat_Export(Optional ByVal f As String = "")

        Dim alias_Renamed As String = ""
        Dim rep As String
        Dim Mat As String = ""
        Dim nomFic As String
        Dim nufic, i As Short


        For i = 1 To NBMATER
            NomMateriauExport(i) = ""
        Next

        ' An empty argument reuses the file name from the previous load, held in Fic_CvMat_Export.
        If f = "" Then f = Fic_CvMat_Export
        rep = f
        If rep > "" Then

            nomFic = dprg + f + ".cv_mat"
            If Not FichierExiste(nomFic) Then Exit Sub

            Fic_CvMat_Export = f
            nufic = FreeFile()
            FileOpen(nufic, nomFic, OpenMode.Input)

            Do While Not EOF(nufic)
                Input(nufic, Mat)
                Input(nufic, alias_Renamed)
                Mat = UCase(Mat)
                ' A pattern containing *, ? or # is applied through CompJoker to every material it
                ' matches. When several lines match the same material, the later line wins.
                If InStr(Mat, "*") Or InStr(Mat, "?") Or InStr(Mat, "#") Then
                    For i = 1 To NBMATER
                        If CompJoker(Mat, UCase(NomMateriau(i))) Then
                            NomMateriauExport(i) = alias_Renamed
                        End If
                    Next i
                Else
                    ' An exact name is compared against every material without stopping early, so
                    ' all materials with that name receive the alias.
                    For i = 1 To NBMATER
                        If Mat = UCase(NomMateriau(i)) Then
                            NomMateriauExport(i) = alias_Renamed
                        End If
                    Next i
                End If
            Loop
            FileClose(nufic)
            WCfgStr("MELODY", "FIC_CVMAT_EXPORT", f)

        End If
    End Sub
    ''' <summary>
    ''' Loads display aliases into NomProfAlias from a .cv_prf file and saves the name as
    ''' FIC_CVPRF_AFF. When f is empty, the current export file name is used instead.
    ''' </summary>
    Public Sub Load_CvPrf_Aff(Optional ByVal f As String = "")

        ' lect du fichier .cv_aff
        ' critique car prerequise avant le chargement du fichier .cv_Export

        Dim nomFic As String

        Dim NomGams(300) As String
        Dim rep As String
        Dim i As Short

        ' -----------------------------------------------------------------------------------------
        ' ajout mars 2009
        ' ----------------------------------------------------------------------------------------

        For i = 1 To ngam
            NomProfAlias(i) = ""
            NomGams(i) = UCase(Trim(gam(i).nom))
        Next i


        If f = "" Then f = Fic_CvPrf_Export

        rep = f
        If rep > "" Then
            nomFic = dprg & rep & ".cv_prf"
            If FichierExiste(nomFic) Then
                Fic_CvPrf_Aff = f
                LectProfAux(nomFic, 0, NomGams)
                WCfgStr("MELODY", "FIC_CVPRF_AFF", f)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads a file of name/value pairs and stores each value on the ranges whose name matches.
    ''' nuTypFicAuX selects the format: 0 or 4 for an alias, 1 for a material name, and 2 for a
    ''' numeric value. A missing file, or a read error, ends the routine quietly with the file
    ''' closed.
    ''' </summary>
    Private Sub LectProfAux(ByRef NomFicAux As String, ByRef nuTypFicAuX As Short, ByRef NomGam() As String)
        ' variables "int " indispemsables  pour  gosub

        Dim nuref As Integer
        Dim numat As Short

        Dim alias_Renamed As String = ""
        Dim nomMate As String = ""
        Dim Buf As String = ""
        Dim nufic As Short
        Dim i As Short


        On Error GoTo erreur

        Dim nomFic As String = NomFicAux
        With My.Computer.FileSystem
            ' Only a name with no ":" and no "\" is treated as relative and prefixed with dprg.
            If ((InStr(nomFic, ":") = 0) And (InStr(nomFic, "\") = 0)) Then nomFic = dprg + nomFic
            If Not .FileExists(nomFic) Then GoTo suite
        End With

        nufic = FreeFile()
        FileOpen(nufic, nomFic, OpenMode.Input)
        Do While Not EOF(nufic)

            ' For type 1, the material name is converted to its number here, so sav_gosub receives
            ' the index.
            Select Case nuTypFicAuX
                Case 0, 4
                    Input(nufic, Buf) : Input(nufic, alias_Renamed)
                Case 1
                    Input(nufic, Buf) : Input(nufic, nomMate)
                    numat = NuMaterio(nomMate, False)
                Case 2
                    Input(nufic, Buf) : Input(nufic, nuref)
            End Select

            Buf = UCase(Buf)
            ' A wildcard pattern is applied to every matching range. An exact name stops at the
            ' first range with that name.
            If InStr(Buf, "*") Or InStr(Buf, "?") Or InStr(Buf, "#") Then
                For i = 1 To ngam
                    If CompJoker(Buf, NomGam(i)) Then
                        Call sav_gosub(numat, i, nuTypFicAuX, alias_Renamed, nuref)
                    End If
                Next i
            Else
                For i = 1 To ngam
                    If Buf = NomGam(i) Then
                        Call sav_gosub(numat, i, nuTypFicAuX, alias_Renamed, nuref)
                        Exit For
                    End If
                Next i
            End If
        Loop
suite:

        If nufic <> 0 Then FileClose(nufic)
        Exit Sub

' The error is only logged. Resume suite then closes the file.
erreur:
        his("erreur de lecture fichier " & nomFic, False) : Resume suite

    End Sub
    ''' <summary>
    ''' Stores one value for range nugam according to the file type: 0 sets the display alias, 1 the
    ''' material number, 2 the col field, and 4 the export alias. Any other type stores nothing.
    ''' </summary>
    Private Sub sav_gosub(ByRef numat As Short, ByRef nugam As Short, ByRef nuTypFicAuX As Short, ByRef alias_Renamed As String, ByRef nucol As Integer)  ' NUCOL-int : a pris la place de NUCOL:Short
        With gam(nugam)
            Select Case nuTypFicAuX
                Case 0
                    NomProfAlias(nugam) = alias_Renamed
                Case 1
                    .numat = numat
                Case 2
                    .col = nucol
                Case 4
                    NomProfExport(nugam) = alias_Renamed

            End Select
        End With
    End Sub
End Module
