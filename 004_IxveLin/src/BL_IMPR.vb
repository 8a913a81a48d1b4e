Option Strict Off
Option Explicit On

''' <summary>
''' Note options of the joint types that have no print dialog of their own: the chapters of
''' AttOptED for the type, and on their own tab the options of the fixed joints (BL01, tab 1 of
''' OuvreOnglet) and of the tube joints (BL05, tab 4).
''' </summary>
Friend Class BL_IMPR

    ''' <summary>
    ''' Key under which the window's settings are read at load and saved at close.
    ''' </summary>
    Const nprg As String = "BL_IMPR"
    ''' <summary>
    ''' Joint type whose options are shown, fixed at load from OuvreOnglet or ATT_typ; VALIDER and
    ''' AIDE both use it.
    ''' </summary>
    Private attTYP As e_JType

    Private Sub cmd(ByRef c As String)
        Select Case c
            Case "MAXI"
                ' MAXI and MINI change the boxes only. Nothing is stored until VALIDER, and
                ' QUITTER leaves every option as it was.
                Check_All(Me, 1)
            Case "MINI"
                Check_All(Me, 0)
            Case "AIDE"
                CHMatt(attTYP, "BL_IMPR")
            Case "VALIDER"
                ' Each chapter takes True only when its box is Checked (Coche), so an
                ' indeterminate box gives False.
                With AttOptED(attTYP)
                    .Gen = Coche(chg_Gen)
                    .lieu = Coche(chg_Lieu)
                    .BarSec = Coche(chg_BarSec)
                    .BarSecMat = Coche(chg_BarSecMat)
                    .CHAgen = Coche(chg_CHAgen)
                    .CHAeff1 = Coche(chg_CHAeff1)
                    .CHAeff2 = Coche(chg_CHAeff2)
                    .CmbPerso = Coche(chg_CmbPerso)
                    .CmbAuto = Coche(chg_CmbAuto)
                    .EffMax = Coche(chg_EffMax)
                    .lsterr = Coche(chg_LstErr)
                    .MétréBOU = Coche(chg_MetreBOU)
                    .MétréSEC = Coche(chg_MetreSEC)
                    .Pieces = Coche(chg_Pieces)
                End With
                ' AttOptED_Wcfg is called once the type's fourteen chapters are all written.
                AttOptED_Wcfg(attTYP)
                ' Only the tab of the current type is written, and boxes of the other tab,
                ' disabled at load, change nothing. Types other than enc and Tube store the common
                ' chapters only.
                Select Case attTYP
                    Case e_JType.enc
                        ' Same keys and value order as BL01_Load_Cfg reads them.
                        edBL1_Don = CShort(Coche(chg_ENC_Don))
                        edBL1_DonAtt = CShort(Coche(chg_ENC_DonAtt))
                        edBL1_conseils = CShort(Coche(chg_ENC_Conseils))
                        EdRes = CShort(Coche(chg_ENC_Res))
                        EdResNorm = CShort(Coche(chg_ENC_ResNorm))
                        EdResSoud = CShort(Coche(chg_ENC_ResSoud))
                        EdResBou = CShort(Coche(chg_ENC_ResBou))
                        edBL1_Verif_BouOrdi = CShort(Coche(chg_ENC_VerifBouOrdi))
                        edBL1_LstCmbAuto = CShort(Coche(chg_ENC_LstCmbAuto))
                        ' Six values go on one line: all boxes checked except ResNorm gives "-1 0
                        ' -1 -1 -1 -1". OPT_ED_RES2 takes two values and OPT_ED_DON takes one.
                        WCfgStr("ML_ATT01", "OPT_ED_RES", EdRes & " " & EdResNorm & " " & EdResSoud & " " & EdResBou & " " & edBL1_Verif_BouOrdi & " " & edBL1_LstCmbAuto, False)
                        WCfgStr("ML_ATT01", "OPT_ED_RES2", edBL1_DonAtt & " " & edBL1_conseils, False)
                        WCfgStr("ML_ATT01", "OPT_ED_DON", CStr(edBL1_Don), False)
                    Case e_JType.Tube
                        ' Same key and value order as BL05_Load_Cfg reads them.
                        BL5_EdRes_EffMaxElt = CShort(Coche(chg_TUB_EffMaxElt))
                        O5_EdRes_Recap = CShort(Coche(chg_TUB_Recap))
                        BL5_EdRes_Calcul = CShort(Coche(chg_TUB_Calcul))
                        BL5_EdRes_EffMaxCmb = CShort(Coche(chg_TUB_EffMaxCmb))
                        ' Four values in the order EffMaxElt, Recap, Calcul, EffMaxCmb, which is
                        ' not the order in which Load fills these boxes.
                        WCfgStr("ML_ATT05", "OPT_ED_RES", BL5_EdRes_EffMaxElt & " " & O5_EdRes_Recap & " " & BL5_EdRes_Calcul & " " & BL5_EdRes_EffMaxCmb, False)
                End Select
                Me.Close()
            Case "QUITTER"
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Only Checked counts as True, as in the other print dialogs.
    ''' </summary>
    Private Function Coche(ByVal c As CheckBox) As Boolean
        Return c.CheckState = CheckState.Checked
    End Function

    Private Sub Cocher(ByVal c As CheckBox, ByVal v As Boolean)
        ' Sets only Checked or Unchecked, so a box filled here is never indeterminate.
        c.CheckState = IIf(v, CheckState.Checked, CheckState.Unchecked)
    End Sub

    Private Sub BL_IMPR_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With ICO
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDE, .imgVALIDER, True, "")
            barOutilsAjout(imgMAXI, .imgMAXI, True, "")
            barOutilsAjout(imgMINI, .imgMINI, False, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With

        ' The tab asked for (OuvreOnglet) names the joint type: 1 the fixed joints, 4 the tubes.
        Select Case OuvreOnglet
            ' For example, OuvreOnglet 4 gives Tube; any other value, 0 included, keeps the
            ' current type ATT_typ.
            Case 1 : attTYP = e_JType.enc
            Case 4 : attTYP = e_JType.Tube
            Case Else : attTYP = ATT_typ
        End Select
        ' Cleared once used, so the next opening without a tab request falls back to ATT_typ.
        OuvreOnglet = 0
        lblTYP.Text = JType2Name(attTYP)

        ' The common chapters come from the type's AttOptED in memory, one box each.
        With AttOptED(attTYP)
            Cocher(chg_Gen, .Gen)
            Cocher(chg_Lieu, .lieu)
            Cocher(chg_BarSec, .BarSec)
            Cocher(chg_BarSecMat, .BarSecMat)
            Cocher(chg_CHAgen, .CHAgen)
            Cocher(chg_CHAeff1, .CHAeff1)
            Cocher(chg_CHAeff2, .CHAeff2)
            Cocher(chg_CmbPerso, .CmbPerso)
            Cocher(chg_CmbAuto, .CmbAuto)
            Cocher(chg_EffMax, .EffMax)
            Cocher(chg_LstErr, .lsterr)
            Cocher(chg_MetreBOU, .MétréBOU)
            Cocher(chg_MetreSEC, .MétréSEC)
            Cocher(chg_Pieces, .Pieces)
        End With

        ' Both tabs are filled from their globals whatever the type, a non-zero value giving a
        ' checked box; only the type's own tab is saved at VALIDER.
        Cocher(chg_ENC_Don, edBL1_Don <> 0)
        Cocher(chg_ENC_DonAtt, edBL1_DonAtt <> 0)
        Cocher(chg_ENC_Conseils, edBL1_conseils <> 0)
        Cocher(chg_ENC_Res, EdRes <> 0)
        Cocher(chg_ENC_ResNorm, EdResNorm <> 0)
        Cocher(chg_ENC_ResSoud, EdResSoud <> 0)
        Cocher(chg_ENC_ResBou, EdResBou <> 0)
        Cocher(chg_ENC_VerifBouOrdi, edBL1_Verif_BouOrdi <> 0)
        Cocher(chg_ENC_LstCmbAuto, edBL1_LstCmbAuto <> 0)
        Cocher(chg_TUB_EffMaxElt, BL5_EdRes_EffMaxElt <> 0)
        Cocher(chg_TUB_EffMaxCmb, BL5_EdRes_EffMaxCmb <> 0)
        Cocher(chg_TUB_Recap, O5_EdRes_Recap <> 0)
        Cocher(chg_TUB_Calcul, BL5_EdRes_Calcul <> 0)

        ' Only the tab of the joint type is open besides the common chapters.
        tabENC.Enabled = (attTYP = e_JType.enc)
        tabTUB.Enabled = (attTYP = e_JType.Tube)
        ' The tab shown first is the type's own tab, or the common one for any other type.
        Select Case attTYP
            Case e_JType.enc : SSTab1.SelectedTab = tabENC
            Case e_JType.Tube : SSTab1.SelectedTab = tabTUB
            Case Else : SSTab1.SelectedTab = tabGEN
        End Select

        SetupFormRead(Me, nprg)
    End Sub

    Private Sub BL_IMPR_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SetupFormSave(Me, nprg)
        Me.Dispose()
    End Sub

    Private Sub BL_IMPR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape gives QUITTER, which closes and stores nothing.
        If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Escape Then
            cmd("QUITTER")
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        cmd("MAXI")
    End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        cmd("MINI")
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        cmd("QUITTER")
    End Sub

    Private Sub imgVALIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDE.Click
        cmd("VALIDER")
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        cmd("AIDE")
    End Sub

    ''' <summary>
    ''' A click on a heading checks all its boxes, or clears them when all are checked already.
    ''' </summary>
    Private Sub Basculer(ByVal ParamArray lst() As CheckBox)
        ' tous stays True only if every box is Checked, so one unchecked or grey box makes the
        ' click check them all: with 3 of 5 checked, all 5 become checked, and a second click
        ' clears them.
        Dim tous As Boolean = True
        For Each c As CheckBox In lst
            If c.CheckState <> CheckState.Checked Then tous = False
        Next
        For Each c As CheckBox In lst
            Cocher(c, Not tous)
        Next
    End Sub

    Private Sub lbl_Données_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Données.Click
        ' The nine data chapters, Pieces among them.
        Basculer(chg_Gen, chg_Lieu, chg_BarSec, chg_BarSecMat, chg_CHAgen, chg_CHAeff1, chg_CHAeff2, chg_CmbPerso, chg_Pieces)
    End Sub

    Private Sub lbl_Resultats_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Resultats.Click
        ' The five result chapters; together with the nine data ones they cover all fourteen
        ' common boxes.
        Basculer(chg_CmbAuto, chg_EffMax, chg_LstErr, chg_MetreBOU, chg_MetreSEC)
    End Sub
End Class
