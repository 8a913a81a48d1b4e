Partial Friend Class BL12
    Inherits System.Windows.Forms.Form
    Dim IsInitializing As Boolean
    Private Sub cmbPLA_E_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' While the form is being filled, changes made by code do not trigger VerifAuto.
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmdSECTION_BECHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSECTION_BECHE.Click
        xcmd("SECTION_BECHE")
    End Sub
    Private Sub imgSEC_BECHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE.Click
        xcmd("SECTION_BECHE")
    End Sub
    Private Sub imgSEC_BECHE_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE_Moins.Click
        ' The Click event does not say which button was used, so this relies on DerButtonMouse
        ' having been set by the MouseDown that came just before. Right button jumps to the first
        ' section, left steps back one.
        Select Case DerButtonMouse
            Case e_MouseButton.Right : xcmd("SECTION_BECHE_PREM")
            Case e_MouseButton.Left : xcmd("SECTION_BECHE_PREC")
        End Select
    End Sub
    Private Sub imgSEC_BECHE_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_BECHE_Moins.MouseDown
        ' MouseButtons.Left is &H100000 and Right is &H200000, so the integer division gives 1 and
        ' 2, the values the Click handlers compare with e_MouseButton.Left and Right.
        DerButtonMouse = CInt(eventArgs.Button \ &H100000)
    End Sub
    Private Sub imgSEC_BECHE_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE_PLUS.Click
        ' Right button jumps to the last section, left steps forward one, using the DerButtonMouse
        ' value already stored.
        Select Case DerButtonMouse
            Case e_MouseButton.Right : xcmd("SECTION_BECHE_DERN")
            Case e_MouseButton.Left : xcmd("SECTION_BECHE_SUIV")
        End Select
    End Sub
    Private Sub cmbEPRE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbEPRE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmb_EpPlaquette_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_EpPlaquette.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmb_EpPlaquette_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_EpPlaquette.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
End Class

Module BL12_PiedRect
    ''' <summary>
    ''' attTYP indexes the OptAffAtt and AttOptED tables for this base type.
    ''' </summary>
    Private Const attTYP As Short = 12 : Private Const nprg As String = "ML_ATT12"

    Dim OA As t_OptAffAtt
#Region "//// ---- DEFINITIONS de VARIABLES --- ////"
    '//==============================================
    '//== VARIABLES NECESSAIRES POUR CETTE PIECE ====
    '//----------------------------------------------
    Structure t_PiedR

        Dim POT As t_PiedPoteau : Dim PLA_numat As Short : Dim PLA_nurev As Short
        Dim PLA_tx, PLA_h_ini, PLA_h, PLA_b_ini, PLA_b, PLA_e_ini, PLA_e, CAL_e As Single
        Dim PRE_e As Single
        Dim PRE_Pdia_tx As Single
        Dim TIG As t_PiedTige : Dim BCH As t_PiedBeche : Dim BET As t_PiedBeton
        Dim SML_h, SML_b As Single
        Dim txtrv As Single : Dim nberr As Short
        ''' <summary>
        ''' VBFixedArray(20) gives bounds 0 to 20 (21 entries) but allocates nothing. The array
        ''' still needs a ReDim before use.
        ''' </summary>
        <VBFixedArray(20)> Dim lsterr() As String
        Dim MaxNb As Short
        <VBFixedArray(20)> Dim MaxNfo() As t_MaxNfo
        <VBFixedArray(20, 6)> Dim MaxEff(,) As Single

        ''' <summary>
        ''' Assigning a structure copies only the array references. Re-dimensioning and copying
        ''' element by element gives this copy arrays that are not shared with val.
        ''' </summary>
        Sub setFrom(ByVal val As t_PiedR)
            Me.POT = val.POT
            Me.PLA_numat = val.PLA_numat : Me.PLA_nurev = val.PLA_nurev
            Me.PLA_tx = val.PLA_tx
            Me.PLA_h_ini = val.PLA_h_ini : Me.PLA_h = val.PLA_h
            Me.PLA_b_ini = val.PLA_b_ini : Me.PLA_b = val.PLA_b
            Me.PLA_e_ini = val.PLA_e_ini : Me.PLA_e = val.PLA_e : Me.CAL_e = val.CAL_e
            Me.PRE_e = val.PRE_e
            Me.PRE_Pdia_tx = val.PRE_Pdia_tx
            Me.BCH = val.BCH
            Me.BET = val.BET
            Me.SML_h = val.SML_h : Me.SML_b = val.SML_b
            Me.txtrv = val.txtrv : Me.nberr = val.nberr
            Me.MaxNb = val.MaxNb

            ' TIG is copied through its own setFrom rather than by plain assignment like POT, BCH
            ' and BET.
            Me.TIG.setFrom(val.TIG)
            ' UBound throws on an array that is Nothing, so val's lsterr, MaxNfo and MaxEff must
            ' already be allocated.
            ReDim Me.lsterr(UBound(val.lsterr))
            ReDim Me.MaxNfo(UBound(val.MaxNfo)) : ReDim Me.MaxEff(UBound(val.MaxEff, 1), UBound(val.MaxEff, 2))
            For n As Integer = 0 To UBound(val.lsterr) : Me.lsterr(n) = val.lsterr(n) : Next n
            For n As Integer = 0 To UBound(val.MaxNfo) : Me.MaxNfo(n) = val.MaxNfo(n) : Next n
            For i As Int32 = 0 To UBound(val.MaxEff, 1)
                For j As Int32 = 0 To UBound(val.MaxEff, 2)
                    Me.MaxEff(i, j) = val.MaxEff(i, j)
                Next j
            Next i
        End Sub
    End Structure

    Public PiedR As t_PiedR
    '//----------------------------------------------

#End Region

#Region "//// ---- INITIALISATION --- ////"
    '//==============================================
    '//== INITIALISATION DES VARIABLES ==============
    '//----------------------------------------------
    Public Sub BL12_Data_Def()
        POT_Data_Def(PiedR.POT, e_JType.Base_RectTube)
        With PiedR
            .PLA_numat = numat_S235 : .PLA_nurev = 0 : .PLA_tx = 0 : .PLA_h_ini = 0 : .PLA_b_ini = 0
            ' The default base-plate thickness comes from the configuration under the nprg key.
            .PLA_e_ini = 0 : .CAL_e = 0 : .PRE_e = GcfgSng(nprg, "PRE.E") : .PRE_Pdia_tx = 0

            BET_Data_Def(.BET, e_JType.Base_RectTube)
            TIG_Data_Def(.TIG, e_JType.Base_RectTube)
            BCH_Data_Def(.BCH, e_JType.Base_RectTube)

            .txtrv = 0 : .nberr = 0
        End With
    End Sub
    Public Sub BL12_calcul()
        With PiedR : .txtrv = 0 : .nberr = 0
            .PRE_Pdia_tx = 0
        End With
    End Sub
#End Region

#Region "//// ---- GESTION DES FICHIERS --- ////"
    '//==============================================
    '//== CHARGEMENT DES DONNEES ====================
    '//----------------------------------------------
    Public Sub BL12_Load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, Optional ByRef NoLoad_All As Boolean = False, Optional ByRef Merge As Boolean = False)

    End Sub
    '//----------------------------------------------
    Public Sub A12_Métré_LstBou()

    End Sub
    Public Sub A12_Métré_LstSec()

    End Sub
#End Region

#Region "//// ---- TRAITEMENT DES DONNEES --- ////"
    '//==============================================
    '//== MODIFICATION de VARIABLES  ================
    '//----------------------------------------------
    '//----------------------------------------------
    Public Sub BL12_Predim_Epla()
        Dim ep, Qtx, MaxQtx, MinEpla As Single : MaxQtx = 0 : MinEpla = PiedR.PLA_e_ini
        For i As Short = 1 To nepl
            ' Each EPLAQ entry is divided by 1000 before use, e.g. 20 becomes 0.02. Entries are
            ' read from 1 to nepl.
            ep = CSng(EPLAQ(i) / 1000) : PiedR.PLA_e_ini = ep : BL12_calcul()
            If PiedR.nberr = 0 And PiedR.txtrv < 1 Then
                Qtx = PiedR.txtrv
                ' In a single-line If, every statement after Then is conditional, so MinEpla
                ' changes only together with a new maximum.
                If Qtx > MaxQtx Then MaxQtx = Qtx : MinEpla = ep
                ' On a tie with the best ratio, the thinner plate is kept. MinEpla starts at the
                ' current thickness, so if no candidate passes, the plate keeps its thickness.
                If Qtx = MaxQtx Then MinEpla = Math2d.mini(MinEpla, ep)
            End If
        Next i
        ' The loop leaves the results of the last thickness tried in PiedR, so the calculation is
        ' run again with the chosen value before redrawing.
        PiedR.PLA_e_ini = MinEpla : BL12_calcul() : redess()
    End Sub
#End Region

#Region "//// ---- GESTION DU GRAPHIQUE --- ////"
    '//==============================================
    '//== PARAMETRAGE ET REDESSIN DE LA PIECE =======
    '//----------------------------------------------
    '//----------------------------------------------

    Private Sub ini_OA()
        BL_ini_OA(e_JType.Base_RectTube)
        ' OA is read after BL_ini_OA, so it holds the options as initialised.
        OA = OptAffAtt(attTYP)
    End Sub
    Public Sub BL12_graph(ByRef qtyp As e_Periph_graph, Optional ByRef qfic As String = "")
        ini_OA()

    End Sub
    Public Sub BL12_Graph_LstErr()
        BL_Graph_LstErr(PiedR.nberr, PiedR.lsterr, OptAffAtt(attTYP).Aff_NbErr)
    End Sub
    Public Sub BL12_Graph_Notas()
        Dim Lin(100) As String : Dim flag(100) As Short : Dim nlin As Short
        BL12_Lin_Notas(nlin, Lin, flag) : BL_G_Notas(nlin, Lin, flag)
    End Sub
    '//----------------------------------------------
    Private Sub BL12_Lin_Notas(ByRef nlin As Short, ByRef Lin() As String, ByRef flags() As Short)

    End Sub
    '//----------------------------------------------
    Public Sub BL12_limstr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)

    End Sub
#End Region

#Region "//// ---- AFFICHAGE DES OPTIONS GRAPHIQUES --- ////"
    '//==============================================
    '//== PARAMETRAGE D'AFFICHAGE  =================
    '//----------------------------------------------
    Public Sub BL12_Load_Cfg()
        OptAffAtt_Gcfg(e_JType.Base_RectTube)
    End Sub
    Public Sub BL12_Save(ByRef fx As String)
    End Sub
    Public Function BL12_TplCodes(ByRef c As String) As String
        ' Any code that is not recognised is returned as it was given.
        BL12_TplCodes = c
        If wStrLeft(c, "POT.") Then BL12_TplCodes = POT_TplCodes(c, PiedR.POT) : Exit Function
        If wStrLeft(c, "PLA.") Then
            Select Case c
                ' These cases match codes without the "PLA." prefix, so they rely on wStrLeft
                ' having taken it off c.
                Case "H" : BL12_TplCodes = valDIM(PiedR.PLA_h)
                Case "B" : BL12_TplCodes = valDIM(PiedR.PLA_b)
                Case "E", "T" : BL12_TplCodes = valDIM(PiedR.PLA_e)
                Case "TX" : BL12_TplCodes = valDIM(PiedR.PLA_tx)
                Case "MAT" : BL12_TplCodes = NomMateriau(PiedR.PLA_numat)
                Case Else
                    If wStrLeft(c, "MAT.") Then
                        BL12_TplCodes = TplCode_Mat(c, PiedR.PLA_numat)
                    End If
            End Select
            Exit Function
        End If
        If wStrLeft(c, "PRE.") Then
            Select Case c
                Case "E", "T" : BL12_TplCodes = valDIM(PiedR.PRE_e)
            End Select
            Exit Function
        End If
        If wStrLeft(c, "SML.") Then
            If wStrLeft(c, "MAT.") Then
                ' The material for SML codes is taken from BET's numat.
                BL12_TplCodes = TplCode_Mat(c, PiedR.BET.numat)
            Else : Select Case c
                    Case "MAT" : BL12_TplCodes = NomMateriau(PiedR.BET.numat)
                    Case "H" : BL12_TplCodes = valDIM(PiedR.SML_h)
                    Case "B" : BL12_TplCodes = valDIM(PiedR.SML_b)
                End Select
            End If : Exit Function
        End If
        If wStrLeft(c, "CAL.") Then
            Select Case c
                Case "E", "T" : BL12_TplCodes = valDIM(PiedR.CAL_e)
            End Select
            Exit Function
        End If
        If wStrLeft(c, "TIG.") Then
            BL12_TplCodes = TIG_TplCodes(c, PiedR.TIG) : Exit Function
        End If
        If wStrLeft(c, "BCH.") Then
            BL12_TplCodes = BCH_TplCodes(c, PiedR.BCH) : Exit Function
        End If
        If wStrLeft(c, "OPT.AFF_") Then BL12_TplCodes = OptAffAtt_TplCodes(c) : Exit Function
        If wStrLeft(c, "MAXREA.") Then BL12_TplCodes = REA3D_MAX_TplCodes(c, PiedR.MaxNb, PiedR.MaxEff) : Exit Function
        ' Prefixed codes are handled first, so "PLA.TX" gives the plate value while a bare "TX"
        ' gives the work ratio.
        Select Case c
            Case "TIG_N" : BL12_TplCodes = CStr(999) ' NOMBRE DE TIGES 
            Case "TITRE_STRUCTURE" : BL12_TplCodes = TitreStructure
            Case "TITRE_ATTACHE" : BL12_TplCodes = TitreAttache
            Case "NBERR" : BL12_TplCodes = CStr(PiedR.nberr)
            Case "TXTRV", "TX" : BL12_TplCodes = FormatTX(PiedR.txtrv)
        End Select
    End Function
#End Region

#Region "//// ---- SAUVEGARDE DES PARAMETRES D'AFFICHAGE GRAPHIQUE DANS UN FICHIER --- ////"
    '//==============================================
    '//== SAUVEGARDE  ===============================
    '//----------------------------------------------
    Public Sub BL12_OPTGRA_save(ByRef f As String)
        ' Output mode replaces any existing file.
        Dim ff As Short = FreeFile() : FileOpen(ff, f, OpenMode.Output) : OPTGRA_Save_Cmn(ff, attTYP, "") : FileClose(ff)
    End Sub
    '//----------------------------------------------
    Public Sub BL12_OPTGRA_Load(ByVal f As String)
        ' A bare file name (no ":" or "\") that is not found is looked for in dSTANDARD first,
        ' then in dprg. The dprg path is not checked here but on the next line.
        If Not FichierExiste(f) And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then If Not FichierExiste(dSTANDARD & f) Then f = dprg & f Else f = dSTANDARD & f
        ' If the file is missing, a message is shown and OptAff_FileName is left unchanged.
        If Not FichierExiste(f) Then affmsg(-19, f, "", "", "") : Exit Sub
        Dim ff As Short = FreeFile() : FileOpen(ff, f, OpenMode.Input)
        Dim Lin, l As String : Dim div As Boolean : Dim nv, fnot As Short
        While Not EOF(ff)
            ' Commas are turned into dots so that decimal commas parse, since Val only accepts a
            ' dot.
            Lin = LineInput(ff) : remplace(Lin, ",", ".") : Lin = Trim(Lin)
            ' Lines starting with an apostrophe are comments and are skipped.
            If Not StrLeft(Lin, "'", False) And Lin > "" Then
                DecompLineInput(Lin)
                If StrRight(xac(1), "*", False) Then remplace(xac(2), "*", " ") : xac(1) = Left(xac(1), Len(xac(1)) - 1)
                ' Keywords are matched regardless of case.
                xac(1) = UCase(xac(1))
                nv = 10
                Select Case xac(1)
                    Case "MISEPAGE"
                    Case "DIV" : OPTGRA_Load_LineDiv(div)
                    Case "PEN" : OPTGRA_Load_LinePen()
                    Case "NOTAS" : l = xac(2)
                    Case Else : OPTGRA_Load_Cmn(e_JType.Base_RectTube)
                End Select
            End If
        End While : OptAff_FileName = f : If MnuDer_FicAFF Then saveder(f)
        ' The redraw and zoom reset happen only if a DIV line was read.
        If div Then redess() : ZoomInit()
        FileClose(ff)
    End Sub
#End Region

#Region "//// ---- IMPRESSION / EDITION --- ////"
    '//==============================================
    '//== EDITION ===================================
    '//----------------------------------------------
    Public Sub BL12_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        ' effmax stays True unless the single-load-case efforts are printed first. REA3D_EdMax
        ' receives it.
        Dim aff(100) As Boolean : Dim effmax As Boolean = True : With AttOptED(attTYP)
            If .lieu Then BL_EdDon_Lieu(rtf)
            If .barSec AndAlso .barSecMat Then ImprMatSel(aff, rtf)
            If .CHAgen Then BL_Ed_CHAgen(e_JType.Base_RectTube, rtf)
            If .CHAeff1 Then REA3D_EdDon(rtf) : effmax = False
            If .CmbPerso Then editRDMcmb(rtf, 0)
            ' Results are recomputed before the combinations and maximum efforts are printed.
            BL12_calcul()
            If .CmbAuto Then ATT_EdCmbAuto(rtf)
            If .CmbPerso Then editRDMcmb(rtf, 0)
            ' The maximum-efforts table is left out when the only load case is a single ELU case.
            If .EffMax AndAlso Not (nbcas = 1 And nat(1) = e_CaseType.ELU) Then REA3D_EdMax(PiedR.MaxNb, PiedR.MaxNfo, PiedR.MaxEff, rtf, effmax)
        End With
    End Sub
#End Region

#Region "//// ---- NOTES DE CALCUL --- ////"
    '//==============================================
    '//== NOTES DE CALCUL ===========================
    '//----------------------------------------------
    Public Sub BL12_NoteLoad(ByRef f As String)
        'ON OUVRE LE FICHIER DANS CET ETAT : "READ"
        Dim fs As Short = FreeFile() : FileOpen(fs, f, OpenMode.Input) : Dim t As String
        Dim ix, nc As Short : Dim c As String : Dim v(30) As String : Dim vals(30) As Single
        While Not EOF(fs)
            t = LineInput(fs) : t = Trim(t) : ix = InStr(t, " ") : If ix Then c = Trim(Mid(t, ix)) Else c = ""
            ' A line is split into at most 30 fields, matching v and vals sized 0 to 30. Field 1
            ' is the keyword.
            DecompString(t, " ", 30, v, nc)
            For i As Short = 1 To nc : vals(i) = Val(v(i)) : Next i : Dim opt As Single = vals(2)
            Select Case v(1)

                ' RES lines are read and ignored, and so are lines with neither an "EDCMN_" nor an
                ' "ED." prefix.
                Case "RES"
                Case Else
                    If wStrLeft(v(1), "EDCMN_") Then
                        Note_Load_CMN(v, vals)
                    Else
                        If wStrLeft(v(1), "ED.") Then
                            Note_Load_ATTOPT(v, vals, e_JType.Base_RectTube)
                        End If
                    End If

            End Select
        End While
        FileClose(fs)
    End Sub
    '//----------------------------------------------
    Public Sub BL12_NoteSave(ByRef f As String)
        Dim fs As Short = FreeFile() : FileOpen(fs, f, OpenMode.Output)
        AttOptED_SaveNote(fs, e_JType.Base_RectTube)
        ' The page layout is written only when EdSavMisePage is set.
        If EdSavMisePage Then SaveMisePage(fs)
        FileClose(fs)
    End Sub
#End Region

End Module
