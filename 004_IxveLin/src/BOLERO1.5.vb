' Report and setup helpers built around two output paths chosen by uRTF: an RTF table builder and
' numbered text messages. The table path always runs in the same order: RTFtab_Raz clears the
' layout, the column set-up calls define it, RTFtab_Start opens the table, then each row is filled
' and written with RTFtab_WriteLine. The message path fills the shared s() and v() buffers and
' then calls Pusin or PusinV with a message number, so the buffers must be set before that call.
' The file also decides note loading from a file's extension, reads default file names from
' configuration, and builds labels for load cases and combinations.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports RTFENGINECOMLib

Partial Module BOLERO1
    '=======================================================================================

    Sub BL_EdDon_Lieu(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim ncol1 As Integer
        Dim t1 As Boolean
        Dim t2 As Boolean
        Dim t3 As Boolean
        Dim t4 As Boolean

        Dim i As Short
        Dim nuc As Integer
        Dim nu1z As Short
        Dim nu1t As Short
        Dim nu1ti As Short

        ' The first pass only decides which optional columns are needed. A coordinate counts as
        ' present when it is neither 0 nor the sentinel -2147484.0F. A name or title counts when
        ' it is non-blank after trimming.
        ncol1 = 1

        For i = ncol1 To nbAtt
            nuc = i
            If (Not ATT_info(nuc).noe_X = 0 And Not ATT_info(nuc).noe_X = -2147484.0F) Or (Not ATT_info(nuc).noe_Y = 0 And Not ATT_info(nuc).noe_Y = -2147484.0F) Then t2 = True
            If Not ATT_info(nuc).noe_Z = 0 And Not ATT_info(nuc).noe_Z = -2147484.0F Then t3 = True
            If Trim(ATT_info(nuc).noe_nom) > "" Then t1 = True
            If Trim(ATT_info(nuc).noe_titre) > "" Then t4 = True
        Next i

        rtfPtitre(rtf, 309, "", False, False, False, False, False, False)

        ' Backslashes in the path are turned into forward slashes before it is printed.
        If ficlia > "" Then rtfPusinS(rtf, 19, Replace(ficlia, "\", "/", 1, -1, CompareMethod.Binary), "", "", "")

        ' When no node has a coordinate, name or title, only the heading and file line are
        ' written.
        If t2 Or t1 Or t3 Or t4 Then
            If uRTF Then
                RTFtab_Raz()
                RTFtab_inicol_num(1, "Noeud", 1.5, "C")
                RTFtab_inicol_DIS(2, "x", 0, 8)
                RTFtab_inicol_DIS(3, "y", 0, 8)
                ' nu1z, nu1t and nu1ti start at zero, and the row loop below writes those cells
                ' only when they have become positive. So z, name and title columns appear only
                ' when the first pass found such data.
                If t3 Then RTFtab_inicol_DIS(nu1z, "z", 0, 8)
                If t1 Then RTFtab_inicol(nu1t, "Nom", 3, "", "", 1, "G", 5)
                If t4 Then RTFtab_inicol(nu1ti, "#-848#", 8, "", "", 1, "G", 5)
                RTFtab_Start(rtf, "", True, True, Ed_Unit <> 0, 0)
                For i = 1 To nbAtt
                    nuc = i
                    RTFtab_init_Text()
                    RTFtab_val(1, ATT_info(nuc).noe_num, 0, False, e_ZeroMode.formated)
                    ' A sentinel coordinate leaves the RTF cell blank, while the text path below
                    ' prints it as 0.
                    If ATT_info(nuc).noe_X <> -2147484.0F Then RTFtab_val(2, ATT_info(nuc).noe_X, 0, False, e_ZeroMode.formated)
                    If ATT_info(nuc).noe_Y <> -2147484.0F Then RTFtab_val(3, ATT_info(nuc).noe_Y, 0, False, e_ZeroMode.formated)
                    If nu1z > 0 And ATT_info(nuc).noe_Z <> -2147484.0F Then RTFtab_val(nu1z, ATT_info(nuc).noe_Z, 0, False, e_ZeroMode.formated)
                    If nu1t > 0 Then RTFtab_val(nu1t, CSng(ATT_info(nuc).noe_nom), 0, False, e_ZeroMode.formated)
                    If nu1ti > 0 Then RTFtab_text(nu1ti) = ATT_info(nuc).noe_titre
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                Next i
                RTFtab_end(rtf, False)
            Else
                For i = 1 To nbAtt
                    nuc = i
                    ' Text mode writes one message per node: PusinV prints the node number, then
                    ' v(1..3) carry x, y and z for message 17.
                    PusinV(158, ATT_info(nuc).noe_num, 0, 0, 0)
                    If ATT_info(nuc).noe_X <> -2147484.0F Then v(1) = ATT_info(nuc).noe_X Else v(1) = 0
                    If ATT_info(nuc).noe_Y <> -2147484.0F Then v(2) = ATT_info(nuc).noe_Y Else v(2) = 0
                    If ATT_info(nuc).noe_Z <> -2147484.0F Then v(3) = ATT_info(nuc).noe_Z Else v(3) = 0
                    Pusin(17, True)
                Next i
            End If
        End If
    End Sub

    Function test_diag_meme_cote(ByRef p_ang As Single, ByRef n_diag As Short, ByRef d_ang() As Single) As Boolean
        Dim i_diag As Short       'indice de diagoanle
        Dim ang As Single         'angle local
        Dim d_r As Single         'différence en radian
        Dim cote_loc As Boolean   'cote de la diagonale traitée (vrai ou faux)
        Dim cote_r As Boolean     'cote de référence

        ' Tests whether every diagonal lies on the same side of p_ang. Angles above 180 are folded
        ' to negative, and the side is the sign of (p_ang - ang) Mod 180, whose sign follows VB's
        ' Mod on the dividend. Example: p_ang 90 with angles 30 and 200 gives differences 60 and
        ' 250 (200 becomes -160). Mod 180 gives 60 and 70, both positive, so the result is True. A
        ' difference of exactly 0 or 180 counts as the negative side. With n_diag 0 the loop is
        ' skipped and the result is True.
        For i_diag = 1 To n_diag
            ang = d_ang(i_diag)
            If ang > 180 Then ang = ang - 360
            d_r = p_ang - ang
            cote_loc = d_r Mod 180 > 0
            If i_diag = 1 Then
                cote_r = cote_loc
            ElseIf cote_r <> cote_loc Then
                Return False
            End If
        Next i_diag
        Return True
    End Function
    Sub BL_CmbMat_Init(ByRef cmb As System.Windows.Forms.ComboBox, ByVal numat As Short, Optional ByRef NomDefaut As String = "")
        ' Material 0 falls back to the steel list with nuMatAcier. A steel material fills the
        ' steel list at its own number, and any other material is matched by its name.
        If numat = 0 Then
            CmbMat_InitTyp(cmb, nuMatAcier, e_MaterialType.steel, NomDefaut, 0, "", 0)
        Else
            If Materiau(numat).typ = e_MaterialType.steel Then
                CmbMat_InitTyp(cmb, numat, e_MaterialType.steel, NomDefaut, 0, "", 0)
            Else
                CmbMat_Init(cmb, NomMateriau(numat), False)
            End If
        End If
    End Sub
    Sub ImprPla(ByRef nom As String, ByRef sec As t_section, Optional ByRef lng As Single = 0, Optional ByRef ini As Boolean = False, Optional ByVal numat As Short = 0, Optional ByRef NoPtitre As Boolean = False)
        ' With ini the section heading (unless NoPtitre) and column header image are printed once
        ' before the first line.
        If ini Then
            If Not NoPtitre Then ptitre(320, False, True)
            Pimag(321, True)
        End If

        s(1) = MsgNum(nom, False)
        s(2) = LibelléSection(sec, False, 1, 1000, False, -1)
        ' A plate uses the same output fields as a section, with its length in v(3) and zeros in
        ' v(4..7).
        v(3) = lng : v(4) = 0 : v(5) = 0 : v(6) = 0 : v(7) = 0

        If numat > 0 Then s(8) = NomMateriau(numat) Else s(8) = ""
        Pusin(328, True)
    End Sub

    Sub ImprSec(ByRef nom As String, ByRef sec As t_section, ByRef ini As Boolean, Optional ByRef doubl As Boolean = False, Optional ByVal numat As Short = 0, Optional ByRef NoPtitre As Boolean = False, Optional ByVal cv As Single = 1)
        If ini Then
            If Not NoPtitre Then ptitre(320, False, True)
            Pimag(321, True)
        End If

        s(1) = MsgNum(nom, False)
        s(2) = LibelléSection(sec, False, 1, 1000, False, -1)
        ' doubl prefixes the section label with "2". Dimensions are multiplied by cv, for example
        ' h 200 with cv 0.1 prints 20.
        If doubl Then s(2) = "2" & s(2)
        v(3) = sec.pro.h * cv : v(4) = sec.pro.tw * cv : v(5) = sec.pro.b * cv : v(6) = sec.pro.tf * cv : v(7) = sec.pro.r * cv
        If numat > 0 Then s(8) = NomMateriau(numat) Else s(8) = ""
        Pusin(322, True)
    End Sub

    Sub Load_DefaultFile_Names(ByRef nom As String, ByRef UseDefaultFile() As Short, ByRef DefaultFileName() As String)
        Dim i, iM As Short

        ' DefaultFileName is filled with UseDefaultFile's upper bound, so it needs at least as
        ' many elements. The config line is split on spaces into xai, whose values start at index
        ' 1, so entry i takes xai(i + 1).
        iM = UBound(UseDefaultFile)
        DecompLineInput(GCfgStr(nom, "Use_DefaultFile", "", False), " ")
        For i = 0 To iM : UseDefaultFile(i) = xai(i + 1) : Next i
        For i = 0 To iM : DefaultFileName(i) = GCfgStr(nom, "DefaultFile_Name_" & i, "", False) : Next i
    End Sub

    Sub ini_rtftab_eff(ByRef header As String, ByRef rtf As GrRtfDocumentEngine, Optional ByRef Titre1 As String = "Fx", Optional ByRef Titre2 As String = "Fy", Optional ByRef Titre3 As String = "Mz", Optional ByVal line_before As Boolean = True)
        RTFtab_Raz()
        RTFtab_inicol(1, "#-484#", 6, "", "", 1, "G", 5)
        RTFtab_inicol(2, "#-555#", 2, "", "", 1, "G", 5)
        ' Each effort column number is left at 0 when its title is empty, so row writers can test
        ' it before writing.
        NuColEff1 = 0 : If Titre1 > "" Then ini_rtftab_eff_col(Titre1, NuColEff1)
        NuColEff2 = 0 : If Titre2 > "" Then ini_rtftab_eff_col(Titre2, NuColEff2)
        NuColEff3 = 0 : If Titre3 > "" Then ini_rtftab_eff_col(Titre3, NuColEff3)
        NuColNat = 0 : RTFtab_inicol(NuColNat, "#-774#", 3, "", "", 1, "G", 5)
        RTFtab_Start(rtf, header, line_before, True, Ed_Unit <> 0, 0)
    End Sub

    Sub ini_rtftab_effmax(ByRef header As String, ByRef rtf As GrRtfDocumentEngine _
                        , Optional ByRef Titre1 As String = "Fx", Optional ByRef Titre2 As String = "Ty", Optional ByRef Titre3 As String = "Mz" _
                        , Optional ByRef ColPos As Boolean = True, Optional ByRef Titre0 As String = "", Optional ByRef Col1Width As Single = 1.5)
        RTFtab_Raz()
        ' The position column is optional; the Max column is always added. Each effort column gets
        ' 0 for an empty title, and the Combinaison column is always added.
        NuColPos = 0 : If ColPos Then RTFtab_inicol(NuColPos, Titre0, Col1Width, "", "", 1, "G", 5)
        NuColMax = 0 : RTFtab_inicol(NuColMax, "Max", 2.5, "", "", 1, "G", 5)
        ini_rtftab_eff_col(Titre1, NuColEff1)
        ini_rtftab_eff_col(Titre2, NuColEff2)
        ini_rtftab_eff_col(Titre3, NuColEff3)
        NuColCmb = 0 : RTFtab_inicol(NuColCmb, "Combinaison", 7.5, "", "", 1, "G", 5)
        RTFtab_Start(rtf, header, False, True, Ed_Unit <> 0, 0)
    End Sub

    Private Sub ini_rtftab_eff_col(ByVal titre As String, ByRef nucol As Short)
        Dim t As String
        Dim i As Short

        ' nucol is reset first so that an empty title leaves 0 for the caller.
        nucol = 0
        If titre > "" Then
            ' A "{" splits the title from a type suffix: "N{dim" shows "N" as a DIM column. The
            ' suffix is compared whole after upper-casing, so any other text, including one ending
            ' with "}", gives a plain column.
            i = InStr(titre, "{")
            If i > 0 Then
                t = UCase(Mid(titre, i + 1))
                titre = Left(titre, i - 1)
                Select Case t
                    Case "DIM"
                        RTFtab_inicol_DIM(nucol, titre, 2)
                    Case Else
                        RTFtab_inicol(nucol, titre, 2, "", "", 1, "G", 5)
                End Select
            Else
                ' Without a suffix, a title starting with "M" becomes a moment column and any
                ' other title a force column.
                If StrLeft(titre, "M", False) Then
                    RTFtab_inicol_MOM(nucol, titre, 2)
                Else
                    RTFtab_inicol_EFP(nucol, titre, 2)
                End If
            End If
        End If
    End Sub

    Sub initab_Lieu(ByRef rtf As GrRtfDocumentEngine)
        ' initab_Lieu and tablieu must run under the same uRTF value. In RTF mode they open a
        ' three-column table and add one row per call; in text mode they print header 310 and fill
        ' message 311.
        If uRTF Then
            RTFtab_Raz()
            RTFtab_inicol(1, "Eléments", 2, "", "", 1, "G", 5)
            RTFtab_inicol_num(2, "Barres", 2.5, "C")
            RTFtab_inicol_num(3, "Groupes", 2.5, "C")
            RTFtab_Start(rtf, "", False, True, Ed_Unit <> 0, 0)
        Else
            rtfPimag(rtf, 310, True, 0, 0, 0)
        End If
    End Sub
    Sub tablieu(ByRef rtf As GrRtfDocumentEngine, ByRef nom As String, ByRef nubar As Short, ByRef nugrp As Short)
        If uRTF Then
            RTFtab_text(1) = nom
            RTFtab_val(2, nubar, 0, False, e_ZeroMode.formated)
            RTFtab_val(3, nugrp, 0, False, e_ZeroMode.formated)
            RTFtab_WriteLine(rtf, False, False, False, 0, False)
        Else
            s(1) = nom
            v(2) = nubar
            v(3) = nugrp
            Pusin(311, True)
        End If
    End Sub

    Sub NoteRTF_Editer(ByRef f As String, ByRef rtf As GrRtfDocumentEngine)
        Dim a(30) As String
        Dim ext As String

        ' The extension is compared with rac followed by the note number. An extension that
        ' matches none of the cases loads nothing.
        ext = ExtractExtFile(f, False)

        If ext = rac & "N02" Then
            BL02_NoteLoad(f)

        ElseIf ext = rac & "N03" Then
            BL03_NoteLoad(f)

        ElseIf ext = rac & "N04" Then
            BL04_NoteLoad(f)

        ElseIf ext = rac & "N06" Then
            BL06_NoteLoad(f)

        ElseIf ext = rac & "N07" Then
            BL07_NoteLoad(f)

        ElseIf ext = rac & "N09" Then
            BL09_NoteLoad(f)

        ElseIf ext = rac & "N10" Then
            BL10_NoteLoad(f)

        End If

    End Sub

    Sub NoteTXT_Editer(ByRef f As String, Optional ByRef periph As Short = 0, Optional ByRef NoClose As Boolean = False)
        Dim a(30) As String
        Dim ext As String

        ' The text variant handles notes N02, N03, N06, N07, N09 and N10.
        ext = ExtractExtFile(f, False)

        If ext = rac & "N02" Then
            BL02_NoteLoad(f)

        ElseIf ext = rac & "N03" Then
            BL03_NoteLoad(f)

        ElseIf ext = rac & "N06" Then
            BL06_NoteLoad(f)

        ElseIf ext = rac & "N07" Then
            BL07_NoteLoad(f)

        ElseIf ext = rac & "N09" Then
            BL09_NoteLoad(f)

        ElseIf ext = rac & "N10" Then
            BL10_NoteLoad(f)

        End If

    End Sub

    Function Test_CmbAuto_Ed_TXT() As Boolean
        Dim i As Short

        ' Returns True as soon as any of the 80 case types is not ELU; otherwise the function ends
        ' with the default False.
        For i = 1 To 80
            If nat(i) <> e_CaseType.ELU Then Return True
        Next i
    End Function

    Function Lib_Rep_FileX(ByRef nufile As Short) As String
        Dim t As String

        t = ""
        Return t
    End Function
    Function Lib_Rep_FileY(ByRef nufile As Short) As String
        Dim t As String

        t = ""
        Return t
    End Function

    Sub test_SurSavMLF_AutoSavUTI()
    End Sub

    Function nbreappui() As Short
    End Function

    Sub Assistant_ValDef_Bar()
    End Sub

    Sub BoutonPerso_InitDefaut()
    End Sub

    Sub mleffort()
    End Sub

    Sub mllectu()
    End Sub

    Sub calculML(Optional ByRef CalOptim As Boolean = False, Optional ByVal ReCal_OnSecChg As Boolean = False, Optional ByRef NoRedess As Boolean = False)
    End Sub

    Sub listokc(ByRef i As Short, ByRef Selec() As Short)
    End Sub

    Function CasMax_Libellé(ByVal nucmb As t_NewNuCmb) As String
        Dim t As String
        Dim n As Short
        Dim [lib] As String

        t = ""
        ' base below -1000 is combination n = -base - 1000, so -1003 gives 3. From -1000 to -1 it
        ' is load case -base, labelled "cas 2:G perm" when case 2 has those names, or just "cas
        ' 2". A positive base returns detail(0), and 0 returns "".
        Select Case nucmb.base
            Case Is < -1000
                n = -nucmb.base - 1000
                t = CBU_libellé(n, False)
            Case Is < 0
                n = -nucmb.base
                [lib] = Trim(ncas(n) & " " & tcas(n))
                If [lib] > "" Then [lib] = ":" & [lib]
                Return "cas " & n & [lib]
            Case Is > 0
                Return nucmb.detail(0)
        End Select
        Return t

    End Function

End Module
