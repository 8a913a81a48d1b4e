' Saves the settings of this joint type's editor to a plain-text "note" file, reads them back, and
' sets up the columns of an RTF dimension table. Each note line is a keyword followed by
' space-separated numbers. BL07_NoteSave writes the ED07_ and A07_edPA settings in this form, and
' BL07_NoteLoad reads them back into the same module-level variables by matching each keyword.
' Booleans are written with CInt, which gives -1 for True and 0 for False, and are reloaded as
' "value <> 0", so any nonzero number restores True.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports RTFENGINECOMLib
Partial Module BL07_Module_EncPouPou


    '================================================================================

    '=======================================================================================
    Private Sub Ini_tabRTF(ByRef colE As Int16, ByRef colH As Int16, ByRef colB As Int16, ByRef colFY As Int16, ByRef colXsup As Int16, ByRef colXaxe As Int16, ByRef colXinf As Int16, ByRef rtf As GrRtfDocumentEngine, ByRef w As String)

        RTFtab_Raz()

        RTFtab_inicol_num(1, "Num", 1.2, "C")
        RTFtab_inicol_DIM(colE, "ep", 2)
        RTFtab_inicol_DIM(colH, "h", 2)
        RTFtab_inicol_DIM(colB, "b", 2)
        RTFtab_inicol_PRS(colFY, "fy", 0)
        RTFtab_inicol_DIM(colXsup, "X sup", 2)
        RTFtab_inicol_DIM(colXaxe, "X axe", 2)
        RTFtab_inicol_DIM(colXinf, "X inf", 2)

        RTFtab_Start(rtf, w, False, True, Ed_Unit <> 0, 0)

    End Sub

    ''' <summary>
    ''' Reads file f line by line until end of file and splits each trimmed line into at most NL07
    ''' words. Each word is converted with Val, so a non-numeric word reads as 0. The first word
    ''' picks which settings the following numbers fill, so the order of lines in the file does not
    ''' matter.
    ''' </summary>
    Sub BL07_NoteLoad(ByRef f As String)
        Const NL07 As Int16 = 30

        Dim i, nl, nw As Int16
        Dim w As String
        Dim w1 As String
        Dim Tbl(NL07) As String
        Dim TblR(NL07) As Single
        Dim variable As String
        Dim value As Single

        nl = FreeFile()
        FileOpen(nl, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Do Until EOF(nl) '<===== boucle
            'lecture d'une ligne
            w = LineInput(nl)
            w = Trim(w)
            'on lit le 1° mot
            i = InStr(w, " ")
            If i Then
                w1 = Trim(Mid(w, i))
            Else
                w1 = ""
            End If
            DecompString(w, " ", NL07, Tbl, nw, False)

            ' TblR is not cleared between lines, so positions above nw keep numbers from an
            ' earlier line; a keyword line must carry every field its Case reads.
            For i = 1 To nw
                TblR(i) = Val(Tbl(i))
            Next i
            ' Tbl(1) holds the keyword, so the first number sits in position 2: for the line "WLD
            ' 1", TblR(2) = 1 and ED07_WLD becomes True.
            value = TblR(2) '1° valeur numerique

            variable = Tbl(1)


            Select Case variable
                Case "D.MINMAX" : ED07_DistMinMax = value <> 0
                ' GRP_BOU, SEC_PLD and SEC_PLG store the number itself, and TAB_PA stores its
                ' first number, rather than turning them into flags.
                Case "GRP_BOU" : ED07_grpbou = value
                Case "WLD" : ED07_WLD = value <> 0
                Case "PIV" : ED07_Pivots = value <> 0
                Case "RES.RECAP" : ED07_ResRecap = value <> 0
                Case "VBOU" : ED07_vbou = value <> 0

                Case "TABBOU1" : ED07_tabbou1 = value <> 0
                Case "TABBOU1.COL"
                    ED07_tabbou1_XL = value <> 0
                    ED07_tabbou1_grp = TblR(3) <> 0
                    ED07_tabbou1_nuPA = TblR(4) <> 0
                    ED07_tabbou1_XPlaSUP = TblR(5) <> 0
                    ED07_tabbou1_XPlaINF = TblR(6) <> 0
                    ED07_tabbou1_XPivSUP = TblR(7) <> 0
                    ED07_tabbou1_XPivINF = TblR(8) <> 0


                Case "TABBOU1.NOTA" : ED07_TabBou1_Notas = value <> 0

                Case "TABBOU2" : ED07_tabbou2 = value <> 0
                Case "TABBOU2.COL0"
                    ED07_tabbou2_DINF_nubou = value <> 0
                    ED07_tabbou2_DINF_nugrp = TblR(3) <> 0
                Case "TABBOU2.COL"
                    ED07_tabbou2_DINF_type = value <> 0
                    ED07_tabbou2_DINF_XPiv = TblR(3) <> 0
                    ED07_tabbou2_DINF_N1ini = TblR(4) <> 0
                    ED07_tabbou2_DINF_N1F0 = TblR(5) <> 0
                    ED07_tabbou2_DINF_N1F1 = TblR(6) <> 0
                    ED07_tabbou2_DINF_N1F2 = TblR(7) <> 0
                Case "TABBOU2.NOTA" : ED07_TabBou2_Notas = value <> 0

                Case "TABBOU3" : ED07_tabbou3 = value <> 0
                Case "TABBOU3.COL0"
                    ED07_tabbou3_DSUP_nubou = value <> 0
                    ED07_tabbou3_DSUP_nugrp = TblR(3) <> 0
                Case "TABBOU3.COL"
                    ED07_tabbou3_DSUP_type = value <> 0
                    ED07_tabbou3_DSUP_xPiv = TblR(3) <> 0
                    ED07_tabbou3_DSUP_N1ini = TblR(4) <> 0
                    ED07_tabbou3_DSUP_N1F0 = TblR(5) <> 0
                    ED07_tabbou3_DSUP_N1F1 = TblR(6) <> 0
                    ED07_tabbou3_DSUP_N1F2 = TblR(7) <> 0
                Case "TABBOU3.NOTA" : ED07_TabBou3_Notas = value <> 0


                Case "TAB_PA" : ED07_tabPA = value : ED07_PA_colXpivINF = TblR(3) <> 0 : ED07_PA_colXpivSUP = TblR(4) <> 0
                Case "TAB_PA.PLANS" : A07_edPA.PlanJ = value <> 0 : A07_edPA.PlanD = TblR(3) <> 0 : A07_edPA.PlanG = TblR(4) <> 0
                ' Position 6 is skipped because the save writes the word "soud" there (Val gives
                ' 0), so bou and Epure come from positions 7 and 8.
                Case "TAB_PA.POINTS" : A07_edPA.Aile = value <> 0 : A07_edPA.AxeAile = TblR(3) <> 0 : A07_edPA.AxePou = TblR(4) <> 0 : A07_edPA.pla = TblR(5) <> 0 : A07_edPA.bou = TblR(7) <> 0 : A07_edPA.Epure = TblR(8) <> 0

                Case "TAB_PA.COL1" : A07_edPA.nu = value <> 0 : A07_edPA.xg = TblR(3) <> 0 : A07_edPA.yg = TblR(4) <> 0 : A07_edPA.xl = TblR(5) <> 0 : A07_edPA.nuAILE = TblR(6) <> 0
                Case "TAB_PA.COL2" : A07_edPA.dimAILE = value <> 0 : A07_edPA.Used = TblR(3) <> 0

                Case "SEC_PLD" : ED07_SecPlaD = value
                Case "SEC_PLG" : ED07_SecPlag = value

                ' A keyword not matched above goes to the common loader if it starts with EDCMN_,
                ' or to the attribute-option loader for e_JType.Enc_PouPou if it starts with ED.;
                ' both receive the whole split line, and any other keyword is dropped.
                Case Else
                    'C'est peut être une note pour d'autres editeurs
                    ' --commun-----------
                    If wStrLeft(Tbl(1), "EDCMN_") Then
                        Note_Load_CMN(Tbl, TblR)
                        ' --latyp------------
                    ElseIf wStrLeft(Tbl(1), "ED.") Then
                        Note_Load_ATTOPT(Tbl, TblR, e_JType.Enc_PouPou)
                    End If
            End Select

        Loop
        'Fermeture des fichiers
        FileClose(nl)

    End Sub
    ''' <summary>
    ''' Overwrites file f with one line per setting group, in the keyword-and-number format that
    ''' BL07_NoteLoad reads. It then appends the attribute options through
    ''' BOLERO1.AttOptED_SaveNote, plus the page setup when EdSavMisePage is set, all on the same
    ''' file number before closing it.
    ''' </summary>
    Sub BL07_NoteSave(ByRef f As String)

        Dim nl As Int16
        nl = FreeFile()
        FileOpen(nl, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)


        '(5)****teste Signification pleine lg du pivot dans les pièces pliées
        PrintLine(nl, "D.MINMAX " & (CInt(ED07_DistMinMax)))
        ' Written as a plain number without CInt, matching the way the loader stores GRP_BOU.
        PrintLine(nl, "GRP_BOU " & (ED07_grpbou))
        PrintLine(nl, "WLD     " & (CInt(ED07_WLD)))
        PrintLine(nl, "PIV     " & (CInt(ED07_Pivots)))
        PrintLine(nl, "RES.RECAP " & (CInt(ED07_ResRecap)))
        PrintLine(nl, "VBOU      " & (CInt(ED07_vbou)))

        '(5)**** Tableau comportant toutes les infos pour chaque bouton 
        PrintLine(nl, "TABBOU1 " & (CInt(ED07_tabbou1)))
        ' The order of the values must match the TblR positions the loader reads for TABBOU1.COL:
        ' XL in position 2 through XPivINF in position 8.
        PrintLine(nl, "TABBOU1.COL " & CInt(ED07_tabbou1_XL) & " " & CInt(ED07_tabbou1_grp) & " " & CInt(ED07_tabbou1_nuPA) & " " & CInt(ED07_tabbou1_XPlaSUP) & " " & CInt(ED07_tabbou1_XPlaINF) & " " & CInt(ED07_tabbou1_XPivSUP) & " " & CInt(ED07_tabbou1_XPivINF))
        PrintLine(nl, "TABBOU2.NOTA " & (CInt(ED07_TabBou2_Notas)))
        PrintLine(nl, "TABBOU2 " & (CInt(ED07_tabbou2)))
        ' The comma passes the values as a second PrintLine argument, so they start at the next
        ' print zone rather than after one space; the loader expects them at positions 2 and 3.
        PrintLine(nl, "TABBOU2.COL0 ", (CInt(ED07_tabbou2_DINF_nubou)) & " " & (CInt(ED07_tabbou2_DINF_nugrp)))
        PrintLine(nl, "TABBOU2.COL  ", (CInt(ED07_tabbou2_DINF_type)) & " " & (CInt(ED07_tabbou2_DINF_XPiv)) & " " & (CInt(ED07_tabbou2_DINF_N1ini)) & " " & (CInt(ED07_tabbou2_DINF_N1F0)) & " " & (CInt(ED07_tabbou2_DINF_N1F1)) & " " & (CInt(ED07_tabbou2_DINF_N1F2)))
        PrintLine(nl, "TABBOU1.NOTA " & (CInt(ED07_TabBou1_Notas)))

        PrintLine(nl, "TABBOU3 " & (CInt(ED07_tabbou3)))
        PrintLine(nl, "TABBOU3.COL0 ", (CInt(ED07_tabbou3_DSUP_nubou)) & " " & (CInt(ED07_tabbou3_DSUP_nugrp)))
        PrintLine(nl, "TABBOU3.COL ", (CInt(ED07_tabbou3_DSUP_type)) & " " & (CInt(ED07_tabbou3_DSUP_xPiv)) & " " & (CInt(ED07_tabbou3_DSUP_N1ini)) & " " & (CInt(ED07_tabbou3_DSUP_N1F0)) & " " & (CInt(ED07_tabbou3_DSUP_N1F1)) & " " & (CInt(ED07_tabbou3_DSUP_N1F2)))
        PrintLine(nl, "TABBOU3.NOTA " & (CInt(ED07_TabBou3_Notas)))

        PrintLine(nl, "TAB_PA " & (ED07_tabPA) & " " & CInt(ED07_PA_colXpivINF) & " " & CInt(ED07_PA_colXpivSUP))
        PrintLine(nl, "TAB_PA.PLANS  " & CInt(A07_edPA.PlanJ) & " " & CInt(A07_edPA.PlanD) & " " & CInt(A07_edPA.PlanG))
        ' The literal word "soud" takes position 6, which is why the loader reads bou and Epure
        ' from positions 7 and 8.
        PrintLine(nl, "TAB_PA.POINTS " & CInt(A07_edPA.Aile) & " " & CInt(A07_edPA.AxeAile) & " " & CInt(A07_edPA.AxePou) & " " & CInt(A07_edPA.pla) & " soud " & CInt(A07_edPA.bou) & " " & CInt(A07_edPA.Epure))

        PrintLine(nl, "TAB_PA.COL1 " & CInt(A07_edPA.nu) & " " & CInt(A07_edPA.xg) & " " & CInt(A07_edPA.yg) & " " & CInt(A07_edPA.xl) & " " & CInt(A07_edPA.nuAILE))
        PrintLine(nl, "TAB_PA.COL2 " & CInt(A07_edPA.dimAILE) & " " & CInt(A07_edPA.Used))


        PrintLine(nl, "SEC_PLD " & (ED07_SecPlaD))
        PrintLine(nl, "SEC_PLG " & (ED07_SecPlag))

        '--------------------------------------------------
        BOLERO1.AttOptED_SaveNote(nl, e_JType.Enc_PouPou)

        ' The page setup is written last, after the attribute options, and only when EdSavMisePage
        ' is set.
        If EdSavMisePage Then SaveMisePage(nl)
        FileClose(nl)
    End Sub

End Module
