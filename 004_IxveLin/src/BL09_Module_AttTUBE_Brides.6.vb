' Sizes and checks a bolted circular flange at the end of a tube under tension, and loads this
' joint's graphic display options from a text file. BL09_Calcul_BridCirc_Bou works in two modes
' that share one set of Static values. A call with fedition False computes flange thickness,
' flange stress, the prying factor and the bolt count, and stores the results in Att09. A later
' call with fedition True only reports those statics and Att09 fields, so the calculation call
' must come first. BL09_OPTGRA_Load reads keyword lines and passes each one to a handler or sets a
' module flag.
Option Strict Off
Option Explicit On
Imports System.Math

Partial Module BL09_Module_AttTUBE_Brides


#Region "calcul SOUDURE et BOULON des brides"

' --------------------------------------------------------------------------------------
' procedure : BL09_Calcul_BridCirc_Bou
' objet     : SOUDURE et BOULON(x) des brides
' REF       : EC 1993-1-8 - Tension qui s'exerce entre la bride et le tube cylindrique
' --------------------------------------------------------------------------------------
Private Sub BL09_Calcul_BridCirc_Bou(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing, _
 Optional ByRef fedition As Boolean = False)

    ' Static, so the report call, which computes nothing, prints the values left by the last
    ' calculation call; fq is reset to 1.1 at the start of each calculation.
    Static fq As Single '<COEFF PARTIEL DE SECURITE Ym0,Ym1,Ym2
    Static fr As Single '<COEF
    Static fs As Single
    Static fz As Single
    Static gc As Single
    Static gd As Single
    Static ge As Single
    Static gf As Single
    Static gg As Single
    Static gi As Single
    Static gs As Single
    Static gu As Single
    Static hd As Single
    Static hi As Single

    Dim angBou As Single
    Dim nrBoulons As Single
    Dim nrBride As Single '<conduit l'effort
    Dim pasBou As Short
    Dim nbBouCalc As Single
    Dim alerte As String 'VALEUR DE VERIF

    ' uRTF chooses between a formatted table and plain line-by-line output; Exit Sub ends report
    ' mode before any recalculation.
    If fedition Then 'EDITION DU RAPPORT
        rtfPtitre(rtf, 399, "", False, False, False, False, False, False)
        If uRTF Then 'formate
            RTFTab_LineStart(rtf, "", True, True, 4, 2, "-320", 7)
            RTFTab_LineEFP(rtf, 10400, hi, "", 0)
            RTFTab_Line(rtf, 10401, Round(fq, 2), "", "", 0, "")
            RTFTab_Line(rtf, 10442, "", "", "", 0, "")
            RTFTab_LineDIM(rtf, B5usinS(403, "d1"), gi, "", 0)
            RTFTab_LineDIM(rtf, B5usinS(404, "t1"), gg, "", 0)
            RTFTab_Line(rtf, "#-513#", NomMateriau(Att09.TUB_numat), "", "", 0, "")

            RTFTab_LinePRS(rtf, "\symbol s\sub adm \nosupersub ", Att09.TUB_fy, "", 0)
            If Att09.MinFx < 0 Then
                alerte = ""
                If Att09.TUB_ClasseEC3 = 4 Then alerte = "EN 1993-1-6 pas prise en compte"
                RTFTab_Line(rtf, "Classe EC3", Att09.TUB_ClasseEC3, "", alerte, 0, "")
            End If
            RTFTab_Line(rtf, "Dimensions des brides", "", "", "", 0, "")
            RTFTab_LineDIM(rtf, B5usinS(403, "d0"), Att09.BrdC_Dia, "", 0)
            RTFTab_LineDIM(rtf, B5usinS(404, "tf"), Att09.BRD_e, "", 0)
            If Att09.BRD_numat > 0 Then
                RTFTab_Line(rtf, "- #-513#", NomMateriau(Att09.BRD_numat), "", "", 0, "")
            End If
            RTFTab_Line(rtf, COMMUN.imag(407, False, False), "", "", "", 0, "")
            RTFTab_LinePRS(rtf, "- Contrainte admissible", Att09.Brd_fy, "(fyp)", 0)
            RTFTab_LineDIM(rtf, "--> Epaisseur minimum", fz, "", 0)
            RTFTab_Line(rtf, COMMUN.imag(410, False, False), "", "", "", 0, "")

            alerte = IIf(Att09.BRD_txtrv > 1, "!!!!!!!!", "")
            RTFTab_LinePRS(rtf, "- contrainte brides", Att09.Bride_Sigma, alerte, 0)
            RTFTab_LineTX(rtf, "--> taux de travail", Att09.BRD_txtrv, alerte, 0)
            RTFtab_end(rtf, False)

            If ED09_ValInterm Then
                RTFTab_LineStart(rtf, 427, True, True, 4, 2, "-320", 7)
                RTFTab_LineDIM(rtf, "distance boulon-tube", Att09.BOU_e1, "(e1)", 0)
                RTFTab_LineDIM(rtf, "distance boulon-bord bride", Att09.BOU_e2, "(e2)", 0)
                RTFTab_Line(rtf, "abscisse courbe pour f3", Round(gd, 3), "", "x=(d1-t1)/(d1-t1+2e1)", 0, "")
                RTFTab_Line(rtf, 10428, fr, "", "f3=" & Round(gc, 4) & "x²+" & Round(ge, 4), 0, "")
                'rayon de la courbe/brins tendus
                RTFTab_Line(rtf, "valeur intermédiaire", Round(gf, 3), "", "r1=d1/2+2e1", 0, "")
                RTFTab_Line(rtf, "valeur intermédiaire", Round(fs, 3), "", "r2=d1/2+e1", 0, "")
                RTFTab_Line(rtf, "--> effet_levier", hd, "", "=1-1/f3+1/(f3*ln(r1/r2))", 0, "")
                RTFtab_end(rtf, False)
            End If

            RTFTab_LineStart(rtf, "Calcul des boulons", True, True, 6, 2, "-320", 7)
            RTFTab_Line(rtf, "nombre minimum", Att09.BrdC_Bou_NbMin, "", "=Ni*levier*" & fq & "/(0.67*Tu)", 0, "")
            RTFTab_Line(rtf, "contrainte dans les boulons", "", "", "", 0, "")

            RTFTab_Line(rtf, "- nombre de boulons", Att09.NbBou, "", IIf(Att09.BrdC_Bou_NbMin > Att09.NbBou, "!!!!!!!!", ""), 0, "")
            alerte = IIf(Att09.BouClasse.sig < Att09.Bou_Sigma, "!!!!!!!!", "")
            RTFTab_LinePRS(rtf, "- contrainte", Att09.Bou_Sigma, alerte, 0)
            RTFTab_LineTX(rtf, "- taux de travail", Att09.Bou_Sigma / Att09.BouClasse.sig, alerte, 0)
            RTFtab_end(rtf, True)
        Else 'non formaté
            stl()
            PusinV(400, hi, 0, 0, 0)
            PusinV(401, fq, 0, 0, 0)
            stl()
            Pimag(442, True)
            PusinS1V2(403, "d1", gi)
            PusinS1V2(404, "t1", gg)
            Pimag(443, True)
            PusinS1V2(403, "d0", Att09.BrdC_Dia)
            PusinS1V2(404, "tf", Att09.BRD_e)

            stl()
            rtfPimag(rtf, 407, True, 0, 0, 0)
            rtfPusinS1V2(rtf, 408, "fyp", Att09.Brd_fy / 1000)
            ' Plain output scales some values by 1000 and others by 1/1000, while the table layout
            ' passes them unscaled.
            rtfPusinV(rtf, 409, fz * 1000, 0, 0, 0)
            rtfPimag(rtf, 410, True, 0, 0, 0)
            alerte = IIf(Att09.BRD_txtrv > 1, "!!!!!!!!", "")
            rtfPusinV1S2(rtf, 412, Att09.Bride_Sigma / 1000, alerte)
            rtfPusinV1S2(rtf, 413, valTX(Att09.BRD_txtrv), alerte)
            rtfSTL(rtf, 1)

            If ED09_ValInterm Then
                rtfPimag(rtf, 427, True, 0, 0, 0)
                rtfPusinV(rtf, 405, Att09.BOU_e1 * 1000, 0, 0, 0)
                rtfPusinV(rtf, 418, Att09.BOU_e2 * 1000, 0, 0, 0)
                rtfPusinV(rtf, 428, fr, 0, 0, 0)
                rtfPusinV(rtf, 429, gf, 0, 0, 0)
                rtfPusinV(rtf, 430, fs, 0, 0, 0)
                rtfPusinV(rtf, 431, hd, 0, 0, 0)
            End If

            rtfPimag(rtf, 432, True, 0, 0, 0)
            rtfPusinV(rtf, 433, Att09.BrdC_Bou_NbMin, 0, 0, 0)
            rtfPimag(rtf, 435, True, 0, 0, 0)
            rtfPusinV1S2(rtf, 436, Att09.NbBou, IIf(Att09.BrdC_Bou_NbMin > Att09.NbBou, "!!!!!!!!", ""))
            alerte = IIf(Att09.BouClasse.sig < Att09.Bou_Sigma, "!!!!!!!!", "")
            rtfPusinV1S2(rtf, 437, Att09.Bou_Sigma / 1000, alerte)
            rtfPusinV1S2(rtf, 413, valTX(Att09.Bou_Sigma / Att09.BouClasse.sig), alerte)
        End If
        Exit Sub
    End If

    fq = 1.1
    gu = Att09.Brd_fy

    'DIAMETRE DE BRIDE
    Att09.BrdC_Dia = Att09.BrdC_Dia_ini 'de base diametre tube extérieur
    Call BridDim(Att09.sec.pro.h, Att09.BrdC_Dia)

    gi = Att09.sec.pro.h
    gg = Att09.sec.pro.tw
    hi = Att09.MaxFx
    ' Zero tension only logs an error and the calculation continues, giving a zero minimum
    ' thickness and zero stresses.
    If Att09.MaxFx = 0 Then BL09_AjErr("Bride", "il n'y a aucun effort de traction")
    ' x for the f3 curve; with d1=0.2, t1=0.01 and e1=0.05, x=0.19/0.29≈0.655.
    gd = (gi - gg) / (gi - gg + 2 * Att09.BOU_e1)
    gc = 8.333333
    ge = 10 - gc

    'L'abscisse des courbes reste inchangée GRAPHS DE ROARK!?
    fr = gc * gd ^ 2 + ge 'rapport eps2max/eps1elasticite formule ec3 BN4
    ' Solves the stress formula below for a stress equal to fy, so a flange exactly fz thick has a
    ' work ratio of 1.
    fz = Sqrt(2 * hi * fq / (gu * PI * fr)) 'EPAISSEUR MINIMUM

    ' Adding 0.0049 before rounding to 3 decimals lifts the result above fz: 0.01234 becomes
    ' 0.01724 and then 0.017.
    Att09.BrdC_E_min = Round(fz + 0.0049, 3) 'arrondi
    'CALCUL EPAISSEUR

    Select Case Att09.BRD_e_ini
        ' A positive initial thickness is kept as given; zero or negative means the rounded
        ' minimum is used.
        Case Is > 0 'forcé
            Att09.BRD_e = Att09.BRD_e_ini
        Case Is <= 0
            Att09.BRD_e = Att09.BrdC_E_min 'imposé
    End Select

    'CALCUL CONTRAINTE ACTUELLE
    If Att09.BRD_e <= 0 Then Att09.BRD_e = 0.02
    If Att09.BRD_e < fz Then BL09_AjErr("Bride", "Epaisseur=" & Format_DIM(Att09.BRD_e, False, e_ZeroMode.formated) & " < mini=" & Format_DIM(fz, False, e_ZeroMode.formated))
    Att09.Bride_Sigma = 2 * hi * fq / (Att09.BRD_e ^ 2 * PI * fr)

    'AMORCE EN TRACTION
    nrBride = Att09.BRD_e ^ 2 * PI * fr * Att09.Brd_fy / (2 * fq)
    Att09.nr = nrBride

    'TAUX DE TRAVAIL
    Att09.BRD_txtrv = Round(Att09.Bride_Sigma / gu, 3)
    'PAS A PAS
    gf = gi / 2 + 2 * Att09.BOU_e1
    fs = gi / 2 + Att09.BOU_e1

    'TRACTION DU BOULON
    gs = Att09.BouDia.surf * Att09.BouClasse.sig 'RESISTANCE
    ' With f3=5.24 and ln(0.2/0.15)≈0.2877, hd≈1−0.1908+0.6634≈1.4725; e1=0 makes r1=r2, the log
    ' zero and hd infinite.
    hd = 1 - 1 / fr + 1 / (fr * Log(gf / fs)) 'EFFET LEVIER

    ' Required bolts: tension times prying times fq, over 0.67 of one bolt's resistance.
    nbBouCalc = hi * hd * fq / (0.67 * gs)    'Pour accepter l'effort de traction
    ' Infinity comes from a zero bolt resistance or an infinite prying factor; the count then
    ' drops to 0, so both loops below stop at their starting value of 4.
    If Single.IsInfinity(nbBouCalc) Then
        BL09_AjErr("#-613#", "effet levier ou résistance des boulons non calculable")
        nbBouCalc = 0
    End If
    ' The minimum is the smallest whole number not below nbBouCalc and never under 4: 5.3 gives 6,
    ' 2.1 gives 4.
    Att09.BrdC_Bou_NbMin = 4 'accepter l'effort minimum de traction
    Do While Att09.BrdC_Bou_NbMin < nbBouCalc
        Att09.BrdC_Bou_NbMin = Att09.BrdC_Bou_NbMin + 1
    Loop

    'NOMBRE DE BOULONS CALCULES
    Att09.NbBou = Att09.BrdC_Bou_NbIni
    ' A nonzero initial count is used as given; zero means the count is chosen here.
    If Att09.BrdC_Bou_NbIni = 0 Then
        ' Counting from 4 in steps of 2 when an even count is required, otherwise in steps of 1:
        ' for 6.2 this gives 8 or 7.
        pasBou = IIf(Att09.BrdC_NbBou_Pair, 2, 1)
        Att09.NbBou = 4
        Do While Att09.NbBou < nbBouCalc
            Att09.NbBou = Att09.NbBou + pasBou
        Loop
    End If
    ' The floor of 4 also applies to a count given by the user.
    If Att09.NbBou < 4 Then Att09.NbBou = 4

    'VERIFICATION DU LEVIER
    If Att09.BOU_e1 < Att09.BOU_e1_min Then BL09_AjErr("#-613#", "trop prés du tube e1=" & valDIM(Att09.BOU_e1, False, False) & " < mini=" & Format_DIM(Att09.BOU_e1_min, False, e_ZeroMode.formated))
    If Att09.BOU_e2 < Att09.BOU_e2_min Then BL09_AjErr("#-613#", "trop prés du bord de bride e2=" & valDIM(Att09.BOU_e2, False, False) & " < mini=" & Format_DIM(Att09.BOU_e2_min, False, e_ZeroMode.formated))
    If Att09.NbBou < Att09.BrdC_Bou_NbMin Then BL09_AjErr("#-613#", "Nombre=" & Att09.NbBou & " < mini=" & Att09.BrdC_Bou_NbMin)

    ' Bolt stress for the chosen count; it equals the class stress when NbBou equals nbBouCalc.
    Att09.Bou_Sigma = hi * hd * fq / (0.67 * Att09.NbBou * Att09.BouDia.surf)
    Att09.Bou_txtrv = Round(Att09.Bou_Sigma / Att09.BouClasse.sig, 3)

    'RESTITUTION D'EFFORT COMMUN
    nrBoulons = Att09.NbBou * 0.67 * gs / hd / fq
    angBou = 2 * PI / Att09.NbBou
    ' Chord between adjacent bolts on the circle of radius R=d1/2+e1, that is 2R·sin(π/n); R=0.15
    ' and n=6 give 0.15.
    Att09.BrdC_Bou_dist = 2 * (gi / 2 + Att09.BOU_e1) * Sin(angBou / 2)

    'NR DE COMPARAISON BRIDE-TUBE-boulon
    Att09.nr = minis(nrBride, Att09.TUB_Nr, Att09.WLD_Nr, nrBoulons, -939393, -939393, -939393)

    ' The overall ratio is the largest of the flange, bolt and weld ratios, rounded to 3 decimals.
    Att09.txtrv = Round(maxis(Att09.BRD_txtrv, Att09.Bou_txtrv, Att09.WLD_txtrv, -939393, -939393, -939393, -939393), 3)
End Sub
#End Region

    ''' <summary>
    ''' A bare name with no ":" or "\" that isn't found as given is looked up in dSTANDARD; if it
    ''' isn't there either, dprg is used.
    ''' </summary>
    Public Sub BL09_OPTGRA_Load(ByVal f As String)
        Dim _ss As String
        Dim handle As Short

        Dim c_stl As Boolean
        Dim IR As Integer

        If Not FichierExiste(f, False) _
       And InStr(f, ":") = 0 _
       And InStr(f, "\") = 0 Then
            If FichierExiste(dSTANDARD & f, False) _
          Then f = dSTANDARD & f Else f = dprg & f
        End If
        ' If the file is still missing, message -19 is shown and no option is changed.
        If Not FichierExiste(f, False) Then affmsg(-19, f, "", "", "") : Exit Sub
        handle = FreeFile()
        FileOpen(handle, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Do While Not EOF(handle)
            ' Commas become dots, so decimals written with either separator are read the same way.
            _ss = LineInput(handle) : remplace(_ss, ",", ".", -1)
            _ss = Trim(_ss)
            ' Lines starting with an apostrophe and blank lines are skipped.
            If Not StrLeft(_ss, "'", False) And _ss > "" Then
                'chargement de la ligne
                DecompLineInput(_ss, " ")
                ' A trailing asterisk on the keyword is stripped, and asterisks in the second
                ' field become spaces, so that field can hold spaces even though the line is split
                ' on them.
                If StrRight(xac(1), "*", False) Then
                    remplace(xac(2), "*", " ", -1)
                    xac(1) = Left$(xac(1), Len(xac(1)) - 1)
                End If
                ' Keywords are matched without regard to case, but the MSK and BOU subcodes in
                ' xac(2) are compared exactly.
                xac(1) = UCase(xac(1))
                IR = 9 'on sélectionne le type de ligne
                Select Case xac(1)
                    Case "DIV"
                        OPTGRA_Load_LineDiv(c_stl)
                    Case "PEN"
                        OPTGRA_Load_LinePen()
                    Case "PLAT"
                        Select Case xac(2)
                            Case "MSK" : A09_VueBRD_MasquerTUBE = xai(3)
                        End Select
                    Case "ELEV"
                        Select Case xac(2)
                            Case "MSK" : A09_Elev_mskPLAg = xai(3) : A09_Elev_mskPLAd = xai(4)
                            Case "BOU" : A09_ElevBou_axes = xai(3) : A09_ElevBou_trous = xai(4)
                        End Select
                    ' Any other keyword goes to the common loader for the tube-flange joint type.
                    Case Else
                        OPTGRA_Load_Cmn(e_JType.TubeBride)
                End Select
            End If
        Loop
        OptAff_FileName = f
        If MnuDer_FicAFF Then saveder(f)
        ' c_stl changes only through OPTGRA_Load_LineDiv; when it comes back True, the drawing is
        ' redone and the zoom reset.
        If c_stl Then redess() : ZoomInit(False)

        FileClose(handle)
    End Sub

End Module
