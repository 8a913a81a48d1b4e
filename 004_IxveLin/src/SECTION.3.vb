' Draws preview outlines of steel cross-sections (I, circular, rectangular and T) on imgSEC, and
' for the I-section also builds a report of wall classes and compression, bending and shear
' resistances. The report goes to one of two outputs, chosen by uRTF, which ApercuSecI sets from
' FormatNote and titre_gosub then reads. In RTF mode the text is written through a
' GrRtfDocumentEngine and the resulting file is loaded into ED_rtf; otherwise plain lines are
' added to ED_txt. The Ed_* flags choose which report sections appear.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports RTFENGINECOMLib
Imports IxveLin.RTF_module

Partial Friend Class SECTION
    Inherits System.Windows.Forms.Form

    Private Sub ApercuSecI(ByRef prf As METAL.Tprof, ByRef car As METAL.Tcar)
        Dim b As Single, h As Single, tw As Single, wf As Single, Tf As Single
        Dim t As Single, cte As Single
        Dim vv As Short
        Dim i As Short, j As Short, J2 As Short
        Dim wf1 As Single, tf1 As Single
        Dim Av As Single, Ccomp As Single, classe As Short, _
            Ac As Single, hc As Single, tc As Single, Ct As Single
        Dim classe_y As Short, Acf As Single, Ctf As Single, tfc As Single
        Dim classe_z As Short, Acfz As Single, epsW As Single, epsF As Single
        Dim r As Single
        Dim objEdit As GrRtfDocumentEngine, o_edit As GrRtfDocumentEngine
        Dim M As Single
        Dim c1 As String = ""
        objEdit = New GrRtfDocumentEngine
        Dim S_Z As String
        Dim f1 As String, f2 As Single
        Dim fmt As String

        S_Z = ""
        f1 = ""
        ' Coordinates are centred on the section, so b and h are half-width and half-height. For
        ' b=200, h=300, tf=10: b=100, h=150, t=280, cte=140, so the flanges span y=±140..±150.
        b = prf.b / 2#
        h = prf.h / 2#
        tw = prf.tw
        wf = tw / 2
        Tf = prf.tf
        t = prf.h - 2 * Tf
        cte = t / 2
        Select Case prf.r
            ' Zero or negative r gives a plain rectangle outline. For negative r, its magnitude
            ' draws 45° chamfers between web and flanges: with tw=6 and r=10, the upper-right line
            ' runs from (3,130) to (13,140).
            Case Is <= 0
                For vv = -1 To 1 Step 2
                    GPIC_Rectangle(imgSEC, -b, h * vv, b, (h - Tf) * vv, colSEC, False)
                Next vv

                GPIC_Rectangle(imgSEC, -tw / 2, -h + Tf, tw / 2, h - Tf, colSEC, False)
                r = Math.Abs(prf.r)
                If r > 0 Then
                    For i = -1 To 1 Step 2
                        For j = -1 To 1 Step 2
                            GPIC_Line(imgSEC, i * wf, j * (cte - r), i * (wf + r), j * cte, colSEC)
                        Next
                    Next
                End If

            ' Positive r traces the outline edge by edge. Together the vv and J2 loops reach all
            ' four root fillets of radius prf.r, each starting tw/2+r from the axis and ending r
            ' inside the flange face.
            Case Else
                For vv = -1 To 1 Step 2
                    GPIC_Line(imgSEC, b, h * vv, -b, h * vv, colSEC)
                    For J2 = -1 To 1 Step 2
                        f2 = (h - Tf) * J2
                        GPIC_Line(imgSEC, b * vv, h * J2, b * vv, f2, colSEC)
                        GPIC_Line(imgSEC, b * vv, f2, (tw / 2 + prf.r) * vv, f2, colSEC)
                        ArcCercle(((tw / 2 + prf.r) * J2), ((h - Tf - prf.r) * vv), prf.r, 90 + 90 * J2, -22.5 * J2 * vv, 4, colSEC)
                    Next
                    ' The web faces run only between the fillet ends, from h-Tf-r down to its
                    ' mirror value.
                    f2 = h - Tf - prf.r
                    GPIC_Line(imgSEC, tw / 2 * vv, f2, tw / 2 * vv, -f2, colSEC)
                Next vv
        End Select

        ' Each call asks for one named property, which is then read back into the variable that
        ' follows numat. The flange and web values are collected here once and shared by both
        ' output branches below.
        ValPropPrfEC3("CTW", prf, car, numat, Ccomp, c1)
        ValPropPrfEC3("CW", prf, car, numat, hc, c1)
        ValPropPrfEC3("TW", prf, car, numat, tc, c1)
        ValPropPrfEC3("FYW", prf, car, numat, Ct, c1)
        ValPropPrfEC3("EPSW", prf, car, numat, epsW, c1)
        ValPropPrfEC3("CF", prf, car, numat, wf1, c1)
        ValPropPrfEC3("CTF", prf, car, numat, tf1, c1)
        ValPropPrfEC3("TF", prf, car, numat, tfc, c1)
        ValPropPrfEC3("FYF", prf, car, numat, Ctf, c1)
        ValPropPrfEC3("EPSF", prf, car, numat, epsF, c1)
        ' This assigns the comparison result, True only when FormatNote is 1, and it also controls
        ' titre_gosub.
        uRTF = FormatNote = 1
        If uRTF Then
            ' RTF_AutoNumFile is switched off only while the document is initialised. It is then
            ' restored from M, both here and in the L1 handler.
            M = RTF_AutoNumFile
            RTF_AutoNumFile = False
            ' Only Init_EdRTF is covered by the handler. A failure there shows a message and skips
            ' the whole report.
            On Error GoTo L1
            o_edit = objEdit
            Init_EdRTF(objEdit, dtrv & "SECTION_EC3.RTF", "")
            On Error GoTo 0
            RTF_AutoNumFile = M <> 0
        End If

        ' The effective-section call supplies Acf (printed as the resistance), Av (effective
        ' area), Acfz (effective flange width), Ac (effective web height) and the flange and web
        ' classes. The section class is the worse of the two, so flange 2 with web 4 gives 4.
        EC3_Nx_CarEff(prf, car, numat, 0, Av, Acf, classe_y, Acfz, classe_z, Ac)
        classe = maxi(classe_z, classe_y)
        If Ed_Parois Then
            titre_gosub("Parois", objEdit)
            If uRTF Then
                RTFtab_Raz()
                RTFtab_inicol(1, "Paroi", 1.5!, "", "", 1, "G", 5)
                RTFtab_inicol_DIM(2, "c", 1.5!)
                RTFtab_inicol_DIM(3, "t", 1.5!)
                RTFtab_inicol(4, "c/t", 1.5!, "", "0.00", 1, "D", 5)
                RTFtab_inicol_PRS(5, "fy", 0)
                RTFtab_inicol(6, "\symbol e", 1.5!, "", "0.00", 1, "D", 5)
                RTFtab_inicol(7, "classe", 1.5!, "Comp", "", 1, "D", 5)

                RTFtab_Start(objEdit, "", False, True, Ed_Unit <> 0, 0)
                RTFtab_init_Text()
                RTFtab_text(1) = "Ailes"
                RTFtab_val(2, wf1, 0, False, e_ZeroMode.formated)
                RTFtab_val(3, tfc, 0, False, e_ZeroMode.formated)
                RTFtab_val(4, tf1, 0, False, e_ZeroMode.formated)
                ' fy is multiplied by 1000 before display, the same as in the plain-text branch.
                RTFtab_val(5, Ctf * 1000!, 0, False, e_ZeroMode.formated)
                RTFtab_val(6, epsF, 0, False, e_ZeroMode.formated)
                RTFtab_val(7, classe_y, 0, False, e_ZeroMode.formated)
                RTFtab_WriteLine(objEdit, False, False, False, 0, False)
                RTFtab_init_Text()
                RTFtab_text(1) = "Ame"
                RTFtab_val(2, hc, 0, False, e_ZeroMode.formated)
                RTFtab_val(3, tc, 0, False, e_ZeroMode.formated)
                RTFtab_val(4, Ccomp, 0, False, e_ZeroMode.formated)
                RTFtab_val(5, Ct * 1000!, 0, False, e_ZeroMode.formated)
                RTFtab_val(6, epsW, 0, False, e_ZeroMode.formated)
                RTFtab_val(7, classe_z, 0, False, e_ZeroMode.formated)
                RTFtab_WriteLine(objEdit, False, False, False, 0, False)
                RTFtab_end(objEdit, False)
            Else
                ' The plain-text table shows only slenderness, fy and epsilon, filled through the
                ' s() and v() slots used by usin. Widths, thicknesses and classes appear only in
                ' the RTF table.
                ED_txt.Items.Add("Parois  Elancement fy         epsilon")
                fmt = "\     \ ##0.00     \          \ #0.00"
                s(1) = "Ailes"
                v(2) = tf1
                s(3) = valPRS(Ctf * 1000!) & Unit_PRS()
                v(4) = epsF
                ED_txt.Items.Add(usin(fmt))
                s(1) = "Ame"
                v(2) = Ccomp
                s(3) = valPRS(Ct * 1000!) & Unit_PRS()
                v(4) = epsW
                ED_txt.Items.Add(usin(fmt))
            End If
        End If

        If Ed_Nx Then
            titre_gosub("Compression pure", objEdit)
            If uRTF Then
                rtfPRINT(objEdit, "Classe=maxi(ame,ailes)=maxi(" & classe_z & "," & classe_y & ")=" & classe, True, False, False)
                rtfPRINT(objEdit, RTFTXTindice("N", "Rd") & "=" & Format_EFP(Acf, False, e_ZeroMode.formated), True, False, False)
                ' Effective values are printed only for class 4, each with the gross value in
                ' brackets. The width and height lines appear only for whichever wall is itself
                ' class 4.
                If classe = 4 Then
                    rtfPRINT(objEdit, RTFTXTindice("A", "eff") & "=" & Format_SEC(Av, False) & " (" & Format_SEC(car.a, False) & ")", True, False, False)
                    If classe_y = 4 Then rtfPRINT(objEdit, "Largeur aile efficace=" & Format_DIM(Acfz, False, e_ZeroMode.formated) & " (" & Format_DIM(wf1, False, e_ZeroMode.formated) & ")", True, False, False)
                    If classe_z = 4 Then rtfPRINT(objEdit, "Hauteur ame  efficace=" & Format_DIM(Ac, False, e_ZeroMode.formated) & " (" & Format_DIM(hc, False, e_ZeroMode.formated) & ")", True, False, False)
                End If
            Else
                With ED_txt.Items
                    .Add("   Classe=maxi(ame,ailes)=maxi(" & classe_z & "," & classe_y & ")=" & classe)
                    .Add("   Nc.rd =" & Format_EFP(Acf, False, e_ZeroMode.formated))
                    If classe = 4 Then
                        .Add("   A.eff =" & Format_SEC(Av, False) & " (" & Format_SEC(car.a, False) & ")")
                        If classe_y = 4 Then .Add("   Largeur aile efficace=" & Format_DIM(Acfz, False, e_ZeroMode.formated) & " (" & Format_DIM(wf1, False, e_ZeroMode.formated) & ")")
                        If classe_z = 4 Then .Add("   Hauteur ame  efficace=" & Format_DIM(Ac, False, e_ZeroMode.formated) & " (" & Format_DIM(hc, False, e_ZeroMode.formated) & ")")
                    End If
                End With
            End If
        End If

        If Ed_My Then  'moment pur (plan principal)
            Dim lw As Single
            Dim cly As Short
            Dim Wyc As Single
            Dim mom As Single
            ValPropPrfEC3("MY_CLASS.W", prf, car, numat, lw, c1)
            ' The bending class combines a web class read under "MY_CLASS.W" with the flange class
            ' from the compression check.
            cly = maxi(lw, classe_y)
            EC3_My_CarEff(prf, car, numat, 0, Wyc, mom, 0, 0, 0, 0, S_Z, f1)
            titre_gosub("Flexion pure (plan principal)", objEdit)
            If uRTF Then
                rtfPRINT(objEdit, "Classe=maxi(ame,ailes)=maxi(" & lw & "," & classe_y & ")=" & cly, True, False, False)
                ' RTF output shows the expression returned in f1, while the text branch shows S_Z
                ' from the same call.
                rtfPRINT(objEdit, RTFTXTindice("W", "y.Rd") & "=" & f1 & "=" & Format_DIM3(Wyc, False), True, False, False)
                rtfPRINT(objEdit, RTFTXTindice("M", "y.Rd") & "=" & Format_MOM(mom, False, e_ZeroMode.formated), True, False, False)
            Else
                With ED_txt.Items
                    .Add("   Classe=maxi(ame,ailes)=maxi(" & lw & "," & classe_y & ")=" & cly)
                    .Add("   Wy.rd =" & S_Z & "=" & Format_DIM3(Wyc, False))
                    .Add("   My.rd =" & Format_MOM(mom, False, e_ZeroMode.formated))
                End With
            End If
        End If

        ' Only a heading is written for secondary-plane bending.
        If Ed_Mz Then
            'moment pur (plan secondaire)
            titre_gosub("Flexion pure (plan secondaire)", objEdit)
        End If

        If Ed_Vz Then
            Dim Vc As Single, Avz As Single
            ValPropPrfEC3("VZ.RD", prf, car, numat, Vc, c1)
            ValPropPrfEC3("AVZ", prf, car, numat, Avz, c1)

            titre_gosub("Tranchant pur (plan principal)", objEdit)

            If uRTF Then
                rtfPRINT(objEdit, RTFTXTindice("Av", "z") & "=" & Format_SEC(Avz, False), True, False, False)
                rtfPRINT(objEdit, RTFTXTindice("V", "z.rd") & "=" & Format_EFP(Vc, False, e_ZeroMode.formated), True, False, False)
            Else
                With ED_txt.Items
                    .Add("   Avz   =" & Format_SEC(Avz, False))
                    .Add("   Vz.rd =" & Format_EFP(Vc, False, e_ZeroMode.formated))
                End With
            End If
        End If

        ' Closing the document is needed before RTFoutputFILE can be loaded into ED_rtf and
        ' optionally passed to saveder.
        If uRTF Then
            objEdit.CloseDocument(False)
            ED_rtf.LoadFile(RTFoutputFILE)

            If RTF_SavDerMnu Then saveder(RTFoutputFILE)
        End If
' This is the shared exit for normal completion and for the error path, and it restores the
' default cursor.
L0:

        SetCurrentCursor(Cursors.Default)
        On Error GoTo 0
        Exit Sub
L1:
        ' The message tells the user to uncheck the RTF format option. Resume L0 then ends the
        ' procedure without any report.
        MsgBox("erreur " & Err.Number & " : " & Err.Description & vbCr & vbCr & "Décocher la case 'format RTF'", , "Edition au format RTF")
        RTF_AutoNumFile = M <> 0
        Resume L0
    End Sub
    ''' <summary>
    ''' A heading is either an RTF title or, in text mode, a blank separator line followed by the
    ''' heading text.
    ''' </summary>
    Private Sub titre_gosub(ByRef w As String, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        If uRTF Then
            rtfPtitre(rtf, w, "", False, False, False, False, False, False)
        Else
            With ED_txt.Items
                .Add("")
                .Add(w)
            End With
        End If
    End Sub
    Private Sub ApercuSecO(ByRef prf As METAL.Tprof)
        Dim r As Single
        ' The outer circle has diameter h.
        r = prf.h
        ArcCercle(0, 0, r / 2, 0, 10, 36, colSEC)
        ' The inner circle, of diameter h - 2tw, is drawn only when the wall thickness is above
        ' zero.
        If prf.tw > 0 Then ArcCercle(0, 0, (r - 2 * prf.tw) / 2, 0, 10, 36, colSEC)
    End Sub
    Private Sub ApercuSecR(ByRef prf As METAL.Tprof)
        Dim b As Single, h As Single

        ' Half sizes keep the rectangle centred on the origin.
        h = prf.h / 2#
        b = prf.b / 2#
        Select Case prf.r
            Case 0
                GPIC_Rectangle(imgSEC, -b, -h, b, h, colSEC, False)
                ' Only type K draws an inner outline, inset by tf vertically and tw horizontally.
                ' With b=100, h=200 and tf=tw=5, the outer outline is ±50,±100 and the inner one
                ' ±45,±95.
                If prf.typ = METAL.e_SectionForm.K Then
                    h = h - prf.tf
                    b = b - prf.tw
                    GPIC_Rectangle(imgSEC, b, -h, -b, h, colSEC, False)
                End If

            ' With rounded corners, the inner outline is always drawn and uses the same radius as
            ' the outer one.
            Case Else
                RectangleRond(-b, -h, b, h, colSEC, prf.r)
                h = h - prf.tf
                b = b - prf.tw
                RectangleRond(-b, -h, b, h, colSEC, prf.r)
        End Select
    End Sub
    ''' <summary>
    ''' ySUP is ByRef, so the mirroring in the inverted case also changes the caller's value.
    ''' </summary>
    Private Sub ApercuSecT(ByRef ySUP As Single, ByRef prf As METAL.Tprof, ByRef EP_GOUSSET As Short)
        Dim h As Single, yINF As Single, tw As Single, Tf As Single, r As Single
        Dim biAILE As Single, be As Single
        h = prf.h
        r = prf.r
        ' Each half of the outline is shifted out from the axis by half of EP_GOUSSET, so
        ' EP_GOUSSET=10 leaves a gap of 5 on each side.
        be = EP_GOUSSET / 2
        If prf.r > 0 Then
            ' A flange thinner than half the height draws the tee upright. Otherwise widths and
            ' thicknesses swap roles, Tf becomes h-tf, ySUP is mirrored and the rotation is set to
            ' π.
            If prf.tf < h / 2 Then
                tw = prf.tw
                Tf = prf.tf
                biAILE = prf.b
                GPIC_rot = 0
            Else
                GPIC_rot = CSng(Math.PI)
                biAILE = prf.tw
                Tf = h - prf.tf
                tw = prf.b
                ySUP = h - ySUP
            End If

            Dim vv As Short
            ' Each pass traces one half clockwise from the top edge: flange tip, flange underside,
            ' fillet arc, web face down to ySUP-h, then back to the axis offset.
            For vv = -1 To 1 Step 2
                GPIC_Line(imgSEC, be * vv, ySUP, (be + biAILE / 2) * vv, ySUP, colSEC)
                yINF = ySUP - Tf
                TraceJusqu((be + biAILE / 2) * vv, yINF)
                TraceJusqu((be + tw / 2 + r) * vv, yINF)
                yINF = yINF - r
                ArcCercle((be + tw / 2 + r) * vv, yINF, r, 90.0#, 22.5 * vv, 4, colSEC)
                yINF = ySUP - h
                TraceJusqu((be + tw / 2) * vv, yINF)
                TraceJusqu(be * vv, yINF)
                ' The closing edge at the axis is drawn only when there is a gap. With no gap, the
                ' two halves meet at x=0.
                If EP_GOUSSET > 0 Then TraceJusqu(be * vv, ySUP)
            Next

        Else
            tw = prf.tw
            Tf = prf.tf
            biAILE = prf.b
            GPIC_rot = CSng(Math.PI)
            GPIC_Rectangle(imgSEC, -biAILE / 2, -ySUP, biAILE / 2, -ySUP + Tf, colSEC, False)
            GPIC_Rectangle(imgSEC, -tw / 2, -ySUP + Tf, tw / 2, -ySUP + h, colSEC, False)
        End If

    End Sub
End Class
