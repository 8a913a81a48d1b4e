' Writes a joint's material takeoff (sections, gussets and bolts) into a saved joint file or into
' an edition, opens a joint save file and writes its general block, and saves and reloads a joint
' type's edition options in the configuration. The edition routines read the shared Métré_ counts
' and arrays and write either an RTF table when uRTF is set or fixed-format text lines to Nued.
' ATT_Save_Deb opens the output file and returns its handle in nusav. ATT_Métré_LstSec_SaveBLF
' writes to such an open handle. AttOptED_Wcfg and AttOptED_Gcfg use the same per-type section and
' keys, so one reads back what the other stored.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Module BOLERO1


    Public Sub ATT_Métré_LstSec_SaveBLF(ByRef nusav As Short)

        Dim i As Short, nom2 As String, nom3 As String, pr As String

        PrintLine(nusav, "")
        ' The count covers sections and gussets together, so 3 sections and 2 gussets give
        ' "'LSTSEC_N 5" followed by lines numbered 1 to 5.
        PrintLine(nusav, "'LSTSEC_N " & Métré_nSec + Métré_nGou)
        For i = 1 To Métré_nSec
            With Métré_Sec(i)
                ' A material number of zero or less falls back to S235, so every line still names
                ' a material.
                nom2 = NomMateriau(IIf(.numat > 0, .numat, S235.nu))
                ' "_" stands in for a missing coating, so each line keeps the same number of
                ' space-separated fields.
                nom3 = IIf(.nurev > 0, rev(.nurev).nom, "_")
                ' Spaces are removed from the section label so that it reads as one field on the
                ' space-separated line.
                pr = Replace(LibelléSection(.sec, False, 1, 1000, False, -1), " ", "", 1, -1, CompareMethod.Binary)
                PrintLine(nusav, "'LSTSEC_" & i & " " & ChgComma(pr & " " & nom2 & " " & nom3 & " " & .lng & " " & .Nb, "", "", "", "", "", ""))
            End With
        Next i
        For i = 1 To Métré_nGou
            pr = Métré_GouNom(Métré_Gou(i))
            With Métré_Gou(i)
                nom2 = NomMateriau(IIf(.numat > 0, .numat, S235.nu))
                nom3 = IIf(.nurev > 0, rev(.nurev).nom, "_")
                ' Gussets are numbered after the sections: with 3 sections the first gusset is
                ' LSTSEC_4. The length field is written as 0 and the count comes from .n, which
                ' keeps five fields per line.
                PrintLine(nusav, "'LSTSEC_" & Métré_nSec + i & " " & ChgComma(pr & " " & nom2 & " " & nom3 & " " & 0 & " " & .n, "", "", "", "", "", ""))
            End With
        Next i
        PrintLine(nusav, "")
    End Sub

    Public Sub ATT_Métré_LstBou_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)

        Dim i As Short

        rtfPtitre(rtf, "#-837# - #-613#", "", False, False, False, False, False, False)
        If uRTF Then
            RTFtab_Raz()
            RTFtab_inicol(1, "#-555#", 6, "", "", 1, "G", 5) 'Désignation 5->gauche
            RTFtab_inicol_num(2, "#-653#", 2, "C")    'Nb
            RTFtab_inicol_num(3, "#-733#", 2, "C")    'Diamètre
            RTFtab_inicol_coef(4, "#-615#", 2)    'Classe
            RTFtab_inicol_DIM(5, "#-670#", 3)    'Longueur
            RTFtab_Start(rtf, "", False, True, Ed_Unit <> 0, 0)
            For i = 1 To Métré_nBou
                With Métré_Bou(i)
                    RTFtab_text(1) = .lib_Renamed
                    RTFtab_val(2, .Nb, 0, False, e_ZeroMode.formated)
                    RTFtab_val(3, .dia, 0, False, e_ZeroMode.formated)
                    RTFtab_text(4) = ChgComma(.cls, "", "", "", "", "", "")
                    ' The stored length is divided by 1000 for display, so 1500 is shown as 1.5.
                    RTFtab_val(5, .lng / 1000, 0, False, e_ZeroMode.formated)
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                End With
            Next i
            RTFtab_end(rtf, False)
        Else
            PrintLine(Nued, "Nom        ;Nombre;diamètre;qualité;épaisseurs")
            ' The ";"-separated fields line up with the header above. The backslash block is a
            ' fixed-width text field filled from s(1), and the numeric fields take v(2) to v(5),
            ' which are set before each Pusin call.
            Dim fmt As String = "\         \;    #0;     ##0; ##0.0#;###0"
            For i = 1 To Métré_nBou
                With Métré_Bou(i)
                    s(1) = .lib_Renamed
                    v(2) = .Nb
                    v(3) = .dia
                    v(4) = .cls
                    v(5) = .lng / 1000
                    Pusin(fmt, True)
                End With
            Next i
        End If
    End Sub
    Public Sub ATT_Métré_LstSec_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim i As Short, j As Short, colQua As Short, k As Short, sec1 As String, sec2 As String
        Const Qualite As Short = 5
        rtfPtitre(rtf, "#-837# - #-852#", "", False, False, False, False, False, False) 'LISTE DES SECTIONS
        If uRTF Then
            RTFtab_Raz()
            RTFtab_inicol(1, "#-555#", 6, "", "", 1, "G", 5) 'Désignation 5->gauche
            RTFtab_inicol_num(2, "#-653#", 2, "C")    'Nb
            RTFtab_inicol(colQua, "#-549#", 2, "", "", 1, "G", Qualite) 'Qualité
            If Métré_nSec > 0 Then RTFtab_inicol_DIM(j, "#-655#", 3)    'longueurs
            If Métré_nGou > 0 Then RTFtab_inicol_SEC(k, "#-655#", 3)    'pieces planes
            RTFtab_Start(rtf, "", False, True, Ed_Unit <> 0, 0)
            ' Section rows come first, then gusset rows, all in the same table. Gusset rows show a
            ' surface where section rows show a length.
            For i = 1 To Métré_nSec
                With Métré_Sec(i)
                    sec1 = NomMateriau(IIf(.numat > 0, .numat, S235.nu))
                    sec2 = Replace(LibelléSection(.sec, False, 1, 1000, False, -1), " ", "", 1, -1, CompareMethod.Binary)
                    RTFtab_init_Text()
                    RTFtab_text(1) = sec2
                    RTFtab_val(2, .Nb, 0, False, e_ZeroMode.formated)
                    RTFtab_text(colQua) = sec1

                    ' The RTF table writes the stored length unchanged. The text edition below
                    ' multiplies it by 1000.
                    RTFtab_val(j, .lng, 0, False, e_ZeroMode.formated)
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                End With
            Next i
            For i = 1 To Métré_nGou
                sec2 = Métré_GouNom(Métré_Gou(i))
                With Métré_Gou(i)
                    sec1 = NomMateriau(IIf(.numat > 0, .numat, S235.nu))
                    RTFtab_init_Text()
                    RTFtab_text(1) = sec2
                    RTFtab_val(2, .n, 0, False, e_ZeroMode.formated)
                    RTFtab_text(colQua) = sec1
                    RTFtab_val(k, .surf, 0, False, e_ZeroMode.formated)
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                End With
            Next i
            RTFtab_end(rtf, False)
        Else
            ' Each list gets its own header and format only when it has entries, so an empty list
            ' prints nothing.
            If Métré_nSec > 0 Then
                PrintLine(Nued, "Noms Sections ;Nombres;Matériaux;Longueurs")
                Dim fmt As String = "\             \;    ##0;\       \;    ###0"
                For i = 1 To Métré_nSec
                    With Métré_Sec(i)
                        s(1) = Replace(LibelléSection(.sec, False, 1, 1000, False, -1), " ", "", 1, -1, CompareMethod.Binary)
                        v(2) = .Nb
                        s(3) = NomMateriau(IIf(.numat > 0, .numat, S235.nu))
                        ' Lengths are multiplied by 1000 in the text edition, so 2.4 prints as
                        ' 2400.
                        v(4) = .lng * 1000
                        Pusin(fmt, True)
                    End With
                Next i
            End If
            If Métré_nGou > 0 Then
                PrintLine(Nued, "Noms Goussets  ;Nombres;Matériaux;surfaces")
                Dim fmt As String = "\             \;    ##0;\       \;####0.00"
                For i = 1 To Métré_nGou
                    s(1) = Métré_GouNom(Métré_Gou(i))
                    With Métré_Gou(i)
                        s(3) = NomMateriau(IIf(.numat > 0, .numat, S235.nu))
                        v(2) = .n
                        ' Surfaces are multiplied by 1,000,000, so 0.25 prints as 250000.00 under
                        ' the "####0.00" field.
                        v(4) = .surf * 1000000.0
                        Pusin(fmt, True)
                    End With
                Next i
            End If
        End If
    End Sub


    Public Sub ATT_Save_Deb(ByRef fx As String, ByRef attTYP As e_JType, ByRef blf As Boolean, ByRef nusav As Short, ByRef inSTD As Boolean, Optional ByRef NoBlkGen As Boolean = False)
        ' The file counts as a BLF file when its name ends with ".BLF" plus the two-digit joint
        ' type, e.g. type 3 gives ".BLF03".
        blf = StrRight(fx, ".BLF" & VB6.Format(attTYP, "00"), False)
        If attTYP = e_JType.enc Then
            ' For the enc type, names ending in ".BL1" or a plain ".BLF" are accepted as well.
            blf = blf Or StrRight(fx, ".BL1", False) Or StrRight(fx, ".BLF", False)
        End If
        ' inSTD reports whether the path starts with the standard folder dSTANDARD.
        inSTD = StrLeft(fx, dSTANDARD, False)
        affmsg(-16, fx, "", "", "")
        ' The handle stays open after return. The caller writes the rest of the file through nusav
        ' and is responsible for closing it.
        nusav = FreeFile()
        FileOpen(nusav, fx, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        WriteHeader(nusav, "")
        PrintLine(nusav, Trim(TitreAttache))
        ' With NoBlkGen the file holds only the header and title, and the GEN block is left out.
        If NoBlkGen Then Exit Sub
        PrintLine(nusav, "GEN")
        sauv__hasp(nusav)

        PrintLine(nusav, "  ORIGINE    " & Prog & " " & vers & "." & Revi)
        ' The info, page, load and verification lines are written only for BLF files. Other files
        ' get just the origin line in GEN.
        If blf Then
            ATT_Save_INFO(nusav)
            sauv__rep_page(nusav)
            Sauv__gen_cha(nusav)
            PrintLine(nusav, "  AUTO_VERIF " & CShort(OptAffAtt(attTYP).AutoVerif))
            ' The study and structure titles are written only when they are not empty.
            If Etude > "" Then PrintLine(nusav, "  TITRE_ETUDE " & Etude)
            If TitreStructure > "" Then '13.02b59 04/11/03
                PrintLine(nusav, "  TITRE_STRUC " & TitreStructure)
            End If
        End If

    End Sub
    Sub AttOptED_Wcfg(ByRef attTYP As e_JType)
        ' Options are stored per joint type in a section such as "ML_ATT07" for type 7.
        Dim t0 As String = "ML_ATT" & VB6.Format(attTYP, "00")
        With AttOptED(attTYP)
            WCfgLstInt(t0, "ED.GEN", .Gen, .PrnScr, 0, 0, 0, 0, 0, 0, 0)
            WCfgLstBln(t0, "ED.BAR_SEC", .BarSec, .BarSecMat, False, False, False, False, False, False, False, False, False)
            wcfgInt(t0, "ED.LIEU", .lieu)
            wcfgInt(t0, "ED.CHA_GEN", .CHAgen)
            wcfgInt(t0, "ED.CHA_EFF1", .CHAeff1)
            wcfgInt(t0, "ED.CHA_EFF2", .CHAeff2)
            WCfgLstBln(t0, "ED.CHA_GEN.COL", .CHAgen_num, .CHAgen_nom, .CHAgen_typ, .CHAgen_lib, False, False, False, False, False, False, False)
            WCfgLstBln(t0, "ED.CHA_EFF.COL", .CHAeff_numCHA, .CHAeff_nomCHA, .CHAeff_typCHA, .CHAeff_libCHA, False, False, False, False, False, False, False)
            WCfgLstBln(t0, "ED.MTR", .MétréBOU, .MétréSEC, False, False, False, False, False, False, False, False, False)
            wcfgInt(t0, "ED.LST_ERR", .lsterr)
            wcfgInt(t0, "ED.CMB_PERSO", .CmbPerso)
            wcfgInt(t0, "ED.CMB_AUTO", .CmbAuto)
            wcfgInt(t0, "ED.EFF_MAX", .EffMax)
            ' This key goes to the common "ML_ATT" section from module-level fields, so its
            ' columns are shared by every joint type rather than kept per type.
            WCfgLstBln("ML_ATT", "ED.EFF_MAX.COL", EffMax_nuMAX, EffMax_NomMax, EffMax_LibCmb, EffMax_nuATT, False, False, False, False, False, False, False)

            WCfgLstBln(t0, "ED.PIECES", .Pieces, .PiecesDON2, .PiecesRES2, False, False, False, False, False, False, False, False)
        End With
    End Sub
    Sub AttOptED_Gcfg(ByRef attTYP As e_JType)
        ' The section name is built the same way as in AttOptED_Wcfg, so the keys written there
        ' are found here.
        Dim t0 As String = "ML_ATT" & VB6.Format(attTYP, "00")
        With AttOptED(attTYP)
            GCfgLstBln(t0, "ED.MTR", "", .MétréBOU, .MétréSEC, False, False, False, False, False)
            ' The last argument is the value used when the key is absent: -1 for most options, 0
            ' for CMB_AUTO.
            .lsterr = GCfgInt(t0, "ED.LST_ERR", -1)
            .CmbPerso = GCfgInt(t0, "ED.CMB_PERSO", -1)
            .CmbAuto = GCfgInt(t0, "ED.CMB_AUTO", 0)
            .EffMax = GCfgInt(t0, "ED.EFF_MAX", -1)
            .CHAeff1 = GCfgInt(t0, "ED.CHA_EFF1", -1)
            .CHAeff2 = GCfgInt(t0, "ED.CHA_EFF2", -1)
            .CHAgen = GCfgInt(t0, "ED.CHA_GEN", -1)
            ' List defaults are given as space-separated strings read into the fields in order, so
            ' "-1 1" sets the default for .Gen and .PrnScr.
            GCfgLstInt(t0, "ED.GEN", "-1 " & 1, .Gen, .PrnScr, 0, 0, 0, 0, 0, 0, 0, 0)
            .lieu = GCfgInt(t0, "ED.LIEU", -1)
            GCfgLstBln(t0, "ED.CHA_EFF.COL", "-1", .CHAeff_numCHA, .CHAeff_nomCHA, .CHAeff_typCHA, .CHAeff_libCHA, False, False, False)
            GCfgLstBln(t0, "ED.BAR_SEC", "-1 -1", .BarSec, .BarSecMat, False, False, False, False, False)
            GCfgLstBln(t0, "ED.CHA_GEN.COL", "-1 -1 -1 -1", .CHAgen_num, .CHAgen_nom, .CHAgen_typ, .CHAgen_lib, False, False, False)
            GCfgLstBln(t0, "ED.PIECES", "-1 -1 -1", .Pieces, .PiecesDON2, .PiecesRES2, False, False, False, False)
        End With
    End Sub
End Module
