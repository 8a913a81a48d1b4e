' Reads and writes the graphic display option files. OPTGRA_Load resolves a file name, reads the
' file line by line and hands each keyword line to a loader that sets the module's shared display
' state. OPTGRA_Save_Cmn writes that state back for one joint type in the same keyword format.
' DecompLineInput splits each loaded line into the shared xac, xad and xai token arrays, and the
' loaders here read them as positional fields, so they must run right after that split. Pen, font
' and DIV settings are global, while every other keyword goes to OPTGRA_Load_Cmn for the joint
' type taken from the file name's last two characters.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Partial Module BL_GRAPH

    ''' <summary>
    ''' When nutypAtt is left at 999, every section is loaded. A joint type number limits the BL
    ''' sections to that type and skips DIV and PEN lines, while PENTAB, FNTTAB and all other
    ''' keywords are read whatever its value.
    ''' </summary>
    Sub OPTGRA_Load(ByVal f As String, Optional ByRef nutypAtt As Short = 999)

        Dim reccount As Short
        Dim line_input As String
        Dim nuFic As Short
        Dim ModifZoom As Boolean

        ' A bare name (no drive colon or backslash) that isn't found as given is looked up in
        ' dSTANDARD. Failing that, it is prefixed with dprg even if absent there, so the check
        ' below reports the dprg path.
        If Not FichierExiste(f, False) And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
            If FichierExiste(dSTANDARD & f, False) Then
                f = dSTANDARD & f
            Else
                f = dprg & f
            End If
        End If

        ' A missing file gives message -19 with the resolved path, and no option is changed.
        If Not FichierExiste(f, False) Then affmsg(-19, f, "", "", "") : Exit Sub

        nuFic = FreeFile()
        FileOpen(nuFic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        While Not EOF(nuFic)

            line_input = LineInput(nuFic)
            ' Commas become dots before splitting so that Val, which only accepts a dot, reads
            ' decimal values whatever separator the file holds.
            remplace(line_input, ",", ".", -1)
            line_input = Trim(line_input)
            ' Lines starting with an apostrophe are comments, and blank lines are skipped too.
            If Not StrLeft(line_input, "'", False) And line_input > "" Then
                DecompLineInput(line_input, " ")

                ' A keyword ending in * marks its second token as a name whose blanks are stored
                ' as *. The stars are turned back into spaces, and the marker is dropped so the
                ' Select sees the plain keyword.
                If StrRight(xac(1), "*", False) Then
                    remplace(xac(2), "*", " ", -1)
                    xac(1) = Left(xac(1), Len(xac(1)) - 1)
                End If

                xac(1) = UCase(xac(1))


                reccount = Val(Mid(xac(1), 3))

                Select Case xac(1)
                    Case "DIV"
                        If nutypAtt = 999 Then OPTGRA_Load_LineDiv(ModifZoom)
                    Case "PEN"
                        If nutypAtt = 999 Then OPTGRA_Load_LinePen()
                    Case "BL7"
                        If nutypAtt = 7 Or nutypAtt = 999 Then BL07_OPTGRA_LoadLine()
                    Case "BL6"
                        If nutypAtt = 6 Or nutypAtt = 999 Then BL06_OPTGRA_LoadLine()
                    Case "BL5"
                        If nutypAtt = 5 Or nutypAtt = 999 Then BL5()
                    Case "BL1"
                        If nutypAtt = 1 Or nutypAtt = 999 Then bl1()
                    Case "PENTAB"
                        OPTGRA_Load_PENtab()
                    Case "FNTTAB"
                        OPTGRA_Load_FNTtab()
                    ' For a file named X.BLG07, Right(f, 2) is "07" and Val gives 7. A name whose
                    ' last two characters aren't digits gives 0.
                    Case Else
                        ' The common options of the joint type the file is for (.BLGnn, nn its
                        ' type), as the types' own loaders read them.
                        OPTGRA_Load_Cmn(Val(Right(f, 2)))
                End Select
            End If
        End While

        ' Set only after the whole file has been read, as the name of the current display options
        ' file.
        OptAff_FileName = f

        If MnuDer_FicAFF Then saveder(f)

        ' The redraw and zoom reset wait until every line is read, so a RECADRER line anywhere in
        ' the file takes effect with all other options already applied.
        If ModifZoom Then
            redess() : ZoomInit(False)
        End If
        FileClose(nuFic)
    End Sub


    ''' <summary>
    ''' Reads one DIV line, where xac(2) is the option name and the tokens from 3 on are its values;
    ''' unknown names are ignored. RECADRER is ByRef so OPTGRA_Load can redraw once after the whole
    ''' file.
    ''' </summary>
    Sub OPTGRA_Load_LineDiv(ByRef RECADRER As Boolean)


        Select Case xac(2)

            Case "RECADRER"
                RECADRER = True            ' utile quand on passe d'un fichier a une autre

            Case "FOND"
                ' Kept as an OLE color integer, the same value OPTGRA_Save_Cmn writes back under
                ' FOND.
                GraphBackColor = CInt(xad(3))
                MainForm.graph.BackColor = System.Drawing.ColorTranslator.FromOle(GraphBackColor)

            Case "RECADRER_AUTO"
                ' The file stores the positive sense (auto reframing on), so the flag is inverted
                ' here and again on save.
                NoZoomAuto = Not CBool(xai(3))

            Case "USE.WIN.FONT"
                UseWinFont = xai(3)

            Case "WIN.FONT"
                ' CByte raises an overflow error for a size outside 0 to 255.
                Nota_Font.size = CByte(xai(3))
                Nota_Font.bold = xai(4)
                Nota_Font.italic = xai(5)
                Nota_Font.Underline = xai(6)

            ' The name's blanks are saved as *. Because the star sits on the second token rather
            ' than the keyword, OPTGRA_Load does not undo it, so it is done here.
            Case "WIN.FONT.NAME", "WIN.FONT.NAME*"
                remplace(xac(3), "*", " ", -1)
                Nota_Font.Name = xac(3)

            Case "OPT.GRA.CAR"
                taille = CSng(xad(3))
                interl = CSng(xad(4))


        End Select
    End Sub


    Sub OPTGRA_Load_LinePen()

        ' Each category replaces one global pen with the color, width and style from tokens 3 to
        ' 5. An unknown category leaves all pens as they were.
        Select Case xac(2)
            Case "BAR"
                BarTrait = OPTGRA_GetPEN()
            Case "PLA"
                PlaTrait = OPTGRA_GetPEN()
            Case "TXT"
                TxtTrait = OPTGRA_GetPEN()
            Case "SEC"
                SecTrait = OPTGRA_GetPEN()
            Case "TPL_LIN"
                TPLlin = OPTGRA_GetPEN()
            Case "TPL_TXT"
                TPLtxt = OPTGRA_GetPEN()
            Case "RUIN"
                TraitRuin = OPTGRA_GetPEN()
        End Select
    End Sub

    Function OPTGRA_GetPEN() As t_trait
        OPTGRA_GetPEN.DrawColor = xad(3)
        OPTGRA_GetPEN.DrawWidth = xai(4)
        OPTGRA_GetPEN.DrawStyle = xai(5)
    End Function

    '*****************************

    Sub OPTGRA_Save_Cmn(ByRef nufic As Short, ByVal nutypAtt As e_JType, Optional ByRef Prefix As String = "")

        Dim I As Short
        Dim fshort As String
        Dim flong As String

        flong = ""
        fshort = ""

        ' All GEN lines come from this joint type's slot of OptAffAtt. Text fields go through
        ' Cv_FileName_NoBlanc, which fills fshort and flong, and both are written after the
        ' keyword.
        With OptAffAtt(nutypAtt)

            Cv_FileName_NoBlanc(.TitreDessin, flong, fshort)
            PrintLine(nufic, "GEN.TITRE.DESSIN " & fshort & " " & flong)

            PrintLine(nufic, "GEN.AXE          " & CShort(.Axe))

            PrintLine(nufic, "GEN.MODE.DESSIN  " & .ModeDessin)

            PrintLine(nufic, "GEN.NBERR        " & .Aff_NbErr)

            PrintLine(nufic, "GEN.NOTAS        " & CShort(.notas) & " " & ChgComma(.Notas_Interligne, "", "", "", "", "", ""))

            ' Only the first two values carry data here; the repeated constants fill the remaining
            ' parameters of the list writer.
            PrintLstSng(nufic, "GEN.AMORCES      ", .BarP_amorceINI, .BarS_amorceINI, -2147484.0F, -2147484.0F, -2147484.0F, -2147484.0F, -2147484.0F, -2147484.0F)

            PrintLine(nufic, "GEN.COTA         " & CShort(.AffCota) & " " & .LngCotaCourt & " " & .Cota_Csize)

            PrintLstSng(nufic, "GEN.MARGES       ", .MargeD_ini, .MargeG_ini, .MargeS_ini, .MargeI_ini, -2147484.0F, -2147484.0F, -2147484.0F, -2147484.0F)

            PrintLine(nufic, "GEN.VPLA.POS     " & CShort(.VPLA_Pos) & " " & ChgComma(.VPLA_Dis_ini, "", "", "", "", "", ""))
            PrintLine(nufic, "GEN.VPLA.BOU.COT " & CShort(.VPLA_bou_CotH) & " " & CShort(.VPLA_bou_cotV))
            PrintLine(nufic, "GEN.VPLA.PLA.COT " & CShort(.VPLA_pla_CotH) & " " & CShort(.VPLA_pla_CotV))

            PrintLine(nufic, "GEN.PERS.ROT     " & .Pers_RotV & " " & .Pers_RotH)
            PrintLstInt(nufic, "GEN.PERS.AXE     ", CShort(.Pers_PouAxe), CShort(.Pers_Epure), CShort(.Pers_TraitCoupe), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            PrintLine(nufic, "GEN.PERS.HTXT    " & .Pers_CSize)

            PrintLine(nufic, "GEN.ELEV.NOMPROF " & CShort(.Elev_NomSec_P) & " " & CShort(.Elev_NomSec_S))

            PrintLstInt(nufic, "GEN.ELEV.AXE     ", CShort(.Elev_Axe_P), CShort(.Elev_Epure), CShort(.Elev_TraitCoupe), CShort(.Elev_Axe_S), 32767, 32767, 32767, 32767, 32767, 32767, 32767)

            PrintLine(nufic, "GEN.ELEV.MSK_BAR " & CShort(.Elev_mskBAR_P) & " " & CShort(.Elev_mskBAR_S))
            PrintLine(nufic, "GEN.ELEV.MSK_PLA " & CShort(.Elev_mskPLA_P) & " " & CShort(.Elev_mskPLA_S))
            PrintLine(nufic, "GEN.ELEV.MSK_WLD " & CShort(.Elev_mskWLD_d) & " " & CShort(.Elev_mskWLD_g))

            PrintLine(nufic, "GEN.ELEV.MSK_TX  " & CShort(.Elev_MskTX_P) & " " & CShort(.Elev_MskTX_S))

            PrintLine(nufic, "GEN.ELEV.DIV     " & CShort(.Elev_nudiag))

            PrintLine(nufic, "GEN.ELEV.ECLATEE " & CShort(.Elev_Eclatée))
            PrintLine(nufic, "GEN.ELEV.ECLATEE.DIST1 " & ChgComma(.Elev_Eclatée_DistP, "", "", "", "", "", ""))
            PrintLine(nufic, "GEN.ELEV.ECLATEE.DIST2 " & ChgComma(.Elev_Eclatée_DistS, "", "", "", "", "", ""))

            PrintLine(nufic, "GEN.WELDS        " & CShort(.Gen_Wld))

            PrintLine(nufic, "GEN.ELEV.WELDS   " & CShort(.Elev_WldP) & " " & CShort(.Elev_WldS))

            PrintLine(nufic, "GEN.PLAT.WELDS   " & CShort(.Plat_WldP) & " " & CShort(.Plat_WldS))

            Cv_FileName_NoBlanc(.Elev_Bou1TXT, flong, fshort)
            PrintLine(nufic, "GEN.ELEVD.BOUTXT " & fshort & " " & flong)

            Cv_FileName_NoBlanc(.Elev_Bou2TXT, flong, fshort)
            PrintLine(nufic, "GEN.ELEVG.BOUTXT " & fshort & " " & flong)

            Cv_FileName_NoBlanc(.Plat_Bou1TXT, flong, fshort)
            PrintLine(nufic, "GEN.PLAT.BOU1TXT " & fshort & " " & flong)

            Cv_FileName_NoBlanc(.Plat_Bou2TXT, flong, fshort)
            PrintLine(nufic, "GEN.PLAT.BOU2TXT " & fshort & " " & flong)

            Cv_FileName_NoBlanc(.Plat_WLD2TXT, flong, fshort)
            ' A keyword ending in * tells OPTGRA_Load to turn the stars in the next token back
            ' into blanks.
            PrintLine(nufic, "GEN.PLAT.WELD_S.TEXT* " & fshort & " " & flong)

            Cv_FileName_NoBlanc(.Plat_WLD1TXT, flong, fshort)
            PrintLine(nufic, "GEN.PLAT.WELD_P.TEXT " & fshort & " " & flong)

            Cv_FileName_NoBlanc(.Elev_WLD2TXT, flong, fshort)

            PrintLine(nufic, "GEN.ELEV.WELD_S.TEXT* " & fshort & " " & flong)

            Cv_FileName_NoBlanc(.Elev_WLD1TXT, flong, fshort)
            PrintLine(nufic, "GEN.ELEV.WELD_P.TEXT " & fshort & " " & flong)

            Cv_FileName_NoBlanc(.Pers_WLD2TXT, flong, fshort)
            PrintLine(nufic, "GEN.PERS.WELD_S.TEXT* " & fshort & " " & flong)

            Cv_FileName_NoBlanc(.Pers_WLD1TXT, flong, fshort)
            PrintLine(nufic, "GEN.PERS.WELD_P.TEXT " & fshort & " " & flong)

            PrintLine(nufic, "GEN.DXF " & ChgComma(.DXF_Scale, .DXF_CSize, "", "", "", "", ""))


        End With


        ' Both templates of this type are first copied into the current template globals.
        ' OPTGRA_TPL_SaveName gets no template or type argument and writes from those globals.
        For I = 0 To 1
            Aff_Tpl(I) = BL_Tpl(nutypAtt, I)
            TPL_FileName(I) = BL_TPL_FileName(nutypAtt, I)
        Next
        OPTGRA_TPL_SaveName(nufic, "", Prefix, "")



        ' Pens, fonts and DIV settings are global, so every joint type's file receives the same
        ' values.
        PrintLine(nufic, "")
        PrintLine(nufic, "REM Options d'affichage des traits")
        PrintLine(nufic, "")
        OPTGRA_save_oldPEN(nufic, "BAR", BarTrait)
        OPTGRA_save_oldPEN(nufic, "PLA", PlaTrait)
        OPTGRA_save_oldPEN(nufic, "TXT", TxtTrait)
        OPTGRA_save_oldPEN(nufic, "SEC", SecTrait)
        OPTGRA_save_oldPEN(nufic, "TPL_LIN", TPLlin)
        OPTGRA_save_oldPEN(nufic, "TPL_TXT", TPLtxt)
        OPTGRA_save_oldPEN(nufic, "RUIN", TraitRuin)
        OPTGRA_saveFNTTAB(nufic)
        OPTGRA_savePENTAB(nufic)

        ' The leading blanks are harmless because OPTGRA_Load trims each line before splitting it.
        Dim n As String = "  DIV "
        PrintLine(nufic, n & "RECADRER_AUTO  " & CShort(Not NoZoomAuto))
        PrintLine(nufic, n & "USE.WIN.FONT   " & CShort(UseWinFont))

        With Nota_Font
            PrintLine(nufic, n & "WIN.FONT       " & .size & " " & CShort(.bold) & " " & CShort(.italic) & " " & CShort(.Underline))
            ' Written with the * keyword and stars for blanks, matching the WIN.FONT.NAME* case in
            ' OPTGRA_Load_LineDiv.
            PrintLine(nufic, n & "WIN.FONT.NAME* " & Replace(.Name, " ", "*", 1, -1, CompareMethod.Binary))
        End With

        PrintLine(nufic, n & "OPT.GRA.CAR    " & taille & " " & GRAPH.interl)
        PrintLine(nufic, n & "FOND           " & GraphBackColor)

        ' RECADRER is optional. When present, loading the file triggers a redraw and a zoom reset.
        If inclure_RECADRER Then
            PrintLine(nufic, n & "RECADRER")
        End If
    End Sub

End Module
