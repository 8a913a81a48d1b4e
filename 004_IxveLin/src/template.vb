' Reads a line-based template file into fixed per-index tables of shapes, text blocks, external
' text files and graphics zones, then draws them on screen or printer. TPL_Load keeps running
' state while it parses: pen, current corners, coordinate bounds, size, angle, alignment, font and
' display flags. Each element declared afterwards copies that state. TPL_draw renders the tables
' for index nutpl in this order: shapes, texts, files, then the zone. It filters every element
' through TPL_test_aff and expands %codes% with TPL_ReplaceCode. Index 0 pairs with the "DON"
' settings and index 1 with "RES". TPL_Load must fill an index before TPL_draw can show anything
' for it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.PowerPacks
Imports ML_Cmd.CMD
Imports ML_COMMUN.COMMUN
Imports ML_GRAPH.GRAPH
Imports ML_CST.CONSTANTE
Imports ML_BL_GRAPH.BL_GRAPH
Imports System.Runtime.InteropServices
Imports ML_CMN_ML_jv.CMN_ML_jv
Module template

    ''' <summary>
    ''' One line or rectangle: typ_shap 0 draws a line from (x0,y0) to (x1,y1), and 1 draws a
    ''' rectangle. A non-empty SysPen takes the place of trait when drawing.
    ''' </summary>
    Public Structure t_TPL_shap
        Dim typ_shap As Byte
        Dim x0 As Byte
        Dim y0 As Byte
        Dim x1 As Byte
        Dim y1 As Byte
        Dim aff_don As Boolean
        Dim aff_res As Boolean
        Dim aff_si As String
        Dim SysPen As String
        Dim trait As t_trait
    End Structure

    ''' <summary>
    ''' One block whose lines are read from the file Name at draw time. The loader sets type to 2
    ''' for TAB_ keywords, to 1 when the name ends in BMP, and to 0 otherwise.
    ''' </summary>
    Public Structure t_TPL_file
        Dim type As Byte
        Dim Name As String
        Dim alignment As Byte
        Dim X As Byte
        Dim Y As Byte
        Dim aff_don As Boolean
        Dim aff_res As Boolean
        Dim aff_si As String
        Dim Csize As Single
        Dim SysPen As String
        Dim trait As t_trait
        Dim font As t_Font
        Dim interl As Single
    End Structure

    ' utilisation possible des PEN définis au niveau syst (COMMUN.PenSystem) , le nom est défini dans le t_TPL_shap et dans le t_TPL_file
    Public Structure t_TPL_GZon
        Dim x0 As Byte
        Dim y0 As Byte
        Dim x1 As Byte
        Dim y1 As Byte
        Dim aff_don As Boolean
        Dim aff_res As Boolean
        Dim aff_si As String
    End Structure


    ''' <summary>
    ''' Coordinate frame passed to Gscale, so every stored Byte coordinate is read on a 0..100 scale
    ''' on both axes.
    ''' </summary>
    Const X_MAX As Short = 100
    Const X_MIN As Short = 0
    Const Y_MAX As Short = 100
    Const Y_MIN As Short = 0

    ''' <summary>
    ''' Arrays run from 0 to these limits, and elements use indices 1 to the limit. Text blocks are
    ''' also capped by MAX_TPL_shap.
    ''' </summary>
    Const MAX_TPL_shap As Short = 40
    Const MAX_TPL_file As Short = 10
    Const MAX_TPL_gzon As Short = 10

    ''' <summary>
    ''' Display choice per index: 0, 1 or 2, cycled by imgTPL_S3 and TPL_Form_KeyDown_CtrlK.
    ''' Ini_nuTpl treats the value 3 in index 1 as a request to use index 0.
    ''' </summary>
    Public Aff_Tpl(1) As Short
    Public TPL_FileName(1) As String
    Public n_TPL_text(1) As Byte
    Public n_TPL_shap(1) As Byte
    ''' <summary>
    ''' First subscript is the template index (0 or 1), second is the element number, from 1 to
    ''' n_TPL_shap of that index.
    ''' </summary>
    Public TPL_shap(1, MAX_TPL_shap) As t_TPL_shap
    Public n_TPL_file(1) As Byte
    Public TPL_file(1, MAX_TPL_file) As t_TPL_file
    Public n_TPL_Gzon(1) As Byte
    Public TPL_Gzon(1, MAX_TPL_gzon) As t_TPL_GZon
    ''' <summary>
    ''' Template index that TPL_draw, the toggles and the tooltip work on; set by Ini_nuTpl.
    ''' </summary>
    Public nutpl As Short

    ''' <summary>
    ''' Extra text-size factor, applied only when drawing to the printer; TPL_draw resets a
    ''' non-positive value to 1.
    ''' </summary>
    Public CoefCsizePRN As Single

    ''' <summary>
    ''' Line spacing used when an element's own interline is zero or negative.
    ''' </summary>
    Public Default_interline As Short

    ''' <summary>
    ''' Resolves TPL_FileName(mode), where "*" means no template. A bare name is looked up in
    ''' dSTANDARD, then in dprg, and if still missing the same search is retried with é, è and ê
    ''' replaced by e. Returns True after reading the file and False with a message if it is
    ''' missing. An empty name leaves the tables empty and the function ends with its default False.
    ''' </summary>
    Public Function TPL_Load(ByRef mode As Short) As Boolean
        Dim multi As Boolean
        Dim n1str As Short, n2str As Short, i As Short, tlig2 As Single
        Dim geocorrect As Boolean, XYcorrect As Boolean, TpCorrect As Boolean, syncorrect As Boolean


        Dim fichier As String, Titre As String, longmax As Short, fic2 As String, tlig As String, current_fichier As String
        Dim font As t_Font, typadd As Short
        Dim nomw As String = ""
        Dim test1st_text As Boolean, nutxt, shapnlast, filnlast, gzonnlast As Byte
        Dim j As Short, k As Short, shapname As String, shapvar As String, shvaluestr As String
        Dim txt1, txt2, valpara As String, fortmpl As Boolean = False
        Dim predef_text As String = "", suffix_text As String = ""
        Dim Pen As t_trait, sys_Pen As String = "", shapvar_found As Boolean
        Dim x0a, y0a, x1a, y1a As Byte, hauta, hautb, canga, cangb As Byte, Csize_txt As Single, cadreauto As Boolean
        ' Parameters @1 to @20 defined by CONST/VAR lines. Each value is substituted only into
        ' lines read after its definition.
        Dim valpara_ok(20) As Boolean, valpara_str(20) As Single
        Dim xac(10) As String, interl As Single

        ' Counts are cleared first, so a missing file leaves this index empty rather than showing
        ' the previous template.
        n_TPL_text(mode) = 0
        n_TPL_shap(mode) = 0
        n_TPL_file(mode) = 0
        n_TPL_Gzon(mode) = 0

        fichier = TPL_FileName(mode)
        If fichier = "*" Then fichier = ""

        If fichier <> "" Then
            ' Only a name with no backslash and no colon is treated as relative and searched in
            ' the two folders.
            If InStr(fichier, "\") = 0 And InStr(fichier, ":") = 0 Then
                If FichierExiste(dSTANDARD & fichier, False) Then
                    fichier = dSTANDARD & fichier
                ElseIf FichierExiste(dprg & fichier, False) Then
                    fichier = dprg & fichier
                End If
            End If
            If Not FichierExiste(fichier, False) Then
                nomw = fichier
                ' The accent-free spelling is tried only when it differs from the given name.
                nomw = Replace(nomw, "é", "e", 1, -1, CompareMethod.Binary)
                nomw = Replace(nomw, "è", "e", 1, -1, CompareMethod.Binary)
                nomw = Replace(nomw, "ê", "e", 1, -1, CompareMethod.Binary)
                If nomw <> fichier Then
                    If FichierExiste(dSTANDARD & nomw, False) Then
                        fichier = dSTANDARD & nomw
                    ElseIf FichierExiste(dprg & nomw, False) Then
                        fichier = dprg & nomw
                    End If
                End If
            End If
            If FichierExiste(fichier, False) Then
                ' Default pen is black, solid, width 1, until colour or pen commands change it.
                With Pen
                    .DrawColor = vbBlack
                    .DrawStyle = e_drawstyle.plein
                    .DrawWidth = 1
                End With
                ' zg* are the clamping bounds for every coordinate (default 0..100, changed by
                ' XMIN/XMAX/YMIN/YMAX); x0a..y1a are the current default corners.
                Dim zgx0 As Byte = 0, zgx1 As Byte = 100, zgy0 As Byte = 0, zgy1 As Byte = 100
                x0a = zgx0 : x1a = zgx1 : y0a = zgy0 : y1a = zgy1

                ' Starting element state: visible in both indices, no condition, size 0.5, angle
                ' 0, alignment 1.
                Dim aff_don As Boolean = True, aff_res As Boolean = True, aff_si As String = ""
                Dim Csize As Single = 0.5, angle As Single = 0, alignment As Byte = 1, nu As Short, Titrebis As String
                nu = FreeFile()
                FileOpen(nu, fichier, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
                Try
                Do While Not EOF(nu)

                    titre = LineInput(nu)

                    If InStr(titre, "@") Then
                        ' Replaces from @20 down to @1 so that @12 is handled before @1. Going
                        ' upward, "@12" would first turn into @1's value followed by "2".
                        ' Undefined parameters stay as written.
                        For j = 20 To 1 Step -1 ' remplacement de la variable en valeur réelle
                            If valpara_ok(j) Then
                                titre = Replace(titre, "@" & CStr(j), Uformat(valpara_str(j)), 1, -1, CompareMethod.Binary)
                            End If
                        Next
                    End If

                    ' With PREFIX AB, "%.X%" becomes "%AB.X%"; SUFFIX works the same way on ".%".
                    ' Both values are stored uppercased.
                    If InStr(titre, "%.") And predef_text > "" Then titre = Replace(titre, "%.", "%" & predef_text & ".", 1, -1, CompareMethod.Binary)
                    If InStr(titre, ".%") And suffix_text > "" Then titre = Replace(titre, ".%", "." & suffix_text & "%", 1, -1, CompareMethod.Binary)
                    Titrebis = Trim(titre)
                    i = InStr(Titrebis, " ")
                    ' nomw keeps the original-case text after the keyword; FONT_NAME uses it so
                    ' font names keep their case.
                    If i <> 0 Then nomw = Trim(Mid(titre, i))
                    ' The whole line is uppercased before splitting, so keywords, tlig and every
                    ' xac token are uppercase. tlig2 is the numeric value of the first argument as
                    ' computed by caltxt.
                    current_fichier = UCase(titre)

                    DecompString(current_fichier, " ", 10, xac, n1str, fortmpl)
                    tlig = xac(2)
                    tlig2 = caltxt(tlig, True, False)
                    Titrebis = xac(1)
                    ' xac(1) is the keyword; keywords not listed below are ignored.
                    Select Case Titrebis
                        Case "WITH", "PREFIX", "AVEC" ' remplacement de "%" par le prefixe
                            predef_text = UCase(tlig)
                        Case "SUFFIX" ' remplacement de "." par le suffixe
                            suffix_text = UCase(tlig)
                        ' CByte raises an overflow for values outside 0..255. The Finally block
                        ' still closes the file, and the exception leaves TPL_Load.
                        Case "XMAX" : zgx1 = CByte(tlig2)
                        Case "XMIN" : zgx0 = CByte(tlig2)
                        Case "YMAX" : zgy1 = CByte(tlig2)
                        Case "YMIN" : zgy0 = CByte(tlig2)
                        Case "@", "CONST", "VAR", "PARA", "VARIABLE", "VARIABLES", "PARAMETRE", "PARAMETRES"
                            ' definition de parametres: nom: valeur
                            ' exemples:
                            '   @4: 10; @5=(@4*3); @7=#1854;"MES VARIABLES:"; "TOTAL (@4);"; "=";"=@4*15+@5";@7
                            For i = 2 To Math.Min(n1str, UBound(xac) - 1) Step 2
                                j = Val(xac(i))
                                If 0 < j And j <= 20 Then
                                    valpara_str(j) = Val(xac(i + 1))
                                    valpara_ok(j) = True
                                End If
                            Next
                        Case "VERSION", "RELEASE" ' vérification des numéro de version
                            ' A template newer than the program only triggers a warning; loading
                            ' continues.
                            If tlig2 > Val(vers & "." & Revi) Then
                                MsgBox(msgout(-189, fichier, CStr(tlig2), "") & cr & msgout(-190, "", "", ""))
                            End If
                        Case "TEXT", "TEXTE", "TEXTES", "TEXTS"
                            ' On a full table, the warning is shown only the first time during
                            ' this load, and the element is skipped.
                            If n_TPL_text(mode) = MAX_TPL_shap Then
                                If test1st_text = False Then
                                    test1st_text = True
                                    affmsg(-184, Titrebis, CStr(MAX_TPL_shap), "", "")
                                End If
                                GoTo step1
                            End If
                            n_TPL_text(mode) = n_TPL_text(mode) + 1
                            nutxt = n_TPL_text(mode)
                            ' The new text element takes a snapshot of the current pen, position,
                            ' size, flags, angle, alignment, font and interline.
                            With TPL_text(mode, nutxt)
                                .trait = Pen
                                .SysPen = sys_Pen
                                .X = x0a
                                .Y = y0a
                                .Csize = Csize
                                .aff_don = aff_don
                                .aff_res = aff_res
                                .aff_si = aff_si
                                .angle = angle
                                .alignment = alignment
                                .font = font
                                .interl = interl
                                .ntext = 0
                            End With
                            shapvar_found = False
                            ' Text lines follow until an empty line or end of file. They get
                            ' prefix/suffix substitution but no @ substitution, and they are not
                            ' uppercased.
                            While Not EOF(nu)
                                titre = LineInput(nu)
                                If titre = "" Then Exit While
                                If InStr(titre, "%.") And predef_text > "" Then titre = Replace(titre, "%.", "%" & predef_text & ".", 1, -1, CompareMethod.Binary)
                                If InStr(titre, ".%") And suffix_text > "" Then titre = Replace(titre, ".%", "." & suffix_text & "%", 1, -1, CompareMethod.Binary)
                                ' At most 15 lines are kept per block; the rest are dropped with
                                ' one warning per block.
                                If TPL_text(mode, nutxt).ntext = 15 Then
                                    If Not shapvar_found Then
                                        shapvar_found = True
                                        affmsg(-184, "LIGNES pour TEXTE " & CStr(nutxt), CStr(15), "", "")
                                    End If
                                Else
                                    TPL_text(mode, nutxt).ntext = TPL_text(mode, nutxt).ntext + 1
                                    TPL_text(mode, nutxt).texte(TPL_text(mode, nutxt).ntext) = titre
                                End If
                            End While
                        Case "GZON", "GZONE", "ZONE"
                            If n_TPL_Gzon(mode) = MAX_TPL_gzon Then
                                If XYcorrect = False Then
                                    XYcorrect = True
                                    affmsg(-184, Titrebis, CStr(MAX_TPL_gzon), "", "")
                                End If
                                GoTo step1
                            End If
                            n_TPL_Gzon(mode) = n_TPL_Gzon(mode) + 1
                            nutxt = n_TPL_Gzon(mode)
                            With TPL_Gzon(mode, nutxt)
                                ' Each missing argument falls back to the current corner. Given
                                ' ones are clamped to the current bounds by vbornes.
                                If n1str > 1 Then .x0 = vbornes(xac(2), zgx0, zgx1) Else .x0 = x0a
                                If n1str > 2 Then .y0 = vbornes(xac(3), zgy0, zgy1) Else .y0 = y0a
                                If n1str > 3 Then .x1 = vbornes(xac(4), zgx0, zgx1) Else .x1 = x1a
                                If n1str > 4 Then .y1 = vbornes(xac(5), zgy0, zgy1) Else .y1 = y1a
                                .aff_don = aff_don
                                .aff_res = aff_res
                                .aff_si = aff_si
                            End With
                        Case "LINE", "LIGNE", "RECT", "TRAIT", "RECTANGLE"
                            ' LINE[case1]: typ 0
                            ' RECT[case1]: typ 1
                            typadd = 0 ' ligne diagonale, sans case à cocher
                            ' Keywords starting with R (RECT, RECTANGLE) give a rectangle; LINE,
                            ' LIGNE and TRAIT give a line.
                            If StrLeft(Titrebis, "R", False) Then typadd = 1
                            If n_TPL_shap(mode) = MAX_TPL_shap Then
                                If TpCorrect = False Then
                                    TpCorrect = True
                                    affmsg(-184, Titrebis, CStr(MAX_TPL_shap), "", "")
                                End If
                                GoTo step1
                            End If
                            n_TPL_shap(mode) = n_TPL_shap(mode) + 1
                            nutxt = n_TPL_shap(mode)
                            With TPL_shap(mode, nutxt)
                                .typ_shap = typadd
                                .trait = Pen
                                .SysPen = sys_Pen
                                If n1str > 1 Then .x0 = vbornes(xac(2), zgx0, zgx1) Else .x0 = x0a
                                If n1str > 2 Then .y0 = vbornes(xac(3), zgy0, zgy1) Else .y0 = y0a
                                If n1str > 3 Then .x1 = vbornes(xac(4), zgx0, zgx1) Else .x1 = x1a
                                If n1str > 4 Then .y1 = vbornes(xac(5), zgy0, zgy1) Else .y1 = y1a
                                .aff_don = aff_don
                                .aff_res = aff_res
                                .aff_si = aff_si
                            End With
                        ' "TAB_AAA" To "TAB_ZZZ" is a string-range test, so any keyword sorting
                        ' between them, such as TAB_B or TAB_XYZ, matches.
                        Case "FILE", "FICHIER", "FIC", "TAB_AAA" To "TAB_ZZZ"
                            If n_TPL_file(mode) = MAX_TPL_file Then
                                If geocorrect = False Then
                                    geocorrect = True
                                    affmsg(-184, Titrebis, CStr(MAX_TPL_file), "", "")
                                End If
                                GoTo step1
                            End If
                            ' With no argument on the keyword line, the next line of the template
                            ' is taken as the path.
                            If tlig = "" Then tlig = LineInput(nu)
                            ' A path not found as given is looked for by name and extension in the
                            ' template's own folder.
                            If Not FichierExiste(tlig, False) Then tlig = ExtractPath(fichier) & ExtractNameExtFile(tlig)
                            ' The element is added only if the file exists at load time; TPL_draw
                            ' checks the file again before reading it.
                            If FichierExiste(tlig, True) Then
                                n_TPL_file(mode) = n_TPL_file(mode) + 1
                                nutxt = n_TPL_file(mode)
                                With TPL_file(mode, nutxt)
                                    Select Case Titrebis
                                        Case "TAB_AAA" To "TAB_ZZZ" : .type = 2
                                        Case Else : .type = IIf(StrRight(tlig, "BMP", False), 1, 0)
                                    End Select
                                    .Name = tlig
                                    .trait = Pen
                                    .SysPen = sys_Pen
                                    .X = x0a
                                    .Y = y0a
                                    .Csize = Csize
                                    .aff_don = aff_don
                                    .aff_res = aff_res
                                    .aff_si = aff_si
                                    .alignment = alignment
                                    .font = font
                                    .interl = interl
                                End With
                            End If
                        Case "ALIGN", "LORG", "POSITION"
                            alignment = castbyte(tlig2)
                            typadd = -1
                            If StrRight(tlig, "S", False) = True Then typadd = 2
                            If StrRight(tlig, "M", False) = True Then typadd = 1
                            If StrRight(tlig, "I", False) = True Then typadd = 0
                            If typadd > -1 Then
                                If StrLeft(tlig, "G", False) = True Or StrLeft(tlig, "L", False) = True Then
                                    alignment = 1 + typadd
                                ElseIf StrLeft(tlig, "M", False) = True Then
                                    alignment = 4 + typadd
                                ElseIf StrLeft(tlig, "D", False) = True Or StrLeft(tlig, "R", False) = True Then
                                    alignment = 7 + typadd
                                End If
                            End If
                            If alignment < 1 Or 9 < alignment Then alignment = 5
                        Case "FONT_NAME" : font.Name = nomw
                        ' The keyword alone sets the style; with an argument, any nonzero value
                        ' sets it and zero clears it.
                        Case "FONT_BOLD" : font.bold = IIf(n1str = 1, True, (tlig2 <> 0)) ' style standard
                        Case "FONT_ITALIC" : font.italic = IIf(n1str = 1, True, (tlig2 <> 0)) ' style standard
                        Case "FONT_UNDERLINE" : font.Underline = IIf(n1str = 1, True, (tlig2 <> 0)) ' style standard
                        Case "FONT_SIZE" : font.size = CByte(tlig2)
                        Case "ANGLE" : angle = tlig2
                        Case "CSIZE", "HCAR", "TAILLE"
                            ' A zero or negative size is ignored and the previous size stays.
                            If tlig2 > 0 Then Csize = tlig2
                        ' Zero is accepted here; TPL_draw then uses Default_interline.
                        Case "INTERLIGNE", "HLTXT" : interl = tlig2
                        Case "DISP_IN", "AFF_DON" : aff_don = (tlig2 <> 0)
                        Case "DISP_OUT", "AFF_RES" : aff_res = (tlig2 <> 0)
                        Case "DISP_IF", "AFF_SI" : aff_si = tlig
                        ' Names a common system pen for later elements. The colour, style and
                        ' width commands below clear it again, so the most recent pen command
                        ' wins.
                        Case "SYS_TRAIT", "SYSTEM_PEN" : sys_Pen = tlig
                        Case "PEN_COLOR", "TRAIT_COULEUR", "COULEUR", "COLOR", "COULEURS", "COLORS"
                            Select Case tlig
                                Case "NOIR", "BLACK", "NOIRE" : Pen.DrawColor = vbBlack
                                Case "ROUGE", "RED" : Pen.DrawColor = RGB(255, 0, 0)
                                Case "BLEU", "BLUE", "BLEUE" : Pen.DrawColor = RGB(0, 0, 255)
                                Case "JAUNE", "YELLOW" : Pen.DrawColor = RGB(255, 255, 0)
                                Case "VERT", "GREEN", "VERTE" : Pen.DrawColor = RGB(0, 255, 0)
                                Case "CYAN" : Pen.DrawColor = RGB(0, 255, 255)
                                Case "MAGENTA", "MAUVE" : Pen.DrawColor = RGB(255, 0, 255)
                                Case "BLANC", "WHITE" : Pen.DrawColor = RGB(255, 255, 255)
                                ' An unnamed colour is taken as the numeric value of the argument.
                                Case Else : Pen.DrawColor = tlig2
                            End Select
                            sys_Pen = ""
                        Case "NOIR", "BLACK" : Pen.DrawColor = vbBlack : sys_Pen = ""
                        Case "ROUGE", "RED" : Pen.DrawColor = RGB(255, 0, 0) : sys_Pen = ""
                        Case "BLEU", "BLUE" : Pen.DrawColor = RGB(0, 0, 255) : sys_Pen = ""
                        Case "JAUNE", "YELLOW" : Pen.DrawColor = RGB(255, 255, 0) : sys_Pen = ""
                        Case "VERT", "GREEN" : Pen.DrawColor = RGB(0, 255, 0) : sys_Pen = ""
                        Case "CYAN" : Pen.DrawColor = RGB(0, 255, 255) : sys_Pen = ""
                        Case "MAGENTA", "MAUVE" : Pen.DrawColor = RGB(255, 0, 255) : sys_Pen = ""
                        Case "BLANC", "WHITE" : Pen.DrawColor = RGB(255, 255, 255) : sys_Pen = ""
                        Case "PEN_STYLE", "TRAIT_STYLE" : Pen.DrawStyle = tlig2 : sys_Pen = ""
                        ' The single-line If makes both statements conditional, so a width of zero
                        ' or less changes neither the width nor sys_Pen.
                        Case "PEN_WIDTH", "TRAIT_EP" : If tlig2 > 0 Then Pen.DrawWidth = tlig2 : sys_Pen = ""
                        Case "PROG", "LOAD_FOR" ' passage au prochain "END_LOAD" si n'est pas dans la liste LOAD_FOR xxx
                            ' With no argument, or when one argument equals rac, the following
                            ' lines load normally. Otherwise every line up to END_LOAD, FIN_PROG
                            ' or END_PROG is skipped, compared uppercase with blanks removed. For
                            ' example, "LOAD_FOR ML BL" loads for rac "ML" and skips for anything
                            ' else.
                            cadreauto = True
                            If n1str = 1 Then
                                cadreauto = False
                            Else
                                For i = 2 To n1str : If xac(i) = rac Then cadreauto = False : Exit For
                                Next i
                            End If
                            If cadreauto Then
                                While Not EOF(nu)
                                    titre = LineInput(nu)
                                    titre = UCase(NoBlanc(titre))
                                    If titre = "END_LOAD" Or titre = "FIN_PROG" Or titre = "END_PROG" Then Exit While
                                End While
                            End If
                        ' These set the current default corners used by later elements that give
                        ' no coordinates.
                        Case "X0", "XD" : x0a = vbornes(tlig, zgx0, zgx1)
                        Case "Y0", "YD" : y0a = vbornes(tlig, zgy0, zgy1)
                        Case "X1", "XF" : x1a = vbornes(tlig, zgx0, zgx1)
                        Case "Y1", "YF" : y1a = vbornes(tlig, zgy0, zgy1)

                        ' A single value sets both ends, so "X 20" gives x0a = x1a = 20 and "X 20
                        ' 80" gives 20 and 80.
                        Case "X" : x0a = vbornes(tlig, zgx0, zgx1) : If n1str > 2 Then x1a = vbornes(xac(3), zgx0, zgx1) Else x1a = x0a
                        Case "Y" : y0a = vbornes(tlig, zgy0, zgy1) : If n1str > 2 Then y1a = vbornes(xac(3), zgy0, zgy1) Else y1a = y0a
                    End Select
' Target of the skip used when a table is full.
step1:
                Loop
                Finally
                    ' Runs even if a conversion inside the loop raises, so the file number is
                    ' always released.
                    FileClose(nu)
                End Try
                Return True
            Else
                MsgFileNoExist(fichier, "")
                Return False
            End If
        End If


    End Function

    ''' <summary>
    ''' Uses aff_don when sys(20) is 0 and aff_res otherwise. A non-empty aff_si must also evaluate
    ''' to nonzero through caltxt, with "=" prefixed, for the element to be shown.
    ''' </summary>
    Public Function TPL_test_aff(ByRef aff_don As Boolean, ByRef aff_res As Boolean, ByRef aff_si As String) As Boolean
        Dim aff_gen As Boolean, firstok As Boolean = False
        If sys(20) = 0 Then firstok = aff_don Else firstok = aff_res
        Return firstok _
            And (If(aff_si > "", (caltxt("=" & aff_si, True, True) <> 0), True))
    End Function
    ''' <summary>
    ''' An empty pen name applies the element's own pen through Gtrait; any other name selects that
    ''' common system pen.
    ''' </summary>
    Public Sub TPL_Pen(ByRef Pen As t_trait, ByRef PenName As String)
        If PenName = "" Then
            Gtrait(Pen)
        Else
            GSystemCommonPen(PenName)
        End If
    End Sub
    ''' <summary>
    ''' Draws index nutpl's elements on qtyp. Each text and file element overwrites the global
    ''' interl with its own line spacing, so the value on entry is saved and restored at the end.
    ''' </summary>
    Public Sub TPL_draw(ByRef qtyp As e_Periph_graph)
        Dim nuprog As Short, ol1(200) As String, reaff As Boolean, Csize_PRN As Single = 1, k As Short, interline As Single
        Dim tmpf() As Integer, shapc As Short, texc As Short, cadrec As Short, gzonc As Short, nu As Short
        Dim fic_txt As String, i As Short, nbobj As Short, lignw As String
        Dim tlig As String, n1str As Short, bloc_obj As Boolean, n_obj As Short, Titrebis As String, nfreeObj As Short
        Dim predef_text As String = "", suffix_text As String = ""
        Dim ligng1 As Boolean, ligng2 As Boolean, ligng3 As String, lignempty As Short
        Dim j As Short

        reaff = (rac = "ML" And sys(20) = 1)

        interline = interl

        GDrawStyle(e_drawstyle.plein)

        If 0 >= CoefCsizePRN Then CoefCsizePRN = 1
        ' Only the printer gets the CoefCsizePRN factor.
        If qtyp = e_Periph_graph.impr Then Csize_PRN = CoefCsizePRN Else Csize_PRN = 1

        Gscale(X_MIN, X_MAX, Y_MIN, Y_MAX)

        '------------------shap ------------------------------
        For j = 1 To n_TPL_shap(nutpl)
            With TPL_shap(nutpl, j)
                If TPL_test_aff(.aff_don, .aff_res, .aff_si) Then
                    TPL_Pen(.trait, .SysPen)
                    Select Case .typ_shap
                        Case 0 : GLine(.x0, .y0, .x1, .y1)
                        ' Grectangle takes both x values before both y values, unlike GLine.
                        Case 1 : Grectangle(.x0, .x1, .y0, .y1, 0, 0)
                    End Select
                End If
            End With
        Next

        '---------------- text --------------------
        For j = 1 To n_TPL_text(nutpl)
            With TPL_text(nutpl, j)
                If TPL_test_aff(.aff_don, .aff_res, .aff_si) Then
                    ' Alignment, position, line spacing, angle and pen are set before the size and
                    ' text, which are drawn relative to them.
                    glorg(.alignment)
                    gmove(.X, .Y)
                    interl = .interl
                    If interl <= 0 Then interl = Default_interline
                    gldir(.angle)
                    TPL_Pen(.trait, .SysPen)
                    Titrebis = UCase(.texte(1))

                    ' The uppercase copy is used only for the test. A first line starting
                    ' "%BLKPRG_" (8 characters) hands the rest of the original line, from
                    ' character 9, to Tpl_BlkPrg instead of drawing text.
                    If StrLeft(Titrebis, "%BLKPRG_", False) Then ' prog compteur
                        gdraw(.X, .Y)
                        ' Size is 10 × element size × printer factor: the default 0.5 gives 5 on
                        ' screen, or 6 on a printer with factor 1.2.
                        Gcsize(10 * .Csize * Csize_PRN, 0.6)
                        Tpl_BlkPrg(Mid$(.texte(1), 9), qtyp)
                    Else
                        Gcsize(10 * .Csize * Csize_PRN, 0.6)
                        ' A one-line block goes straight to glabel. REDIF colouring, "." blanking
                        ' and "_" joining apply only to blocks with several lines.
                        If .ntext = 1 Then
                            glabel(TPL_ReplaceCode(qtyp, .texte(1), ""))
                        Else
                            Mat_raz(GBlockText_color, .trait.DrawColor)
                            i = 0
                            For nu = 1 To .ntext
                                ' A PRNIF line whose expansion is empty is dropped. Any other line
                                ' that expands to "." or to nothing is kept as an empty line.
                                ligng1 = StrLeft(.texte(nu), "PRNIF{", False)
                                ligng3 = TPL_ReplaceCode(qtyp, .texte(nu), "")
                                If ligng3 = "." Then ligng3 = ""
                                If (ligng1 And ligng3 > "") Or Not ligng1 Then

                                    k = 1 '' taille du code 'REDIF(...)'

                                    ' "REDIF(" is 6 characters, and the first ")" ends the
                                    ' expression. For "REDIF(X>1)Hello", ")" is at 10, so tlig =
                                    ' Mid(6, 5) = "(X>1)" and the shown text is "Hello". It turns
                                    ' red when calcul makes tlig nonzero.
                                    ligng2 = StrLeft(UCase$(ligng3), "REDIF(", False)
                                    If ligng2 Then
                                        n1str = InStr(k + 1, ligng3, ")")
                                        tlig = UCase$(Mid$(ligng3, k + 5, n1str - (k + 4)))
                                        calcul(tlig, False)
                                        If Val(tlig) = 0 Then ligng2 = False
                                        ligng3 = Mid$(ligng3, n1str + 1)
                                    End If
                                    i = i + 1
                                    ol1(i) = ligng3
                                    If ligng2 Then GBlockText_color(i) = RGB(255, 0, 0)
                                End If
                            Next

                            '' condensation des lignes : lignes sur 1 seule ligne: "aaaaa_" + "bbb" = >  "aaaaabbb"
                            lignempty = 0
                            ' Lines are joined in place: "Total_" followed by "=12" gives
                            ' "Total=12". Because lignempty does not advance, several "_" lines
                            ' chain together, and each kept line carries the colour of the line
                            ' that starts it.
                            If i > 0 Then
                                lignempty = 1
                                For nu = 2 To i
                                    If StrRight(ol1(lignempty), "_", False) Then ' ajout de la prochaine ligne à la precedente
                                        ol1(lignempty) = StrDelRight(ol1(lignempty), 1) & ol1(nu) ' il faut retirer le _ final
                                    Else
                                        lignempty = lignempty + 1
                                        ol1(lignempty) = ol1(nu)
                                        GBlockText_color(lignempty) = GBlockText_color(nu)
                                    End If
                                Next
                            End If

                            If lignempty > 0 Then g_bloc_textes(lignempty, ol1, 1, True)

                        End If
                    End If

                End If
            End With
        Next
        '---------------- files --------------------
        For j = 1 To n_TPL_file(nutpl)
            ' File contents are read at every draw, up to 200 lines, the size of ol1. Each line is
            ' expanded by TPL_ReplaceCode. A file missing at draw time is skipped without a
            ' message.
            With TPL_file(nutpl, j)
                If TPL_test_aff(.aff_don, .aff_res, .aff_si) And _
                FichierExiste(.Name, False) Then
                    TPL_Pen(.trait, .SysPen)
                    gldir(0)
                    glorg(.alignment)
                    gmove(.X, .Y)
                    Gcsize(10 * .Csize * Csize_PRN, 0.6)
                    interl = .interl
                    If interl <= 0 Then interl = Default_interline
                    nu = FreeFile()
                    FileOpen(nu, .Name, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
                    nbobj = 0
                    While Not EOF(nu)
                        tlig = LineInput(nu)
                        nbobj = nbobj + 1
                        ol1(nbobj) = TPL_ReplaceCode(qtyp, tlig, "")
                        If nbobj = 200 Then Exit While
                    End While
                    g_bloc_textes(nbobj, ol1, 1, False)

                    ReDim tmpf(0)
                    tmpf(0) = nu
                    FileClose(tmpf)
                End If
            End With
        Next

        ' The zone globals are cleared on every draw, and the loop stops at the first visible
        ' zone.
        G_Gzon = False
        G_nuGzon = 0
        For j = 1 To n_TPL_Gzon(nutpl)
            With TPL_Gzon(nutpl, j)
                If TPL_test_aff(.aff_don, .aff_res, .aff_si) Then
                    G_Gzon = True
                    G_nuGzon = j
                    G_Gzon_x0 = .x0
                    G_Gzon_x1 = .x1
                    G_Gzon_y0 = .y0
                    G_Gzon_y1 = .y1
                    ' Corners are ordered so that x0 ≤ x1 and y0 ≤ y1, whatever order the template
                    ' gave.
                    If G_Gzon_x0 > G_Gzon_x1 Then swap(G_Gzon_x0, G_Gzon_x1)
                    If G_Gzon_y0 > G_Gzon_y1 Then swap(G_Gzon_y0, G_Gzon_y1)
                    Exit For

                End If
            End With
        Next

        interl = interline


    End Sub

    Public Sub TPL_LoadName(Optional ByRef DefTpl_Don As String = "", Optional ByRef DefTpl_Res As String = "", Optional ByRef prefix As String = "")
        ' Config keys are prefix & "TEMPLATE_NAME_0" and "_1", with the given defaults when a key
        ' is absent.
        TPL_FileName(0) = GCfgStr(Prog, prefix & "TEMPLATE_NAME_" & CStr(0), DefTpl_Don, False)
        TPL_FileName(1) = GCfgStr(Prog, prefix & "TEMPLATE_NAME_" & CStr(1), DefTpl_Res, False)
    End Sub


    ''' <summary>
    ''' Works on the shared xac split of an options line. When xac(1) ends with "*", xac(2) is a
    ''' separator that remplace turns into spaces in the name held in xac(3). A bare name is
    ''' prefixed with dSTANDARD only if the file exists there.
    ''' </summary>
    Public Sub OPTGRA_TPL_LoadName(ByRef i As Short)
        Dim Titre As String, motsep As String

        If StrRight(xac(1), "*", False) Then
            motsep = xac(2) : Titre = xac(3)
            If InStr(Titre, motsep) > 0 Then remplace(Titre, motsep, " ", -1)
        Else
            Titre = xac(2)
        End If
        If InStr(Titre, "\") = 0 And InStr(Titre, ":") = 0 And Titre > "" Then
            If FichierExiste(dSTANDARD & Titre, False) Then Titre = dSTANDARD & Titre
        End If


        TPL_FileName(i) = Titre

    End Sub

    Public Sub OPTGRA_TPL_SaveName(ByRef nufic As Short, Optional ByRef suffix As String = "", Optional ByRef prefix As String = "", Optional ByRef BlankAfterSuffix As String = " ")
        ' Writes both display choices on one line, then the two names through OPTGRA_save_path.
        PrintLine(nufic, prefix & "CARTOUCHE_AFF" & suffix & " " & CStr(Aff_Tpl(0)) & " " & CStr(Aff_Tpl(1)))
        OPTGRA_save_path(nufic, prefix & "CARTOUCHE_NOM_DON" & suffix & BlankAfterSuffix, TPL_FileName(0), True)
        OPTGRA_save_path(nufic, prefix & "CARTOUCHE_NOM_RES" & suffix & BlankAfterSuffix, TPL_FileName(1), True)
    End Sub

    Public Sub TPL_STD_SaveCfg(Optional ByRef prefix As String = "")
        Dim nn As Short, StZ As String
        ' The display choices and names use the prefix. The three CADRE_ pen keys are written as
        ' "colour width" without it.
        WCfgStr(Prog, prefix & "CARTOUCHE_AFF", CStr(Aff_Tpl(0)) & " " & CStr(Aff_Tpl(1)), False)
        For nn = 0 To 1
            WCfgStr(Prog, prefix & "TEMPLATE_NAME_" & CStr(nn), TPL_FileName(nn), False)
        Next
        WCfgStr(Prog, "CADRE_TEXT", CStr(TPLtxt.DrawColor) & " " & CStr(TPLtxt.DrawWidth), False)
        WCfgStr(Prog, "CADRE_LINE", CStr(TPLlin.DrawColor) & " " & CStr(TPLlin.DrawWidth), False)
        WCfgStr(Prog, "CADRE_TITRE", CStr(TPLtit.DrawColor) & " " & CStr(TPLtit.DrawWidth), False)

    End Sub

    Public Sub TPL_STD_LoadCfg(Optional ByRef AffTplDon As Short = 1, Optional ByRef AffTplRes As Short = 3, Optional ByRef prefix As String = "")
        ' DecompCfgStr fills xai and xad, with display defaults 1 and 3. Colours are read from
        ' xad(1) and widths from xai(2); the title pen defaults to blue, width 2.
        DecompCfgStr(prefix & "CARTOUCHE_AFF", CStr(AffTplDon) & " " & CStr(AffTplRes), False, "")
        Aff_Tpl(0) = xai(1) : Aff_Tpl(1) = xai(2)

        DecompCfgStr("CADRE_TEXT", CStr(vbBlack) & " 1", False, "")
        TPLtxt.DrawColor = xad(1) : TPLtxt.DrawWidth = xai(2)

        DecompCfgStr("CADRE_TITRE", CStr(RGB(0, 0, 255)) & " 2", False, "")
        TPLtit.DrawColor = xad(1) : TPLtit.DrawWidth = xai(2)

        DecompCfgStr("CADRE_LINE", CStr(vbBlack) & " 1", False, "")
        TPLlin.DrawColor = xad(1) : TPLlin.DrawWidth = xai(2)

    End Sub

    Public Sub TPL_Form_KeyDown_CtrlK()
        Dim j As Short
        ' Cycles 0→1→2→0 and goes from 1 back to 0 when no file name is set. Unlike imgTPL_S3, it
        ' does not check that the file exists.
        Select Case Aff_Tpl(nutpl)
            Case 0 : j = 1
            Case 1 : j = IIf(TPL_FileName(nutpl) > "", 2, 0)
            Case 2 : j = 0
        End Select
        Aff_Tpl(nutpl) = j
        redess()
    End Sub

    ''' <summary>
    ''' Expands one template line. An optional AFFSI{, DSPIF{ or PRNIF{ condition, each 6 characters
    ''' long, is tested first, and a false condition returns "". Each %...% pair is then replaced:
    ''' "%%" gives "%", "%=expr%" a computed value, "%#n;a;b;c%" message n, and other names program
    ''' values. Finally ² becomes 2, € becomes E, and RTF_DelCMD processes the result.
    ''' </summary>
    Public Function TPL_ReplaceCode(ByRef qtyp As e_Periph_graph, ByVal t As String, Optional ByRef prefix As String = "") As String
        Dim nu_1 As Short, nu_2 As Short, nu_fin As Short
        Dim nuunit As Short, ntab1 As Short, tlig As String
        Dim j As Short, k As Short, diss As Integer
        Dim wf As String = "", tw As String, ligng1 As Boolean, ligng2 As String, ligng3 As String
        Dim nostring As Boolean, wformat As String
        Dim titre As String, operat As String, intenstr As String, wstr(4) As String
        TPL_ReplaceCode = ""

        If Len(t) = 0 Then Exit Function

        ligng1 = StrLeft(t, "AFFSI{", False) Or StrLeft(t, "DSPIF{", False) Or StrLeft(t, "PRNIF{", False)

        If ligng1 Then
            nu_fin = InStr(t, "}")
            If nu_fin = 0 Then Return ""
            ' For "PRNIF{A>0}Text", "}" is at 10, so the condition is "A>0" and the rest to expand
            ' is "Text".
            tlig = Mid(t, 7, nu_fin - 7)
            If caltxt("=" & tlig, True, True) = 0 Then
                Return ""
            Else
                t = Mid(t, nu_fin + 1)
            End If
        End If
langcontinue:
        ' nu_1 holds the position of the last closing "%" consumed (0 at the start); text before
        ' the next "%" is copied unchanged.
        nu_2 = InStr(nu_1 + 1, t, "%")
        If nu_2 = 0 Then
            wf = wf & Mid$(t, nu_1 + 1)
            GoTo wfdessus
        End If
        wf = wf & Mid$(t, nu_1 + 1, nu_2 - nu_1 - 1)
        nu_1 = InStr(nu_2 + 1, t, "%")
        ' A "%" with no partner is copied as-is together with the rest of the line.
        If nu_1 = 0 Then
            wf = wf & Mid$(t, nu_2)
            GoTo wfdessus
        End If
        ligng3 = Mid$(t, nu_2, nu_1 - nu_2 + 1)
        ' Two adjacent percent signs stand for one literal percent: "50%%" gives "50%".
        If ligng3 = "%%" Then
            ligng3 = "%" : ligng1 = True
            GoTo cwfpass
        End If
        ligng1 = True : ligng3 = Mid$(ligng3, 2, Len(ligng3) - 2)
        Select Case Left(ligng3, 1)
            Case "="
                ' "%=2*3%" becomes "(2*3)", which calcul replaces with its value.
                ligng3 = "(" & Mid(ligng3, 2) & ")"
                calcul(ligng3, False)
                wstr(2) = ""
            Case "#"
                ' Val reads the number after "#" and stops at the first ";". Pieces 2 to 4 of the
                ' ";" split are passed to msgout as its arguments.
                diss = Val(Mid$(ligng3, 2))
                DecompString(ligng3, ";", 4, wstr, ntab1, False)
                For nu_fin = 2 To ntab1
                    TPL_ReplaceCode(qtyp, wstr(nu_fin), "")
                Next
                ligng3 = msgout(diss, wstr(2), wstr(3), wstr(4))
                wstr(2) = ""
            Case Else
                intenstr = ligng3
                ' The code splits as name;format. intenstr keeps the whole code for the fallback,
                ' and a format in wstr(2) is applied with VB6.Format after the lookup.
                DecompString(ligng3, ";", 3, wstr, ntab1, False)
                ligng3 = wstr(1)
                Select Case UCase$(ligng3)
                    Case "U_DBI" : ligng3 = Unit_DBI()
                    Case "U_DIS", "UDIS" : ligng3 = Unit_DIS()
                    Case "U_DIM", "UDIM" : ligng3 = Unit_DIM()
                    Case "U_DEN", "UDEN" : ligng3 = Unit_DEN()
                    Case "U_SEC", "USEC" : ligng3 = Unit_SEC()
                    Case "U_DIM3", "UDIM3" : ligng3 = Unit_DIM3()
                    Case "U_DIM4", "UDIM4" : ligng3 = Unit_DIM4()
                    Case "U_DEP", "UDEP" : ligng3 = Unit_DEP()
                    Case "U_VOL", "UVOL" : ligng3 = Unit_VOL()
                    Case "U_PNT", "UPNT" : ligng3 = Unit_PNT()
                    Case "U_ROT", "UROT" : ligng3 = Unit_ROT()
                    Case "U_EFS", "UEFS" : ligng3 = Unit_EFS()
                    Case "U_EFP", "UEFP" : ligng3 = Unit_EFP()
                    Case "U_EFL", "UEFL" : ligng3 = Unit_EFL()
                    Case "U_MOM", "UMOM" : ligng3 = Unit_MOM()
                    Case "U_PRS", "UPRS" : ligng3 = Unit_PRS()
                    Case "U_PRSBA" : ligng3 = Unit_PRSba()
                    Case "U_SRF", "USRF" : ligng3 = Unit_SRF()
                    Case "U_PDS", "UPDS" : ligng3 = Unit_PDS()
                    Case "U_PRX", "UPRX" : ligng3 = Unit_PRX()
                    Case "U_PRU", "UPRU" : ligng3 = Unit_PRU()
                    Case "U_VIT", "UVIT" : ligng3 = Unit_VIT()
                    Case "U_VLV", "UVLV" : ligng3 = Unit_VLV()
                    Case "U_TX", "UTX" : ligng3 = Unit_TX()

                    Case "UNIT_LNG" : ligng3 = Lng_Unit(0)
                    Case "UNIT_EFF" : operat = "" : ligng3 = Eff_Unit(operat)

                    Case "CLE_NIVEAU" : ligng3 = HASP_Module.NiveauClé
                    Case "CLE_NUM" : ligng3 = HASP_Module.HASP_NumClé

                    Case "CLIENT_NOM_CLE", "CLE_NOM" : ligng3 = Hasp_NomClient
                    Case "CLIENT_NOM"
                        ' client, when set, overrides the key's client name; "." stands for an
                        ' empty name.
                        ligng3 = Hasp_NomClient
                        If client > "" Then ligng3 = client
                        If ligng3 = "." Then ligng3 = ""

                    Case "DESSIN_NOM", "DESSIN_NOM_COURT" : ligng3 = ExtractNameFile(OptAff_FileName)
                    Case "DESSIN_NOM_LONG" : ligng3 = OptAff_FileName
                    ' The graphic title is itself expanded, so it may contain % codes.
                    Case "DESSIN_TITRE" : ligng3 = TPL_ReplaceCode(qtyp, Titre_Graphiq, "")
                    Case "FICHIER_NOM_COURT", "NOMFICHIERCOURT" : ligng3 = ExtractNameFile(fic)
                    Case "FICHIER_NOM_LONG", "NOMFICHIERLONG" : ligng3 = fic
                    ' Gives the last folder name in the path of fic; an empty fic gives "".
                    Case "FICHIER_DOSSIER"
                        ligng3 = ""
                        If fic > "" Then
                            ligng2 = ExtractPath(fic)
                            wStrRight(ligng2, "\")
                            nu_fin = InStrRev(ligng2, "\")
                            If nu_fin > 0 Then ligng3 = Mid$(ligng2, nu_fin + 1)
                        End If
                    ' DATE applies its own format to Now and clears wstr(2) so the format is not
                    ' applied a second time. Without a format it uses DateString; HEURE keeps the
                    ' first 5 characters of TimeString.
                    Case "DATE" : If wstr(2) > "" Then ligng3 = VB6.Format(Now, wstr(2)) : wstr(2) = "" Else ligng3 = DateString
                    Case "HEURE" : ligng3 = Left(TimeString, 5)
                    Case "PROG_NOM_LONG", "NOMPROGLONG" : ligng3 = titre_prog
                    Case "PROG_NOM_COURT", "NOMPROGCOURT" : ligng3 = prog_name
                    Case "VERSION" : ligng3 = vers
                    Case "RELEASE" : ligng3 = Revi
                    Case "TITRE" : ligng3 = Etude
                    Case "SP" : ligng3 = IIf(ServicePackNum = 0, "", "SP" & CStr(ServicePackNum))
                    Case "SP_NUM" : ligng3 = CStr(ServicePackNum)
                    Case "AD_RELEASE" : ligng3 = AD_PublicRelease
                    Case "GARBERO_RELEASE" : ligng3 = GARBERO_Release
                    Case "GARBERO_COUNTRY_NUM" : ligng3 = CStr(GARBERO_Country)
                    Case "GARBERO_COUNTRY_NAME" : ligng3 = GARBEROCountry_Name()
                    Case "FIC_CVPRF_AFF" : ligng3 = IIf(Use_FicCvPrf_Aff = 1, Fic_CvPrf_Aff, "")
                    Case "PROFIL_FOURNISSEUR" : ligng3 = ExtractNameFile(Profil_Fournisseur)
                    Case "PDFDEVICE" : ligng3 = PrinterPDF
                    Case "PAGE" ''endroit pour tester l'existence d'une methode
                        ' If Printer.Page cannot be read, the handler sets 1. On screen the page
                        ' is one less but never below 1, so page 3 shows as 2, plus NbPagImp.
                        On Error GoTo prn_notpage

                        nuunit = Printer.Page
                        If qtyp = e_Periph_graph.ecran Then nuunit = maxi(1, nuunit - 1)
prn_sortpage:
                        On Error GoTo 0

                        ligng3 = nuunit + NbPagImp
                    Case "REPERE" : ligng3 = RepPage
                    Case "REPER2" : ligng3 = RepPag2
                    Case "STATS_NB.RUN" : ligng3 = Stats_NbStart
                    Case "STATS_MINUTES" : ligng3 = Stats_UseTime + DateDiff(DateInterval.Minute, Stats_StartDate, Now)
                    Case "NOM.SEQ.TRAC" : ligng3 = NomSeqTrac

                    Case Else
                        wstr(2) = ""
                        ' An unknown name is passed whole, including any ";" parts and with the
                        ' prefix, to ProgCodes; no format is applied afterwards.
                        ligng3 = prefix & intenstr
                        ProgCodes(ligng3, True)
                End Select
                If wstr(2) > "" Then
                    ligng3 = VB6.Format(ligng3, wstr(2))
                End If

        End Select
cwfpass:
        wf = wf & ligng3
        GoTo langcontinue
wfdessus:
        ' Common exit reached once no further "%" is found.
        wf = Replace(wf, "²", "2", 1, -1, CompareMethod.Binary)
        wf = Replace(wf, "€", "E", 1, -1, CompareMethod.Binary)
        Return RTF_DelCMD(wf, False)

' Error target used only by the PAGE lookup.
prn_notpage:
        nuunit = 1 : Resume prn_sortpage

    End Function

    ''' <summary>
    ''' Cycles the display choice 0→1→2→0. The step to 2 happens only if the name resolved by
    ''' FichierDossiers exists; otherwise it goes back to 0. The tooltip is refreshed, and the
    ''' drawing is redone unless NoRedess is set.
    ''' </summary>
    Public Sub imgTPL_S3(ByRef imgTPL As PictureBox, Optional ByRef NoRedess As Boolean = False)
        Select Case Aff_Tpl(nutpl)
            Case 0 : Aff_Tpl(nutpl) = 1
            Case 1 : Aff_Tpl(nutpl) = IIf(FichierExiste(FichierDossiers(TPL_FileName(nutpl), True, True, True), False), 2, 0)
            Case 2 : Aff_Tpl(nutpl) = 0
        End Select

        imgTPL_ToolTipText(imgTPL)

        If Not NoRedess Then redess()
    End Sub

    Public Sub imgTPL_ToolTipText(ByRef imgTPL As PictureBox)
        ' The #n# parts are message codes resolved by MsgNum. The current choice is shown in
        ' uppercase and the others in lowercase, e.g. "<aucun|STANDARD|fichier:NAME>".
        Dim Titre As String, MsgLib As String = "#-636#: #-603#=choix, #-607#=<"
        Dim motaff As String

        motaff = "AUCUN"
        MsgLib = MsgLib & IIf(Aff_Tpl(nutpl) = 0, UCase(motaff), LCase(motaff)) & "|"

        motaff = "STANDARD"
        MsgLib = MsgLib & IIf(Aff_Tpl(nutpl) = 1, UCase(motaff), LCase(motaff))

        Titre = FichierDossiers(TPL_FileName(nutpl), True, True, True)
        ' The file option is listed only when the resolved template file exists.
        If FichierExiste(Titre, False) Then
            motaff = "FICHIER"
            MsgLib = MsgLib & "|" & IIf(Aff_Tpl(nutpl) = 2, UCase(motaff), LCase(motaff)) & ":" & ExtractNameFile(TPL_FileName(nutpl))
        End If


        MsgLib = MsgLib & ">"
        addTooltipToControl(imgTPL, MsgNum(MsgLib, False), False)
    End Sub

    Public Sub Ini_nuTpl()
        ' With sys(20) = 1, index 1 is used unless its display choice is 3; otherwise index 0. For
        ' rac "BL" or "MB", index 0 is always used.
        If sys(20) = 1 Then
            nutpl = IIf(Aff_Tpl(1) = 3, 0, 1)
        Else
            nutpl = 0
        End If
        If rac = "BL" Or rac = "MB" Then nutpl = 0
    End Sub


    ''' <summary>
    ''' Stores the name in the index chosen by sys(20), loads it and sets its display choice to 2
    ''' whatever TPL_Load returns. It then saves the configuration and redraws.
    ''' </summary>
    Public Sub TPL_Charger(ByRef f As String)
        Dim nufic As Short
        nufic = IIf(sys(20) = 1, 1, 0)
        TPL_FileName(nufic) = f
        TPL_Load(nufic)
        Aff_Tpl(nufic) = 2
        TPL_STD_SaveCfg("")
        redess()
    End Sub
End Module
