' Writes the recap tables of bolt results for a splice into an RTF document: one table for the web
' bolts, one for the flange bolts, and then a line that sums up spacing problems. The ED06_ option
' flags choose which columns appear. Both bolt lists are scanned first to decide whether a problem
' column is needed. Each table then runs the same steps: RTFtab_Raz, column declarations,
' RTFtab_Start with a title, one row per bolt, the cdg, som and max summary rows, and RTFtab_end.
' The problem counters are shared by both tables and feed the final summary line.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module BL06_module_Eclissage

#Region "Variables propres au Tableau de Bouchon"

#End Region

    'Ecriture du tableau principal des résultats de bouchon
    Private Sub BL06_Ed_TabBou(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)

        ' The group column appears in both tables as soon as either bolt set has more than one
        ' group, so the web table can show it when only the flange bolts are grouped.
        Dim b_grp_reel As Boolean
        ' The NuMax column needs both the ED06_tabbou_NuMax option and Eclisse.MaxNb above 1.
        Dim b_Nu_reel As Boolean
        ' Becomes True when any bolt in a reported list has a collision, distance or pince flag or
        ' a ratio tx above 1; only then can the problem column be declared.
        Dim b_pb As Boolean
        ' Vadm and Nplan feed the table title; T_Reel decides whether the max row is written, and
        ' Vx_Reel decides whether the som row is written.
        Dim Vadm As Single, Nplan As Short, T_Reel As Boolean, Nu_Reel As Boolean
        Dim st As String, xx As Short
        Dim TX_Reel As Boolean, Vx_Reel As Boolean
        ' Column indices: each one is zeroed just before its optional declaration, and every cell
        ' write tests it against zero, so a column that was not declared is skipped on every row.
        Dim i As Short, TabBou_Col1 As Short, TabBou_Col10 As Short, TabBou_Col11 As Short, TabBou_Col12 As Short, TabBou_Col13 As Short, TabBou_Col14 As Short, TabBou_Col15 As Short, TabBou_Col16 As Short, TabBou_Col17 As Short, TabBou_Col18 As Short, TabBou_Col19 As Short, TabBou_Col2 As Short, TabBou_Col20 As Short, TabBou_Col3 As Short, TabBou_Col4 As Short, TabBou_Col5 As Short, TabBou_Col6 As Short, TabBou_Col7 As Short, TabBou_Col8 As Short, TabBou_Col9 As Short
        ' Holds the bolt record currently being written, read from BouAme_Lst or BouAil_Lst.
        Dim t6 As t6_ResBou
        ' The sums and maxima below are set back to zero at the start of each table, so web and
        ' flange values never mix.
        Dim dA_VxMz_somme As Single
        Dim dA_VxMz_max As Single
        Dim dA_VxNx_somme As Single
        Dim dA_VxNx_max As Single
        Dim dA_VxNxMz_somme As Single
        Dim dA_VxNxMz_max As Single
        Dim dtmp As String
        Dim VxNxMz As Single
        Dim tx_max As Single
        Dim dA_VyMz_somme As Single
        Dim dA_VyMz_max As Single
        Dim dA_VyTy_somme As Single
        Dim dA_VyTy_max As Single
        Dim dA_VyTyMz_somme As Single
        Dim dA_VyTyMz_max As Single
        Dim VyTyMz As Single
        Dim tmp As String
        Dim VMax_max As Single
        ' Problem counters start at 0 and grow only while the problem column exists; they keep
        ' counting through both tables, so the final line gives totals for web and flange
        ' together.
        Dim iNbCollis As Short
        Dim iNbDistance As Short
        Dim iNbPince As Short
        Dim iNbTaux As Short

        ' ' * 6 Tableau recapitulatif * * * * * * * * * * * * * * *
        ' Attention : on ecrit le tableau si boulon d'ame et/ou
        '                             si boulon d'ailes ont bien été calculés
        ' exigence : le nbre de boulons ne doit pas etre nul

        '--------------------
        ' Faut-il calculer les cdgs : 
        ' subdivision des boulons en groupes & nbre groupes>=2
        b_grp_reel = ED06_tabbou_grp And (Eclisse.BouAme_NbGrp > 1 Or Eclisse.BouAil_NbGrp > 1)

        '--------------------
        ' Recherche des boulons dont le numero est max
        b_Nu_reel = ED06_tabbou_NuMax And Eclisse.MaxNb > 1

        'Recherche des problemes eventuels
        If ED06_tabbou_AME Then
            ' The Exit For test comes before the flag tests, so the loop stops on the bolt after
            ' the first problem. A ratio of exactly 1 is not a problem: tx = 1.0 leaves b_pb
            ' False, while 1.01 sets it.
            For xx = 1 To Eclisse.BouAme_Nb
                With Eclisse.BouAme_Lst(xx)
                    If b_pb Then Exit For
                    If .pb_colli Then b_pb = True
                    If .pb_dist Then b_pb = True
                    If .pb_pince Then b_pb = True
                    If .tx > 1 Then b_pb = True
                End With
            Next
        End If
        ' If a web bolt already set b_pb, this loop exits on its first bolt.
        If ED06_tabbou_AIL Then
            For xx = 1 To Eclisse.BouAil_Nb
                With Eclisse.BouAil_Lst(xx)
                    If b_pb Then Exit For
                    If .pb_colli Then b_pb = True
                    If .pb_dist Then b_pb = True
                    If .pb_pince Then b_pb = True
                    If .tx > 1 Then b_pb = True
                End With
            Next
        End If

        '---------------------------
        If Not uRTF Then Exit Sub

        ' Read from the web bolt calculation before either table; the flange table reloads both
        ' values from BouAil_cal when it starts.
        Nplan = Eclisse.BouAme_Cal.Nplan_cis
        Vadm = Eclisse.BouAme_Cal.Vadm  'Commun aux deux types de boulons

        ' * 1 Boulons d'ame  * * * * * * * * * * * * * * * * * * *
        If ED06_tabbou_AME Then

            st = "Boulons d'ame"

            'col 1 = numero
            RTFtab_Raz()
            ' Zeroed before the declaration call; the row code relies on zero meaning "no such
            ' column".
            TabBou_Col1 = 0
            RTFtab_inicol_num(TabBou_Col1, "Num", 1.2, "C")

            'col3 = nugrp(si groupes avec au moins 2 groupes)
            TabBou_Col3 = 0
            ' The group column is declared only when b_grp_reel is True, so TabBou_Col3 stays 0
            ' otherwise and no group cells are written.
            If b_grp_reel Then RTFtab_inicol_num(TabBou_Col3, "groupe", 1.5, "C")

            'col 4-5 X et Y
            TabBou_Col4 = 0
            TabBou_Col5 = 0
            ' X and Y are declared together, and their presence also triggers the cdg row after
            ' the bolt rows.
            If ED06_tabbou_xy Then
                RTFtab_inicol_DIM(TabBou_Col4, "X", 1.5)
                RTFtab_inicol_DIM(TabBou_Col5, "Y", 1.5)
            End If

            ' colonne 7 : d/cdg
            TabBou_Col7 = 0
            If ED06_tabbou_dCDG Then
                RTFtab_inicol_DIM(TabBou_Col7, "d-CDG", -1.5)
            End If

            'colonne 8 = problemes
            TabBou_Col8 = 0
            ' This needs both the option and at least one real problem, so a list with no problems
            ' gets no empty column.
            If (ED06_tabbou_pb And b_pb) Then RTFtab_inicol(TabBou_Col8, "problèmes", 2.5, "", "", 1, "C", 5)

            'colonne 10 = VMax
            TabBou_Col10 = 0
            ' Declaring Vmax raises T_Reel, so the max row later carries the largest Vmax.
            If ED06_tabbou_Tmax Then
                RTFtab_inicol_EFP(TabBou_Col10, "Vmax", -1.8)
                T_Reel = True
            End If
            'colonne 12 = Numax-Vmax
            TabBou_Col12 = 0
            If b_Nu_reel Then RTFtab_inicol_num(TabBou_Col12, "NuMax", 1.2, "C")

            'colonne 13 = VxNx
            TabBou_Col13 = 0
            ' Vx(Nx) raises only Vx_Reel: it gets a cell in the som row but none in the max row.
            If ED06_TabBou_VxNx Then
                RTFtab_inicol_EFP(TabBou_Col13, "Vx(Nx)", -1.8)
                Vx_Reel = True
            End If

            'colonne 14 = VxMz
            TabBou_Col14 = 0
            ' Vx(Mz) has both a sum and a max cell, so it raises both flags.
            If ED06_TabBou_VxMz Then
                RTFtab_inicol_EFP(TabBou_Col14, "Vx(Mz)", -1.8)
                Vx_Reel = True
                T_Reel = True
            End If

            'colonne 15 = VxNxMz
            TabBou_Col15 = 0
            ' The Vx column raises only Vx_Reel, but its max cell is still written whenever
            ' another column has raised T_Reel.
            If ED06_TabBou_Vx Then
                RTFtab_inicol_EFP(TabBou_Col15, "Vx", -1.8)
                Vx_Reel = True
            End If

            'colonne 18 = VyTy
            TabBou_Col18 = 0
            ' Vy(Ty) raises only the som-row flag; the max row has no Vy(Ty) cell.
            If ED06_TabBou_VyTy Then
                RTFtab_inicol_EFP(TabBou_Col18, "Vy(Ty)", -1.8)
                Vx_Reel = True
            End If

            'colonne 17 = VyMz
            TabBou_Col17 = 0
            If ED06_TabBou_VyMz Then
                RTFtab_inicol_EFP(TabBou_Col17, "Vy(Mz)", -1.8)
                Vx_Reel = True
                T_Reel = True
            End If

            'colonne 16 = VyTyMz
            TabBou_Col16 = 0
            If ED06_TabBou_Vy Then
                RTFtab_inicol_EFP(TabBou_Col16, "Vy", -1.8)
                Vx_Reel = True
                T_Reel = True
            End If

            'colonne 9 = tauxtr
            TabBou_Col9 = 0
            ' The Taux column raises T_Reel so the max row shows tx_max.
            If ED06_TabBou_TxTrv Then
                RTFtab_inicol_tx(TabBou_Col9, "Taux", 1.3, 5)
                T_Reel = True
            End If

            ' The title joins the label, Vadm formatted by Format_EFP, and the number of shear
            ' planes, for example "Boulons d'ame (Vadm=..., m=2)".
            RTFtab_Start(rtf, st & " (Vadm=" & Format_EFP(Vadm, False) & ", m=" & Nplan & ")")

            'Initialisation des sommes
            dA_VxMz_somme = 0
            dA_VxNx_somme = 0
            dA_VxNxMz_somme = 0
            dA_VyTy_somme = 0
            dA_VyMz_somme = 0
            dA_VyTyMz_somme = 0

            'initialisation des maximum aux extremités
            dA_VxMz_max = 0
            dA_VxNx_max = 0
            dA_VxNxMz_max = 0
            dA_VyTy_max = 0
            dA_VyMz_max = 0
            dA_VyTyMz_max = 0
            tx_max = 0
            VMax_max = 0

            'Ecriture des informations
            For i = 1 To Eclisse.BouAme_Nb

                t6 = Eclisse.BouAme_Lst(i)

                ' Called before each row is filled, summary rows included.
                RTFtab_init_Text()

                '---------------------------
                RTFtab_val(TabBou_Col1, i)
                If TabBou_Col3 > 0 Then RTFtab_val(TabBou_Col3, t6.nugrp)
                If TabBou_Col4 > 0 Then RTFtab_val(TabBou_Col4, t6.X)
                If TabBou_Col5 > 0 Then RTFtab_val(TabBou_Col5, t6.Y)
                If TabBou_Col8 <> 0 Then
                    ' The codes are C, D, P and T, in that fixed order.
                    dtmp = vbNullString
                    'si colonne toujours ok : on n'ecrit rien
                    If t6.pb_colli Then : dtmp = "C" : iNbCollis += 1S : End If
                    If t6.pb_dist Then : dtmp = dtmp & " D" : iNbDistance += 1S : End If
                    If t6.pb_pince Then : dtmp = dtmp & " P" : iNbPince += 1S : End If
                    If t6.tx > 1 Then : dtmp = dtmp & " T" : iNbTaux += 1S : End If
                    ' A bolt with no problem gets an empty cell.
                    RTFtab_text(TabBou_Col8) = VB.Trim(dtmp)
                End If

                If TabBou_Col7 <> 0 Then RTFtab_val(TabBou_Col7, t6.dCDG)
                If TabBou_Col10 <> 0 Then RTFtab_val(TabBou_Col10, t6.VMax, Vadm, False)
                ' Updated on every bolt even when the Vmax column is absent. It uses Maxi, not
                ' MaxiAbs, and starts from 0.
                VMax_max = Math2d.Maxi(VMax_max, t6.VMax)
                If TabBou_Col12 <> 0 Then RTFtab_val(TabBou_Col12, t6.Vmax_numax)
                If TabBou_Col13 <> 0 Then RTFtab_val(TabBou_Col13, t6.VxNx)
                If TabBou_Col14 <> 0 Then RTFtab_val(TabBou_Col14, t6.VxMz)
                ' Computed on every row because the sums and the max row need it even when the Vx
                ' column is not shown.
                VxNxMz = t6.VxNx + t6.VxMz
                If TabBou_Col15 <> 0 Then RTFtab_val(TabBou_Col15, VxNxMz)
                If TabBou_Col18 <> 0 Then RTFtab_val(TabBou_Col18, t6.VyTy)
                If TabBou_Col17 <> 0 Then RTFtab_val(TabBou_Col17, t6.VyMz)
                VyTyMz = t6.VyTy + t6.VyMz
                If TabBou_Col16 <> 0 Then RTFtab_val(TabBou_Col16, VyTyMz)

                'Calcul des sommes
                dA_VxNx_somme = dA_VxNx_somme + t6.VxNx
                ' Example: two bolts with VxNx 2 and 2 and VxMz 3 and -3 give VxNxMz 5 and -1, so
                ' the sums are 4, 0 and 4.
                dA_VxMz_somme = dA_VxMz_somme + t6.VxMz
                dA_VxNxMz_somme = dA_VxNxMz_somme + VxNxMz
                dA_VyTy_somme = dA_VyTy_somme + t6.VyTy
                dA_VyMz_somme = dA_VyMz_somme + t6.VyMz
                dA_VyTyMz_somme = dA_VyTyMz_somme + VyTyMz

                'calcul des max abs
                dA_VxMz_max = Math2d.MaxiAbs(dA_VxMz_max, t6.VxMz)
                ' dA_VxNx_max takes VxNxMz, and it is the value the max row shows under the Vx
                ' column. dA_VxNxMz_max and dA_VyTy_max are never updated here.
                dA_VxNx_max = Math2d.MaxiAbs(dA_VxNx_max, VxNxMz)
                dA_VyMz_max = Math2d.MaxiAbs(dA_VyMz_max, t6.VyMz)
                dA_VyTyMz_max = Math2d.MaxiAbs(dA_VyTyMz_max, VyTyMz)

                If TabBou_Col9 <> 0 Then RTFtab_val(TabBou_Col9, t6.tx, 1)

                ' maxi and Maxi name the same member, since Visual Basic names are not case
                ' sensitive.
                tx_max = Math2d.maxi(tx_max, t6.tx)

                ' Sends the filled row to the document; the next bolt starts again from
                ' RTFtab_init_Text.
                RTFtab_WriteLine(rtf)

            Next

            'cdg
            If TabBou_Col4 > 0 Or TabBou_Col5 > 0 Then
                ' The cdg row shows the bolt group centre from BouAme_Cal under the X and Y
                ' columns.
                RTFtab_init_Text()
                ' The row label goes into text slot 1 directly, not through TabBou_Col1.
                RTFtab_text(1) = "cdg"
                If TabBou_Col4 > 0 Then RTFtab_val(TabBou_Col4, Eclisse.BouAme_Cal.cdg_x)
                If TabBou_Col5 > 0 Then RTFtab_val(TabBou_Col5, Eclisse.BouAme_Cal.cdg_y)
                RTFtab_WriteLine(rtf)
            End If

            'somme
            If Vx_Reel Then
                ' The som row is written when any sum-bearing column was declared; cells of absent
                ' columns are skipped.
                RTFtab_init_Text()
                RTFtab_text(1) = "som"
                If TabBou_Col13 <> 0 Then RTFtab_val(TabBou_Col13, dA_VxNx_somme)
                If TabBou_Col14 <> 0 Then RTFtab_val(TabBou_Col14, dA_VxMz_somme)
                If TabBou_Col15 <> 0 Then RTFtab_val(TabBou_Col15, dA_VxNxMz_somme)
                If TabBou_Col18 <> 0 Then RTFtab_val(TabBou_Col18, dA_VyTy_somme)
                If TabBou_Col17 <> 0 Then RTFtab_val(TabBou_Col17, dA_VyMz_somme)
                If TabBou_Col16 <> 0 Then RTFtab_val(TabBou_Col16, dA_VyTyMz_somme)
                RTFtab_WriteLine(rtf)
            End If

            'max
            If T_Reel Then
                ' The max row is written when a column with a max cell was declared, or when Vmax
                ' or Taux are shown.
                RTFtab_init_Text()
                RTFtab_text(1) = "max"
                ' VMax_max is passed with Vadm and False, the same arguments as the bolt rows.
                If TabBou_Col10 <> 0 Then RTFtab_val(TabBou_Col10, VMax_max, Vadm, False)
                If TabBou_Col14 <> 0 Then RTFtab_val(TabBou_Col14, dA_VxMz_max)
                If TabBou_Col15 <> 0 Then RTFtab_val(TabBou_Col15, dA_VxNx_max)
                If TabBou_Col17 <> 0 Then RTFtab_val(TabBou_Col17, dA_VyMz_max)
                If TabBou_Col16 <> 0 Then RTFtab_val(TabBou_Col16, dA_VyTyMz_max)
                If TabBou_Col9 <> 0 Then RTFtab_val(TabBou_Col9, tx_max, 1)
                RTFtab_WriteLine(rtf)
            End If

            ' Closes the web table before the flange table resets the column set with RTFtab_Raz.
            RTFtab_end(rtf)

        End If   'de ED06_tabbou_AME

        ' * 1 Boulons d'ailes  * * * * * * * * * * * * * * * * * * *
        If Eclisse.BouAil_Nb > 0 And ED06_tabbou_AIL Then

            ' Unlike the web table, the flange table is written only when the list holds at least
            ' one bolt.
            Nplan = Eclisse.BouAil_cal.Nplan_cis
            Vadm = Eclisse.BouAil_cal.Vadm

            st = "Boulons d'ailes"

            'col 1 = numero
            RTFtab_Raz()
            TabBou_Col1 = 0
            RTFtab_inicol_num(TabBou_Col1, "Num", 1.2, "C")

            'col3 = nugrp(si groupes avec au moins 2 groupes)
            TabBou_Col3 = 0
            If b_grp_reel Then RTFtab_inicol_num(TabBou_Col3, "groupe", 1.5, "C")

            'col 4-5 X et Y
            TabBou_Col4 = 0
            TabBou_Col5 = 0
            If ED06_tabbou_xy Then
                RTFtab_inicol_DIM(TabBou_Col4, "X", 1.5)
                RTFtab_inicol_DIM(TabBou_Col5, "Y", 1.5)
            End If

            ' colonne 7 : d/cdg
            TabBou_Col7 = 0
            If ED06_tabbou_dCDG Then
                RTFtab_inicol_DIM(TabBou_Col7, "d-CDG", -1.5)
            End If

            'colonne 8 = problemes
            TabBou_Col8 = 0
            If ED06_tabbou_pb And b_pb Then RTFtab_inicol(TabBou_Col8, "problèmes", 2.5, "", "", 1, "C", 5)

            'colonne 10 = VMax
            TabBou_Col10 = 0
            ' T_Reel and Vx_Reel are not reset between the tables. Both tables test the same
            ' options, so the flags end up the same either way.
            If ED06_tabbou_Tmax Then
                RTFtab_inicol_EFP(TabBou_Col10, "Vmax", -1.8)
                T_Reel = True
            End If
            'colonne 12 = Numax-Vmax
            TabBou_Col12 = 0
            If b_Nu_reel Then RTFtab_inicol_num(TabBou_Col12, "NuMax", 1.2, "C")

            'colonne 13 = VxNx
            TabBou_Col13 = 0
            If ED06_TabBou_VxNx Then
                RTFtab_inicol_EFP(TabBou_Col13, "Vx(Nx)", -1.8)
                Vx_Reel = True
            End If

            'colonne 14 = VxMz
            TabBou_Col14 = 0
            If ED06_TabBou_VxMz Then
                RTFtab_inicol_EFP(TabBou_Col14, "Vx(Mz)", -1.8)
                Vx_Reel = True
                T_Reel = True
            End If

            'colonne 15 = VxNxMz
            TabBou_Col15 = 0
            If ED06_TabBou_Vx Then
                RTFtab_inicol_EFP(TabBou_Col15, "Vx", -1.8)
                Vx_Reel = True
            End If

            'colonne 18 = VyTy
            TabBou_Col18 = 0
            If ED06_TabBou_VyTy Then
                RTFtab_inicol_EFP(TabBou_Col18, "Vy(Ty)", -1.8)
                Vx_Reel = True
            End If

            'colonne 17 = VyMz
            TabBou_Col17 = 0
            If ED06_TabBou_VyMz Then
                RTFtab_inicol_EFP(TabBou_Col17, "Vy(Mz)", -1.8)
                Vx_Reel = True
                T_Reel = True
            End If

            'colonne 16 = VyTyMz
            TabBou_Col16 = 0
            If ED06_TabBou_Vy Then
                RTFtab_inicol_EFP(TabBou_Col16, "Vy", -1.8)
                Vx_Reel = True
                T_Reel = True
            End If

            'colonne 9 = tauxtr
            TabBou_Col9 = 0
            If ED06_TabBou_TxTrv Then
                RTFtab_inicol_tx(TabBou_Col9, "Taux", 1.3, 5)
                T_Reel = True
            End If

            ' The title uses the flange values of Vadm and Nplan loaded at the start of this
            ' section.
            RTFtab_Start(rtf, st & " (Vadm=" & Format_EFP(Vadm, False) & ", m=" & Nplan & ")")

            'Initialisation des sommes
            dA_VxMz_somme = 0
            dA_VxNx_somme = 0
            dA_VxNxMz_somme = 0
            dA_VyTy_somme = 0
            dA_VyMz_somme = 0
            dA_VyTyMz_somme = 0

            'initialisation des maximum aux extremités
            dA_VxMz_max = 0
            dA_VxNx_max = 0
            dA_VxNxMz_max = 0
            dA_VyTy_max = 0
            dA_VyMz_max = 0
            dA_VyTyMz_max = 0
            tx_max = 0
            VMax_max = 0

            ' Same row logic as the web table, reading BouAil_Lst.
            For i = 1 To Eclisse.BouAil_Nb

                t6 = Eclisse.BouAil_Lst(i)

                RTFtab_init_Text()

                '---------------------------
                RTFtab_val(TabBou_Col1, i)
                If TabBou_Col3 > 0 Then RTFtab_val(TabBou_Col3, t6.nugrp)
                If TabBou_Col4 > 0 Then RTFtab_val(TabBou_Col4, t6.X)
                If TabBou_Col5 > 0 Then RTFtab_val(TabBou_Col5, t6.Y)
                If TabBou_Col8 <> 0 Then
                    ' The counters continue from the web table's counts.
                    dtmp = vbNullString
                    'si colonne toujours ok : on n'ecrit rien
                    If t6.pb_colli Then : dtmp = "C" : iNbCollis += 1S : End If
                    If t6.pb_dist Then : dtmp = dtmp & " D" : iNbDistance += 1S : End If
                    If t6.pb_pince Then : dtmp = dtmp & " P" : iNbPince += 1S : End If
                    If t6.tx > 1 Then : dtmp = dtmp & " T" : iNbTaux += 1S : End If
                    RTFtab_text(TabBou_Col8) = VB.Trim(dtmp)
                End If

                If TabBou_Col7 <> 0 Then RTFtab_val(TabBou_Col7, t6.dCDG)
                If TabBou_Col10 <> 0 Then RTFtab_val(TabBou_Col10, t6.VMax, Vadm, False)
                ' Tracked for every flange bolt, from the 0 set at the start of this table.
                VMax_max = Math2d.Maxi(VMax_max, t6.VMax)
                If TabBou_Col12 <> 0 Then RTFtab_val(TabBou_Col12, t6.Vmax_numax)

                If TabBou_Col13 <> 0 Then RTFtab_val(TabBou_Col13, t6.VxNx)
                If TabBou_Col14 <> 0 Then RTFtab_val(TabBou_Col14, t6.VxMz)
                VxNxMz = t6.VxNx + t6.VxMz
                If TabBou_Col15 <> 0 Then RTFtab_val(TabBou_Col15, VxNxMz)
                If TabBou_Col18 <> 0 Then RTFtab_val(TabBou_Col18, t6.VyTy)
                If TabBou_Col17 <> 0 Then RTFtab_val(TabBou_Col17, t6.VyMz)
                VyTyMz = t6.VyTy + t6.VyMz
                If TabBou_Col16 <> 0 Then RTFtab_val(TabBou_Col16, VyTyMz)

                'Calcul des sommes
                dA_VxNx_somme = dA_VxNx_somme + t6.VxNx
                dA_VxMz_somme = dA_VxMz_somme + t6.VxMz
                dA_VxNxMz_somme = dA_VxNxMz_somme + VxNxMz
                dA_VyTy_somme = dA_VyTy_somme + t6.VyTy
                dA_VyMz_somme = dA_VyMz_somme + t6.VyMz
                dA_VyTyMz_somme = dA_VyTyMz_somme + VyTyMz

                'calcul des max abs
                dA_VxMz_max = Math2d.MaxiAbs(dA_VxMz_max, t6.VxMz)
                ' As in the web table, the Vx max cell takes its value from VxNxMz.
                dA_VxNx_max = Math2d.MaxiAbs(dA_VxNx_max, VxNxMz)
                dA_VyMz_max = Math2d.MaxiAbs(dA_VyMz_max, t6.VyMz)
                dA_VyTyMz_max = Math2d.MaxiAbs(dA_VyTyMz_max, VyTyMz)

                If TabBou_Col9 <> 0 Then RTFtab_val(TabBou_Col9, t6.tx, 1)

                'calcul du max
                tx_max = Math2d.maxi(tx_max, t6.tx)

                ' Writes the flange bolt row.
                RTFtab_WriteLine(rtf)

            Next

            'cdg
            If TabBou_Col4 > 0 Or TabBou_Col5 > 0 Then
                RTFtab_init_Text()
                RTFtab_text(1) = "cdg"
                ' The cdg values come from the flange calculation BouAil_cal.
                If TabBou_Col4 > 0 Then RTFtab_val(TabBou_Col4, Eclisse.BouAil_cal.cdg_x)
                If TabBou_Col5 > 0 Then RTFtab_val(TabBou_Col5, Eclisse.BouAil_cal.cdg_y)
                RTFtab_WriteLine(rtf)
            End If

            'somme
            If Vx_Reel Then
                RTFtab_init_Text()
                RTFtab_text(1) = "som"
                If TabBou_Col13 <> 0 Then RTFtab_val(TabBou_Col13, dA_VxNx_somme)
                If TabBou_Col14 <> 0 Then RTFtab_val(TabBou_Col14, dA_VxMz_somme)
                If TabBou_Col15 <> 0 Then RTFtab_val(TabBou_Col15, dA_VxNxMz_somme)
                If TabBou_Col18 <> 0 Then RTFtab_val(TabBou_Col18, dA_VyTy_somme)
                If TabBou_Col17 <> 0 Then RTFtab_val(TabBou_Col17, dA_VyMz_somme)
                If TabBou_Col16 <> 0 Then RTFtab_val(TabBou_Col16, dA_VyTyMz_somme)
                RTFtab_WriteLine(rtf)
            End If

            'max
            If T_Reel Then
                ' Same conditions for the max row as in the web table.
                RTFtab_init_Text()
                RTFtab_text(1) = "max"
                If TabBou_Col10 <> 0 Then RTFtab_val(TabBou_Col10, VMax_max, Vadm, False)
                If TabBou_Col14 <> 0 Then RTFtab_val(TabBou_Col14, dA_VxMz_max)
                If TabBou_Col15 <> 0 Then RTFtab_val(TabBou_Col15, dA_VxNx_max)
                If TabBou_Col17 <> 0 Then RTFtab_val(TabBou_Col17, dA_VyMz_max)
                If TabBou_Col16 <> 0 Then RTFtab_val(TabBou_Col16, dA_VyTyMz_max)
                If TabBou_Col9 <> 0 Then RTFtab_val(TabBou_Col9, tx_max, 1)
                RTFtab_WriteLine(rtf)
            End If

            ' Closes the flange table before the problem summary is printed.
            RTFtab_end(rtf)

        End If   'de ED06_tabbou_AIL

        '-------------------
        ' Ecriture des problemes d'espacement
        st = vbNullString
        ' Example: no collisions and two distance problems give " D=Distances (2)", and the Trim
        ' below turns it into "D=Distances (2)".
        If iNbCollis <> 0 Then st = "C=Collisions (" & iNbCollis & ")"
        If iNbDistance <> 0 Then st = st & " D=Distances (" & iNbDistance & ")"
        If iNbPince <> 0 Then st = st & " P=Pinces (" & iNbPince & ")"
        If iNbTaux <> 0 Then st = st & " T=Taux>1 (" & iNbTaux & ")"
        st = VB.Trim(st)
        ' Any non-empty string compares greater than "", so the line is printed only when at least
        ' one counter is non-zero, which needs the problem column to have been written.
        If st > "" Then
            ' The label and the codes are joined with no space after the colon.
            rtfPRINT(rtf, "Problèmes :" & st)
            rtfSTL(rtf, 1)
        End If

    End Sub


End Module
