' Saves and reloads the column-base display options as a text file of keyword lines, and defines
' value records for rods, base results and stiffeners. Saving writes the common options through
' OPTGRA_Save_Cmn, then one line per group of BL2_* settings, with fields separated by spaces.
' Loading splits each line with DecompLineInput into the shared xac/xai/xas arrays and picks the
' target settings by the keyword. Keywords it does not know go to OPTGRA_Load_Cmn. The records
' that hold arrays need their Integer constructor to allocate them, and setFrom to copy them
' without sharing.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module BL02_module_PIEDS


    ''' <summary>
    ''' Holds one rod's values. VBFixedArray(10) gives zg an upper bound of 10, so 11 elements, but
    ''' a default instance has zg = Nothing until New(dummy) or setFrom allocates it.
    ''' </summary>
    Public Structure TTige
        Public d As Single
        Public dtr As Single
        Public n As Short
        <VBFixedArray(10)> Public zg() As Single
        Public Lsup As Single
        Public xg As Single
        ''' <summary>
        ''' The argument only selects this constructor, which a structure needs in order to run
        ''' ReDim. The value passed is ignored.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim zg(10)
        End Sub
        ''' <summary>
        ''' A plain structure assignment would copy only the reference to zg, so both copies would
        ''' edit one array. This method instead allocates a fresh zg sized to the source and copies
        ''' it element by element. UBound on val.zg requires that the source array is allocated.
        ''' </summary>
        Public Sub setFrom(ByVal val As TTige)
            d = val.d
            dtr = val.dtr
            n = val.n
            Lsup = val.Lsup
            xg = val.xg

            ' The new array takes the source's bounds rather than the fixed 10, so a source of any
            ' size copies in full.
            ReDim zg(UBound(val.zg))
            For i As Int16 = 0 To UBound(val.zg)
                zg(i) = val.zg(i)
            Next
        End Sub
    End Structure


    ''' <summary>
    ''' Writes the file from scratch in Output mode, so any previous content is lost. f is not
    ''' changed, despite ByRef.
    ''' </summary>
    Public Sub BL02_OPTGRA_save(ByRef f As String)

        Dim u As Short

        ' FreeFile returns an unused unit number, so this file does not collide with other files
        ' that are open.
        u = FreeFile()
        FileOpen(u, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        PrintLine(u, "")
        PrintLine(u, "REM Options d'affichage des pieds de poteaux")
        ' Empty lines are skipped by the loader, so these header lines do not disturb reloading.
        PrintLine(u, "")

        'Options Cmn
        Call OPTGRA_Save_Cmn(u, 2, "")

        ' The loader reads fields by position: the first three become BL2_VueElev, BL2_VueCote and
        ' BL2_VueDessus through xai(1..3), and the fourth becomes DxEntreVue through xas(4).
        ' Changing the order here without changing the loader swaps settings.
        PrintLine(u, "VUES       " & CStr(BL2_VueElev) & " " & CStr(BL2_VueCote) & " " & CStr(BL2_VueDessus) & " " & CStr(DxEntreVue))
        PrintLine(u, "TIGES      " & CStr(BL2_AffTige))
        ' The two literal zeros fill fields 1 and 2, which the loader ignores; it reads only
        ' fields 3 and 4. For example, "ELEV1      0 0 1 0" sets BL2_Elev_AffCot_Niveau from 1 and
        ' BL2_Elev_AffPlaquettes from 0.
        PrintLine(u, "ELEV1      " & "0 " & "0 " & CStr(BL2_Elev_AffCot_Niveau) & " " & CStr(BL2_Elev_AffPlaquettes))
        PrintLine(u, "ELEV1_COT  " & CStr(BL2_Elev_AffCot_LongBeche) & " " & CStr(BL2_Elev_AffCot_BarAncr))
        PrintLine(u, "DESSUS     " & CStr(BL2_Dessus_DessinPoteau) & " " & CStr(BL2_Dessus_Beche) & " " & CStr(BL2_Dessus_Tiges) & " " & CStr(BL2_Dessus_Plaquettes))
        PrintLine(u, "DESSUS_COT " & CStr(BL2_Dessus_AffCot_DimPlatine))
        PrintLine(u, "ELEV2      " & CStr(BL2_Côté_AffLignesCachées) & " " & CStr(BL2_Coté_AffPlaquettes))
        FileClose(u)

    End Sub

    ''' <summary>
    ''' Reads the file written by BL02_OPTGRA_save, or any file in the same keyword format. Lines
    ''' can appear in any order, and a later line with the same keyword overwrites the earlier one.
    ''' </summary>
    Public Sub BL02_OPTGRA_Load(ByVal f As String)

        Dim s As String
        Dim un As Short
        Dim DoZoomInit As Boolean
        Dim b As Integer

        Rem Tests d'ouverture d'un fichier
        If Not FichierExiste(f, False) And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
            ' This path is taken only when the name as given does not exist and has no drive colon
            ' or backslash. The standard folder is tried first.
            If FichierExiste(dSTANDARD & f, False) Then
                f = dSTANDARD & f
            Else
                ' The program-folder path is not checked here. The existence test right after
                ' reports a missing file through affmsg and leaves before anything is opened.
                f = dprg & f
            End If
        End If
        Rem Echaper s'il s'agit d'imbrications
        If Not FichierExiste(f, False) Then Call affmsg(-19, f, "", "", "") : Exit Sub

        un = FreeFile()
        FileOpen(un, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        Do While Not EOF(un)
            s = LineInput(un)
            ' Every comma becomes a dot before parsing, so a value written with a decimal comma
            ' reads the same as one with a point.
            Call remplace(s, ",", ".", -1)
            s = Trim(s)
            ' Blank lines and lines starting with an apostrophe are skipped, so neither reaches
            ' the keyword dispatch.
            If Not StrLeft(s, "'", False) And s > "" Then

                ' Fills the shared xac/xai/xas arrays from this line. As the save lines show,
                ' xac(1) is the keyword and xai(k) or xas(k) is the k-th value after it.
                DecompLineInput(s, " ")
                ' When the keyword ends with '*', the star is dropped and each '*' in the first
                ' value becomes a space. For example, "ABC* x*y" gives the keyword ABC and the
                ' text "x y", so a text value can hold spaces that the split would otherwise cut.
                If StrRight(xac(1), "*", False) Then
                    Call remplace(xac(2), "*", " ", -1)
                    xac(1) = Left(xac(1), Len(xac(1)) - 1)
                End If
                ' Upper-casing the keyword makes the Select match regardless of case.
                xac(1) = UCase(xac(1))

                b = 2

                Rem Options d'affichage des pieds de poteaux
                Select Case xac(1)

                    Case "VUES"
                        BL2_VueElev = xai(1)
                        BL2_VueCote = xai(2)
                        BL2_VueDessus = xai(3)
                        ' DxEntreVue is read from xas, the text form of the field, while the view
                        ' flags come from xai.
                        DxEntreVue = xas(4)

                    Case "TIGES"
                        BL2_AffTige = xai(1)

                    Case "ELEV1"
                        BL2_Elev_AffCot_Niveau = xai(3)
                        BL2_Elev_AffPlaquettes = xai(4)

                    Case "ELEV1_COT"
                        BL2_Elev_AffCot_LongBeche = xai(1)
                        BL2_Elev_AffCot_BarAncr = xai(2)

                    Case "DESSUS"
                        BL2_Dessus_DessinPoteau = xai(1)
                        BL2_Dessus_Beche = xai(2)
                        BL2_Dessus_Tiges = xai(3)
                        BL2_Dessus_Plaquettes = xai(4)

                    Case "DESSUS_COT"
                        BL2_Dessus_AffCot_DimPlatine = xai(1)

                    Case "ELEV2"
                        BL2_Côté_AffLignesCachées = xai(1)
                        BL2_Coté_AffPlaquettes = xai(2)


                    ' Every other keyword, including the lines written by OPTGRA_Save_Cmn, is left
                    ' to the common loader, which works on the xac/xai/xas arrays filled for this
                    ' line.
                    Case Else : Call OPTGRA_Load_Cmn(e_JType.Base_Isection)

                End Select
            End If
        Loop
        ' The resolved path is stored, not the name passed in, so it includes any folder added
        ' above.
        OptAff_FileName = f
        If MnuDer_FicAFF Then Call saveder(f)
        If DoZoomInit Then Call redess() : Call ZoomInit(False)
        FileClose(un)

    End Sub

    ''' <summary>
    ''' Returns c with every comma replaced by a dot, using a binary compare from position 1 with no
    ''' limit on count. For example, "1,5;2,25" becomes "1.5;2.25".
    ''' </summary>
    Public Function BL02_TplCodes(ByVal c As String) As String
        Dim t As String = ""
        Dim s As String = c
        Return Replace(s, ",", ".", 1, -1, CompareMethod.Binary)
    End Function

    ''' <summary>
    ''' Builds the notes in two steps that must run in this order: BL02_Lin_Notas fills the count
    ''' and the line and counter arrays, then BL_G_Notas consumes them.
    ''' </summary>
    Public Sub BL02_Graph_Notas()

        Dim ln() As String
        Dim cpt() As Short
        Dim nbl As Short

        ' Both arrays are sized to indices 0..100 before the filler runs, so it has 101 slots to
        ' write into.
        ReDim ln(100)
        ReDim cpt(100)
        Call BL02_Lin_Notas(nbl, ln, cpt)
        Call BL_G_Notas(nbl, ln, cpt)

    End Sub

    ''' <summary>
    ''' A default instance leaves lsterr, MaxNfo, MaxEff and the arrays inside TIG as Nothing.
    ''' Create it with New(0) before use, and copy it with setFrom rather than by assignment.
    ''' </summary>
    Public Structure t_Pied
        Public ENC_RAIDL_txtrv As Single    'top du chablon en Long
        Public ENC_RAIDT_txtrv As Single    'top du chablon en Transv
        Public Verif_PLA_soudable As Boolean
        Public nberr As Short
        <VBFixedArray(20)> Public lsterr() As String
        Public Beche_Lng As Single
        Public Calage_Ep As Single
        Public PRE_e As Single
        Public PRE_Pdia_tx As Single
        Public Platine_DiaTrou_Mode As e_TrouMode
        Public Platine_DiaTrou_ModeVal As Single
        Public Platine_DiaTrou_ValCal As Single
        Public Plaquette_Ep As Single
        Public Plaquette_Trou As Single
        Public Plaquette_Dim_Mode As e_TrouMode
        Public Plaquette_Dim_ModeVal As Single
        Public Plaquette_Dim_ValCal As Single
        Public Poto_SigAdm As Single
        ''' <summary>
        ''' TIG holds its own arrays, so setFrom copies it through TIG.setFrom instead of assigning
        ''' it.
        ''' </summary>
        Public TIG As t_PiedTige
        Public BET As t_PiedBeton
        Public TIG_tauS As Single
        Public TIG_dsq_Nadm As Single
        Public Tige_Add80 As Boolean
        Public Tige_TxMax As Single   'Taux de travail en compression
        Public Tige_Add80_Ap As Single
        Public Tige_SigAdm As Single   'Contrainte n elast de calcul
        Public Tige_TxMaxAdd80 As Boolean
        Public Tige_Add80_TxMax As Single   'Taux de travail en compression
        Public Tige_Add80_rapVN As Single   'Rapport effort normal / moment distrib
        Public Tige_Add80_Mu As Single   'Moment last ultime vis-vis NTu de la tige reprsentative
        Public Tige_Add80_Muv As Single   'Moment last ult vis-vis NTu
        Public Tige_Add80_nucmbmax As t_NewNuCmb
        Public Tige_Add80_nucmbmax_nupos As Short
        Public Tige_Add80_nucmbmax_Ry As Single
        Public Tige_Add80_nucmbmax_Rx As Single
        Public Tige_Add80_nucmbmax_Mz As Single
        Public Tige_Add80_Vy As Single
        Public Tige_Add80_Nx As Single
        Public Tige_Add80_Mz As Single

        Rem variables intermediaires
        Public tp_t1min As Single
        Public tp_t2min As Single
        Public PotoArt_Nt As Single
        Public PotoArt_s As Single
        Public PotoArt_ame_slimit As Single
        Public PotoArt_ame_Ntmax As Single
        Public PotoArt_pla_Ntmax As Single
        Public PotoArt_pla_a As Single		'Entraxe d'une coupe
        Public PotoArt_pla_a_f1 As String
        Public PotoArt_pla_a_f2 As String
        Public PotoArt_pla_b As Single		'Pince du pot par rapport aux chants
        Public PotoArt_pla_b_f1 As String
        Public PotoArt_pla_b_f2 As String
        Public PotoArt_pla_c As Single		  'Distance entre pied plat & chants
        Public PotoArt_pla_c_f1 As String
        Public PotoArt_pla_c_f2 As String
        Public PotoArt_pla_m As Single		  'Pince dans le sens du mouvement
        Public PotoArt_pla_m_f1 As String
        Public PotoArt_pla_m_f2 As String
        Public PotoArt_pla_PuEnc As Single
        Public PotoArt_pla_PuEnc_f1 As String
        Public PotoArt_pla_PuEnc_f2 As String
        Public PotoArt_pla_PuArt As Single
        Public PotoArt_pla_PuArt_f1 As String
        Public PotoArt_pla_PuArt_f2 As String
        Public PotoArt_pla_PuReel As Single
        Public PotoArt_pla_PuReel_f1 As String
        Public PotoArt_pla_PuReel_f2 As String
        Public PotoArt_pla_debord As Single
        Public PotoArt_pla_Ntmax_f1 As String
        Public PotoArt_pla_Ntmax_f2 As String
        Public MaxNb As Short       'Nb de cas les plus defavorables
        <VBFixedArray(20)> Public MaxNfo() As t_MaxNfo
        ''' <summary>
        ''' Upper bounds 20 and 3 give 21 rows of 4 values each.
        ''' </summary>
        <VBFixedArray(20, 3)> Public MaxEff(,) As Single

        ''' <summary>
        ''' The argument only selects this constructor: it sizes the arrays as their VBFixedArray
        ''' attributes say, and the rod's own list.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim lsterr(20)
            ReDim MaxNfo(20)
            ReDim MaxEff(20, 3)
            TIG = New t_PiedTige(0)
        End Sub

        ''' <summary>
        ''' Scalars and strings are assigned directly. The arrays are re-dimensioned to the source's
        ''' bounds and copied element by element, so the copy and the source share no array. Each
        ''' source array must be allocated, because UBound is taken on it.
        ''' </summary>
        Public Sub setFrom(ByVal val As t_Pied)
            ENC_RAIDL_txtrv = val.ENC_RAIDL_txtrv
            ENC_RAIDT_txtrv = val.ENC_RAIDT_txtrv
            Verif_PLA_soudable = val.Verif_PLA_soudable
            nberr = val.nberr
            Beche_Lng = val.Beche_Lng
            Calage_Ep = val.Calage_Ep
            PRE_e = val.PRE_e
            PRE_Pdia_tx = val.PRE_Pdia_tx
            Platine_DiaTrou_Mode = val.Platine_DiaTrou_Mode
            Platine_DiaTrou_ModeVal = val.Platine_DiaTrou_ModeVal
            Platine_DiaTrou_ValCal = val.Platine_DiaTrou_ValCal
            Plaquette_Ep = val.Plaquette_Ep
            Plaquette_Trou = val.Plaquette_Trou
            Plaquette_Dim_Mode = val.Plaquette_Dim_Mode
            Plaquette_Dim_ModeVal = val.Plaquette_Dim_ModeVal
            Plaquette_Dim_ValCal = val.Plaquette_Dim_ValCal
            Poto_SigAdm = val.Poto_SigAdm
            TIG.setFrom(val.TIG)
            BET = val.BET
            TIG_tauS = val.TIG_tauS
            TIG_dsq_Nadm = val.TIG_dsq_Nadm
            Tige_Add80 = val.Tige_Add80
            Tige_TxMax = val.Tige_TxMax
            Tige_Add80_Ap = val.Tige_Add80_Ap
            Tige_SigAdm = val.Tige_SigAdm
            Tige_TxMaxAdd80 = val.Tige_TxMaxAdd80
            Tige_Add80_TxMax = val.Tige_Add80_TxMax
            Tige_Add80_rapVN = val.Tige_Add80_rapVN
            Tige_Add80_Mu = val.Tige_Add80_Mu
            Tige_Add80_Muv = val.Tige_Add80_Muv
            Tige_Add80_nucmbmax = val.Tige_Add80_nucmbmax
            Tige_Add80_nucmbmax_nupos = val.Tige_Add80_nucmbmax_nupos
            Tige_Add80_nucmbmax_Ry = val.Tige_Add80_nucmbmax_Ry
            Tige_Add80_nucmbmax_Rx = val.Tige_Add80_nucmbmax_Rx
            Tige_Add80_nucmbmax_Mz = val.Tige_Add80_nucmbmax_Mz
            Tige_Add80_Vy = val.Tige_Add80_Vy
            Tige_Add80_Nx = val.Tige_Add80_Nx
            Tige_Add80_Mz = val.Tige_Add80_Mz
            tp_t1min = val.tp_t1min
            tp_t2min = val.tp_t2min
            PotoArt_Nt = val.PotoArt_Nt
            PotoArt_s = val.PotoArt_s
            PotoArt_ame_slimit = val.PotoArt_ame_slimit
            PotoArt_ame_Ntmax = val.PotoArt_ame_Ntmax
            PotoArt_pla_Ntmax = val.PotoArt_pla_Ntmax
            PotoArt_pla_a = val.PotoArt_pla_a
            PotoArt_pla_a_f1 = val.PotoArt_pla_a_f1
            PotoArt_pla_a_f2 = val.PotoArt_pla_a_f2
            PotoArt_pla_b = val.PotoArt_pla_b
            PotoArt_pla_b_f1 = val.PotoArt_pla_b_f1
            PotoArt_pla_b_f2 = val.PotoArt_pla_b_f2
            PotoArt_pla_c = val.PotoArt_pla_c
            PotoArt_pla_c_f1 = val.PotoArt_pla_c_f1
            PotoArt_pla_c_f2 = val.PotoArt_pla_c_f2
            PotoArt_pla_m = val.PotoArt_pla_m
            PotoArt_pla_m_f1 = val.PotoArt_pla_m_f1
            PotoArt_pla_m_f2 = val.PotoArt_pla_m_f2
            PotoArt_pla_PuEnc = val.PotoArt_pla_PuEnc
            PotoArt_pla_PuEnc_f1 = val.PotoArt_pla_PuEnc_f1
            PotoArt_pla_PuEnc_f2 = val.PotoArt_pla_PuEnc_f2
            PotoArt_pla_PuArt = val.PotoArt_pla_PuArt
            PotoArt_pla_PuArt_f1 = val.PotoArt_pla_PuArt_f1
            PotoArt_pla_PuArt_f2 = val.PotoArt_pla_PuArt_f2
            PotoArt_pla_PuReel = val.PotoArt_pla_PuReel
            PotoArt_pla_PuReel_f1 = val.PotoArt_pla_PuReel_f1
            PotoArt_pla_PuReel_f2 = val.PotoArt_pla_PuReel_f2
            PotoArt_pla_debord = val.PotoArt_pla_debord
            PotoArt_pla_Ntmax_f1 = val.PotoArt_pla_Ntmax_f1
            PotoArt_pla_Ntmax_f2 = val.PotoArt_pla_Ntmax_f2
            MaxNb = val.MaxNb
            ReDim lsterr(UBound(val.lsterr))
            ReDim MaxNfo(UBound(val.MaxNfo))
            ReDim MaxEff(UBound(val.MaxEff, 1), UBound(val.MaxEff, 2))

            Dim i As Integer
            Dim j As Integer
            For i = 0 To UBound(val.lsterr)
                lsterr(i) = val.lsterr(i)
            Next
            For i = 0 To UBound(val.MaxNfo)
                MaxNfo(i) = val.MaxNfo(i)
            Next
            ' Both dimensions are walked. With the default bounds, that is 21 × 4 = 84 values.
            For i = 0 To UBound(val.MaxEff, 1)
                For j = 0 To UBound(val.MaxEff, 2)
                    MaxEff(i, j) = val.MaxEff(i, j)
                Next
            Next
        End Sub

    End Structure

    ''' <summary>
    ''' Every field is a Single or an enum, so a plain assignment copies a full, independent value
    ''' and no setFrom is needed.
    ''' </summary>
    Public Structure t_BL2_ART_Raids
        Public ang As Single
        Public d_ext_raid As Single
        Public d_ext_raid_cal As Single
        Public ep_obliq As Single
        Public ep_horiz As Single
        Public pos As e_alignt_vertical
        Public larg As Single
        Public larg_cal As Single
        Public sig_Robliq As Single
        Public cis_Ame As Single
        Public sig_Rhoriz As Single
        Public txtrv As Single
        Public haut As Single
        Public haut_cal As Single
    End Structure

    ''' <summary>
    ''' Wraps a single stiffener record. Because that record holds only value fields, assigning a
    ''' t_bl2 copies all of its data.
    ''' </summary>
    Public Structure t_bl2
        Public R_Art As t_BL2_ART_Raids
    End Structure


End Module
