' Holds helpers for the connection types: it formats maximum efforts and section dimensions as
' text, edits the title-block template of each type, reads the plate charts from the SYSTEM file
' and interpolates in them, queues messages in batch mode, fills combo boxes and routes note
' loading, note saving and option dialogs to the module of each type. A chart value is computed in
' three steps. AbaqPlaqN_valeur checks a one-entry cache and, on the first call, has AbaqPlaq_Init
' read the chart's abscissas and curve parameters. AbaqPlaq_valeur then picks the curve or curves
' that bracket bc, and AbaqPlaq_Charger rereads the file for the ordinates of each curve.
' MsgBatch_Add fills MsgBatch and MsgBatch_Impr prints what it holds.
Imports System.Math
Partial Module BOLERO1

    ''' <summary>
    ''' For Base_Isection, returns Pied_numat and falls back to poto_numat when that is zero; for
    ''' any other type i is left as passed in.
    ''' </summary>
    Public Sub PLA_numat(ByRef i As Short)
        Select Case ATT_typ
            Case COMMUN.e_JType.Base_Isection
                i = Pied_numat
                If i = 0 Then i = poto_numat
        End Select
    End Sub

    ''' <summary>
    ''' Reads row LigneMax of effCM: column 2 for RX, column 1 for RY and column 3 for MZ, while CMB
    ''' gives the label of combination iCmbMax; any other code leaves w unchanged.
    ''' </summary>
    Private Sub EffMax_gosub(ByRef UW As String, ByRef w As String, ByRef LigneMax As Short,
                     ByRef iCmbMax As CmbAuto_Module.t_NewNuCmb)
        Select Case UW
            Case "RX" : w = valEFP(effCM(LigneMax, 2))
            Case "RY" : w = valEFP(effCM(LigneMax, 1))
            Case "MZ" : w = valMOM(effCM(LigneMax, 3))
            Case "CMB" : w = CasMax_Libellé(iCmbMax)
        End Select
    End Sub

    'VARIABLES VERSION 2000------------------------------------------------------------------------------
    Sub wSECTION(ByRef UW As String, ByRef w As String, ByRef p As METAL.Tprof, Optional ByRef f As Single = 1000)
        ' Each dimension is divided by f (1000 by default) before formatting; HW is h minus two
        ' flange thicknesses, so h = 300 and tf = 10.7 give 278.6 / 1000 = 0.2786 before valDIM.
        Select Case UW
            Case "H" : w = valDIM(p.h / f)
            Case "HW" : w = valDIM((p.h - 2 * p.tf) / f)
            Case "TW" : w = valDIM(p.tw / f)
            Case "B" : w = valDIM(p.b / f)
            Case "TF" : w = valDIM(p.tf / f)
            Case "R" : w = valDIM(p.r / f)
        End Select
    End Sub

    Public Sub BL_fenTPL(typ As COMMUN.e_JType)
        ' The template and file name of the type are copied into slot 0 of the dialog's working
        ' values, and they are copied back only when the dialog returns a non-zero ML_retour, so
        ' cancelling changes nothing.
        If typ = COMMUN.e_JType.Aucun Then Exit Sub
        Dim f As String
        Aff_Tpl(0) = BL_Tpl(typ, 0)
        TPL_FileName(0) = BL_TPL_FileName(typ, 0)
        OptAff_Tpl.Text = "Cartouche pour type d'attaches n°" & CStr(typ)
        OptAff_Tpl.ShowDialog()
        If ML_retour = 0 Then Exit Sub
        ' The configuration is saved under a prefix built from the type number; type 2, for
        ' example, gives "BL2_".
        f = "BL" & CStr(typ) & "_" : TPL_STD_SaveCfg(f)
        BL_Tpl(typ, 0) = Aff_Tpl(0)
        BL_TPL_FileName(typ, 0) = TPL_FileName(0)
        redess()
    End Sub

    Public Sub BL_TPL_Form_KeyDown_CtrlK()
        If ATT_typ <= 0 Then Exit Sub
        Dim i As Int16
        ' Cycles the template mode 0 → 1 → 2 → 0, but goes from 1 straight back to 0 when no
        ' template file name is stored for this slot, because mode 2 needs a file.
        Select Case BL_Tpl(ATT_typ, nutpl)
            Case 0 : i = 1
            Case 1 : i = IIf(BL_TPL_FileName(ATT_typ, nutpl) > "", 2, 0)
            Case 2 : i = 0
        End Select
        BL_Tpl(ATT_typ, nutpl) = i : redess()
    End Sub

    Sub JV_IniCas()
    End Sub

    Sub load_FicPRO(ByRef f As String)
    End Sub

#Region "ABAQUES"


    ''' <summary>
    ''' Starts on the line just after an ABAQUE header. Words 2..n of that line are the abscissas,
    ''' so a decoded line "x 0.5 1 2" gives n = 4, nbX = 3 and LstX = 0.5, 1, 2. Each following line
    ''' is one curve whose first word is its parameter, and reading stops at a blank line or at end
    ''' of file.
    ''' </summary>
    Private Sub AbaqPlaq_Init_NbCourbe(ByRef nu As Short, ByRef NbCourbe As Short,
                                 ByRef LstCourbe() As Single, ByRef nbX As Short, ByRef LstX() As Single)
        Dim w As String, wS(51) As String, i As Short, n As Int16
        w = LineInput(nu)
        w = décoder(w)
        DecompString(w, " ", 0, wS, n)
        nbX = n - 1
        For i = 2 To n : LstX(i - 1) = Val(wS(i)) : Next
        NbCourbe = 0
        While EOF(nu) = False
            w = LineInput(nu)
            If NoBlanc(w) = "" Then Exit While
            w = décoder(w)
            DecompString(w, " ", 0, wS, n)
            NbCourbe += 1
            LstCourbe(NbCourbe) = Val(wS(1))
        End While
    End Sub

    ''' <summary>
    ''' With num = 0, every chart from 1 to 4 found in the file is loaded; with num from 1 to 4,
    ''' only that chart is loaded. Returns True when at least one requested chart was read.
    ''' </summary>
    Public Function AbaqPlaq_Init(Optional ByRef num As Short = 0) As Boolean
        Dim nu As Short
        nu = FreeFile()
        FileOpen(nu, dprg & "SYSTEM." & rac & "X", OpenMode.Input)
        Dim fini As Boolean, w As String, w0 As String, na As Double
        While EOF(nu) = False
            w = LineInput(nu)
            w = NoBlanc(w)
            w0 = "ABAQUE"
            If StrLeft(w, w0) Then
                ' The chart number is the text after the six letters of ABAQUE, so "ABAQUE3"
                ' selects chart 3.
                na = Val(Mid(w, 7))
                If na = 1 Then
                    If num = 1 Or num = 0 Then
                        fini = True
                        AbaqPlaq_Init_NbCourbe(nu, AbaqPlaq1_NbC, AbaqPlaq1_LstC, AbaqPlaq1_NbX, AbaqPlaq1_LstX)
                        ' A single requested chart ends the scan at once, so the file is closed
                        ' without reading the rest.
                        If num = 1 Then Exit While
                    End If
                ElseIf na = 2 Then
                    If num = 2 Or num = 0 Then
                        fini = True
                        AbaqPlaq_Init_NbCourbe(nu, AbaqPlaq2_NbC, AbaqPlaq2_LstC, AbaqPlaq2_NbX, AbaqPlaq2_LstX)
                        If num = 2 Then Exit While
                    End If
                ElseIf na = 3 Then
                    If num = 3 Or num = 0 Then
                        fini = True
                        AbaqPlaq_Init_NbCourbe(nu, AbaqPlaq3_NbC, AbaqPlaq3_LstC, AbaqPlaq3_NbX, AbaqPlaq3_LstX)
                        If num = 3 Then Exit While
                    End If
                ElseIf na = 4 Then
                    If num = 4 Or num = 0 Then
                        fini = True
                        AbaqPlaq_Init_NbCourbe(nu, AbaqPlaq4_NbC, AbaqPlaq4_LstC, AbaqPlaq4_NbX, AbaqPlaq4_LstX)
                        If num = 4 Then Exit While
                    End If
                End If
            End If
        End While
        FileClose(nu)
        If fini = False Then
            If num > 0 Then
                MsgBox("Abaque " & CStr(num) & " pas introuvable")
            Else
                MsgBox("Abaques de plaques introuvables")
            End If
        End If
        AbaqPlaq_Init = fini
    End Function

#Region "Abaques"
    ''' <summary>
    ''' One-entry caches, one row per chart from 1 to 4: the last ac, the last bc and the result
    ''' computed for them.
    ''' </summary>
    Dim kc As Single, jw As Single, kh As Single
    Dim kd As Single, jx As Single, ki As Single
    Dim ke As Single, jy As Single, kj As Single
    Dim kf As Single, jz As Single, kk As Single
    ''' <summary>
    ''' Returns the cached result when ac and bc repeat the previous call. The Init flag is set
    ''' before the file is read, so the loading is tried only once, and a failed load returns 0.
    ''' </summary>
    Public Function AbaqPlaq1_valeur(ByRef ac As Single, ByRef bc As Single) As Single
        If ac = kc And bc = jw Then
            AbaqPlaq1_valeur = kh
            Exit Function
        End If
        If AbaqPlaq1_Init = False Then
            AbaqPlaq1_Init = True
            If AbaqPlaq_Init(1) = False Then Exit Function
        End If
        If AbaqPlaq1_Init = False Then Exit Function
        Dim r As Single
        AbaqPlaq_valeur(1, ac, bc, AbaqPlaq1_NbC, AbaqPlaq1_LstC, AbaqPlaq1_NbX, AbaqPlaq1_LstX, r)
        ' The cache is updated only after a computed value, so an early exit leaves the previous
        ' entry in place.
        kc = ac : jw = bc : kh = r
        AbaqPlaq1_valeur = r
    End Function

    ''' <summary>
    ''' Same pattern as chart 1, with chart 2's lists and its own cache kd, jx, ki.
    ''' </summary>
    Public Function AbaqPlaq2_valeur(ByRef ac As Single, ByRef bc As Single) As Single
        If ac = kd And bc = jx Then
            AbaqPlaq2_valeur = ki
            Exit Function
        End If
        If AbaqPlaq2_Init = False Then
            AbaqPlaq2_Init = True
            If AbaqPlaq_Init(2) = False Then Exit Function
        End If
        If AbaqPlaq2_Init = False Then Exit Function
        Dim r As Single
        AbaqPlaq_valeur(2, ac, bc, AbaqPlaq2_NbC, AbaqPlaq2_LstC, AbaqPlaq2_NbX, AbaqPlaq2_LstX, r)
        kd = ac : jx = bc : ki = r
        AbaqPlaq2_valeur = r
    End Function

    ''' <summary>
    ''' Same pattern as chart 1, with chart 3's lists and its own cache ke, jy, kj.
    ''' </summary>
    Public Function AbaqPlaq3_valeur(ByRef ac As Single, ByRef bc As Single) As Single
        If ac = ke And bc = jy Then
            AbaqPlaq3_valeur = kj
            Exit Function
        End If
        If AbaqPlaq3_Init = False Then
            AbaqPlaq3_Init = True
            If AbaqPlaq_Init(3) = False Then Exit Function
        End If
        If AbaqPlaq3_Init = False Then Exit Function
        Dim r As Single
        AbaqPlaq_valeur(3, ac, bc, AbaqPlaq3_NbC, AbaqPlaq3_LstC, AbaqPlaq3_NbX, AbaqPlaq3_LstX, r)
        ke = ac : jy = bc : kj = r
        AbaqPlaq3_valeur = r
    End Function

    ''' <summary>
    ''' Same pattern as chart 1, with chart 4's lists and its own cache kf, jz, kk.
    ''' </summary>
    Public Function AbaqPlaq4_valeur(ByRef ac As Single, ByRef bc As Single) As Single
        If ac = kf And bc = jz Then
            AbaqPlaq4_valeur = kk
            Exit Function
        End If
        If AbaqPlaq4_Init = False Then
            AbaqPlaq4_Init = True
            If AbaqPlaq_Init(4) = False Then Exit Function
        End If
        If AbaqPlaq4_Init = False Then Exit Function
        Dim r As Single
        AbaqPlaq_valeur(4, ac, bc, AbaqPlaq4_NbC, AbaqPlaq4_LstC, AbaqPlaq4_NbX, AbaqPlaq4_LstX, r)
        kf = ac : jz = bc : kk = r
        AbaqPlaq4_valeur = r
    End Function

    'RENVOIE RESULT = VALEUR DE LA COURBE nuabaq (1,2,3 ou 4 )
    Public Sub AbaqPlaq_valeur(ByRef nuabaq As Short, ByRef ac As Single, ByRef bc As Single,
                               ByRef nCourbe As Short, ByRef LstCourbe() As Single, ByRef Np As Short, ByRef X() As Single,
                               ByRef Result As Single)
        Dim i As Short, p1 As Single, p2 As Single
        ' Each curve is read into these buffers and then interpolated at ac over X(1..Np), so Np
        ' must stay within their bounds.
        Dim curb1(1000) As Single, curb2(1000) As Single
        'RECHERCHE CERCLES ENTRE LESQUELS INTERPOLER
        Select Case bc
            ' A bc outside the range of the curves is clamped to the first or last curve; the code
            ' never extrapolates across curves. This relies on LstCourbe being in ascending order.
            Case Is <= LstCourbe(1)
                'interpolation pour une valeur inférieure à la première courbe
                AbaqPlaq_Charger(nuabaq, LstCourbe(1), curb1)
                Result = Math2d.interpol_courbeXY(ac, Np, X, curb1)
            Case Is >= LstCourbe(nCourbe)
                'interpolation pour une valeur supérieure à la dernière courbe
                AbaqPlaq_Charger(nuabaq, LstCourbe(nCourbe), curb1)
                Result = Math2d.interpol_courbeXY(ac, Np, X, curb1)
            Case Else
                ' Inside the range, with curves 1, 2, 4 and bc = 3, the bracket 2 < 3 < 4 is found
                ' at i = 2. Curves 2 and 4 are each read at ac, and Math2d.interpol_y combines p1
                ' and p2 at bc = 3.
                For i = 1 To nCourbe - 1
                    'SI LA COURBE CORRESPOND à LA VALEUR CHERCHEE
                    If bc = LstCourbe(i) Then
                        AbaqPlaq_Charger(nuabaq, LstCourbe(i), curb1)
                        Result = Math2d.interpol_courbeXY(ac, Np, X, curb1)
                        Exit Sub
                    End If
                    'comparaison pour les valeurs comprises entre deux courbes
                    If LstCourbe(i) < bc And bc < LstCourbe(i + 1) Then
                        AbaqPlaq_Charger(nuabaq, LstCourbe(i), curb1)
                        p1 = Math2d.interpol_courbeXY(ac, Np, X, curb1)
                        AbaqPlaq_Charger(nuabaq, LstCourbe(i + 1), curb2)
                        p2 = Math2d.interpol_courbeXY(ac, Np, X, curb2)
                        Result = Math2d.interpol_y(bc, LstCourbe(i), p1, LstCourbe(i + 1), p2)
                        Exit Sub
                    End If
                Next
        End Select
    End Sub

    Sub sauv__hasp(ByRef nu As Short)
        ' The key line is written only when HASP_NumClé is not empty.
        If HASP_NumClé > "" Then
            PrintLine(nu, "HASP " & HASP_NumClé & " " & NiveauClé)
        End If
    End Sub

#End Region

    'CHARGEMENT D'UNE COURBE D'UN ABAQUE
    Public Sub AbaqPlaq_Charger(ByRef nuabaq As Short, ByRef bc As Single, ByRef Y() As Single)
        ' Reopens the SYSTEM file on every call and finds the header equal to "ABAQUE" followed by
        ' the chart number, ignoring case. It then scans that block up to a blank line and copies
        ' words 2..n of the line whose first word matches bc into Y(1..).
        Dim i As Short, nu As Short, w As String, n As Short, wS(51) As String
        nu = FreeFile()
        FileOpen(nu, dprg & "SYSTEM." & rac & "X", OpenMode.Input)
        Dim Val_bc As Boolean, c3 As Double
        While EOF(nu) = False
            w = LineInput(nu) : w = NoBlanc(w)
            If UCase(w) <> UCase("ABAQUE" & nuabaq) Then Continue While
            While EOF(nu) = False
                w = LineInput(nu)
                If NoBlanc(w) = "" Then Exit While
                w = décoder(w)
                c3 = 0
                c3 = Val(Str1ierMot(w))
                ' The comparison uses a tolerance because bc is a Single while c3 is parsed from
                ' text as a Double, so an exact equality could miss the line.
                Val_bc = False : Val_bc = Abs(c3 - bc) < 0.000001
                If Val_bc Then
                    DecompString(w, " ", 0, wS, n)
                    For i = 2 To n
                        Y(i - 1) = Val(wS(i))
                    Next
                End If
            End While
        End While
        FileClose(nu)
    End Sub

#End Region

#Region "Génération"
    Public Sub cmb_ini_lstbar(ByRef cmb As ComboBox, ByRef w As String)
    End Sub

    Public Sub cmb_ini_lstnoe(ByRef cmb As ComboBox)
    End Sub

    Public Sub MsgBatch_Add(w As String)
        ' A numeric argument is treated as a message number and replaced by its text from msgout.
        If IsNumeric(w) Then : Dim u As Int16 = Val(w) : w = msgout(u) : End If
        If ModeBatch Or ValeursDébloquées Then
            ' Messages are stored from index 1, and once the array is full further messages are
            ' dropped without notice.
            If NbMsgBatch < UBound(MsgBatch) Then
                NbMsgBatch += 1 : MsgBatch(NbMsgBatch) = w
            End If
        Else
            ' Outside batch mode, and when ValeursDébloquées is off, the message is shown at once
            ' instead of being queued.
            MsgBox(w)
        End If
    End Sub

    Public Sub MsgBatch_Impr(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        ' Applies style 1 and then prints each queued message in order; the counter is not reset
        ' here.
        If NbMsgBatch = 0 Then Exit Sub
        rtfSTL(rtf, 1)
        Dim i As Int16
        For i = 1 To NbMsgBatch
            rtfPRINT(rtf, MsgBatch(i))
        Next
    End Sub

    Public Sub OnChg_Sec_Mat(ByRef cmb As ComboBox, nuprf As Short)
        Dim inuMat As Short, nu As Short, w As String
        If nuprf Then
            ' The profile family is |nuprf| \ 101 (integer division), so nuprf = -505 gives family
            ' 5 and its material gam(5).numat.
            nu = Math.Abs(nuprf) \ 101 : inuMat = gam(nu).numat
        Else
            inuMat = 0
        End If
        ' A valid material (1..NBMATER) is shown and locked in the combo box; otherwise the box
        ' stays editable.
        If inuMat > 0 And inuMat <= NBMATER Then
            w = NomMateriau(inuMat)
            iniIndexCmbStr(cmb, w)
            cmb.Enabled = False
        Else
            cmb.Enabled = True
        End If
    End Sub
    Sub test_xac2()
        ' Both statements after Then are conditional. A trailing "*" on xac(2) is removed and the
        ' stars in xac(3) become spaces, so "ab*" ends up as "AB".
        If StrRight(xac(2), "*") Then remplace(xac(3), "*", " ") : xac(2) = Left(xac(2), Len(xac(2)) - 1)
        xac(2) = UCase(xac(2))
    End Sub
    Sub Ini_CmbBou(ByRef cmb As ComboBox, ByRef DiaIni As Short)
        Dim i As Short, dia As Short, DiaPres As Short = -1, DiaSel As Short
        With cmb
            ' The current choice is read before Clear, because clearing resets the selection; with
            ' nothing selected, DiaIni is used instead.
            If .SelectedIndex = -1 Then dia = DiaIni Else dia = cmb_val(cmb)
            .Items.Clear()
            For i = 1 To nbou
                .Items.Add(CStr(bou(i).diabou))
                If DiaIni = bou(i).diabou Then DiaPres = i - 1
                If dia = bou(i).diabou Then DiaSel = i - 1
            Next
            ' Selects DiaIni when that diameter is in the list, otherwise the previously chosen
            ' one; when neither is found, DiaSel stays 0 and the first item is selected.
            If DiaPres = -1 Then DiaPres = DiaSel
            .SelectedIndex = DiaPres
        End With
    End Sub
#End Region

    Sub OptAff_ChgVue()
        With OptAffAtt(ATT_typ)
            ' Switches ModeDessin between 0 and 1 for the current type, then redraws.
            .ModeDessin = 1 - .ModeDessin
        End With
        redess()
    End Sub

    Sub BL_LoadNote(ByRef f As String)
        ' The type is the number in the last two characters of f, so a name ending in "07" selects
        ' type 7. Types outside 1..30, types not marked as existing and types with no case below
        ' are ignored.
        Dim typ As COMMUN.e_JType = Val(Right(f, 2))
        If typ < 1 Or typ > 30 Then Exit Sub
        If OptAffAtt(typ).exist = False Then Exit Sub
        Select Case typ
            Case COMMUN.e_JType.Base_Isection : BL02_module_PIEDS.BL02_NoteLoad(f)
            Case COMMUN.e_JType.Clip_AngleSimple : BL03_module_ArtPou_corn.BL03_NoteLoad(f)
            Case COMMUN.e_JType.AngleGusset : BL04_module_AttCORN_Gousset.BL04_NoteLoad(f)
            Case COMMUN.e_JType.Splice1 : BL06_module_Eclissage.BL06_NoteLoad(f)
            Case COMMUN.e_JType.Enc_PouPou : BL07_Module_EncPouPou.BL07_NoteLoad(f)
            Case COMMUN.e_JType.TubeBride : BL09_Module_AttTUBE_Brides.BL09_NoteLoad(f)
            Case COMMUN.e_JType.TubeGusset : BL10_Module_AttTUBE_Gousset.BL10_NoteLoad(f)
            Case COMMUN.e_JType.TubeSoudure : BL11_Module_AttTUBE_Soudés.BL11_NoteLoad(f)
            Case COMMUN.e_JType.Base_RectTube : BL12_PiedRect.BL12_NoteLoad(f)
            Case COMMUN.e_JType.Pied_TubeCirc_PLA : BL13_PiedCirc_PLA.BL13_NoteLoad(f)
            Case COMMUN.e_JType.Pied_TubeCirc_BRD : BL14_PiedCirc_BRD.BL14_NoteLoad(f)
        End Select
    End Sub

    Sub BL_NoteSave(ByRef f As String)
        ' Mirrors BL_LoadNote: same type parsing and the same checks, with each type sent to its
        ' save routine.
        Dim typ As COMMUN.e_JType = Val(Right(f, 2))
        If typ < 1 Or typ > 30 Then Exit Sub
        If OptAffAtt(typ).exist = False Then Exit Sub
        Select Case typ
            Case COMMUN.e_JType.Base_Isection : BL02_module_PIEDS.BL02_NoteSave(f)
            Case COMMUN.e_JType.Clip_AngleSimple : BL03_module_ArtPou_corn.BL03_NoteSave(f)
            Case COMMUN.e_JType.AngleGusset : BL04_module_AttCORN_Gousset.BL04_NoteSave(f)
            Case COMMUN.e_JType.Splice1 : BL06_module_Eclissage.BL06_NoteSave(f)
            Case COMMUN.e_JType.Enc_PouPou : BL07_Module_EncPouPou.BL07_NoteSave(f)
            Case COMMUN.e_JType.TubeBride : BL09_Module_AttTUBE_Brides.BL09_NoteSave(f)
            Case COMMUN.e_JType.TubeGusset : BL10_Module_AttTUBE_Gousset.BL10_NoteSave(f)
            Case COMMUN.e_JType.TubeSoudure : BL11_Module_AttTUBE_Soudés.BL11_NoteSave(f)
            Case COMMUN.e_JType.Base_RectTube : BL12_PiedRect.BL12_NoteSave(f)
            Case COMMUN.e_JType.Pied_TubeCirc_PLA : BL13_PiedCirc_PLA.BL13_NoteSave(f)
            Case COMMUN.e_JType.Pied_TubeCirc_BRD : BL14_PiedCirc_BRD.BL14_NoteSave(f)
        End Select
    End Sub

    Public Sub OptAff_Show(Optional typ As COMMUN.e_JType = COMMUN.e_JType.all)
        ' "all" and "Aucun" fall back to the current ATT_typ, and Abs sends negative type codes to
        ' the same dialog.
        If typ = COMMUN.e_JType.all Or typ = COMMUN.e_JType.Aucun Then typ = ATT_typ
        Select Case Math.Abs(typ)
            ' Platine and TubeCirc share one dialog, and OuvreOnglet, set before ShowDialog,
            ' chooses the tab that opens.
            Case COMMUN.e_JType.Platine : OuvreOnglet = 1 : OptAff_Don.ShowDialog()
            Case COMMUN.e_JType.TubeCirc : OuvreOnglet = 5 : OptAff_Don.ShowDialog()
            Case COMMUN.e_JType.Base_Isection : BL02_OptAff.ShowDialog()
            Case COMMUN.e_JType.Clip_AngleSimple : BL03_OptAff.ShowDialog()
            Case COMMUN.e_JType.AngleGusset : BL04_OptAff.ShowDialog()
            Case COMMUN.e_JType.Splice1, COMMUN.e_JType.Splice2 : BL06_OptAff.ShowDialog()
            Case COMMUN.e_JType.Enc_PouPou : BL07_OptAff.ShowDialog()
            Case COMMUN.e_JType.TubeBride : BL09_OptAff.ShowDialog()
            Case COMMUN.e_JType.TubeGusset : BL10_OptAff.ShowDialog()
            Case COMMUN.e_JType.TubeSoudure : BL11_OptAff.ShowDialog()
            Case COMMUN.e_JType.Pied_TubeCirc_PLA : BL13_OptAff.ShowDialog()
            ' The selection array is cleared and the current type marked with -1 before the
            ' property dialog opens.
            Case COMMUN.e_JType.Base_RectTube : Mat_raz(Selec) : Selec(ATT_typ) = -1 : PROP_TYJ.ShowDialog()
            Case Else : MsgBox("pas d'options secondaires d'affichage")
        End Select
    End Sub

    Public Sub OptEd_Show(Optional typ As COMMUN.e_JType = COMMUN.e_JType.all)
        If typ = COMMUN.e_JType.all Or typ = COMMUN.e_JType.Aucun Then typ = ATT_typ
        Select Case Math.Abs(typ)
            ' TXT goes straight to note generation for the editor, while Dimensions has no edit
            ' options and returns at once.
            Case COMMUN.e_JType.TXT : generNdcAss(RTF_module.e_periphRTF.editor)
            Case COMMUN.e_JType.Platine, COMMUN.e_JType.TubeCirc : BL_IMPR.ShowDialog()
            Case COMMUN.e_JType.Dimensions : Exit Sub
            Case COMMUN.e_JType.Base_RectTube, COMMUN.e_JType.Pied_TubeCirc_PLA, COMMUN.e_JType.Pied_TubeCirc_BRD
                Mat_raz(Selec) : Selec(ATT_typ) = -1 : With BL_Ed_Opt1 : .ShowDialog() : End With
            Case COMMUN.e_JType.Base_Isection : BL02_IMPR.ShowDialog()
            Case COMMUN.e_JType.AngleGusset : BL04_Impr.ShowDialog()
            Case COMMUN.e_JType.Splice1, COMMUN.e_JType.Splice2 : BL06_Impr.ShowDialog()
            Case COMMUN.e_JType.Enc_PouPou : BL07_Impr.ShowDialog()
            Case COMMUN.e_JType.TubeBride : BL09_Impr.ShowDialog()
            Case COMMUN.e_JType.TubeGusset : BL10_Impr.ShowDialog()
            ' For types with no edit dialog, a message is shown and the note is still generated
            ' for the editor.
            Case Else : MsgBox("pas d'options d'édition")
                generNdcAss(RTF_module.e_periphRTF.editor)
        End Select
    End Sub
End Module
