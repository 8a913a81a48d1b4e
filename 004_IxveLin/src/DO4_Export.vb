' Writes a structural model to a text export file: a fixed header, then tagged blocks for groups,
' end-release types, sections, materials, elements, 3D geometry and 2D section outlines. DO4_init
' must run first. It zeroes the counters and one-shot heading flags and opens the file whose
' number, DO4_nufic, every writer then shares; DO4_Close ends the run. The Empile functions push
' groups, attachment types and sections into fixed-size module arrays and return the number that
' element lines later refer to, and the Write_Lst routines dump those arrays. Element and geometry
' writers print their block heading only on their first call after DO4_init, and negate X when rac
' is "MB".
Imports VB = Microsoft.VisualBasic

Module DO4_Export

#Region "DO4Compte"
#Region "---- DO4 : Compteurs"

    ''' <summary>
    ''' Count of sections stored in slots 1..DO4_nbsec of DO4_PilSec and DO4_NomSecFL; reset to 0 by
    ''' DO4_init.
    ''' </summary>
    Public DO4_nbsec As Short
#End Region
#Region "---- DO4 : Groupes"

    Private DO4_nbgrpFIL As Short
    ''' <summary>
    ''' One-shot flag, so the "maximum reached" message for filament groups appears only once
    ''' between DO4_init calls.
    ''' </summary>
    Private iniMSG_MAXgrpFIL As Boolean
    Private DO4_nbgrpSUR As Short
    Private iniMSG_MAXgrpSUR As Boolean
    ''' <summary>
    ''' The arrays are declared with (DO4_MAXGRP), so indices 0..10 exist; slot 0 is never filled
    ''' and at most 10 groups of each kind are stored.
    ''' </summary>
    Public Const DO4_MAXGRP As Short = 10

    Private Structure t_DO4_grp
        Public nom As String
        Public typ As String
        Public num As Short
    End Structure
    Private DO4_grpFIL(DO4_MAXGRP) As t_DO4_grp
    Private DO4_grpSUR(DO4_MAXGRP) As t_DO4_grp

    ''' <summary>
    ''' Stores the group in the next slot and returns its group number: nugrp when given, otherwise
    ''' the slot index. Example: a first call with nugrp 0 gets slot 1 and number 1; a second call
    ''' with nugrp 7 lands in slot 2 but returns 7. When 10 groups are already stored, nothing is
    ''' added and DO4_MAXGRP is returned, so elements written with that result carry group number
    ''' 10.
    ''' </summary>
    Function DO4_Empile_GrpFIL(ByRef nom As String, Optional ByRef typ As String = "POUTRE", Optional ByVal nugrp As Short = 0) As Short
        Dim nbgrp As Short

        If DO4_nbgrpFIL = DO4_MAXGRP Then
            If iniMSG_MAXgrpFIL = False Then
                iniMSG_MAXgrpFIL = True
                MsgBox("Nombre maximum de groupes de filaires (" & DO4_MAXGRP & ") atteint")
            End If
            DO4_Empile_GrpFIL = DO4_MAXGRP
            Exit Function
        End If
        DO4_nbgrpFIL += CType(1, Short)
        If nugrp = 0 Then nugrp = DO4_nbgrpFIL
        nbgrp = DO4_nbgrpFIL
        ' The name passes through MsgNum and then Str_NoAccent before storage; typ is kept as
        ' given.
        DO4_grpFIL(nbgrp).nom = Str_NoAccent(MsgNum(nom))
        DO4_grpFIL(nbgrp).typ = typ
        DO4_grpFIL(nbgrp).num = nugrp
        DO4_Empile_GrpFIL = nugrp
    End Function
    ''' <summary>
    ''' Same scheme as DO4_Empile_GrpFIL for surface groups, with "COQUE" as the default type and
    ''' its own counter, array and one-shot message.
    ''' </summary>
    Function DO4_Empile_GrpSUR(ByRef nom As String, Optional ByRef typ As String = "COQUE", Optional ByVal nugrp As Short = 0) As Short
        Dim nbgrp As Short
        If DO4_nbgrpSUR = DO4_MAXGRP Then
            If iniMSG_MAXgrpSUR = False Then
                iniMSG_MAXgrpSUR = True
                MsgBox("Nombre maximum de groupes de surfaciques (" & DO4_MAXGRP & ") atteint")
            End If
            DO4_Empile_GrpSUR = DO4_MAXGRP
            Exit Function
        End If
        DO4_nbgrpSUR += CType(1, Short)
        If nugrp = 0 Then nugrp = DO4_nbgrpSUR
        nbgrp = DO4_nbgrpSUR
        DO4_grpSUR(nbgrp).num = nugrp
        DO4_grpSUR(nbgrp).nom = Str_NoAccent(MsgNum(nom))
        DO4_grpSUR(nbgrp).typ = typ
        DO4_Empile_GrpSUR = nugrp
    End Function

    ''' <summary>
    ''' Writes all filament groups, then all surface groups, as "number GRP_FIL|GRP_SUR type name"
    ''' in stored order; with no groups only the two heading lines appear.
    ''' </summary>
    Public Sub DO4_Write_LstGrp()
        Dim i As Short

        PrintLine(DO4_nufic, "##LISTE_GRP #####")
        PrintLine(DO4_nufic, "*nø TypeGrp --Elem--- ------Titre---------------------------------------")
        For i = 1 To DO4_nbgrpFIL
            PrintLine(DO4_nufic, DO4_grpFIL(i).num & " GRP_FIL " & DO4_grpFIL(i).typ & " " & DO4_grpFIL(i).nom)
        Next
        For i = 1 To DO4_nbgrpSUR
            PrintLine(DO4_nufic, DO4_grpSUR(i).num & " GRP_SUR " & DO4_grpSUR(i).typ & " " & DO4_grpSUR(i).nom)
        Next
    End Sub

    ''' <summary>
    ''' Up to 10 attachment types live in DO4_att slots 1..DO4_nbAtt; element lines refer to them by
    ''' slot index.
    ''' </summary>
    Public Const DO4_MAXATT As Short = 10
    Dim DO4_nbAtt As Short
    Dim iniMSG_MAXatt As Boolean

    Private Structure t_DO4_att
        Public nom As String
        Public rotX As Boolean
        Public rotY As Boolean
        Public rotZ As Boolean
        Public Relax As Boolean
        Public titre As String
    End Structure
    Private DO4_att(DO4_MAXATT) As t_DO4_att
    ''' <summary>
    ''' Overwrites both ByRef arguments with the fixed name and title, so the caller's variables
    ''' receive them. It pushes a type with only rotZ set; a new slot is taken on every call, since
    ''' attachments are not deduplicated.
    ''' </summary>
    Function DO4_Empile_att_ART(Optional ByRef AttArt_Nom As String = "", Optional ByRef AttArt_Titre As String = "") As Short
        AttArt_Nom = "Articulation"
        AttArt_Titre = "Articulation parfaite"
        Return DO4_Empile_att(AttArt_Nom, False, False, True, False, _
                              AttArt_Titre)
    End Function
    ''' <summary>
    ''' Returns the slot index that DO4_Write_EltFIL takes as NuAttDeb/NuAttFin; since those default
    ''' to 1, the first attachment pushed after DO4_init is the one used when an element names none.
    ''' When full, returns DO4_MAXATT without storing.
    ''' </summary>
    Function DO4_Empile_att(ByRef nom As String, Optional ByRef rotX As Boolean = False, Optional ByRef rotY As Boolean = False, Optional ByRef rotZ As Boolean = False, Optional ByRef Relax As Boolean = False, Optional ByRef titre As String = "") As Short
        If DO4_nbAtt = DO4_MAXATT Then
            If iniMSG_MAXatt = False Then
                iniMSG_MAXatt = True
                MsgBox("Nombre maximum de types d'attaches (" & DO4_MAXATT & ") atteint")
            End If
            DO4_Empile_att = DO4_MAXATT
            Exit Function
        End If
        DO4_nbAtt += CType(1, Short)
        With DO4_att(DO4_nbAtt)
            .nom = nom
            .Relax = Relax
            .rotX = rotX
            .rotY = rotY
            .rotZ = rotZ
            .titre = titre
        End With
        DO4_Empile_att = DO4_nbAtt
    End Function

    Public Sub DO4_Write_LstAtt()
        Dim s As String
        Dim i As Short
        Dim sRelax, sRotX, sRotY, sRotZ As String

        PrintLine(DO4_nufic, "##LISTE_ATT #####")
        PrintLine(DO4_nufic, "*-Code-------- RotX RotY RotZ Relax. ------Titre---------------------------------------")
        For i = 1 To DO4_nbAtt
            With DO4_att(i)
                sRotX = CStr(IIf(.rotX, "Oui", "Non"))
                sRotY = CStr(IIf(.rotY, "Oui", "Non"))
                sRotZ = CStr(IIf(.rotZ, "Oui", "Non"))
                sRelax = CStr(IIf(.Relax, "Oui", "Non"))
                ' LSet pads or cuts the name to 14 characters so the flag columns line up;
                ' "Articulation" (12 characters) gets two trailing spaces.
                s = Space(14)
                s = LSet(.nom, Len(s))
                PrintLine(DO4_nufic, s & " " & sRotX & "  " & sRotY & "  " & sRotZ & "  " & sRelax & "   " & .titre)
            End With
        Next
    End Sub

#End Region
#Region "---- DO4 : Sections-Aires Inercies"

#Region "DO4_PilSec"
    ''' <summary>
    ''' A section's data is spread over parallel arrays sharing one index: properties in DO4_PilSec
    ''' and the space-free label in DO4_NomSecFL.
    ''' </summary>
    Public Const DO4_MAXSEC As Short = 1000
    Public DO4_PilSec(DO4_MAXSEC) As t_section
    Public DO4_NomSecFL(DO4_MAXSEC) As String
    ''' <summary>
    ''' Indexed by material number in DO4_Write_LstMat, not by section; True marks a material to be
    ''' written. Cleared by DO4_init.
    ''' </summary>
    Public DO4_SelMat(DO4_MAXSEC) As Boolean

    ''' <summary>
    ''' Deduplicates by label: LibelléSection's text with all spaces removed is compared with the
    ''' stored labels and the matching index is returned, so sections with equal labels share one
    ''' entry even if their properties differ. A new label is appended and its index returned; when
    ''' 1000 are stored, 1000 is returned, pointing at the last stored section.
    ''' </summary>
    Public Function DO4_Empile_Sec(ByRef sec As t_section) As Short
        Dim i As Short
        Dim LSec As String

        LSec = Replace(LibelléSection(sec), " ", "")
        For i = 1 To DO4_nbsec
            If DO4_NomSecFL(i) = LSec Then Return i
        Next
        If DO4_nbsec = DO4_MAXSEC Then Return DO4_MAXSEC
        DO4_nbsec += CType(1, Short)
        DO4_NomSecFL(DO4_nbsec) = LSec
        DO4_PilSec(DO4_nbsec) = sec
        Return DO4_nbsec
    End Function

    Public Sub DO4_Write_LstSec()
        Dim i As Short
        Dim vx As Single

        ' With no section pushed, nothing is written, not even the heading.
        If DO4_nbsec > 0 Then
            PrintLine(DO4_nufic, "##LISTE_SEC #####")
            PrintLine(DO4_nufic, "*-Code-- ----Sx------ ----Sy------ ----Sz------ ----Ix------ ----Iy------ ----Iz------ ----Vx------ ---V1y------ ---V1z------ ---V2y------ ---V2z------")
            For i = 1 To DO4_nbsec
                ' The Vx column is always 0.
                vx = 0
                With DO4_PilSec(i).car
                    ' Column mapping: a→Sx, Avz→Sy, Avy→Sz, It→Ix, Iz→Iy, iy→Iz, vx→Vx, WelZ→V1y,
                    ' WelYi→V1z, WelZ again→V2y, WelYs→V2z; the whole numeric part goes through
                    ' ChgComma in one call.
                    PrintLine(DO4_nufic, DO4_NomSecFL(i) & " " & ChgComma(.a & " " & .Avz & " " & .Avy & " " & .It & " " & .Iz & " " & .iy & " " & vx & " " & .WelZ & " " & .WelYi & " " & .WelZ & " " & .WelYs))
                End With
            Next
        End If
    End Sub

#End Region
#End Region

#Region "DO4_Init"
    ''' <summary>
    ''' File number of the open export file, set by DO4_init through FreeFile and read by every
    ''' writer in the module.
    ''' </summary>
    Public DO4_nufic As Short
    ''' <summary>
    ''' One-shot flags: each block heading is printed by the first writer call after DO4_init resets
    ''' them.
    ''' </summary>
    Private ini_Write_EltLin, ini_Write_EltSrf As Boolean
    Private ini_Write_Segment3D As Boolean
    Private ini_Write_Geo3D As Boolean
    Private ini_Write_polygone3D As Boolean
    ''' <summary>
    ''' Must be called before any writer. Counters are zeroed but the arrays keep old entries until
    ''' new pushes overwrite them; DO4_SelMat is the only array reset.
    ''' </summary>
    Public Sub DO4_init(ByRef DO4_ExportFileName As String)
        Mat_raz(DO4_SelMat, False)
        iniMSG_MAXgrpFIL = False
        iniMSG_MAXgrpSUR = False
        iniMSG_MAXatt = False

        DO4_nbsec = 0
        DO4_nbgrpFIL = 0
        DO4_nbgrpSUR = 0
        DO4_nbAtt = 0

        ini_Write_EltLin = False
        ini_Write_EltSrf = False
        ini_Write_Geo3D = False
        ini_Write_Segment3D = False
        ini_Write_polygone3D = False


        ' Closes whatever file this number still holds from a previous run before taking a fresh
        ' number; OpenMode.Output recreates the file and drops its old content.
        CloseF(DO4_nufic)
        DO4_nufic = FreeFile()
        FileOpen(DO4_nufic, DO4_ExportFileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default)

        ' Fixed header; only the title line varies, taken from Etude.
        PrintLine(DO4_nufic, "#DNGL #####")
        PrintLine(DO4_nufic, "#VERSION 4.2M")
        PrintLine(DO4_nufic, "#LANGUE fran‡ais")
        PrintLine(DO4_nufic, "#TITRE " & Etude)
        PrintLine(DO4_nufic, "#UNITE_LONGUEUR m")
        PrintLine(DO4_nufic, "#UNITE_FORCE    KG")
        PrintLine(DO4_nufic, "#UNITE_MOMENT   KG*m")
        PrintLine(DO4_nufic, "#UNITE_MASSE    kg")
        PrintLine(DO4_nufic, "#UNITE_ANGLE    DG")
        PrintLine(DO4_nufic, "#UNITE_TEMPS    s")
        PrintLine(DO4_nufic, "#ESPACE_TRAVAIL S")
        PrintLine(DO4_nufic, "#RIGIDITE       O")
        PrintLine(DO4_nufic, "#STRUCTURE #####")

    End Sub

    Public Sub DO4_Close()
        CloseF(DO4_nufic)
    End Sub
#End Region
#Region "DO4_Write_LstMat"

    '---- Materiaux
    Public Sub DO4_Write_LstMat()
        Dim coef As Single
        Dim poiss As Single
        Dim imat As Short

        PrintLine(DO4_nufic, "##LISTE_MAT #####")
        PrintLine(DO4_nufic, "*-Code- ----E------- ----Nu------ ----d-------  --Alpha-----")
        ' E is multiplied by 1/0.981 before writing; for example, E = 21000 becomes about 21406.7.
        coef = 1 / 0.981
        For imat = 1 To NBMATER
            ' Only materials flagged in DO4_SelMat are written, in material-number order.
            If DO4_SelMat(imat) = True Then
                With Materiau(imat)
                    ' poiss is not reset for each material, so a type other than steel or concrete
                    ' reuses the previous written material's value, or 0 for the first one.
                    Select Case .typ
                        Case e_MaterialType.steel : poiss = 0.3
                        Case e_MaterialType.concrete : poiss = 0.2
                    End Select

                    DO4_Write_LinMat(NomMateriau(imat), .e * coef, poiss, .d, .dil)
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes one material line under the caller's name with S235's properties, scaling E by /0.981
    ''' as DO4_Write_LstMat does.
    ''' </summary>
    Public Sub DO4_Write_LinMatBOU(ByRef nomMAT As String)
        DO4_Write_LinMat(nomMAT, S235.e / 0.981, 0.3, S235.d, S235.dil)
    End Sub

    ''' <summary>
    ''' One line of "name E Nu d Alpha"; the numbers go through ChgComma, the name does not.
    ''' </summary>
    Public Sub DO4_Write_LinMat(ByRef nomMAT As String, Optional ByVal e As Single = 0, Optional ByVal mu As Single = 0, Optional ByVal d As Single = 0, Optional ByVal dil As Single = 0)
        PrintLine(DO4_nufic, nomMAT & " " & ChgComma(e & " " & mu & " " & d & " " & dil))
    End Sub
#End Region

#Region "DO4_Write_Elements"

    ''' <summary>
    ''' HV joins the vertical position (sup H, mil C, inf B) and the horizontal one (sup D, mil C,
    ''' inf G). The defaults give "CC", and Pos_z sup with Pos_y inf gives "HG"; both parameters use
    ''' e_pos_z.
    ''' </summary>
    Public Sub DO4_Write_EltFIL(ByVal nuelt As Integer, ByVal nugrp As Short, ByVal nomMAT As String, ByVal nuSEC As Short, Optional ByVal Pos_z As e_pos_z = e_pos_z.mil, Optional ByVal Pos_y As e_pos_z = e_pos_z.mil, Optional ByVal NuAttDeb As Short = 1, Optional ByVal NuAttFin As Short = 1, Optional ByVal AngDegrés As Single = 0)
        Dim sAttDeb, sAttFin, sSec As String
        Dim HV As String = ""

        Select Case Pos_z
            Case e_pos_z.sup : HV = "H"
            Case e_pos_z.mil : HV = "C"
            Case e_pos_z.inf : HV = "B"
        End Select
        Select Case Pos_y
            Case e_pos_z.sup : HV &= "D"
            Case e_pos_z.mil : HV &= "C"
            Case e_pos_z.inf : HV &= "G"
        End Select

        If Not ini_Write_EltLin Then
            ini_Write_EltLin = True
            PrintLine(DO4_nufic, "##ELT_LIN #####")
            PrintLine(DO4_nufic, "*--n°------ GRP --I-- ---J-- ---K-- HV- An Méca- GéoDeb GéoFin AttDeb------ AttFin------ Maille")
        End If
        ' A numeric material name is taken as a material number and replaced, so "3" becomes
        ' NomMateriau(3).
        If IsNumeric(nomMAT) Then nomMAT = NomMateriau(CInt(Val(nomMAT)))
        ' nuSEC, NuAttDeb and NuAttFin index the arrays filled by DO4_Empile_Sec and
        ' DO4_Empile_att, so they should be values those functions returned.
        sSec = DO4_NomSecFL(nuSEC)
        sAttDeb = DO4_att(NuAttDeb).nom
        sAttFin = DO4_att(NuAttFin).nom
        ' The node fields are written as "? ?  0". The section label fills both the start and end
        ' geometry columns, and the mesh column is always AUTO.
        PrintLine(DO4_nufic, nuelt & " " & nugrp & " ? ?  0 " & HV & " " & ChgComma(CStr(AngDegrés)) & " " & nomMAT & " " & sSec & " " & sSec & " " & sAttDeb & " " & sAttFin & " AUTO")
    End Sub

    ''' <summary>
    ''' Surface element line: nodes as "?", thickness ep through ChgComma, then fixed AUTO mesh, MX
    ''' and MY of 1 and both slopes 0.0000. A numeric material name is resolved as in
    ''' DO4_Write_EltFIL.
    ''' </summary>
    Public Sub DO4_Write_EltSRF(ByVal nuelt As Integer, ByVal nugrp As Short, ByVal nomMAT As String, ByVal ep As Single)
        If Not ini_Write_EltSrf Then
            ini_Write_EltSrf = True
            PrintLine(DO4_nufic, "##ELT_SRF #####")
            PrintLine(DO4_nufic, "*--n°------ GRP --I-- ---J-- ---K-- ---L-- ----Ep--- Méca- -Mail MX MY ---PenteX-- ---PenteY--")
        End If
        If IsNumeric(nomMAT) Then nomMAT = NomMateriau(CInt(Val(nomMAT)))
        PrintLine(DO4_nufic, nuelt & "   " & nugrp & "    ?      ?      ?      ?      " & ChgComma(CStr(ep)) & " " & nomMAT & " AUTO  1  1      0.0000      0.0000")
    End Sub

#End Region

#Region "DO4_Write_Geometrie3D"

    ''' <summary>
    ''' Both the segment and the polygon writers call this first, so the #GEOMETRIE3D heading
    ''' precedes whichever block starts first.
    ''' </summary>
    Private Sub Write_Geo3D()
        If Not ini_Write_Geo3D Then
            ini_Write_Geo3D = True
            PrintLine(DO4_nufic, "#GEOMETRIE3D #####")
        End If
    End Sub

    Public Sub DO4_Write_Seg3D_2p(ByVal nuelt As Integer, ByRef p0 As g3d.point3d, ByRef p1 As g3d.point3d)
        DO4_Write_Segment3D(nuelt, p0.X, p0.Y, p0.Z, p1.X, p1.Y, p1.Z)
    End Sub

    Public Sub DO4_Write_Segment3D(ByVal nuelt As Integer, ByVal x0 As Single, ByVal y0 As Single, ByVal z0 As Single, ByVal x1 As Single, ByVal y1 As Single, ByVal z1 As Single)
        Write_Geo3D()
        If Not ini_Write_Segment3D Then
            ini_Write_Segment3D = True
            PrintLine(DO4_nufic, "##SEGMENT3D #####")
            PrintLine(DO4_nufic, "*--n°------ -Elem-- ----X1----- ----Y1----- ----Z1----- ----X2----- ----Y2----- ----Z2-----")
        End If
        ' With rac = "MB", X is negated at both ends, mirroring the segment in the YZ plane; Y and
        ' Z are kept.
        If rac = "MB" Then
            x0 = -x0
            x1 = -x1
        End If
        PrintLine(DO4_nufic, nuelt & "  ELT_LIN " & ChgComma(x0 & " " & y0 & " " & z0 & " " & x1 & " " & y1 & " " & z1))
    End Sub

    Private Sub Write_polygone3D()
        If Not ini_Write_polygone3D Then
            ini_Write_polygone3D = True
            PrintLine(DO4_nufic, "##POLYGONE3D #####")
            PrintLine(DO4_nufic, "*--n°------ -Elem-- ----X1----- ----Y1----- ----Z1----- ----X2----- ----Y2----- ----Z2----- ----Xn----- ----Yn----- ----Zn-----")
        End If
    End Sub

    ''' <summary>
    ''' Vertices are read from p(1) to p(Np), so p(0) is ignored. Each is printed as X, Z, Y, with Y
    ''' and Z swapped relative to point3d, all on one line that PrintLine("") ends.
    ''' </summary>
    Public Sub DO4_Write_PGone3D_LstP3D(ByVal nuelt As Integer, ByVal Np As Short, ByRef p() As g3d.point3d)
        Dim i As Short
        Dim x, y, z As Single

        Write_Geo3D()
        Write_polygone3D()
        Print(DO4_nufic, nuelt & " ELT_SRF ")
        For i = 1 To Np
            x = p(i).X
            z = p(i).Z
            y = p(i).Y
            If rac = "MB" Then x = -x
            Print(DO4_nufic, " " & ChgComma(CStr(x), CStr(z), CStr(y)))
        Next
        PrintLine(DO4_nufic, "")
    End Sub

    ''' <summary>
    ''' Horizontal polygon: every vertex gets the same height Z in second place and the 2D y in
    ''' third, matching the X, Z, Y order of DO4_Write_PGone3D_LstP3D; X is negated for "MB" as
    ''' elsewhere.
    ''' </summary>
    Public Sub DO4_Write_PGone3D_LstP2D_horiz(ByVal nuelt As Integer, ByVal Z As Single, ByVal Np As Short, ByRef p() As Math2d.point2D)
        Dim i As Short
        Dim x As Single

        Write_Geo3D()
        Write_polygone3D()
        Print(DO4_nufic, nuelt & " ELT_SRF ")
        For i = 1 To Np
            x = p(i).x
            If rac = "MB" Then x = -x
            Print(DO4_nufic, " " & ChgComma(CStr(x), CStr(Z), CStr(p(i).y)))
        Next
        PrintLine(DO4_nufic, "")
    End Sub

#End Region

#Region "DO4_Write_Forme2D"

    ''' <summary>
    ''' Writes one outline per stored section, with the same order and labels as ##LISTE_SEC.
    ''' Profile h, b, tw and tf are scaled by ech, which is 0.1 when rac is "MB" and 100 otherwise;
    ''' for example, h = 0.3 gives 30 with ech 100.
    ''' </summary>
    Public Sub DO4_Write_LstForme2D()
        Dim ht, lg, ea, es, ech As Single
        Dim i As Short

        If rac = "MB" Then
            ech = 0.1F
        Else
            ech = 100
        End If
        PrintLine(DO4_nufic, "##FORME2D #####")
        PrintLine(DO4_nufic, "*Code--- m ----x1----- ----y1----- ----x2----- ----y2----- ----xn----- ----yn-----")
        For i = 1 To DO4_nbsec
            Print(DO4_nufic, DO4_NomSecFL(i) & " ")
            ht = DO4_PilSec(i).pro.h * ech
            lg = DO4_PilSec(i).pro.b * ech
            ea = DO4_PilSec(i).pro.tw * ech
            es = DO4_PilSec(i).pro.tf * ech
            ' U and C share one outline, and only K passes wall thicknesses; any other form gets
            ' the label alone in this routine.
            Select Case DO4_PilSec(i).pro.typ
                Case e_SectionForm.U, e_SectionForm.C
                    DO4_WForme2D_U(ht, lg)
                Case e_SectionForm.T
                    DO4_WForme2D_T(ht, lg)
                Case e_SectionForm.L
                    DO4_WForme2D_L(ht, lg)
                Case e_SectionForm.O
                    DO4_WForme2D_TubCirc(ht)
                Case e_SectionForm.K
                    DO4_WForme2D_TubRect(ht, lg, ea, es)
                Case e_SectionForm.R
                    DO4_WForme2D_R(ht, lg)
                Case e_SectionForm.I
                    DO4_WForme2D_I(ht, lg)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Fills v(1..12) with six x,y points, and VPrint writes the first 12 values of v after the " V
    ''' " code. Taken two points at a time, they give strokes at x = ±dh and one along y = -ds,
    ''' opening toward +y. Example: ht 20 and hs 10 give (-10,-5)(-10,5), (-10,-5)(10,-5),
    ''' (10,-5)(10,5).
    ''' </summary>
    Public Sub DO4_WForme2D_Uàplat(ByRef ht_cm As Single, ByRef hs_cm As Single)
        Dim dh, ds As Single

        dh = ht_cm / 2
        ds = hs_cm / 2
        Print(DO4_nufic, " V ")
        v(1) = -dh
        v(2) = -ds
        v(3) = v(1)
        v(4) = ds
        v(5) = -dh
        v(6) = -ds
        v(7) = dh
        v(8) = -ds
        v(9) = dh
        v(10) = -ds
        v(11) = v(9)
        v(12) = ds
        VPrint(DO4_nufic, 12)
    End Sub

    ''' <summary>
    ''' Point pairs give a top stroke at y = dh, a side at x = -ds and a bottom stroke at y = -dh,
    ''' so the outline opens toward +x.
    ''' </summary>
    Public Sub DO4_WForme2D_Udebout(ByRef ht_cm As Single, ByRef hs_cm As Single)
        Dim dh, ds As Single

        dh = ht_cm / 2
        ds = hs_cm / 2
        Print(DO4_nufic, " V ")
        v(1) = -ds
        v(2) = dh
        v(3) = ds
        v(4) = dh
        v(5) = -ds
        v(6) = dh
        v(7) = -ds
        v(8) = -dh
        v(9) = -ds
        v(10) = -dh
        v(11) = ds
        v(12) = -dh
        VPrint(DO4_nufic, 12)
    End Sub

    ''' <summary>
    ''' Flanges at y = ±dh span x = ±ds, joined by a stroke at x = 0. Example: ht 30 and hs 15 give
    ''' (-7.5,15)(7.5,15), (0,15)(0,-15), (-7.5,-15)(7.5,-15).
    ''' </summary>
    Public Sub DO4_WForme2D_I(ByRef ht_cm As Single, ByRef hs_cm As Single)
        Dim dh, ds As Single

        dh = ht_cm / 2
        ds = hs_cm / 2
        Print(DO4_nufic, " V ")
        v(1) = -ds
        v(2) = dh
        v(3) = ds
        v(4) = dh
        v(5) = 0
        v(6) = dh
        v(7) = 0
        v(8) = -dh
        v(9) = -ds
        v(10) = -dh
        v(11) = ds
        v(12) = -dh
        VPrint(DO4_nufic, 12)
    End Sub

    ''' <summary>
    ''' After the " F " code come the four corners from top-left going clockwise, followed by a
    ''' ninth value of 0.
    ''' </summary>
    Public Sub DO4_WForme2D_R(ByRef h_cm As Single, ByRef b_cm As Single)
        Dim dh, db As Single

        dh = h_cm / 2
        db = b_cm / 2
        Print(DO4_nufic, " F ")
        v(1) = -db
        v(2) = dh
        v(3) = db
        v(4) = dh
        v(5) = db
        v(6) = -dh
        v(7) = -db
        v(8) = -dh
        v(9) = 0
        VPrint(DO4_nufic, 9)
    End Sub

    ''' <summary>
    ''' After the " S " code come eight triples (x, y, thickness): each side is given by its two
    ''' corners, going top, right, bottom, left. Horizontal sides carry es (from tf) and vertical
    ''' sides carry ea (from tw).
    ''' </summary>
    Public Sub DO4_WForme2D_TubRect(ByRef h_cm As Single, ByRef b_cm As Single, ByRef ea As Single, ByRef es As Single)
        Dim dh, db As Single

        dh = h_cm / 2
        db = b_cm / 2
        Print(DO4_nufic, " S ")
        v(1) = -db
        v(2) = dh
        v(3) = es
        v(4) = db
        v(5) = dh
        v(6) = es
        v(7) = db
        v(8) = dh
        v(9) = ea
        v(10) = db
        v(11) = -dh
        v(12) = ea
        v(13) = db
        v(14) = -dh
        v(15) = es
        v(16) = -db
        v(17) = -dh
        v(18) = es
        v(19) = -db
        v(20) = -dh
        v(21) = ea
        v(22) = -db
        v(23) = dh
        v(24) = ea
        VPrint(DO4_nufic, 24)
    End Sub

    Public Sub DO4_WForme2D_H(ByRef h_cm As Single, ByRef b_cm As Single)
        Dim dh, db As Single

        dh = h_cm / 2
        db = b_cm / 2
        Print(DO4_nufic, " V ")
        v(1) = -dh
        v(2) = db
        v(3) = -dh
        v(4) = -db
        v(5) = -dh
        v(6) = 0
        v(7) = dh
        v(8) = 0
        v(9) = dh
        v(10) = db
        v(11) = dh
        v(12) = -db
        VPrint(DO4_nufic, 12)
    End Sub

    ''' <summary>
    ''' Writes the centre (0,0) and a radius of half the diameter; DO4_Write_LstForme2D passes the
    ''' scaled profile height as the diameter.
    ''' </summary>
    Public Sub DO4_WForme2D_TubCirc(ByRef dia_cm As Single)
        Print(DO4_nufic, " C ")
        v(1) = 0
        v(2) = 0
        v(3) = dia_cm / 2
        VPrint(DO4_nufic, 3)
    End Sub

    ''' <summary>
    ''' vs is the distance up to the top, with 999 meaning not given and then h/2; vi = h - vs is
    ''' the distance down to the base. The strokes are a base at y = -vi across ±db and two sides at
    ''' x = ±db from -vi to vs, open at the top. Example: h 20, b 10 and vs 12 give vi 8.
    ''' </summary>
    Public Sub DO4_WForme2D_U(ByRef h_cm As Single, ByRef b_cm As Single, Optional ByVal vs As Single = 999, Optional ByRef epg As Single = 0)
        Dim db, vi As Single

        db = b_cm / 2
        If vs = 999 Then vs = h_cm / 2
        vi = h_cm - vs
        v(1) = -db
        v(2) = -vi
        v(3) = db
        v(4) = v(2)
        v(5) = -db
        v(6) = -vi
        v(7) = v(5)
        v(8) = vs
        v(9) = db
        v(10) = -vi
        v(11) = v(9)
        v(12) = vs
        Print(DO4_nufic, " V ")
        VPrint(DO4_nufic, 12)
    End Sub

    ''' <summary>
    ''' Only v(1..8) are printed: a top stroke at y = dh from -db to db and a side at x = -db from
    ''' -dh to dh. Filling v(5..8) first changes nothing.
    ''' </summary>
    Public Sub DO4_WForme2D_L(ByRef h_cm As Single, ByRef b_cm As Single)
        Dim db, dh As Single

        db = b_cm / 2
        dh = h_cm / 2
        Print(DO4_nufic, " V ")
        v(5) = -db
        v(6) = -dh
        v(7) = -db
        v(8) = dh
        v(1) = -db
        v(2) = dh
        v(3) = db
        v(4) = dh
        VPrint(DO4_nufic, 8)
    End Sub

    ''' <summary>
    ''' vs defaults to h/2 and the stem ends at vs - h; for example, h 20 gives a flange at y 10 and
    ''' a stem down to -10. With epg 0 the flange spans ±db and a single stem sits at x = 0.
    ''' Otherwise the flange is split at ±epg/2, with stems at both, giving 16 values.
    ''' DO4_Write_LstForme2D passes no epg, so it always gets the 8-value form.
    ''' </summary>
    Public Sub DO4_WForme2D_T(ByRef h_cm As Single, ByRef b_cm As Single, Optional ByVal vs As Single = 999, Optional ByRef epg As Single = 0)
        Dim db, de As Single

        db = b_cm / 2
        de = epg / 2
        If vs = 999 Then vs = h_cm / 2
        Print(DO4_nufic, " V ")
        If epg = 0 Then
            v(1) = -db
            v(2) = vs
            v(3) = db
            v(4) = vs
            v(5) = 0
            v(6) = vs
            v(7) = 0
            v(8) = vs - h_cm
            VPrint(DO4_nufic, 8)
        Else
            v(1) = -db
            v(2) = vs
            v(3) = -de
            v(4) = vs
            v(5) = -de
            v(6) = vs
            v(7) = -de
            v(8) = vs - h_cm
            v(9) = de
            v(10) = vs
            v(11) = db
            v(12) = vs
            v(13) = de
            v(14) = vs
            v(15) = de
            v(16) = vs - h_cm
            VPrint(DO4_nufic, 16)
        End If
    End Sub

#End Region
#End Region

End Module
