' Draws a cross-section preview of the plates into imgSEC and reruns calcul(0) whenever a margin
' box or checkbox on the form changes. Aperçu first sizes the drawing frame from the plates in
' pla. Depending on the OA17 option flags and fCLASSE4, it then draws either the initial plates
' with stiffener lines, or the effective plates from PLAeff with class-4 dimension lines, an axis
' dimension and a stress diagram, and ends with the reference lines. The handlers share
' IsInitializing so that control changes made while it is set trigger no recalculation.
Option Strict Off
Option Explicit On

Partial Friend Class BL17
	Inherits System.Windows.Forms.Form
	
	'This flag is for trapping situation when you check/uncheck CheckBox
	
	Private Sub Aperçu()
		Dim c As Integer
		Dim hdiv_2 As Single
		Dim bdiv_2 As Single
		Dim EFFymin_ As Single
		Dim EFFymax_ As Single
		Dim MImin_ As Single
		Dim pas As Single
		Dim i As Short
        Dim j As Short
		Dim iPlq As Short
		Dim Bmax As Single
		Dim Ymin As Single
		Dim Ymax As Single
		Dim Xr As Single
		Dim bufS As String
        Dim y As Single
        Dim y1 As Single
        Dim y2 As Single
        Dim y0 As Single
        Dim y3 As Single
        Dim x As Single
		Dim M_base As Single
		Dim TextW As Single
		
		'Création du cadre de dessin ------------------------------------
		GPIC_Init(imgSEC)
		' Bmax, Ymin and Ymax start at zero and are folded over every plate, so the frame always
		' includes the vertical origin. Each plate spans Yinf ± h/2. Example: Yinf 0.5 and h 0.2
		' give 0.4 to 0.6.
		For iPlq = 1 To npla
			Bmax = maxi(Bmax, pla(iPlq).b)
			Ymin = mini(Ymin, pla(iPlq).Yinf - pla(iPlq).h / 2)
			Ymax = maxi(Ymax, pla(iPlq).Yinf + pla(iPlq).h / 2)
		Next iPlq
		' A zero width or zero height would give a degenerate scale, so nothing is drawn. Once
		' scaled, X runs from -Bmax/2 minus the left margin to Bmax/2 plus the right margin, and Y
		' runs between the bounds widened by the lower and upper margins.
		If Bmax = 0 Or Ymax - Ymin = 0 Then Exit Sub
		'## Rq: l'axe des X dirigé vers la DROITE (du point de vue de l'utilisateur)
		'## l'axe des Y dirigé vers le HAUT
		GPIC_ScaleMax(imgSEC, -Bmax / 2 - OA17_MarginLeft, Bmax / 2 + OA17_MarginRight, Ymin - OA17_MarginInf, Ymax + OA17_MarginSup, False)
		
		'Dessin des plaques init --------------------------------------------
		If OA17_SecINI Or Not fCLASSE4 Then
			' Plates are centred on x = 0, so each rectangle runs from -b/2 to b/2 around its
			' Yinf.
			For iPlq = 1 To npla
				hdiv_2 = pla(iPlq).h / 2
				bdiv_2 = pla(iPlq).b / 2
				
				GPIC_Rectangle(imgSEC, -bdiv_2, pla(iPlq).Yinf - hdiv_2, bdiv_2, pla(iPlq).Yinf + hdiv_2, 0, False)
				'Raidissages (trapez)
				If iPlq Mod 2 = 0 And T17.Bsoud > 0 Then
					' On even-numbered plates, i picks the left or right side and j picks the
					' bottom or top edge, which gives four diagonal stiffener strokes. For i = 1
					' and j = 1, the stroke joins (b/2, top - Bsoud) to (b/2 + Bsoud, top).
					For i = -1 To 1 Step 2
						For j = -1 To 1 Step 2
							y = pla(iPlq).Yinf + j * hdiv_2
							x = pla(iPlq).b / 2
							GPIC_Line(imgSEC, i * x, y - j * T17.Bsoud, i * (x + T17.Bsoud), y, ColorTranslator.ToOle(Color.Blue))
						Next j
					Next i
				End If
			Next iPlq
		End If
		
		'Dessin des plaques eff ---------------------------------------------
		If (nPLAeff > 0) And OA17_SecEFF And fCLASSE4 Then
			For iPlq = 1 To nPLAeff
				hdiv_2 = PLAeff(iPlq).h / 2
				bdiv_2 = PLAeff(iPlq).b / 2
				c = ColorTranslator.ToOle(Color.Black)
				' Effective plates 2 and 3 turn red when msgW_failed is set; all others stay
				' black. Unlike the initial plates, they are positioned by yCDG rather than Yinf.
				If (iPlq = 2 Or iPlq = 3) And msgW_failed Then
					c = ColorTranslator.ToOle(Color.Red)
				End If
				GPIC_Rectangle(imgSEC, -bdiv_2, PLAeff(iPlq).yCDG - hdiv_2, bdiv_2, PLAeff(iPlq).yCDG + hdiv_2, c, True)
			Next iPlq
			'Cotation classe 4 ---------------------------------------------
			If OA17_Cot4 Then
				'Bord libre (cotation)
				If pla(1).Classe > 3 Then
					hdiv_2 = PLAeff(1).h / 2
					bdiv_2 = PLAeff(1).b / 2
					' The width dimension sits 0.03 above the top of effective plate 1, with ±0.01
					' end ticks. The label is shifted left by half its width and up by its height
					' so it sits centred above the line.
					y = PLAeff(1).yCDG + hdiv_2 + 0.03
					GPIC_Line(imgSEC, -bdiv_2, y, bdiv_2, y, ColorTranslator.ToOle(Color.Blue))
					For i = -1 To 1 Step 2
						GPIC_Line(imgSEC, -bdiv_2 * i, y - 0.01, -bdiv_2 * i, y + 0.01, ColorTranslator.ToOle(Color.Blue))
					Next i
					GPIC_pset(imgSEC, 0, y)
					bufS = valDIM(PLAeff(1).b, False, False)
					imgSEC.Image.Tag.CurrentX = imgSEC.Image.Tag.CurrentX - getTextWidth(imgSEC.Image, bufS, imgSEC.Font) / 2
					imgSEC.Image.Tag.CurrentY = imgSEC.Image.Tag.CurrentY - getTextHeight(imgSEC.Image, bufS, imgSEC.Font)
					DrawTextEx(imgSEC.Image, imgSEC.Font, imgSEC.ForeColor, bufS, True, 0)
				End If
				'Webs
				If pla(2).Classe > 3 Then
					' The web dimension line is placed 0.03 right of the widest plate and spans
					' the full initial height of plate 2, from y1 to y2.
					x = Bmax / 2 + 0.03
					hdiv_2 = pla(2).h / 2
					y1 = (pla(2).Yinf - hdiv_2)
					y2 = (pla(2).Yinf + hdiv_2)
					GPIC_Line(imgSEC, x, y1, x, y2, ColorTranslator.ToOle(Color.Blue))
					GPIC_Line(imgSEC, x - 0.01, y1, x + 0.01, y1, ColorTranslator.ToOle(Color.Blue))
					GPIC_Line(imgSEC, x - 0.01, y2, x + 0.01, y2, ColorTranslator.ToOle(Color.Blue))
					
					' y0 is the bottom of effective plate 2 and y3 is the top of effective plate
					' 3. The labels give the upper effective length y2 - y0 and the lower one y3 -
					' y1, each placed at the midpoint of its span.
					y0 = (PLAeff(2).yCDG - PLAeff(2).h / 2)
					GPIC_Line(imgSEC, 0, y0, x + 0.01, y0, ColorTranslator.ToOle(Color.Blue))
					GPIC_pset(imgSEC, x, (y0 + y2) / 2)
					bufS = " " & valDIM(y2 - y0, False, False)
					imgSEC.Image.Tag.CurrentY = imgSEC.Image.Tag.CurrentY - getTextHeight(imgSEC.Image, bufS, imgSEC.Font) / 2
					DrawTextEx(imgSEC.Image, imgSEC.Font, imgSEC.ForeColor, bufS, True, 0)
					
					y3 = (PLAeff(3).yCDG + PLAeff(3).h / 2)
					GPIC_Line(imgSEC, 0, y3, x + 0.01, y3, ColorTranslator.ToOle(Color.Blue))
					GPIC_pset(imgSEC, x, (y3 + y1) / 2)
					bufS = " " & valDIM(y3 - y1, False, False)
					imgSEC.Image.Tag.CurrentY = imgSEC.Image.Tag.CurrentY - getTextHeight(imgSEC.Image, bufS, imgSEC.Font) / 2
					DrawTextEx(imgSEC.Image, imgSEC.Font, imgSEC.ForeColor, bufS, True, 0)
					' The middle gap y0 - y3 is labelled only when it exceeds 0.0001, so touching
					' effective parts get no zero-length label.
					If y0 - y3 > 0.0001 Then
						GPIC_pset(imgSEC, x, (y0 + y3) / 2)
						bufS = " " & valDIM(y0 - y3, False, False)
						imgSEC.Image.Tag.CurrentY = imgSEC.Image.Tag.CurrentY - getTextHeight(imgSEC.Image, bufS, imgSEC.Font) / 2
						DrawTextEx(imgSEC.Image, imgSEC.Font, imgSEC.ForeColor, bufS, True, 0)
					End If
				End If
			End If
			'AXE classe 4
			If OA17_CotAXE Then
				' The reference level depends on PRS_classe. Classes 1 and 2 use yANPinf, class 3
				' uses yCDGinf and class 4 uses yCDGeff. Any other value leaves Xr at 0, which
				' then skips the axis dimension.
				Select Case PRS_classe
					Case 1, 2
						Xr = yANPinf
					Case 3
						Xr = yCDGinf
					Case 4
						Xr = yCDGeff
				End Select
				If Xr > 0 Then
					x = -(Bmax / 2 + 0.03)
					GPIC_Line(imgSEC, x, Ymin, x, Ymax, ColorTranslator.ToOle(Color.Blue))
					GPIC_Line(imgSEC, x - 0.01, Ymin, x + 0.01, Ymin, ColorTranslator.ToOle(Color.Blue))
					' This tick extends a quarter of Bmax to the right to mark the axis level. The
					' two labels give the distances from Ymin up to Xr and from Xr up to Ymax,
					' each right-aligned against the line.
					GPIC_Line(imgSEC, x - 0.01, Xr, x + Bmax / 4, Xr, ColorTranslator.ToOle(Color.Blue))
					GPIC_Line(imgSEC, x - 0.01, Ymax, x + 0.01, Ymax, ColorTranslator.ToOle(Color.Blue))
					GPIC_pset(imgSEC, x, (Ymin + Xr) / 2)
					bufS = valDIM(Xr - Ymin, False, False) & " "
					imgSEC.Image.Tag.CurrentX = imgSEC.Image.Tag.CurrentX - getTextWidth(imgSEC.Image, bufS, imgSEC.Font)
					imgSEC.Image.Tag.CurrentY = imgSEC.Image.Tag.CurrentY - getTextHeight(imgSEC.Image, bufS, imgSEC.Font) / 2
					DrawTextEx(imgSEC.Image, imgSEC.Font, imgSEC.ForeColor, bufS, True, 0)
					GPIC_pset(imgSEC, x, (Ymax + Xr) / 2)
					bufS = valDIM(Ymax - Xr, False, False) & " "
					imgSEC.Image.Tag.CurrentX = imgSEC.Image.Tag.CurrentX - getTextWidth(imgSEC.Image, bufS, imgSEC.Font)
					imgSEC.Image.Tag.CurrentY = imgSEC.Image.Tag.CurrentY - getTextHeight(imgSEC.Image, bufS, imgSEC.Font) / 2
					DrawTextEx(imgSEC.Image, imgSEC.Font, imgSEC.ForeColor, bufS, True, 0)
				End If
			End If
			'Dessin des contraintes --------------------------------------------
			If OA17_Sig4 Then
				'Calcul de EFFymin_ et EFFymax_ ---------------------------------------
				EFFymin_ = EFFymin - yCDGeff
				' Both end values are MImin times the distance from yCDGeff, so the diagram is
				' linear through yCDGeff. Example: MImin 100 with offsets -0.3 and 0.2 gives -30
				' at EFFymin and 20 at EFFymax.
				MImin_ = MImin * EFFymin_
				EFFymax_ = EFFymax - yCDGeff
				M_base = MImin * EFFymax_
				' If either end value is zero, nothing is drawn, which also avoids dividing by
				' zero in pas.
				If Not (MImin_ = 0) And Not (M_base = 0) Then
					' pas divides Bmax by the magnitude returned by MaxiAbs, so the horizontal
					' extent of the diagram is tied to the section width rather than to stress
					' units. The labels show absolute values only.
					pas = Bmax / Math.Abs(MaxiAbs(MImin_, M_base))
					GPIC_Line(imgSEC, MImin_ * pas, EFFymin, M_base * pas, EFFymax, ColorTranslator.ToOle(Color.Red))
					GPIC_Line(imgSEC, MImin_ * pas, EFFymin, 0, EFFymin, ColorTranslator.ToOle(Color.Red))
					GPIC_Line(imgSEC, 0, EFFymax, M_base * pas, EFFymax, ColorTranslator.ToOle(Color.Red))
					GPIC_pset(imgSEC, MImin_ * pas, EFFymin)
					bufS = valPRS(Math.Abs(MImin_))
					imgSEC.Image.Tag.CurrentX = imgSEC.Image.Tag.CurrentX - getTextWidth(imgSEC.Image, bufS, imgSEC.Font) / 2
					DrawTextEx(imgSEC.Image, imgSEC.Font, imgSEC.ForeColor, bufS, True, 0)
					GPIC_pset(imgSEC, M_base * pas, EFFymax)
					bufS = valPRS(Math.Abs(M_base))
					imgSEC.Image.Tag.CurrentX = imgSEC.Image.Tag.CurrentX - getTextWidth(imgSEC.Image, bufS, imgSEC.Font) / 2
					imgSEC.Image.Tag.CurrentY = imgSEC.Image.Tag.CurrentY - getTextHeight(imgSEC.Image, bufS, imgSEC.Font)
					DrawTextEx(imgSEC.Image, imgSEC.Font, imgSEC.ForeColor, bufS, True, 0)
				End If
			End If
		End If
		If OA17_ANP And Not fCLASSE4 Then
			'Dessin des lignes de réference ainsi que ANP, CDG, ... -------------------------------------
			imgSEC.Image.Tag.DrawStyle = 1
			'ANPinf
            GPIC_Line(imgSEC, 0, yANPinf, Bmax / 4, yANPinf, ColorTranslator.ToOle(Color.Red))
            ' The ANP label is drawn from wherever the previous line left the current point, with
            ' no explicit offset.
            DrawTextEx(imgSEC.Image, imgSEC.Font, imgSEC.ForeColor, "ANP", True, 0)
			imgSEC.Image.Tag.DrawStyle = 0
		End If
		' DrawStyle is switched to 1 for each reference line and reset to 0 afterwards, so later
		' drawing keeps the default style.
		If OA17_ANE Then
			'CDGinf
			imgSEC.Image.Tag.DrawStyle = 1
            GPIC_Line(imgSEC, 0, yCDGinf, -Bmax / 4, yCDGinf, ColorTranslator.ToOle(Color.Red))
            TextW = getTextWidth(imgSEC.Image, "CDG", imgSEC.Font)
            ' The CDG line extends to the left, so the label is shifted left by its own width to
            ' end at the line's tip.
            imgSEC.Image.Tag.CurrentX = imgSEC.Image.Tag.CurrentX - TextW
            DrawTextEx(imgSEC.Image, imgSEC.Font, imgSEC.ForeColor, "CDG", True, 0)
			imgSEC.Image.Tag.DrawStyle = 0
		End If
		If OA17_AN4 And fCLASSE4 Then
			'CDGeff
			imgSEC.Image.Tag.DrawStyle = 1
			GPIC_Line(imgSEC, 0, yCDGeff, Bmax / 4, yCDGeff, ColorTranslator.ToOle(Color.Red))
            DrawTextEx(imgSEC.Image, imgSEC.Font, imgSEC.ForeColor, "EFF", True, 0)
			imgSEC.Image.Tag.DrawStyle = 0
		End If
	End Sub

    Private Sub chk_INIcol_elan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_INIcol_elan.CheckedChanged
        ' Changes made while IsInitializing is set are ignored. Otherwise each edit reruns
        ' calcul(0).
        If IsInitializing Then Return
        calcul(0)
    End Sub

    Private Sub txt_MarginInf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_MarginInf.TextChanged
        If IsInitializing Then Return
        calcul(0)
    End Sub

	Private Sub txt_MarginLeft_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_MarginLeft.TextChanged
        If IsInitializing Then Return
        calcul(0)
    End Sub
	
	Private Sub txt_MarginRight_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_MarginRight.TextChanged
        If IsInitializing Then Return
        calcul(0)
    End Sub
	
	Private Sub txt_MarginSup_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_MarginSup.TextChanged
        If IsInitializing Then Return
        calcul(0)
    End Sub
End Class
