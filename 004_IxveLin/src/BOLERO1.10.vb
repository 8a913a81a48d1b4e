' Helper routines for joint design: tracking extreme group values, joining per-attachment bar data
' into text, filling label-template combo boxes, merging plates and bill-of-material entries, and
' saving data files. Most routines share module-level state such as ATT_typ, fic, disc, uRTF and
' the Métré_* counters and arrays. The Métré lists must therefore be reset with the _ini routines,
' filled with the _add routines and then written by the Save routines, in that order. Saving goes
' through AutoSaveBLF or BL_SaveATTas into SaveDATA, while OnSaveBLF takes a saved name and
' updates the caption, the working folder, the graphic-options file and the optional note.
Imports Microsoft.VisualBasic.Compatibility
Imports RTFENGINECOMLib

Partial Module BOLERO1

#Region "GRP / GOU_GRP"
    ''' <summary>
    ''' Keeps the largest positive eff with its identifiers; zero or negative eff never replaces it.
    ''' With a stored v of 2.5, eff=3 replaces it and eff=2 does not.
    ''' </summary>
    Public Sub Max_MaxGRP(ByRef MAXGRP As t_MaxNfo, ByVal eff As Single, ByRef nucmb As t_NewNuCmb, ByRef nuatt As Short, ByRef nubar As Short)
        If eff > 0 And eff > MAXGRP.v Then
            MAXGRP.v = eff
            MAXGRP.nucmb = nucmb
            MAXGRP.nuatt = nuatt
            MAXGRP.nubar = nubar
        End If
    End Sub
    ''' <summary>
    ''' Mirror of Max_MaxGRP for the most negative value: with a stored v of -3, eff=-4 replaces it,
    ''' and zero or positive eff is ignored.
    ''' </summary>
    Public Sub Max_MinGRP(ByRef MAXGRP As t_MaxNfo, ByVal eff As Single, ByRef nucmb As t_NewNuCmb, ByRef nuatt As Short, ByRef nubar As Short)
        If eff < 0 And eff < MAXGRP.v Then
            MAXGRP.v = eff
            MAXGRP.nucmb = nucmb
            MAXGRP.nuatt = nuatt
            MAXGRP.nubar = nubar
        End If
    End Sub
    ''' <summary>
    ''' Joins the num of bar nubar for attachments 1 to nbAtt, separated by spaces; Trim drops the
    ''' leading space. Nums 4, 7 and 9 give "4 7 9", and nbAtt=0 gives an empty string.
    ''' </summary>
    Public Function ATT_Info_LstBar(ByRef nubar As Short) As String
        Dim J As Short, mot As String = ""
        For J = 1 To nbAtt
            mot = mot & " " & ATT_info(J).bar(nubar).num
        Next
        ATT_Info_LstBar = Trim(mot)
    End Function
    ''' <summary>
    ''' Same walk as ATT_Info_LstBar, but it joins each bar's grp.
    ''' </summary>
    Public Function ATT_Info_Lstgrp(ByRef nubar As Short) As String
        Dim J As Short, mot As String = ""
        For J = 1 To nbAtt
            mot = mot & " " & ATT_info(J).bar(nubar).grp
        Next
        ATT_Info_Lstgrp = Trim(mot)
    End Function
#End Region

#Region "MENU"
    ''' <summary>
    ''' Switches the drawing mode of the current attachment type between 0 and 1; types outside 1 to
    ''' 30 are left unchanged.
    ''' </summary>
    Public Sub bascule_PERSPECTIVE()
        If ATT_typ < 1 Or ATT_typ > 30 Then Exit Sub
        Dim na As Integer = ATT_typ
        Select Case ATT_typ
            ' These types only have mode 0, so the message appears when the user asks for the
            ' other mode, and the mode is then forced back to 0.
            Case e_JType.enc, e_JType.Base_Isection, e_JType.AngleGusset, e_JType.Tube  'forcément 0
                If OptAffAtt(na).ModeDessin = 0 Then MsgBox("Perspective non disponible")
                OptAffAtt(na).ModeDessin = 0
            Case Else
                ' 1 - mode turns 0 into 1 and 1 into 0; recadre is called only after a real
                ' switch.
                OptAffAtt(na).ModeDessin = 1 - OptAffAtt(na).ModeDessin
                recadre()
        End Select
    End Sub
    Public Sub AjoutPP(ByRef nucas As Short, ByVal allways As Boolean)
    End Sub
#End Region

#Region "TAILLES CONSEILLEES POUR LA MANIPULATION DES BOULONS"
    ''' <summary>
    ''' Clears before adding, so repeated calls never duplicate entries; each item is a template
    ''' with braced fields.
    ''' </summary>
    Public Sub ini_cmbGOU_BOU(ByRef cmb As ComboBox)
        With cmb
            .Items.Clear()
            .Items.Add("d={DIA}")
            .Items.Add("dtr={DTR}")
            .Items.Add("xg={XG} yg={YG}")
            .Items.Add("{XL} {YL}")
            .Items.Add("{XR}")
            .Items.Add("num={NUM}")
            .Items.Add("diagonale={GRP}")
            .Items.Add("num={GRP}.{NDX}")
            .Items.Add("{GRP}.{NDX};d={DIA};dtr={DTR};x={XL};y={YL}")
            .Items.Add("dir={DIR}degrés")
            .Items.Add("{TXTRV}")
        End With
    End Sub
    Public Sub ini_cmbGOU_COINS(ByRef cmb As ComboBox)
        With cmb
            .Items.Clear()
            .Items.Add("num={NUM}")
            .Items.Add("xg={XG} yg={YG}")
            .Items.Add("{XL} {YL}")
            .Items.Add("{XR}")
            .Items.Add("ang={ANG}degrés")
            .Items.Add("dir={DIR}degrés")
            .Items.Add("{XG};{YG}")
        End With
    End Sub
    Public Sub ini_cmbGOU_BORDS(ByRef cmb As ComboBox)
        With cmb
            .Items.Clear()
            .Items.Add("num={NUM}")
            .Items.Add("long={LNG} {UDIM}")
            .Items.Add("ang={ANG}degrés")
            .Items.Add("{LNG1}")
            .Items.Add("{ANG1}")
        End With
    End Sub
#End Region

#Region "PLAT"
    ''' <summary>
    ''' Merges plates into pla: a plate with the same e, rounded b, rounded L, material and nurev
    ''' only adds n to its count. Otherwise it is appended at npla+1, so pla must already have room
    ''' there. Example: a stored plate with n=2 plus an identical one with n=3 gives n=5.
    ''' </summary>
    Public Sub PLA_Empile(ByRef bb As Single, ByRef ee As Single, ByRef LL As Single, numat As Short, ByRef nurev As Short, ByRef npla As Short, ByRef pla() As t_PLR, Optional ByRef n As Short = 1)
        ' b and L are rounded to 3 decimals before comparing and storing, so values that differ by
        ' less than 0.0005 merge; e is compared unrounded.
        Dim bbb As Single = Math.Round(bb, 3), lll As Single = Math.Round(LL, 3), bboucle As Short, ll_pla As Integer
        For bboucle = 1 To npla
            ll_pla = bboucle
            If ee = pla(ll_pla).e And bbb = pla(ll_pla).b And lll = pla(ll_pla).l And numat = pla(ll_pla).numat And nurev = pla(ll_pla).nurev Then
                pla(ll_pla).n = pla(ll_pla).n + n
                Exit Sub
            End If
        Next
        npla = npla + 1
        ll_pla = npla
        pla(ll_pla).e = ee
        pla(ll_pla).b = bbb
        pla(ll_pla).l = lll
        pla(ll_pla).numat = numat
        pla(ll_pla).nurev = nurev
        pla(ll_pla).n = n
    End Sub
#End Region

#Region "TOOLS"
    ''' <summary>
    ''' Writes the first nberr error messages either as a one-column RTF table or as plain lines on
    ''' file Nued.
    ''' </summary>
    Public Sub Ed_LstErr(ByVal nberr As Short, ByRef lsterr() As String, Optional ByRef rtf As GrRtfDocumentEngine = Nothing, Optional ByRef titre As Boolean = False)
        Dim txt As String = "", i As Short
        Dim ltit As String = msgout(-768, "", "", "")
        If uRTF Then
            ' With titre, the heading is written as an RTF title and the table has no caption;
            ' without it, the heading text becomes the table caption.
            If titre Then rtfPtitre(rtf, ltit, "", False, False, False, False, False, False) Else txt = ltit
            RTFtab_Raz()
            RTFtab_inicol(1, "", 17, "", "", 1, "G", 5)
            RTFtab_Start(rtf, txt, True, False, False, 0)
            For i = 1 To nberr
                RTFtab_text(1) = lsterr(i)
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            Next
            RTFtab_end(rtf, False)
        Else
            ' Plain-text branch: heading through ptitre, then one line per error, then stl.
            ptitre(ltit, False, True)
            For i = 1 To nberr
                PrintLine(Nued, lsterr(i))
            Next
            stl()
        End If
    End Sub
    ''' <summary>
    ''' Runs the calculation module that matches ATT_typ; any type not listed does nothing, and enc
    ''' and Base_Isection share BLcalcul.
    ''' </summary>
    Public Sub ATT_Calcul()
        Select Case ATT_typ
            Case e_JType.Pied_TubeCirc_BRD : BL14_PiedCirc_BRD.BL14_calcul()
            Case e_JType.Pied_TubeCirc_PLA : BL13_PiedCirc_PLA.BL13_calcul()
            Case e_JType.Base_RectTube : BL12_PiedRect.BL12_calcul()
            Case e_JType.TubeSoudure : BL11_Module_AttTUBE_Soudés.BL11_calcul()
            Case e_JType.TubeGusset : BL10_Module_AttTUBE_Gousset.BL10_calcul(Nothing)
            Case e_JType.TubeBride : BL09_Module_AttTUBE_Brides.BL09_calcul()
            Case e_JType.Enc_PouPot : BL08_Module_EncPotPou.BL08_calcul()
            Case e_JType.Enc_PouPou : BL07_Module_EncPouPou.BL07_calcul()
            Case e_JType.Splice1, e_JType.Splice2 : BL06_module_Eclissage.BL06_calcul()
            Case e_JType.Tube : BL05_module.BL05_calcul(Nothing)
            Case e_JType.AngleGusset : BL04_module_AttCORN_Gousset.BL04_calcul()
            Case e_JType.Clip_AngleSimple : BL03_module_ArtPou_corn.BL03_calcul()
            Case e_JType.Base_Isection : BLcalcul(False)
            Case e_JType.enc : BLcalcul(False)
            Case e_JType.Tool_PlaqNyMxMy : BL15_PlaqBou_NyMxMz.BL15_calcul()
        End Select
    End Sub
    Public Sub Bou_CouleurCollision()
        ' Bolts in collision are drawn with this colour and twice the normal bolt pen width.
        Gcolor(&H80FF)
        GDrawWidth(PEN_tab(penBOU).Width * 2)
    End Sub
#End Region

#Region "LIGNES TECHNIQUES DANS LES LISTING"
    ''' <summary>
    ''' Error block framed by blank lines, each line prefixed with an apostrophe, like the LSTBOU
    ''' lines from ATT_Métré_LstBou_SaveBLF.
    ''' </summary>
    Public Sub BL_SavBlkERR(ByRef nusav As Short, ByVal nberr As Short, ByRef lsterr() As String)
        Dim i As Short
        PrintLine(nusav)
        PrintLine(nusav, "'ERREURS")
        For i = 1 To nberr
            PrintLine(nusav, "'" & lsterr(i))
        Next i
        PrintLine(nusav)
    End Sub
#End Region

#Region "FICHIER"
    Public Sub AutoSaveBLF()
        ' The extension is BLF plus the type on two digits: type 7 gives "BLF07".
        Dim ATTx As String = "BLF" & VB6.Format(ATT_typ, "00")
        ' When called by AD and the initial name already ends with this extension, that file is
        ' reused.
        If StrRight(AD_InitialFileName, ATTx, False) And Called = e_Called.CalledBy_AD Then
            fic = AD_InitialFileName
        End If
        ' An empty name, or one whose extension belongs to another type, gets a new auto-numbered
        ' name.
        If fic = "" Or Not StrRight(fic, "." & ATTx, False) Then fic = newFileAutoNum(ATT_typ)
        SaveDATA(fic)
    End Sub

#Region "SAVE ATT as"
    ''' <summary>
    ''' Opens the save dialog with two filters, BLS and BLF for the current type, putting the one
    ''' chosen by BLS first and making it the default. Type 3 with BLS=False gives DefaultExt
    ''' "BLF03".
    ''' </summary>
    Public Sub BL_SaveATTas(Optional ByVal Path As String = "", Optional ByRef BLS As Boolean = False)
        Dim ftype As String, ext As String, S As String
        If Path = "" Then Path = disc
        If Path = dSTANDARD Then S = msgout(-891, "", "", "") Else S = "données"
        With MainForm.dia1Save
            .InitialDirectory = Path
            .Title = Ucase1(JType2Name(ATT_typ))
            ext = VB6.Format(ATT_typ, "00")
            ftype = IIf(BLS, "BLS", "BLF") & ext
            If BLS Then
                ftype = "BLS" & ext
                .DefaultExt = ftype
                .Filter = msgout(-836, "", "", "") & " (*." & ftype & ")|*." & ftype
                ftype = "BLF" & ext
                .Filter = .Filter & "|" & S & " (*." & ftype & ")|*." & ftype
            Else
                ftype = "BLF" & ext
                .DefaultExt = ftype
                .Filter = S & " (*." & ftype & ")|*." & ftype
                ftype = "BLS" & ext
                .Filter = .Filter & "|" & msgout(-836, "", "", "") & " (*." & ftype & ")|*." & ftype
            End If
            .FileName = ficref
            ' Removing the handler before adding it keeps exactly one subscription across repeated
            ' calls.
            RemoveHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
            AddHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
            .OverwritePrompt = False
            ' On cancel ftype stays empty, so nothing is saved below.
            If .ShowDialog() = DialogResult.OK Then ftype = .FileName Else ftype = ""
        End With
        If ftype > "" Then SaveDATA(ftype)
        ' The dialog folder goes back to disc whatever Path was used.
        MainForm.dia1Save.InitialDirectory = disc
    End Sub
#End Region

#Region "SAVE xsteel"
    Public Sub ATT_SaveXST()
        ' Only enc and Base_Isection can be exported; with no attachment a message says so, and
        ' every other type gets message 48.
        Select Case ATT_typ
            Case e_JType.Aucun : MsgBox("aucune attache en cours")
            Case e_JType.enc, e_JType.Base_Isection : BL_XST.ExportXST()
            Case Else : affmsg(48, "XSTEEL", "", "", "")
        End Select
    End Sub
#End Region

#End Region

#Region "AUTO SAVE BLG"
    ''' <summary>
    ''' Runs after a file fx is saved: recent list, caption, current file name, working folder,
    ''' graphic options and note.
    ''' </summary>
    Public Sub OnSaveBLF(ByRef fx As String)
        Dim FicPath$ = "", ext$ = "", s$ = "", ficBLG$
        Dim oldRTF As Boolean
        If MnuDer_FicBLF Then saveder(fx)
        maincaption(fx)
        fic = fx
        ' Fills FicPath, ext and ficref from fic; disc is rebuilt from FicPath & ext.
        DecompNomFic(fic, FicPath, ext, ficref, s)
        ' Drives A: and B: and the standard folder are never stored as the working folder.
        If FicPath <> "A:" And FicPath <> "B:" And Not StrLeft(fx, dSTANDARD, False) Then
            disc = FicPath & ext
            savDisc("")
        End If
        If OptAffAtt(ATT_typ).AutoSave Then
            ' Drops the last 5 characters (the BLFnn extension) and appends BLG plus the type:
            ' "a.BLF07" becomes "a.BLG07".
            ficBLG = StrDelRight(fx, 5) & "BLG" & VB6.Format(ATT_typ, "00")
            OPTGRA_save(ficBLG, False, True)
        End If
        ' RTF notes need the RTF engine; if it is missing, the option is turned off for this
        ' session, and saved to the configuration only if the user answers Yes.
        If AD_onSAVE_Note = 2 Then
            If Not test_dllRTF_inMemory(True) Then
                AD_onSAVE_Note = 0
                s = "Impossible de générer par défaut une note au format RTF" & vbCr & "Voulez-vous désactiver l'option 'Note sur Sauve' ?" & vbCr & vbCr & _
                "(aprés avoir régler le problème, vous pourrez la réactiver par l'onglet 'Interface' du menu 'Options\Environnement'"
                If MsgBox(s, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    wcfgInt("ML_ATT.AD", "ONSAVE_NOTE", AD_onSAVE_Note)
                End If
            End If
        End If
        ' Notes are generated only when called by AD: option 1 as plain text, option 2 as RTF.
        ' uRTF is restored afterwards so the caller's output mode is unchanged.
        Select Case Called
            Case e_Called.CalledBy_AD
                Select Case AD_onSAVE_Note
                    Case 1
                        oldRTF = uRTF : uRTF = False
                        generNdcAss(-1)
                        uRTF = oldRTF
                    Case 2
                        oldRTF = uRTF : uRTF = True
                        generNdcAss(-1)
                        uRTF = oldRTF
                End Select
        End Select
    End Sub
#End Region

#Region "UTILISEE POUR LES SILHOUETTES DES CLIPS EN LST ET BRANCHEMENT PAR METRE"
    ''' <summary>
    ''' Only the counters are reset; old array entries are overwritten by later adds.
    ''' </summary>
    Public Sub ATT_Métré_LstBou_ini()
        Métré_nBou = 0
    End Sub
    Public Sub ATT_Métré_LstSec_ini()
        Métré_nSec = 0
        Métré_nGou = 0
    End Sub
    ''' <summary>
    ''' Adds bolts to the bill of materials, merging with an entry of the same label, diameter,
    ''' class and length. A zero diameter is ignored.
    ''' </summary>
    Public Sub ATT_Métré_LstBou_add(ByRef lib_Renamed As String, ByRef Nb As Short, ByVal dia As Short, ByVal cls As Single, Optional ByVal lng As Single = 0)
        If dia = 0 Then Exit Sub
        ' Rounds the length up to a whole number: 12.3 gives 13, while 12.0 stays 12 because 12.49
        ' rounds down.
        If lng > 0 Then lng = Math.Round(lng + 0.49)
        Dim i As Short
        For i = 1 To Métré_nBou
            With Métré_Bou(i)
                If .lib_Renamed = lib_Renamed And .dia = dia And .cls = cls And .lng = lng Then
                    .Nb = .Nb + Nb
                    Exit Sub
                End If
            End With
        Next
        ' Once the array is full, new kinds of bolt are not stored, though existing kinds still
        ' merge.
        If Métré_nBou = UBound(Métré_Bou) Then Exit Sub
        Métré_nBou = Métré_nBou + 1
        With Métré_Bou(Métré_nBou)
            .lib_Renamed = lib_Renamed
            .Nb = Nb
            .dia = dia
            .cls = cls
            .lng = lng
        End With
    End Sub
    Public Sub ATT_Métré_LstBou_SaveUTI(ByRef att_num As Short)
        Dim i As Short
        ' Block header with the bolt count, then one record per bolt.
        Call savUTI_blkBOU(Métré_nBou, att_num)
        For i = 1 To Métré_nBou
            With Métré_Bou(i)
                Call savUTIBOU(.lib_Renamed, .Nb, .dia, .cls, .lng)
            End With
        Next
    End Sub
    Public Sub ATT_Métré_LstSec_SaveUTI(ByRef att_num As Short)
        Dim i As Short, txt1$, txt2$, sgou$
        ' The header count covers sections and gussets together, since both are written in this
        ' block.
        Call savUTI_blkSEC(Métré_nSec + Métré_nGou, att_num)
        For i = 1 To Métré_nSec
            With Métré_Sec(i)
                Call savUTISEC(.sec, .numat, .nurev, .lng, .Nb, .fact)
            End With
        Next
        For i = 1 To Métré_nGou
            sgou = Métré_GouNom(Métré_Gou(i))
            With Métré_Gou(i)
                ' A gusset with no material is written as S235, and one with no nurev as "_".
                txt1 = NomMateriau(IIf(.numat > 0, .numat, S235.nu))
                txt2 = IIf(.nurev > 0, rev(.nurev).nom, "_")
                ' savUTI_nulin is the shared line counter of the output file, so it must go up
                ' before each record; the last two fields are surf and twice surf.
                savUTI_nulin = savUTI_nulin + 1
                WriteLine(savUTI_nufic, savUTI_nulin, sgou, txt1, txt2, .e, .n, .surf, .surf * 2)
            End With
        Next
    End Sub
    ''' <summary>
    ''' Builds a gusset name from e and the two sides multiplied by 1000, smaller side first. For
    ''' example, e=0.01, h=0.2 and b=0.15 give "G10*150*200"; surf=0.03 adds "_S30000".
    ''' </summary>
    Public Function Métré_GouNom(ByRef GOU As t_Métré_Gou) As String
        Dim a As Single = GOU.h, b As Single = GOU.b, txt$
        If a > b Then swap(b, a)
        txt = "G" & Math.Round(GOU.e * 1000) & "*" & Math.Round(a * 1000) & "*" & Math.Round(b * 1000)
        If GOU.surf > 0 Then txt = txt & "_S" & Math.Round(GOU.surf * 1000000.0F)
        Métré_GouNom = txt
    End Function
    Public Sub ATT_Métré_LstBou_SaveBLF(ByRef nusav As Short)
        Dim J As Short
        PrintLine(nusav, "")
        ' Writes the count first, then one numbered line per bolt, with fields passed through
        ' ChgComma.
        PrintLine(nusav, "'LSTBOU_N " & Métré_nBou)
        For J = 1 To Métré_nBou
            PrintLine(nusav, "'LSTBOU_" & J & " " & ChgComma(Métré_Bou(J).lib_Renamed & " " & Métré_Bou(J).Nb & " " & Métré_Bou(J).dia & " " & Métré_Bou(J).cls & " " & Métré_Bou(J).lng, "", "", "", "", "", ""))
        Next
        PrintLine(nusav, "")
    End Sub
    ''' <summary>
    ''' Unlike bolts, sections are never merged: each call appends a new entry, so Métré_Sec must
    ''' have room. fact defaults to 0.001.
    ''' </summary>
    Public Sub ATT_Métré_LstSec_add(ByRef sec As t_section, ByRef numat As Short, ByRef nurev As Short, ByRef lng As Single, ByRef Nb As Short, Optional ByRef fact As Single = 0.001)
        Métré_nSec = Métré_nSec + 1
        With Métré_Sec(Métré_nSec)
            .sec = sec
            .numat = numat
            .nurev = nurev
            .lng = lng
            .Nb = Nb
            .fact = fact
        End With
    End Sub
    ''' <summary>
    ''' Gussets are also appended without merging, with n defaulting to 1; Métré_GouNom later names
    ''' each entry from e, b, h and surf.
    ''' </summary>
    Public Sub ATT_Métré_LstGou_add(ByRef surf As Single, ByRef numat As Short, ByRef nurev As Short, ByRef e As Single, ByRef b As Single, ByRef h As Single, Optional ByRef n As Short = 1)
        Métré_nGou = Métré_nGou + 1
        With Métré_Gou(Métré_nGou)
            .surf = surf
            .numat = numat
            .nurev = nurev
            .e = e
            .b = b
            .h = h
            .n = n
        End With
    End Sub
#End Region
End Module
