Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports IxveLin.COMMUN
Imports IxveLin.GENERAL_ML
Imports IxveLin.MEXCEL

Imports IxveLin.BL_IMPRIM
Imports IxveLin.BL_DIV
Imports IxveLin.BL_INICOND
Imports IxveLin.BL_UTI

Imports IxveLin.GRAPH
Imports IxveLin.CMN_PTQ_ATT
Imports IxveLin.RTF_module
Imports RTFENGINECOMLib   'grdrtfengineX library
Imports IxveLin.CALCOUL
Imports IxveLin.FORMS_DRAW

Partial Friend Class BL_UTI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the mask so that only the requested joint or group is drawn. A positive nuatt is a
    ''' joint number, a negative one is minus a group number, and zero leaves every joint masked
    ''' with i1 = 0 and titre unchanged.
    ''' </summary>
    Public Sub SEQ_ini_nuJ(ByRef nuatt As Short, ByRef titre As String, ByRef i1 As Short)

        'dans le cas où avec nuatt >0 on trace un JFT spécifique
        'resultat du nu_de la premiere jft ou du groupe


        Dim s As String, nbgrp As Short, j As Short, nbmsk As Short

        s = "" : nbmsk = 0 : i1 = 0

        'on masque tout
        MskAllPTQATT()

        ' Everything is masked first, so any joint not chosen below stays hidden.
        Select Case nuatt
            Case Is > 0
                PtqAtt(nuatt).msk = False
                titre = "#-388# " & CStr(nuatt)    ' 'jft #.......'
                i1 = nuatt
            Case Is < 0
                'cas avec un numéro de groupe
                nbgrp = -nuatt
                For j = 1 To NbPtqAtt
                    With PtqAtt(j)
                        If .nugrp = nbgrp Then
                            ' i1 keeps the lowest joint number in the group, because j runs
                            ' upward.
                            If i1 = 0 Then i1 = j
                            .msk = False : nbmsk = nbmsk + 1 : s = s & " " & CStr(j)
                        End If
                    End With
                Next j
                titre = "#-631# " & CStr(nbgrp) & " (" & CStr(nbmsk) & " #-389# :" & s & ")"
        End Select


    End Sub

    Public Sub MskAllPTQATT()

        Dim i As Short

        For i = 1 To NbPtqAtt
            PtqAtt(i).msk = True
        Next i
    End Sub


    ''' <summary>
    ''' Appends to nuJ and does not reset nbJ. The caller must clear nbJ and grpatt and size nuJ
    ''' for every joint. A sequence name not listed below adds nothing.
    ''' </summary>
    Public Sub NomSeqTrac_Stack(ByRef nbJ As Short, ByRef nuJ() As Short, ByRef grpatt() As Boolean, Optional ByVal NomSeqTrac As String = "ALL")

        'selon le nom de la séquence de tracé d'ATT (nomseqtrac)
        'alimente la séquence des attaches à tracer
        'On laisse ATT. pour compatibilité avec ancienne syntaxe wstr
        wStrLeft(NomSeqTrac, "ATT.")


        'depuis nbj -> on a nuj avec le nu des att selon le type de modelisation
        Select Case NomSeqTrac
            Case "ALL"
                For i As Short = 1 To NbPtqAtt
                    'on recupère tt att tracage ,groupe ou uniq
                    Call Stack(i, nbJ, nuJ, grpatt)
                Next i
            ' Joints are added one by one here without Stack, so grouped joints are not merged
            ' into one group entry.
            Case "AFF"    'on prends seulement les affichés
                For i As Short = 1 To NbPtqAtt
                    If Not CMN_PTQ_ATT.PtqAtt(i).msk Then

                        nbJ = nbJ + 1
                        nuJ(nbJ) = i

                    End If
                Next i
            Case "CAL"    'on prends avec ceux de la vue attache avec BLK_res=TRUE
                For i As Short = 1 To NbPtqAtt
                    If CMN_PTQ_ATT.PtqAtt(i).BLK_res Then
                        'on recupère tt att tracage ,groupe ou uniq
                        Call Stack(i, nbJ, nuJ, grpatt)
                    End If
                Next i

            ' This test is the exact negation of the one in CAL_NO.OK, so each joint falls in
            ' exactly one of the two lists.
            Case "CAL_OK"


                For i As Short = 1 To NbPtqAtt
                    With CMN_PTQ_ATT.PtqAtt(i)
                        If (Not .err And .AttOK And .txtrv <= 1) Then
                            'on recupère tt att tracage ,groupe ou uniq
                            Call Stack(i, nbJ, nuJ, grpatt)
                        End If
                    End With
                Next i


                'comment pas CAL avec erreur
            Case "CAL_NO.OK"

                For i As Short = 1 To NbPtqAtt
                    With CMN_PTQ_ATT.PtqAtt(i)
                        If (.err Or Not .AttOK Or .txtrv > 1) Then
                            'on recupère tt att tracage ,groupe ou uniq
                            Call Stack(i, nbJ, nuJ, grpatt)
                        End If
                    End With
                Next i
        End Select

    End Sub

    ''' <summary>
    ''' Adds joint i as a positive number, or its group as minus the group number.
    ''' </summary>
    Private Sub Stack(ByVal i As Short, ByRef nbJ As Short, ByRef nuJ() As Short, ByRef GrpAtt() As Boolean)

        'on pourra rajouter ici des fonctions de controle tracé unique ou non

        Dim ga As Short, j As Short, nbatt As Short

        ga = PtqAtt(i).nugrp

        'pour reconnaitre grp1 la det mais seulement si nbatt>1
        If 0 < ga And ga <= 900 Then
            nbatt = 0
            For j = 1 To NbPtqAtt
                If PtqAtt(j).nugrp = ga Then nbatt = nbatt + 1
            Next j
            If nbatt < 2 Then ga = 0
        End If


        If 0 < ga And ga <= 900 Then
            ' GrpAtt(ga) makes sure each group is added only once, at its first member.
            If Not GrpAtt(ga) Then
                nbJ = nbJ + 1 : nuJ(nbJ) = -ga
                GrpAtt(ga) = True
            End If
        Else
            nbJ = nbJ + 1 : nuJ(nbJ) = i
        End If

    End Sub

    ''' <summary>
    ''' Returns 0 to go on and 1 when stopped. In pause mode it returns 2 when cancel_continue
    ''' is 2.
    ''' </summary>
    Public Function PTQ_TestSimul(ByRef device As e_SeqDraw_device, ByRef titre As String, ByRef rtf As GrRtfDocumentEngine) As Short

        _StatusBar_Panel1.Text = titre
        MainMESSAGE(titre)

        Dim tp1 As Single, nomseq$ = ""

        ' DoEvents lets a pending stop click set Simul_Stop before it is tested.
        System.Windows.Forms.Application.DoEvents()
        If Simul_Stop Then
            PTQ_TestSimul = 1 : Exit Function
        End If

        Select Case device
            Case e_SeqDraw_device.ScreenWithTempo
                Call redess()
                tp1 = VB.DateAndTime.Timer()
                ' Setting the result to 1 here does not leave the loop, so the full delay
                ' still runs.
                Do While (VB.DateAndTime.Timer - tp1) < SimulTempo_Time
                    System.Windows.Forms.Application.DoEvents()
                    If VB.DateAndTime.Timer < tp1 - 1 Then tp1 = tp1 - 86400
                    If Simul_Stop Then
                        PTQ_TestSimul = 1
                    End If
                Loop

            Case e_SeqDraw_device.ScreenWithPause
                'force_dialog_recordname = False > nom auto par acad
                Call redess()

                ' The dialog caption is the sequence name, then a space, then the title.
                If NomSeqTrac > "" Then nomseq = NomSeqTrac + " "
                FORM_CONTINUER.Text = nomseq + MsgNum(titre)
                FORM_CONTINUER.ShowDialog()

                Select Case cancel_continue
                    Case 1
                        PTQ_TestSimul = 1 : Exit Function
                    Case 2
                        PTQ_TestSimul = 2 : Exit Function
                End Select


            Case e_SeqDraw_device.RTF, e_SeqDraw_device.PDF

                Call redess()
                If titre > "" Then
                    Call rtfPtitre(rtf, titre)
                End If

                'inversion du test landscape portrait 03/06/2011 (il serait nécessaire de le faire pour toutes les prnscr?????
                'pas d'où la modif de la routine rtf_add.prnscr
                Call RTF_addPRNSCR(rtf, Pic.BackgroundImage, SeqDraw_Orientation = e_SeqDraw_Orientation.Landscape) 'param vrai si landscape

                System.Windows.Forms.Application.DoEvents()
                If Simul_Stop Then
                    PTQ_TestSimul = 1 : Exit Function
                End If
            ' This branch does not call redess and goes straight to drawing on the printer.
            Case e_SeqDraw_device.Printer

                Call BL_Liaison_UTI.UTI2_TracerPortique(e_Periph_graph.impr)
                System.Windows.Forms.Application.DoEvents()
                If Simul_Stop Then
                    PTQ_TestSimul = 1 : Exit Function
                End If

        End Select

    End Function


End Class
