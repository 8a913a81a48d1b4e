Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
''' <summary>
''' This is the main window. Menus, toolbar images and startup commands all pass through xcmd as
''' command strings.
''' </summary>
Friend Class Main_Renamed
	Inherits System.Windows.Forms.Form

    Public Sub mnuEd_Unit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEd_Unit.Click
        xcmd("UNITES_EDITION")
    End Sub
    Sub mnuEditer_OptionsRTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditer_OptionsRTF.Click
        xcmd("OPT_RTF")
    End Sub
    Private Sub Main_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim varCMD As String
        Dim varsav As String, varloc As String
        Dim ii As Short
        Dim ipd As Short, idv As Short, ipi As Short, idi As Short
        Dim wtexte As String
        Dim iplaq As Short, isect As Short

        rac = "MX" ' RACINE DES FICHIERS test 
        Prog = "ML_COMMUN"
        rac3 = "CMN"

        'RACINE DES FICHIERS CATALOGUES  MELODY 
        iniGammeMELODY()

        initGlobalVariables() ' 09/10/2009  mise à jour des variables après ajout d'un nouveau rail 400-132

        titre_prog = "MELODY Catalogues"
        prog_name = Prog

        'PROTECTION HASP
        protect = 15000
        serie = 15000
        NiveauClé = protect


        ' - donne le message de mise au point
        TestModeMiseAuPoint()

        init()

        ' - initialiser le calcul des catalogues métalliques
        Init_Cmn_Cm()

        ' - lecture du fichier FicRail
        LitFicRail()

        ' - initialisation titre complet des plaqués 
        IniTitreTypSec()

        ' - lecture du fichier de profilés
        lectProf("")

        ' - initialisation de l'environnement RTF
        RTF_LoadCfg()


        ' - initialisation du menu Connaissance Technique
        Ini_MnuSupTech()

        ' --- menu consulter
        Ini_mnuConsult()

        'verification liens
        ExecFlashUpdateCommand("LIVEUPDATE.CHECKNOW.ONSTART")

        Ini_MnuAide()

        maincaption("") 'affichage titre

        ' The stored window setup is read before Me.Show, so it takes effect before the window
        ' appears.
        COMMUN.SetupFormRead(Me, "")

        ' - affichage niveau hiérarchique
        Me.Show()

        ' - barre outils
        barOutilsInit(Me.imgQUITTER, ICO.ImgQUITTER, "", 1, Me.MainMenu1.DisplayRectangle.Bottom)

        barOutilsAjout(Me.imgNOTE, ICO.imgNOTE, True, "Options édition")
        barOutilsAjout(Me.imgAIDE, ICO.imgAIDE, True, "")


        If Command() > "" Then
            his("' " & msgout(-894, "", "", "") & " : " & Command(), False)
        End If

        'RECONSTITUTION DE LA LIGNE COMMANDE
        varCMD = Command()


        'FICHIER NON SPECIFIE SUR LE PUPITRE DE LANCEMENT DE PROGRAMME
        'IL FAUT BALAYER LES PARAMETRES DE LA LIGNE DE COMMANDE 
        If varCMD > "" Then
            'RECHERCHE LE CARACTERE DELIMITEUR ouvrant DES NOMS DE FICHIERS : "
            If StrLeft(varCMD, """") And StrRight(varCMD, Chr(34)) Then
                varCMD = Mid(varCMD, 2) 'ENLEVE LE PREMIER GUILLEMET
                varCMD = StrDelRight(varCMD, 1) 'ENLEVE DERNIER GUILLEMET
            End If

            '_______________________________________________________ GAM
            If StrLeft(varCMD, "/GAM") Then
                ' Each switch shows one editor modally and then End stops the program. The main
                ' window is never used, and the startup command below is skipped.
                VB6.ShowForm(Tab_Prf_Gam, 1, Nothing)
                End


            ElseIf wStrLeft(varCMD, "/NUGAM=") Then
                razMat1i(Selec, 0)
                ' Val only reads leading digits, so the selection number must start varCMD at this
                ' point. Any leading text gives 0.
                isect = Val(varCMD)
                Selec(isect) = True
                VB6.ShowForm(PROP_GAM, 1, Nothing)
                End

                '_______________________________________________________ MAT 
            ElseIf StrLeft(varCMD, "/MAT") Then
CHAR_:          VB6.ShowForm(Tab_Mat, 1, Nothing)
                End

            ElseIf StrLeft(varCMD, "/AJMAT") And Not StrLeft(varCMD, "/AJMAT=") Then 'CREE UN NOUVEAU MATERIAU

                ' 999 in ML_val(1) marks a creation, and ML_val(2) holds the number for the new
                ' material. With NBMATER = 12, the new material is number 13.
                ML_val(1) = 999
                ML_val(2) = NBMATER + 1
                VB6.ShowForm(PROP_MAT, 1, Nothing)
                End

            ElseIf wStrLeft(varCMD, "/NUMAT=") Then 'ON VA SUR LE N°....

                ipi = CInt(Val(varCMD))
                ' Numbers outside 0..NBMATER open the material table instead of a single material.
                If ipi < 0 Or ipi > NBMATER Then GoTo CHAR_

                ML_val(ipi) = -1 '<=-1 POUR CLASSER PAR NUM. PLAQUE 
                VB6.ShowForm(PROP_MAT, 1, Nothing)
                End

            ElseIf wStrLeft(varCMD, "/AJMAT=") Then 'ON VA SUR LE N°....

                ipi = CInt(Val(varCMD))
                ML_val(1) = 999 ' CREATION
                ML_val(2) = ipi
                VB6.ShowForm(PROP_MAT, 1, Nothing)
                End

                '_______________________________________________________ REV 

            ElseIf StrLeft(varCMD, "/REV") Then 'REVETEMENT
                VB6.ShowForm(Tab_Rev, 1, Nothing)
                End

            ElseIf wStrLeft(varCMD, "/AJREV") Then 'CREE UN REVETEMENT
                idv = CInt(Val(varCMD.TrimStart("="c)))
                ML_val(1) = 999
                ML_val(2) = idv
                VB6.ShowForm(PROP_REV, 1, Nothing)
                End

                '_______________________________________________________ RAIL 

            ElseIf StrLeft(varCMD, "/RAIL") Then
                VB6.ShowForm(MX_Tab_Rails, 1, Nothing)
                End

            End If

        End If

        'EXECUTION D'UNE COMMANDE AU LANCEMENT DU PROGRAMME ?
        varsav = ExtracCMDstart()
        ' This is reached only when no switch above matched, because every matched switch ends the
        ' program.
        If varsav > "" Then
            xcmd(varsav)
        End If

    End Sub

    Public Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    'Gestion d'une commande
    Sub xcmd(ByRef c As String)

        ' xcmd logs the command with his, then dispatches it by exact name.
        Dim varmsg As String
        'MAJ Le 05/07/2008
        '########################################
        ' On re-initialise varmsg, car celle des variables de module
        ' cause problème et affiche systematiquement que 
        'la licence EXPERT et installé alors que cela n'est pas vrai
        ' !!!! ne demandons pas pourquoi, il semble que Visual bug et buggue sec !!!
        ' invita de migration oblige !!!!!
        varmsg = ""
        '########################################
        his(c, False)

        '-----------------------

        Select Case c

            Case "TAB_REV"
                VB6.ShowForm(Tab_Rev, 1, Nothing)


            Case "TAB_MAT"
                VB6.ShowForm(Tab_Mat, 1, Nothing)


            Case "TAB_RAIL"
                VB6.ShowForm(MX_Tab_Rails, 1, Nothing)

            Case "TAB_GAM"
                VB6.ShowForm(Tab_Prf_Gam, 1, Nothing)

            Case "UNITES_EDITION"
                ' OuvreOnglet picks the tab that RTF_Options opens on, so it is set before the
                ' form is shown: 2 for units, 0 for general options.
                OuvreOnglet = 2
                VB6.ShowForm(RTF_Options, 1, Nothing)

            Case "OPT_RTF"
                OuvreOnglet = 0
                VB6.ShowForm(RTF_Options, 1, Nothing)

            Case "QUITTER"
                End

            Case "CFG.EDITION"
                VB6.ShowForm(Cfg_Ed, 1, Nothing)

            Case Else
                ' A command handled by the consult menu never reaches the support menu. A command
                ' neither handles is dropped after being logged by his.
                If (ExecCmd_mnuConsult(c)) Then
                    ' On sort de la routine si une cmd dans le menu consult a été traitée
                ElseIf (ExecCmd_mnuSupTech(c)) Then
                    ' On sort de la routine si une cmd dans le menu supTech a été traitée
                End If

        End Select
        '-----------------------
    End Sub

    Public Sub mnuFicMat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicMat.Click
        xcmd("TAB_MAT")
    End Sub

    Public Sub mnuFicRails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicRails.Click
        xcmd("TAB_RAIL")
    End Sub

    Public Sub mnuFicRev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicRev.Click
        xcmd("TAB_REV")
    End Sub

    Public Sub mnuGamPrf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGamPrf.Click
        xcmd("TAB_GAM")
    End Sub

    Public Sub mnuQuitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQuitter.Click
        xcmd("QUITTER")
    End Sub

    Private Sub Main_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        MainMESSAGE("", False)
    End Sub

    Private Sub Main_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed


        ' This saves under the same "" key that Main_Load reads with SetupFormRead.
        COMMUN.SetupFormSave(Me, "")

        Me.Dispose()

    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        AppelAide("Présentation", "")
    End Sub

    Private Sub imgAIDE_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgAIDE.MouseMove
        MainMESSAGE("Appel de l'aide en ligne", False)
    End Sub

    Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
        ' Click carries no button information, so this relies on DerButtonMouse having been stored
        ' by imgNOTE_MouseDown, which fires before Click.
        If DerButtonMouse = CONSTANT.e_mouse_button.RIGHT_BUTTON Then
            ' No Case in xcmd matches EDITION_DEFAUT or EDITER, so both go to the consult and
            ' support handlers in Case Else.
            xcmd("EDITION_DEFAUT")
        Else
            xcmd("EDITER")
        End If
    End Sub

    Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
        ' MouseButtons values are &H100000 for Left, &H200000 for Right and &H400000 for Middle,
        ' so integer division gives 1, 2 or 4. For example, a right click gives &H200000 \
        ' &H100000 = 2.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgNOTE_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseMove
        MainMESSAGE("Editer la note de calcul, ClicD=Dernier", False)
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        xcmd("QUITTER")
    End Sub

    Public Sub mnuAide_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAide.Click
        ' The control array gives the index of the clicked item. Its Tag holds the command text
        ' sent to xcmd.
        Dim Index As Short = mnuAide.GetIndex(eventSender)
        tag2cmd(mnuAide(Index).Tag)
    End Sub

    Public Sub mnuSupTech_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSupTech.Click
        Dim Index As Short = mnuSupTech.GetIndex(eventSender)
        tag2cmd(mnuSupTech(Index).Tag)
    End Sub

    Public Sub mnuConsult_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuconsult.Click
        Dim Index As Short = mnuconsult.GetIndex(eventSender)
        tag2cmd(mnuconsult(Index).Tag)
    End Sub

    Sub tag2cmd(ByVal tag_Renamed As String)
        Dim aa As String
        ' Tags go through NoBlanc before dispatch, so the result must match a Case label in xcmd
        ' or a consult or support command.
        aa = NoBlanc(tag_Renamed)
        xcmd(aa)
    End Sub

    Public Sub mnuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim itMenu As ToolStripMenuItem
        Dim aa As String

        ' The sender must be a ToolStripMenuItem, or this conversion fails.
        itMenu = eventSender
        aa = itMenu.Tag
        tag2cmd(aa)

    End Sub

    Private Sub Main_Renamed_Resize(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Skipping the refresh while minimized avoids repainting a window that cannot be seen.
        If Me.WindowState <> FormWindowState.Minimized Then
            Me.Refresh()
        End If
    End Sub
End Class
