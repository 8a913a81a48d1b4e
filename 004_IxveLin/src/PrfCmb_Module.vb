' Computes the section properties of a part built from two profile sections, chosen by a
' combination code whose sign also asks for the part to be rotated. PrfCmb_Car takes the
' characteristics and dimensions of profile 1 (C1, p1) and profile 2 (c2, p2) and fills the
' combined characteristics C, along with the width Jb and the eccentricities Jey and Jex. Each
' shared case builds two bending values (iix, iiz), the modulus Rr and the fibre distances in
' locals, and records a rotation angle. A common tail then applies the rotation asked for by a
' negative code and writes the locals into C. Codes with no case of their own go to PrfCmb_Op_Lst
' and PrfCmb_Op_Car, which work from a list of operations; that path returns early.
Partial Module PrfCmb_Module

    '------------------------------------------------------------
    '==========================================PrfCmb_Car=========
    Sub PrfCmb_Car(ByRef JcodTourne As METAL.e_cmbprf, _
        ByRef C1 As METAL.Tcar, ByRef p1 As METAL.Tprof, _
        ByRef c2 As METAL.Tcar, ByRef p2 As METAL.Tprof, _
        ByRef Je1 As Single, ByRef Jb As Single, _
        ByRef C As METAL.Tcar, ByRef Jey As Single, ByRef Je2 As Single, _
        ByRef Jr1 As Boolean, ByRef Jr2 As Boolean, ByRef Jex As Single)
        '---------------------------------------------------------
        'Calcul des caractéristiques de la combinaison de deux profils
        'en fonction du cas de combinaison codTourne
        ' et des caractéristiques des deux sections s1 et s2
        '---------------------------------------------------------
        '3/11/98
        '---------------------------------------------------------

        Dim iix, iiz, Rr, yyy, ybarre       As Single
        Dim zzz1, zzz2, dz1, dz2            As Single
        Dim bb, dy2, h                      As Single
        Dim Iy1, Iz1, Iy2, Iz2              As Single
        Dim yy1, yy2, yyb, zzb, zz1, zz2    As Single
        Dim a1, a2, a3, a4, a5              As Single
        Dim b1, b2, b3, b4, b5              As Single
        Dim z, e, D                         As Single
        Dim vy2, vz2, AngRad                As Single

        ' nbrpcar and nbrpOp are filled by PrfCmb_NbPrf and then used as multipliers for the C1
        ' and c2 values. TbOp, nbOp and AngRad are used only by the Case Else path.
        Dim nbrpcar, nbrpOp, nbOp           As Short
        ' AngTourne records how the result must be reoriented when the code is negative. The
        ' shared cases set it to 0, 90 or 180. Only 90 and 180 change anything in the tail, so a
        ' case that sets 0 is left as computed.
        Dim AngTourne                       As Short
        ' A VB array declared with upper bound 10 has eleven slots, 0 to 10. Only PrfCmb_Op_Lst
        ' and PrfCmb_Op_Car receive it.
        Dim TbOp(10)                        As t_Ope_CmbPrf
        Dim Cmbprf                          As METAL.e_cmbprf


        '------------------------------------------------------------
        Iy1 = C1.iy
        ' These are local copies of the C1 and c2 values. Several cases swap them to exchange
        ' axes, and because they are copies, those swaps leave the caller's C1 and c2 unchanged.
        Iz1 = C1.Iz
        Iy2 = c2.iy
        Iz2 = c2.Iz

        ' The magnitude picks the case and the sign only asks for rotation. For example, a code of
        ' -k selects case k and sets codesignRotation.
        Cmbprf = Math.Abs(JcodTourne)
        ' Sens de rotation de la pièce
        Dim codesignRotation As Boolean = (JcodTourne < 0)

        ' Nombre de profils de la combinaison
        PrfCmb_NbPrf(Cmbprf, nbrpcar, nbrpOp)
        ' Jey starts at 0, so any case that never assigns it returns no eccentricity. formI4L, the
        ' Kmax_4L group and formI_2R_debout rely on this.
        Jey = 0
        '-----------------------------------------------------------------------
        ' caractéristiques sans calcul du It
        C.a = C1.a * nbrpcar + c2.a * nbrpOp
        ' C.a is set before the Select because many cases divide the first-moment sum ybarre by
        ' C.a to place the combined centroid. For example, with counts 1 and 1, C1.a = 30 and c2.a
        ' = 10, C.a = 40.
        C.sp = C1.sp * nbrpcar + c2.sp * nbrpOp
        ' C.It comes from profile 1 only. formI2H and formIH later reset it to 0.
        C.It = C1.It * nbrpcar

        ' Every case below, except Case Else, must leave iix, iiz, Rr, Jb, Jey, AngTourne and the
        ' C fields in place for the common tail after End Select.
        Select Case Cmbprf

                '------------------------------------------------------------
                '2L e_cmbprf.form2LG_U1
            Case METAL.e_cmbprf.form2LG_U1
                ' form2LG_gosub receives C, C1, p1 and the working locals (iix, Jb, zzb, iiz,
                ' AngTourne, vz2, vy2). The lines after it build on the Jb and iiz it leaves.
                form2LG_gosub(C, C1, p1, iix, Jb, Je1, zzb, iiz, AngTourne, vz2, vy2)

                ' The width must also cover profile 2, so Jb becomes the larger of the two.
                Jb = Math2d.maxi(Jb, p2.h)
                ' Profile 2's own Iz is added to the iiz that form2LG_gosub produced for profile
                ' 1.
                iiz += c2.Iz

                ' calcul du moment quadratique / cdg du LG:
                ' ETAPE 3

                ' Position du barycentre / axe d'onde du profil 1
                b5 = C1.iy / C1.WelYs

                ' Position de l'axe neutre de l'ame du profil 1 (axe de calcul du moment quadratique de la piece combinée)
                a3 = p1.h - b5

                ' Position du barycentre / axe d'onde du profil 2
                b4 = c2.iy / c2.WelYs

                ' Position du point le plus critique du profil 2 (axe de calcul du moment quadratique de la piece combinée)
                a4 = p2.b - b4

                ' Parametres de calcul du moment quadratique de la piece combinée
                z = a3
                ' Profile 1 is counted twice here: both its weight a1 and its own value b1 are
                ' doubled, and both are located at z.
                a1 = 2 * C1.a
                b1 = 2 * C1.iy

                ' a2 places profile 2's critical point past the full p1.h, measured from the same
                ' origin as a3.
                a2 = p1.h + a4
                b2 = c2.a
                b3 = c2.iy
                ' With e = 0 there is no shift. For example, with p1.h = 100 and p2.b = 80, the
                ' next line gives D = 180.
                e = 0

                D = p1.h + p2.b

                ' Calcul_Iz_gosub receives the profile 1 pair (a1, b1 at z), the profile 2 pair
                ' (b2, b3 at a2), the depth D and the shift e. This is the last step of the case,
                ' so the iix it leaves is what the tail stores in C.iy.
                Calcul_Iz_gosub(C, D, e, iix, b1, b3, ybarre, a1, b2, z, a2, a5)


                '------------------------------------------------------------
                '2L  e_cmbprf.form2LG_U2
            Case METAL.e_cmbprf.form2LG_U2
                ' This case matches form2LG_U1 except for how profile 2 is placed. Here it is
                ' measured back from p1.h + p2.tw rather than forward from p1.h.
                form2LG_gosub(C, C1, p1, iix, Jb, Je1, zzb, iiz, AngTourne, vz2, vy2)

                Jb = Math2d.maxi(Jb, p2.h)
                iiz += c2.Iz

                ' calcul du moment quadratique / cdg du LG:
                ' ETAPE 3

                ' Position du barycentre / axe d'onde du profil 1
                b5 = C1.iy / C1.WelYs

                ' Position de l'axe neutre de l'ame du profil 1 (axe de calcul du moment quadratique de la piece combinée)
                a3 = p1.h - b5

                ' Position du barycentre / axe d'onde du profil 2
                b4 = c2.iy / c2.WelYs

                ' Position du point le plus critique du profil 2 (axe de calcul du moment quadratique de la piece combinée)
                a4 = p2.b - b4

                ' Parametres de calcul du moment quadratique de la piece combinée
                z = a3
                a1 = 2 * C1.a
                b1 = 2 * C1.iy

                ' Measured from the far face of profile 2. For example, with p1.h = 100, p2.tw = 8
                ' and a4 = 30, a2 = 78.
                a2 = p1.h + p2.tw - a4
                b2 = c2.a
                b3 = c2.iy

                D = p1.h + p2.tw
                ' e is negative only when p2.b exceeds D. For example, D = 108 and p2.b = 120 give
                ' e = -12, while p2.b = 50 gives e = 0.
                e = Math2d.mini(0, D - p2.b)

                Calcul_Iz_gosub(C, D, e, iix, b1, b3, ybarre, a1, b2, z, a2, a5)


                '------------------------------------------------------------
                '2L  e_cmbprf.form2LP_U1
            Case METAL.e_cmbprf.form2LP_U1
                ' This mirrors form2LG_U1 with profile 1 taken on its other axis, so Iz, WelZ and
                ' p1.b replace iy, WelYs and p1.h.
                form2LP_gosub(C, C1, p1, iix, Jb, Je1, zzb, iiz, AngTourne, vz2, vy2)

                Jb = Math2d.maxi(Jb, p2.h)
                iiz += c2.Iz

                ' calcul du moment quadratique / cdg du LP:
                ' ETAPE 3

                ' Position du barycentre / axe d'onde du profil 1
                b5 = C1.Iz / C1.WelZ

                ' Position de l'axe neutre de l'ame du profil 1 (axe de calcul du moment quadratique de la piece combinée)
                a3 = p1.b - b5

                ' Position du barycentre / axe d'onde du profil 2
                b4 = c2.iy / c2.WelYs

                ' Position du point le plus critique du profil 2 (axe de calcul du moment quadratique de la piece combinée)
                a4 = p2.b - b4

                ' Parametres de calcul du moment quadratique de la piece combinée
                z = a3
                a1 = 2 * C1.a
                b1 = 2 * C1.Iz

                ' Profile 2 is offset past p1.b rather than p1.h, because profile 1 lies on its
                ' other axis.
                a2 = p1.b + a4
                b2 = c2.a
                b3 = c2.iy
                e = 0

                D = p1.b + p2.b

                Calcul_Iz_gosub(C, D, e, iix, b1, b3, ybarre, a1, b2, z, a2, a5)


                '------------------------------------------------------------
                '2L  e_cmbprf.form2LP_U2
            Case METAL.e_cmbprf.form2LP_U2
                ' This is the LP counterpart of form2LG_U2: profile 1 on its Iz axis, and profile
                ' 2 measured back from p1.b + p2.tw.
                form2LP_gosub(C, C1, p1, iix, Jb, Je1, zzb, iiz, AngTourne, vz2, vy2)

                Jb = Math2d.maxi(Jb, p2.h)
                iiz += c2.Iz

                ' calcul du moment quadratique / cdg du LP:
                ' ETAPE 3

                ' Position du barycentre / axe d'onde du profil 1
                b5 = C1.Iz / C1.WelZ

                ' Position de l'axe neutre de l'ame du profil 1 (axe de calcul du moment quadratique de la piece combinée)
                a3 = p1.b - b5

                ' Position du barycentre / axe d'onde du profil 2
                b4 = c2.iy / c2.WelYs

                ' Position du point le plus critique du profil 2 (axe de calcul du moment quadratique de la piece combinée)
                a4 = p2.b - b4

                ' Parametres de calcul du moment quadratique de la piece combinée
                z = a3
                a1 = 2 * C1.a
                b1 = 2 * C1.Iz

                ' For example, p1.b = 90, p2.tw = 8 and a4 = 30 give a2 = 68.
                a2 = p1.b + p2.tw - a4
                b2 = c2.a
                b3 = c2.iy

                D = p1.b + p2.tw
                ' e is clamped to 0 or below. For example, D = 98 and p2.b = 120 give e = -22.
                e = Math2d.mini(0, D - p2.b)

                Calcul_Iz_gosub(C, D, e, iix, b1, b3, ybarre, a1, b2, z, a2, a5)


                '------------------------------------------------------------
                '2L   e_cmbprf.form2LG
            Case METAL.e_cmbprf.form2LG
                ' calcul des caractéristiques du LG
                form2LG_gosub(C, C1, p1, iix, Jb, Je1, zzb, iiz, AngTourne, vz2, vy2)


                '------------------------------------------------------------
                '2L   e_cmbprf.form2LP
            Case METAL.e_cmbprf.form2LP
                ' calcul des caractéristiques du LP
                form2LP_gosub(C, C1, p1, iix, Jb, Je1, zzb, iiz, AngTourne, vz2, vy2)

                '------------------------------------------------------------
                ' T PRS
            Case METAL.e_cmbprf.formT_PRS
                ' h = hauteur de la piece combinée
                h = p1.h + p2.tw

                ' calcul des caractéristiques de la piece combinée
                METAL.CarGeoT(C, h, p1.tw, p2.h, p2.tw)
                ' METAL.CarGeoT has already filled C from the height and the two widths. The
                ' locals are copied back from C so that the common tail can rotate them and write
                ' them again.
                iix = C.iy
                iiz = C.Iz
                Rr = C.WelZ
                ' The overall width is the larger of the two tw values passed to CarGeoT.
                Jb = Math2d.maxi(p1.tw, p2.tw)
                ' Jey is half the height minus the distance C.iy / C.WelYi. For example, h = 220
                ' and a ratio of 80 give Jey = 30.
                Jey = h / 2 - C.iy / C.WelYi
                AngTourne = 180

                '------------------------------------------------------------
                '   e_cmbprf.form2LG_R
            Case METAL.e_cmbprf.form2LG_R

                ' Shear values: profile 1 is counted twice in z, and profile 2 contributes its Avz
                ' to the y direction.
                C.Avz = C1.Avz * 2
                C.Avy = c2.Avz

                ' The ratio Iy1 / C1.WelYs is used as a distance from the top of profile 1, so yyb
                ' places profile 1's reference level measured from its base. Profile 2 is centred
                ' half its tw above p1.h.
                yyb = p1.h - Iy1 / C1.WelYs
                yy1 = yyb
                yy2 = p1.h + p2.tw / 2

                ' Calcul du moment statique
                ybarre = C1.a * yy1 * 2 + c2.a * yy2

                ' position du barycentre de la combinaison
                yyb = ybarre / C.a

                h = p1.h + p2.tw
                ' zzb is the distance from the centroid to the top, h = p1.h + p2.tw.
                zzb = h - yyb

                '-----------------------------------------------------------------
                iix = 2 * (Iy1 + C1.a * Math2d.car(yyb - yy1)) + (Iz2 + c2.a * Math2d.car(yy2 - yyb))

                ' Module de resistance en flexion
                C.WelYs = iix / zzb
                ' WelYs uses the distance to the top and WelYi the distance to the bottom, so they
                ' differ whenever the centroid is off mid-height.
                C.WelYi = iix / yyb

                ' Jey is how far the combined centroid sits from the mid-height of profile 1,
                ' positive when the centroid is lower.
                Jey = p1.h / 2 - yyb

                ' Calcul du moment d'inertie / z
                zzb = Iz1 / C1.WelZ
                ' zzb is reused here as a lateral distance taken from Iz1 / C1.WelZ. Each copy of
                ' profile 1 sits at zz1 from the axis, including half of the gap Je1.
                zz1 = zzb + Je1 / 2
                ' Profile 2 contributes its Iy2 about the z axis. The two copies of profile 1 add
                ' their Iz1 plus the offset term.
                iiz = Iy2 + 2 * (Iz1 + C1.a * Math2d.car(zz1))
                ' For example, p1.b = 80, Je1 = 10 and p2.h = 150 give Jb = max(170, 150) = 170,
                ' so Rr = iiz / 85.
                Jb = Math2d.maxi(p1.b * 2 + Je1, p2.h)
                ' Rr = module de resistance en flexion / z
                Rr = iiz / (Jb / 2)

                ' A value of 180 means that a negative code only swaps top and bottom moduli and
                ' flips Jey.
                AngTourne = 180

                '------------------------------------------------------------
                '   e_cmbprf.form2LP_R
            Case METAL.e_cmbprf.form2LP_R

                ' This is 2LG_R with profile 1 on its other axis: Iz1, WelZ and p1.b take the
                ' roles of Iy1, WelYs and p1.h, and vice versa for the lateral part.
                C.Avz = C1.Avy * 2
                C.Avy = c2.Avz

                ' Same construction as in 2LG_R: profile 1's reference level is measured from its
                ' base and then used as the centroid height of each copy.
                yyb = p1.b - Iz1 / C1.WelZ
                yy1 = yyb
                yy2 = p1.b + p2.tw / 2

                ' Calcul du moment statique
                ybarre = C1.a * yy1 * 2 + c2.a * yy2

                ' position du barycentre de la combinaison
                yyb = ybarre / C.a

                h = p1.b + p2.tw
                zzb = h - yyb

                '-----------------------------------------------------------------
                iix = 2 * (Iz1 + C1.a * Math2d.car(yyb - yy1)) + (Iz2 + c2.a * Math2d.car(yy2 - yyb))

                ' Module de resistance en flexion
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                ' As in 2LG_R, measured from the mid-width of profile 1, because profile 1 is
                ' turned here.
                Jey = p1.b / 2 - yyb

                ' Calcul du moment d'inertie / z
                zzb = Iy1 / C1.WelYs
                zz1 = zzb + Je1 / 2
                ' The lateral value uses Iy1 for the copies of profile 1, because the axes are
                ' exchanged relative to 2LG_R.
                iiz = Iy2 + 2 * (Iy1 + C1.a * Math2d.car(zz1))
                Jb = Math2d.maxi(p1.h * 2 + Je1, p2.h)
                ' Rr = module de resistance en flexion / z
                Rr = iiz / (Jb / 2)

                AngTourne = 180

                '------------------------------------------------------------
                ' O_O1R e_cmbprf.formO_O1R
            Case METAL.e_cmbprf.formO_O1R
                ' Profile 2 sits at the bottom and profile 1 on top of it. The heights are zzz2
                ' and zzz1, and the total height is yyy.
                zzz1 = p1.h
                zzz2 = p2.h
                C.Avz = C1.Avz
                C.Avy = C1.Avy

                yyy = zzz1 + zzz2
                ' calcul du moment d'inertie / z
                Jb = zzz1
                ' The two z values add directly with no offset term, so both parts are taken as
                ' centred on the same vertical line. Rr uses half of profile 1's height as its
                ' distance.
                iiz = Iz1 + Iz2
                Rr = iiz / (Jb / 2)
                ' The centroid heights are measured from the base of profile 2. For example, zzz1
                ' = 100 and zzz2 = 60 give yy1 = 110 and yy2 = 30.
                yy1 = zzz2 + zzz1 / 2
                yy2 = zzz2 / 2
                ybarre = C1.a * yy1 + c2.a * yy2
                ' Each part's own value is added to C1.a or c2.a times Math2d.car of its offset
                ' from the combined centroid.
                yyb = ybarre / C.a
                iix = Iy1 + C1.a * Math2d.car(yyb - yy1) + Iy2 + c2.a * Math2d.car(yy2 - yyb)
                ' zzb is the distance from the centroid to the top of the stack, used for WelYs.
                zzb = yyy - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb
                ' Jey is the offset of the combined centroid from the mid-height of profile 1.
                Jey = zzz1 / 2 + zzz2 - yyb
                AngTourne = 180

            Case METAL.e_cmbprf.formO_O2R
                zzz1 = p1.h
                zzz2 = p2.h
                C.Avz = C1.Avz
                C.Avy = C1.Avy

                ' Profile 2 appears once on each side of profile 1, so the height counts zzz2
                ' twice and the centroid lands at yyy / 2.
                yyy = zzz1 + 2 * zzz2
                ' calcul du moment d'inertie / z
                Jb = zzz1
                iiz = Iz1 + 2 * Iz2
                Rr = iiz / (Jb / 2)
                yy2 = (zzz1 + zzz2) / 2
                ' Each copy of profile 2 is offset by yy2 = (zzz1 + zzz2) / 2 from the centre. For
                ' example, zzz1 = 100 and zzz2 = 40 give yy2 = 70.
                iix = Iy1 + (Iy2 + c2.a * Math2d.car(yy2)) * 2
                yyb = yyy / 2
                zzb = yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb
                Jey = 0
                ' A value of 90 makes a negative code exchange the y and z results and use yyy as
                ' the width.
                AngTourne = 90

            Case METAL.e_cmbprf.formO_O4R
                zzz1 = p1.h
                zzz2 = p2.h
                C.Avz = C1.Avz
                C.Avy = C1.Avy

                ' With four copies of profile 2 around profile 1, both axes get the same offset
                ' term, so iix is set equal to iiz.
                yyy = zzz1 + 2 * zzz2

                ' calcul du moment d'inertie / z
                Jb = yyy
                yy2 = (zzz1 + zzz2) / 2
                iiz = Iz1 + 2 * (Iz2 + Iy2 + c2.a * Math2d.car(yy2))
                iix = iiz
                Rr = iiz / (Jb / 2)
                ' Both bending directions share one modulus, Rr, with the full height yyy as the
                ' width.
                C.WelYs = Rr
                C.WelYi = Rr
                Jey = 0
                AngTourne = 180

            ' Two copies of profile 1 sit side by side with the gap Je1 between them.
            Case METAL.e_cmbprf.form2R, METAL.e_cmbprf.form2K
                C.Avz = C1.Avz
                C.Avy = C1.Avy

                ' form2K takes p1.b as the width of each part and form2R takes p1.tw.
                dz1 = IIf(Cmbprf = METAL.e_cmbprf.form2K, p1.b, p1.tw)
                ' For example, dz1 = 50 and Je1 = 10 give zz1 = 30 and Jb = 110, so Rr = iiz / 55.
                zz1 = (dz1 + Je1) / 2
                iiz = (Iz1 + C1.a * Math2d.car(zz1)) * 2
                Jb = 2 * dz1 + Je1
                Rr = iiz / (Jb / 2)

                ' The vertical value doubles Iy1 with no offset term, because both copies share
                ' the same mid-height.
                iix = Iy1 * 2
                yyy = p1.h
                zzb = yyy / 2
                yyb = zzb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = 0

                AngTourne = 90

            ' Profile 1 stands in the middle, with profile 2 on either side near its top.
            Case METAL.e_cmbprf.formT_Rmax_2Rmax, METAL.e_cmbprf.formT_Rmax_2Rmin
                zzz1 = p1.h
                dz1 = p1.tw
                zzz2 = p2.h
                dz2 = p2.tw
                ' echange des coefficients pour passer de e_cmbprf.formT_Rmax_2Rmin à e_cmbprf.formT_Rmax_2Rmax
                If Cmbprf = METAL.e_cmbprf.formT_Rmax_2Rmin Then
                    ' In the Rmin form, profile 2 is turned: its height and width are exchanged,
                    ' along with Iy2 and Iz2, so the Rmax formulas below serve both codes.
                    Math2d.swap(zzz2, dz2)
                    Math2d.swap(Iy2, Iz2)
                End If

                C.Avz = C1.Avz
                ' The expression is evaluated from left to right. For example, dz2 = 10, zzz2 = 20
                ' and nbrpOp = 2 give 5·10·20/6·2 ≈ 333.3.
                C.Avy = 5 * dz2 * zzz2 / 6 * nbrpOp

                '--------------------------------------------------------------------
                ' Calcul du moment d'inertie / z
                zz2 = (dz1 + dz2) / 2
                ' Each side piece sits at zz2 from the axis. For example, dz1 = 10 and dz2 = 10
                ' give zz2 = 10 and Jb = 30, so Rr = iiz / 15.
                iiz = Iz1 + 2 * (c2.a * Math2d.car(zz2) + Iz2)

                Jb = dz1 + 2 * dz2
                Rr = iiz / (Jb / 2)

                ' hauteur de la combinaison
                yyy = zzz1
                yy1 = zzz1 / 2
                ' The side pieces sit with their top edge at Je1 below the top of profile 1, so
                ' their centroid is half of zzz2 below that level.
                yy2 = zzz1 - zzz2 / 2 - Je1
                ' Both ybarre and iix scale the side-piece terms by nbrpOp, so the centroid moves
                ' with the number of side pieces.
                ybarre = C1.a * yy1 + c2.a * yy2 * nbrpOp

                yyb = ybarre / C.a

                iix = Iy1 + C1.a * Math2d.car(yyb - yy1) + (Iy2 + c2.a * Math2d.car(yy2 - yyb)) * nbrpOp

                zzb = zzz1 - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb
                ' Jey is again the centroid shift from profile 1's mid-height.
                Jey = zzz1 / 2 - yyb

                AngTourne = 180

            ' Two copies of each profile: profile 1 pieces held by profile 2 pieces across the top
            ' and bottom.
            Case METAL.e_cmbprf.formk_2r
                ' The lateral offset of each profile 1 piece is half the leftover width of profile
                ' 2, reduced by Je1.
                zz1 = (p2.h - p1.tw) / 2 - Je1
                C.Avz = C1.Avz * 2
                C.Avy = c2.Avz * 2

                ' Profile 2 adds its Iy2 to the z value. For example, p2.h = 200, p1.tw = 40 and
                ' Je1 = 5 give zz1 = 75.
                iiz = 2 * (Iz1 + C1.a * Math2d.car(zz1) + Iy2)

                Jb = p2.h
                ' Module de resistance en flexion / z
                Rr = iiz / (Jb / 2)

                ' Calcul du moment d'inertie / y
                yy2 = (p1.h + p2.tw) / 2
                ' The profile 2 pieces sit at yy2 above and below the centre. Profile 1 adds its
                ' Iy1 and profile 2 its Iz2, because it is turned relative to profile 1.
                iix = 2 * (Iy1 + Iz2 + c2.a * Math2d.car(yy2))
                ' hauteur de la combinaison
                yyy = p1.h + p2.tw * 2
                yyb = yyy / 2
                zzb = yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                '------------------------------------------------------------
                Jey = 0

                AngTourne = 90

            ' Four pieces of profile 2 sit beside profile 1. For Kmax their width is p2.b and for
            ' Rmax it is p2.tw. The height h is p2.h in both.
            Case METAL.e_cmbprf.formI_R_4Kmax, METAL.e_cmbprf.formI_R_4Rmax
                If Cmbprf = METAL.e_cmbprf.formI_R_4Kmax Then
                    h = p2.h
                    bb = p2.b
                Else
                    h = p2.h
                    bb = p2.tw
                End If

                C.Avz = C1.Avz
                ' The factor 4 is fixed here, while the bending sums below use nbrpOp.
                C.Avy = C1.Avy + 4 * C1.Avz

                ' Each piece of profile 2 sits at zz2 sideways. For example, p1.tw = 10 and bb =
                ' 30 give zz2 = 20 and Jb = 70.
                zz2 = (p1.tw + bb) / 2
                iiz = Iz1 + nbrpOp * (Iz2 + c2.a * Math2d.car(zz2))
                Jb = p1.tw + 2 * bb
                Rr = iiz / (Jb / 2)

                ' The pieces are placed against the top and bottom of profile 1, so their offset
                ' is half of p1.h minus h.
                yy2 = (p1.h - h) / 2
                iix = Iy1 + nbrpOp * (Iy2 + c2.a * Math2d.car(yy2))
                yyy = p1.h
                yyb = yyy / 2
                zzb = yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb
                Jey = 0

                AngTourne = 90

            ' Pieces of profile 2 lie against the side of profile 1, flush with its top. Kmin
            ' turns profile 1 by exchanging its height, width, Iy1 and Iz1.
            Case METAL.e_cmbprf.formKmax_Aile, METAL.e_cmbprf.formKmin_Aile
                zzz1 = p1.h
                dz1 = p1.b
                C.Avz = C1.Avz
                C.Avy = C1.Avy
                If Cmbprf = METAL.e_cmbprf.formKmin_Aile Then
                    Math2d.swap(zzz1, dz1)
                    Math2d.swap(Iy1, Iz1)
                End If
                ' calcul du moment d'inertie  / z
                zz2 = (dz1 + p2.h) / 2
                ' Each piece of profile 2 contributes Iy2 plus the offset term at zz2 = (dz1 +
                ' p2.h) / 2 from the axis.
                iiz = Iz1 + nbrpOp * (Iy2 + c2.a * Math2d.car(zz2))

                Jb = dz1 + p2.h * 2
                Rr = iiz / (Jb / 2)

                yy1 = zzz1 / 2
                ' The pieces sit just below the top of profile 1, with their centroid at half of
                ' p2.tw under zzz1.
                yy2 = zzz1 - p2.tw / 2

                ybarre = C1.a * yy1 + c2.a * yy2 * nbrpOp

                yyb = ybarre / C.a

                ' Profile 2 adds its Iz2 here because it lies turned. Its offset term is
                ' multiplied by nbrpOp like its first moment.
                iix = Iy1 + C1.a * Math2d.car(yyb - yy1) + (Iz2 + c2.a * Math2d.car(yy2 - yyb)) * nbrpOp

                zzb = zzz1 - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = zzz1 / 2 - yyb

                AngTourne = 180

            ' One piece of profile 2 sits on top of profile 1, which is turned when the code is
            ' Kmin.
            Case METAL.e_cmbprf.formKmax_1R, METAL.e_cmbprf.formKmin_1R
                zzz1 = p1.h
                dz1 = p1.b
                C.Avz = C1.Avz
                C.Avy = C1.Avy
                If Cmbprf = METAL.e_cmbprf.formKmin_1R Then
                    Math2d.swap(zzz1, dz1)
                    Math2d.swap(Iy1, Iz1)
                End If

                iiz = Iz1 + nbrpOp * Iy2
                Jb = dz1
                Rr = iiz / (Jb / 2)

                yy1 = zzz1 / 2
                ' Profile 2 lies above profile 1, centred half its tw above zzz1.
                yy2 = zzz1 + p2.tw / 2

                ybarre = C1.a * yy1 + c2.a * yy2

                yyb = ybarre / C.a

                iix = Iy1 + C1.a * Math2d.car(yyb - yy1) + (Iz2 + c2.a * Math2d.car(yy2 - yyb))

                ' The total height h adds p2.tw to profile 1's height, and zzb is the distance
                ' from the centroid to that top.
                h = zzz1 + p2.tw
                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = zzz1 / 2 - yyb

                AngTourne = 180

            ' Profile 2 pieces stand vertically with the gap Je1 around profile 1 pieces. Kmin
            ' turns profile 1 by exchanging its height, width, Iy1 and Iz1.
            Case METAL.e_cmbprf.form2Kmax_2Rv, METAL.e_cmbprf.form2Kmin_2Rv
                zzz1 = p1.h
                dz1 = p1.b
                If Cmbprf = METAL.e_cmbprf.form2Kmin_2Rv Then
                    Math2d.swap(zzz1, dz1)
                    Math2d.swap(Iy1, Iz1)
                End If
                ' Only profile 2 contributes to shear, and C.Avy is set to zero.
                C.Avz = 2 * c2.Avz
                C.Avy = 0

                ' The section is symmetric, so the centroid sits at p2.h / 2 + Je1 from both
                ' faces.
                zzb = p2.h / 2 + Je1
                yyb = zzb

                ' The profile 1 offset is taken from zzb minus half of zzz1.
                iix = 2 * (Iy2 + Iy1 + Math2d.car(zzb - zzz1 / 2) * C1.a)

                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                ' A negative Je1 does not reduce yyy below p2.h. For example, p2.h = 200 and Je1 =
                ' -10 give yyy = 200.
                yyy = Math2d.maxi(p2.h + 2 * Je1, p2.h)

                ' Each profile 2 piece is offset by (dz1 + p2.tw) / 2 sideways. For example, 80
                ' and 10 give 45.
                iiz = 2 * (Iz1 + Iz2 + c2.a * Math2d.car((dz1 + p2.tw) / 2))
                Jb = dz1 + 2 * p2.tw
                Rr = iiz / (Jb / 2)

                Jey = 0

                AngTourne = 90


            ' Two profile 2 pieces sit above and below profile 1. For Kmin, profile 1 is turned,
            ' and its shear values are read the other way around in the Kmin branch.
            Case METAL.e_cmbprf.formKmax_2R, METAL.e_cmbprf.formKmin_2R
                zzz1 = p1.h
                dz1 = p1.b
                If Cmbprf = METAL.e_cmbprf.formKmin_2R Then
                    Math2d.swap(zzz1, dz1)
                    Math2d.swap(Iy1, Iz1)
                    C.Avz = C1.Avy
                    C.Avy = C1.Avz + 2 * c2.Avz
                Else
                    C.Avz = C1.Avz
                    C.Avy = C1.Avy + 2 * c2.Avz
                End If

                ' The profile 2 pieces sit on the vertical axis, so they add only their own Iy2,
                ' with no offset term.
                iiz = Iz1 + nbrpOp * Iy2

                Jb = dz1
                Rr = iiz / (Jb / 2)

                ' Each piece is offset by (zzz1 + p2.tw) / 2 from the centre. For example, zzz1 =
                ' 100 and p2.tw = 10 give 55, with yyy = 120.
                yy2 = (zzz1 + p2.tw) / 2
                iix = Iy1 + (Iz2 + c2.a * Math2d.car(yy2)) * 2

                yyy = zzz1 + p2.tw * 2
                yyb = yyy / 2
                zzb = yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = 0

                AngTourne = 90

            ' Profile 2 pieces sit above and below profile 1. Kmin turns them by exchanging h with
            ' bb and Iy2 with Iz2.
            Case METAL.e_cmbprf.formI_R2Kmax, METAL.e_cmbprf.formI_R2Kmin, METAL.e_cmbprf.formI_R2O
                h = p2.h
                bb = p2.b
                If Cmbprf = METAL.e_cmbprf.formI_R2Kmin Then
                    Math2d.swap(h, bb)
                    Math2d.swap(Iy2, Iz2)
                End If
                C.Avz = C1.Avz
                C.Avy = C1.Avy

                ' The profile 2 pieces are centred on the vertical axis, so they add only Iz2. The
                ' width is taken as bb, the width of profile 2.
                iiz = Iz1 + nbrpOp * Iz2

                Jb = bb
                Rr = iiz / (Jb / 2)

                ' Each piece is offset by (p1.h + h) / 2. For example, p1.h = 200 and h = 40 give
                ' 120, with yyy = 280.
                yy2 = (p1.h + h) / 2
                iix = Iy1 + (Iy2 + c2.a * Math2d.car(yy2)) * 2

                yyy = p1.h + 2 * h
                yyb = yyy / 2
                zzb = yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = 0

                AngTourne = 90


            ' Two plates lie inside profile 1, against the underside of its top, one on each side.
            Case METAL.e_cmbprf.formI_2PlatAile
                '--------------------------------------------------------------------
                C.Avz = C1.Avz
                C.Avy = C1.Avy

                ' Each plate is offset sideways by (p1.b + p2.h) / 2 from the axis, and Jb counts
                ' p2.h twice.
                iiz = Iz1 + nbrpOp * (Iy2 + c2.a * Math2d.car((p1.b + p2.h) / 2))
                Jb = p1.b + 2 * p2.h
                Rr = iiz / (Jb / 2)

                yy1 = p1.h / 2
                yy2 = p1.h - p2.tw / 2

                ' The plates' first moment is counted twice, so the centroid rises toward the top
                ' of profile 1.
                ybarre = C1.a * yy1 + c2.a * yy2 * 2

                yyb = ybarre / C.a
                iix = Iy1 + C1.a * Math2d.car(yyb - yy1) + (Iz2 + c2.a * Math2d.car(yy2 - yyb)) * 2

                h = p1.h

                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                ' Jey is the shift of the centroid from profile 1's mid-height.
                Jey = p1.h / 2 - yyb

                AngTourne = 180

            ' Four plates are placed symmetrically, top and bottom, so the centroid stays at
            ' mid-height and Jey keeps its initial 0.
            Case METAL.e_cmbprf.formI_4PlatAile
                C.Avz = C1.Avz
                C.Avy = C1.Avy + c2.Avz * nbrpOp

                iiz = Iz1 + nbrpOp * (Iy2 + c2.a * Math2d.car((p1.b + p2.h) / 2))
                Jb = p1.b + 2 * p2.h
                Rr = iiz / (Jb / 2)

                ' Each plate is centred half its tw inside the top or bottom of profile 1. For
                ' example, p1.h = 200 and p2.tw = 10 give 95.
                yy2 = (p1.h - p2.tw) / 2
                iix = Iy1 + (Iz2 + c2.a * Math2d.car(yy2)) * nbrpOp

                yyy = p1.h
                yyb = yyy / 2
                zzb = yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = 0

                AngTourne = 90

            ' Pieces of profile 2 stand beside the web of profile 1. The AileDx variant also
            ' offsets them vertically by Je1.
            Case METAL.e_cmbprf.formI_4R_AileDx, METAL.e_cmbprf.formI_2R_Aile
                '--------------------------------------------------------------------
                C.Avz = C1.Avz
                C.Avy = C1.Avy + c2.Avz * nbrpOp

                iiz = Iz1 + nbrpOp * (Iy2 + c2.a * Math2d.car((p1.tw + p2.h) / 2))
                ' The width is the larger of profile 1's width and the web plus two pieces of
                ' height p2.h.
                Jb = Math2d.maxi(p1.b, p1.tw + 2 * p2.h)
                Rr = iiz / (Jb / 2)

                ' Without AileDx the pieces are on the centre line, so they add only Iz2. AileDx
                ' adds the offset term with Je1 as the distance.
                iix = Iy1 + Iz2 * nbrpOp

                If Cmbprf = METAL.e_cmbprf.formI_4R_AileDx Then
                    iix += c2.a * Math2d.car(Je1) * nbrpOp
                End If

                yyy = p1.h
                zzb = yyy / 2
                yyb = zzb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = 0

                AngTourne = 90

            ' Two pieces beside the web are raised by Je1 from mid-height, so the centroid moves
            ' and the result is not symmetric.
            Case METAL.e_cmbprf.formI_2R_AileDx
                C.Avz = C1.Avz
                C.Avy = C1.Avy

                iiz = Iz1 + 2 * (Iy2 + c2.a * Math2d.car((p1.tw + p2.h) / 2))
                Jb = Math2d.maxi(p1.b, p1.tw + 2 * p2.h)
                Rr = iiz / (Jb / 2)

                yy1 = p1.h / 2
                ' For example, p1.h = 200 and Je1 = 30 put the pieces at yy2 = 130 against yy1 =
                ' 100.
                yy2 = yy1 + Je1

                ybarre = C1.a * yy1 + c2.a * yy2 * 2

                yyb = ybarre / C.a

                iix = Iy1 + C1.a * Math2d.car(yyb - yy1) + (Iz2 + c2.a * Math2d.car(yy2 - yyb)) * 2

                h = p1.h
                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = p1.h / 2 - yyb

                AngTourne = 180

            ' Four copies of profile 1 sit around a central gap of size Je1 in both directions.
            Case METAL.e_cmbprf.form4L
                '--------------------------------------------------------------------
                C.Avz = C1.Avz
                C.Avy = C1.Avy

                ' vz2 and zzb are each used as distances taken from an I / W ratio of profile 1.
                ' Adding Je1 / 2 gives the offset of each copy from the centre.
                vz2 = Iz1 / C1.WelZ
                zz1 = Je1 / 2 + vz2

                zzb = Iy1 / C1.WelYs
                yy1 = Je1 / 2 + zzb

                iiz = (Iz1 + C1.a * Math2d.car(zz1)) * 4

                iix = (Iy1 + C1.a * Math2d.car(yy1)) * 4

                ' For example, p1.h = 100 and Je1 = 20 give h = 220, so WelYs = iix / 110.
                h = p1.h * 2 + Je1

                Jb = p1.b * 2 + Je1
                Rr = iiz / (Jb / 2)

                C.WelYs = iix / (h / 2)

                ' The layout is symmetric, so the bottom modulus equals the top one.
                C.WelYi = C.WelYs

                Jey = 0

                AngTourne = 90

            ' Profile 2 pieces sit inside (i) or outside (e) profile 1, two or four of them. The
            ' lateral part is shared and the vertical part is chosen below.
            Case METAL.e_cmbprf.formI2Li, METAL.e_cmbprf.formI2Le, METAL.e_cmbprf.formI4Li, METAL.e_cmbprf.formI4Le
                '--------------------------------------------------------------------
                C.Avz = C1.Avz
                C.Avy = C1.Avy

                ' vy2 is p2.b less the ratio Iz2 / c2.WelZ. zz2 places each profile 2 piece
                ' sideways from the centre, moved outward by Je1.
                vy2 = p2.b - Iz2 / c2.WelZ
                zz2 = p1.b / 2 - p2.b + vy2 + Je1
                iiz = Iz1 + (Iz2 + c2.a * Math2d.car(zz2)) * nbrpOp

                ' The width counts Je1 twice, so Je1 acts as the outward projection on each side.
                Jb = p1.b + Je1 * 2
                Rr = iiz / (Jb / 2)

                ' The vertical part depends on whether the pieces are inside or outside, and on
                ' whether there are two or four of them.
                Select Case Cmbprf
                    Case METAL.e_cmbprf.formI2Li
                        ' yyb is first a distance inside profile 2, taken from Iy2 / c2.WelYi. It
                        ' is then overwritten with the combined centroid height.
                        yyb = Iy2 / c2.WelYi
                        yy1 = p1.h / 2
                        ' Inside pieces hang below the top flange: p1.h minus p1.tf minus p2.h,
                        ' plus profile 2's own distance.
                        yy2 = p1.h - p1.tf - p2.h + yyb

                        ybarre = C1.a * yy1 + c2.a * yy2 * 2
                        yyb = ybarre / C.a
                        iix = Iy1 + C1.a * Math2d.car(yyb - yy1) + (Iy2 + c2.a * Math2d.car(yy2 - yyb)) * 2

                        h = p1.h
                        zzb = h - yyb
                        C.WelYs = iix / zzb
                        C.WelYi = iix / yyb

                        Jey = p1.h / 2 - yyb

                        AngTourne = 180

                    Case METAL.e_cmbprf.formI4Li
                        yyb = Iy2 / c2.WelYi
                        ' With four inside pieces, the offset is measured from mid-height, so the
                        ' layout is symmetric and one modulus serves both faces.
                        yy2 = p1.h / 2 - p1.tf - p2.h + yyb

                        iix = Iy1 + (Iy2 + c2.a * Math2d.car(yy2)) * 4

                        h = p1.h / 2
                        C.WelYs = iix / h
                        C.WelYi = C.WelYs

                        Jey = 0

                        AngTourne = 90

                    Case METAL.e_cmbprf.formI2Le
                        ' Outside pieces sit on top of profile 1, so their centroid is p1.h plus
                        ' their own distance.
                        yyb = p2.h - Iy2 / c2.WelYi
                        yy1 = p1.h / 2
                        yy2 = p1.h + yyb

                        ybarre = C1.a * yy1 + c2.a * yy2 * 2
                        yyb = ybarre / C.a
                        iix = Iy1 + C1.a * Math2d.car(yyb - yy1) + (Iy2 + c2.a * Math2d.car(yy2 - yyb)) * 2

                        ' The total height then includes p2.h above profile 1.
                        h = p1.h + p2.h
                        zzb = h - yyb
                        C.WelYs = iix / zzb
                        C.WelYi = iix / yyb

                        Jey = p1.h / 2 - yyb

                        AngTourne = 180

                    Case METAL.e_cmbprf.formI4Le
                        ' Four outside pieces sit symmetrically above and below, so yy2 is
                        ' measured from mid-height.
                        yyb = p2.h - Iy2 / c2.WelYi
                        yy2 = p1.h / 2 + yyb

                        iix = Iy1 + (Iy2 + c2.a * Math2d.car(yy2)) * 4

                        ' Half of the total height p1.h + 2·p2.h. For example, 200 and 20 give
                        ' 120.
                        h = (p1.h + p2.h * 2) / 2
                        C.WelYs = iix / h
                        C.WelYi = C.WelYs

                        Jey = 0

                        AngTourne = 90

                End Select

            ' Two profile 2 pieces lie inside profile 1, against its top, with no Je1 offset.
            Case METAL.e_cmbprf.formI2L
                C.Avz = C1.Avz
                C.Avy = C1.Avy

                ' Each piece is placed sideways at half of p1.b plus the distance vy2.
                vy2 = p2.b - Iz2 / c2.WelZ
                zz2 = p1.b / 2 + vy2
                iiz = Iz1 + (Iz2 + c2.a * Math2d.car(zz2)) * 2

                Jb = p1.b + p2.b * 2
                Rr = iiz / (Jb / 2)

                yyb = Iy2 / c2.WelYi
                yy1 = p1.h / 2
                ' The pieces' top meets p1.h: their centroid is at p1.h - p2.h plus their own
                ' distance yyb.
                yy2 = p1.h - p2.h + yyb

                ybarre = C1.a * yy1 + c2.a * yy2 * 2
                yyb = ybarre / C.a
                iix = Iy1 + C1.a * Math2d.car(yyb - yy1) + (Iy2 + c2.a * Math2d.car(yy2 - yyb)) * 2

                h = p1.h
                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = p1.h / 2 - yyb

                AngTourne = 180

            ' Two profile 2 pieces lie against the web, placed at a height given by Je1.
            Case METAL.e_cmbprf.formI2L_ame_milieu, METAL.e_cmbprf.formI2L_ame_dessus
                C.Avz = C1.Avz
                C.Avy = C1.Avy

                ' Here the ratio Iz2 / c2.WelZ is used directly as the offset from the web face.
                vy2 = Iz2 / c2.WelZ
                zz2 = p1.tw / 2 + vy2
                iiz = Iz1 + (Iz2 + c2.a * Math2d.car(zz2)) * 2

                ' The width is at least p1.b.
                Jb = Math2d.maxi(p1.b + p2.b * 2, p1.b)
                Rr = iiz / (Jb / 2)

                ' zzb is used here as profile 2's distance from its top. It is reassigned later to
                ' the distance from the centroid to the top.
                zzb = Iy2 / c2.WelYs
                yy1 = p1.h / 2

                ' For ame_dessus, Je1 is measured from the top or the bottom face depending on its
                ' sign. For example, p1.h = 200 gives dy2 = 70 when Je1 = 30 and dy2 = -70 when
                ' Je1 = -30. For ame_milieu, Je1 is the shift from the middle.
                If Cmbprf = METAL.e_cmbprf.formI2L_ame_dessus Then
                    If Je1 < 0 Then
                        dy2 = -p1.h / 2 - Je1
                    Else
                        dy2 = p1.h / 2 - Je1
                    End If
                Else
                    dy2 = Je1
                End If

                ' The pieces' centroid is placed from mid-height, less their own top distance,
                ' plus dy2.
                yy2 = p1.h / 2 - zzb + dy2

                ybarre = C1.a * yy1 + c2.a * yy2 * 2
                yyb = ybarre / C.a
                iix = Iy1 + C1.a * Math2d.car(yyb - yy1) + (Iy2 + c2.a * Math2d.car(yy2 - yyb)) * 2

                h = p1.h
                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = p1.h / 2 - yyb

                AngTourne = 180

            ' Four profile 2 pieces sit inside profile 1, top and bottom. Jey is never set here,
            ' so it stays 0.
            Case METAL.e_cmbprf.formI4L
                C.Avz = C1.Avz
                C.Avy = C1.Avy + C1.Avy * 4

                vy2 = p2.b - Iz2 / c2.WelZ
                zz2 = p1.b / 2 + vy2
                iiz = Iz1 + (Iz2 + c2.a * Math2d.car(zz2)) * 4

                Jb = p1.b + p2.b * 2
                Rr = iiz / (Jb / 2)

                ' The pieces are placed inside the flanges, measured from mid-height down by p2.h
                ' and back up by Iy2 / c2.WelYi.
                yy2 = p1.h / 2 - p2.h + Iy2 / c2.WelYi
                iix = Iy1 + (Iy2 + c2.a * Math2d.car(yy2)) * 4

                h = p1.h
                zzb = h / 2
                yyb = zzb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                AngTourne = 90

                '------------------------------------------------------------
            Case METAL.e_cmbprf.formKmax_2L, METAL.e_cmbprf.formKmin_2L, METAL.e_cmbprf.formPlat_2L
                ' Two profile 2 pieces are attached to profile 1. Plat uses p1.tw as the width,
                ' and Kmin turns profile 1.
                bb = p1.b
                h = p1.h

                ' dans le cas d'une consolidation en platine
                ' la largeur est donnee par l'épaisseur de l'ame
                If Cmbprf = METAL.e_cmbprf.formPlat_2L Then
                    bb = p1.tw
                End If

                C.Avz = C1.Avz
                C.Avy = C1.Avy

                ' The swap of C.Avz and C.Avy must come after they are copied from C1, otherwise
                ' the copy would undo the turn.
                If Cmbprf = METAL.e_cmbprf.formKmin_2L Then
                    Math2d.swap(bb, h)
                    Math2d.swap(Iy1, Iz1)
                    Math2d.swap(C.Avz, C.Avy)
                End If

                ' The ratio Iz2 / c2.WelZ gives the sideways distance of each piece beyond half of
                ' bb.
                vz2 = Iz2 / c2.WelZ
                zz2 = bb / 2 + vz2

                iiz = Iz1 + (Iz2 + c2.a * Math2d.car(zz2)) * 2

                Jb = bb + p2.b * 2
                Rr = iiz / (Jb / 2)

                ' zzb is profile 2's distance from its own top. Placing that distance down from h
                ' puts the pieces' centroid below profile 1's top.
                zzb = p2.h - Iy2 / c2.WelYi
                yy1 = h / 2
                yy2 = h - zzb

                ybarre = C1.a * yy1 + c2.a * yy2 * 2

                yyb = ybarre / C.a
                iix = Iy1 + C1.a * Math2d.car(yyb - yy1) + (Iy2 + c2.a * Math2d.car(yy2 - yyb)) * 2

                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb
                Jey = h / 2 - yyb
                AngTourne = 180
                '------------------------------------------------------------
            Case METAL.e_cmbprf.formKmax_4L, METAL.e_cmbprf.formKmin_4L, METAL.e_cmbprf.formPlat_4L
                ' These are the four-piece counterparts of the Kmax_2L group. The pieces sit
                ' symmetrically, so the centroid stays at h / 2 and Jey stays 0.
                bb = p1.b
                h = p1.h

                ' dans le cas d'une consolidation en platine
                ' la largeur est donnee par l'épaisseur de l'ame
                If Cmbprf = METAL.e_cmbprf.formPlat_4L Then bb = p1.tw

                C.Avz = C1.Avz
                ' Shear in y scales profile 1's C.Avy by (1 + nbrpOp).
                C.Avy = C1.Avy + C1.Avy * nbrpOp

                If Cmbprf = METAL.e_cmbprf.formKmin_4L Then
                    Math2d.swap(bb, h)
                    Math2d.swap(Iy1, Iz1)
                    Math2d.swap(C.Avz, C.Avy)
                End If

                vz2 = Iz2 / c2.WelZ
                zz2 = bb / 2 + vz2

                iiz = Iz1 + (Iz2 + c2.a * Math2d.car(zz2)) * nbrpOp

                Jb = bb + p2.b * 2
                Rr = iiz / (Jb / 2)

                ' The pieces are placed from mid-height down by p2.h and up by Iy2 / c2.WelYi,
                ' mirrored top and bottom.
                yy2 = h / 2 - p2.h + Iy2 / c2.WelYi
                iix = Iy1 + (Iy2 + c2.a * Math2d.car(yy2)) * nbrpOp

                ' yyy keeps the height, so a negative code with AngTourne 90 uses it as the width.
                yyy = h
                zzb = h / 2
                yyb = zzb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                AngTourne = 90

                '------------------------------------------------------------
            Case METAL.e_cmbprf.formI2U
                '--------------------------------------------------------------------
                C.Avz = C1.Avz
                C.Avy = C1.Avy + c2.Avz * 2

                iiz = Iz1 + Iz2 * 2
                Jb = Math2d.maxi(p1.b, p2.h)
                ' For example, p1.h = 200 and p2.b = 80 give h = 360.
                h = p1.h + p2.b * 2
                Rr = iiz / (Jb / 2)

                yyb = Iy2 / c2.WelYi
                yy2 = p1.h / 2 + yyb

                iix = Iy1 + (Iy2 + c2.a * Math2d.car(yy2)) * 2
                ' yyb is reused: first profile 2's distance, then half of the total height for the
                ' symmetric moduli.
                yyb = h / 2
                zzb = yyb

                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = 0

                AngTourne = 90
                '------------------------------------------------------------
            Case METAL.e_cmbprf.formK_2U_2plat
                '--------------------------------------------------------------------
                C.Avz = c2.Avz * 2
                C.Avy = C1.Avz * 2

                ' The plates' centroid distance is half of p2.h, less the plate's own Iy1 /
                ' C1.WelYi, plus the shift Je1.
                yyb = p2.h / 2 - Iy1 / C1.WelYi + Je1
                iix = 2 * (Iy2 + Iy1 + C1.a * Math2d.car(yyb))

                ' A negative Je1 does not reduce yyy below p1.h.
                yyy = Math2d.maxi(p1.h, p1.h + 2 * Je1)
                zzb = yyy / 2
                yyb = zzb

                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                zz2 = (p1.h + p2.tw) / 2
                iiz = 2 * (Iz1 + Iz2 + c2.a * Math2d.car(zz2))
                Jb = p1.h + 2 * p2.tw
                Rr = iiz / (Jb / 2)

                Jey = 0

                AngTourne = 90
                '------------------------------------------------------------
            Case METAL.e_cmbprf.formI_1R_debout
                '--------------------------------------------------------------------
                C.Avz = C1.Avz + c2.Avz
                C.Avy = C1.Avy

                yy1 = p1.h / 2
                yy2 = p1.h + p2.h / 2

                ybarre = C1.a * yy1 + c2.a * yy2

                yyb = ybarre / C.a

                iix = Iy1 + Iy2 + C1.a * Math2d.car(yyb - yy1) + c2.a * Math2d.car(yy2 - yyb)

                h = p1.h + p2.h

                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                iiz = Iz1 + Iz2
                Jb = Math2d.maxi(p1.b, p2.tf)
                Rr = iiz / (Jb / 2)

                ' The negative Jey in that example means that the centroid lies above profile 1's
                ' mid-height.
                Jey = p1.h / 2 - yyb
                AngTourne = 180

                '--------------------------------------------------------------------
            Case METAL.e_cmbprf.formI_2R_debout
                '--------------------------------------------------------------------
                C.Avz = C1.Avz + c2.Avy * 2
                C.Avy = C1.Avy

                yy2 = (p1.h + p2.h) / 2
                iix = Iy1 + (Iy2 + c2.a * Math2d.car(yy2)) * 2

                h = p1.h + p2.h * 2
                zzb = h / 2
                yyb = zzb

                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                iiz = Iz1 + Iz2 * 2
                Jb = Math2d.maxi(p1.b, p2.tf)
                Rr = iiz / (Jb / 2)

                ' yyy repeats the height h, for use as the width when a negative code rotates the
                ' part by 90.
                yyy = p1.h + 2 * p2.h
                AngTourne = 90
                '------------------------------------------------------------
            Case METAL.e_cmbprf.formI_2R_plat
                '--------------------------------------------------------------------
                C.Avz = C1.Avz
                C.Avy = C1.Avy + c2.Avy * 2

                yy2 = (p1.h + p2.tf) / 2
                iix = Iy1 + (Iz2 + c2.a * Math2d.car(yy2)) * 2

                h = p1.h + p2.tf * 2
                zzb = h / 2
                yyb = zzb

                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                iiz = Iz1 + Iy2 * 2
                Jb = Math2d.maxi(p1.b, p2.h)
                Rr = iiz / (Jb / 2)

                yyy = p1.h + 2 * p2.tf
                AngTourne = 90
                '--------------------------------------------------------------------
            Case METAL.e_cmbprf.formI_1R_plat
                '--------------------------------------------------------------------
                C.Avz = C1.Avz
                C.Avy = C1.Avy + c2.Avy

                yy1 = p1.h / 2
                yy2 = p1.h + p2.tf / 2

                ybarre = C1.a * yy1 + c2.a * yy2

                yyb = ybarre / C.a

                iix = Iy1 + Iz2 + C1.a * Math2d.car(yyb - yy1) + c2.a * Math2d.car(yy2 - yyb)

                h = p1.h + p2.tf

                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                iiz = Iz1 + Iy2
                Jb = Math2d.maxi(p1.b, p2.h)
                Rr = iiz / (Jb / 2)

                Jey = p1.h / 2 - yyb

                AngTourne = 180

                '--------------------------------------------------------------------
            Case METAL.e_cmbprf.formI2H
                '--------------------------------------------------------------------
                C.Avz = c2.Avz * 2
                C.Avy = C1.Avy

                yy2 = (p1.tw + p2.h) / 2
                iix = C1.Iz + (c2.iy + c2.a * Math2d.car(yy2)) * 2

                iiz = C1.iy + c2.Iz * 2

                ' This overrides the C.It set before the Select.
                C.It = 0

                h = p1.tw + p2.h * 2
                zzb = h / 2
                yyb = h / 2
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                ' Rr uses half of p1.h as its distance, while Jb is set below as the larger of
                ' p1.h and p2.b.
                Rr = iiz / (p1.h / 2)

                Jb = Math2d.maxi(p1.h, p2.b)
                yyy = p1.h

                AngTourne = 90

                '------------------------------------------------------------
            Case METAL.e_cmbprf.formI2T
                '--------------------------------------------------------------------
                C.Avz = c2.Avz * 2
                C.Avy = C1.Avz

                iiz = Iy1 + Iz2 * 2
                Jb = Math2d.maxi(p1.h, p2.b)
                Rr = iiz / (Jb / 2)

                ' The height is the web plus two p2.h pieces, but never less than p1.b.
                h = Math2d.maxi(p1.tw + p2.h * 2, p1.b)

                yyb = Iy2 / c2.WelYi
                yy2 = p1.tw / 2 + yyb

                iix = Iz1 + (Iy2 + c2.a * Math2d.car(yy2)) * 2

                ' yyb first held profile 2's distance used for yy2. It is now reset to half the
                ' height for symmetric moduli.
                yyb = h / 2
                zzb = yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                AngTourne = 90
                yyy = p1.h
                '------------------------------------------------------------
            Case METAL.e_cmbprf.formIT90
                '--------------------------------------------------------------------
                C.Avz = C1.Avz
                C.Avy = c2.Avz

                iix = Iy1 + Iz2
                Jb = Math2d.maxi(p1.h, p2.b)

                C.WelYs = iix / (Jb / 2)
                C.WelYi = C.WelYs

                ' The lateral extent is at least p1.b.
                h = Math2d.maxi((p1.b + p1.tw) / 2 + p2.h, p1.b)
                Jb = h

                yyb = Iy2 / c2.WelYi
                yy1 = p1.b / 2
                yy2 = (p1.b + p1.tw) / 2 + yyb

                ybarre = C1.a * yy1 + c2.a * yy2

                yyb = ybarre / C.a

                ' Here the first-moment construction is applied to the z direction, so the
                ' unsymmetric axis is z rather than y.
                iiz = Iz1 + Iy2 + C1.a * Math2d.car(yyb - yy1) + c2.a * Math2d.car(yy2 - yyb)

                zzb = h - yyb
                ' Rr uses the larger of the two distances from the centroid, which gives the
                ' smaller modulus.
                Rr = iiz / Math2d.maxi(zzb, yyb)

                Jey = 0
                ' With AngTourne 0, a negative code changes nothing in the tail.
                AngTourne = 0
                '------------------------------------------------------------


            Case METAL.e_cmbprf.formit
                '--------------------------------------------------------------------
                C.Avz = c2.Avz
                C.Avy = C1.Avz

                iiz = Iy1 + Iz2
                Jb = Math2d.maxi(p1.h, p2.b)
                Rr = iiz / (Jb / 2)

                h = Math2d.maxi((p1.b + p1.tw) / 2 + p2.h, p1.b)

                yyb = Iy2 / c2.WelYi
                yy1 = p1.b / 2
                yy2 = (p1.b + p1.tw) / 2 + yyb

                ybarre = C1.a * yy1 + c2.a * yy2

                yyb = ybarre / C.a

                iix = Iz1 + Iy2 + C1.a * Math2d.car(yyb - yy1) + c2.a * Math2d.car(yy2 - yyb)

                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                ' Jey is measured from half of p1.b, the turned height of profile 1.
                Jey = p1.b / 2 - yyb

                AngTourne = 180
                '------------------------------------------------------------
            Case METAL.e_cmbprf.formIrenfT
                '--------------------------------------------------------------------
                C.Avz = C1.Avz + c2.Avz
                C.Avy = C1.Avy + c2.Avy

                iiz = Iz1 + Iz2
                Jb = Math2d.maxi(p1.b, p2.b)
                h = p1.h + p2.h
                Rr = iiz / (Jb / 2)

                yyb = Iy2 / c2.WelYi
                zzz1 = p1.h
                yy1 = zzz1 / 2
                ' Profile 2's centroid is its own distance Iy2 / c2.WelYi above zzz1.
                yy2 = zzz1 + yyb

                ybarre = C1.a * yy1 + c2.a * yy2

                yyb = ybarre / C.a

                iix = Iy1 + Iy2 + C1.a * Math2d.car(yyb - yy1) + c2.a * Math2d.car(yy2 - yyb)

                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = zzz1 / 2 - yyb

                AngTourne = 180
                '------------------------------------------------------------
            Case METAL.e_cmbprf.formIu
                ' Same layout as formIrenfT, but profile 2 is turned so that its p2.b adds to the
                ' height.
                C.Avz = C1.Avz
                C.Avy = C1.Avy + c2.Avz

                iiz = Iz1 + Iz2
                Jb = Math2d.maxi(p1.b, p2.h)
                h = p1.h + p2.b
                Rr = iiz / (Jb / 2)

                yyb = Iy2 / c2.WelYi
                yy1 = p1.h / 2
                yy2 = p1.h + yyb

                ybarre = C1.a * yy1 + c2.a * yy2

                yyb = ybarre / C.a

                iix = Iy1 + Iy2 + C1.a * Math2d.car(yyb - yy1) + c2.a * Math2d.car(yy2 - yyb)

                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Jey = p1.h / 2 - yyb

                AngTourne = 180
                '------------------------------------------------------------
            Case METAL.e_cmbprf.formHI
                ' Profile 2 lies beside profile 1's flange, so the centroid construction is
                ' applied to the z direction.
                C.Avz = C1.Avz
                C.Avy = c2.Avz

                yy1 = p1.b / 2
                ' For example, p1.b = 200, p1.tw = 10 and p2.h = 100 give yy2 = 155.
                yy2 = (p1.b + p1.tw + p2.h) / 2

                ybarre = C1.a * yy1 + c2.a * yy2

                yyb = ybarre / C.a

                iiz = C1.Iz + c2.iy + C1.a * Math2d.car(yyb - yy1) + c2.a * Math2d.car(yy2 - yyb)

                ' Jb is the lateral extent, and zzb the distance from the centroid to its far
                ' edge.
                Jb = (p1.b + p1.tw) / 2 + p2.h
                zzb = Jb - yyb
                Rr = iiz / Math2d.maxi(zzb, yyb)

                iix = C1.iy + c2.Iz
                zzb = p1.h / 2
                C.WelYs = iix / zzb
                C.WelYi = C.WelYs

                AngTourne = 0
                Jey = 0
                '------------------------------------------------------------
            Case METAL.e_cmbprf.formIH
                ' This is the formHI geometry with the unsymmetric direction placed on y instead
                ' of z.
                C.Avz = c2.Avz
                C.Avy = C1.Avy

                yy1 = p1.b / 2
                yy2 = (p1.b + p1.tw + p2.h) / 2

                ybarre = C1.a * yy1 + c2.a * yy2

                yyb = ybarre / C.a

                iix = C1.Iz + c2.iy + C1.a * Math2d.car(yyb - yy1) + c2.a * Math2d.car(yy2 - yyb)

                iiz = C1.iy + c2.Iz

                ' This overrides the C.It computed before the Select.
                C.It = 0

                ' The height reaches the far edge of profile 2, half its height past yy2.
                h = yy2 + p2.h / 2
                zzb = h - yyb
                C.WelYs = iix / zzb
                C.WelYi = iix / yyb

                Rr = iiz / (p1.h / 2)

                Jey = p1.b / 2 - yyb

                AngTourne = 180

                ' Jb is set last, after Rr has already used half of p1.h as its distance.
                Jb = Math2d.maxi(p1.h, p2.b)
                '------------------------------------------------------------
            Case METAL.e_cmbprf.formud
                ' Ensemble deux U décalés.
                C.Avz = c2.Avy * 2
                C.Avy = C1.Avz * 2

                iix = Iz1 * 2

                ' Both plastic moduli are zeroed for this layout.
                C.Wplz = 0
                C.Wply = 0

                C.WelYs = C1.WelZ * 2
                C.WelYi = C.WelYs

                ' The ratio Iy1 / C1.WelYi gives each piece's distance to its reference face. The
                ' offset from the centre adds Je1 / 2.
                yyb = Iy1 / C1.WelYi

                ' For example, yyb = 20 and Je1 = 10 give an offset of 25 for each copy.
                iiz = (Iy1 + C1.a * Math2d.car(yyb + Je1 / 2)) * 2

                Jb = p1.b * 2 + Je1
                Rr = iiz / (Jb / 2)

                AngTourne = 90
                yyy = p1.h
                '------------------------------------------------------------
            Case METAL.e_cmbprf.formk2u
                ' Ensemble deux U
                C.Avz = c2.Avy * 2
                C.Avy = C1.Avz * 2

                iix = Iz1 * 2

                C.Wplz = 0
                C.Wply = 0

                C.WelYs = C1.WelZ * 2
                C.WelYi = C.WelYs

                yyb = Iy1 / C1.WelYi

                ' For example, p1.b = 80, yyb = 20 and Je1 = 10 give an offset of 65.
                iiz = (Iy1 + C1.a * Math2d.car(p1.b - yyb + Je1 / 2)) * 2

                Jb = p1.b * 2 + Je1
                Rr = iiz / (Jb / 2)

                AngTourne = 90
                yyy = p1.h
            ' Any other code is handled by the operation list. PrfCmb_Op_Lst is given the signed
            ' code, so the rotation can be built in.
            Case Else
                ' TbOp and nbOp hold the operation list and AngRad the angle. The angle is
                ' converted to degrees only when the code is negative, otherwise AngTourne is 0.
                PrfCmb_Op_Lst(JcodTourne, p1, p2, Je1, Je2, nbOp, TbOp, AngRad, Jr2)
                ' conversion de l'angle de rotation radians -> degrés
                AngTourne = IIf(codesignRotation, Math2d.R2D(AngRad), 0)

                ' PrfCmb_Op_Car gets the list with both profiles and writes into C, yyy, Jb,
                ' AngTourne, Jey and Jex.
                PrfCmb_Op_Car(nbOp, TbOp, C1, c2, p1, p2, C, yyy, Jb, AngTourne, Jey, Jex)

                Select Case Cmbprf
                    ' For these two codes, the shear values are overwritten with profile 1's own
                    ' values.
                    Case METAL.e_cmbprf.formI_2O, METAL.e_cmbprf.formI_4O
                        C.Avz = C1.Avz
                        C.Avy = C1.Avy

                End Select
                ' Leaving here skips the rotation block and the final write of iix, iiz and Rr, so
                ' C keeps what PrfCmb_Op_Car put in it.
                Exit Sub

        End Select
        '------------------------------------------------------------
        ' correction angle de rotation de la piece
        If codesignRotation Then
            ' Only negative codes reach this block, and only angles of 90 and 180 change anything.
            Select Case AngTourne
                Case 90
                    ' A 90 degree turn exchanges the two directions. The shear values, the two
                    ' bending values and the top and lateral moduli all change places. The bottom
                    ' modulus is set equal to the top, the width becomes the height yyy, and the
                    ' eccentricity is cleared.
                    Math2d.swap(C.Avz, C.Avy)
                    Math2d.swap(iiz, iix)
                    Math2d.swap(C.WelYs, Rr)
                    C.WelYi = C.WelYs
                    Jb = yyy
                    Jey = 0
                Case 180
                    ' A 180 degree turn puts the top face at the bottom, so the moduli exchange
                    ' and the eccentricity changes sign. For example, Jey = -27.5 becomes 27.5.
                    Math2d.swap(C.WelYs, C.WelYi)
                    Jey = -Jey
            End Select
        End If

        '--------------------------------------------------------------
        C.iy = iix
        ' The working values are written into C only here, after any rotation. This is why each
        ' case keeps them in locals rather than in C.
        C.Iz = iiz
        C.WelZ = Rr
        '------------------------------------------------------------

    End Sub


End Module
