' Describes a weld as a structure and handles its life cycle: initialization to S235 with zero
' thickness, saving and loading, an RTF report table, the alpha and k coefficients, and template
' codes. WELD_Save and WELD_load persist only the initial thickness and material name. The
' calculated fields (a_cal, alpha, matfy, matk, forces, txtrv) are only read here, so WELD_Ed and
' TplCodes_Weld show whatever those fields hold when called.
Imports IxveLin.RTF_module
Imports IxveLin.Math2d
Module BL_Soudures
    '-TYPES------------------------------------------
    Structure t_weld
        Dim a_ini As Single                 'épaisseur (pour définir le cheminement de soudure)
        Dim a_cal As Single                 'épaisseur minimum requise pour avoir la résistance suffisante
        Dim matnu As Short
        Dim matfy As Single
        Dim matk As Single
        Dim alpha As Single
        Dim lng As Single
        Dim txtrv As Single
        'variables internes des calculs
        Dim numax As Short 'le nu des combinaisons de projet utilisées
        Dim nucmb As CmbAuto_Module.t_NewNuCmb 'tableau des combinaisons utilisée pour le calcul
        Dim effN, effT, effM As Single
        'variables internes de save/load
        Dim p0 As point2D
        Dim p1 As point2D
        Dim num As Short
        Dim nuobj As Short          'numéro de la variable "barre/panneau/plaque/etc.." qui référence la soudure
    End Structure
    '-CST-------------------------------------------------------------
    Public Const WELD_a_mini = 0.003
    '-SAV-------------------------------------------------------------
    Public Sub WELD_Save(ByRef nusav As Short, ByRef key As String, ByRef weld As t_weld)
        ' Writes one line: two leading spaces, the key, then a_ini and the material name,
        ' separated by single spaces.
        PrintLine(nusav, "  " & key & " " & weld.a_ini & " " & NomMateriau(weld.matnu))
    End Sub
    Public Sub WELD_load(ByRef weld As t_weld)
        ' Item 2 is the thickness and item 3 the material name, the order in which WELD_Save
        ' writes them after the key.
        weld.a_ini = xad(2)
        weld.matnu = NuMaterio(xac(3), , -2147484)
    End Sub
    '-INIT-------------------------------------------------------------
    Public Sub WELD_Init(ByRef weld As t_weld)
        weld.a_ini = 0
        weld.matnu = NuMaterio("S235", False, -2147484)
    End Sub
    '-EDITION----------------------------------------------------------
    Public Sub WELD_Ed(ByRef weld As t_weld, Optional ByRef rtf As GrRtfDocumentEngine = Nothing, Optional ByRef header As String = "#-757#")
        Dim effortmsg As String
        Dim valmsg As String = ""
        Dim unitmsg As String = ""

        'efforts
        RTFTab_LineStart(rtf, header)
        effortmsg = "efforts:"
        ' Forces below 0.00001 in absolute value count as zero and are left out. If shear is zero,
        ' the "efforts:" label stays as the first row and valmsg starts with "\par ", so the
        ' remaining values line up one row below it. If shear is non-zero, its row replaces that
        ' label.
        If Math.Abs(weld.effT) > 0.00001 Then
            effortmsg = "- cisaillement"
            valmsg = FormatEFP(weld.effT)
            unitmsg = Unit_EFP()
        End If
        If Math.Abs(weld.effN) > 0.00001 Then
            effortmsg = effortmsg & "\par - normal"
            valmsg = valmsg & "\par " & FormatEFP(weld.effN)
            unitmsg = unitmsg & "\par " & Unit_EFP()
        End If
        If Math.Abs(weld.effM) > 0.00001 Then
            effortmsg = effortmsg & "\par - moment"
            valmsg = valmsg & "\par " & FormatMOM(weld.effM)
            unitmsg = unitmsg & "\par " & Unit_MOM()
        End If
        RTFtab_text(1) = effortmsg
        RTFtab_text(2) = valmsg
        RTFtab_text(3) = unitmsg
        RTFtab_WriteLine(rtf)

        'épaisseur
        RTFTab_LineDIM(rtf, "longueur", weld.lng)
        ' Thickness and alpha share one table line split by "\par"; alpha is printed unrounded,
        ' unlike the ALPHA template code.
        RTFtab_text(1) = "épaisseur (a)" & "\par - coef alpha"
        RTFtab_text(2) = FormatDIM(weld.a_cal) & "\par " & weld.alpha
        RTFtab_text(3) = Unit_DIM()
        RTFtab_WriteLine(rtf)

        'matériau
        RTFtab_text(1) = "matériau" & "\par " & "contrainte admissible (fy)" & "\par - coef k"
        RTFtab_text(2) = NomMateriau(weld.matnu) & "\par " & FormatPRS(weld.matfy) & "\par " & weld.matk
        ' The unit column starts with "\par" so the stress unit sits on the fy row, with nothing
        ' beside the material name or k.
        RTFtab_text(3) = "\par " & Unit_PRS()
        RTFtab_WriteLine(rtf)

        'taux de travail
        RTFTab_LineTX(rtf, "taux de travail", weld.txtrv)
        RTFtab_end(rtf)
    End Sub
    '-FUNC PRIVATE-------------------------------------------------------------
    Public Function WLD_coef_alpha(ByRef a As Single, Optional ByRef formule_TXT As String = "", Optional ByRef formule_RTF As String = "") As Single
        ' a is in metres; a*1000 turns it into millimetres. At exactly 0.004 the first branch
        ' applies, giving 1. For a=0.005: 0.8*(1+1/5)=0.96. The else branch always has a>0.004, so
        ' the division never hits zero.
        If a <= 0.004 Then
            WLD_coef_alpha = 1
            formule_TXT = "a<4mm -> alpha=1"
            formule_RTF = "a<4mm -> \symbol a=1"
        Else
            WLD_coef_alpha = Math.Round(0.8 * (1 + 1 / (a * 1000)), 3)
            formule_TXT = "a>4mm -> alpha=0.8*(1+1/a)"
            formule_RTF = "a>4mm -> \symbol a=0.8*(1+1/a)"
        End If
    End Function
    Public Function WLD_coef_k(ByRef numat As Short) As Single
        ' S235, S275 and S355 map directly to 0.7, 0.85 and 1. Any other material is placed by its
        ' fy: up to the fy of S235 gives 0.7, up to the fy of S275 gives 0.85, and anything higher
        ' gives 1.
        Select Case numat
            Case numat_S235
                WLD_coef_k = 0.7
            Case numat_S275
                WLD_coef_k = 0.85
            Case numat_S355
                WLD_coef_k = 1
            Case Else
                Select Case Materiau(numat).fy
                    Case Is <= Materiau(numat_S235).fy
                        WLD_coef_k = 0.7
                    Case Is <= Materiau(numat_S275).fy
                        WLD_coef_k = 0.85
                    Case Else
                        WLD_coef_k = 1
                End Select
        End Select
    End Function
    '-PRIVATE-CODES---------------------------------------------------------(version 2505)
    Public Function TplCodes_Weld(ByRef cc As String, ByRef weld As t_weld) As String
        ' The code is upper-cased first, so matching ignores case. An unknown code falls through
        ' every Case and comes back as its upper-cased text.
        TplCodes_Weld = UCase(cc)
        Select Case TplCodes_Weld
            Case "A" : TplCodes_Weld = valDIM(weld.a_cal)
            Case "A_INI" : TplCodes_Weld = valDIM(weld.a_ini)
            Case "L" : TplCodes_Weld = valDIM(weld.lng)
            Case "ALPHA" : TplCodes_Weld = Math.Round(weld.alpha, 3)
            Case "MZ" : TplCodes_Weld = valMOM(weld.effM)
            Case "NX" : TplCodes_Weld = valEFP(weld.effN)
            Case "TY" : TplCodes_Weld = valEFP(weld.effT)
            Case "FY" : TplCodes_Weld = valPRS(weld.matfy)
            Case "K" : TplCodes_Weld = weld.matk
            Case "MAT" : TplCodes_Weld = NomMateriau(weld.matnu)
            Case "X0" : TplCodes_Weld = valDIM(weld.p0.x)
            Case "Y0" : TplCodes_Weld = valDIM(weld.p0.y)
            Case "X1" : TplCodes_Weld = valDIM(weld.p1.x)
            Case "Y1" : TplCodes_Weld = valDIM(weld.p1.y)
            Case "TX", "TXTRV" : TplCodes_Weld = valTX(weld.txtrv)
            Case "NUOBJ" : TplCodes_Weld = weld.nuobj
        End Select
    End Function
    Public Sub ini_cmbTXTWLD(ByRef cmb As System.Windows.Forms.ComboBox)
        With cmb
            ' Entries use %CODE% placeholders; codes such as A, L, MAT and TXTRV are the ones
            ' resolved by TplCodes_Weld.
            .Items.Add("a=%A%%UDIM%")
            .Items.Add("l=%L%%UDIM%")
            .Items.Add("a=%A%%UDIM% l=%L%%UDIM% %MAT%")
            .Items.Add("a=%A%%UDIM% taux=%TXTRV%%")
        End With
    End Sub
End Module
