' Defines the data of a welded tubular truss joint and runs its resistance checks on the
' module-level record Att11, which holds the chord section, up to two diagonals with their bars,
' force envelopes and an error list. VerifRuinePlastiq works out the chord's plastic axial and
' bending resistances and records the worst combined ratio over every load combination and both
' ends. It then calls BL11_VerifSecTub, which does a pure axial check of each diagonal. Both write
' their result into slot 0 of a t_res_ruine, and both read MaxNb, MaxEf0, barre, diag and nbdiag,
' so Att11 must be filled before either runs. The remaining routines copy records, draw notes and
' errors, and load or save the calculation-note options.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ML_Commun.COMMUN

Partial Module BL11_Module_AttTUBE_Soudés

    ''' <summary>
    ''' One diagonal of the joint: its initial and current section, angle and material, the extreme
    ''' axial forces with their combinations, and its own ruin result filled by BL11_VerifSecTub.
    ''' </summary>
    Structure t11_diag
        Dim sec_ini As METAL.t_section
        Dim sec As METAL.t_section
        Dim angle As Single
        Dim tourne As Boolean   'Orientation en cours de la Section; TRUE si l'axe fort = Y
        '
        Dim numat As Short
        Dim fy As Single
        '

        Dim dx_deb As Single
        Dim MaxFx As Single
        Dim MaxFx_nucmb As CmbAuto_Module.t_NewNuCmb
        Dim MinFx As Single
        Dim MinFx_nucmb As CmbAuto_Module.t_NewNuCmb
        Dim BAR_EC3_Sx As Single
        Dim BAR_ClasseEC3 As Byte
        Dim BAR_txtrv As Single     'Rapport de la combinaison de vérif de la barre
        Dim BAR_Np As Single
        Dim BAR_Nr As Single
        Dim txtrv As Single         'Rapport de la combinaison de vérif de la barre
        Dim AngleEntre20et30 As Boolean
        Dim AngleMembLimite As Single
        Dim ResRuineBarre As BL05_module.t_res_ruine
        ''' <summary>
        ''' Copies every field from val. ResRuineBarre goes through its own setFrom, so any arrays
        ''' it holds are handled by that method rather than by this assignment list.
        ''' </summary>
        Public Sub setFrom(ByVal val As t11_diag)
            Me.sec_ini = val.sec_ini
            Me.sec = val.sec
            Me.angle = val.angle
            Me.tourne = val.tourne
            Me.numat = val.numat
            Me.fy = val.fy
            Me.dx_deb = val.dx_deb
            Me.MaxFx = val.MaxFx
            Me.MaxFx_nucmb = val.MaxFx_nucmb
            Me.MinFx = val.MinFx
            Me.MinFx_nucmb = val.MinFx_nucmb
            Me.BAR_EC3_Sx = val.BAR_EC3_Sx
            Me.BAR_ClasseEC3 = val.BAR_ClasseEC3
            Me.BAR_txtrv = val.BAR_txtrv
            Me.BAR_Np = val.BAR_Np
            Me.BAR_Nr = val.BAR_Nr
            Me.txtrv = val.txtrv
            Me.AngleEntre20et30 = val.AngleEntre20et30
            Me.AngleMembLimite = val.AngleMembLimite
            ResRuineBarre.setFrom(val.ResRuineBarre)
        End Sub
    End Structure

    ''' <summary>
    ''' Whole joint record: chord section and orientation, diagonals and their bars, eccentricity
    ''' and overlap, force envelopes per combination, chord ruin result and the error stack.
    ''' </summary>
    Structure t_att11
        Dim P_SEC As METAL.t_section
        Dim sec_ini As METAL.t_section
        Dim P_tourne As Boolean 'Orientation de la section/Xchar; TRUE si l'axe fort = Y
        Dim P_numat As Short
        Dim P_nurev As Short
        Dim nbdiag As Short
        Dim prim_angle As Single
        ''' <summary>
        ''' BL11_VerifSecTub reads this from index 1 to nbdiag, so slots 1 and 2 hold the diagonals
        ''' and nbdiag must not exceed 2.
        ''' </summary>
        <VBFixedArray(2)> Dim diag() As t11_diag
        '
        '
        Dim exc_ini As Single
        ''' <summary>
        ''' exc_ini is the value BL11_Lin_Notas prints, and only when it is nonzero.
        ''' </summary>
        Dim exc As Single

        Dim SBAR_NoVerif As Boolean
        Dim AngleJusqà20deg As Boolean
        Dim Regle As e11_RegleAttTubSoud

        Dim FerTr As Single
        Dim norme As e11_norme
        Dim TypeAssemblage As t_type_assemblage

        Dim VerifKen2Y As Boolean
        <VBFixedArray(80)> Dim VerifK() As t_type_assemblage

        ''' <summary>
        ''' The sign chooses the note text: negative is printed as an overlap of its absolute value,
        ''' zero or positive as a gap.
        ''' </summary>
        Dim LongRecouvrement As Single
        Dim HautRecouvrement As Single
        Dim RecouvrRelatif As Single
        Dim L2 As Single

        Dim ResRuineMemb As BL05_module.t_res_ruine
        Dim memb_txtrv_max As Single
        Dim memb As BL05_module.t_barre_treillis
        ''' <summary>
        ''' Indexed like diag, so barre(n) carries the forces and Fe of diag(n).
        ''' </summary>
        <VBFixedArray(2)> Dim barre() As BL05_module.t_barre_treillis

        ''' <summary>
        ''' Upper bound of every loop over load combinations in the checks and the Nmax searches;
        ''' those loops start at 1.
        ''' </summary>
        Dim MaxNb As Short
        <VBFixedArray(20)> Dim MaxNfo() As BOLERO1.t_MaxNfo       'Type, Effort, Effort Original
        Dim MaxEff(,,) As Single        'Idem MaxNfo mais avec ABS(EFF)
        ''' <summary>
        ''' VerifRuinePlastiq reads it as (combination 1..MaxNb, end 1..2, component), taking
        ''' component 1 as the axial force and component 3 as the moment.
        ''' </summary>
        Dim MaxEf0(,,) As Single        'Idem MaxNfo mais avec les effort originaux
        <VBFixedArray(16)> Dim NuArticle() As Integer
        Dim NuEltRuineMaxi As Short
        Dim NuCasRuineMaxi As Short
        Dim ModeRuineMaxi As BL05_module.e_mode_ruine
        Dim txtrv As Single

        Dim nberr As Short
        ''' <summary>
        ''' Filled through BL11_AjErr, with nberr holding the count, and drawn by BL11_Graph_LstErr.
        ''' </summary>
        <VBFixedArray(20)> Dim lsterr() As String

        ''' <summary>
        ''' Deep copy: each array is resized to the source's bounds and then copied element by
        ''' element. Every array of val must already be dimensioned, because UBound is taken on each
        ''' one.
        ''' </summary>
        Public Sub setFrom(ByVal val As t_att11)
            Dim i, j, k As Integer

            Me.P_SEC = val.P_SEC
            Me.sec_ini = val.sec_ini
            Me.P_tourne = val.P_tourne
            Me.P_numat = val.P_numat
            Me.P_nurev = val.P_nurev
            Me.nbdiag = val.nbdiag
            Me.prim_angle = val.prim_angle
            Me.exc_ini = val.exc_ini
            Me.exc = val.exc
            Me.SBAR_NoVerif = val.SBAR_NoVerif
            Me.AngleJusqà20deg = val.AngleJusqà20deg
            Me.Regle = val.Regle
            Me.FerTr = val.FerTr
            Me.norme = val.norme
            Me.TypeAssemblage = val.TypeAssemblage
            Me.VerifKen2Y = val.VerifKen2Y
            Me.LongRecouvrement = val.LongRecouvrement
            Me.HautRecouvrement = val.HautRecouvrement
            Me.RecouvrRelatif = val.RecouvrRelatif
            Me.L2 = val.L2
            Me.memb_txtrv_max = val.memb_txtrv_max
            Me.MaxNb = val.MaxNb
            Me.NuEltRuineMaxi = val.NuEltRuineMaxi
            Me.NuCasRuineMaxi = val.NuCasRuineMaxi
            Me.ModeRuineMaxi = val.ModeRuineMaxi
            Me.txtrv = val.txtrv
            Me.nberr = val.nberr

            ' Diagonals and bars use their own setFrom so that their nested data is copied, not
            ' just assigned.
            ReDim Me.diag(UBound(val.diag))
            For i = 0 To UBound(Me.diag)
                Me.diag(i).setFrom(val.diag(i))
            Next
            Me.ResRuineMemb.setFrom(val.ResRuineMemb)
            Me.memb.setFrom(val.memb)
            ReDim barre(UBound(val.barre))
            For i = 0 To UBound(Me.barre)
                Me.barre(i).setFrom(val.barre(i))
            Next

            ReDim Me.VerifK(UBound(val.VerifK))
            For i = 0 To UBound(val.VerifK)
                VerifK(i) = val.VerifK(i)
            Next i

            ReDim Me.MaxNfo(UBound(val.MaxNfo))
            For i = 0 To UBound(val.MaxNfo)
                Me.MaxNfo(i) = val.MaxNfo(i)
            Next

            ' The three bounds are taken separately, so the copy keeps the source's shape in each
            ' dimension.
            ReDim Me.MaxEff(UBound(val.MaxEff, 1), UBound(val.MaxEff, 2), UBound(val.MaxEff, 3))
            For i = 0 To UBound(val.MaxEff, 1)
                For j = 0 To UBound(val.MaxEff, 2)
                    For k = 0 To UBound(val.MaxEff, 3)
                        Me.MaxEff(i, j, k) = val.MaxEff(i, j, k)
                    Next
                Next
            Next

            ReDim Me.MaxEf0(UBound(val.MaxEf0, 1), UBound(val.MaxEf0, 2), UBound(val.MaxEf0, 3))
            For i = 0 To UBound(val.MaxEf0, 1)
                For j = 0 To UBound(val.MaxEf0, 2)
                    For k = 0 To UBound(val.MaxEf0, 3)
                        Me.MaxEf0(i, j, k) = val.MaxEf0(i, j, k)
                    Next
                Next
            Next
            ReDim Me.NuArticle(UBound(val.NuArticle))
            For i = 0 To UBound(val.NuArticle)
                Me.NuArticle(i) = val.NuArticle(i)
            Next

            ReDim Me.lsterr(UBound(val.lsterr))
            For i = 0 To UBound(val.lsterr)
                Me.lsterr(i) = val.lsterr(i)
            Next
        End Sub
    End Structure

    Public Enum e11_RegleAttTubSoud
        norme25X
        norme25X_amélio
    End Enum

    Public Enum e11_norme
        NoNorme
        NFP22_250
        NFP22_255
        NFP22_258
    End Enum

    ''' <summary>
    ''' inconnu = 0 is the default value of an unset field of this type, so a fresh record reads as
    ''' unknown.
    ''' </summary>
    Public Enum t_type_assemblage
        inconnu = 0
        T = 1
        Y = 2
        X = 3
        N = 4
        K = 5
    End Enum


#Region "Module : Verif SECTION = t_ELS_Plastique + t_ELU_Ruine + FctInter_Plast"
    ''' <summary>
    ''' Sets Np = A·fe0 and MP = Wpl·fe0 for the chord, then keeps in slot 0 of ResRuineMemb the
    ''' largest ratio found over all combinations and both ends.
    ''' </summary>
    Private Sub VerifRuinePlastiq()
        Dim CarPlast As METAL.Tcar
        Dim EtfN As Single, EtfM As Single
        Dim nu As Short, i As Short
        Dim val As Single, txt As Single
        Dim n_rp As Single
        Dim itteration As Short
        Dim FiPlast As Single = 0

        Dim itMax As Single = 0
        Dim txr As Single = 0
        Dim txt_Ms As Single

        itteration = 0

        'ATTENTION : CF. VERIF Pour les Troncs Cone
        '
        '   CARACTERISTIQUES PLASTIQUES
        '
        n_rp = Att11.P_SEC.car.A


        Dim Wpl As Single
        ' Wplz is used only for a K section that is turned; every other case uses Wply.
        If (Att11.P_SEC.pro.typ = METAL.e_SectionForm.K And Att11.P_tourne) Then
            Wpl = Att11.P_SEC.car.Wplz
        Else
            Wpl = Att11.P_SEC.car.Wply
        End If

        ' Fallback when the section carries no plastic modulus: a K profile's modulus is rebuilt
        ' from H, tw, b and tf, an O profile keeps 0, and any other form shows a message and keeps
        ' 0.
        If Wpl = 0 Then
            Select Case Att11.P_SEC.pro.typ
                Case METAL.e_SectionForm.K
                    METAL.CarGeoK(CarPlast, Att11.P_SEC.pro.H, Att11.P_SEC.pro.tw, Att11.P_SEC.pro.b, Att11.P_SEC.pro.tf)
                    If Att11.P_tourne Then
                        Wpl = CarPlast.Wplz
                    Else
                        Wpl = CarPlast.Wply
                    End If
                Case METAL.e_SectionForm.O
                Case Else
                    MsgBox("Module Plastique Wpl pas renseigné")
            End Select
        End If

        '
        'CAS MAXI (EF + dEF)
        '
        Att11.ResRuineMemb.Np = n_rp * fe0
        Att11.ResRuineMemb.MP = Wpl * fe0


        ' Every combination from 1 to MaxNb at both ends, i = 1 and 2, is scanned.
        For nu = 1 To Att11.MaxNb
            For i = 1 To 2
                EtfN = Att11.MaxEf0(nu, i, 1)
                EtfM = Att11.MaxEf0(nu, i, 3)
                '
                txt = Math.Abs(EtfN / Att11.ResRuineMemb.Np)
                val = Math.Abs(EtfM)
                ' The moment term is dropped for an O chord profile or when Wpl is 0, which also
                ' avoids dividing by a zero MP.
                If (Att11.memb.TypeProfil = e_SectionForm.O Or Wpl = 0) Then
                    txt_Ms = 0
                    val = 0
                Else
                    txt_Ms = val / Att11.ResRuineMemb.MP
                End If
                ' A nonzero Single converts to True, so any moment selects the combined check.
                ' Example: N = 500, Np = 1000, M = 20, MP = 100 gives txr = 0.5 + 0.2 = 0.7.
                If val Then
                    txr = txt + txt_Ms
                    ' The running maximum starts at 0 and only a strictly larger ratio replaces
                    ' it. A ratio of 0 therefore records nothing, and on a tie the first
                    ' combination is kept.
                    If txr > itMax Then
                        itMax = txr
                        Att11.ResRuineMemb.ValRuine(itteration) = txr
                        Att11.ResRuineMemb.txRuine(itteration) = txr
                        ' In the combined case the stored value is already the dimensionless
                        ' ratio, so its limit is 1.
                        Att11.ResRuineMemb.ValMaxRuine(itteration) = 1
                        Att11.ResRuineMemb.CasRuine(itteration) = nu
                        Att11.ResRuineMemb.fRuine(itteration) = BL05_module.t_fRuine.fr_NoUNIT
                    End If
                Else
                    txr = txt
                    If txr > itMax Then
                        itMax = txr
                        ' In the pure axial case the signed force is stored with Np as its limit,
                        ' so txRuine equals |EtfN| / Np.
                        Att11.ResRuineMemb.ValRuine(itteration) = EtfN
                        Att11.ResRuineMemb.CasRuine(itteration) = nu
                        Att11.ResRuineMemb.txRuine(itteration) = txr
                        Att11.ResRuineMemb.ValMaxRuine(itteration) = Att11.ResRuineMemb.Np
                        Att11.ResRuineMemb.fRuine(itteration) = BL05_module.t_fRuine.fr_n
                    End If
                End If
            Next
        Next

        ' The diagonals are checked only after the chord.
        BL11_VerifSecTub()

    End Sub

    ''' <summary>
    ''' For each diagonal, finds the axial force of largest magnitude over all combinations and
    ''' compares it with A·Fe, storing the result in slot 0 of that diagonal's ResRuineBarre.
    ''' </summary>
    Private Sub BL11_VerifSecTub()
        Dim EtfN As Single
        Dim pN As Single
        Dim itteration As Short
        Dim NumCasRuin As Short
        itteration = 0

        For numb As Short = 1 To Att11.nbdiag
            ' Returns the signed force. When no combination has a nonzero force, EtfN stays 0 and
            ' NumCasRuin stays -1.
            Call rechNmaxAbs(Att11.barre(numb), EtfN, NumCasRuin)
            ' The area comes from the diagonal's section and the steel value comes from its bar.
            pN = Att11.diag(numb).sec.car.A * Att11.barre(numb).Fe
            Att11.diag(numb).ResRuineBarre.Np = pN
            Att11.diag(numb).ResRuineBarre.ValRuine(itteration) = EtfN
            Att11.diag(numb).ResRuineBarre.CasRuine(itteration) = NumCasRuin
            ' Example: EtfN = -240 and Np = 800 give a ratio of 0.3. The sign is dropped for the
            ' ratio but kept in ValRuine.
            Att11.diag(numb).ResRuineBarre.txRuine(itteration) = (Math.Abs(EtfN) / Att11.diag(numb).ResRuineBarre.Np)
            Att11.diag(numb).ResRuineBarre.ValMaxRuine(itteration) = Att11.diag(numb).ResRuineBarre.Np
            Att11.diag(numb).ResRuineBarre.fRuine(itteration) = BL05_module.t_fRuine.fr_n
        Next numb

    End Sub
#End Region

    ''' <summary>
    ''' Error texts of the compatibility checks of BL11_calcul, added to the list by BL11_AjErr.
    ''' </summary>
    Friend NotInheritable Class Err_No
        Public Const section_non_compatible_avec_sect_crculair As String = "section non compatible avec une membrure circulaire"
    End Class

    Public Sub BL11_Graph_LstErr()
        ' Draws the first error messages of the joint, as many as its display options allow.
        BL_GRAPH.BL_Graph_LstErr(Att11.nberr, Att11.lsterr, CMN_PTQ_ATT.OptAffAtt(e_JType.TubeSoudure).Aff_NbErr)
    End Sub

    Private Sub BL11_AjErr(ByRef lieu As String, ByVal msgerr As String, Optional ByRef ArtNorme As String = "")
        'DESCRIPTION : Ajoute l'erreur dans la pile d'erreur du module ATT11
        '
        'PARAMETRES EN SORTIE:  - lieu  : lieu de l'erreur (ici "MODULE 11")
        '

        Call BOLERO1.BL_AjErr(lieu, msgerr, Att11.nberr, Att11.lsterr)

    End Sub

#Region "Graphique"
    Public Sub BL11_Graph_Notas()
        'DESCRIPTION : Pilote l'insertion des NOTAS dans le GRAPHIQUE ACAD:
        '              - Remplissage de la structure "nota"
        '              - Appel des proc d'insertion et de passage transparent
        '
        Dim nlin As Short
        ' nlin starts at 0 and BL11_Lin_Notas increments it before each write, so the lines fill
        ' from index 1.
        Dim Lin(100) As String
        Dim flags(100) As Short

        Call BL11_Lin_Notas(nlin, Lin, flags)

        Call BL_G_Notas(nlin, Lin, flags)

    End Sub
#End Region

    Private Sub BL11_Lin_Notas(ByRef nlin As Short, ByRef Lin() As String, ByRef flags() As Short)

        ' A joint with one diagonal or none gets no note lines.
        If Att11.nbdiag <= 1 Then Exit Sub

        If Att11.exc_ini <> 0 Then
            nlin = nlin + 1
            Lin(nlin) = "Excentrement :" & RTF_module.Format_DIM(Att11.exc_ini, False, RTF_module.e_ZeroMode.formated)
        End If

        ' The two cases cover every value, so one overlap or gap line is always added once there
        ' are two diagonals. Example: -12 prints as an overlap of 12.
        Select Case Att11.LongRecouvrement
            Case Is < 0
                nlin = nlin + 1
                Lin(nlin) = "Recouvrement :" & RTF_module.Format_DIM(Math.Abs(Att11.LongRecouvrement), False, RTF_module.e_ZeroMode.formated)
            Case Is >= 0
                nlin = nlin + 1
                Lin(nlin) = "Espacement   :" & RTF_module.Format_DIM(Att11.LongRecouvrement, False, RTF_module.e_ZeroMode.formated)
        End Select

    End Sub

#Region "Note de Calcul"
    ''' <summary>
    ''' Reads the note file line by line and passes each option line to the common loader or the
    ''' joint loader, according to the prefix of its first word.
    ''' </summary>
    Public Sub BL11_NoteLoad(ByRef f As String)
        Dim Cmd As String
        Dim CmdArg As String
        Dim i As Short
        Dim n As Short, nf As Short
        Dim NArgs(30) As String
        Dim vArgs(30) As Single
        Dim arg As Single
        Dim Jt As e_JType

        nf = FreeFile()

        FileOpen(nf, f, OpenMode.Input, , OpenShare.Default)
        Do While Not EOF(nf)
            Cmd = LineInput(nf)
            Cmd = Trim(Cmd)
            n = InStr(Cmd, " ")
            If n Then
                CmdArg = Trim(Mid(Cmd, n))
            Else
                CmdArg = ""
            End If
            ' The line is split on spaces into at most 30 words, and i receives the number found.
            Call DecompString(Cmd, " ", 30, NArgs, i, False)
            For n = 1 To i
                ' Val gives 0 for a word that does not start with a number, so text arguments read
                ' as 0 in vArgs.
                vArgs(n) = Val(NArgs(n))
            Next
            arg = vArgs(2)
            ' RES lines are read but do nothing. Lines matching neither prefix test are ignored.
            Select Case NArgs(1)
                Case "RES"

                Case Else
                    If wStrLeft(NArgs(1), "EDCMN_") Then
                        Call Note_Load_CMN(NArgs, vArgs)
                    ElseIf wStrLeft(NArgs(1), "ED.") Then
                        ' Joint-specific options are always loaded for the welded tube joint type.
                        Jt = e_JType.TubeSoudure
                        Call Note_Load_ATTOPT(NArgs, vArgs, Jt)
                    End If
            End Select


        Loop
        FileClose(nf)


    End Sub
    ''' <summary>
    ''' Output mode overwrites the file. The joint options are written first, then the page layout
    ''' if it is enabled, both on the same handle.
    ''' </summary>
    Public Sub BL11_NoteSave(ByRef f As String)
        Dim nf As Short
        Dim jty As e_JType = e_JType.TubeSoudure
        nf = FreeFile()
        FileOpen(nf, f, OpenMode.Output, , OpenShare.Default)
        Call AttOptED_SaveNote(nf, jty)
        If EdSavMisePage Then Call SaveMisePage(nf)
        FileClose(nf)
    End Sub
#End Region

#Region "Recherche Nmax sur Membrure"

    ''' <summary>
    ''' Keeps the most negative axial force and its combination. Example: forces 5, -3, -8 give nmax
    ''' = -8 and numax = 3. When no force is negative, it returns 0 and -1.
    ''' </summary>
    Private Sub rechNmaxComp(ByRef pBarre As BL05_module.t_barre_treillis, ByRef nmax As Single, ByRef numax As Short)
        Dim itt As Short
        Dim val As Single

        nmax = 0
        numax = -1

        For itt = 1 To Att11.MaxNb


            val = pBarre.EffortNormal(itt)

            If nmax > val Then
                numax = itt
                nmax = val
            End If

        Next itt
    End Sub
    ''' <summary>
    ''' Mirror of rechNmaxComp: keeps the largest positive force. When no force is positive, it
    ''' returns 0 and -1.
    ''' </summary>
    Private Sub rechNmaxTraction(ByRef pBarre As BL05_module.t_barre_treillis, ByRef nmax As Single, ByRef numax As Short)
        Dim itt As Short
        Dim val As Single

        nmax = 0
        numax = -1

        For itt = 1 To Att11.MaxNb


            val = pBarre.EffortNormal(itt)

            If nmax < val Then
                numax = itt
                nmax = val
            End If

        Next itt
    End Sub
    ''' <summary>
    ''' Keeps the signed force of largest magnitude. Because the comparison is strict, the earlier
    ''' of two equal magnitudes wins: -8 then 8 returns -8.
    ''' </summary>
    Private Sub rechNmaxAbs(ByRef pBarre As BL05_module.t_barre_treillis, ByRef nmax As Single, ByRef numax As Short)
        Dim itt As Short
        Dim val As Single

        nmax = 0
        numax = -1

        For itt = 1 To Att11.MaxNb


            val = pBarre.EffortNormal(itt)

            If Math.Abs(nmax) < Math.Abs(val) Then
                numax = itt
                nmax = val
            End If

        Next itt
    End Sub
#End Region

End Module
