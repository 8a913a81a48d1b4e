' Code-behind for a utilities form: menu, popup and image clicks mostly become command strings
' handed to xcmd, some built from the selected object's joint type or a menu item's Tag. The load
' routines copy indexed values from xad and xai into a plate record, and the record section is
' chosen by a keyword. UTI_SendAnEmail builds a one-based attachment array and passes it to
' SendAnEmail.
Option Strict Off
Option Explicit On

Imports System.Diagnostics.FileVersionInfo
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports IxveLin.CONSTANT
Imports IxveLin.COMMUN

Partial Friend Class BL_UTI2
    Inherits System.Windows.Forms.Form
    '                         ----------------------------------------------------------------------
    '                          MODULE DE FEUILLE DE BLOC - UTILITAIRES2 (INFER EVENT @ Small screen)
    '                         ----------------------------------------------------------------------


    Private Enum TypObjetUTI
        NUL
        NOE
        BAR
        ATP
    End Enum


    '       GESTION DES DIAMETRES DES CERCLES DE BAGUES ET BOUCHONS  (correspond au menus IMPRESSION)
    '----------------------------------------------------------------------------------------------------------------------
    Private Enum e_mode_DiaBou
        aucun = -1
        auto = 0
    End Enum

    ' conserve le type d'attache et l'objet sélectionnés lors du lancement de la commande

#Region "Chargement des modules"
    '                                          LOADING MODULES
    '                                   ------------------------------
    Public Sub BLUTI_Load07_Platine(ByRef w As String, ByRef pla As BL07_Module_EncPouPou.t07_Platine)
        ' The keyword picks which plate fields to fill. Each case reads from index 1 upward, and
        ' index 0 is never read. A keyword that matches no case and has neither prefix leaves pla
        ' unchanged.
        Select Case w
            Case "DIV"
                'xad (0) =  identificateur peut etre supprimé
                pla.lng = xad(1)
                pla.numat = xad(2)
                pla.numat_ini = xad(3)
                pla.iPA0 = xad(4)
                pla.iPA1 = xad(5)
            Case "DIM"
                'xad (0) =  identificateur peut etre supprimé
                pla.e_ini = xad(1)
                pla.b_ini = xad(2)
                pla.e = xad(3)
                pla.b = xad(4)
            Case "WLD"
                pla.WLDf_a = xad(1)
                pla.WLDw_a = xad(2)
                ' WLD_numat comes from xai, while the other WLD fields come from xad.
                pla.WLD_numat = xai(3)
            Case Else
                ' The prefixes are tested in order, so a key starting with P0 never reaches the P1
                ' test. Each point record is sent with its own offset field.
                If wStrLeft(w, "P0") Then
                    BLUTI_Load07_PA(pla.p0, pla.P0_dx)
                ElseIf wStrLeft(w, "P1") Then
                    BLUTI_Load07_PA(pla.p1, pla.P1_dx)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Fills one point record from indices 1 to 5. The offset at index 4 is returned through dX
    ''' because the caller stores it outside the record, in P0_dx or P1_dx.
    ''' </summary>
    Public Sub BLUTI_Load07_PA(ByRef p As BL07_Module_EncPouPou.t07_PA, ByRef dX As Single)
        'xad (0) =  identificateur peut etre supprimé
        p.typ = xad(1)
        p.PosH = xad(2)
        p.num = xad(3)
        dX = xad(4)
        ' PosV is read from xai, unlike the other fields, which come from xad.
        p.PosV = xai(5)
    End Sub
#End Region

#Region "INTERROGATION"
    Private Sub imgREPEAT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgREPEAT.Click
        xcmd(repeatCMDuti)
    End Sub

#End Region

    Private Sub mnuSendTo_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuSendTo.Click
        xcmd("SENDTO")
    End Sub

    Private Sub UTI_SendAnEmail()
        Dim att(), subject, dest As String
        Dim i As Short

        subject = ""
        dest = ""
        i = 0


        ' att holds indices 0 to 10. Each i += 1 runs before its store, so the first file lands at
        ' index 1 and index 0 stays unused. After the three fixed entries, i is 3.
        ReDim att(10)

        i += 1 : att(i) = ficlia
        ' ensuite les autres...
        i += 1 : att(i) = StrDelRight(ficlia, 3) & "MLF"
        i += 1 : att(i) = StrDelRight(ficlia, 3) & "MLG"

        ' The count and the array go to Add_CommonAttachedFiles, which receives them after the
        ' three fixed files.
        Add_CommonAttachedFiles(i, att)

        ' Sending happens only with a positive count. Subject and destination are still empty
        ' strings at this point.
        If i > 0 Then
            SendAnEmail(subject, dest, "", "support@vendor.example", i, att, True)
        End If
    End Sub

    Private Enum e_S1mode
        ''' <summary>
        ''' Codes are grouped by tens: 30x isolate, 31x hide, 32x empty, 33x copy. snormal (0) is no
        ''' pending mode, the state S1_Annuler returns to.
        ''' </summary>
        snormal = 0
        S1_ATT_IsolerGRP = 301
        S1_ATT_IsolerTYP = 302
        S1_ATT_IsolerDIA = 303
        S1_ATT_IsolerCLS = 304
        S1_ATT_Masquer = 310
        S1_ATT_MasquerGRP = 311
        S1_ATT_MasquerTYP = 312
        S1_ATT_MasquerDIA = 313
        S1_ATT_MasquerCLS = 314
        S1_ATT_Vider = 320
        S1_ATT_Vider_GRP = 321
        S1_ATT_Vider_TYP = 322
        S1_ATT_Copier = 330
        S1_ATT_Copier_GRP = 331
        S1_ATT_Copier_TYP = 332
    End Enum

    Private Sub mnuDisplayOptions1_ActiveJoint_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuDisplayOptions1_ActiveJoint.Click
        ' With no active joint type the user gets a message box and no command runs. Otherwise the
        ' TYP00 variant is sent.
        If S1_ActiveJointType = e_JType.Aucun Then
            MsgBox("Aucune attache activée")
        Else
            xcmd("OPT.AFF1_TYP00")
        End If
    End Sub

    Private Sub mnuDisplayOptions1_AllJoints_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuDisplayOptions1_AllJoints.Click
        ' The TYP99 suffix is used for all joints, while TYP00 is used for the active one.
        xcmd("OPT.AFF1_TYP99")
    End Sub

    Private Sub mnuDisplayOptions2_ActiveJoint_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuDisplayOptions2_ActiveJoint.Click
        If S1_ActiveJointType = e_JType.Aucun Then
            MsgBox("Aucune attache activée")
        Else
            xcmd("OPT.AFF2_TYP00")
        End If
    End Sub

    Private Sub POP_OptAff1_Click(eventSender As Object, eventArgs As EventArgs) Handles POP_OptAff1.Click
        ' The suffix is the selected object's JType converted with CInt, without padding. For
        ' example, a JType of 3 gives "OPT.AFF1_TYP3", not TYP03.
        xcmd("OPT.AFF1_TYP" & CInt(CMN_PTQ_ATT.PtqAtt(S1_OBJnum).JType))
    End Sub

    Private Sub POP_OptAff2_Click(eventSender As Object, eventArgs As EventArgs) Handles POP_OptAff2.Click
        xcmd("OPT.AFF2_TYP" & CInt(CMN_PTQ_ATT.PtqAtt(S1_OBJnum).JType))
    End Sub

    Private Sub _mnuAffOpt1_0_Click(eventSender As Object, eventArgs As EventArgs) Handles _mnuAffOpt1_0.Click
        ' The command comes from the clicked item's Tag. The late-bound eventSender.Tag compiles
        ' because Option Strict is Off.
        tag2cmd(eventSender.Tag)
    End Sub

    Private Sub _mnuAffOpt2_0_Click(eventSender As Object, eventArgs As EventArgs) Handles _mnuAffOpt2_0.Click
        tag2cmd(eventSender.Tag)
    End Sub

    Private Sub mnuDrawing_TablePen_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuDrawing_TablePen.Click
        xcmd("TAB_PEN")
    End Sub

    Private Sub mnuDrawing_TableFon_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuDrawing_TableFon.Click
        xcmd("TAB_FNT")
    End Sub

    Private Sub mnuDrawingCopy_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuDrawingCopy.Click
        xcmd("PTQ.COPY")
    End Sub

    Private Sub mnuDrawingPrint_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuDrawingPrint.Click
        xcmd("TRACER")
    End Sub

#Region "Weird processing to handle the PicturesBox clicks"
    Private Sub Pic_ClickForward(eventSender As System.Object, eventArgs As System.EventArgs) Handles Pic.Click
        ' Pic.Click is forwarded to pic_Click. CType throws InvalidCastException if the event
        ' arguments are not MouseEventArgs.
        pic_Click(eventSender, CType(eventArgs, System.Windows.Forms.MouseEventArgs))
    End Sub
#End Region
End Class
