Option Strict Off
Option Explicit On

''' <summary>
''' Display options of the welded tube joints (type 11), opened by OptAff_Show: the common
''' options of OptAffAtt(11) the drawing reads (notes, dimensions) and whether the notes give
''' the norm's articles (A11_AffNotas_ArtNorme), kept in the ML_ATT11 settings that
''' BL11_Load_Cfg reads back.
''' </summary>
Partial Friend Class BL11_OptAff
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index of this joint type in OptAffAtt; the form's own reads and writes go through this
    ''' entry, while OptAffAtt_Affi and OptAffAtt_Recup receive e_JType.TubeSoudure directly.
    ''' </summary>
    Const attTYP As Short = e_JType.TubeSoudure
    ''' <summary>
    ''' Settings section for the form layout (SetupFormRead, SetupFormSave) and for the AutoAff and
    ''' NOTA.ART_NORME values written by wcfgInt.
    ''' </summary>
    Const nprg As String = "ML_ATT11"
    ''' <summary>
    ''' While True, Option_Changed returns before reaching ValideAuto.
    ''' </summary>
    Private IsInitializing As Boolean

    ''' <summary>
    ''' Builds the icon bar, shows the options, then restores the saved layout; chkAutoValide_Click
    ''' comes last so the icons match the AutoAff mode and, in automatic mode with iniLoadForm
    ''' False, the options are applied once.
    ''' </summary>
    Private Sub BL11_OptAff_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With ICO
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0.0!)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
            barOutilsAjout_AutoVerif(Me)
            barOutilsAjout(imgSAVE, .imgSAUVE, True, "")
            barOutilsAjout(imgLOAD, .imgOUVRIR, False, "")
            barOutilsAjout(imgTPL, .imgTPL, True, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With
        Affi()
        SetupFormRead(Me, nprg)
        chkAutoValide_Click()
    End Sub

    Sub Affi()
        ' The previous iniLoadForm is put back rather than cleared, so a caller that already set
        ' it keeps it; while it is True, checkbox events that reach ValideAuto apply nothing.
        Dim OldIni As Boolean = iniLoadForm
        iniLoadForm = True
        OptAffAtt_Affi(Me, e_JType.TubeSoudure)
        With OptAffAtt(attTYP)
            iniCHK(chk_Notas, .notas)
            iniCHK(chk_AffCota, .AffCota)
        End With
        ' A11_AffNotas_ArtNorme holds 1 or 0, as valide stores it.
        iniCHK(chk_Notas_ArtNorme, A11_AffNotas_ArtNorme)
        iniLoadForm = OldIni
    End Sub

    ''' <summary>
    ''' Takes the options, keeps them in the settings and redraws.
    ''' </summary>
    Public Sub valide()
        ' The checkboxes go into OptAffAtt first, the notes setting is saved, OptAffAtt_Recup
        ' reads the common controls, and only then does redess redraw with all of them.
        With OptAffAtt(attTYP)
            .notas = (chk_Notas.CheckState = CheckState.Checked)
            .AffCota = (chk_AffCota.CheckState = CheckState.Checked)
        End With
        ' Checked gives 1; Unchecked and Indeterminate give 0. IIf returns an Object, converted to
        ' the variable's type because Option Strict is Off.
        A11_AffNotas_ArtNorme = IIf(chk_Notas_ArtNorme.CheckState = CheckState.Checked, 1, 0)
        wcfgInt(nprg, "NOTA.ART_NORME", A11_AffNotas_ArtNorme)
        OptAffAtt_Recup(Me, e_JType.TubeSoudure)
        redess()
    End Sub

    Public Sub ValideAuto()
        ' Reached from each checkbox change and from chkAutoValide_Click; nothing is applied while
        ' loading or with AutoAff off, which leaves it to the validate and apply icons.
        If iniLoadForm Or Not OptAffAtt(attTYP).AutoAff Then Exit Sub
        valide()
    End Sub

    Private Sub chkAutoValide_Click()
        If OptAffAtt(attTYP).AutoAff And iniLoadForm = False Then ValideAuto()
        ' With AutoAff on, the validate, apply and ON icons are hidden and only the OFF icon
        ' shows, since each change is applied at once; with it off, the reverse.
        imgVALIDER.Visible = Not OptAffAtt(attTYP).AutoAff
        imgAPPLIQUER.Visible = Not OptAffAtt(attTYP).AutoAff
        imgAUTOCALCUL_ON.Visible = Not OptAffAtt(attTYP).AutoAff
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(attTYP).AutoAff
        ' CShort(True) is -1 in Visual Basic, so the stored value is -1 or 0.
        wcfgInt(nprg, "AutoAff", CShort(OptAffAtt(attTYP).AutoAff))
    End Sub

    Public Sub xcmd(ByRef c As String)
        Select Case c
            ' Affi reshows the loaded options with iniLoadForm raised, so this refresh applies
            ' nothing by itself.
            Case "LOAD"
                ATT_OPTGRA_Load(e_JType.TubeSoudure)
                Affi()
            Case "SAVE"
                ' Applying first makes ATT_OPTGRA_Save store what is on screen.
                valide()
                ATT_OPTGRA_Save(e_JType.TubeSoudure)
            Case "TPL.EDIT" : ATT_TPL_Edit(e_JType.TubeSoudure)
            Case "TPL.CHG" : ATT_TPL_Chg(Me, e_JType.TubeSoudure)
            Case "TPL.OPEN" : ATT_TPL_Open(Me, e_JType.TubeSoudure)
            Case "QUITTER" : Me.Close()
            Case "VALIDER"
                valide()
                Me.Close()
            Case "APPLIQUER" : valide()
        End Select
    End Sub

    Private Sub Option_Changed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
            chk_Notas.CheckStateChanged, chk_AffCota.CheckStateChanged, chk_Notas_ArtNorme.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        ' Both mode icons go through chkAutoValide_Click, which updates the icons and the AutoAff
        ' setting; switching the mode on also applies the current options at once.
        OptAffAtt(attTYP).AutoAff = False
        chkAutoValide_Click()
    End Sub

    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        OptAffAtt(attTYP).AutoAff = True
        chkAutoValide_Click()
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub

    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        xcmd("APPLIQUER")
    End Sub

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        xcmd("SAVE")
    End Sub

    Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
        xcmd("LOAD")
    End Sub

    Private Sub imgTPL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTPL.Click
        ' DerButtonMouse was stored by imgTPL_MouseDown, which runs before Click: middle button
        ' edits the template, right changes it, left opens it; any other button does nothing.
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE : xcmd("TPL.EDIT")
            Case e_MouseButton.RIGHT : xcmd("TPL.CHG")
            Case e_MouseButton.LEFT : xcmd("TPL.OPEN")
        End Select
    End Sub

    Private Sub imgTPL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTPL.MouseDown
        ' MouseButtons Left, Right and Middle are &H100000, &H200000 and &H400000, so integer
        ' division gives 1, 2 or 4; for example Right: &H200000 \ &H100000 = 2.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(e_JType.TubeSoudure, "A11_AFF")
    End Sub

    Private Sub BL11_OptAff_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The typed character's code is compared with key codes: Enter gives 13, equal to
        ' Keys.Return, and Escape gives 27, equal to Keys.Escape.
        Select Case Asc(eventArgs.KeyChar)
            Case System.Windows.Forms.Keys.Return : xcmd("VALIDER")
            Case System.Windows.Forms.Keys.Escape : xcmd("QUITTER")
        End Select
    End Sub

    Private Sub BL11_OptAff_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The layout is saved under nprg before the form is disposed, so the next SetupFormRead
        ' restores it.
        SetupFormSave(Me, nprg)
        Me.Dispose()
    End Sub
End Class
