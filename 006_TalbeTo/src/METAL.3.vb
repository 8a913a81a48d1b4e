Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Module METAL

    Public Sub LireFicTrusq()
        Dim i, j As Short
        Dim sc As Short
        Dim Sc_FAS As String
        Sc_FAS = FichierDossiers("TRUSQ_L.MLX", True, True, True)
        ' Reset first, so a missing file leaves an empty table rather than the previous one.
        Nb_Trusq_L = 0
        If FichierExiste(Sc_FAS, False) Then
            sc = FreeFile()
            FileOpen(sc, Sc_FAS, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            Input(sc, Nb_Trusq_L)
            ' At most 20 rows are read, so Trusq_L must already have indices 1 to 20.
            If Nb_Trusq_L > 20 Then Nb_Trusq_L = 20
            For i = 1 To Nb_Trusq_L
                Input(sc, Trusq_L(i).dim_aile)
                Input(sc, Trusq_L(i).dia_bou)
                Input(sc, Trusq_L(i).trsq_mini)
                Input(sc, Trusq_L(i).trsq_maxi)
                ' bou and nbou must be loaded first. id_bou stays 0 when no bolt diameter matches
                ' exactly.
                Trusq_L(i).id_bou = 0
                For j = 1 To nbou
                    If bou(j).diabou = Trusq_L(i).dia_bou Then Trusq_L(i).id_bou = j : Exit For
                Next
            Next
            FileClose(sc)
        End If
    End Sub

    ''' <summary>
    ''' Longueur de devers non autorisé
    ''' </summary>
    ''' <param name="b">largeur d'ailes comprimées</param>
    ''' <param name="es">épaisseur des semelles</param>
    ''' <param name="ht">Hauteur totale de la poutre</param>
    ''' <param name="sig">limite d'élasticité du métal</param>
    ''' <returns>Longueur de devers non autorisé</returns>
    ''' <remarks></remarks>
    Public Function LongNonDev(ByVal b As Double, ByVal es As Double, _
    ByVal ht As Double, ByVal sig As Single) As Double
        ' CSng also treats a height too small for Single as zero, which avoids dividing by it.
        If sig = 0 Or CSng(ht) = 0 Then LongNonDev = 0 : Exit Function
        ' This reduces to 6000 * b * es * 1000 / (sig * ht). For b = 0.2, es = 0.01, sig = 235 and
        ' ht = 0.4 this gives 12000 / 94 ≈ 127.7.
        LongNonDev = 6000 * 4 * b * es * 1000 / sig / (ht) / 4
    End Function

    Public Function ExisteProfilé(ByRef gam As String, ByRef ref As Single, Optional ByRef AffMsgErr As Boolean = False, Optional ByRef msgerr As String = "", Optional ByRef erro As Short = 0) As Boolean
        Dim Car As Tcar, nugam As Short
        Dim pro As Tprof
        profcar(gam, ref, nugam, Car, pro, erro)
        Select Case erro
            Case 1 : msgerr = msgout(-21, gam, "", "")
            Case 2 : msgerr = msgout(-22, ref, gam, "")
            Case Else : msgerr = ""
        End Select
        If AffMsgErr And msgerr <> "" Then MsgBox(msgerr)
        ' This is true only when profcar reports no error and the section number is non-zero.
        ExisteProfilé = erro = 0 And nugam <> 0
    End Function
    Public Sub prof_dim(ByRef p As String, ByRef ref As Single, ByRef pro As Tprof, Optional ByRef erro As Short = 0)
        Dim nugam As Short, Car As Tcar
        profcar(p, ref, nugam, Car, pro, erro)
    End Sub

    Public Function car_nuprf(ByVal nuprf As Short) As Tcar
        Dim Car As Tcar
        Dim pro As Tprof
        Dim p As String
        Dim ref As Single
        Dim erro As Short

        ' "?" skips the name lookup, so nuprf is decoded as given.
        p = "?" : ref = 0 : erro = 0
        profcar(p, ref, nuprf, Car, pro, erro)
        car_nuprf = Car
    End Function


    Public Sub profcar(ByRef p As String, ByRef ref As Single, _
                   ByRef NPROFIL As Short, ByRef Car As Tcar, ByRef pro As Tprof, _
                   Optional ByRef erro As Short = 0)
        ' Lecture des caractéristiques géométriques, de forme et de finition d'un profilé
        '
        ' Tous les paramètres de définition des profilés sont retournés dans une structure Tprof
        '   indice   : blanc ou indice caractérisant une modification (non utile de manière générale)
        '   type de profilé : L C  U T O INOX        Caractéristiques :
        '   b, h, tw, tf, r, sp ...
        '   tw : épaisseur de l'ame du profilé
        '   tf : épaisseur des semelles du profilé
        '   r : rayon de raccordement
        '   sp : longueur de semelle supérieure (profilés T)
        ' Et les caractéristiques propres associées au profilé :
        '   a : Area
        '   iy : rayon de giration par rapport à l'axe y
        '   Welys : module élastique haut  (y/s ) suivant axe y
        '   Iz : rayon de giration par rapport à l'axe z (ou x pour certains profilés anglais)
        '   WelZ : module élastique suivant axe z (on admet que |Welz| = |Welys|)
        '   It : moment d'inertie de torsion
        '   Wply : module plastique suivant axe y
        '   Wplz : module plastique suivant axe z
        '   Avy : coef de réduction résistance à l'effort tranchant suivant axe y
        '   Avz : coef de réduction résistance à l'effort tranchant suivant axe z
        '   Wt : constante de gauchissement de torsion
        '   Iw : facteur de voilement de gauchissement
        '
        Dim Car_ As Tcar
        Dim pro_ As Tprof
        Dim Enr_ As TEnrRefProf

        ' Initialisation des cararactéristiques lues de p de référence (ou nuprf) 
        If p <> "?" Then ' p indique la référence du profilé 
            ' profenr overwrites NPROFIL and sets it to 0 when the name or reference is not found,
            ' which sends the call to the empty result below.
            profenr(p, ref, NPROFIL, erro)
        End If

        ' Any number with magnitude below 101, including 0 from a failed lookup, returns empty Car
        ' and pro with pro.typ = -1.
        If NPROFIL = 0 Or Math.Abs(NPROFIL) < 101 Then
            Car = Car_
            pro = pro_
            pro.typ = -1
            Exit Sub
        End If


        Dim wz, wy As Single

        Dim i As Short, ref_ As Short, indice As String
        Dim x, y, j, h, A, f As Single

        i = Math.Abs(NPROFIL) \ 101
        ' Section numbers pack the gamme and the row as nugam * 101 + nuref. For example 310 gives
        ' gamme 3 and row 7, and -310 is the mirrored form of the same row. This only round-trips
        ' while a gamme holds at most 100 references.
        ref_ = (Math.Abs(NPROFIL) Mod 101)

        pro.typ = gam(i).typ


        ' Row records follow the gamme header record stored at gam(i).cumul, so reference n is at
        ' cumul + n.
        FileGet(nuFicPRO, Enr_, gam(i).cumul + ref_)

        ' The last non-blank character of the reference is kept as pro.indice only if it sorts
        ' after "9", so a trailing digit gives a blank indice.
        indice = Right(NoBlanc(Enr_.ref), 1)

        ' Without the key file, every numeric field becomes "0", so the section comes back with
        ' zero dimensions and properties.
        If gam(i).Encrypted Then
            If Not gam(i).CryptFile_Found Then
                ' Comme pas de clef de cryptage, remplace par des zeros
                Enr_.A = "0" : Enr_.iy = "0" : Enr_.WelYs = "0" : Enr_.Iz = "0"
                Enr_.WelZ = "0" : Enr_.It = "0" : Enr_.h = "0" : Enr_.b = "0"
                Enr_.tw = "0" : Enr_.tf = "0" : Enr_.r = "0" : Enr_.sp = "0" : Enr_.Wply = "0"
                Enr_.Wplz = "0" : Enr_.Avy = "0" : Enr_.Avz = "0" : Enr_.Wt = "0" : Enr_.Iw = "0"
            Else
                uncrypt(Enr_.A) : uncrypt(Enr_.iy) : uncrypt(Enr_.WelYs) : uncrypt(Enr_.Iz) : uncrypt(Enr_.WelZ)
                uncrypt(Enr_.It) : uncrypt(Enr_.h) : uncrypt(Enr_.b) : uncrypt(Enr_.tw) : uncrypt(Enr_.tf)
                uncrypt(Enr_.r) : uncrypt(Enr_.sp) : uncrypt(Enr_.Wply) : uncrypt(Enr_.Wplz) : uncrypt(Enr_.Avy)
                uncrypt(Enr_.Avz) : uncrypt(Enr_.Wt) : uncrypt(Enr_.Iw)
            End If
        End If

        pro.indice = " "
        If indice > "9" Then pro.indice = indice

        pro.h = Val(Enr_.h) : pro.tw = Val(Enr_.tw) : pro.b = Val(Enr_.b) : pro.tf = Val(Enr_.tf)

        If pro.typ <> e_SectionForm.R Then
            If pro.b = 0 Then pro.b = pro.h
            If pro.tf = 0 And Not gam(i).ProfilMince Then pro.tf = pro.tw
        End If

        pro.r = Val(Enr_.r) : Car.A = Val(Enr_.A) : Car.It = Val(Enr_.It) : Car.sp = Val(Enr_.sp)
        ' The file's Avy column feeds Car.Avz and its Avz column feeds Car.Avy. The fallback below
        ' keeps the same crossing, with GetAvy filling Car.Avz.
        Car.Avz = Val(Enr_.Avy) : Car.Avy = Val(Enr_.Avz)

        If Car.Avz = 0 Or Car.Avy = 0 Then
            Dim pro_echelle As Tprof
            pro_echelle = PROF_ECHELLE(pro, 0.1) ' facteur permettant d'eviter les valeurs numeriques trop grandes dans GetAvz et Gety
            x = Car.Avy : y = Car.Avz
            If y = 0 Then y = GetAvy(pro_echelle, Car)
            If x = 0 Then x = GetAvz(pro_echelle, Car)
            Car.Avy = x : Car.Avz = y
        End If

        ' The file's Iw is multiplied by 1000 on reading.
        Car.Wt = Val(Enr_.Wt) : Car.Iw = Val(Enr_.Iw) * 1000

        Select Case pro.typ


            Case e_SectionForm.L 'aile dissymétrique
                Car.iy = Val(Enr_.iy) : Car.Iz = Val(Enr_.Iz)
                If Car.Iz = 0 Then Car.Iz = Car.iy
                'pb problème interference entre (y,ey1) et (z,ez2)
                Car.WelYi = Val(Enr_.WelYs)
                ' The elastic modulus WelYi gives the distance iy / WelYi to one extreme fibre,
                ' and depth minus that gives the other. For h = 100, iy = 177 and WelYi = 25: 10 -
                ' 7.08 = 2.92, so WelYs = 177 / 2.92 ≈ 60.6.
                j = (pro.h / 10 - Car.iy / Car.WelYi)
                Car.WelYs = Car.iy / j
                wz = Val(Enr_.WelZ)
                If wz = 0 Then wz = Car.WelYi
                h = (pro.b / 10 - Car.Iz / wz)
                Car.WelZ = Car.Iz / h
                Car.Wplz = Val(Enr_.Wplz) : Car.Wply = Val(Enr_.Wply)

                If Car.Iz = 0 Then Car.Iz = Car.iy
                If Car.Wplz = 0 Then Car.Wplz = Car.Wply
                ' A negative number mirrors the angle: width with height, web with flange, the two
                ' shear values and the two fibre moduli. The type is negated so callers can tell
                ' the orientation.
                If NPROFIL < 0 Then
                    ' profil miroir L d'aile centrale Welys Welzi Wply Wplz
                    Math2d.swap(pro.b, pro.h) : Math2d.swap(pro.tw, pro.tf)
                    Math2d.swap(Car.Avz, Car.Avy)
                    Math2d.swap(Car.WelYs, Car.WelYi) : Math2d.swap(Car.Wplz, Car.Wply)
                    pro.typ = -pro.typ
                End If


            Case -9, e_SectionForm.C 'C
                Car.iy = Val(Enr_.iy) : Car.Iz = Val(Enr_.Iz) : Car.WelYs = Val(Enr_.WelYs)
                Car.WelYi = Car.WelYs : Car.WelZ = Val(Enr_.WelZ) : Car.Wplz = Val(Enr_.Wplz)
                Car.Wply = Val(Enr_.Wply)

                If Car.Iz = 0 Then Car.Iz = Car.iy
                If Car.WelZ = 0 Then Car.WelZ = Car.WelYs
                If Car.Wplz = 0 Then Car.Wplz = Car.Wply

                If NPROFIL < 0 Then pro.typ = -pro.typ ' profil miroir


            Case e_SectionForm.Q, e_SectionForm.I, e_SectionForm.K, e_SectionForm.R 'I b symétrique h symétrique
                'pb d'interference entre (y,ey1)
                Car.iy = Val(Enr_.iy) : Car.Iz = Val(Enr_.Iz) : Car.WelYs = Val(Enr_.WelYs)
                Car.WelYi = Car.WelYs : Car.WelZ = Val(Enr_.WelZ) : Car.Wplz = Val(Enr_.Wplz)
                Car.Wply = Val(Enr_.Wply)

                If Car.Iz = 0 Then Car.Iz = Car.iy
                If Car.WelZ = 0 Then Car.WelZ = Car.WelYs
                If Car.Wplz = 0 Then Car.Wplz = Car.Wply

                If NPROFIL < 0 Then 'profil miroir
                    Math2d.swap(Car.Iz, Car.iy)
                    Math2d.swap(Car.WelYs, Car.WelZ)
                    Car.WelYi = Car.WelYs
                    Math2d.swap(Car.Wplz, Car.Wply)
                    Select Case pro.typ
                        Case e_SectionForm.I
                            pro.typ = e_SectionForm.H
                            Math2d.swap(Car.Avy, Car.Avz)
                        Case e_SectionForm.K
                            Math2d.swap(pro.tw, pro.tf)
                            Math2d.swap(pro.h, pro.b)
                        Case e_SectionForm.R
                            Math2d.swap(pro.tw, pro.h)

                    End Select
                End If

            Case e_SectionForm.T 'T
                'pb d'interference entre (y,ey1)
                Car.iy = Val(Enr_.iy) : Car.Iz = Val(Enr_.Iz) : Car.WelZ = Val(Enr_.WelZ)
                wz = Val(Enr_.WelYs)
                ' This works the same way as the L case. For h = 100, iy = 180 and |wz| = 30: 10 -
                ' 6 = 4, so the second modulus is 45. The sign of wz only chooses which fibre gets
                ' which value.
                h = Car.iy / (pro.h / 10 - Car.iy / Math.Abs(wz))
                If wz < 0 Then Math2d.swap(wz, h) ' si wz < 0 => epaisseur de l'ame sup > inf
                Car.WelYi = Math.Abs(h) : Car.WelYs = Math.Abs(wz) : Car.Wplz = Val(Enr_.Wplz) : Car.Wply = Val(Enr_.Wply)

                If NPROFIL < 0 Then 'profil miroir
                    Math2d.swap(Car.Wplz, Car.Wply)
                    Math2d.swap(Car.WelYs, Car.WelYi)
                    Math2d.swap(pro.tw, pro.b)
                    ' When mirrored, tf becomes its complement with respect to h.
                    pro.tf = pro.h - pro.tf
                End If

            Case e_SectionForm.U 'U b symétrique h dissymétrique 
                Car.iy = Val(Enr_.iy) : Car.Iz = Val(Enr_.Iz) : Car.WelZ = Val(Enr_.WelZ)
                Car.WelYs = Val(Enr_.WelYs)
                ' The U section takes its other fibre distance from b, not from h.
                Car.WelYi = Car.iy / (pro.b / 10 - Car.iy / Car.WelYs)
                Car.Wplz = Val(Enr_.Wplz) : Car.Wply = Val(Enr_.Wply)

                If NPROFIL < 0 Then 'profil miroir
                    Math2d.swap(Car.WelYs, Car.WelYi)
                    pro.typ = -pro.typ
                End If


            Case -4, e_SectionForm.O
                pro.typ = e_SectionForm.O
                ' NPROFIL is ByRef, so a mirrored tube number is made positive in the caller's
                ' variable as well.
                NPROFIL = Math.Abs(NPROFIL)
                ' h = b il n'y a pas d'aile
                ' la hauteur ne représente que le diamètre
                Car.iy = Val(Enr_.iy) : Car.WelYs = Val(Enr_.WelYs) : Car.WelYi = Car.WelYs
                Car.Iz = Car.iy : Car.WelZ = Car.WelYs : Car.Wplz = Val(Enr_.Wplz)
                Car.Wply = Val(Enr_.Wply)

        End Select

        ' These fallbacks run for every type after the case-specific reads.
        If Car.Iz = 0 Then Car.Iz = Car.iy
        If Car.WelZ = 0 Then Car.WelZ = Car.WelYs
        If Car.Wplz = 0 Then Car.Wplz = Car.Wply
        If Car.Iw = 0 Then
            Select Case pro.typ
                Case -1, e_SectionForm.I ' profil inexistant /  sections I
                    f = pro.h - pro.tf : Car.Iw = Car.Iz * f * f / 4
            End Select
        End If

    End Sub


    Public Sub profenr(ByRef p As String, ByRef r As Single, ByRef nuprf As Short, Optional ByRef erro As Short = 0)
        ' Rôle : recherche caractéristiques de profilé métallique par son nom et
        '       sa référence
        ' Entrées : p = nom  profilé métallique
        '           r = référence du profilé (ex : 100 , 140 ...)
        ' Sorties : nuprf = numéro du profilé p (dans la table TDP)
        ' COMMENTAIRES :
        '   Les références des profilés sont gérées à partir de fichiers .gam 
        '     correspondant au mini Géant (nom du profilé)
        '       .gam est  une table de références ordonnées des profilés
        '       références ex : 100,1001,102,1002,1003 ,1004 
        '        Les TDP_INDEX = 0 traduisent les interruptions de la liste de références
        '        la longueur du tableau est dimensionnée par TDP_nref(nugam)
        '           les éléments du tableau sont lus directement à l'indexe ref. 
        '   si erro = 1 , le nom du profilé p n'a pas été trouvé
        '   si erro = 2 , la référence r n'existe pas pour le profilé p
        '   si la référence r existe pour le profilé p  => erro = 0 et nuprf différent de blanc (>0)

        Dim nbgam As Short
        Dim nugam_ As Short
        Dim nuref_ As Short
        Dim p_ As New FixedLengthString(6)
        Dim r16 As New FixedLengthString(6)
        Dim Enr_ As New TEnrRefProf(0)

        ' FixedLengthString(6) pads or cuts the upper-cased name to 6 characters to match
        ' gam().nom, so only the first 6 characters count.
        p_.Value = UCase(p)
        erro = 0
        nbgam = ngam
        For nugam_ = 1 To nbgam
            If p_.Value = gam(nugam_).nom Then Exit For
        Next
        ' When nothing matches, the loop leaves nugam_ at nbgam + 1.
        If nugam_ > nbgam Then nuprf = 0 : erro = 1 : Exit Sub ' profilé non trouvé
        For nuref_ = 1 To gam(nugam_).nref
            FileGet(nuFicPRO, Enr_, gam(nugam_).cumul + nuref_)
            ' The search matches on |r| and puts the sign of r back on the result. A reference of
            ' 0 yields nuprf = 0 even when found.
            If Math.Abs(r) = Val(Enr_.ref) Then
                nuprf = Math.Sign(r) * (nugam_ * 101 + nuref_)
                Exit Sub
            End If
        Next
        nuprf = 0
        erro = 2 'profil non trouvé

    End Sub

    Public Function Q_NomGam(ByRef nuprf As Short) As String
        ' Rôle : retourne le nom d'un groupe de Metals 
        ' à partir du numéro nuprf du profilé

        Dim nugam_ As Short
        nugam_ = Math.Abs(nuprf) \ 101
        If nugam_ < 1 Or nugam_ > ngam Then Q_NomGam = "" : Exit Function
        Q_NomGam = LTrim(RTrim(gam(nugam_).nom))
    End Function

    Public Sub PROFlab(ByRef NPROFIL As Short, Optional ByRef p As String = "", Optional ByRef r As Single = 0)
        '--------------------------------------------------------
        ' Rôle : récupère les nom et référence du profilé 
        '       correspondant au numeros_nuprf du profilé
        ' renvoie une chaine de caractères vide si nuprf invalide
        '---------------------------------------------------------
        Dim Enr_ As New TEnrRefProf
        Dim nugam_ As Short
        Dim nuref_ As Short
        p = "" : r = 0

        nugam_ = Math.Abs(NPROFIL) \ 101
        If nugam_ < 1 Or nugam_ > ngam Then Exit Sub
        p = LTrim(RTrim(gam(nugam_).nom))
        nuref_ = Math.Abs(NPROFIL) Mod 101
        ' The gamme name is returned even when the row is out of range, with r left at 0.
        If nuref_ < 1 Or nuref_ > gam(nugam_).nref Then Exit Sub
        FileGet(nuFicPRO, Enr_, (gam(nugam_).cumul + nuref_))
        ' The sign of NPROFIL becomes the sign of r, so a mirrored section reads back as a
        ' negative reference.
        r = Math.Sign(NPROFIL) * Val(Enr_.ref)
    End Sub


    Public Sub proflist(ByRef p As String, ByRef prof() As Single, ByRef nref As Short)
        ' Rôle : retourne une chaine de références de profilés 
        ' décrivant une gamme de profilés 
        ' Entrée le nom p d'un group de Metals
        ' Retourne l'array prof et nref le nombre de dimensions dans cette gamme
        Dim nugam_ As Short
        Dim p_ As New FixedLengthString(6)
        ' Unlike profenr, the name is not upper-cased here.
        p_.Value = p & "         "
        For nugam_ = 1 To ngam
            If p_.Value = gam(nugam_).nom Then Exit For
        Next
        ' For an unknown name, prof is left untouched. Otherwise prof must hold at least nref
        ' entries from index 1.
        If nugam_ > ngam Then nref = 0 : Exit Sub
        nref = gam(nugam_).nref
        proflist_nugam(nugam_, prof)
    End Sub
    '***************************************************'
    '*  Sous-programme OBSOLETE                        *'
    '*  Recherche de la chaine de références des       *'
    '*  profilés composant la gamme numéro nugam       *'
    '*  Retour : liste de références prof              *'
    '***************************************************'
    Public Sub proflist_nugam(ByRef nugam As Short, ByRef prof() As Single)
        ' prof(1) à Prof(n) la liste des Prof(i) références = 100,101,150...
        Dim Enr_ As New TEnrRefProf
        Dim iref As Short
        For iref = 1 To gam(nugam).nref
            FileGet(nuFicPRO, Enr_, (gam(nugam).cumul + iref))
            prof(iref) = Val(Enr_.ref)
        Next
    End Sub

    Public Sub profnu(ByRef p As String, ByRef r As Single, ByRef nugam As Short, ByRef nuref As Short, ByRef erro As Short)
        ' cherche le numéro du profilé, nom=p,  réf=r sortie dans nugam , nuref
        ' nugam = numéro de gam
        ' nuref = n° dans la table des références du mini géant de vecteur nugam
        ' erreurs :
        ' 1 - nom gamme non trouvé
        ' 2 - ref profilé non trouvé
        Dim nomd1 As New FixedLengthString(6)
        Dim Enr_ As TEnrRefProf
        Dim nomd As New FixedLengthString(6)
        nomd1.Value = UCase(p)
        erro = 0
        nugam = 1
        Do While nugam <= ngam
            If nomd1.Value = gam(nugam).nom Then
                nuref = 1
                Do While nuref <= gam(nugam).nref
                    FileGet(nuFicPRO, Enr_, (gam(nugam).cumul + nuref))
                    If Math.Abs(r) = Val(Enr_.ref) Then
                        Exit Sub
                    End If
                    nuref = nuref + 1
                Loop
                erro = 2
                nuref = 0
                Exit Sub
            End If
            ' This stops at the first gamme whose name matches, and reports error 2 if its rows
            ' lack the reference.
            nugam = nugam + 1
        Loop
        nugam = 0
        nuref = 0
        erro = 1

    End Sub


    Public Function QnuGam(ByRef g As String) As Short
        ' Rôle : connaitre le n° référence du groupe de Metals dans la table TDP
        '  d'après le nom du groupe g
        ' retourne 0 si gam inexistante
        ' variables :
        ' paramètres en entrée : g = nom d'un groupe de Metals
        ' déclarations globales : FicPRO . TDP_Enr . ngam . TDP()
        ' sorties : nuG = numéro / 0 si inexistant
        Dim nuG As Short
        Dim i As Short

        nuG = 0
        For i = 1 To ngam
            ' The comparison is exact and case-sensitive after trimming trailing spaces from the
            ' stored name.
            If RTrim(gam(i).nom) = g Then
                nuG = i
                Exit For 'recherche sur le nom du groupe
            End If
        Next i
        QnuGam = nuG
    End Function

    Public Function titreGam(ByRef g As String) As String
        ' Rôle : retourne le titre du groupe g de Metals
        ' extrait le titre attaché au nom du groupe de Metals
        '  il est séparé par le délimiteur "
        ' entrées : g = nom d'un groupe de Metals
        ' déclarations globales : FicPRO . TDP_Enr . ngam . TDP() 
        ' sorties : titre du groupe
        Dim nuG As Short
        nuG = QnuGam(g)
        titreGam = titreNuGam(nuG)
    End Function


    ' retourne le titre d'une gamme de Metals
    Public Function titreNuGam(ByRef nugam As Short) As String
        ' Rôle : retourne le titre d'un groupe de Metals du numéro de la gamme
        '  nuGam (variation possible deb au choix de l'utilisateur)
        ' extrait le titre attaché au nom du groupe de Metals
        '  il est séparé par le délimiteur "
        ' entrées : nuGam = numéro du groupe ds TDP
        '    FichierProfilés .gam
        '    déclarations globales : FicPRO . TDP_Enr . ngam . TDP() 
        Dim t As Short
        Dim gamEnr_ As New TEnrGamProf
        Dim s As String
        s = ""
        ' A gamme number of 0, as returned by QnuGam for an unknown name, gives an empty title.
        If nugam > 0 Then
            ' The gamme header record at cumul holds the title text.
            FileGet(nuFicPRO, gamEnr_, gam(nugam).cumul)
            t = InStr(gamEnr_.title, Chr(34)) 'délimiteur début
            'caractère de délimitation des titres dans le fichier 
            'chr(34) = "
            If t > 0 Then
                ' The title runs from the first double quote up to the next "_" or to the end. For
                ' example, `"Angles_x` gives `Angles`.
                s = Mid(gamEnr_.title, t + 1)
                t = InStr(s, "_") 'délimiteur de fin
                If t > 0 Then s = Left(s, t - 1)
            End If
        End If
        titreNuGam = s
    End Function



    Public Sub profcar_unité(ByRef p As String, ByRef ref As Single, _
            ByRef NPROFIL As Short, ByRef Car As Tcar, ByRef pro As Tprof, Optional ByRef erro As Short = 0, _
            Optional ByRef f_cv As Single = 1.0F)

        profcar(p, ref, NPROFIL, Car, pro, erro)
        Dim unit_f_cv As Single
        unit_f_cv = (f_cv)

        pro.b = pro.b / unit_f_cv 'longueur
        pro.h = pro.h / unit_f_cv 'longueur
        pro.r = pro.r / unit_f_cv 'longueur
        pro.tf = pro.tf / unit_f_cv 'longueur
        pro.tw = pro.tw / unit_f_cv 'longueur
        ' Lengths are divided by f_cv, but the section properties get f_cv / 10, so even f_cv = 1
        ' passes 0.1 to CAR_coef.
        Car = CAR_coef(Car, unit_f_cv / 10) ' pas dimensions
    End Sub
End Module
