' Wizard dialog that appends load cases of kinds PERM, SNOW, ACC, WIND, EX1, PR, EQ, RDM, ELU and
' TEMP to the shared case tables nbcas, ncas, tcas, nat and cha_tab. Load fills the controls from
' the cases that already exist and from saved settings. Activated then runs an input loop that
' sends each captured event to the checkbox, combo, text or command handlers. The VALIDER command
' calls Lire, which counts the requested cases, rejects the batch if it exceeds the limits, and
' otherwise creates each kind in a fixed order, with free names found through ertestNomCas and
' GetNextCaseName. Quitting sets ML_retour to 0 and a successful validation sets it to -1, and
' both end the input loop through ExitSub.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
#Region "XX_AJ_XCAS - Définition des cas à l'aide d'un assistant"
''' <summary>
''' The form keeps no case data of its own: every case it creates goes straight into the global
''' tables, indexed by the running counter nbcas.
''' </summary>
Friend Class XX_AJ_XCAS
    Inherits System.Windows.Forms.Form
    ' sortie éventuelle de la routine suite à une commande (ex. SEISME)
    Dim ExitSub As Boolean
    ''' <summary>
    ''' True only while the constructor runs InitializeComponent; most change handlers test it and
    ''' return early, so that designer-time property changes are neither logged nor acted on.
    ''' </summary>
    Dim IsInitializing As Boolean
    ''' <summary>
    ''' Counts of existing main and secondary permanent cases, filled in by Load; Load uses their
    ''' sum to decide whether the self-weight box starts checked.
    ''' </summary>
    Dim nPERM1, nPERM2 As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The flag must be raised before InitializeComponent, because setting control properties
        ' there fires the CheckStateChanged and TextChanged handlers.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    ''' <summary>
    ''' Runs one named command. It first logs it through his, then clears ExitSub so that only
    ''' QUITTER or a successful VALIDER leaves it set for the caller.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim insOK As Boolean
        Dim phi As Single

        insOK = False
        Call hisActivControl(Me)
        his("CMD " & c, False, False)
        ExitSub = False
        Select Case c

            Case "AUCUN"
                ' AUCUN unchecks every checkbox on the form.
                Call Check_All(Me, 0)

            Case "SEISME"
                ' The seismic data dialog is only offered in the ML variant, matching Load, which
                ' shows cmdDonSismiq only when rac is "ML".
                If rac = "ML" Then
                    Call MP_SIS.ShowDialog()
                End If

            Case "QUITTER"

                ' A return code of 0 means the wizard was cancelled. A successful VALIDER uses -1
                ' instead.
                ML_retour = 0
                Me.Close()
                ExitSub = True

            Case "VALIDER"
                ' Lire sets insOK to True when a validation fails. The form then stays open and
                ' the focused field can be corrected.
                Call Lire(phi, insOK)
                If insOK = True Then
                    Exit Sub
                End If

                ML_retour = -1
                Me.Close()
                ExitSub = True
        End Select
    End Sub

    '--------------------------------------------------------------------------------
    '   Lire les informations  -  version ML seulement
    '--------------------------------------------------------------------------------
    Sub Lire(ByRef phi As Single, ByRef sortie As Boolean)
        Dim avrec As Boolean
        Dim n As Short
        Dim ln As String
        Dim nELU, nEX1, nQQ, nNN, nACC, nTemp, j As Short
        Dim LstPERM1() As String
        Dim LstPERM2() As String
        Dim LstVN() As String
        Dim LstDY() As String
        Dim nPERM1, nPERM2 As Short
        Dim nvn, ndy As Short
        Dim nPR_nb As Short
        Dim CaseList As Short
        Dim a_AccType As e_AccType
        Dim a_Acctype_deadWith As Short
        Dim a_AccName As String

        ' avrec is True when sys(20) equals 1. In the ML variant this brackets the creation
        ' between mllectu and a final calculML.
        avrec = sys(20) = 1

        '--> destiné à la ligne de commande
        phi = caltxt(txtCoefPHI.Text, True, False)
        ' phi must lie between 0 and 1 inclusive in the ML variant. For example, 1.2 shows message
        ' -578, puts focus back on the field and aborts.
        If rac = "ML" AndAlso (phi < 0 Or phi > 1) Then
            Call affmsg(-578, "", "", "", "")
            txtCoefPHI.Focus()
            sortie = True
            Exit Sub
        End If
        Dim ELUprefix As String = Trim(txt_ELUprefix.Text)
        ' An empty prefix falls back to "ELU", and the result must still pass test_Name. The RDM
        ' prefix below follows the same rule with "RDM".
        If ELUprefix = "" Then ELUprefix = "ELU"
        If test_Name(ELUprefix, False) = False Then
            txt_ELUprefix.Focus()
            sortie = True
            Exit Sub
        End If
        Dim RDMprefix As String = Trim(txt_RDMprefix.Text)
        If RDMprefix = "" Then RDMprefix = "RDM"
        If test_Name(RDMprefix, False) = False Then
            txt_RDMprefix.Focus()
            sortie = True
            Exit Sub
        End If
        '<--
        If avrec And rac = "ML" Then
            Call mllectu()
        End If
        If rac = "ML" Then
            ' Saved before any table is changed, so the state before the wizard can be recovered.
            Call autosav("#-442#/#-484#", "", "", "")
        End If
        ' The lists are indexed from 1 to 15. DecompString fills at most 15 names from a
        ' space-separated string and returns the count.
        ReDim LstPERM1(15)
        ReDim LstPERM2(15)
        ReDim LstVN(15)
        ReDim LstDY(15)
        n = 0
        If chg_PERM1.CheckState = System.Windows.Forms.CheckState.Checked Then
            ln = cmbPERM1_LSTNOM.Text
            ' An empty list falls back to the single name "CP". For the secondary permanent list
            ' the fallback is "Gsupl".
            If ln = "" Then
                nPERM1 = 1
                LstPERM1(1) = "CP"
            Else
                Call DecompString(ln, " ", 15, LstPERM1, nPERM1, False)
            End If
            ' n counts requested cases, not created ones. Names skipped later because they already
            ' exist are still counted, so the capacity check errs on the high side.
            n = n + nPERM1
        End If 'PRES
        If chg_PERM2.CheckState = System.Windows.Forms.CheckState.Checked Then
            ln = cmbPERM2_LSTNOM.Text
            If ln = "" Then
                nPERM2 = 1
                LstPERM2(1) = "Gsupl"
            Else
                Call DecompString(ln, " ", 15, LstPERM2, nPERM2, False)
            End If
            n = n + nPERM2   ' 25/02/2010
        End If 'PRES
        If chg_SNOW.CheckState = System.Windows.Forms.CheckState.Checked Then
            nNN = caltxt(txtSNOW_nb.Text, True, False)
            n = n + nNN
        End If 'NEIGE
        If chg_ACC.CheckState = System.Windows.Forms.CheckState.Checked Then
            nACC = caltxt(txtACC_nb.Text, True, False)
            n = n + nACC
            ' The accidental type is read from the combo's item data and saved as LAST.ATYPE while
            ' counting, before any limit check can abort.
            a_AccType = CMB_ItemData(cmbAType)
            wcfgInt(Prog, "LAST.ATYPE", a_AccType)
        End If

        If chg_vn.CheckState = System.Windows.Forms.CheckState.Checked Then
            ln = cmbVN_LSTNOM.Text
            Call DecompString(ln, " ", 15, LstVN, nvn, False)
            n = n + nvn
        End If 'VENT
        If chg_DY.CheckState = System.Windows.Forms.CheckState.Checked Then
            ln = cmbDY_LSTNOM.Text
            Call DecompString(ln, " ", 15, LstDY, ndy, False)
            n = n + ndy
        End If
        If chg_EX1.CheckState = System.Windows.Forms.CheckState.Checked Then
            nEX1 = caltxt(txtEX1_nb.Text, True, False)
            n = n + nEX1
        End If 'EX1
        If chg_PR.CheckState = System.Windows.Forms.CheckState.Checked Then
            nPR_nb = caltxt(txtPR_nb.Text, True, False)
            ' Each crane counts twice, because it creates a G and a D case. For example, 2 cranes
            ' add 4 to n.
            n = n + 2 * nPR_nb
        End If 'PR
        If chg_RDM.CheckState = System.Windows.Forms.CheckState.Checked Then
            nQQ = caltxt(txtRDM_nb.Text, True, False)
            n = n + nQQ

        End If 'QQ
        If chg_ELU.CheckState = System.Windows.Forms.CheckState.Checked Then
            nELU = caltxt(txtELU_nb.Text, True, False)
            n = n + nELU
        End If 'POND
        If chg_TEMP.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The temperature option always requests exactly one case.
            nTemp = 1
            n = n + nTemp
        End If 'Temp
        ' The hard limit is 80 cases. For example, with 75 existing cases and 6 requested, 81
        ' exceeds 80 and the batch is refused with message -348.
        If CMN_CM.nbcas + n > 80 Then
            MsgBox(msgout(-348, "", "", "") & "=" & 80)
            sortie = True
            Exit Sub
        End If
        ' In the ML variant a second, possibly lower, limit comes from sys(3).
        If rac = "ML" AndAlso sys(3) < CMN_CM.nbcas + n Then
            MsgBox(msgout(-348, "", "", "") & "=" & sys(3))
            sortie = True
            Exit Sub
        End If
        '
        ln = ""
        If chg_PERM1.CheckState = System.Windows.Forms.CheckState.Checked Then
            'boucle sur les noms donnés
            For n = 1 To nPERM1
                ln = LstPERM1(n)
                ' A False result from ertestNomCas is taken to mean the name can be used; names
                ' that fail are silently skipped.
                If ertestNomCas(ln, 0, False) = False Then
                    nbcas = nbcas + 1
                    ' cha_tab must be filled at the new index before the name, title and type,
                    ' because all the parallel tables share the index nbcas.
                    With cha_tab(nbcas)
                        .dir = e_Direction.None
                        .PermType = e_PermType.main
                    End With
                    ncas(nbcas) = ln
                    tcas(nbcas) = NomCas2Titre(ncas(nbcas))
                    nat(nbcas) = e_CaseType.PERM
                    If chg_PP.CheckState = System.Windows.Forms.CheckState.Checked Then
                        ' The self-weight (PP) is attached only to main permanent cases, and only
                        ' when its box is checked.
                        Call AjoutPP(nbcas, True)
                    End If
                End If
            Next
        End If
        '
        If chg_PERM2.CheckState = System.Windows.Forms.CheckState.Checked Then
            'boucle sur les noms donnés
            For n = 1 To nPERM2
                ln = LstPERM2(n)
                If ertestNomCas(ln, 0, False) = False Then
                    nbcas = nbcas + 1
                    With cha_tab(nbcas)
                        .dir = e_Direction.None
                        .PermType = e_PermType.second
                    End With
                    ncas(nbcas) = ln
                    tcas(nbcas) = NomCas2Titre(ncas(nbcas))
                    nat(nbcas) = e_CaseType.PERM

                End If
            Next
        End If

        ' treatment of snow load case(s)
        If chg_SNOW.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Index 0 of cmbSType is "Altitude<1000m", as added in Load. The index is saved as
            ' LAST.STYPE for the next opening.
            CaseList = cmbSType.SelectedIndex
            wcfgInt(Prog, "LAST.STYPE", CaseList)
            For n = 1 To nNN

                ' Finds the first free snow name: j = 0 gives "NN", then "NN1", "NN2" and so on.
                ' If NN and NN1 exist, the case is named NN2.
                For j = 0 To 100
                    ln = IIf(j = 0, "NN", "NN" & j)
                    If ertestNomCas(ln, 0, True) = False Then Exit For
                Next
                nbcas = nbcas + 1
                ncas(nbcas) = ln
                With cha_tab(nbcas)
                    .dir = e_Direction.None
                    ' Below 1000 m the three psi factors come from altitude2psi. Above it they are
                    ' fixed at 0.7, 0.5 and 0.2.
                    If CaseList = 0 Then
                        Call altitude2psi(0, .psi0, .psi1, .psi2)
                    Else
                        .psi0 = 0.7#
                        .psi1 = 0.5#
                        .psi2 = 0.2#
                    End If
                End With
                tcas(nbcas) = NomCas2Titre(ncas(nbcas))
                nat(nbcas) = e_CaseType.SNOW
            Next
        End If

        ' Treat accidental Load cases
        If chg_ACC.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The prefix and first suffix depend on the accidental type. Snow starts at j = 0, so
            ' the first name is the bare "NA". Wind and other types start at 1, giving "VA1" or
            ' "ACC1".
            Select Case a_AccType
                Case e_AccType.snow
                    a_AccName = "NA"
                    a_Acctype_deadWith = 0
                Case e_AccType.wind
                    a_AccName = "VA"
                    a_Acctype_deadWith = 1
                Case Else
                    a_AccName = "ACC"
                    a_Acctype_deadWith = 1
            End Select
            For n = 1 To nACC

                For j = a_Acctype_deadWith To 100
                    ln = a_AccName & IIf(j = 0, "", j)
                    If ertestNomCas(ln, 0, True) = False Then Exit For
                Next
                nbcas = nbcas + 1
                With cha_tab(nbcas)
                    .dir = e_Direction.None
                    .AccType = a_AccType
                    ' Accidental cases carry zero psi factors.
                    .psi0 = 0
                    .psi1 = 0
                    .psi2 = 0
                End With
                ncas(nbcas) = ln
                tcas(nbcas) = NomCas2Titre(ncas(nbcas))
                nat(nbcas) = e_CaseType.ACC
            Next
        End If

        ' nvn and ndy stay zero when their boxes are unchecked, so these loops then do nothing
        ' without testing the checkbox.
        For n = 1 To nvn

            If ertestNomCas(LstVN(n), 0, False) = False Then

                nbcas = nbcas + 1
                ncas(nbcas) = LstVN(n)
                'récupérer la direction du VENT
                With cha_tab(nbcas)
                    ' The wind direction is derived from the case name itself, and PSI_Wind then
                    ' sets the factors for that index.
                    .dir = CaseName2LoadDir(ncas(nbcas))
                    PSI_Wind(nbcas)
                End With
                tcas(nbcas) = NomCas2Titre(ncas(nbcas))
                nat(nbcas) = e_CaseType.WIND
            End If
        Next

        If nEX1 > 0 Then
            Dim v_QType As e_QType
            ' The selected index of CmbQtype is used directly as the e_QType value. It is saved as
            ' LAST.QTYPE.
            v_QType = CmbQtype.SelectedIndex
            wcfgInt(Prog, "LAST.QTYPE", v_QType)
            For n = 1 To nEX1
                ' j comes back ByRef holding the index that was found. The title is then message
                ' -579 followed by that number, e.g. index 3 for "EX3".
                ln = GetNextCaseName("EX", j)
                ' An empty name means EX1 to EX100 are all taken, and the remaining requested EX
                ' cases are dropped.
                If ln = "" Then Exit For

                nbcas = nbcas + 1
                ncas(nbcas) = ln
                cha_tab(nbcas).dir = e_Direction.None
                tcas(nbcas) = msgout(-579, "", "", "") & " " & CStr(j)
                nat(nbcas) = e_CaseType.EX1
                With cha_tab(nbcas)
                    .phi = phi
                    .Qtype = v_QType
                    ' Each EX case receives the typed phi, and its psi factors are derived from
                    ' its Q type.
                    Call Qtype2psi(.Qtype, .psi0, .psi1, .psi2)
                End With
            Next
        End If


        For n = 1 To nPR_nb
            'recherche d'un numéro de PR disponible
            For j = 1 To 100
                ln = "PR" & j & "G"
                If ertestNomCas(ln, 0, True) = False Then Exit For
            Next
            nbcas = nbcas + 1
            ncas(nbcas) = "PR" & j & "G"
            cha_tab(nbcas).dir = e_Direction.None 'à préciser
            tcas(nbcas) = "Pont " & j & " G"
            nat(nbcas) = e_CaseType.PR
            cha_tab(nbcas).phi = 0 'le Pont roulant ne consomme pas

            nbcas = nbcas + 1
            ncas(nbcas) = "PR" & j & "D"
            cha_tab(nbcas).dir = e_Direction.None 'à préciser
            tcas(nbcas) = "Pont " & j & " D"
            nat(nbcas) = e_CaseType.PR
            cha_tab(nbcas).phi = 0 'le Pont roulant ne consomme pas
        Next

        For n = 1 To ndy
            ' Seismic names come from the user's list. Names that are not usable are skipped, and
            ' the direction comes from the name as for wind.
            If ertestNomCas(LstDY(n), 0, True) = False Then
                nbcas = nbcas + 1
                ncas(nbcas) = LstDY(n)
                cha_tab(nbcas).dir = CaseName2LoadDir(ncas(nbcas))
                tcas(nbcas) = NomCas2Titre(ncas(nbcas))
                nat(nbcas) = e_CaseType.EQ
            End If
        Next


        If nQQ > 0 Then
            ' RDM, ELU and temperature cases are created last, by their own methods, after all the
            ' list-based cases.
            Call CreateCases_RDM(nQQ, RDMprefix)
        End If
        If nELU > 0 Then
            Call CreateCases_ELU(nELU, ELUprefix)
        End If
        ' Both prefixes are stored even when no RDM or ELU case was requested, and Load reads them
        ' back on the next opening.
        Call WCfgStr(Prog, "ELUprefix", ELUprefix, False)
        Call WCfgStr(Prog, "RDMprefix", RDMprefix, False)
        If nTemp > 0 Then
            Call CreateCases_Temp()
        End If

        ' DonModif(-1) is called once, after all insertions. In the ML variant the model is then
        ' recalculated.
        Call DonModif(-1)
        If avrec And rac = "ML" Then
            Call calculML(False, False, False)
        End If
    End Sub
    ''' <summary>
    ''' Appends up to nRDM cases named prefix followed by the next free number, with empty titles.
    ''' It stops early once GetNextCaseName finds no free number.
    ''' </summary>
    Public Sub CreateCases_RDM(ByVal nRDM As Short, ByVal prefix As String)
        Dim ln As String
        Dim a_i As Short
        For a_i = 1 To nRDM
            ln = GetNextCaseName(prefix, 0)
            If ln = "" Then Exit Sub

            nbcas = nbcas + 1
            ncas(nbcas) = ln
            tcas(nbcas) = ""
            nat(nbcas) = e_CaseType.RDM
            cha_tab(nbcas).dir = e_Direction.None
        Next
    End Sub

    ' Recherche du plus petit indice disponible (max = 100)
    ' de maniére à établir le "prochain" nom de cas
    Public Function GetNextCaseName(ByVal prefix As String, Optional ByRef j As Short = 0) As String
        For j = 1 To 100
            Dim ln As String = prefix & j
            If ertestNomCas(ln, 0, True) = False Then Return ln
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Same scheme as CreateCases_RDM, but the cases are typed ELU.
    ''' </summary>
    Public Sub CreateCases_ELU(ByVal nELU As Short, ByVal prefix As String)
        Dim ln As String
        Dim a_i As Short
        ' Recherche du plus petit indice disponible (max = 100)
        For a_i = 1 To nELU
            ln = GetNextCaseName(prefix, 0)
            If ln = "" Then Exit Sub

            nbcas = nbcas + 1
            ncas(nbcas) = ln
            tcas(nbcas) = ""
            nat(nbcas) = e_CaseType.ELU
            cha_tab(nbcas).dir = e_Direction.None
        Next
    End Sub
    ''' <summary>
    ''' Adds one temperature case, named and titled from the difference typed in txt_TEMP_diff and
    ''' the type chosen in cmb_TEMP_Type. In the ML variant it also stores a TE effort for the
    ''' heated bars.
    ''' </summary>
    Public Sub CreateCases_Temp()
        Dim i, numat As Short
        Dim dil As Single
        Dim ln As String
        Dim a_Tname As String
        Dim nTempDiff As Short
        Dim txt As String = txt_TEMP_diff.Text
        Dim a_type As e_TempType
        ' The value read from txt_TEMP_diff sets the naming: 0 gives a generic TEMP case, a
        ' negative value also uses a TEMP name, and a positive value names the case T followed by
        ' the value.
        nTempDiff = caltxt(txt, True, False)
        a_type = CMB_ItemData(cmb_TEMP_Type)
        '----------------------
        a_Tname = ""
        ' With no difference the case is named TEMP1, TEMP2 and so on, and titled simply
        ' "température".
        If nTempDiff = 0 Then
            ln = GetNextCaseName("TEMP", 0)
            If ln = "" Then
                Exit Sub
            End If
            a_Tname = "température"
        Else
            If nTempDiff < 0 Then
                'pas de valeur sélectionné dans comboBox
                ln = GetNextCaseName("TEMP", 0)
                If ln = "" Then Exit Sub
            Else
                ' A positive difference fixes the name. For example, 30 gives "T30", and if T30 is
                ' already taken no case is added at all.
                ln = "T" & nTempDiff
                If ertestNomCas(ln, 0, False) = True Then Exit Sub
            End If

            ' The title depends on the type. With 30 and Ecart it reads "écart température
            ' +/-30°"; with Normal it reads "écart température 30°".
            Select Case a_type
                Case e_TempType.Ecart
                    a_Tname = "écart température +/-" & nTempDiff & "°"
                Case e_TempType.Normal
                    a_Tname = "écart température " & nTempDiff & "°"
            End Select
        End If
        nbcas = nbcas + 1
        tcas(nbcas) = a_Tname
        ncas(nbcas) = ln
        nat(nbcas) = e_CaseType.TEMP
        With cha_tab(nbcas)
            .dir = e_Direction.None
            .TempType = a_type
        End With
        '------------ CREATION des Efforts ------
        If nTempDiff <> 0 And rac = "ML" Then
            '
            Dim ds(300) As Single
            Dim nds As Short
            Dim j As Short
            ' First pass: collects into ds the dilatation coefficients of bar materials that are
            ' greater than zero. Bars with zero or negative dilatation get no effort.
            For i = 1 To nb
                numat = BARMAT_numat(i)
                dil = Materiau(numat).dil
                If dil > 0 Then Call Aj_LstSng(dil, nds, ds)
            Next
            For j = 1 To nds
                Dim lB(300) As Short
                Dim nlB As Short = 0
                ' Second pass: for each collected coefficient, gathers the bars whose material has
                ' exactly that value.
                For i = 1 To nb
                    numat = BARMAT_numat(i)
                    dil = Materiau(numat).dil
                    If dil = ds(j) Then Call Aj_LstInt(i, nlB, lB)
                Next
                ' recherche des barres "équivalentes"
                Dim bar_lst(300) As Short
                Dim max_bar As Short  '  nombre de barres distinctes (sans symétrie : cylindre plein ou tube entier)
                ' CondensLstBar reduces the gathered bars to max_bar entries in bar_lst, and each
                ' entry receives one stored effort.
                Call CondensLstBar(nlB, lB, max_bar, bar_lst)
                ' max_bar = nombre de barres différentes
                For i = 1 To max_bar
                    ' Stores a TE effort on the new case, using the difference and the coefficient
                    ' ds(j).
                    Call StockEff(nbcas, bar_lst(i), nTempDiff, ds(j), 0.0#, _
                      e_type_eff.TE, 0.0#, False, 0, 0)
                Next    ' barre suivante
            Next
        End If 'ne retenir que les barres chauffées
        '-------------------
        Call PSI_Temp(nbcas)
        Call wcfgInt(Prog, "LAST.TDIFF", nTempDiff)
        Call wcfgInt(Prog, "LAST.TTYPE", a_type)
    End Sub

    ''' <summary>
    ''' Enables the seismic name list and the seismic data button only while the box is checked. The
    ''' other checkbox handlers below follow the same pattern for their own controls.
    ''' </summary>
    Private Sub chg_DY_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_DY.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Dim Etat As Boolean = chg_DY.CheckState = System.Windows.Forms.CheckState.Checked
        Call hisCHK(chg_DY)
        lblDY_LSTNOM.Enabled = Etat
        cmbDY_LSTNOM.Enabled = Etat
        cmdDonSismiq.Enabled = Etat
    End Sub

    ''' <summary>
    ''' Enables the EX count, the phi field and the Q-type combo together, since Lire uses all three
    ''' when creating EX cases.
    ''' </summary>
    Private Sub chg_EX1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_EX1.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Dim Etat As Boolean = chg_EX1.CheckState = System.Windows.Forms.CheckState.Checked
        Call hisCHK(chg_EX1)
        lblEX1_Nb.Enabled = Etat
        txtEX1_nb.Enabled = Etat
        txtEX1_nb.Enabled = Etat
        lblcoefPHI.Enabled = Etat
        txtCoefPHI.Enabled = Etat
        CmbQtype.Enabled = Etat
    End Sub

    Private Sub chg_SNOW_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_SNOW.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Dim Etat As Boolean = chg_SNOW.CheckState = System.Windows.Forms.CheckState.Checked
        Call hisCHK(chg_SNOW)
        lblSNOW_nb.Enabled = Etat
        txtSNOW_nb.Enabled = Etat
        cmbSType.Enabled = Etat
    End Sub

    Private Sub chg_ELU_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ELU.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Dim Etat As Boolean = chg_ELU.CheckState = System.Windows.Forms.CheckState.Checked
        Call hisCHK(chg_ELU)
        lblELU_nb.Enabled = Etat
        txtELU_nb.Enabled = Etat
        ' The ELU prefix is only editable while ELU cases are requested.
        txt_ELUprefix.Enabled = Etat
    End Sub

    Private Sub chg_PR_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_PR.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Dim Etat As Boolean = chg_PR.CheckState = System.Windows.Forms.CheckState.Checked
        Call hisCHK(chg_PR)
        lblPR_nb.Enabled = Etat
        txtPR_nb.Enabled = Etat
    End Sub

    Private Sub chg_RDM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_RDM.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Dim Etat As Boolean = chg_RDM.CheckState = System.Windows.Forms.CheckState.Checked
        Call hisCHK(chg_RDM)
        lblRDM_nb.Enabled = Etat
        txtRDM_nb.Enabled = Etat


        txt_RDMprefix.Enabled = Etat
    End Sub

    Private Sub chg_vn_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_vn.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Dim Etat As Boolean = chg_vn.CheckState = System.Windows.Forms.CheckState.Checked
        Call hisCHK(chg_vn)
        lblWIND_LSTNOM.Enabled = Etat
        cmbVN_LSTNOM.Enabled = Etat

    End Sub

    ''' <summary>
    ''' The combo text and selection handlers only log the new value through hisCMBTXT.
    ''' </summary>
    Private Sub cmbDY_LSTNOM_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDY_LSTNOM.TextChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Call hisCMBTXT(cmbDY_LSTNOM)
    End Sub

    Private Sub cmbDY_LSTNOM_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDY_LSTNOM.SelectedIndexChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Call hisCMBTXT(cmbDY_LSTNOM)
    End Sub

    Private Sub cmbVN_LSTNOM_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbVN_LSTNOM.TextChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Call hisCMBTXT(cmbVN_LSTNOM)
    End Sub

    Private Sub cmbVN_LSTNOM_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbVN_LSTNOM.SelectedIndexChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Call hisCMBTXT(cmbVN_LSTNOM)
    End Sub

    ''' <summary>
    ''' Routes the button through xcmd, so the command is logged and takes the same SEISME path as
    ''' one typed in the input loop.
    ''' </summary>
    Private Sub cmdDonSismiq_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDonSismiq.Click

        xcmd("SEISME")
    End Sub

    '--------------------------------------------------------------------------------
    '   Traitement Activate    -     TYPE=XCA
    '--------------------------------------------------------------------------------
    Private Sub XX_AJ_XCAS_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' xaX is set to 1000 before inisaisie prepares input capture.
        xaX = 1000
        Call inisaisie()
        Do While NbNivmac > 0

            ' attente des événements de saisie

            Call saisieDon(False)
            ' A zero xi means no event was captured, and the loop simply waits again.
            If xi > 0 Then

                Select Case xac(1)
                    Case "CHK"

                        Call chk_activate(Me)


                    Case "CMB"

                        Call cmb_activate(Me)
                        Select Case xac(2)
                            ' For the two name-list combos, cmb_txtline is also called on the
                            ' control.
                            Case "VN_LSTNOM"
                                Call cmb_txtline(cmbVN_LSTNOM)

                            Case "DY_LSTNOM"
                                Call cmb_txtline(cmbDY_LSTNOM)

                            Case Else
                                Call cmb_activate(Me)

                        End Select


                    Case "TXT"

                        Call txt_activate(Me)

                    Case "CMD"
                        Call xcmd(xac(2))
                        ' Stops the loop right after a command has closed the form, so no event is
                        ' read from a disposed form.
                        If ExitSub Then
                            ' sortie par la gauche...
                            ' suite à une exécution de la commande en cours
                            Exit Sub
                        End If

                    Case Else

                        ' Kinds not handled here go to cmdcmn through the global cmd.
                        cmd = xac(1)
                        Call cmdcmn("")
                End Select
            End If

        Loop
    End Sub


    ''' <summary>
    ''' Escape maps to QUITTER and Enter to VALIDER, giving the same result as the toolbar buttons.
    ''' </summary>
    Private Sub XX_AJ_XCAS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
            Case System.Windows.Forms.Keys.Return
                xcmd("VALIDER")
        End Select
        ' The character is passed on unchanged. Handled is set only when its code is 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    '--------------------------------------------------------------------------------
    '   Lecture des données
    '--------------------------------------------------------------------------------
    Private Sub XX_AJ_XCAS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim avrec As Boolean
        Dim neige, acc, perm, vent As Short
        Dim Temp As Short
        Dim i As Short
        Dim a_Type As e_TempType
        Call SetupFormRead(Me, "")
        Call barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)
        Call barOutilsAjout(imgVALIDER, ICO.imgVALIDER, True, "")
        Call barOutilsAjout(imgMINI, ICO.imgMINI, True, "")
        Call barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")
        nPERM1 = 0
        nPERM2 = 0
        ' Only the permanent counts affect the form afterwards, through the self-weight default.
        For i = 1 To nbcas
            Select Case nat(i)
                Case e_CaseType.PERM
                    Select Case cha_tab(i).PermType
                        Case e_PermType.main : nPERM1 = nPERM1 + 1
                        Case e_PermType.second : nPERM2 = nPERM2 + 1
                    End Select

                Case e_CaseType.WIND
                    vent = vent + 1

                Case e_CaseType.SNOW
                    neige = neige + 1

                Case e_CaseType.ACC
                    acc = acc + 1

                Case e_CaseType.TEMP
                    Temp = Temp + 1

                Case Else
                    ' pas d'autres types de cas qui soient pris en compte......
            End Select
        Next i
        ' Each candidate list is added only if at least one of its names is still free. The first
        ' surviving list becomes the default text.
        cmbPERM1_LSTNOM.Text = ""
        Call test_LstNom(cmbPERM1_LSTNOM, "CP")
        Call test_LstNom(cmbPERM1_LSTNOM, "G")
        Call test_LstNom(cmbPERM1_LSTNOM, "CP1")
        Call test_LstNom(cmbPERM1_LSTNOM, "G1")
        Call test_LstNom(cmbPERM1_LSTNOM, "GMIN GMAX")

        ' The prefixes come back from the values Lire saved, with "ELU" and "RDM" as defaults.
        txt_ELUprefix.Text = GCfgStr(Prog, "ELUprefix", "ELU", False)
        txt_RDMprefix.Text = GCfgStr(Prog, "RDMprefix", "RDM", False)
        'BUG 2012-12-18 NeigeCoefExtreme Init.
        If NeigeCoefExtrem = 0 Then NeigeCoefExtrem = 1.66
        '------------------------------------------------------------
        With cmbSType.Items
            ' The order matters: index 0 must be the low-altitude entry, because Lire tests
            ' CaseList = 0 to choose altitude2psi.
            Call .Add("Altitude<1000m")
            Call .Add("Altitude>1000m")
        End With

        Call cmb_ListIndex(cmbSType, GCfgInt(Prog, "LAST.STYPE", 0))


        ' The phi field, the seismic button and the self-weight box are shown only in the ML
        ' variant.
        avrec = rac = "ML"
        lblcoefPHI.Visible = avrec
        txtCoefPHI.Visible = avrec
        ' phi starts at 0 on each opening; it is not restored from the settings.
        txtCoefPHI.Text = CStr(0) 'phi = 0 coefficient partiel de masse
        cmdDonSismiq.Visible = avrec


        ' Self-weight is pre-checked only when the structure has no permanent case yet.
        If nPERM1 + nPERM2 = 0 Then
            chg_PP.CheckState = System.Windows.Forms.CheckState.Checked    ' poids propre
        End If
        chg_PP.Visible = avrec


        ' The flag is reversed here: the seismic name list is shown only outside the ML variant.
        avrec = rac <> "ML"


        lblDY_LSTNOM.Visible = avrec
        cmbDY_LSTNOM.Visible = avrec


        cmbVN_LSTNOM.Text = ""
        Call test_LstNom(cmbVN_LSTNOM, "VGS VGD VDS VDD VP1S")
        Call test_LstNom(cmbVN_LSTNOM, "VGS VGD VDS VDD VP1S VP1D VP2S VP2D")
        Call test_LstNom(cmbVN_LSTNOM, "VP1S VP2S")
        Call test_LstNom(cmbVN_LSTNOM, "VP1S VP1D VP2S VP2D")

        cmbDY_LSTNOM.Text = ""
        Call test_LstNom(cmbDY_LSTNOM, "SX SY")
        Call test_LstNom(cmbDY_LSTNOM, "SX SY SZ")

        Call Qtype_ini_cmb(CmbQtype, False, True)
        '==============================================================
        ' ajout de CASES "TEMPERATURE"
        '================================
        For a_Type = e_TempType.Normal To e_TempType.Ecart
            Call CMB_AddItemData(cmb_TEMP_Type, TempType2Name(a_Type), a_Type)
        Next

        Call AType_ini_cmb(cmbAType)
        ' iniLoadForm is held True while saved indices are restored and the checkbox handlers are
        ' replayed, and reset afterwards.
        iniLoadForm = True
        Call Cmb_ListIndex_ItemData(cmbAType, GCfgInt(Prog, "LAST.ATYPE", 0), -2)
        Call cmb_ListIndex(CmbQtype, GCfgInt(Prog, "LAST.QTYPE", 1))
        Call cmb_ListIndex(cmb_TEMP_Type, GCfgInt(Prog, "LAST.TTYPE", 1))
        ' The difference defaults to 30 when none has been saved.
        txt_TEMP_diff.Text = GCfgInt(Prog, "LAST.TDIFF", 30)
        ' end ---------------------------
        Call chg_PERM1_CheckStateChanged(chg_PERM1, New System.EventArgs())
        Call chg_PERM2_CheckStateChanged(chg_PERM2, New System.EventArgs())
        Call chg_SNOW_CheckStateChanged(chg_SNOW, New System.EventArgs())
        Call chg_ACC_CheckStateChanged(chg_ACC, New System.EventArgs())
        Call chg_vn_CheckStateChanged(chg_vn, New System.EventArgs())
        Call chg_EX1_CheckStateChanged(chg_EX1, New System.EventArgs())
        Call chg_PR_CheckStateChanged(chg_PR, New System.EventArgs())
        Call chg_DY_CheckStateChanged(chg_DY, New System.EventArgs())
        Call chg_RDM_CheckStateChanged(chg_RDM, New System.EventArgs())
        Call chg_ELU_CheckStateChanged(chg_ELU, New System.EventArgs())
        Call chg_Temp_CheckStateChanged(chg_TEMP, New System.EventArgs())

        iniLoadForm = False
    End Sub

    ''' <summary>
    ''' Keeps only the names in lst that are still free, writes the filtered list back through ByRef
    ''' lst, and adds it to the combo if it is not empty. For example, "GMIN GMAX" with GMIN already
    ''' used adds "GMAX". The combo text is set only if it was empty.
    ''' </summary>
    Public Sub test_LstNom(ByRef cmb As System.Windows.Forms.ComboBox, ByRef lst As String)
        Dim nn, n As Short
        Dim ln As String
        Dim lstn(15) As String 'de 1 à 15
        ln = ""
        ' At most 15 names are read, into slots 1 to 15.
        Call DecompString(lst, " ", 15, lstn, nn, False)
        For n = 1 To nn
            If ertestNomCas(lstn(n), 0, True) = False Then ln = ln & " " & lstn(n)
        Next n
        lst = Trim(ln)
        If lst > "" Then
            With cmb
                If .Text = "" Then .Text = lst
                Call .Items.Add(lst)
            End With
        End If
    End Sub

    ''' <summary>
    ''' The layout is saved before the form is disposed, and the next Load restores it through
    ''' SetupFormRead.
    ''' </summary>
    Private Sub XX_AJ_XCAS_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SetupFormSave(Me, "")
        Me.Dispose()
    End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        ' The minimize image runs AUCUN, which unchecks every option.
        xcmd("AUCUN")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd("QUITTER")
    End Sub

    Private Sub txtCoefPHI_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCoefPHI.Leave
        Call hisTXT(txtCoefPHI)
    End Sub

    Private Sub txtEX1_nb_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEX1_nb.Leave
        Call hisUPD(txtEX1_nb)
    End Sub

    Private Sub txtELU_nb_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtELU_nb.Leave
        Call hisUPD(txtELU_nb)
    End Sub

    Private Sub txtPR_nb_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPR_nb.Leave
        Call hisUPD(txtPR_nb)
    End Sub

    Private Sub txtRDM_nb_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRDM_nb.Leave
        Call hisUPD(txtRDM_nb)
    End Sub

    Private Sub CmbQtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbQtype.SelectedIndexChanged
        Call hisCMB(CmbQtype)
    End Sub

    ''' <summary>
    ''' Logs the check change alongside the CheckStateChanged handler for the same box.
    ''' </summary>
    Private Sub chg_SNOW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chg_SNOW.CheckedChanged
        Call hisCHK(chg_SNOW)
    End Sub

    ''' <summary>
    ''' Enables the temperature difference, its labels and the type combo only while the temperature
    ''' option is checked.
    ''' </summary>
    Private Sub chg_Temp_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_TEMP.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Dim Etat As Boolean = chg_TEMP.CheckState = System.Windows.Forms.CheckState.Checked
        Call hisCHK(chg_TEMP)
        lbl_TEMP_diff.Enabled = Etat
        lbl_TEMP_information.Enabled = Etat
        txt_TEMP_diff.Enabled = Etat
        cmb_TEMP_Type.Enabled = Etat
    End Sub

    Private Sub cmb_TEMP_Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_TEMP_Type.SelectedIndexChanged
        Call hisCMB(cmb_TEMP_Type)
    End Sub

    Private Sub txt_TEMP_diff_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_TEMP_diff.Leave
        Call hisTXT(txt_TEMP_diff)
    End Sub

    Private Sub imgAIDE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgAIDE.Click

        ' Opens help topic AJ_XCAS.
        Call CHMcmn("AJ_XCAS", "FRA_MEL_CMN")
    End Sub

    ''' <summary>
    ''' Enables the accidental count and type combo. Unlike its siblings it neither tests
    ''' IsInitializing nor logs the change.
    ''' </summary>
    Private Sub chg_ACC_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chg_ACC.CheckStateChanged
        Dim Etat As Boolean = chg_ACC.CheckState = System.Windows.Forms.CheckState.Checked
        lblACC_nb.Enabled = Etat
        txtACC_nb.Enabled = Etat
        cmbAType.Enabled = Etat
    End Sub

    Private Sub chg_PERM1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_PERM1.CheckStateChanged
        Dim Etat As Boolean
        If Me.IsInitializing Then
            Exit Sub
        End If

        Call hisCHK(chg_PERM1)

        Etat = chg_PERM1.CheckState = System.Windows.Forms.CheckState.Checked

        ' The self-weight box only matters for main permanent cases, so it follows this checkbox.
        chg_PP.Enabled = Etat
        lblPERM1_LSTNOM.Enabled = Etat
        cmbPERM1_LSTNOM.Enabled = Etat
    End Sub

    Private Sub cmbPERM1_LSTNOM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPERM1_LSTNOM.TextChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        Call hisCMBTXT(cmbPERM1_LSTNOM)
    End Sub

    Private Sub chg_PERM2_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chg_PERM2.CheckStateChanged
        Dim Etat As Boolean
        If Me.IsInitializing Then
            Exit Sub
        End If

        Call hisCHK(chg_PERM2)
        Etat = chg_PERM2.CheckState = System.Windows.Forms.CheckState.Checked
        lblPERM2_LSTNOM.Enabled = Etat
        cmbPERM2_LSTNOM.Enabled = Etat


    End Sub

    Private Sub cmbAType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAType.SelectedIndexChanged
        Call hisCMB(cmbAType)
    End Sub
End Class
#End Region
