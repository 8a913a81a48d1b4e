Imports Microsoft.VisualBasic.Compatibility

Partial Module METAL

#Region "SectionForme"

#Region "Loader"
    '    *** lit une SECTION en m
    Public Sub profcar_metre(ByRef p As String, ByRef ref As Single _
, ByRef NPROFIL As Short _
, ByRef car As Tcar _
, ByRef pro As Tprof _
, Optional ByRef erro As Short = 0)
        '##ModelId=429A0FBC0214
        profcar_unité(p, ref, NPROFIL, car, pro, erro, 1000.0)
    End Sub

    '    *** lit une SECTION en mm
    Public Sub profcar_mm(ByRef p As String, ByRef ref As Single _
, ByRef NPROFIL As Short _
, ByRef car As Tcar _
, ByRef pro As Tprof _
, Optional ByRef erro As Short = 0)
        '##ModelId=429A0FBC01A3
        profcar_unité(p, ref, NPROFIL, car, pro, erro, 1)
    End Sub
#End Region

    '*** renvoie le nom de l'OTUA ***
    '##ProgramFlowAttribute(0)
    Public Function NomOTUAprof(ByRef syntaxe As String _
    , ByRef pro As Tprof _
    , ByRef nuprf As Short _
    , Optional ByRef f As Single = 1000.0#) As String
        '##ModelId=4286AF450099
        Dim i As Short, gam As String = ""
        Dim temp As String, go As Boolean, detdim As Boolean
        Dim ex As Short, pro_temp As Tprof, ref As Single
        Dim res As String, p As String, carac As String, deb As Short, fin As Short
        Dim car As Tcar
        res = syntaxe
        If nuprf <> 0 Then
            ex = Math.Abs(nuprf) \ 101
            PROFlab(nuprf, gam, ref)
            ' The characteristics are looked up only when the template contains %SX or %G, in any case;
            ' otherwise car keeps its default values.
            If InStr(UCase(syntaxe), "%SX") > 0 Or InStr(UCase(syntaxe), "%G") > 0 Then
                car = car_nuprf(nuprf)
            End If
        End If

        '*** dim. utilisees pour les parametres et par defaut avec la section reelle ***
        With pro_temp
            .b = pro.b * f
            ' Only the height is rounded, to 5 decimals, before scaling. Example with f = 1000: h
            ' = 0.3 becomes 300.
            .h = Math.Round(pro.h, 5) * f
            .r = pro.r * f
            .tw = pro.tw * f
            .tf = pro.tf * f
            .typ = pro.typ
            .indice = pro.indice
        End With
        ' Each pass substitutes one %...% pair and rescans from the start. The loop stops when no
        ' % is left or after 50 passes, leaving any further % in the text.
        Do
            '** S'il n'y a qu'un seul %, il s'agit d'une erreur **
            '** Dans ce cas le % est supprime du texte

            deb = InStr(res, "%")
            If deb > 0 Then
                fin = InStr(deb + 1, res, "%")
                If fin > 0 Then
                    '*** recupere l'expression entre les %    %  ***
                    temp = UCase(Mid(res, deb + 1, fin - deb - 1))
                    ' The factor is reset for each placeholder, so the default scaling only
                    ' reaches the dimensions copied into pro_temp. REF and SX values are used as
                    ' is unless the placeholder carries its own factor.
                    f = 1.0#
                    go = False
                    p = ""
                    carac = ""
                    '** test format **
                    ex = InStr(temp, "_\")
                    ' "_\n" divides by n and marks the value for truncation. A zero or unreadable
                    ' n keeps the factor at 1. Example: %H_\10% with h = 0.3 m and f = 1000 gives
                    ' 300 / 10 = 30.
                    If ex Then
                        f = Val(Mid(temp, ex + 2))
                        ' go is cleared for each placeholder, so only values marked by "_\" are
                        ' truncated.
                        go = True
                        If f = 0 Then
                            f = 1.0#
                        Else
                            f = 1.0# / f
                        End If
                    End If
                    ' "_*n" sets the factor outright and overrides a "_\" in the same placeholder,
                    ' but truncation still applies.
                    ex = InStr(temp, "_*")
                    If ex Then f = Val(Mid(temp, ex + 2))

                    '** test format det dimension **
                    ex = InStr(temp, "_F")
                    If ex Then
                        ' The format is everything after "_F" up to the closing %, already
                        ' upper-cased, including any later options.
                        p = Mid(temp, ex + 2)
                    End If

                    '** enleve toutes les determination complementaires **
                    ex = InStr(temp, "_")
                    ' Only the text before the first "_" selects the value.
                    If ex Then temp = Left(temp, ex - 1)
                    Dim o As Single
                    o = 0.0#
                    ' TYP inserts the section index text without scaling or formatting.
                    If UCase(temp) = "TYP" Then
                        carac = Trim(pro_temp.indice)
                    Else
                        Select Case UCase(temp)
                            Case "BMAX"
                                '  en T :        b = aile  h = hauteur total de l'âme
                                '  en O, U: h = hauteur total : côté + r+t
                                '           b = largeur extérieure = côté plat + 2*r + 2*épaisseur
                                '  en C, K : h = hauteur totale     b = largeur totale
                                Select Case pro_temp.typ
                                    ' BMAX and BMIN give a value only for K and R shapes. Other
                                    ' shapes leave 0, which is still formatted into the name.
                                    Case e_SectionForm.K, e_SectionForm.R
                                        o = Math2d.maxi(pro_temp.h, pro_temp.b)
                                End Select
                            Case "BMIN"
                                Select Case pro_temp.typ
                                    Case e_SectionForm.K, e_SectionForm.R
                                        o = Math2d.mini(pro_temp.h, pro_temp.b)
                                End Select
                            Case "B", "D"
                                '  en O, U : h = hauteur totale = larg. ext. - t (=> rayon ext.)
                                '  en T, C, K, R: b = largeur totale
                                If pro_temp.typ = e_SectionForm.O Then
                                    o = pro_temp.h
                                Else
                                    o = pro_temp.b
                                End If
                            Case "EA", "E"
                                '  épaisseur de l'âme ea
                                o = pro_temp.tw
                            Case "H", "HT"
                                '  hauteur total de la section en T, C, K,U, O : h
                                '  hauteur total : côté + r+t
                                o = pro_temp.h
                            Case "ES"
                                '  épaisseur d'une semelle
                                If pro_temp.typ = e_SectionForm.T Then
                                    ' For a T, the flange thickness is the smaller of tf and h -
                                    ' tf. Example: h = 100, tf = 12 gives 12.
                                    o = Math2d.mini(pro_temp.tf, pro_temp.h - pro_temp.tf)
                                Else
                                    o = pro_temp.tf
                                End If
                            Case "HA"
                                '  HAUTEUR DE L'AME :
                                '   si I, K,:  h - 2 tf
                                '   si T : h - tf
                                '   si O : h - 2 tw
                                Select Case pro_temp.typ
                                    Case e_SectionForm.I, e_SectionForm.K
                                        ' Example: h = 300, tf = 10.7 gives 278.6.
                                        o = pro_temp.h - 2 * pro_temp.tf
                                    Case e_SectionForm.O
                                        o = pro_temp.h - 2 * pro_temp.tw
                                    Case e_SectionForm.T
                                        o = pro_temp.h - pro_temp.tf
                                    Case Else
                                        o = pro_temp.h
                                End Select
                            Case "R"
                                '  en o : bo(h=2Ro)=o; en U, T, C, K, R : ro ou Rm (rayon moyen ou hors peinture)
                                If pro_temp.typ = e_SectionForm.O Then
                                    o = pro_temp.h / 2

                                Else
                                    o = pro_temp.r

                                End If
                            Case "GAM"
                                ' An empty range name leaves carac empty, so the numeric branch
                                ' below writes a formatted 0 instead.
                                carac = gam
                            Case "REF"
                                o = ref
                            Case "SX", "G"
                                o = car.a
                        End Select
                        If InStr(p, ",") Then
                            '*** traite le format de double
                            '*** on va enlever les virgule devant la spec de format ***
                            detdim = True
                            p = COMMUN.ChgComma(p)
                        End If
                        If carac = "" Then
                            '*** format double et texte precise ,nn ***
                            o = o * f
                            ' Int rounds down, e.g. 28.7 becomes 28.
                            If go Then o = Int(o)
                            carac = COMMUN.ChgComma(VB6.Format(o, p))
                        End If
                    End If
                    res = Left(res, deb - 1) & carac & Mid(res, fin + 1)
                    If detdim Then
                        res = COMMUN.Replace(res, ".", ",")
                        If StrRight(res, ",") Then
                            res = Left(res, Len(res) - 1)
                        End If
                    End If
                Else
                    ' A lone % is overwritten by Chr(0) so the next InStr no longer finds it.
                    ' These markers are handed to remplace after the loop.
                    Mid(res, deb, 1) = Chr(0)
                End If
            End If
            i += 1
        Loop Until deb = 0 Or i = 50
        remplace(res, Chr(0), "")
        NomOTUAprof = res
    End Function

#End Region

    '*** lit un fichier de boulon e met les donnees dans un structure de type TPGE ==> Objet ****
    '##ProgramFlowAttribute(0)
    Public Function LireFicBou(Optional ByRef f$ = "" _
                               , Optional ByRef NoMsgFileNoExist As Boolean = False _
                               ) As Boolean
        '##ModelId=429A0FBC0241
        If f = "" Then f = "ORDINAIR"
        Dim Fichier As String

        ' dprg is prepended as is. f is ByRef, so an empty name comes back to the caller as
        ' ORDINAIR.
        Fichier = dprg & f & ".BLB"
        If Dir(Fichier) > "" Then
            LoadFicBou(Fichier, kPVs, libbou, libbouXST, nclas, Clas, nbou, bou, kPVu)
            ' The bolt globals change only when the file exists; otherwise the previous set stays
            ' loaded.
            ficbou = f
            LireFicBou = True
        Else
            If Not NoMsgFileNoExist Then
                MsgFileNoExist(Fichier)
            End If
            LireFicBou = False
        End If
    End Function

    '*** lit un fichier de boulon ****
    '##ProgramFlowAttribute(0)
    Public Function FicBou_LireLibBou(ByRef f$ _
   ) As String
        '##ModelId=42FF005E012C
        Dim libbou1 As String, ff As String, libbou11 As String = "", libbou22 As String
        ' These locals shadow the module-level nclas, so reading a label leaves the loaded bolt
        ' set untouched.
        Dim nclas As Short, i As Short
        Dim kpv As Single, ref As Single

        libbou1 = ""
        libbou22 = ""
        ff = dprg & f & ".BLB"
        If FichierExiste(ff) Then
            i = FreeFile()
            FileOpen(i, ff, OpenMode.Input)

            Input(i, libbou11)
            Input(i, kpv)
            ' The second header field is the file version.
            If kpv = 1 Then
                Input(i, nclas)
                Input(i, ref)
                Input(i, libbou1)
                libbou22 = libbou1
            Else
                Input(i, nclas)
                Input(i, ref)
                Input(i, libbou1)
                Input(i, libbou22)
            End If

            FileClose(i)

            FicBou_LireLibBou = libbou1

        Else

            ' A missing file returns the name itself as the label.
            FicBou_LireLibBou = f
        End If


    End Function


    '****  lit un fichier de boulon   *****
    '##ProgramFlowAttribute(0)
    Public Sub LoadFicBou(ByRef ff$, ByRef kPVs As Single, ByRef lib1 As String, ByRef lib2 As String, ByRef nCLS As Short, ByRef LstClas() As Tclas, ByRef nb_bou As Short, ByRef LstBou() As Tbou, ByRef kPVu As Single)
        '##ModelId=429A0FBC0242
        '****  lit un fichier de boulon   *****
        Dim fb As Short, L As String, j As Short, res() As String, i As Short, valeur As Single, v$
        Dim vers As Single, nc As Short, nbf As Short

        ' kPVu is reset so that a file without a KPVU line yields 0.
        kPVu = 0
        fb = FreeFile()
        FileOpen(fb, ff, OpenMode.Input)

        ReDim res(10)
        Input(fb, L)

        Input(fb, vers)
        ' A version 1 header holds one label, copied into lib2. Any other version reads a second
        ' label.
        If vers = 1 Then
            Input(fb, nc)
            Input(fb, kPVs)
            Input(fb, lib1)
            lib2 = lib1
        Else
            Input(fb, nc)
            Input(fb, kPVs)
            Input(fb, lib1)
            Input(fb, lib2)
        End If
        ' Only the first 12 classes are kept. LstClas and LstBou are filled from index 1 and must
        ' reach index 12.
        nCLS = IIf(nc < 12, nc, 12)

        For i = 1 To nc
            If i <= 12 Then
                With LstClas(i)
                    Input(fb, .ClasBou)
                    Input(fb, .sig)
                    ' Strengths start at 0 and ductility at Normal until a CLS line sets them.
                    .fub = 0
                    .fyb = 0
                    .ductilité = e_ductilité.Normal
                End With
            Else
                Input(fb, v)
                Input(fb, v)
            End If
        Next

        '*** eme ligne ***
        Input(fb, nb_bou)
        nbf = nb_bou
        If nb_bou > 12 Then nb_bou = 12
        For i = 1 To nb_bou
            With LstBou(i)
                Input(fb, .diabou)
                Input(fb, .surf)
                Input(fb, .DiaRond)
                Input(fb, .DiaTrou)
                Input(fb, .DiaCle)
                .EpRond = 0
                .Hcle = 0
            End With
        Next
        For i = nb_bou + 1 To nbf
            Input(fb, v)
            Input(fb, v)
            Input(fb, v)
            Input(fb, v)
            Input(fb, v)
        Next
        ' Only version 2 files carry one extra comma-separated line per bolt for EpRond and Hcle.
        ' Other versions leave both at 0.
        If vers = 2 Then
            For i = 1 To nb_bou
                L = LineInput(fb)
                DecompString(L, ",", 10, res, j, False)
                LstBou(i).EpRond = dblVal(res(1))
                LstBou(i).Hcle = dblVal(res(2))
            Next
            For i = nb_bou + 1 To nbf
                L = LineInput(fb)
            Next
        End If
        ReDim res(100)
        Do While Not EOF(fb)

            L = LineInput(fb)
            ' Trailing lines are space-separated keyword lines, e.g. "KPVU 1.2" or "CLS 8.8 FYB
            ' 640 FUB 800 DUC N". j is the field count.
            DecompString(L, " ", 0, res, j, True)
            valeur = Val(res(2))
            Select Case res(1)
                Case "KPVU"
                    kPVu = valeur
                Case "CLS"
                    'rechercher si cette classe existe déjà
                    Dim nuclas As Short
                    nuclas = 0
                    For i = 1 To nCLS
                        ' Classes match by exact Single equality on the Val result, and Val always
                        ' reads a dot as the decimal separator.
                        If LstClas(i).ClasBou = valeur Then
                            nuclas = i
                            Exit For
                        End If
                    Next
                    ' An unknown class is appended while fewer than 12 exist; beyond that its line
                    ' is ignored.
                    If nuclas = 0 And nCLS < 12 Then
                        nCLS = nCLS + 1
                        LstClas(nCLS).ClasBou = valeur
                        nuclas = nCLS
                    End If
                    If nuclas > 0 Then
                        With LstClas(nuclas)
                            ' Fields after the class come as keyword/value pairs; unknown keywords
                            ' are skipped.
                            For i = 3 To j Step 2
                                valeur = Val(res(i + 1))
                                Select Case res(i)
                                    Case "FYB"
                                        .fyb = valeur
                                    Case "FUB"
                                        .fub = valeur
                                    Case "DUC"
                                        v = UCase(res(i + 1))
                                        If v = "N" OrElse v = "NORMAL" Then
                                            .ductilité = e_ductilité.Normal
                                        ElseIf v = "F" OrElse v = "FAIBLE" Then
                                            .ductilité = e_ductilité.Faible
                                        Else
                                            ' Any other DUC text goes through Val, so a number
                                            ' sets the enum value directly and a word gives 0.
                                            .ductilité = valeur
                                        End If
                                End Select
                            Next
                        End With
                    End If
            End Select
        Loop

        FileClose(fb)
    End Sub


    '*** renvoie le DP en mm du boulon associé à une aile de cornière
    '##ProgramFlowAttribute(0)
    Public Function DiaBou_DimAile(ByRef dim_aile As Single) As Single
        '##ModelId=42FF02320050
        Dim a As Short
        a = rech_id_bou(dim_aile)
        ' No matching angle size returns 0.
        If a > 0 Then
            DiaBou_DimAile = bou(a).diabou
        End If
    End Function


    '*** renvoie l'id de la trusq qui correspond a la dimension de l'aile
    '##ProgramFlowAttribute(0)
    Public Function rech_id_trusq(ByRef dim_aile As Single) As Short
        '##ModelId=42FF033E0196

        Dim i As Short
        For i = 1 To Nb_Trusq_L
            ' Exact Single comparison; 0 when no size matches.
            If dim_aile = Trusq_L(i).dim_aile Then
                rech_id_trusq = i
                Exit Function
            End If
        Next
        rech_id_trusq = 0
    End Function

    '*** renvoie l'id du boulon qui correspond a la dimension de l'aile
    '##ProgramFlowAttribute(0)
    Public Function rech_id_bou(ByRef dim_aile As Single) As Short
        '##ModelId=42FF034C0177
        Dim dim_mm As Short
        Dim i As Short
        ' dim_aile is expected in metres. It is scaled to whole millimetres in a Short, so a value
        ' above 32.767 throws an overflow instead of matching. Example: 0.1 gives 100.
        dim_mm = dim_aile * 1000
        For i = 1 To Nb_Trusq_L
            ' An entry matches either the millimetre value or the raw value as given. The first
            ' match wins, and no match returns 0.
            If dim_mm = Trusq_L(i).dim_aile Or Trusq_L(i).dim_aile = dim_aile Then
                rech_id_bou = Trusq_L(i).id_bou
                Exit Function
            End If
        Next

    End Function

    '*** initialise une combo box avec une liste de classes de boulons ***
    Public Sub IniCmbBouQual(ByRef cmb As System.Windows.Forms.ComboBox _
                             , Optional ByRef NuBouQual As Short = -2 _
                             )
        '##ModelId=4349009E01C2
        Dim i As Short
        With cmb
            .Items.Clear()
            For i = 1 To nclas

                ' Entries follow Clas order, so SelectedIndex + 1 is the class number.
                .Items.Add(ChgComma(Clas(i).ClasBou))

            Next
            ' NuBouQual is a 1-based class number. 0 clears the selection, and the default -2
            ' leaves none after Clear.
            If NuBouQual <= .Items.Count And NuBouQual > -2 Then
                .SelectedIndex = NuBouQual - 1

            End If
        End With
    End Sub

    '*** Convertit une classe en numero de classe (nuCLS)
    ' sur erreur affiche le message d'erreur et renvoie 1
    '##ProgramFlowAttribute(0)
    Public Function BouCls2nuCLS(ByRef BouClasse As Single _
   , Optional ByRef NoAffMsg As Boolean = False _
                                 ) As Short
        '##ModelId=4361032801A4

        Dim nco As Short
        For nco = 1 To nclas
            If Clas(nco).ClasBou = BouClasse Then
                BouCls2nuCLS = nco
                Exit Function
            End If
        Next
        If Not NoAffMsg Then
            affmsg(-75, BouClasse)
        End If
        ' A missing class falls back to number 1, which is valid only when at least one class is
        ' loaded.
        BouCls2nuCLS = 1
    End Function

    '*** convertit un diametre de boulon en numero de boulon de la base
    '  Si le diametre n'est pas trouve renvoie 1
    '  en fonction de NoAffMsg : affiche un message d'erreur
    '##ProgramFlowAttribute(0)
    Public Function BouDia2nuBOU(ByRef dia As Short _
   , Optional ByRef NoAffMsg As Boolean = False _
                                 ) As Short
        '##ModelId=43610355014A

        Dim nct As Short
        For nct = 1 To nbou
            If bou(nct).diabou = dia Then
                BouDia2nuBOU = nct
                Exit Function
            End If
        Next
        If Not NoAffMsg Then
            affmsg(-76, dia)
        End If
        ' A missing diameter falls back to number 1, which is valid only when at least one bolt is
        ' loaded.
        BouDia2nuBOU = 1

    End Function

    '##ProgramFlowAttribute(0)
    Public Sub IniTitreTypSec()
        '##ModelId=4297010702E8

        titretypsec(0) = msgout(-585)
        ' titretypsec must already reach index 9. Entry 2 stays empty.
        titretypsec(1) = "forme I"
        titretypsec(2) = ""
        titretypsec(3) = "tube rectang."
        titretypsec(4) = "circulaire"
        titretypsec(5) = "rectangle plein"
        titretypsec(6) = "DoubleL-Té"
        titretypsec(7) = "cornière simple"
        titretypsec(8) = "U à plat"
        titretypsec(9) = "U debout"

    End Sub


    '***** sauvegarde une section dans un fichier de sauvegarde ****
    '##ProgramFlowAttribute(0)
    Public Sub SaveSec(ByRef nusav As Short, ByRef nom As String _
                       , ByRef sec As t_section _
                       , Optional ByRef SaveAsAD As Boolean = False _
                       )
        '##ModelId=424C00AB037A
        Dim prof As String, e As Single, p2$, l$, p3$

        If sec.nuprf Then
            PROFlab(sec.nuprf, prof, e)
            p2 = ChgComma(e)
            '*** identification des fers DOUBLE T derriere ***
            If SaveAsAD Then
                ' If the conversion fails, the section's own range and reference are saved.
                If Prof_melody2effel(l, p3, prof, e) Then
                    prof = l
                    p2 = p3
                End If
            End If
            PrintLine(nusav, "  " & nom & "  PRF " & prof & " " & p2)
        Else
            '***** sauvegarde des caracteristiques dimensionnelles de la section ****
            Print(nusav, "  " & nom & " DIM " & ChgComma(sec.pro.typ & " " & sec.pro.b & " " & sec.pro.h & " " & sec.pro.tf & " " & sec.pro.tw & " " & sec.pro.r))
            ' The b_inf and tf_inf pair goes on the same line only when non-zero, in the order
            ' LoadSec_m reads it after typ b h tf tw r.
            If sec.pro.b_inf > 0 Or sec.pro.tf_inf > 0 Then
                Print(nusav, "  " & ChgComma(sec.pro.b_inf & " " & sec.pro.tf_inf))
            End If
            ' PrintLine ends the record that Print started.
            PrintLine(nusav, "  ")
        End If
    End Sub

    '**** lit une section dans un fichier de sauvegarde (lecture en metre)  **
    '##ProgramFlowAttribute(0)
    Public Sub LoadSec_m(ByRef sec As t_section _
                         , Optional ByRef GamDef As String = "" _
                         , Optional ByRef RefDef As Single = 0 _
                         , Optional ByRef i As Short = 2 _
                         , Optional ByRef coefDim As Single = 1 _
                         )
        '##ModelId=424C002C02A5
        Dim ba As Short, ea As Short, go As Boolean

        ' i is the keyword's index in the parsed tokens, and the values follow it.
        Select Case xac(i)
            Case "PRF"
                go = True
                ' The conversion test looks at token 2, not at i, so it runs only when PRF sits
                ' there.
                If xac(2) = "PRF" Then
                    xac(i + 1) = UCase(xac(i + 1))
                    profenr(xac(i + 1), xas(i + 2), ba, ea)
                    If ea Then
                        ' The converted range and reference overwrite the shared tokens. On
                        ' failure the defaults are used instead.
                        go = Prof_effel2melody(xac(i + 1), xac(i + 2), xac(i + 1), xas(i + 2))
                        If go = False Then
                            xac(i + 1) = GamDef
                            xas(i + 2) = RefDef
                        End If
                    End If
                End If
                profcar_metre(xac(i + 1), xas(i + 2), sec.nuprf, sec.car, sec.pro, 0)
            Case "DIM"
                sec.nuprf = 0
                sec.pro.typ = CType(xai(i + 1), e_SectionForm)
                ' coefDim scales every stored dimension, e.g. 0.001 turns a stored 300 into 0.3.
                sec.pro.b = xas(i + 2) * coefDim
                sec.pro.h = xas(i + 3) * coefDim
                sec.pro.tf = xas(i + 4) * coefDim
                sec.pro.tw = xas(i + 5) * coefDim
                sec.pro.r = xas(i + 6) * coefDim
                sec.pro.b_inf = xas(i + 7) * coefDim
                sec.pro.tf_inf = xas(i + 8) * coefDim
                ' car is recomputed from the dimensions; b_inf and tf_inf are not passed to
                ' CarGeo.
                CarGeo(sec.pro.typ, sec.pro.h, sec.pro.tw, sec.pro.b, sec.pro.tf, sec.car)
        End Select
    End Sub

    '**** lit une section dans un fichier de sauvegarde  (lecture en mm)  *****
    '##ProgramFlowAttribute(0)
    Public Sub LoadSec_mm(ByRef sec As t_section _
                        , Optional ByRef GamDef As String = "" _
                        , Optional ByRef RefDef As Single = 0 _
                        , Optional ByRef i As Short = 2 _
                        )
        '##ModelId=424C002C03BA
        Dim go As Boolean, erro As Short

        Select Case xac(i)
            Case "PRF"
                xac(i + 1) = UCase(xac(i + 1))
                ' A range that QnuGam does not know is tried through the conversion, falling back
                ' to the defaults.
                If QnuGam(xac(i + 1)) = 0 Then
                    go = Prof_effel2melody(xac(i + 1), xac(i + 2), xac(i + 1), xas(i + 2))
                    If go = False Then
                        xac(i + 1) = GamDef
                        xas(i + 2) = RefDef
                    End If
                End If

                profcar_mm(xac(i + 1), xas(i + 2), sec.nuprf, sec.car, sec.pro, erro)
                erro_affmsg(erro, xac(i + 1), xas(i + 2))
                ' This retry runs only when a default range is given, and its literal 0 means a
                ' failure there is not reported.
                If erro And GamDef > "" Then profcar_mm(GamDef, RefDef, sec.nuprf, sec.car, sec.pro, 0)
            Case "DIM"
                sec.nuprf = 0
                sec.pro.typ = CType(xai(i + 1), e_SectionForm)
                ' Only the five dimensions are set here. sec.car, b_inf and tf_inf keep whatever
                ' they held.
                sec.pro.b = xas(i + 2)
                sec.pro.h = xas(i + 3)
                sec.pro.tf = xas(i + 4)
                sec.pro.tw = xas(i + 5)
                sec.pro.r = xas(i + 6)
        End Select
    End Sub

End Module
