' Helpers for steel sections, rails, plate thicknesses and buckling coefficients, called from
' forms and file loaders. Section data is saved and restored in a fixed field order, and each save
' routine must match its load routine position by position. The plate thickness list EPLAQ/nepl is
' filled by Ini_FicPlats and is then shared by IniLstEp, Load_T1T2MIN and Q_T1T2min, so
' Ini_FicPlats must run before them. Buckling coefficients come from coefs_flamb, which sends each
' case to one of two private formulas.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module METAL


    '----------------------------------------------------------------
    ' Effectue une permutation des coordonnées de la section (Sx, Wx, Wy ... )
    ' (uniquement pour les symétriques, type I,H ou K )
    '----------------------------------------------------------------
    Sub Sec_tourne(ByRef sec As t_section)
        ' Only the K form is handled; every other type just shows a message and is left unchanged.
        ' After swapping, WelYs is set from the new WelYi (the old WelZ), so both Y moduli end up
        ' equal.
        With sec
            Select Case .pro.typ
                Case e_SectionForm.K
                    swap(.pro.b, .pro.h)
                    swap(.pro.tf, .pro.tw)            ' sinon Au <> AuP
                    swap(.car.iy, .car.Iz)
                    swap(.car.Avz, .car.Avy)
                    swap(.car.WelZ, .car.WelYi)
                    .car.WelYs = .car.WelYi
                    swap(.car.Wply, .car.Wplz)
                Case Else
                    MsgBox("à faire")
            End Select
        End With
    End Sub

    ' dans Cboxes.vb, mais pas possible
    Sub Recup_TypeAffNom(ByRef cmb As ComboBox)
        Dim Nom As String
        With cmb
            ' Index 0 is the NULL entry that Ini_cmb_FicCvPrf_Aff adds first, and -1 means nothing
            ' is selected; both turn the display file off.
            If .SelectedIndex < 1 Then
                Use_FicCvPrf_Aff = 0
            Else
                Use_FicCvPrf_Aff = 1
                Nom = .Items(.SelectedIndex).ToString()
                ' The file is reloaded only when the chosen name differs from the one already
                ' loaded.
                If Nom <> Fic_CvPrf_Aff Then Load_CvPrf_Aff(Nom)
            End If
        End With
    End Sub

    Sub Ini_cmb_FicCvPrf_Aff(ByRef cmb As ComboBox)
        With cmb
            Dim i As Short = 0
            Dim nom As String
            With .Items
                .Add(msgout(-899))                              '----- NULL -----
                ' Dir is called with a pattern first and then with no argument to step through the
                ' matches; an empty result ends the loop.
                nom = Dir(dprg & "*.cv_prf")
                While nom > ""
                    ' Removes the 7-character ".cv_prf" extension so that only the base name is
                    ' shown and compared.
                    nom = Left(nom, Len(nom) - 7)
                    .Add(nom)
                    ' The match ignores case; if no file matches, i stays 0 and the NULL entry is
                    ' selected.
                    If (Use_FicCvPrf_Aff = 1) And UCase(Fic_CvPrf_Aff) = UCase(nom) Then i = .Count - 1
                    nom = Dir()
                End While
            End With
            .SelectedIndex = i
        End With
    End Sub

    Public Function codUTI(ByVal cod As Short) As UFORM
        Dim ir As Short = 0
        ' Folds the code into 0..19 and maps it: 1..4 become 2..5, 5 becomes 1, 6..9 become 7..10,
        ' and 0 or 10..19 become 6.
        Select Case Math.Abs(cod) Mod 20
            Case 1 : ir = 2
            Case 2 : ir = 3
            Case 3 : ir = 4
            Case 4 : ir = 5
            Case 5 : ir = 1
            Case 6 : ir = 7
            Case 7 : ir = 8
            Case 8 : ir = 9
            Case 9 : ir = 10
            Case Else : ir = 6
        End Select
        ir += 1000
        ' For example, cod = 23 gives 3, then 4, then 1004, and because 23 > 20 the result is
        ' 2004. cod = 20 gives 1006, since the test is strictly greater than 20.
        If cod > 20 Then ir += 1000
        Return ir
    End Function

    Public Function cod_UTI_MEL(ByRef codU As UFORM) As e_SectionForm
        Dim ir As UFORM = 0
        ' Reads the last two digits of a code built by codUTI, so 2004 selects UFORM.H; any
        ' unlisted value gives 0.
        Select Case codU Mod 100
            Case 2 : ir = UFORM.R
            Case 3 : ir = UFORM.I
            Case 4 : ir = UFORM.H
            Case 5 : ir = UFORM.K
            Case 1 : ir = UFORM.O
            Case 7 : ir = UFORM.Q
            Case 8 : ir = UFORM.T
            Case 9 : ir = UFORM.L
            Case 10 : ir = UFORM.U
            Case Else : ir = 0
        End Select
        ' A thousands digit of 2 adds 20 to the form, which carries through the second range of
        ' codUTI.
        If codU \ 1000 = 2 Then ir += 20
        Return ir
    End Function

    Public Function Prf_Compare(ByRef p1 As Tprof, ByRef p2 As Tprof) As Boolean
        ' Compares the six dimensions with an absolute tolerance of 0.0001. The fillet r and the
        ' type typ are not compared, so they may differ.
        If Math.Abs(p1.b - p2.b) > 0.0001 Then Return False
        If Math.Abs(p1.h - p2.h) > 0.0001 Then Return False
        If Math.Abs(p1.tf - p2.tf) > 0.0001 Then Return False
        If Math.Abs(p1.tw - p2.tw) > 0.0001 Then Return False
        If Math.Abs(p1.b_inf - p2.b_inf) > 0.0001 Then Return False
        If Math.Abs(p1.tf_inf - p2.tf_inf) > 0.0001 Then Return False
        Return True
    End Function

    Public Function REV_Name2nu(ByRef NomREV As String, Optional ByRef NoAffMsg As Boolean = False) As Short
        ' A blank name returns 0 and shows no message.
        If NomREV > "" Then
            For i As Short = 1 To NbRev
                ' The search ignores case and returns the first matching index, counted from 1; 0
                ' means not found.
                If UCase(NomREV) = UCase(rev(i).Nom) Then
                    Return i
                End If
            Next
            If Not NoAffMsg Then affmsg(-366, NomREV)
        End If
        Return 0
    End Function

    ' Effectue la conversion du Nom en Nu, gere le cas des variables numeriques
    ' Ex: "1" => 1, et 2, car numeric , aff
    'gere aussi le cas: VALEUR ou AUCUN
    Public Function REV_Name2nu(ByVal Name As String, ByRef nurev As Short, Optional ByRef NoAffMsg As Boolean = False) As Boolean
        Dim i As Short

        If Not IsNumeric(Name) Then

            Name = UCase(Name)
            ' VALEUR and AUCUN both give index 0 and count as success.
            If Name = "VALEUR" Or Name = "AUCUN" Then nurev = 0 : Return True

            For i = 1 To NbRev
                If Name = UCase(rev(i).Nom) Then nurev = i : Return True
            Next
            ' When the name is not found, the message is shown unless suppressed, and the function
            ' ends with its default False while nurev keeps its previous value.
            If Not NoAffMsg Then affmsg(-366, Name)
        Else
            Dim nu As Single = Val(Name)
            ' A numeric name is accepted as an index when it falls in 0..NbRev, so "2" gives nurev
            ' = 2 if at least two entries exist.
            If 0 <= nu And nu <= NbRev Then
                nurev = nu : Return True
            Else
                Return False
            End If
        End If
    End Function

    '-------------------------------------------------------------------------------
    ' Calcule le prix au m3 du rail
    '-------------------------------------------------------------------------------
    Public Function Rail_PrixM3(ByVal nurail As Short, ByVal Sx As Single, ByVal numat As Short) As Single
        ' Only rail numbers 1..30 are valid; anything else gives 0.
        If nurail < 1 Or nurail > 30 Then Return 0
        Dim prix As Single = tab_rail(nurail).Prix
        If prix > 0 Then
            ' A rail price in the table is divided by the section, for example 50 / 0.01 = 5000.
            ' When Sx is 0 or less, the function falls through and returns 0.
            If Sx > 0 Then Return prix / Sx
        ElseIf 0 < numat And numat <= NBMATER Then
            ' The material price is used only when the rail has no price of its own and numat is
            ' in range.
            Return Materiau(numat).prix
        End If
    End Function

    '----------------------------------------------------------------
    ' Calcule le périmètre du rail
    '----------------------------------------------------------------
    Public Function Rail_SP(ByRef r As t_rail) As Single
        ' Each part is counted as a rectangle, and the web thickness is taken off the head and the
        ' foot where the web joins them. Only the web's two sides are added, because its ends are
        ' covered by those joins.
        With r
            ' boudin
            Rail_SP = (.haut_bou + .larg_bou) * 2 - .ep_ame
            ' semelle
            Rail_SP += (.ep_sem + .larg_sem) * 2 - (.ep_ame)
            ' ame
            Rail_SP += .haut_ame * 2
        End With
    End Function

    Public Sub WCfgSec(ByRef key As String, ByRef sec As t_section)
        ' Fields go out as space-separated strings under three keys. gCfgSec reads them back by
        ' position, so the order here must stay the same as there.
        WCfgInt(Prog, (key + "_NUPRF"), sec.nuprf)
        WCfgStr(Prog, key + "_DIM", _
        sec.pro.typ & " " & sec.pro.b & " " & sec.pro.h & " " & sec.pro.tf & " " & sec.pro.tw & " " & sec.pro.r & " " & sec.pro.b_inf & " " & sec.pro.tf_inf)
        WCfgStr(Prog, key + "_CAR", sec.car.a & " " & sec.car.sp)
        WCfgStr(Prog, key + "_CARX", sec.car.It & " " & _
            sec.car.iy & " " & sec.car.Iz & " " & sec.car.Avz & " " & sec.car.Avy & " " & _
            sec.car.WelYi & " " & sec.car.WelYs & " " & sec.car.WelZ & " " & _
            sec.car.Wply & " " & sec.car.Wplz)
    End Sub

    Public Function gCfgSec(ByRef key As String) As t_section
        Const nmx As Short = 100
        Dim i As Short
        Dim Param(nmx) As Single

        ' Resets every field to its default before the values are read.
        gCfgSec = Nothing
        With gCfgSec
            .nuprf = GCfgInt(Prog, key + "_NUPRF", 0)
            ' The same Param buffer is reused for each key, and positions start at 1 in the order
            ' WCfgSec writes them.
            GcfgMatSng(Prog, (key + "_DIM"), i, Param)
            .pro.typ = Param(1)
            .pro.b = Param(2)
            .pro.h = Param(3)
            .pro.tf = Param(4)
            .pro.tw = Param(5)
            .pro.r = Param(6)
            .pro.b_inf = Param(7)
            .pro.tf_inf = Param(8)
            GcfgMatSng(Prog, key + "_CAR", i, Param)
            .car.a = Param(1)
            .car.sp = Param(2)
            GcfgMatSng(Prog, key + "_CARX", i, Param)
            .car.It = Param(1)
            .car.iy = Param(2)
            .car.Iz = Param(3)
            .car.Avz = Param(4)
            .car.Avy = Param(5)
            .car.WelYi = Param(6)
            .car.WelYs = Param(7)
            .car.WelZ = Param(8)
            .car.Wply = Param(9)
            .car.Wplz = Param(10)
        End With
    End Function

    Public Sub DecBlocSectionPrf(ByRef nufic As Short, ByRef nomblk As String, ByRef nblin As Short)
        ' 6 matches the six profile fields that SaveSectionPrf writes after the index and
        ' LoadSectionPro reads from xad(1..6).
        DecBlocUTI(nufic, nomblk, nblin, 6)
    End Sub

    Public Sub DecBlocSectionCar(ByRef nufic As Short, ByRef nomblk As String, ByRef nblin As Short)
        ' 12 matches the twelve values that SaveSectionCar writes after the index and
        ' LoadSectionCar reads.
        DecBlocUTI(nufic, nomblk, nblin, 12)
    End Sub

    Public Sub SaveSectionPrf(ByRef nu As Short, ByRef i As Short, ByRef prf As Tprof)
        ' The order b, h, r, tf, tw, typ must stay the same as LoadSectionPro's xad positions.
        WriteLine(nu, i, prf.b, prf.h, prf.r, prf.tf, prf.tw, prf.typ)
    End Sub

    Public Sub SaveSectionCar(ByRef nu As Short, ByRef i As Short, ByRef car As Tcar)
        ' The field order here is the order LoadSectionCar expects from xad(1..12).
        WriteLine(nu, i, car.a, car.It, car.iy, car.Iz, car.sp, car.Avz, car.Avy, car.WelYi, car.WelYs, car.WelZ, car.Wply, car.Wplz)
    End Sub

    Public Sub LoadSectionCar(ByRef car As Tcar)
        With car
            .a = xad(1)
            .It = xad(2)
            .iy = xad(3)
            .Iz = xad(4)
            .sp = xad(5)
            .Avz = xad(6)
            .Avy = xad(7)
            .WelYi = xad(8)
            .WelYs = xad(9)
            .WelZ = xad(10)
            .Wply = xad(11)
            .Wplz = xad(12)
        End With
    End Sub

    Public Sub LoadSectionPro(ByRef pro As Tprof)
        With pro
            .b = xad(1)
            .h = xad(2)
            .r = xad(3)
            .tf = xad(4)
            .tw = xad(5)
            ' typ is read as a number and rounded to the nearest whole type code.
            .typ = Math.Round(xad(6))
        End With
    End Sub

    '-------------------------------------------------------------------------
    'charge dans une combo les epaisseurs possible (plaques.mlx) suivant l'epaisseur passée en paramétre
    ' Ep possible si : EPmini <= Ep <= Epmaxi
    '-------------------------------------------------------------------------
    Sub IniLstEp(ByRef cmb As ComboBox, _
	   ByVal ep As Single, _
	   Optional ByVal epmini As Single = 0, _
	   Optional ByVal epmaxi As Single = 0, _
	   Optional ByVal obligatoire As Boolean = True, _
       Optional ByRef UseRTFdim As Boolean = False)
        Dim j As Short
        Dim Nu As Short                  'nu de l'epaisseur choisie / courante
        Dim E As Single

        ' A zero bound means no limit, so the first and last thicknesses read from the plate file
        ' are used.
        If epmini = 0 Then epmini = EPLAQ(1)
        If epmaxi = 0 Then epmaxi = EPLAQ(nepl)

        With cmb
            .Items.Clear()
            ' Nu = -1 means no entry has been selected yet.
            Nu = -1
            ' When a thickness is not required, a "0" entry is put first and is selected if ep is
            ' 0.
            If Not obligatoire Then .Items.Add("0") : If ep = 0 Then Nu = 0
            For j = 1 To nepl
                If epmini <= EPLAQ(j) And EPLAQ(j) <= epmaxi Then
                    If UseRTFdim Then
                        ' With UseRTFdim, the thickness is converted to metres, formatted by
                        ' valDIM and read back, so the list shows the value in the display unit
                        ' and ep is compared with that value.
                        E = DBLval(valDIM(CSng(EPLAQ(j) / 1000), False, False))
                    Else
                        E = EPLAQ(j)
                    End If
                    ' With a point, as valDIM writes the thickness the form selects by its text.
                    .Items.Add(ChgComma(CStr(E)))
                    If ep = E Then Nu = .Items.Count - 1
                End If
            Next j
            ' A thickness that is not in the list is added as its own entry, unless it is EPS. For
            ' example, with plates 5, 6, 8 and 10 and ep = 7, the list becomes 5, 6, 8, 10, 7 and
            ' index 4 is selected.
            If Nu = -1 And ep <> EPS Then
                .Items.Add(CStr(ep))
                Nu = .Items.Count - 1
            End If
            If Nu > -1 Then
                .SelectedIndex = Nu
            ' With no match and no added entry, only a free-text combo gets ep as its text.
            ElseIf .DropDownStyle = ComboBoxStyle.Simple Then       '1 =  Valeur "Libre"
                .Text = ep
            End If
        End With
    End Sub

    Sub Load_T1T2MIN()          ' pour contrle des feuilles de bois
        Dim idf, i, lin As Short
        Dim l As String
        Dim b(100) As String
        Dim EP, T1, T2 As Single
        Dim BL As String

        BL = "T1T2MIN"
        ' Each line in the block holds a thickness followed by T1 and T2, separated by spaces. A
        ' blank line or the end of the file ends the block.
        If TrouveBlocSystem(idf, BL, False, "BL") Then
            Do While Not EOF(idf)
                l = LineInput(idf)
                If NoBlanc(l) = "" Then Exit Do
                ' BL is reused here as the separator after serving as the block name.
                BL = " "
                DecompString(l, BL, 0, b, lin, True)
                EP = Val(b(1))
                T1 = Val(b(2))
                T2 = Val(b(3))
                For i = 1 To nepl
                    ' The values go to every plate whose thickness equals EP exactly; thicknesses
                    ' that are not in the plate list are ignored.
                    If EPLAQ(i) = EP Then
                        tp_t1min(i) = T1    'attribut les valeurs
                        tp_t2min(i) = T2
                    End If
                Next
            Loop
            ' Going from the thickest plate down, any zero takes the nearest non-zero value above
            ' it. Zeros above the last defined entry take the values from the last line read.
            For i = nepl To 1 Step -1                       ' peut remplacer les zéros de la fin de T1T2MIN
                If tp_t1min(i) = 0 Then
                    tp_t1min(i) = T1
                Else
                    T1 = tp_t1min(i)
                End If
                If tp_t2min(i) = 0 Then
                    tp_t2min(i) = T2
                Else
                    T2 = tp_t2min(i)
                End If
            Next
        End If
        FileClose(idf)
    End Sub

    ''' <summary>
    ''' Takes and returns values in metres around the millimetre version.
    ''' </summary>
    Public Function Q_T1T2min_m(ByRef tp_m As Single, ByRef t1min_m As Single, ByRef t2min_m As Single) As Boolean ' Entrée en m
        Dim a, b As Single
        Q_T1T2min_m = Q_T1T2min(tp_m * 1000, a, b)
        t1min_m = a / 1000
        t2min_m = b / 1000
    End Function

    Function Q_T1T2min(ByRef tp As Single, ByRef t1min As Single, ByRef t2min As Single) As Boolean
        Dim i As Short
        For i = 1 To nepl                                   ' en mm
            ' Picks the first plate, in file order, whose thickness is at least tp. With plates 5,
            ' 6 and 8, tp = 7 uses the values of plate 8.
            If tp <= EPLAQ(i) Then
                t1min = tp_t1min(i)
                t2min = tp_t2min(i)
                Return True
            End If
        Next
        ' These fixed defaults in millimetres are used when tp is larger than every plate, and
        ' False is returned.
        t1min = 3.5                                         ' en mm
        t2min = 3
        Return False
    End Function

    ' initialise les plaques tp_
    Sub Ini_FicPlats()
        Dim i As Short
        Dim E As Single
        Dim A As String = ""

        ficPLATS = FichierDossiers("plaques.mlx")
        nepl = 0
        i = FreeFile()
        FileOpen(i, ficPLATS, OpenMode.Input)
        Do
            Input(i, A)
            E = Val(A)
            ' Only values strictly between 0 and 32767 are kept; text that is not a number reads
            ' as 0 and is skipped.
            If 0 < E And E < 32767 Then
                nepl += 1
                EPLAQ(nepl) = E
            End If
        Loop While E <> -1 And Not EOF(i) And nepl <> 20
        FileClose(i)
    End Sub

    Public Sub consultFic_TrusqL()
        Dim dernmodif As Date
        Dim fil As String = "TRUSQ_L.MLX"

        fil = FichierDossiers(fil)
        ' The timestamp taken before the file is opened for editing is how a change is detected
        ' afterwards.
        dernmodif = FileDateTime(fil)

        consultfic(fil)

        If FileDateTime(fil) > dernmodif Then
            ' Ficher de sauvegarde
            If UCase(fil) = UCase(dprg + "TRUSQ_L.MLX") Then
                System_Renamed.FileCopy_Renamed(fil, dSTANDARD + "TRUSQ_L.MLX")
            End If
            ' Reloads the data so that the edits take effect.
            LireFicTrusq()
        End If
    End Sub

    Public Sub consultFicToles()
        Dim dernmodif As Date

        dernmodif = FileDateTime(ficPLATS)

        consultfic(ficPLATS)

        If FileDateTime(ficPLATS) > dernmodif Then
            ' Ficher de sauvegarde
            If UCase(ficPLATS) = UCase(dprg + "plaques.mlx") Then
                System_Renamed.FileCopy_Renamed(ficPLATS, dSTANDARD + "plaques.mlx")
            End If
            ' Rebuilds the thickness list from the edited file.
            Ini_FicPlats()
        End If
    End Sub

    ''' <summary>
    ''' Returns False when a ratio is at or below 1.3; the matching coefficient is then 999. With N
    ''' &gt;= 0 (no compression), kn and KF stay at 1 and the function returns True.
    ''' </summary>
    Function coefs_flamb(ByVal Mz1 As Single, ByVal Mz2 As Single, ByVal N As Single, ByVal Nk_min As Single, ByVal nk1 As Single, ByVal Sx As Single, ByVal SigAdm As Single, _
    ByRef typ_kn As Short, ByRef kn As Single, ByRef KF As Single, _
    Optional ByRef choix_kn As Short = 0, _
    Optional ByRef mu_kn As Single = 0, _
    Optional ByRef mu_kf As Single = 0, _
    Optional ByVal Trn1_MzDeb As Single = EPS, _
    Optional ByVal Trn1_MzFin As Single = EPS, _
    Optional ByVal Mode_kf As Short = 0, _
    Optional ByRef FormuleKF As String = "" _
    ) As Boolean

        Dim t As Boolean : t = True
        Dim k1, k, mu, sigk As Single

        kn = 1
        KF = 1
        typ_kn = 0
        mu_kn = 0 : mu_kf = 0

        FormuleKF = ""
        If N < 0 Then
            If Nk_min > 0 Then
                Dim alpha As Single
                ' alpha is the ratio of critical load to applied load, positive because N is
                ' negative.
                alpha = -(Nk_min / N)
                ' With a non-zero end moment, k1 is always used, whatever choix_kn says.
                If Math.Abs(Mz1) > 0.00005 Or Math.Abs(Mz2) > 0.00005 Then             ' ex1 et ex4
                    k1_gosub(alpha, t, mu_kn, k1) : kn = k1 : typ_kn = 1
                Else
                    ' 0 chooses automatically by alpha, 1 forces k, 2 forces k1, 3 keeps the
                    ' smaller of the two and 4 keeps the larger. typ_kn records which one was
                    ' kept.
                    Select Case choix_kn
                        Case 0
                            If alpha > 1.3 Then                                               ' ex4
                                k1_gosub(alpha, t, mu_kn, k1) : kn = k1 : typ_kn = 1
                            Else                                                              ' ex3
                                k_gosub(sigk, Nk_min, Sx, mu, SigAdm, mu_kn, k) : kn = k : typ_kn = 0
                            End If
                        Case 1
                            k_gosub(sigk, Nk_min, Sx, mu, SigAdm, mu_kn, k) : kn = k : typ_kn = 0
                        Case 2
                            k1_gosub(alpha, t, mu_kn, k1) : kn = k1 : typ_kn = 1
                        Case 3
                            k_gosub(sigk, Nk_min, Sx, mu, SigAdm, mu_kn, k)
                            k1_gosub(alpha, t, mu_kn, k1)
                            If k > k1 Then
                                kn = k1 : typ_kn = 1
                            Else
                                kn = k : typ_kn = 0
                            End If
                        Case 4
                            k_gosub(sigk, Nk_min, Sx, mu, SigAdm, mu_kn, k)
                            k1_gosub(alpha, t, mu_kn, k1)

                            If k < k1 Then
                                kn = k1 : typ_kn = 1
                            Else                                                   ' ex2
                                kn = k : typ_kn = 0
                            End If
                    End Select
                End If

            End If
            ' KF is computed only when nk1 is given and at least one end moment is non-zero.
            If nk1 > 0 And (Mz1 <> 0 Or Mz2 <> 0) Then                                           ' Pour flamble déverser !!
                mu = -(nk1 / N)
                mu_kf = mu
                If mu <= 1.3 Then
                    t = False : KF = 999 : FormuleKF = "mu<1.3 !!!"
                Else
                    Select Case Mode_kf
                        Case 0, 1
                            ' EPS marks an argument that was not passed, so the end moments
                            ' default to Mz1 and Mz2.
                            If Trn1_MzDeb = EPS Then Trn1_MzDeb = Mz1
                            If Trn1_MzFin = EPS Then Trn1_MzFin = Mz2
                            KF = coefKf(Trn1_MzDeb, Trn1_MzFin, mu, FormuleKF)
                        Case 2
                            ' For example, mu = 2.3 gives (2.33) / (1.0) = 2.33. A Mode_kf outside
                            ' 0..4 leaves KF at 1 with no formula text.
                            KF = (mu + 0.03) / (mu - 1.3)
                            FormuleKF = "(mu+0.03)/(mu-1.3)"
                        Case 3
                            KF = (mu + 0.25) / (mu - 1.3)
                            FormuleKF = "(mu+0.25)/(mu-1.3) "
                        Case 4
                            KF = (mu - 0.18) / (mu - 1.3)
                            FormuleKF = "(mu-0.18)/(mu-1.3)"
                    End Select
                End If

            End If
        End If

        Return t
    End Function

    ''' <summary>
    ''' For example, mu = 2.3 gives k1 = 1.3 / 1.0 = 1.3. At 1.3 or below the denominator is zero or
    ''' negative, so the result is flagged instead.
    ''' </summary>
    Private Sub k1_gosub(ByRef mu As Single, ByRef ok As Boolean, ByRef mu_kn As Single, ByRef k1 As Single)
        mu_kn = mu
        If mu <= 1.3 Then
            ok = False : k1 = 999
        Else
            k1 = (mu - 1) / (mu - 1.3)
        End If
    End Sub

    Private Sub k_gosub(ByRef sigk As Single, ByRef Nk_min As Single, ByRef Sx As Single, ByRef mue As Single, ByRef SigAdm As Single, ByRef mu_kn As Single, ByRef k As Single)
        ' sigk is the critical stress and mue is the ratio of allowed stress to that critical
        ' stress.
        sigk = Nk_min / Sx
        mue = SigAdm / sigk
        mu_kn = mue
        ' The value under the square root is 0.4225 mue² - 0.35 mue + 0.25, which stays positive
        ' for any mue. For mue = 1, k = 1.15 + sqrt(0.3225), which is about 1.718.
        k = 0.5 + 0.65 * mue : k += Math.Sqrt(k * k - mue)
    End Sub

    Public Sub inicmbClaBou(ByRef cmb As ComboBox, Optional ByRef ClasBou As Single = 0)
        Dim v As Single
        Dim i, n As Short

        With cmb
            .Items.Clear()
            n = -1
            For i = 1 To nclas
                v = Clas(i).ClasBou
                ' Grades of 0 or less are not listed. A grade matches within EPS_BoltGrade, and
                ' the last match found is selected.
                If v > 0 Then
                    .Items.Add(Uformat(v))
                    If ClasBou > 0 AndAlso Math.Abs(ClasBou - v) < EPS_BoltGrade Then n = .Items.Count - 1
                End If
            Next
            If n > -1 Then .SelectedIndex = n
        End With
    End Sub

    Public Function BoltQuality_2_fub(ByRef ClasBou As Single) As Single
        Dim default_fub As Single
        For j As Short = 1 To nclas
            With Clas(j)
                ' Keeps the fub of grade 8.8 as the fallback while searching. If no grade matches,
                ' that value is returned, or 0 when no 8.8 entry exists.
                If Math.Abs(.ClasBou - 8.8F) < EPS_BoltGrade Then default_fub = .fub
                If Math.Abs(.ClasBou - ClasBou) < EPS_BoltGrade Then Return .fub
            End With
        Next
        Return default_fub
    End Function

End Module
