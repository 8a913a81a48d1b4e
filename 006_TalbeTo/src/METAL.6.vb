' Computes prices per cubic metre and per linear metre for profile and rail sections. It also
' reads and writes the coating and rail tables, fills combo boxes from them, builds section labels
' and rescales section properties. The price path is prfPrix* to SecPrixML, then SecPrixM3, which
' starts from the material price and overrides it from the profile price file or the rail pricing.
' The shared tables rev/NbRev and tab_rail/NbRail must be loaded by REV_Load and LitFicRail before
' REV_IniCmb, Rail_ini_cmb, LibelléRail or QNomProf read them.
Imports VB = Microsoft.VisualBasic
Imports System.math
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Module METAL


''' <summary>
''' Packs the loose profile number, profile and properties into a t_section so callers without one
''' can reach SecPrixM3.
''' </summary>
Public Function prfPrixM3(ByRef nuprf As Short, ByRef pro As Tprof, ByRef car As Tcar, ByVal numat As Byte) As Single
    Dim s As t_section
    s.car = car
    s.nuprf = nuprf
    s.pro = pro
    prfPrixM3 = SecPrixM3(s, numat)
End Function

''' <summary>
''' Same packing as prfPrixM3, but returns the per-metre price through SecPrixML.
''' </summary>
Public Function prfPrixML(ByRef nuprf As Short, ByRef pro As Tprof, ByRef car As Tcar, ByVal numat As Byte) As Single
    Dim s As t_section
    s.car = car
    s.nuprf = nuprf
    s.pro = pro
    prfPrixML = SecPrixML(s, numat)
End Function

''' <summary>
''' The per-metre price is the per-m3 price times the area car.a; for example, 1000 per m3 with a =
''' 0.005 gives 5. A zero or negative area gives 0.
''' </summary>
Public Function SecPrixML(ByRef sec As t_section, Optional ByVal numat As Byte = 0) As Single
    If sec.car.a > 0 Then
        SecPrixML = SecPrixM3(sec, numat) * sec.car.a
    Else
        SecPrixML = 0
    End If
End Function

Public Function SecPrixM3(ByRef sec As t_section, ByVal numat As Byte) As Single
    Dim PrixBase As Single
    Dim MatDensite As Single
    Dim i As Short
    Dim k As Short
    Dim npr As Short
    Dim car As Tcar
    Dim pro As Tprof

    ' The material price is the result whenever nuprf is 0, or when no branch below replaces it.
    SecPrixM3 = NuMatPrixM3(numat)
    ' Material 0 takes the fixed density 7850; otherwise the library density d is scaled by 1000,
    ' so d = 2.7 gives 2700.
    If numat = 0 Then
        MatDensite = 7850
    Else
        MatDensite = COMMUN.Materiau(numat).d * 1000
    End If
    car = New Tcar
    pro = New Tprof
    If sec.nuprf <> 0 Then

        ' Numbers below 30000, including negative ones, are profiles; 30000 and above go to the
        ' rail pricing.
        If sec.nuprf < 30000 Then
            ' The range index is the absolute profile number integer-divided by 101, so 1523 gives
            ' range 15.
            npr = System.Math.Abs(CShort(sec.nuprf \ 101))
            i = npr

            ' Each profile has its own record in the price file, keyed by its absolute number. A
            ' zero value means no specific price and falls back to the range default.
            FileGet(nufic_prx_prf, PrixBase, System.Math.Abs(sec.nuprf))
            If PrixBase <> 0 Then
                ' A kg price is multiplied by density (1.2 × 7850 = 9420). An m3 price is used as
                ' is. A metre price is divided by the area from profcar_metre and left at the
                ' material price if that area is not positive.
                Select Case gam(i).ModePrixRef
                    Case e_ModePrixRef.kg
                        SecPrixM3 = PrixBase * MatDensite
                    Case e_ModePrixRef.m3
                        SecPrixM3 = PrixBase
                    Case e_ModePrixRef.ml
                        Call profcar_metre("?", 0, sec.nuprf, car, pro, 0)
                        If car.a > 0 Then
                            SecPrixM3 = PrixBase / car.a
                        End If
                End Select
            Else
                ' A range default of 0 keeps the material price. A positive default is a per-kg
                ' value, applied only when a material number is given. A negative default is a
                ' per-m3 value used as its absolute value.
                If gam(i).PrixDefaut <> 0 Then
                    If gam(i).PrixDefaut > 0 Then
                        If numat > 0 Then
                            SecPrixM3 = gam(i).PrixDefaut * MatDensite
                        End If
                    Else
                        SecPrixM3 = System.Math.Abs(gam(i).PrixDefaut)
                    End If
                End If
            End If
        Else
            ' The rail number is the absolute value minus 30000, so 30004 gives rail 4; the
            ' section's own area goes to Rail_PrixM3.
            k = Math.Abs(sec.nuprf) - 30000
            SecPrixM3 = Rail_PrixM3(k, sec.car.a, numat)
        End If
    End If
End Function

''' <summary>
''' Material 0 is mapped to nuMatAcier before the library lookup.
''' </summary>
Public Function NuMatPrixM3(ByVal nu As Short) As Single
    'Renvoi le prix du m3 du materiau du numero nu
    '(de la bibliothèque de matériaux)
    NuMatPrixM3 = MatPrixM3(Materiau(IIf(nu = 0, nuMatAcier, nu)))
End Function

''' <summary>
''' Always writes the user file in the standard folder, even when the table came from the program
''' folder.
''' </summary>
Public Sub REV_Save()
    Dim fic As Short
    Dim i As Short
    Dim j As Integer
    FicRevetement = dSTANDARD & "USER_REV.MLX"
    fic = FreeFile()
    FileOpen(fic, FicRevetement, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
    ' The header holds the count followed by 1 text field and 5 numeric fields per record;
    ' REV_Load reads these counts back to parse each record.
    Call WriteLine(fic, NbRev, 1, 5)

    For i = 1 To NbRev
        j = i
        ' Fields are comma separated and read back with Input, so the name is quoted to keep a
        ' comma inside it within its field.
        Call PrintLine(fic, Chr(34) & Trim(rev(j).nom) & Chr(34) & "," & rev(j).Color & "," & _
            ChgComma(rev(j).prix, "", "", "", "", "", "") & "," & _
            ChgComma(rev(j).ep, "", "", "", "", "", "") & "," & _
            ChgComma(rev(j).PP, "", "", "", "", "", "") & "," & _
            ChgComma(rev(j).cfr, "", "", "", "", "", ""))
    Next i
    Call FileClose(fic)
End Sub

''' <summary>
''' Prefers the user file and falls back to REV.MLX in the program folder. If neither exists, it
''' exits with NbRev left at 0.
''' </summary>
Public Sub REV_Load()
    Dim i As Short
    Dim fic As Short
    Dim nbParName As Short
    Dim nbParValue As Short
    Dim j As Short


    Dim Parname() As String
    Dim ParValue() As Double
    NbRev = 0
    FicRevetement = dSTANDARD & "USER_REV.MLX"
    If Not My.Computer.FileSystem.FileExists(FicRevetement) Then
        FicRevetement = dprg & "REV.MLX"
    End If
    If Not FichierExiste(FicRevetement, True) Then Exit Sub
    fic = FreeFile()
    FileOpen(fic, FicRevetement, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
    Input(fic, NbRev)
    Input(fic, nbParName)
    Input(fic, nbParValue)
    ' Arrays are sized from the header with spare room. Fields past the first name and five values
    ' are still read, which keeps later records aligned, but they are ignored. Values never read
    ' stay 0.
    ReDim Parname(nbParName + 10)
    ReDim ParValue(nbParValue + 10)
    ' Records beyond 100 are never read.
    If NbRev > 100 Then NbRev = 100
    For i = 1 To NbRev
        For j = 1 To nbParName
            Input(fic, Parname(j))
        Next j
        For j = 1 To nbParValue
            Input(fic, ParValue(j))
        Next j
        With rev(i)
            .nom = Parname(1)
            .Color = ParValue(1)
            .prix = ParValue(2)
            .ep = ParValue(3)
            .PP = ParValue(4)
            .cfr = ParValue(5)
        End With
    Next i
    Call FileClose(fic)
End Sub
''' <summary>
''' Lists, in this order: an optional "=Poutre" entry with item data -1, an optional first entry
''' with data 0, then each shown coating with its table index as data. Selection is done by item
''' data.
''' </summary>
Public Sub REV_IniCmb(ByRef cmb As ComboBox, Optional ByVal NuRevDefaut As Short = 0, Optional ByRef AffRevEp As Boolean = True, Optional ByRef AffRevPp As Boolean = True, Optional ByRef NomIndex0 As String = "Aucun", Optional ByRef NoClear As Boolean = False, Optional ByRef RevDePOUTRE As Boolean = False)

    Dim i As Short
    Dim j As Short
    Dim NuIntial As Short
    Dim NomAff As String
    Dim SelOk As Boolean
    j = 0

    With cmb
        If Not NoClear Then .Items.Clear()
        If RevDePOUTRE Then
            .Items.Add(Cmb_Item_SubItem("=Poutre", "=POUTRE", False))
            SetItemData(cmb, .Items.Count - 1, -1)
        End If

        If NomIndex0 > "" Then
            .Items.Add(Cmb_Item_SubItem(NomIndex0, NomIndex0, False))
            SetItemData(cmb, .Items.Count - 1, 0)
        End If

        For i = 1 To NbRev
            SelOk = True
            ' Coatings with a positive ep or PP are hidden when their flag is off, but the default
            ' coating is always kept so it can be selected.
            If rev(i).ep > 0 And Not AffRevEp Then SelOk = False
            If rev(i).PP > 0 And Not AffRevPp Then SelOk = False
            If i = NuRevDefaut Then SelOk = True
            If SelOk Then
                NomAff = Trim(rev(i).nom)
                .Items.Add(Cmb_Item_SubItem(NomAff, NomAff, False))
                SetItemData(cmb, .Items.Count - 1, i)
            End If
        Next i
        ' The last item whose data equals NuRevDefaut is selected; with no match, j stays 0 and
        ' the first item is selected. Items kept by NoClear are scanned too.
        For NuIntial = 0 To .Items.Count - 1
            If GetItemData(cmb, NuIntial) = NuRevDefaut Then j = NuIntial
        Next NuIntial
        .SelectedIndex = j
    End With
End Sub


''' <summary>
''' Prefers the user rail file; the fallback file in the program folder uses the old format without
''' price, colour, name and trailing value. If neither exists, a message is shown and NbRail stays
''' 0.
''' </summary>
Public Sub LitFicRail()
    Dim i As Short, j As Short, ncar As Short
    Dim ncarFin As Single
    Dim fic As String
    Dim nfic As Short
    Dim bOldFormat As Boolean
    NbRail = 0
    fic = dtrv & "U_Rails.rlx"
    If Not My.Computer.FileSystem.FileExists(fic) Then
        fic = dprg & "rails.rlx"
        bOldFormat = True
    End If
    If Dir(fic) = "" Then
        Call affmsg(-1, fic, "", "", "")
        Exit Sub
    End If
    nfic = FreeFile()
    FileOpen(nfic, fic, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
    Input(nfic, NbRail)
    ' Records beyond 30 are never read.
    If NbRail > 30 Then NbRail = 30
    For i = 1 To NbRail
        j = i
        If bOldFormat Then
            ' The leading value of each record is the record number written by SavFicRail; it is
            ' read only to skip it.
            Input(nfic, ncar)
            Input(nfic, tab_rail(j).diam_galet)
            Input(nfic, tab_rail(j).haut_ame)
            Input(nfic, tab_rail(j).larg_bou)
            Input(nfic, tab_rail(j).larg_util)
            Input(nfic, tab_rail(j).sect_diam)
            Input(nfic, tab_rail(j).eff_adm)
            Input(nfic, tab_rail(j).poids)
            Input(nfic, tab_rail(j).ep_ame)
            Input(nfic, tab_rail(j).ep_sem)
            Input(nfic, tab_rail(j).f2)
            Input(nfic, tab_rail(j).f3)
            Input(nfic, tab_rail(j).larg_sem)
            Input(nfic, tab_rail(j).haut_bou)
            Input(nfic, tab_rail(j).H2)
        Else
            Input(nfic, ncar)
            Input(nfic, tab_rail(j).diam_galet)
            Input(nfic, tab_rail(j).haut_ame)
            Input(nfic, tab_rail(j).larg_bou)
            Input(nfic, tab_rail(j).larg_util)
            Input(nfic, tab_rail(j).sect_diam)
            Input(nfic, tab_rail(j).eff_adm)
            Input(nfic, tab_rail(j).poids)
            Input(nfic, tab_rail(j).ep_ame)
            Input(nfic, tab_rail(j).ep_sem)
            Input(nfic, tab_rail(j).f2)
            Input(nfic, tab_rail(j).f3)
            Input(nfic, tab_rail(j).larg_sem)
            Input(nfic, tab_rail(j).haut_bou)
            Input(nfic, tab_rail(j).H2)
            Input(nfic, tab_rail(j).prix)
            Input(nfic, tab_rail(j).COULEUR)
            Input(nfic, tab_rail(j).nom)
            Input(nfic, ncarFin)

        End If
        ' Rails with no usable name get "Rail_I_n" when ep_sem is positive; otherwise the name is
        ' left empty so LibelléRail builds a dimension label.
        If tab_rail(j).nom = "0" Or tab_rail(j).nom = "" Then
            tab_rail(j).nom = IIf(tab_rail(j).ep_sem > 0, "Rail_I_" & i, "")
        End If
    Next i
    Call FileClose(nfic)
End Sub

''' <summary>
''' With AjFicIni, only rail NbRail is appended to the program-folder file in the old format,
''' numbered NbRail. Otherwise the whole user file is rewritten in the new format with a trailing 0.
''' </summary>
Public Sub SavFicRail(Optional ByRef AjFicIni As Boolean = False)
    Dim fic As Short
    Dim i As Short
    Dim n As Short
    Dim ncar As Single
    ncar = 0
    fic = FreeFile()

    If AjFicIni Then
        Call FileOpen(fic, dprg & "rails.rlx", OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1) 'on respecte l'ancien format
        n = NbRail
        Call WriteLine(fic, NbRail, tab_rail(n).diam_galet, tab_rail(n).haut_ame, tab_rail(n).larg_bou, tab_rail(n).larg_util, _
         tab_rail(n).sect_diam, tab_rail(n).eff_adm, tab_rail(n).poids, tab_rail(n).ep_ame, tab_rail(n).ep_sem, _
         tab_rail(n).f2, tab_rail(n).f3, tab_rail(n).larg_sem, tab_rail(n).haut_bou, tab_rail(n).H2)
    Else
        Call FileOpen(fic, dtrv & "U_Rails.rlx", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        Call PrintLine(fic, NbRail)
        For i = 1 To NbRail
            n = i
            Call WriteLine(fic, i, tab_rail(n).diam_galet, tab_rail(n).haut_ame, tab_rail(n).larg_bou, tab_rail(n).larg_util, _
             tab_rail(n).sect_diam, tab_rail(n).eff_adm, tab_rail(n).poids, tab_rail(n).ep_ame, tab_rail(n).ep_sem, _
             tab_rail(n).f2, tab_rail(n).f3, tab_rail(n).larg_sem, tab_rail(n).haut_bou, tab_rail(n).H2, _
             tab_rail(n).prix, tab_rail(n).COULEUR, tab_rail(n).nom, ncar)
        Next i
    End If
    Call FileClose(fic)
    ' The appended record is counted only once the first line is incremented (12 becomes 13), so
    ' LitFicRail will read it. This runs after FileClose so the appended text is already on disk.
    If AjFicIni Then
        Dim lignes() As String = System.IO.File.ReadAllLines(dprg & "rails.rlx")
        lignes(0) = CStr(Val(lignes(0)) + 1)
        System.IO.File.WriteAllLines(dprg & "rails.rlx", lignes)
    End If
End Sub

''' <summary>
''' Uses the trimmed name unless it is empty or NameByDim is set. The dimension label is head, then
''' web, then sole, each scaled by coef: haut_bou 50, larg_bou 60, haut_ame 100, ep_ame 20 gives
''' "50x60+100x20". Without a head, the label starts with "+".
''' </summary>
Public Function LibelléRail(ByRef rail As t_rail, Optional ByRef coef As Single = 1, Optional ByRef NameByDim As Boolean = False) As String
    Dim s As String
    s = Trim(rail.nom)
    If NameByDim Then s = ""
    If s = "" Then
        If rail.larg_bou > 0 And rail.haut_bou > 0 Then s = s & rail.haut_bou * coef & "x" & rail.larg_bou * coef
        If rail.haut_ame > 0 And rail.ep_ame > 0 Then s = s & "+" & rail.haut_ame * coef & "x" & rail.ep_ame * coef
        If rail.ep_sem > 0 And rail.larg_sem > 0 Then s = s & "+" & rail.ep_sem * coef & "x" & rail.larg_sem * coef
    End If
    LibelléRail = ChgComma(s, "", "", "", "", "", "")
End Function

''' <summary>
''' Divides each property by the power of coef matching its dimension: areas by coef², section
''' moduli by coef³, inertias by coef⁴, Iw by coef⁶. With coef 10, an area of 5000 becomes 50.
''' Unlisted fields keep c0's values.
''' </summary>
Public Function CAR_coef(ByRef c0 As Tcar, ByRef coef As Single) As Tcar
    Dim k2 As Single, k3 As Single, k4 As Single, k6 As Single
    k2 = coef * coef
    k3 = k2 * coef
    k4 = k3 * coef
    k6 = k4 * k2
    CAR_coef = c0
    With CAR_coef
        .It = c0.It / k4
        .a = c0.a / k2
        .iy = c0.iy / k4
        .Avz = c0.Avz / k2
        .Avy = c0.Avy / k2
        .sp = c0.sp / k2

        .Iz = c0.Iz / k4
        .WelYs = c0.WelYs / k3
        .WelYi = c0.WelYi / k3
        .WelZ = c0.WelZ / k3
        .Wply = c0.Wply / k3
        .Wplz = c0.Wplz / k3
        .Wt = c0.Wt / k3
        .Iw = c0.Iw / k6

    End With
End Function


''' <summary>
''' Only linear dimensions are scaled, each multiplied once by Ech.
''' </summary>
Public Function PROF_ECHELLE(ByRef prof0 As Tprof, ByRef Ech As Single) As Tprof
    PROF_ECHELLE = prof0
    With PROF_ECHELLE
        .b = .b * Ech
        .h = .h * Ech
        .b_inf = .b_inf * Ech
        .r = .r * Ech
        .tf = .tf * Ech
        .tf_inf = .tf_inf * Ech
        .tw = .tw * Ech
    End With
End Function

''' <summary>
''' Returns "" for 0 or any absolute value up to 101. Numbers above 30000 use the rail label;
''' otherwise the display alias, the export alias or the PROFlab name plus height is chosen by
''' nuAlias and Use_FicCvPrf_Aff.
''' </summary>
Public Function QNomProf(ByRef nuprf As Short, Optional ByRef nuAlias As Short = 0) As String
    ' Renvoi la constitution du nom de profile
    Dim car As Tcar
    Dim numprf As Short
    Dim nurail As Short
    Dim pro As Tprof
    Dim NP As String
    Dim h As Single
    car = New Tcar
    pro = New Tprof
    NP = ""
    If (nuprf <> 0) And (Math.Abs(nuprf) > 101) Then
        If nuprf > 30000 Then 'dans le cas d'un rail
            nurail = nuprf - 30000
            QNomProf = LibelléRail(tab_rail(nurail))
        Else
            numprf = Math.Abs(nuprf) \ 101
            Call profcar_mm("?", 0, nuprf, car, pro, 0)
            If NomProfAlias(numprf) > "" And Use_FicCvPrf_Aff = 1 And nuAlias = 0 Then
                    QNomProf = NomOTUAprof(NomProfAlias(numprf), pro, nuprf, 1)
            ElseIf NomProfExport(numprf) > "" And nuAlias = 1 Then
                QNomProf = NomOTUAprof(NomProfExport(numprf), pro, nuprf, 1)
            Else
                Call PROFlab(nuprf, NP, h)
                QNomProf = RTrim(NP)
                ' A space separates name and height only when the untrimmed name ends below "A",
                ' such as a digit or space. So "IPE" and 200 give "IPE200".
                If Right(NP, 1) < "A" Then QNomProf = QNomProf & " "
                QNomProf = QNomProf & h
            End If
        End If
    Else
        QNomProf = ""
    End If
End Function

''' <summary>
''' Each of the four file names comes from configuration with a default and is kept only if the
''' matching .cv_prf exists in the program folder. Only the display file sets Use_FicCvPrf_Aff,
''' which QNomProf checks.
''' </summary>
Public Sub Get_FicCvPrf_Names()
    Fic_CvPrf_Aff = GCfgStr("MELODY", "FIC_CVPRF_AFF", "Affichage", False)
    If FichierExiste(dprg & Fic_CvPrf_Aff & ".cv_prf", True) Then
        Use_FicCvPrf_Aff = 1
    Else
        Fic_CvPrf_Aff = ""
        Use_FicCvPrf_Aff = 0
    End If
    Fic_CvPrf_Export = GCfgStr("MELODY", "FIC_CVPRF_EXPORT", "melody_plans", False)
    If Not FichierExiste(dprg & Fic_CvPrf_Export & ".cv_prf", True) Then
        Fic_CvPrf_Export = ""
    End If
    Fic_CvPrf_ExportADV = GCfgStr("MELODY", "FIC_CVPRF_EXPORT_ADV", "advance_metal", False)
    If Not FichierExiste(dprg & Fic_CvPrf_ExportADV & ".cv_prf", True) Then
        Fic_CvPrf_ExportADV = ""
    End If
    Fic_CvPrf_ExportPLN = GCfgStr("MELODY", "FIC_CVPRF_EXPORT_PLN", "melody_plans", False)
    If Not FichierExiste(dprg & Fic_CvPrf_ExportPLN & ".cv_prf", True) Then
        Fic_CvPrf_ExportPLN = ""
    End If

End Sub
''' <summary>
''' The list is not cleared first. With CaptionItem0 added first, rail n sits n items after it.
''' Rails with a positive eff_adm show their number and capacity, the others their label. A
''' listindeX of -2 or below leaves the selection unchanged.
''' </summary>
Public Sub Rail_ini_cmb(ByRef cmb As ComboBox, ByRef CaptionItem0 As String, ByRef listindeX As Short)
    Dim nomRail As String
    Dim nr As Short
    Dim i As Short
    Call cmb.Items.Add(CaptionItem0)
    With cmb
        For nr = 1 To NbRail
            i = nr
            If tab_rail(i).eff_adm > 0 Then
                nomRail = "n°" & nr & " : " & tab_rail(i).eff_adm & " tonnes"
            Else
                nomRail = LibelléRail(tab_rail(nr))
            End If
            Call .Items.Add(nomRail)

        Next
    End With
    If listindeX > -2 Then cmb.SelectedIndex = listindeX
End Sub

''' <summary>
''' A cancelled dialog returns an empty name, and nothing is loaded.
''' </summary>
Public Sub Profiles_Prices_load()
    Dim fic As String
    fic = Main_ShowOpen("Prix de profilés|*.ML_PRF_PRX", "ML_PRF_PRX", "Fichier de prix de profilés à charger", "", dprg, "", False, False)
    If fic > "" Then
        PrixProfils_Load(fic)
    End If
End Sub
''' <summary>
''' Picks one character of libcod at position |CodeForme|+1, so code 0 maps to the first character
''' and a negative code shares its positive's character.
''' </summary>
Public Function LibCodForm(ByVal CodeForme As e_SectionForm) As String
    LibCodForm = Mid(libcod, Math.Abs(CodeForme) + 1, 1)
End Function

''' <summary>
''' Exchanges the section's two axes. The new WelYi is computed from the old b, Iz and WelZ before
''' they are swapped. For example, b 100, Iz 200 and WelZ 5 give e = 100 - 40 = 60 and WelYi ≈ 3.33.
''' </summary>
Public Sub TourneCarL(ByRef p As Tprof, ByRef c As Tcar)
    Dim h As Single
    Dim e As Single
    h = p.b
    Call swap(c.Avz, c.Avy)
    e = h - c.Iz / c.WelZ
    h = c.Iz / e
    Call swap(c.WelYs, c.WelZ)
    c.WelYi = h
    Call swap(c.iy, c.Iz)
    Call swap(c.Wplz, c.Wply)
    Call swap(p.b, p.h)
    Call swap(p.tf, p.tw)
End Sub



End Module
