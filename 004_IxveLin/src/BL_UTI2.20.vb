' Keeps a structure-analysis link file in sync with the in-memory model, builds the section and
' angle data for diagonals, and fills the display, edit, isolate and hide menus of the form.
' ChgBlocOptCal rewrites the file ficlia block by block through a temporary copy and swaps it in
' at the end. UTI_BL5_Diag sets the angle of a diagonal from its bar end coordinates, calls
' UTI_BL5_SEC to fill the shared section_tmp, copies that into the diagonal, and reads its efforts
' from the same file. The Ini_* routines walk the joint types and call the matching Aj_* helper
' with one shared counter, placing each item at an offset from a template item. Every click
' handler sends the item's Tag to tag2cmd, which passes it to xcmd.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Class BL_UTI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites ficlia with new values in the OPT_CAL block and copies every other line unchanged.
    ''' If any step throws, the Finally block still closes both files, but the Kill and Rename after
    ''' it are skipped, so the original file is kept.
    ''' </summary>
    Public Sub ChgBlocOptCal()
        Dim ficLia_tmp As String
        Dim fLia As Short
        Dim fichier_tmp As Short
        Dim ch As String
        Dim type_ptq As Short
        Dim blk As String
        Dim i, k As Short

        ficLia_tmp = ficlia
        ' The temporary name is ficlia with ".UTI" replaced by ".$$$", so it sits beside the
        ' original and Rename can swap it in.
        remplace(ficLia_tmp, ".UTI", ".$$$", 999)

        fLia = FreeFile()

        FileOpen(fLia, ficlia, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        fichier_tmp = FreeFile()

        FileOpen(fichier_tmp, ficLia_tmp, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        Try

        'clef
        ch = LineInput(fLia)
        ' The first two lines (key and link type) are copied verbatim before the block loop
        ' begins.
        PrintLine(fichier_tmp, ch)
        'type de liaison
        ch = LineInput(fLia)
        PrintLine(fichier_tmp, ch)

        While Not VB.EOF(fLia)

            Input(fLia, blk)
            Input(fLia, type_ptq)
            ' nlin, ncola and ncoln are not locals, so each block header overwrites their values;
            ' nlin is the number of data lines that follow the header.
            Input(fLia, nlin)
            Input(fLia, ncola)
            Input(fLia, ncoln)

            ' WriteLine writes the five header fields back comma-separated, with the string
            ' quoted, so the temporary file can be read back with Input.
            WriteLine(fichier_tmp, blk, type_ptq, nlin, ncola, ncoln)

            Select Case blk
                Case "OPT_CAL"
                    ' Each OPT_CAL line goes through UTILectLig and UTISaveLig rather than being
                    ' copied, so that edits to xad between the read and the save reach the file.
                    For i = 1 To nlin
                        UTILectLig(fLia)
                        Select Case i
                            Case 1
                                ' Only the first OPT_CAL line is changed: slots 3, 2 and 4 of xad
                                ' are set after the line is read and before it is saved, so the
                                ' rewritten line carries Zportiq, the deformation value and the
                                ' minimum bolt count.
                                xad(3) = Zportiq
                                xad(2) = UTI_BL4_DeformationGenante
                                xad(4) = UTI_BL4_NbBouMini
                        End Select
                        UTISaveLig(fichier_tmp)
                    Next
                Case Else
                    For k = 1 To nlin
                        ' Blocks other than OPT_CAL are copied line for line, nlin lines each, so
                        ' their contents are not reparsed.
                        ch = LineInput(fLia)
                        PrintLine(fichier_tmp, ch)
                    Next
            End Select
        End While

        Finally
        FileClose(fLia, fichier_tmp)
        End Try

        ' The original is deleted only after both files are closed, then the temporary copy takes
        ' its name.
        Kill(ficlia)
        Rename(ficLia_tmp, ficlia)

    End Sub
    ''' <summary>
    ''' Fills section_tmp with the profile and section properties of bar nubar and sets tourne. cv
    ''' scales the raw geometry: 1 stands for metres and any other value uses the mm routines; with
    ''' the default 1000, a vgeo value of 0.2 becomes 200.
    ''' </summary>
    Public Sub UTI_BL5_SEC(ByRef nubar As Short, ByRef tourne As Boolean, Optional ByRef cv As Single = 1000)

        Dim profil As String
        Dim hauteur As Single
        Dim DimPrf As Short
        Dim ipr As Short
        Dim igeo As Short
        Dim idf As Short

        profil = ""
        DimPrf = 0

        igeo = bar(nubar).igeo
        ' A profile text with a space is split into a name and a height: "HEA 200" gives profil
        ' "HEA" and hauteur 200. Mid keeps the space, which the implicit conversion ignores.
        ' Without a space, hauteur stays 0.
        If geoprof(igeo) > "" Then
            profil = geoprof(igeo)

            idf = VB.InStr(profil, " ")
            If idf > 0 Then
                hauteur = Mid(profil, idf)
                profil = VB.Left(profil, idf - 1)
            End If
        End If

        ' The geometry code minus 1000 picks the rule: 2 and 4 rotate when beta is nonzero, 5
        ' never rotates, and any other code rotates by beta but needs a named profile.
        Select Case codGeo(igeo) - 1000

            Case 2, 4
                '
                'TJRS TOURNER
                '
                tourne = beta(nubar) <> 0
                If profil > "" Then
                    ipr = QnuGam(profil)
                    ' When the range entry has n0 = 1, the name stored in Nom1 replaces the
                    ' looked-up name before the characteristics are read.
                    If gam(ipr).n0 = 1 Then
                        '
                        'PRF---EX:=PRS
                        '
                        profil = Trim(gam(ipr).Nom1)
                    End If
                    If cv = 1 Then    ' .pro en m
                        Call profcar_metre(profil, hauteur, section_tmp.nuprf, section_tmp.car, section_tmp.pro, DimPrf)
                    Else    ' .pro en mm
                        Call profcar_mm(profil, hauteur, section_tmp.nuprf, section_tmp.car, section_tmp.pro, DimPrf)
                    End If
                Else
                    ' With no profile name, a built-up section is made from the four vgeo
                    ' dimensions of the geometry: type 1 for code 2 and type 3 for code 4. CarGeo
                    ' then computes the characteristics into section_tmp.car.
                    section_tmp.nuprf = 0
                    DimPrf = 1
                    'Type Profil Mécano
                    Select Case codGeo(igeo) - 1000
                        Case 2
                            DimPrf = 1
                        Case 4
                            DimPrf = 3
                    End Select
                    section_tmp.pro.h = vgeo(igeo, 1) * cv
                    section_tmp.pro.tw = vgeo(igeo, 2) * cv
                    section_tmp.pro.b = vgeo(igeo, 3) * cv
                    section_tmp.pro.tf = vgeo(igeo, 4) * cv
                    section_tmp.pro.typ = DimPrf
                    CarGeo(DimPrf, section_tmp.pro.h, section_tmp.pro.tw, section_tmp.pro.b, section_tmp.pro.tf, section_tmp.car)
                End If

            Case 5
                '
                'JAMAIS TOURNER
                '
                tourne = False
                If profil > "" Then
                    If cv = 1 Then    ' .pro en m
                        Call profcar_metre(profil, hauteur, section_tmp.nuprf, section_tmp.car, section_tmp.pro, DimPrf)
                    Else    ' .pro en mm
                        Call profcar_mm(profil, hauteur, section_tmp.nuprf, section_tmp.car, section_tmp.pro, DimPrf)
                    End If
                Else
                    section_tmp.nuprf = 0
                    ' For code 5 without a profile name, the built-up section is always type 4.
                    DimPrf = 4
                    'Type Profil Mécano
                    section_tmp.pro.h = vgeo(igeo, 1) * cv
                    section_tmp.pro.tw = vgeo(igeo, 2) * cv
                    section_tmp.pro.b = vgeo(igeo, 3) * cv
                    section_tmp.pro.tf = vgeo(igeo, 4) * cv
                    section_tmp.pro.typ = DimPrf
                    CarGeo(DimPrf, section_tmp.pro.h, section_tmp.pro.tw, section_tmp.pro.b, section_tmp.pro.tf, section_tmp.car)
                End If


            Case Else 'ICI ON TESTE BETA

                tourne = beta(nubar) <> 0
                If profil > "" Then
                    If cv = 1 Then    ' .pro en m
                        Call profcar_metre(profil, hauteur, section_tmp.nuprf, section_tmp.car, section_tmp.pro, DimPrf)
                    Else    ' .pro en mm
                        Call profcar_mm(profil, hauteur, section_tmp.nuprf, section_tmp.car, section_tmp.pro, DimPrf)
                    End If
                Else    'PROFIL mécanique
                    ' With no profile name here, only a message is shown and section_tmp keeps
                    ' whatever the previous call left in it.
                    MsgBox("import PRS à faire")
                End If


        End Select


    End Sub
    ''' <summary>
    ''' Fills diagonal nudiag of don5 from bar nubar: material, angle, rotation flag, section, and
    ''' the efforts at the end that is not Noe. dx_prim and dy_prim give the reference direction
    ''' used by the local angle mode.
    ''' </summary>
    Public Sub UTI_BL5_Diag(ByRef nudiag As Short, ByRef nubar As Short, ByRef dx_prim As Single, ByRef dy_prim As Single, Optional ByRef ModeAngle As e_mode_angle = e_mode_angle.local) 'on force la config au niveau des diag pour singleine angle


        ' The buffer for LectEff; only rows 1 to 80 of column 1 are used afterwards.
        Dim eff(80, 6) As Double

        Dim nof_v As Short
        Dim nos_v As Short
        Dim noeud As Short
        Dim nel As Short
        Dim nor2 As Math2d.vecteur2D
        Dim i As Short

        nor2.x = dx_prim
        nor2.y = dy_prim


        With don5.diag(nudiag)

            .numat = bar(nubar).numat

            nof_v = jzz(nubar, CMN_PTQ_ATT.e_bar_jzz.no)
            nos_v = jzz(nubar, CMN_PTQ_ATT.e_bar_jzz.ns)
            ' The end equal to Noe is the fixed end: if it is the origin node, noeud = 0 and the
            ' far node is the other end; otherwise noeud = 1 and the far node is the origin. v_l
            ' then points from Noe to the far node.
            If nof_v = Noe Then
                noeud = 0
                nel = nos_v
            Else
                noeud = 1
                nel = nof_v
            End If
            Dim v_l As Math2d.vecteur2D
            v_l.x = xzz(nel) - xzz(Noe)
            v_l.y = yzz(nel) - yzz(Noe)
            '
            'ANGLE
            '
            If ModeAngle = e_mode_angle._global Then    'LOCAL par defaut
                ' Global mode gives the slope angle atan(dy/dx) in degrees, between -90 and 90,
                ' regardless of which way the bar points. A vertical bar (dx = 0) gets 0.
                If v_l.x <> 0 Then
                    'condition meme signe dx
                    .angle = R2D(Math.Atan(v_l.y / v_l.x))
                Else
                    .angle = 0
                End If

            Else
                ' Local mode measures the angle from the reference direction to v_l. Results above
                ' 180 are shifted into the negative range, so 270 becomes -90.
                .angle = R2D(Math2d.AngleVect2D(nor2, v_l, 0, 0))
                'SI UNE VALEUR POSITIVE > 180 ON PASSE EN NEGATIF
                If .angle > 180 Then
                    .angle = .angle - 360
                End If
            End If
            ' The section is built with the default cv of 1000, and section_tmp is copied right
            ' after, before any other call can overwrite it.
            Call UTI_BL5_SEC(nubar, .tourne)
            .section = section_tmp
        End With

        'pour declive

        Call LectEff(ficlia, nubar, noeud, eff)

        ' Copies column 1 of the efforts read for end noeud into column nudiag of effd, rows 1 to
        ' 80.
        For i = 1 To 80
            effd(i, nudiag) = eff(i, 1)
        Next i

    End Sub
    ''' <summary>
    ''' Maps a group number to a nunef number using the hundreds digit of its absolute value. For
    ''' 2xx and 3xx it keeps the last two digits (305 gives 5); for 5xx and 6xx it keeps only the
    ''' last digit (612 gives 2). Every other value is handled by nugrp_nufil.
    ''' </summary>
    Public Function nugrp_nunef(ByRef nugrp As Short) As Short
        '
        'grp = > nunef
        '
        Dim nugrp_abs As Short

        nugrp_abs = Math.Abs(nugrp)
        Select Case nugrp_abs \ 100
            Case 2, 3
                nugrp_nunef = nugrp_abs Mod 100
            Case 4
                nugrp_nunef = nugrp_nufil(nugrp)
            Case 5, 6
                nugrp_nunef = nugrp_abs Mod 10
            Case Else
                nugrp_nunef = nugrp_nufil(nugrp)
        End Select

    End Function
    ''' <summary>
    ''' Maps a group number whose hundreds digit is 1 or 7 to its last two digits, so -712 gives 12.
    ''' Any other value leaves the function result at its default of 0.
    ''' </summary>
    Public Function nugrp_nufil(ByRef nugrp As Short) As Short
        '
        'grp = > nufil
        '
        Dim nugrp_abs As Short

        nugrp_abs = Math.Abs(nugrp)
        ' la mod ets la M1 qui est interdite pour les Filantes aussi.
        Select Case nugrp_abs \ 100
            Case 1, 7
                nugrp_nufil = nugrp_abs Mod 100

            Case Else

        End Select

    End Function
    ''' <summary>
    ''' Adds or reuses an item in menus_EdOptAff at offset i from the template _mnuEdOptAff_0.
    ''' Offset 0 reuses the template itself, and a larger offset inserts a new item at that
    ''' position. IndeX receives i before i is increased for the caller's next call.
    ''' </summary>
    Public Sub Aj_MnuEdOptAff(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)

        Dim l As ToolStripMenuItem

        IndeX = i

        ' Chargement des propriétés "Menu". Tous sont chargés depuis le menu
        ' "_mnu_0".
        If i > 0 Then
            l = New ToolStripMenuItem
            menus_EdOptAff.DropDownItems.Insert(i + menus_EdOptAff.DropDownItems.IndexOf(_mnuEdOptAff_0), l)
        End If

        With menus_EdOptAff.DropDownItems.Item(i + menus_EdOptAff.DropDownItems.IndexOf(_mnuEdOptAff_0))
            .Text = COMMUN.MsgNum1(caption)
            .Tag = COMMANDE
            .Visible = True
            ' Removing the handler before adding it keeps one Click handler per item, even when
            ' the template is reused or the menu is built again.
            RemoveHandler .Click, AddressOf mnuEdOptAff_Click
            AddHandler .Click, AddressOf Me.mnuEdOptAff_Click
        End With
        i = i + 1

    End Sub
    ''' <summary>
    ''' Same scheme as Aj_MnuEdOptAff, for mnuDisplay_Options1, with offsets counted from the
    ''' template _mnuAffOpt1_0.
    ''' </summary>
    Private Sub Aj_mnuAffOpt1(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)

        Dim l As ToolStripMenuItem

        IndeX = i

        ' Chargement des propriétés "Menu". Tous sont chargés depuis le menu
        ' "_mnu_0".
        If i > 0 Then
            ' Fonction dans le package associé à la commande
            l = New ToolStripMenuItem
            mnuDisplay_Options1.DropDownItems.Insert(i + mnuDisplay_Options1.DropDownItems.IndexOf(_mnuAffOpt1_0), l)
        End If

        With mnuDisplay_Options1.DropDownItems.Item(i + mnuDisplay_Options1.DropDownItems.IndexOf(_mnuAffOpt1_0))
            .Text = COMMUN.MsgNum1(caption)
            .Tag = COMMANDE
            .Visible = True
            RemoveHandler .Click, AddressOf _mnuAffOpt1_0_Click
            AddHandler .Click, AddressOf Me._mnuAffOpt1_0_Click
        End With
        i = i + 1

    End Sub
    ''' <summary>
    ''' Same scheme for mnuDisplay_Options2, with offsets counted from the template _mnuAffOpt2_0.
    ''' </summary>
    Private Sub Aj_mnuAffOpt2(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)

        Dim l As ToolStripMenuItem

        IndeX = i

        ' Chargement des propriétés "Menu". Tous sont chargés depuis le menu
        ' "_mnu_0".
        If i > 0 Then
            ' Fonction dans le package associé à la commande
            l = New ToolStripMenuItem
            mnuDisplay_Options2.DropDownItems.Insert(i + mnuDisplay_Options2.DropDownItems.IndexOf(_mnuAffOpt2_0), l)
        End If

        With mnuDisplay_Options2.DropDownItems.Item(i + mnuDisplay_Options2.DropDownItems.IndexOf(_mnuAffOpt2_0))
            .Text = COMMUN.MsgNum1(caption)
            .Tag = COMMANDE
            .Visible = True
            RemoveHandler .Click, AddressOf _mnuAffOpt2_0_Click
            AddHandler .Click, AddressOf Me._mnuAffOpt2_0_Click
        End With
        i = i + 1

    End Sub
    ''' <summary>
    ''' Adds an entry to menus_Afficher at offset i from _mnuAfficher_0. The caption "-" inserts a
    ''' separator, which gets no Click handler. At offset 0 nothing is inserted, so the template
    ''' item itself takes the caption and the handler, even for "-".
    ''' </summary>
    Private Sub Aj_MnuAfficher(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)

        Dim blnSeparator As Boolean
        Dim l As ToolStripSeparator
        Dim menu_item As ToolStripMenuItem

        IndeX = i

        ' Chargement des propriétés "Menu". Tous sont chargés depuis le menu
        ' "_mnu_0".

        ' Ne pas charger le premier menu (Déjà fait dans l'IDE).
        blnSeparator = False
        If caption = "-" Then	' Ligne de séparation à insérer
            If i > 0 Then
                l = New ToolStripSeparator
                menus_Afficher.DropDownItems.Insert(i + menus_Afficher.DropDownItems.IndexOf(_mnuAfficher_0), l)
                blnSeparator = True
            End If
        Else	' Nouvelle commande de menu
            ' Fonction dans le package associé à la commande
            If i > 0 Then	' Charger le nouveau contrôle de menu à la fin.
                menu_item = New ToolStripMenuItem
                menus_Afficher.DropDownItems.Insert(i + menus_Afficher.DropDownItems.IndexOf(_mnuAfficher_0), menu_item)
            End If
        End If

        ' Initialisations du numéro et du libellé du menu
        With menus_Afficher.DropDownItems.Item(i + menus_Afficher.DropDownItems.IndexOf(_mnuAfficher_0))
            .Text = COMMUN.MsgNum1(caption)
            .Tag = COMMANDE
            .Visible = True
            If Not blnSeparator Then	' Affecter les gestionnaires d'évènements
                RemoveHandler .Click, AddressOf mnuAfficher_Click
                AddHandler .Click, AddressOf Me.mnuAfficher_Click
            End If
        End With

        i = i + 1
    End Sub
    ''' <summary>
    ''' Same scheme as Aj_MnuAfficher, for menus_AffQUE, with offsets counted from the template
    ''' _mnuIsoler_0.
    ''' </summary>
    Public Sub Aj_mnuIsoler(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)

        Dim blnSeparator As Boolean
        Dim l As ToolStripSeparator
        Dim menu_item As ToolStripMenuItem

        IndeX = i

        ' Chargement des propriétés "Menu". Tous sont chargés depuis le menu
        ' "_mnu_0".

        ' Ne pas charger le premier menu (Déjà fait dans l'IDE).
        blnSeparator = False
        If caption = "-" Then	' Ligne de séparation à insérer
            If i > 0 Then
                l = New ToolStripSeparator
                menus_AffQUE.DropDownItems.Insert(i + menus_AffQUE.DropDownItems.IndexOf(_mnuIsoler_0), l)
                blnSeparator = True
            End If
        Else
            ' Fonction dans le package associé à la commande
            If i > 0 Then
                menu_item = New ToolStripMenuItem
                menus_AffQUE.DropDownItems.Insert(i + menus_AffQUE.DropDownItems.IndexOf(_mnuIsoler_0), menu_item)
            End If
        End If

        ' Initialisations du numéro et du libellé du menu
        With menus_AffQUE.DropDownItems.Item(i + menus_AffQUE.DropDownItems.IndexOf(_mnuIsoler_0))
            .Text = COMMUN.MsgNum1(caption)
            .Visible = True
            .Tag = COMMANDE
            If Not blnSeparator Then
                ' Affecter les gestionnaires d'évènements
                RemoveHandler .Click, AddressOf mnuisoler_Click
                AddHandler .Click, AddressOf Me.mnuisoler_Click
            End If
        End With

        i = i + 1
    End Sub

    Public Sub Ini_mnuAffOpt1()

        Dim optTyp As COMMUN.e_JType
        Dim ind As Short = 0

        ' One item per joint type from enc to 30 that exists and has at least one bar. The counter
        ' starts at 0, so the first such type reuses the template item, and the command string
        ' ends with the type number.
        For optTyp = COMMUN.e_JType.enc To 30
            With OptAffAtt(optTyp)
                If .exist And .nbbar > 0 Then
                    Call Aj_mnuAffOpt1(ind, JType2Name(optTyp), "OPT.AFF1_TYP" & optTyp)
                End If
            End With
        Next optTyp

    End Sub
    Public Sub Ini_mnuAffOpt2()

        Dim optTyp As COMMUN.e_JType
        Dim ind As Short = 0

        For optTyp = COMMUN.e_JType.enc To 30
            With OptAffAtt(optTyp)
                If .exist And .nbbar > 0 Then
                    Call Aj_mnuAffOpt2(ind, JType2Name(optTyp), "OPT.AFF2_TYP" & optTyp)
                End If
            End With
        Next optTyp

    End Sub

    Public Sub Ini_mnuAfficher()

        Dim optTyp As COMMUN.e_JType
        Dim ind As Short

        ' One display item per joint type present, followed by a separator and the fixed grouped,
        ' isolated and first-of-group entries. The counter ind carries on from the loop, so the
        ' fixed entries follow the last type.
        For optTyp = COMMUN.e_JType.Base_Isection To 30
            With OptAffAtt(optTyp)
                If .exist And .nbbar > 0 Then
                    Call Aj_MnuAfficher(ind, JType2Name(optTyp), "AFF_TYP" & optTyp)
                End If
            End With
        Next optTyp

        'groupe
        Call Aj_MnuAfficher(ind, "-", "")
        Call Aj_MnuAfficher(ind, "Groupées", "AFF_ATT.GRP")
        Call Aj_MnuAfficher(ind, "Isolées", "AFF_ATT.NOGRP")
        Call Aj_MnuAfficher(ind, "-", "")
        Call Aj_MnuAfficher(ind, "1ère Attache de chaque groupe", "AFF_ATT.PREM")

    End Sub
    Public Sub Ini_MnuEdOptAff()

        Dim optTyp As COMMUN.e_JType
        Dim ind As Short

        ' One edit item per joint type present, starting at Base_Isection and with command
        ' "ED.OPT_TYP" plus the type number.
        For optTyp = COMMUN.e_JType.Base_Isection To 30
            With OptAffAtt(optTyp)
                If .exist And .nbbar > 0 Then
                    Call Aj_MnuEdOptAff(ind, JType2Name(optTyp), "ED.OPT_TYP" & optTyp)
                End If
            End With
        Next optTyp

    End Sub
    Public Sub Ini_mnuIsoler()

        Dim optTyp As COMMUN.e_JType
        Dim ind As Short

        ' One isolate item per joint type present, then a separator and the two fixed "auto" and
        ' "perso" entries.
        For optTyp = COMMUN.e_JType.Base_Isection To 30
            With OptAffAtt(optTyp)
                If .exist And .nbbar > 0 Then
                    Call Aj_mnuIsoler(ind, JType2Name(optTyp), "AFFQUE_TYP" & optTyp)
                End If
            End With
        Next optTyp

        Call Aj_mnuIsoler(ind, "-", "")


        Call Aj_mnuIsoler(ind, "#-389# auto", "AFFQUE_ATT.AUTO")
        Call Aj_mnuIsoler(ind, "#-389# perso", "AFFQUE_ATT.PERSO")


    End Sub
    Public Sub mnuAfficher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Index is the sender's position minus the template's position; the Tag read at that index
        ' is run as a command through tag2cmd.
        Dim Index As Short = menus_Afficher.DropDownItems.IndexOf(eventSender) - menus_Afficher.DropDownItems.IndexOf(_mnuAfficher_0)
        Call tag2cmd(menus_Afficher.DropDownItems.Item(Index).Tag)
    End Sub

    ''' <summary>
    ''' Same scheme as Aj_MnuAfficher, for menus_Masquer, with offsets counted from the template
    ''' _mnuMasquer_0.
    ''' </summary>
    Private Sub Aj_MnuMasquer(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)
        Dim blnSeparator As Boolean
        Dim l As ToolStripSeparator
        Dim menu_item As ToolStripMenuItem

        IndeX = i

        ' Ne pas charger le premier menu (Déjà fait dans l'IDE).
        blnSeparator = False
        If caption = "-" Then	' Ligne de séparation à insérer
            If i > 0 Then
                l = New ToolStripSeparator
                menus_Masquer.DropDownItems.Insert(i + menus_Masquer.DropDownItems.IndexOf(_mnuMasquer_0), l)
                blnSeparator = True
            End If
        Else	' Nouvelle commande de menu
            ' Fonction dans le package associé à la commande
            If i > 0 Then	' Charger le nouveau contrôle de menu à la fin.
                menu_item = New ToolStripMenuItem
                menus_Masquer.DropDownItems.Insert(i + menus_Masquer.DropDownItems.IndexOf(_mnuMasquer_0), menu_item)
            End If
        End If

        ' Initialisations du numéro et du libellé du menu
        With menus_Masquer.DropDownItems.Item(i + menus_Masquer.DropDownItems.IndexOf(_mnuMasquer_0))
            .Text = COMMUN.MsgNum1(caption)
            .Tag = COMMANDE
            .Visible = True
            If Not blnSeparator Then	' Affecter les gestionnaires d'évènements
                RemoveHandler .Click, AddressOf MnuMasquer_Click
                AddHandler .Click, AddressOf Me.MnuMasquer_Click
            End If
        End With

        i = i + 1
    End Sub
    Public Sub Ini_mnuMasquer()

        Dim OptTyp As COMMUN.e_JType
        Dim ind As Short

        For OptTyp = COMMUN.e_JType.Base_Isection To 30
            With OptAffAtt(OptTyp)
                If .exist And .nbbar > 0 Then
                    ' Here the type number is always formatted on two digits, so type 7 gives
                    ' "MSK_TYP07", while the other menus write "AFF_TYP7".
                    Call Aj_MnuMasquer(ind, JType2Name(OptTyp), "MSK_TYP" & VB6.Format(OptTyp, "00"))
                End If
            End With
        Next OptTyp

        'groupe
        Call Aj_MnuMasquer(ind, "-", "")
        Call Aj_MnuMasquer(ind, "Groupées", "MSK_ATT.GRP")
        Call Aj_MnuMasquer(ind, "Isolées", "MSK_ATT.NOGRP")

    End Sub

    Public Sub MnuMasquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short = menus_Masquer.DropDownItems.IndexOf(eventSender) - menus_Masquer.DropDownItems.IndexOf(_mnuMasquer_0)
        Call tag2cmd(menus_Masquer.DropDownItems.Item(Index).Tag)
    End Sub


    Public Sub tag2cmd(ByVal tag_Renamed As String)
        ' All menu Click handlers end here: the tag is put through NoBlanc and then run by xcmd.
        Call xcmd(NoBlanc(tag_Renamed))
    End Sub

    Public Sub ATT_DelBLK(ByRef nuPtqAtt As Short)

        ' Deletes from ficlia the block or blocks that match the pattern "???_ATT" for this joint
        ' number.
        Call UTI.delBlocUTI(ficlia, "???_ATT", nuPtqAtt)

    End Sub
    Public Sub ATT_vider(ByRef nuPtqAtt As Short)

        ' Clears the status flags and the error, bolt-list and section-list counters of one joint
        ' entry, without touching the file.
        With PtqAtt(nuPtqAtt)
            .AttOK = False
            .BLK_don = False
            .BLK_res = False
            .txtrv = 0
            .nberr = 0
            .nbLstBou = 0
            .nbLstSec = 0
        End With

    End Sub
    Sub reset_PtqAtt()

        Dim Indice As Short

        Indice = 1
        ' Clears entries 1 to 200 (entry 0 is not touched), then redraws once after the whole
        ' loop.
        While Indice <= 200
            Call ATT_vider(Indice)
            Indice = Indice + 1
        End While

        Call redess()

    End Sub
End Class
