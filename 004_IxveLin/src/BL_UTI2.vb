' Sets the hide flag (msk) on each attachment in PtqAtt(1..NbPtqAtt) by group, joint type or
' calculation state, then calls redess to redraw. It also runs a drawing sequence that shows one
' subset of attachments at a time and passes a caption for each subset to PTQ_TestSimul or
' TestSimul, on screen or into an RTF document. Every mask routine works over the shared PtqAtt
' array, so the sequence saves the masks before it starts and restores them at the end. Option
' Strict Off allows the implicit Short-to-Boolean tests used below, such as If nu.
Option Strict Off
Option Explicit On
Imports System.Math
Imports RTFENGINECOMLib
Partial Friend Class BL_UTI2
	Inherits System.Windows.Forms.Form

	Public WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents imgREPEAT As System.Windows.Forms.PictureBox
	Public WithEvents mnuOptAff_nul1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _mnuAffOpt2_0 As System.Windows.Forms.ToolStripMenuItem
    '------------------------------------------------------------------
    Sub chg_ATTmsk_grp(ByRef f As Boolean)
        For i As Short = 1 To NbPtqAtt
            ' When f is True, attachments that belong to a group (nugrp > 0) are hidden; when f is
            ' False, they are the only ones left visible.
            PtqAtt(i).msk = (PtqAtt(i).nugrp > 0) = f
        Next i
        redess()
    End Sub
    '------------------------------------------------------------------
    Sub chg_ATTmsk_nogrp(ByRef f As Boolean)
        For i As Short = 1 To NbPtqAtt
            ' This mirrors chg_ATTmsk_grp: f = True hides the ungrouped attachments (nugrp = 0).
            PtqAtt(i).msk = (PtqAtt(i).nugrp = 0) = f
        Next i
        redess()
    End Sub
    '------------------------------------------------------------------
    Sub chg_ATTmsk_inverse()
        For i As Short = 1 To NbPtqAtt
            PtqAtt(i).msk = Not (PtqAtt(i).msk)
        Next i
        redess()
    End Sub
    '------------------------------------------------------------------
    Sub chg_ATTmsk_typ(ByRef msk As Boolean, ByRef JType As e_JType)
        For i As Short = 1 To NbPtqAtt
            ' Only attachments of the given type change; all others keep their current mask.
            If PtqAtt(i).JType = JType Then PtqAtt(i).msk = msk
        Next i
        redess()
    End Sub
    '------------------------------------------------------------------
    Sub chg_ATTaffQUE_typ(ByRef JType As e_JType)
        For i As Short = 1 To NbPtqAtt
            ' This shows only the given type, because every other attachment is set to hidden.
            PtqAtt(i).msk = PtqAtt(i).JType <> JType
        Next i
        redess()
    End Sub
    '------------------------------------------------------------------
    Sub chg_ATTmsk_tout(ByRef msk As Boolean)
        For i As Short = 1 To NbPtqAtt
            PtqAtt(i).msk = msk
        Next i
        redess()
    End Sub
    '------------------------------------------------------------------
    Sub AFF_ATT_PREM()
        ' grp(ng) records that group ng has already shown one attachment; the array runs from 0 to
        ' 900.
        Dim grp(900) As Boolean
        Dim ng As Short
        For i As Short = 1 To NbPtqAtt
            ng = PtqAtt(i).nugrp
            ' Group numbers from 1 to 899 are tracked. Attachments with no group, or with a group
            ' number outside that range, always stay visible.
            If 0 < ng And ng < 900 Then
                ' The first attachment found in each group is shown and later ones are hidden. For
                ' example, three attachments in group 4 give visible, hidden, hidden.
                PtqAtt(i).msk = Not (grp(ng))
                grp(ng) = True
            Else
                PtqAtt(i).msk = False
            End If
        Next i
        redess()
    End Sub

    '------------------------------------------------------------------
    Sub Aff_S1msg(Optional ByRef w As String = "")
        With lbl_S1msg
            ' The label is hidden whenever the message is empty, so Aff_S1msg("") clears the
            ' message from view.
            .Visible = w > ""
            .Text = w
        End With
    End Sub

    '------------------------------------------------------------------
    Sub S1_Annuler()
        S1mode = 0
        S1_etape = 0
        Aff_S1msg("")
    End Sub
    '------------------------------------------------------------------
    Sub chg_ATTmsk_NoCal(ByRef f As Boolean)
        For i As Short = 1 To NbPtqAtt
            ' With f = True, attachments that have no BLK_res result are hidden; with f = False,
            ' those that have a result are hidden.
            PtqAtt(i).msk = PtqAtt(i).BLK_res <> f
        Next i
        redess()
    End Sub
    '------------------------------------------------------------------
    Sub chg_ATTmsk_CalOK(ByRef f As Boolean)
        Dim a As Boolean
        For i As Short = 1 To NbPtqAtt
            With PtqAtt(i)
                ' An attachment counts as calculated OK only if it has a result, txtrv is at most
                ' 1, and AttOK is set. Those matching f are hidden.
                a = .BLK_res And (.txtrv <= 1) And (.AttOK)
                .msk = (a = f)
            End With
        Next i
        redess()
    End Sub
    '------------------------------------------------------------------
    Sub chg_ATTmsk_CalNoOK(ByRef f As Boolean)
        Dim a As Boolean
        For i As Short = 1 To NbPtqAtt
            With PtqAtt(i)
                ' This is the complement within calculated attachments: a result with txtrv above
                ' 1 or with AttOK cleared. Attachments with no result never count here.
                a = .BLK_res And (.txtrv > 1 Or (Not .AttOK))
                .msk = (a = f)
            End With
        Next i
        redess()
    End Sub
    '------------------------------------------------------------------
    '
    '==================== SEQUENCE DE TRACAGE ==============================
    '
    '------------------------------------------------------------------
    Sub SEQDRAW_Exec(ByRef c As String, ByRef device As e_SeqDraw_device)
        Dim rtf As New GrRtfDocumentEngine
        ' The caller's orientation is saved so that the sequence's own orientation applies only
        ' for this run; it is restored after the document is closed.
        Dim RTF_LandscapeX As Boolean = RTF_Landscape
        RTF_Landscape = (SeqDraw_Orientation = e_SeqDraw_Orientation.Landscape)
        ' The RTF file is opened and closed only for the RTF device, so other devices go through
        ' SEQDRAW_ExecRTF with an unopened engine.
        If device = e_SeqDraw_device.RTF Then Call RTF_OpenDoc(disc & c & ".RTF", rtf)
        Call SEQDRAW_ExecRTF(c, device, rtf)
        If device = e_SeqDraw_device.RTF Then Call Close_EdRTF(rtf, e_periphRTF.editor)
        RTF_Landscape = RTF_LandscapeX
    End Sub
    '------------------------------------------------------------------
    Sub MSKrestaure(ByRef msk() As Boolean)
        ' The msk array is indexed from 1 to NbPtqAtt, so it must have at least NbPtqAtt + 1
        ' elements, matching MSKsave.
        For i As Short = 1 To NbPtqAtt
            PtqAtt(i).msk = msk(i)
        Next i
    End Sub
    '------------------------------------------------------------------
    Sub MSKsave(ByRef msk() As Boolean)
        For i As Short = 1 To NbPtqAtt
            msk(i) = PtqAtt(i).msk
        Next i
    End Sub
    '------------------------------------------------------------------
    Sub SEQDRAW_ExecRTF(ByRef c As String, ByRef device As e_SeqDraw_device, ByRef rtf As GrRtfDocumentEngine)
        Dim w$
        Dim bou As Short
        Dim dia As Short
        Dim att As Short
        Dim ncol As Short
        ' grp holds the masks saved by MSKsave, so this sequence expects NbPtqAtt to be at most
        ' 200.
        Dim grp(200) As Boolean
        Dim nug As Short
        Dim i, x, y As Short
        Dim nu As Short
        Dim nuJ As Short
        Dim jt As e_JType
        Dim bcle As Boolean

        w = c
        Call wStrLeft(w, "SEQ.TRACAGE_")
        SetCurrentCursor(Cursors.WaitCursor)
        y = 1
        AttAff = True
        Dim grpOK(999) As Boolean 'groupes affichés
        Dim LstDia(100) As Short 'diamètres des bouts à dessiner
        Dim LstJT(30) As Short 'numéro de joints à dessiner
        ' w is matched after wStrLeft has been applied to it with the sequence prefix.
        Select Case w
            Case "PTQ.DIABOU"
                 MSKsave(grp)
                For att = 1 To NbPtqAtt
                    ' Each bolt diameter is passed with x and LstDia to Aj_LstInt, and tribulINT
                    ' is then applied to the list. The loop below walks LstDia(1..x).
                    For bou = 1 To PtqAtt(att).nbLstBou
                        Call Aj_LstInt(PtqAtt(att).LstBou(bou).dia, x, LstDia)
                    Next bou
                    Call tribulINT(x, LstDia)
                Next att
                For dia = 1 To x
                    UTI2_LabelATT_dia = LstDia(dia)
                    ncol = 0 : nug = 0
                    For att = 1 To NbPtqAtt
                        ' For each diameter, only attachments with at least one bolt entry of that
                        ' diameter stay visible.
                        PtqAtt(att).msk = True
                        For bou = 1 To PtqAtt(att).nbLstBou
                            If PtqAtt(att).LstBou(bou).dia = LstDia(dia) Then
                                PtqAtt(att).msk = False
                                ' ncol counts matching bolt entries, not attachments, and nug adds
                                ' up their Nbr quantities.
                                ncol += 1
                                nug = nug + PtqAtt(att).LstBou(bou).Nbr
                            End If
                        Next
                    Next att
                    w = "#-732# " & UTI2_LabelATT_dia
                    ' The singular or plural token is chosen when the count is exactly 1.
                    w = w & " " & ncol & " " & IIf(ncol = 1, "#-388#", "#-389#")
                    w = w & " " & nug & " " & IIf(nug = 1, "#-612#", "#-613#")
                    nu = PTQ_TestSimul(device, w, rtf)
                    ' A nonzero result from PTQ_TestSimul stops the whole sequence.
                    If nu Then Exit For
                Next dia
            Case "ATT.ALL", "ATT.AFF", "ATT.CAL", "ATT.CAL_OK", "ATT.CAL_NO.OK"
                Dim nbp As Short
                Dim Lstp(200) As Short
                ' NomSeqTrac_Stack fills the list of attachment numbers (nbp, Lstp) to step
                ' through for this sequence name.
                Call NomSeqTrac_Stack(nbp, Lstp, grpOK, w)

                MSKsave(grp)
                bcle = False
                For i = 1 To nbp
                    att = Lstp(i)
                    Call SEQ_ini_nuJ(att, w, nuJ)
                    ' Each step can show the portal view, the joint view, or both, depending on
                    ' the two UTI flags. A nonzero result from either view stops the loop.
                    If UTI_SeqATTdraw_Portal Then
                        redess()
                        nu = PTQ_TestSimul(device, w, rtf)
                        If nu Then Exit For
                    End If
                    If UTI_SeqATTdraw_Joint Then
                        S1_OBJnum = nuJ
                        OBJATT_Afficher()
                        nu = TestSimul(device, w, rtf, False)
                        If nu Then Exit For
                    End If
                Next i
            Case "PTQ.TYPATT"
                 MSKsave(grp)
                Call Mat_raz(LstJT, 0)
                For att = 1 To NbPtqAtt
                    ' dia is reused here to hold the joint type. LstJT(t) counts attachments of
                    ' type t, and types outside 1..30 are ignored.
                    dia = PtqAtt(att).JType
                    If 0 < dia And dia <= 30 Then LstJT(dia) += 1
                Next
                For nug = 1 To 30
                    If OptAffAtt(nug).exist And LstJT(nug) > 0 Then
                        For att = 1 To NbPtqAtt
                            PtqAtt(att).msk = PtqAtt(att).JType <> nug
                        Next att
                            ' For example, three attachments of type 5 give "3 #-389# " followed
                            ' by JType2Name(5).
                            w = LstJT(nug) & " " & IIf(LstJT(nug) = 1, "#-388#", "#-389#") & " " & JType2Name(nug)
                        nu = PTQ_TestSimul(device, w, rtf)
                        If nu Then Exit For
                    End If
                Next
            Case "PTQ.GRPATT"
                MSKsave(grp)
                For att = 1 To NbPtqAtt
                    With PtqAtt(att)
                        ' Group numbers above 900 are never marked, so they get no step.
                        If 0 < .nugrp And .nugrp <= 900 Then grpOK(.nugrp) = True
                    End With
                Next att
                For nug = 1 To 900
                    If grpOK(nug) Then
                        ncol = 0
                        Call Mat_raz(LstJT, 0)
                        For att = 1 To NbPtqAtt
                            PtqAtt(att).msk = (PtqAtt(att).nugrp <> nug)
                            If PtqAtt(att).nugrp = nug Then
                                ncol += 1
                                With PtqAtt(att)
                                    jt = .JType
                                    ' LstJT is reused as a set of flags: -1 marks a joint type
                                    ' found in this group, and nonzero reads as True below.
                                    If 0 < jt And jt <= 30 Then LstJT(jt) = -1
                                End With
                            End If
                        Next att
                             x = 0
                        For jt = e_JType.enc To 30
                            If LstJT(jt) Then x = x + 1 : bou = jt
                        Next
                        w = "#-631# " & nug & " " & ncol & " " & IIf(ncol = 1, "#-388#", "#-389#")
                        ' The type name is added to the caption only when all members of the group
                        ' share a single joint type (x = 1).
                        If x = 1 Then w = w & " " & JType2Name(bou)
                        nu = PTQ_TestSimul(device, w, rtf)
                        If nu Then Exit For
                    End If
                Next nug
        End Select
        ' A result of 2 or more leaves the masks as the last step set them. Otherwise, including
        ' the case where no sequence matched and nu is still 0, the saved masks are restored.
        If nu < 2 Then
            For att = 1 To NbPtqAtt
                PtqAtt(att).msk = grp(att)
            Next att
        End If
        w = ""
        redess()
        ' The simulation flags and the diameter label are reset so that the next sequence starts
        ' clean.
        Simul_ON = False
        Simul_Stop = False
        UTI2_LabelATT_dia = 0
        SetCurrentCursor(Cursors.Default)
    End Sub

End Class
