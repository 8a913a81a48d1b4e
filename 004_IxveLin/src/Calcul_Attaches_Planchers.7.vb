' Computes peak net-section stresses for a floor attachment, adds bolt entries to a plate list,
' and writes report output for messages and section tables. MaxSv_gosub loops over each load case
' in att and computes stresses on net section iCUT. It keeps the largest Von Mises value and the
' index of the case that gave it. Aj_Bou_Pla_gosub appends one plate per bolt to the shared pla
' array, stopping at MAXPLA. RTFtab_TabSec_ini defines the table columns and titles;
' RTFtab_TabSec_lin then fills one row per call.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports RTFENGINECOMLib

Partial Module Calcul_Attaches_Planchers

    Private Sub MaxSv_gosub(ByRef MaxSv As Single, ByRef att As t_At3_don,
                            ByRef iCUT As Short, ByRef xCUT As Single,
                            ByRef maxSv_numax As Short, ByVal AvNet As Single)


        Dim j As Short
        Dim sN, sVi, sVs As Single
        Dim MF, N, Vi, Vs, Fy, Sv As Single

        ' MaxSv starts at 0, so only a positive Sv is recorded; if MaxNb is 0 or no Sv exceeds 0,
        ' maxSv_numax keeps its incoming value.
        MaxSv = 0
        For j = 1 To att.MaxNb
            N = att.MaxEff(j, 1)
            MF = att.MaxEff(j, 2)

            With A03_CoupeNette(iCUT)
                sN = N / A03_CARnet(iCUT).a
                ' The bending term is the moment MF*xCUT plus N times the net centroid offset
                ' yCDG. It is divided by the lower and upper section moduli for the two fibres.
                sVi = (MF * xCUT + N * .yCDG) / A03_CARnet(iCUT).WelYi
                sVs = (MF * xCUT + N * .yCDG) / A03_CARnet(iCUT).WelYs
            End With


            Vi = Math2d.MaxiAbs(sN + sVi, sN - sVs)
            ' With a positive net shear area, Fy is MF/AvNet. Otherwise it falls back to the
            ' material fy multiplied by 10.
            If AvNet > 0 Then
                Fy = MF / AvNet
            Else
                Fy = COMMUN.Materiau(att.S_numat).fy * 10
            End If
            Sv = COMMUN.VonMises(Vi, Fy, 0)
            If Sv > MaxSv Then
                MaxSv = Sv
                maxSv_numax = j
            End If
        Next j
    End Sub
    Private Sub Aj_Bou_Pla_gosub(ByRef att As t_At3_don, ByRef d_boumax As Single,
                                 ByRef n As Short, ByRef pla() As METAL.t_plaPRS, ByRef npla As Short, ByRef dtr As Single,
                                 ByRef S_pro As METAL.Tprof, ByRef MAXPLA As Short)

        Dim y As Single
        Dim dy As Single
        Dim i As Short
        Dim k As Integer

        ' The first bolt sits half the profile height above the centre, less the top offset and
        ' the bolt edge distance.
        y = att.S_sec.pro.h / 2 - (att.C_dz_sup + att.S_bou.pince_cal)
        ' Bolts are spread evenly over d_boumax: with 120 and n=4, dy=40, giving y, y-40, y-80 and
        ' y-120. For n=1, dy is 0, which avoids dividing by zero.
        If n > 1 Then
            dy = d_boumax / (n - 1)
        Else : dy = 0
        End If
        For i = 1 To n
            ' npla is shared with the caller's existing plates; once it reaches MAXPLA, the
            ' remaining bolts are dropped.
            If npla = MAXPLA Then
                Exit For
            End If
            npla = npla + 1
            k = npla
            pla(k).nom = "Bou" & i
            pla(k).align = CONSTANT.e_alignt_vertical.MILIEU
            pla(k).Y = y
            pla(k).b = -S_pro.tw
            pla(k).h = dtr
            y = y - dy
        Next i
    End Sub

    Public Sub At3_EdMsg(ByRef rtf As GrRtfDocumentEngine, ByRef att As t_At3_don)

        Dim i As Short

        ' The style call is written before and after the message list only when there is at least
        ' one error.
        If att.nberr > 0 Then rtfSTL(rtf, 1)
        For i = 1 To att.nberr
            rtfPRINT(rtf, COMMUN.msgout(att.numsg(i), "", "", ""))
        Next i
        If att.nberr > 0 Then rtfSTL(rtf, 1)

    End Sub
    Public Sub RTFtab_TabSec_ini(ByRef rtf As GrRtfDocumentEngine, Optional ByRef header As String = "",
                             Optional ByRef C_Width As Single = 4, Optional ByRef colLNG As Boolean = False)



        ' Clears any previous table layout. Column 10 and its "Long." title exist only when colLNG
        ' is set.
        Call RTFtab_Raz()
        Call RTFtab_inicol(1, "Elément", C_Width, "", "", 1, "G", 5)
        Call RTFtab_inicol_section(2, "Noms", 3)
        Call RTFtab_inicol_DIM(3, "ht", 1.5)
        Call RTFtab_inicol_DIM(4, "ea", 1.5)
        Call RTFtab_inicol_DIM(5, "b", 1.5)
        Call RTFtab_inicol_DIM(6, "es", 1.5)
        Call RTFtab_inicol_DIM(7, "r", 1.5)
        Call RTFtab_inicol(8, "Nom", 2, "", "", 1, "G", 5)
        Call RTFtab_inicol_PRS(9, "fy", 0)
        If colLNG Then
            Call RTFtab_inicol_DIM(10, " ", 1.5)
        End If

        Call RTFtab_Xtitre(1, "", 1, 1)
        Call RTFtab_Xtitre(2, "#-468#", 2, 7)
        Call RTFtab_Xtitre(3, "Matériau", 8, 9)
        If colLNG Then
            Call RTFtab_Xtitre(4, "Long.", 10, 10)
        End If

        Call RTFtab_Start(rtf, header, False, True, (Ed_Unit <> 0), -1)

    End Sub

    Public Sub RTFtab_TabSec_lin(ByRef rtf As GrRtfDocumentEngine, ByVal titre As String,
                           ByRef sec As METAL.t_section,
                           ByVal numat As Short,
                           Optional ByRef DoubleL As Boolean = False, Optional ByRef coefDim As Single = 1,
                           Optional ByRef lng As Single = -2147484.0F)

        Dim i As Short
        Dim label2 As Boolean
        Dim AddCodeRef As Boolean

        ' A numeric titre is used as an index for COMMUN.imag. Text containing "#" goes through
        ' MsgNum, like the "#-468#" column title.
        If IsNumeric(titre) Then
            i = Val(titre)
            label2 = False
            AddCodeRef = False
            titre = COMMUN.imag(i, label2, AddCodeRef)
        End If
        If InStr(titre, "#") <> 0 Then AddCodeRef = False : titre = COMMUN.MsgNum(titre, AddCodeRef)


        RTFtab_init_Text()
        RTFtab_text(1) = Trim(titre)
        ' Catalogue sections (nuprf nonzero) get their label, prefixed "2x" for a doubled section.
        ' Other sections get only their form code.
        If sec.nuprf <> 0 Then
            RTFtab_text(2) = IIf(DoubleL, "2x", "") & METAL.LibelléSection(sec, False, 1, 1000, False)
        Else
            RTFtab_text(2) = METAL.LibCodForm(sec.pro.typ)
        End If

        Call RTFtab_val(3, sec.pro.h * coefDim)
        Call RTFtab_val(4, sec.pro.tw * coefDim)
        ' O and R forms fill only h and tw, so columns 5 to 7 stay blank.
        If (sec.pro.typ <> METAL.e_SectionForm.O) And (sec.pro.typ <> METAL.e_SectionForm.R) Then
            Call RTFtab_val(5, sec.pro.b * coefDim)
            Call RTFtab_val(6, sec.pro.tf * coefDim)
            Call RTFtab_val(7, sec.pro.r * coefDim)
        End If
        If numat > 0 Then
            RTFtab_text(8) = COMMUN.NomMateriau(numat)
            Call RTFtab_val(9, COMMUN.Materiau(numat).fy)
        End If

        ' The default lng value means no length was given, so column 10 is written only when the
        ' caller passes one.
        If lng <> -2147484.0F Then
            Call RTFtab_val(10, lng)
        End If

        Call RTFtab_WriteLine(rtf)

    End Sub

End Module
