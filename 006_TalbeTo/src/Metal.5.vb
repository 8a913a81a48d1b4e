' Provides the shared routines for steel sections: building a text label for a section, stepping a
' section to a neighbouring catalog reference or plate thickness, enabling the +/- buttons that
' drive those steps, and reading and writing the per-range settings files for minimum and
' optimisation references, materials, colours and supplier prices. A catalog section is encoded as
' nuprf = nugam*101 + nuref, with the sign kept apart and 0 meaning a section defined only by its
' own dimensions. Every routine reads or updates the module-wide gam() range table over 1..ngam.
' PrixProfils_Load opens the module price file nufic_prx_prf, which PrixProfils_Save_nugam later
' reads, so a load must come before any save.
Option Strict Off
Option Explicit On

Partial Module METAL




    'gestion des profil fournisseur
    '-gestion des profil fournisseur

    '--Epaisseurs mini,1ere,2eme etq maxi du tole calculette
    '--gammes mini,1ere interm?aire,la 2ieme interm?aire et la maxi correspondante


#Region "---TRANSFORMATION DE SECTION (DONC DE PROFIL)---"
    '---Chgt eventuel de r?rence de profil    
    Public Sub erro_affmsg(ByVal erro As Short, ByVal gam As String, ByVal ref As Single)
        ' Code 1 shows message -21, which receives only the range name. Code 2 shows message -22,
        ' which receives the reference as text and then the range name. Any other code shows
        ' nothing.
        Dim num As Short
        Select Case erro
            Case 1 : num = -21 'profil ? gamme %s inexistant
                affmsg(num, gam)
            Case 2 : num = -22 'Profil ? gamme %s ref %s inexistant
                affmsg(num, CStr(ref), gam)
        End Select
    End Sub
#End Region

#Region "sections & Flèches"
    Public Function LibelléSection(ByRef s As t_section, _
                                   Optional ByRef aff_mat_associé As Boolean = False, _
                                   Optional ByRef UseNomOTUA As Short = 1, _
                                   Optional ByRef v As Single = 1000, _
                                   Optional ByRef aff_ray As Boolean = False, _
                                   Optional ByVal Nround As Short = -1) As String

        ' --- FONCTION --- Retourne une chaine contenant l'OTUA d'une section
        ' --- ENTREE --- s : section
        '           aff_mat_associé : True  ===> On affiche le material
        '                             False ===> Par défaut ( pas d'affichage )
        '           UseNomOTUA : 1 = nom alias, 2 = nom fournisseur
        '           Nround: Si -1 on arrondit à 4 décimales si v = 1000, sinon à 10 décimales
        '                 0 pour 1 mm
        '                 1 pour 1/10 mm
        '                 2 pour 1/100 mm

        '              v : multiplicateur ( 1000 = en mm ; 1 = en M etc)
        ' --- SORTIE --- retourne une chaine contenant le nom du profil
        ' --- Entrée et sortie --- aff_ray: si TRUE affiche en supplément le rayon de courbure
        ' --- ATTENTION : s n'est modifié par la fonction s'il est passé par valeur  (ByVal s As t_section)
        '                 s est modifié par la fonction s'il est passé par reférence (ByRef s As t_section)
        Dim Lbl_L As Single, nom_rfx As String = ""
        Dim h_mm As Single, tw_mm As Single, b_mm As Single, tf_mm As Single, tf_inf_mm As Single, b_inf_mm As Single
        Dim str_mat As String
        Dim nugam, numat As Short
        Dim str_mm_en_dixieme As String
        Dim r_mm As Single

        Dim NomOTUA As String

        NomOTUA = ""

        ' With the defaults (v = 1000, Nround = -1), dimensions in metres become millimetres
        ' rounded to 4 decimals. Any other multiplier keeps 10 decimals.
        If Nround < 0 Then
            If v = 1000 Then Nround = 4 Else Nround = 10
        End If
        r_mm = Math.Round(s.pro.r * v, Nround)

        ' A zero nuprf marks a section defined only by its dimensions, so the label is built from
        ' the geometry. Otherwise the section is a catalog reference and its name comes from its
        ' range.
        If s.nuprf = 0 Then
            h_mm = Math.Round(s.pro.h * v, Nround)
            tw_mm = Math.Round(s.pro.tw * v, Nround)
            b_mm = Math.Round(s.pro.b * v, Nround)
            tf_mm = Math.Round(s.pro.tf * v, Nround)
            tf_inf_mm = Math.Round(s.pro.tf_inf * v, Nround)
            b_inf_mm = Math.Round(s.pro.b_inf * v, Nround)

            Select Case s.pro.typ
                Case e_SectionForm.R
                    LibelléSection = "R" & CStr(tw_mm) & "*" & CStr(h_mm)
                Case e_SectionForm.I
                    ' A non-zero lower flange makes the section asymmetric. A missing lower
                    ' thickness or width then takes the upper value, and the web height is h minus
                    ' both flange thicknesses.
                    If tf_inf_mm > 0 Or b_inf_mm > 0 Then
                        If tf_inf_mm = 0 Then tf_inf_mm = tf_mm
                        If b_inf_mm = 0 Then b_inf_mm = b_mm

                        LibelléSection = "I" & CStr(h_mm - tf_mm - tf_inf_mm) & "*" & CStr(tw_mm) & "+" & CStr(b_mm) _
                                        & "*" & CStr(tf_mm) & "+" & CStr(b_inf_mm) & "*" & CStr(tf_inf_mm)
                    Else
                        ' In the symmetric case the web height is h minus two flanges, rounded one
                        ' decimal coarser than the other figures. Example with v = 1000: h = 0.3,
                        ' tf = 0.012, tw = 0.008 and b = 0.15 give I276*8+150*12.
                        LibelléSection = "I" & CStr(Math.Round(h_mm - 2 * tf_mm, Math.Max(Nround - 1, 0))) & "*" & CStr(tw_mm) & "+" _
                                       & CStr(b_mm) & "*" & CStr(tf_mm)
                    End If
                Case e_SectionForm.K
                    ' The width is always written, the height only when it differs from the width,
                    ' and tf only when it differs from tw. So b = h = 100 with tw = tf = 5 gives
                    ' R100/5.
                    str_mm_en_dixieme = "R" & CStr(b_mm)
                    If b_mm <> h_mm Then str_mm_en_dixieme = str_mm_en_dixieme & "*" & CStr(h_mm)
                    str_mm_en_dixieme = str_mm_en_dixieme & "/" & CStr(tw_mm)
                    If tf_mm <> tw_mm Then str_mm_en_dixieme = str_mm_en_dixieme & "/" & CStr(tf_mm)
                    LibelléSection = str_mm_en_dixieme

                Case e_SectionForm.O
                    ' A zero wall thickness drops the /thickness part, leaving only the diameter.
                    If tw_mm > 0 Then
                        str_mm_en_dixieme = "D" & CStr(h_mm) & "/" & CStr(tw_mm)
                    Else
                        str_mm_en_dixieme = "D" & CStr(h_mm)
                    End If
                    LibelléSection = str_mm_en_dixieme
                Case e_SectionForm.L
                    ' The template is chosen by whether b equals tw. NomOTUAprof fills the %..%
                    ' fields from s.pro and s.nuprf.
                    If s.pro.b = s.pro.tw Then
                        LibelléSection = NomOTUAprof("R%HT%x%EA%", s.pro, s.nuprf)
                    Else
                        LibelléSection = NomOTUAprof("L%HT%x%B%x%EA%", s.pro, s.nuprf)
                    End If
                Case e_SectionForm.U, e_SectionForm.C, e_SectionForm.UT
                    LibelléSection = "U " & CStr(h_mm) & "*" & CStr(tw_mm) & "+" _
                                    & CStr(b_mm) & "*" & CStr(tf_mm)
                Case Else
                    ' Unhandled shapes get this literal placeholder text rather than an empty
                    ' string.
                    LibelléSection = "a_faire"
            End Select
        Else
            ' The range is the absolute nuprf divided by 101. For example, nuprf = -510 gives
            ' range 5 and reference 5.
            nugam = System.Math.Abs(s.nuprf) \ 101

            numat = gam(nugam).numat
            ' The material suffix is added only for a material index within 1..NBMATER, and only
            ' when the caller asks for it.
            If 0 < numat And numat <= NBMATER Then
                If aff_mat_associé Then str_mat = " " & NomMateriau(numat) Else str_mat = ""
            Else
                str_mat = ""
            End If

            ' A UseNomOTUA other than 1 or 2 leaves NomOTUA empty, which forces the PROFlab
            ' fallback below.
            Select Case UseNomOTUA
                Case 1 : NomOTUA = NomProfAlias(nugam)
                Case 2 : NomOTUA = NomProfExport(nugam)
            End Select

            If NomOTUA > "" Then
                LibelléSection = NomOTUAprof(NomOTUA, s.pro, s.nuprf)
                LibelléSection = LibelléSection & str_mat
            Else
                ' When the range has no name template, the label is the reference name and label
                ' value from PROFlab, separated by a space.
                PROFlab(s.nuprf, nom_rfx, Lbl_L)
                LibelléSection = nom_rfx & " " & CStr(Lbl_L) & str_mat
            End If
        End If
        ' The sign of r picks the tag. A negative value prints its magnitude after a=, a positive
        ' value prints after r=, and zero adds nothing.
        If aff_ray Then
            Select Case r_mm
                Case Is < 0
                    LibelléSection = LibelléSection & " a=" & CStr(-r_mm)
                Case Is > 0
                    LibelléSection = LibelléSection & " r=" & CStr(r_mm)
            End Select
        End If
        ' ChgComma is applied last so that it covers every branch, including the radius suffix.
        LibelléSection = ChgComma(LibelléSection)

    End Function

    ''' <summary>
    ''' Works on the local s and returns it; sec itself is never assigned in this function.
    ''' </summary>
    Public Function Offset_Section(ByRef sec As t_section, ByRef d As Short, Optional ByRef Tole As Boolean = False) As t_section
        Dim nugam, nuref As Short
        Dim nuprf_new As Short
        Dim es, nuTol As Short
        Dim s As t_section, siLastSection As t_section

        s = sec


        siLastSection = s

        If s.nuprf = 0 Then

            ' For a free rectangle used as a plate, the thinner of h and tw (tw when h is zero) is
            ' stepped through the plate thickness table EPLAQ instead of a catalog.
            If Tole And s.pro.typ = e_SectionForm.R Then
                If s.pro.h > s.pro.tw Or s.pro.h = 0 Then
                    ' es holds the thickness in millimetres as a Short, so any fraction of a
                    ' millimetre is rounded away before the table lookup.
                    es = s.pro.tw * 1000
                Else
                    es = s.pro.h * 1000
                End If
                ' Moves d table positions from the current thickness, then clamps to 1..nepl so
                ' that a step past either end stays on the end entry.
                nuTol = Tole_nuTol(es) + d
                Tol_Limit_gosub(nuTol)

                If s.pro.h > s.pro.tw Or s.pro.h = 0 Then
                    ' The table value is divided by 1000 to return to the section's metre units.
                    ' The dimension replaced is the same one chosen above.
                    s.pro.tw = EPLAQ(nuTol) / 1000
                Else
                    s.pro.h = EPLAQ(nuTol) / 1000
                End If
                ' Geometric properties are recomputed only when h is set.
                If s.pro.h > 0 Then CarGeoR(s.car, s.pro.h, s.pro.tw)
                Offset_Section = s
            Else
                ' Free sections that are not plates cannot be stepped and come back unchanged.
                Offset_Section = siLastSection
            End If
            Exit Function
        End If

        ' Offset_Section2 may move to another range. The result is applied only if the new
        ' reference lies inside that range's first..last span; otherwise s is returned as it was.
        Offset_Section2(s.nuprf, d, nugam, nuref)
        If ProRef_nurefFIRST(nugam) <= nuref And nuref <= ProRef_nurefLAST(nugam) Then
            nuprf_new = nuref + nugam * 101
            ' Keeps the sign of the original nuprf. For example, -510 stepped to reference 6 of
            ' range 5 becomes -511.
            s.nuprf = nuprf_new * System.Math.Sign(s.nuprf)
            ' Reloads s.car and s.pro for the new reference in metre units.
            profcar_metre("?", 0#, s.nuprf, s.car, s.pro)
        End If
        Offset_Section = s
        Exit Function
    End Function
    ''' <summary>
    ''' Decodes nuprf into range and reference and moves the reference by d. It skips hidden
    ''' references, clamps to the range's first..last, and crosses into the linked previous or next
    ''' range only when the reference was already at the edge before the step.
    ''' </summary>
    Private Sub Offset_Section2(ByVal nuprf As Short, ByVal d As Short, ByRef nugam As Short, ByRef nuref As Short)
        Dim v As Single, refmm As String
        Dim nuref_old As Short
        Dim minimum As Short
        Dim maximum As Short
        nugam = System.Math.Abs(nuprf) \ 101
        nuref = System.Math.Abs(nuprf) Mod 101
        nuref_old = nuref
        minimum = ProRef_nurefFIRST(nugam)
        maximum = ProRef_nurefLAST(nugam)
        nuref = nuref + d
        ' If the target is hidden, keep walking in the direction of d to the next visible
        ' reference. Reaching a bound returns at once with the current values, which skips the
        ' clamping and range crossing below.
        If Not (ProRef_Visible(nugam, nuref)) Then
            Select Case d
                Case Is < 0
                    Do
                        If nuref <= minimum Then Exit Sub
                        nuref = nuref - 1
                        If ProRef_Visible(nugam, nuref) Then Exit Do
                    Loop
                Case Is > 0
                    Do
                        If nuref >= maximum Then Exit Sub
                        nuref = nuref + 1
                        If ProRef_Visible(nugam, nuref) Then Exit Do
                    Loop
            End Select
        End If

        ' Clamps to the range. At the top, if the last reference's label value is 99999, the
        ' reference steps back one.
        Select Case nuref
            Case Is < minimum : nuref = minimum
            Case Is > maximum
                nuref = maximum
                nuprf = nuref + nugam * 101
                refmm = "" : PROFlab(nuprf, refmm, v)
                If v = 99999 Then nuref = nuref - 1
        End Select

        Select Case d
            Case Is < 0
                ' Crossing needs both the old and new positions at the edge, so one step reaches
                ' the edge and only a further step moves to the neighbour range. Going down it
                ' enters at that range's last reference, going up at its first.
                If nuref_old <= minimum And nuref <= minimum _
                   And gam(nugam).PREV_nugam > 0 Then
                    nugam = gam(nugam).PREV_nugam
                    nuref = ProRef_nurefLAST(nugam)
                End If
            Case Is > 0
                If nuref_old >= maximum And nuref >= maximum _
                   And gam(nugam).NEXT_nugam > 0 Then
                    nugam = gam(nugam).NEXT_nugam
                    nuref = ProRef_nurefFIRST(nugam)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Same as Offset_Section but for sections held in millimetres: the plate thickness is used and
    ''' stored without the 1000 factor, and catalog data is reloaded through profcar_mm.
    ''' </summary>
    Public Function Offset_Section_mm(ByRef sec As t_section, ByRef d As Short, Optional ByRef Tole As Boolean = False) As t_section
        Dim nugam, nuref As Short
        Dim nuprf_new As Short
        Dim es, nuTol As Short
        Dim s As t_section, siLastSection As t_section

        s = sec

        siLastSection = s
        If s.nuprf = 0 Then

            If Tole And s.pro.typ = e_SectionForm.R Then
                If s.pro.h > s.pro.tw Or s.pro.h = 0 Then
                    es = s.pro.tw
                Else
                    es = s.pro.h
                End If
                ' es is a Short, so a fractional millimetre thickness is rounded before the table
                ' lookup.
                nuTol = Tole_nuTol(es) + d
                Tol_Limit_gosub(nuTol)

                If s.pro.h > s.pro.tw Or s.pro.h = 0 Then
                    s.pro.tw = EPLAQ(nuTol)
                Else
                    s.pro.h = EPLAQ(nuTol)
                End If
                If s.pro.h > 0 Then CarGeoR(s.car, s.pro.h, s.pro.tw)
                Offset_Section_mm = s
            Else
                Offset_Section_mm = siLastSection
            End If
            Exit Function
        End If

        Offset_Section2(s.nuprf, d, nugam, nuref)
        If ProRef_nurefFIRST(nugam) <= nuref And nuref <= ProRef_nurefLAST(nugam) Then
            nuprf_new = nuref + nugam * 101
            s.nuprf = nuprf_new * System.Math.Sign(s.nuprf)
            profcar_mm("?", 0#, s.nuprf, s.car, s.pro)
        End If
        Offset_Section_mm = s
        Exit Function

    End Function

    ''' <summary>
    ''' Clamps a plate table index to 1..nepl and writes it back through ByRef; for example, 0
    ''' becomes 1.
    ''' </summary>
    Private Sub Tol_Limit_gosub(ByRef nuTol As Short)
        Select Case nuTol
            Case Is < 1
                nuTol = 1
            Case Is > nepl
                nuTol = nepl
        End Select
    End Sub


    Public Sub OnChange_SecOptim(ByRef sec As t_section, _
                               ByRef cmbMODE_CALCUL As Windows.Forms.ComboBox, _
                               ByRef lblOptimMini As Windows.Forms.Label, _
                               ByRef nuobj As Short)
        Dim nugam As Short
        Dim optim As Boolean
        ' The minimum label shows only in calculation mode index 1, and only for a catalog section
        ' whose range number lies in 1..ngam. Otherwise it stays hidden.
        optim = (cmbMODE_CALCUL.SelectedIndex = 1)
        lblOptimMini.Visible = False
        If optim And sec.nuprf <> 0 Then
            nugam = System.Math.Abs(sec.nuprf) \ 101
            If 0 < nugam And _
                    nugam <= ngam Then
                With lblOptimMini
                    .Visible = True
                    ' nuRefMiniOptim(nuobj) is passed ByRef, so RefProfMini's clamp into 1..nref
                    ' writes back into the stored index.
                    .Text = "Mini=" & Trim(gam(nugam).nom) & " " & CStr(RefProfMini(nugam, gam(nugam).nuRefMiniOptim(nuobj)))
                End With
            End If
        End If
    End Sub

    Public Sub OnChange_Sec(ByRef sec As t_section, _
                            ByRef imgMoins As System.Windows.Forms.PictureBox, _
                            ByRef imgPlus As System.Windows.Forms.PictureBox, _
                            Optional ByRef Tole As Boolean = False)

        Dim es As Single, nuprf As Short, b0 As Boolean, b1 As Boolean, nom_prf As String
        Dim nugam, nuref As Short, Lbl_L As Single

        nuprf = sec.nuprf : nom_prf = ""

        ' A free rectangular plate enables + while its thickness is below the EPLAQ entry at index
        ' nepl, and enables - while the thickness is above the entry at index 1.
        If Tole And sec.pro.typ = e_SectionForm.R And nuprf = 0 Then
            es = Math2d.MiniNonNul(sec.pro.h, sec.pro.tw)
            imgPlus.Visible = (es < EPLAQ(nepl))
            imgMoins.Visible = (es > EPLAQ(1))
        Else
            ' Free sections that are not plates, and any section with zero height, cannot be
            ' stepped, so both buttons are hidden.
            b0 = ((nuprf = 0) Or sec.pro.h = 0)
            If b0 Then
                imgPlus.Visible = False
                imgMoins.Visible = False
            Else
                nugam = System.Math.Abs(nuprf) \ 101
                nuref = System.Math.Abs(nuprf) Mod 101
                ' + is off at the last reference. At reference nref - 1 it depends on whether the
                ' next reference's label value is 99999. Elsewhere it is on.
                If nuref >= ProRef_nurefLAST(nugam) Then
                    b0 = False
                ElseIf nuref = gam(nugam).nref - 1 Then
                    PROFlab(nuprf + 1, nom_prf, Lbl_L)
                    b0 = (Lbl_L <> 99999)
                Else
                    b0 = True
                End If

                ' Even at the end of a range, a linked next range (or previous range, for -) keeps
                ' the button available, matching the crossing in Offset_Section2.
                If b0 = False And gam(nugam).NEXT_nugam > 0 Then b0 = True
                imgPlus.Visible = b0

                b1 = nuref > ProRef_nurefFIRST(nugam)
                If b1 = False And gam(nugam).PREV_nugam > 0 Then b1 = True
                imgMoins.Visible = b1

            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the larger of 1.25·N/Ar and sqrt(N² + 2.36·T²)/A, with A defaulting to Ar when 0 and
    ''' a negative N counted as 0. Example: T = 1000, N = 2000 and Ar = 100 give 25 and about 25.22,
    ''' so the result is 25.22.
    ''' </summary>
    Public Function SigMax_Bou(ByVal T_kg As Single, ByVal N_kg As Single, _
                               ByVal Ar_mm2 As Single, Optional ByVal A_mm2 As Single = 0) As Double
        Dim As_tr As Single, As_N As Single
        If A_mm2 = 0 Then A_mm2 = Ar_mm2
        If N_kg < 0 Then N_kg = 0

        As_N = 1.25 * N_kg / Ar_mm2
        As_tr = System.Math.Sqrt(N_kg * N_kg + (2.36 * T_kg * T_kg)) / A_mm2

        SigMax_Bou = maxi(As_tr, As_N)

    End Function


    ''' <summary>
    ''' Masked ranges are skipped, so combo item positions no longer line up with nugam once any
    ''' range is masked. A material name is appended in parentheses when one is linked.
    ''' </summary>
    Public Sub AddItemGam(ByRef cmb As Windows.Forms.ComboBox, ByRef nugam As Short)
        Dim str As String
        With gam(nugam)
            If .Mask Then Exit Sub
            str = Trim(.nom)
            If .numat > 0 Then str = str & " (" & NomMateriau(.numat) & ")"
            cmb.Items.Add(str)
        End With
    End Sub

#End Region

#Region "PROFIL MINI ou OPTIM"

    Public Sub Load_Prof_MiniOptim()
        Dim s1 As String = ""
        Dim nugam As Short, nuref As Short, nuobj As Short, erreur As Short
        Dim nuref_depart As Single, nuref_arrivee As Single
        Dim filename As String
        Dim nufile As Short

        ' Both slots of every range default to 1, the value that Save_Prof_MiniOptim treats as
        ' nothing to save.
        For nugam = 1 To ngam
            For nuobj = 1 To 2
                gam(nugam).nuRefMiniOptim(nuobj) = 1
            Next
        Next

        filename = dprg & "PROF_MIN.JVX"
        If FichierExiste(filename) Then
            nufile = FreeFile()
            FileOpen(nufile, filename, OpenMode.Input)
            ' Each record is a range name and two label values. profnu turns the name and a label
            ' into a range and reference, and a label that fails to resolve leaves its slot at 1.
            Do Until EOF(nufile)
                Input(nufile, s1)
                ' The second field always fills slot 1 and the third fills slot 2, the same order
                ' Save_Prof_MiniOptim writes them, whatever the variable names suggest.
                Input(nufile, nuref_arrivee)
                Input(nufile, nuref_depart)

                profnu(s1, nuref_arrivee, nugam, nuref, erreur)
                If erreur = 0 Then gam(nugam).nuRefMiniOptim(1) = nuref
                profnu(s1, nuref_depart, nugam, nuref, erreur)
                If erreur = 0 Then gam(nugam).nuRefMiniOptim(2) = nuref
            Loop
            FileClose(nufile)
        End If
    End Sub
    Public Sub Save_Prof_MiniOptim()
        Dim nugam As Short
        Dim nuref_depart As Single, nuref_arrivee As Single
        Dim filename As String
        Dim nufile As Short

        filename = dprg & "PROF_MIN.JVX"
        nufile = FreeFile()

        FileOpen(nufile, filename, OpenMode.Output)
        For nugam = 1 To ngam
            With gam(nugam)
                ' Only ranges with a slot above 1 are written, as name, slot 1 label, slot 2
                ' label. Ranges left at the default are restored by the reset in
                ' Load_Prof_MiniOptim.
                If .nuRefMiniOptim(1) > 1 Or .nuRefMiniOptim(2) > 1 Then
                    nuref_depart = RefProfMini(nugam, .nuRefMiniOptim(1))
                    nuref_arrivee = RefProfMini(nugam, .nuRefMiniOptim(2))
                    PrintLine(nufile, Trim(gam(nugam).nom) & "," & _
                                  CStr(nuref_depart) & "," & _
                                  CStr(nuref_arrivee))
                End If
            End With
        Next
        FileClose(nufile)
    End Sub
    ''' <summary>
    ''' Clamps nuRefMini into 1..nref, writing the clamped value back to the caller, then returns
    ''' the label value PROFlab gives for that reference. For example, range 3 with index 0 reads
    ''' profile 304.
    ''' </summary>
    Public Function RefProfMini(ByRef nugam As Short, ByRef nuRefMini As Short) As Single
        Dim nuprf As Short, nom_ref As String, Lbl_L As Single
        With gam(nugam)
            If nuRefMini < 1 Then nuRefMini = 1
            If nuRefMini > .nref Then nuRefMini = .nref
            nuprf = nugam * 101 + nuRefMini
            nom_ref = ""
            PROFlab(nuprf, nom_ref, Lbl_L)
            RefProfMini = Lbl_L
        End With

    End Function

#End Region

#Region "PROF,MATERIAU et PRIX"

    Public Sub Save_Prof_Mat()
        Dim nugam As Short, nufile As Short
        Dim filename As String
        filename = dprg & "PROF_MAT.MLX"
        nufile = FreeFile()
        FileOpen(nufile, filename, OpenMode.Output)
        For nugam = 1 To ngam
            ' Only ranges with a material are written, and Output mode rewrites the whole file
            ' each time.
            If gam(nugam).numat > 0 Then
                PrintLine(nufile, Trim(gam(nugam).nom) & "," & NomMateriau(gam(nugam).numat))
            End If
        Next
        FileClose(nufile)
    End Sub
    Public Sub Save_Gamm_Col()
        Dim nugam As Short, nufile As Short
        Dim filename As String
        filename = dprg & "GAMM_COL.MLT"
        nufile = FreeFile()
        FileOpen(nufile, filename, OpenMode.Output)
        For nugam = 1 To ngam
            With gam(nugam)
                ' A col of -1 marks a range with no colour set, so only ranges with a colour are
                ' written.
                If .col <> -1 Then
                    PrintLine(nufile, Trim(gam(nugam).nom) & "," & CStr(gam(nugam).col))
                End If
            End With
        Next
        FileClose(nufile)
    End Sub
#End Region

#Region "profil..."

    Public Sub PrixProfils_Save(Optional ByRef NomFournisseur As String = "", Optional ByVal nugam As Short = 0)
        Dim nufic_prx_prf As Short
        Dim nom_fichier As String
        nom_fichier = NomFournisseur
        ' The file name defaults to the current supplier file, becomes the current one and is
        ' stored in the configuration before anything is written.
        If nom_fichier = "" Then nom_fichier = Profil_Fournisseur
        Profil_Fournisseur = nom_fichier

        WCfgStr("MELODY", "PROFILS_FOURNISSEUR", Profil_Fournisseur)

        nufic_prx_prf = FreeFile()
        FileOpen(nufic_prx_prf, nom_fichier, OpenMode.Output)
        ' A positive nugam writes only that range, and because the file is opened for output it
        ' then holds only that range.
        If nugam > 0 Then
            PrixProfils_Save_nugam(nufic_prx_prf, nugam)
        Else
            For nugam = 1 To ngam
                PrixProfils_Save_nugam(nufic_prx_prf, nugam)
            Next
        End If
        FileClose(nufic_prx_prf)
    End Sub
    ''' <summary>
    ''' Writes a header line (name, unit and an optional DEF= default price), then label:price for
    ''' each non-zero price. This is the format PrixProfils_Load parses.
    ''' </summary>
    Public Sub PrixProfils_Save_nugam(ByRef nufile As Short, ByRef nugam As Short)
        Dim nuprof As Short, nuref As Short, prix As Single, nulabel As Single

        With gam(nugam)
            PrintLine(nufile, Trim(.nom) & GamModePrixRef(nugam) & IIf(.PrixDefaut <> 0, " DEF=" & Uformat(.PrixDefaut), ""))
            For nuref = 1 To .nref
                nuprof = nugam * 101 + nuref
                ' Prices are read from the module price file rather than from nufile, so
                ' PrixProfils_Load must have opened it first. The record number is the profile
                ' number nugam*101 + nuref.
                FileGet(nufic_prx_prf, prix, nuprof)
                If prix <> 0 Then
                    PROFlab(nuprof, "", nulabel)
                    PrintLine(nufile, CStr(nulabel) & ":" & Uformat(prix))
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' An unknown mode falls back to /kg, the same default PrixProfils_Load uses for an unknown
    ''' unit.
    ''' </summary>
    Public Function GamModePrixRef(ByRef nugam As Short) As String
        With gam(nugam)
            Select Case .ModePrixRef
                Case e_ModePrixRef.kg : GamModePrixRef = "/kg"
                Case e_ModePrixRef.m3 : GamModePrixRef = "/m3"
                Case e_ModePrixRef.ml : GamModePrixRef = "/m"
                Case Else : GamModePrixRef = "/kg"
            End Select
        End With
    End Function

    Public Sub PrixProfils_Load(Optional ByRef NomFournisseur As String = "")
        Dim ligne As String, s As String, nugam As Short, nuref As Short, nuprof As Short, i As Short
        Dim prix As Single, nulabel As Single, PrixDefaut As Single
        Dim nomgam As String = ""
        Dim nufic_fourn_prf As Short, t As Byte
        Dim erreur As Short

        ' The price file handle is module-wide, so any earlier handle is closed before reopening.
        If nufic_prx_prf <> 0 Then FileClose(nufic_prx_prf)

        nufic_prx_prf = FreeFile()
        ' Random access with 8-byte records, one per profile number, so a price is addressed
        ' directly by nugam*101 + nuref.
        FileOpen(nufic_prx_prf, dtrv & "PRX_PRF.MLT", OpenMode.Random, , , 8)

        prix = 0
        ' Every price and default price is zeroed first, so a profile absent from the supplier
        ' file ends with price 0. The loop reaches nuref 101, which is the same record as
        ' reference 0 of the next range.
        For nugam = 1 To ngam
            gam(nugam).PrixDefaut = 0
            For nuref = 1 To 101
                nuprof = nugam * 101 + nuref
                FilePut(nufic_prx_prf, prix, nuprof)
            Next
        Next

        s = NomFournisseur
        ' With no supplier file the prices stay zero, the default path becomes current and the
        ' price file stays open.
        If FichierExiste(s) = False Then
            Profil_Fournisseur = dprg & "DEFAUT.ML_PRF_PRX"
            Exit Sub
        End If

        Profil_Fournisseur = s
        WCfgStr("MELODY", "PROFILS_FOURNISSEUR", Profil_Fournisseur)
        nufic_fourn_prf = FreeFile()
        FileOpen(nufic_fourn_prf, s, OpenMode.Input)
        Do While Not EOF(nufic_fourn_prf)
            ligne = LineInput(nufic_fourn_prf)
            i = (InStr(ligne, "/"))
            ' Any line containing / is a range header, with the name before it and the unit as the
            ' first word after it. Price lines must therefore not contain /.
            If i > 0 Then
                nomgam = Trim(Left(ligne, i - 1))
                s = UCase(Str1ierMot(Mid(ligne, i + 1)))
                Select Case s
                    ' Unit codes: M or ML give 2, M3 gives 1, and KG or anything else gives 0.
                    Case "M", "ML" : t = 2
                    Case "KG" : t = 0
                    Case "M3" : t = 1
                    Case Else : t = 0
                End Select

                nugam = 0
                For i = 1 To ngam
                    ' Range names are matched case-insensitively after trimming, and the first
                    ' match wins.
                    If UCase(nomgam) = UCase(Trim(gam(i).nom)) Then nugam = i : Exit For
                Next
                PrixDefaut = 0
                i = (InStr(ligne, "DEF="))
                ' Val reads the number right after DEF=. A header without DEF= leaves the default
                ' price at 0.
                If i Then PrixDefaut = Val(Mid(ligne, i + 4))
                If nugam > 0 Then
                    With gam(nugam)
                        .ModePrixRef = t
                        ' A range name that matches no loaded range leaves nugam 0, but the name
                        ' is still kept for the price lines that follow.
                        .PrixDefaut = PrixDefaut
                    End With
                End If
            Else
                i = (InStr(ligne, ":"))
                ' label:price lines are resolved by profenr against the name from the last header,
                ' and lines that fail to resolve are dropped.
                If i > 0 Then
                    nulabel = Val(Left(ligne, i - 1))
                    prix = Val(UCase(Trim(Mid(ligne, i + 1))))
                    profenr(nomgam, nulabel, nuprof, erreur)
                    If erreur = 0 Then FilePut(nufic_prx_prf, prix, nuprof)
                End If
            End If
        Loop
        FileClose(nufic_fourn_prf)
    End Sub


    ''' <summary>
    ''' Gives each shape type 0..9 used by at least one range a consecutive number from 0 in type
    ''' order, and -1 to unused types. For example, ranges of types 2 and 5 give nutypsec(2) = 0 and
    ''' nutypsec(5) = 1.
    ''' </summary>
    Public Sub ini_NuTypSec(ByRef nutypsec() As Short)
        Dim nutyp As Short, nugam As Short, nu As Short
        For nugam = 1 To ngam
            ' Used types are marked -1. An entry that is already -1 on entry also counts as used,
            ' and a type outside 0..9 is never numbered by the loop below.
            nutypsec(gam(nugam).typ) = -1
        Next
        nu = -1
        For nutyp = 0 To 9
            If nutypsec(nutyp) = -1 Then
                nu = nu + 1
                nutypsec(nutyp) = nu
            Else
                nutypsec(nutyp) = -1
            End If
        Next

    End Sub

#End Region

End Module
