' Declares the shared drawing types for joint graphics, then handles graphic-option files,
' template settings, error lists, axis arrows and pen choice. The load and save routines build a
' per-joint-type file extension, ask for a file through COMMUN's dialogs, and hand the chosen name
' to the loader or saver of that joint type's module. The template routines copy BL_Tpl and
' BL_TPL_FileName into the template module. The axis and pen routines only set GRAPH state and
' draw through its calls.
Imports IxveLin.constant
Imports System.Drawing
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic

Partial Module BL_GRAPH

#Region "attribut"
#End Region

#Region "Type"
    ''' <summary>
    ''' What frames a joint drawing (Aff_Tpl, BL_Tpl): nothing but the title, the program's
    ''' title block (MLcartouche), or a template file drawn by TPL_draw.
    ''' </summary>
    Public Enum e_tpl_type As Short
        Auc = 0
        ML_Norm = 1
        BA_Norm = 2
    End Enum

    ''' <summary>
    ''' Plate contour with up to eleven corners, since VBFixedArray(10) gives bounds 0 to 10 for X
    ''' and Y.
    ''' </summary>
    Public Structure TPlatContour
        Dim n As Short
        Dim e As Single
        Dim j As Short
        Dim plan As Short
        Dim xg, yg, zg As Single
        <VBFixedArray(10)> Dim X() As Single
        <VBFixedArray(10)> Dim Y() As Single

        ''' <summary>
        ''' VB structures cannot declare a parameterless constructor, so the unused dummy argument
        ''' exists only to allocate both arrays; a default-initialised value has X and Y set to
        ''' Nothing.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim X(10)
            ReDim Y(10)
        End Sub
        ''' <summary>
        ''' Copies element by element because plain structure assignment would make both values
        ''' share the same X and Y arrays; val's arrays must be allocated or UBound fails.
        ''' </summary>
        Public Sub setFrom(ByVal val As TPlatContour)
            n = val.n : e = val.e : j = val.j : plan = val.plan : xg = val.xg : yg = val.yg : zg = val.zg
            Dim i As Integer
            ' Resizes to the source bounds, so a source whose arrays were redimensioned to another
            ' size is still copied whole.
            ReDim X(UBound(val.X))
            ReDim Y(UBound(val.Y))
            For i = 0 To UBound(val.X) : X(i) = val.X(i) : Next
            For i = 0 To UBound(val.Y) : Y(i) = val.Y(i) : Next
        End Sub
    End Structure

    Public Structure t_OptAffGOUSSET
        Dim txtGOU_COIN As String
        Dim txtGOU_BORD As String
        Dim txtGOU_BOU As String

        Dim B_axe As Boolean
        Dim B_trou As Boolean

        Dim cotBouX As Short
        Dim cotBouY As Short

        Dim cotGouX_Maxi As Short
        Dim cotGouY_Maxi As Short

        Dim cotGouX_Points As Short
        Dim cotGouY_Points As Short

        Dim cotGouY_Av As Short
        Dim cotGouY_Ar As Short

        Dim cotTxtTjHoriz As Boolean

    End Structure


    Public Structure t_BOUgou
        ''' <summary>
        ''' Byte fields, so nuelt and IndeX range from 0 to 255.
        ''' </summary>
        Dim nuelt As Byte
        Dim IndeX As Byte
        Dim dia As Single
        Dim dtr As Single
        Dim xg As Single
        Dim yg As Single
        Dim ang As Single
        Dim pos As e_PosSurPoly2d
        Dim txtrv As Single
    End Structure
#End Region


    ''' <summary>
    ''' Lets the user pick a graphic-option file for the joint type, passes it to that type's
    ''' loader, then redraws.
    ''' </summary>
    Public Sub ATT_OPTGRA_Load(ByRef attTYP As e_JType)

        Dim Extension As String
        Dim ATTFileName As String
        Dim Filter As String


        ' The type number is padded to two digits, e.g. a type value of 4 gives the extension
        ' "BLG04" and the filter pattern "*.BLG04".
        Extension = "BLG" & VB6.Format(attTYP, "00")
        Filter = "#-501#|*." & Extension

        ATTFileName = COMMUN.Main_ShowOpen(Filter, Extension, CStr(87), "", COMMUN.dSTANDARD, "", False, False)

        ' When the dialog returns no name, nothing is loaded and no redraw happens.
        If ATTFileName > "" Then
            Select Case attTYP
                Case e_JType.Base_Isection : BL02_module_PIEDS.BL02_OPTGRA_Load(ATTFileName)
                Case e_JType.Clip_AngleSimple : BL03_module_ArtPou_corn.BL03_OPTGRA_Load(ATTFileName)
                Case e_JType.AngleGusset : BL04_module_AttCORN_Gousset.BL04_OPTGRA_Load(ATTFileName)
                Case e_JType.Splice1 : BL06_module_Eclissage.BL06_OPTGRA_Load(ATTFileName)
                Case e_JType.Enc_PouPou : BL07_Module_EncPouPou.BL07_OPTGRA_Load(ATTFileName)
                Case e_JType.Enc_PouPot : BL08_Module_EncPotPou.BL08_OPTGRA_Load(ATTFileName)
                Case e_JType.TubeBride : BL09_Module_AttTUBE_Brides.BL09_OPTGRA_Load(ATTFileName)
                Case e_JType.TubeGusset : BL10_Module_AttTUBE_Gousset.BL10_OPTGRA_Load(ATTFileName)
                Case e_JType.TubeSoudure : BL11_Module_AttTUBE_Soudés.BL11_OPTGRA_Load(ATTFileName)
                Case e_JType.Base_RectTube : BL12_PiedRect.BL12_OPTGRA_Load(ATTFileName)
                Case e_JType.Pied_TubeCirc_PLA : BL13_PiedCirc_PLA.BL13_OPTGRA_Load(ATTFileName)
                Case e_JType.Pied_TubeCirc_BRD : BL14_PiedCirc_BRD.BL14_OPTGRA_Load(ATTFileName)
                ' Joint types without their own case go to the generic OPTGRA_Load with 999.
                Case Else : OPTGRA_Load(ATTFileName, 999)
            End Select
            ' Redraws only after a loader has run, so the view shows the options just read.
            redess()
        End If

    End Sub

    ''' <summary>
    ''' Builds the same extension and filter as ATT_OPTGRA_Load, so a file saved here shows up in
    ''' that type's open dialog.
    ''' </summary>
    Public Sub ATT_OPTGRA_Save(ByRef attTYP As e_JType)

        Dim Extension As String
        Dim ATTFileName As String
        Dim Filter As String


        Extension = "BLG" & VB6.Format(attTYP, "00")
        Filter = "#-501#|*." & Extension

        ATTFileName = COMMUN.Main_ShowSave("", Filter, Extension, CStr(88), COMMUN.dSTANDARD)

        If ATTFileName > "" Then
            ' With no Case Else, joint types not listed here write no file.
            Select Case attTYP
                Case e_JType.Base_Isection : BL02_module_PIEDS.BL02_OPTGRA_save(ATTFileName)
                Case e_JType.Clip_AngleSimple : BL03_module_ArtPou_corn.BL03_OPTGRA_save(ATTFileName)
                Case e_JType.AngleGusset : BL04_module_AttCORN_Gousset.BL04_OPTGRA_save(ATTFileName)
                Case e_JType.Tube : BL05_module.BL05_OPTGRA_save(ATTFileName)
                Case e_JType.Splice1 : BL06_module_Eclissage.BL06_OPTGRA_save(ATTFileName)
                Case e_JType.Enc_PouPou : BL07_Module_EncPouPou.BL07_OPTGRA_save(ATTFileName)
                Case e_JType.Enc_PouPot : BL08_Module_EncPotPou.BL08_OPTGRA_save(ATTFileName)
                Case e_JType.TubeBride : BL09_Module_AttTUBE_Brides.BL09_OPTGRA_save(ATTFileName)
                Case e_JType.TubeGusset : BL10_Module_AttTUBE_Gousset.BL10_OPTGRA_save(ATTFileName)
                Case e_JType.TubeSoudure : BL11_Module_AttTUBE_Soudés.BL11_OPTGRA_save(ATTFileName)
                Case e_JType.Base_RectTube : BL12_PiedRect.BL12_OPTGRA_save(ATTFileName)
                Case e_JType.Pied_TubeCirc_PLA : BL13_PiedCirc_PLA.BL13_OPTGRA_save(ATTFileName)
                Case e_JType.Pied_TubeCirc_BRD : BL14_PiedCirc_BRD.BL14_OPTGRA_save(ATTFileName)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Writes the joint type's configuration first, then the template's standard configuration.
    ''' </summary>
    Public Sub OptAffAtt_Recup(ByRef f As Object, ByRef typ As e_JType)

        OptAffAtt_Wcfg(typ)
        template.TPL_STD_SaveCfg("")

    End Sub

    Public Sub OptAffAtt_Affi(ByRef f As Object, ByRef typ As e_JType)
        Dim i As Short

        ' Handles both template slots, 0 and 1, copying each slot's type and file name and
        ' refreshing the tooltip of f.imgTPL, which is late-bound through Object.
        For i = 0 To 1
            template.Aff_Tpl(i) = BL_Tpl(typ, i)
            template.TPL_FileName(i) = BL_TPL_FileName(typ, i)
            template.imgTPL_ToolTipText(f.imgTPL)
        Next

    End Sub

    Public Sub BL_Graph_LstErr(ByRef nberr As Short, ByRef lsterr() As String, ByRef max As Short)
        Dim i As Short
        Dim lstMax As Short
        Dim lstR() As String
        ' The entry count comes from mini(nberr, max); a count of zero or less draws nothing.
        lstMax = mini(nberr, max)
        If lstMax <= 0 Then Exit Sub

        ReDim lstR(lstMax)
        ' Entries are read from index 1, so lsterr must hold items 1 to the count and slot 0 of
        ' lstR stays unused.
        For i = 1 To lstMax
            lstR(i) = RTF_module.RTF_replaceSYM(lsterr(i))
        Next
        g_bloc_textes(lstMax, lstR, 1, False)

    End Sub

#Region "Fleche X,Y,Z"

    ''' <summary>
    ''' Draws three segments from the world origin: X length 0.15, Y length 0.1 and Z length 0.05,
    ''' each times SCUsize (SCUsize 2 gives 0.3, 0.2 and 0.1), each ending in its letter.
    ''' </summary>
    Public Sub ATT_AffRepereXYZ(Optional ByRef SCUsize As Single = 1.0)
        Dim p_Orig As point2D

        'orienter la flèche unitaire: positive et selon x.
        gldir(0)
        'Valider l'origine de la flèche des axes
        glorg(e_lorg.mil_milieu)
        CMN_PTQ_ATT.GCsizeTXT(0)
        'Spécifier l'origine de la flèche des axes (absolu mondial)
        p_Orig = G3D_XYZ_Point2D(0, 0, 0)
        'Tracer l'origine au crayon WorkPlane:
        If PEN_tab(penWORKPLANE).Width <= 0 Then PEN_tab(penWORKPLANE).Width = 1
        ' Forcing a positive width first keeps the doubled label width above zero.
        PEN_set(penWORKPLANE, False, False)
        GmoveP(p_Orig)

        'Tracer les extremites de la fleche:
        'FLECHE X
        GdrawP(G3D_XYZ_Point2D(0.15 * SCUsize, 0, 0))
        'Appliquer les propriétés courantes du stylo
        GRAPH.Gcolor(ColorTranslator.ToOle(Color.Black))
        ' The label is drawn in black at twice the pen width, e.g. width 1 gives 2, after the
        ' segment has used the plain pen.
        GDrawWidth(PEN_tab(penWORKPLANE).Width * 2)
        'Inscrire la  description: "X"
        glabel("X")

        'FLECHE Y
        PEN_set(penWORKPLANE, False, False)
        ' PEN_set runs again because the previous label left the colour black and the width
        ' doubled.
        GmoveP(p_Orig)
        GdrawP(G3D_XYZ_Point2D(0, 0.1 * SCUsize, 0))

        'Appliquer les propriétés courantes du stylo
        GRAPH.Gcolor(ColorTranslator.ToOle(Color.Black))
        GDrawWidth(PEN_tab(penWORKPLANE).Width * 2)
        'Inscrire la  description: "Y"
        glabel("Y")

        'FLECHE Z
        PEN_set(penWORKPLANE, False, False)
        GmoveP(p_Orig)
        GdrawP(G3D_XYZ_Point2D(0, 0, 0.05 * SCUsize))

        'Appliquer les propriétés courantes du stylo
        GDrawWidth(PEN_tab(penWORKPLANE).Width * 2)
        GRAPH.Gcolor(ColorTranslator.ToOle(Color.Black))
        'Inscrire la  description: "Z"
        glabel("Z")


    End Sub

#End Region
#Region "Pen their content"
    Public Sub GPenBARtx(ByVal tx As Single)
        Dim p As GRAPH.t_trait
        p = PenBARtx(tx)
        Gtrait(p)
    End Sub

    ''' <summary>
    ''' Values above 1 return GRAPH.TraitRuin, and anything up to and including 1 returns BarTrait,
    ''' so 1.05 gives TraitRuin and 1.0 gives BarTrait.
    ''' </summary>
    Public Function PenBARtx(ByVal tx As Single) As GRAPH.t_trait
        If tx > 1 Then Return GRAPH.TraitRuin
        Return BarTrait
    End Function

    Public Sub GPenPLAtx(ByVal tx As Single)
        Dim p As GRAPH.t_trait
        p = PenPLAtx(tx)
        Gtrait(p)
    End Sub

    ''' <summary>
    ''' Same threshold as PenBARtx, but the normal case returns PlaTrait.
    ''' </summary>
    Public Function PenPLAtx(ByVal tx As Single) As GRAPH.t_trait
        If tx > 1 Then Return GRAPH.TraitRuin
        Return PlaTrait
    End Function

#End Region
End Module
