' Edits and previews a steel cross-section on a form. The section is either built from typed
' dimensions (IC type) or looked up by range and reference in the catalogue (PS type). apercuSEC
' computes the profile and draws it in imgSEC, either from a contour file through
' ApercuContour_gosub or through a shape-specific tracer. For catalogue sections it then writes
' the dimensions back into the text boxes through AffDim. chgApercu widens or narrows the form to
' show or hide the preview and saves the choice with WCfgSECTION, while drawing depends on the
' shared GPIC_ scale, origin, rotation and pen state being set before each trace.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class SECTION
	Inherits System.Windows.Forms.Form
	
	
	
	
	
	' num de la reference de l'acier des profiles

	Private Function Ndim(ByRef typ As METAL.e_SectionForm) As Short
        ' Returns how many dimension fields the shape uses, which AffDim tests against 0 to 3 to
        ' fill successive boxes: Q uses none, O and R two, L three, and every other form four.
        Select Case typ
            Case METAL.e_SectionForm.Q
                Ndim = 0
            Case METAL.e_SectionForm.O, METAL.e_SectionForm.R
                Ndim = 2
            Case METAL.e_SectionForm.L
                Ndim = 3
            Case Else
                Ndim = 4
        End Select
	End Function
	
	''' <summary>
	''' Fills the dimension boxes from prf multiplied by v. With v = 1000, metres become millimetres
	''' shown to 2 decimals; any other factor keeps 5 decimals. For catalogue (PS) sections every
	''' box is disabled.
	''' </summary>
	Private Sub AffDim(ByRef prf As METAL.Tprof, ByRef v As Single)
		Dim Ndimm, d As Short
		Dim active, PS As Boolean
		Dim HU As Single
		If v = 1000 Then
			d = 2
		Else
			d = 5
		End If
		PS = (qtypsec() = METAL.e_SectionType.PS)
		Ndimm = Ndim(prf.typ)
		active = (Ndimm > 0) And (Not PS)
		txtHT.Enabled = active
		If Ndimm > 0 Then
			txtHT.Text = CStr(Math.Round(prf.h * v, d))
		Else
			txtHT.Text = ""
		End If
		txtHA.Enabled = active
		If Ndimm > 0 Then
			' Web height between flanges, h − 2·tf; for example h = 0.3, tf = 0.0107 and v = 1000
			' give 278.6.
			txtHA.Text = CStr(Math.Round((prf.h - (2 * prf.tf)) * v, d))
		Else
			txtHA.Text = ""
		End If
		txtEA.Enabled = Ndimm > 1 And (Not PS)
		If Ndimm > 1 Then
			txtEA.Text = CStr(Math.Round(prf.tw * v, d))
		Else
			txtEA.Text = ""
		End If
		txtHS.Enabled = Ndimm > 2 And (Not PS)
		If Ndimm > 2 Then
			txtHS.Text = CStr(Math.Round(prf.b * v, d))
		Else
			txtHS.Text = ""
		End If
		txtES.Enabled = Ndimm > 3 And (Not PS)
		If Ndimm > 3 Then
			txtES.Text = CStr(Math.Round(prf.tf * v, d))
		Else
			txtES.Text = ""
		End If
		txtR.Enabled = active
		' A zero root radius leaves the box empty rather than showing 0.
		If (Ndimm > 0) And (prf.r <> 0) Then
			txtR.Text = CStr(Math.Round(prf.r * v, d))
		Else
			txtR.Text = ""
		End If
		lblV5.Enabled = active
		' Straight web depth h − 2·(tf + r), passed to valDIM without the factor v.
		HU = prf.h - (2 * (prf.tf + prf.r))
		txt_dw.Text = RTF_module.valDIM(HU, False, False)
	End Sub
	
	Public Sub WCfgSECTION()
		' Stores the preview flag as a Short (True becomes -1), then FormatNote, separated by a
		' space.
		WCfgStr(Prog, "SECTION.CFG", CStr(CShort(Apercu)) & " " & CStr(FormatNote), False)
		WCfgLstBln(Prog, "SECTION.ED", Ed_Parois, Ed_Nx, Ed_My, Ed_Vz, Ed_Mz, False, False, False, False, False, False)
		WCfgLstBln(Prog, "SECTION.DES", G_axe, False, False, False, False, False, False, False, False, False, False)
	End Sub
	''' <summary>
	''' Shows the preview by widening the form to 12705 twips and redrawing it, or hides it at 4965
	''' twips. The configuration is rewritten only when the flag changes.
	''' </summary>
	Private Sub chgApercu(ByRef flag As Boolean)
		Dim msg As String
		With imgAPERCU
			If flag Then
				.Image = ICO.imgZOOM_OFF.Image
				msg = "#-825# aperçu"
                Me.Width = VB6.TwipsToPixelsX(12705)
				apercuSEC()
			Else
				.Image = ICO.imgZOOM_ON.Image
				msg = "#-824# aperçu"
                Me.Width = VB6.TwipsToPixelsX(4965)
			End If
			ToolTip1.SetToolTip(imgAPERCU, MsgNum(msg, False))
		End With
		If flag <> Apercu Then
			Apercu = flag
			WCfgSECTION()
		End If
	End Sub
	Private Sub apercuSEC()
        'traçage du profile
        '------------------

        Dim prf As METAL.Tprof
        Dim n As Short

        Dim [char] As METAL.Tcar
        Dim dewa, s0 As Short
        Dim dX, dY As Single
        Dim yy_i, yy_j As Short
        Dim ini As Boolean
        Dim xmini, xmaxi, ymini, ymaxi As Single
        Dim traceFicSec As Boolean

        prf = New METAL.Tprof
        Dim c As New GRAPH.t_contour(0)

        ' Nothing is drawn while iniLoadForm is set.
        If iniLoadForm Then Exit Sub

        With Me
            .numat = CMB_ItemData(Me.cmbACIER)

            GPIC_Init(imgSEC)
            ED_txt.Items.Clear()

            ' The text boxes hold millimetres, and multiplying by 0.001 gives the metres kept in
            ' prf.
            Dim ech As Single = 0.001
            colSEC = BOLERO1.PouSec_draw.DrawColor
            Dim sectionTYpe As METAL.e_SectionType = qtypsec()
            Select Case sectionTYpe


                Case METAL.e_SectionType.IC
                    prf.typ = CMB_ItemData(Me.cmb_SectionForm)
                    prf.r = calTxt(Me.txtR.Text, True, False) * ech
                    prf.tf = calTxt(Me.txtES.Text, True, False) * ech
                    prf.tw = calTxt(Me.txtEA.Text, True, False) * ech
                    If prf.typ = METAL.e_SectionForm.I Then
                        prf.h = (calTxt(Me.txtHA.Text, True, False) + 2 * calTxt(Me.txtES.Text, True, False)) * ech
                    Else
                        prf.h = calTxt(Me.txtHT.Text, True, False) * ech
                    End If
                    prf.b = calTxt(Me.txtHS.Text, True, False) * ech
                    dewa = 0
                    ' The comparison is stored as a Short, so True becomes -1 and False 0, and it
                    ' serves as the test that both dimensions are positive.
                    Dim s1 As Short = (prf.h > 0 And prf.b > 0)

                    ' Section properties are computed only for non-Q forms with positive height
                    ' and width; otherwise [char] stays at its default.
                    If ((sectionTYpe = METAL.e_SectionType.IC And (prf.typ <> METAL.e_SectionForm.Q)) And s1) Then CarGeo(prf.typ, prf.h, prf.tw, prf.b, prf.tf, [char])

                Case METAL.e_SectionType.PS
                    If .cmbGAM.SelectedIndex = -1 Then Exit Sub
                    ' Only the first word of the selected range item and reference item is used,
                    ' and nomref is converted to Single from that word.
                    Dim nomgam As String = Str1ierMot(VB6.GetItemString(.cmbGAM, .cmbGAM.SelectedIndex), " ")
                    If .cmbREF.SelectedIndex = -1 Then Exit Sub
                    Dim nomref As Single = Str1ierMot(VB6.GetItemString(.cmbREF, .cmbREF.SelectedIndex), " ")
                    METAL.profcar_metre(nomgam, nomref, n, [char], prf, s0)
                    ' A nonzero s0 from profcar_metre stops the preview before anything is drawn.
                    If s0 <> 0 Then Exit Sub
                    ' The range index is |n| \ 101 and the reference |n| Mod 101; for example |n|
                    ' = 305 gives range 3, reference 2.
                    Dim ngam As Short = Math.Abs(n) \ 101
                    Dim nref As Short = Math.Abs(n) Mod 101

                    dewa = METAL.gam(ngam).epg
                    ' A contour file for the specific reference is checked before one for the
                    ' whole range. Either one sets traceFicSec, which skips the standard shape
                    ' drawing below.
                    If METAL.gamref(Math.Abs(n)).FicSec Then
                        GRAPH.FicSec_LecFic(nomgam & " " & CStr(Math.Abs(nomref)), c, prf, [char])
                        ApercuContour_gosub(yy_i, yy_j, dX, dY, xmini, xmaxi, ymini, ymaxi, ini, c)
                        traceFicSec = True
                    ElseIf METAL.gam(ngam).FicSec Then
                        GRAPH.FicSec_LecFic(nomgam, c, prf, [char])
                        ApercuContour_gosub(yy_i, yy_j, dX, dY, xmini, xmaxi, ymini, ymaxi, ini, c)
                        traceFicSec = True
                    End If

            End Select

            ' Each branch scales the picture to the shape's extent, resets the origin and sets the
            ' rotation before calling its tracer.
            If Not traceFicSec Then
                Select Case prf.typ
                    ' C sections are drawn rotated a quarter turn, with b/2 passed as the offset
                    ' to ApercuSecU.
                    Case METAL.e_SectionForm.C, -9
                        dY = prf.h
                        dX = prf.b
                        GPIC_Scale(imgSEC, dX, dY, G_axe)
                        GPIC_xc = 0
                        GPIC_yc = 0
                        GPIC_rot = Math.PI / 2
                        ApercuSecU(prf.b / 2, prf)
                    Case METAL.e_SectionForm.U, -8
                        Dim Ys As Single
                        If [char].WelYs > 0 Then
                            ' Ys = iy / WelYs is the distance to the extreme fibre. dY = 2·max(Ys,
                            ' b − Ys) keeps the frame symmetric about it; for example Ys = 2 and b
                            ' = 5 give dY = 6.
                            Ys = [char].iy / [char].WelYs
                        Else
                            Ys = 0
                        End If
                        dY = 2 * maxi(Ys, prf.b - Ys)
                        dX = prf.h
                        GPIC_Scale(imgSEC, dX, dY, G_axe)
                        GPIC_xc = 0
                        GPIC_yc = 0
                        GPIC_rot = 0
                        ApercuSecU(Ys, prf)

                    Case METAL.e_SectionForm.I
                        dX = prf.b
                        dY = prf.h
                        GPIC_Scale(imgSEC, dX, dY, G_axe)
                        GPIC_xc = 0
                        GPIC_yc = 0
                        GPIC_rot = 0
                        ApercuSecI(prf, [char])

                    Case METAL.e_SectionForm.H

                        dX = prf.h
                        dY = prf.b
                        GPIC_Scale(imgSEC, dX, dY, G_axe)
                        GPIC_xc = 0
                        GPIC_yc = 0
                        GPIC_rot = Math.PI / 2
                        ApercuSecI(prf, [char])

                    Case METAL.e_SectionForm.Q
                        clearGraphics_PictureBox(imgSEC)

                    Case METAL.e_SectionForm.L
                        ' L, K and R forms show a connection preview instead when
                        ' Apercu_Elt_Connec is set.
                        If Apercu_Elt_Connec Then Apercu_Connec_par_L(prf) Else clearGraphics_PictureBox(imgSEC)


                    Case METAL.e_SectionForm.O
                        dX = prf.h
                        dY = prf.h
                        GPIC_Scale(imgSEC, dX, dY, G_axe)
                        GPIC_xc = 0
                        GPIC_yc = 0
                        GPIC_rot = 0
                        ApercuSecO(prf)

                    Case METAL.e_SectionForm.K, METAL.e_SectionForm.R
                        If Apercu_Elt_Connec Then
                            Apercu_Connec_par_raid(prf)
                        Else
                            dX = prf.b
                            dY = prf.h
                            GPIC_Scale(imgSEC, dX, dY, G_axe)
                            GPIC_xc = 0
                            GPIC_yc = 0
                            GPIC_rot = 0
                            ApercuSecR(prf)
                        End If

                    Case METAL.e_SectionForm.T
                        Dim Ys As Single
                        ' Zero section moduli give zero extents instead of a division. The width
                        ' adds dewa, which is nonzero only after a catalogue lookup set it from
                        ' the range's epg.
                        If [char].WelYs = 0 Then Ys = 0 Else Ys = [char].iy / [char].WelYs * 10
                        If [char].WelYi = 0 Then
                            dY = 0
                        Else
                            dY = 2 * maxi(Ys, [char].iy / [char].WelYi * 10)
                        End If
                        dX = maxi(prf.b, prf.tw) + dewa
                        GPIC_Scale(imgSEC, dX, dY, G_axe)
                        GPIC_xc = 0
                        GPIC_yc = 0
                        GPIC_rot = 0
                        ApercuSecT(Ys, prf, dewa)

                End Select
            End If


            Dim vis As Boolean = (sectionTYpe = METAL.e_SectionType.PS And prf.typ = METAL.e_SectionForm.I)

            .lbl_dw.Visible = vis
            .txt_dw.Visible = vis
            .URTF_DIM_dw.Visible = vis

            If sectionTYpe = METAL.e_SectionType.PS Then
                ' Catalogue values in metres are written back into the boxes as millimetres.
                AffDim(prf, 1000)
            Else
                ' Typed sections keep the radius box and its label enabled.
                .txtR.Enabled = True
                .lblV5.Enabled = True
            End If

        End With


    End Sub
	
    ''' <summary>
    ''' Scales the picture to the contour's bounding box with axes forced on, then traces every
    ''' polygon and draws every loose segment. Because i and j are ByRef, the caller's counters end
    ''' at the final loop values.
    ''' </summary>
    Private Sub ApercuContour_gosub(ByRef i As Short, ByRef j As Short, ByRef dX As Single, ByRef dy As Single, ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single, ByRef ini As Boolean, ByRef c As GRAPH.t_contour)
        Dim ii As Integer

        GRAPH.contour_maxmin(c, Xmin, Xmax, Ymin, Ymax, ini)
        dy = Ymax - Ymin
        dX = Xmax - Xmin

        GPIC_Scale(Me.imgSEC, dX, dy, True)
        GPIC_xc = 0
        GPIC_yc = 0
        GPIC_rot = 0

        ' Each polygon starts the pen at its first point and draws to each following point. Closed
        ' polygons get a final edge back to the first point.
        For i = 1 To c.Npolygones
            ii = i
            GPIC_derX = c.Polygones(ii).x(1)
            GPIC_derY = c.Polygones(ii).y(1)
            For j = 2 To c.Polygones(ii).Npoints
                TraceJusqu(c.Polygones(ii).x(j), c.Polygones(ii).y(j))
            Next j
            If Not c.Polygones(ii).ouvert Then
                TraceJusqu(c.Polygones(ii).x(1), c.Polygones(ii).y(1))
            End If
        Next

        ' Loose segments are drawn one by one from their start point to their end point in colSEC.
        For i = 1 To c.Nsegments
            Dim iii As Integer = i
            GPIC_Line(Me.imgSEC, c.Lignes(iii).Deb.x, c.Lignes(iii).Deb.y, c.Lignes(iii).fin.x, c.Lignes(iii).fin.y, colSEC)
        Next

    End Sub
End Class
