Option Strict Off
Option Explicit On

Partial Module GRAPH

    ''' <summary>
    ''' The pen tables of table(,), first index: screen and printer pens, plotter pens (HPGL),
    ''' drawing layers (DXF). cact-col.cfg fills tables 2 and 3.
    ''' </summary>
    Public Enum e_Pt_Tab As Short
        qplumes = 1
        qstylos = 2
        qplan = 3
    End Enum

    ''' <summary>
    ''' Colour codes that stand for a line style's colour rather than for a colour: the ruin
    ''' (TraitRuin) and over-dimension (TraitSurDim) lines. They lie above every OLE colour.
    ''' </summary>
    Public Enum TCOLOR As Integer
        ECOL_QUOT = &H1000000
        ECOL_SUR = &H1000001
    End Enum

    ''' <summary>
    ''' The outline of a profile, by its section form. Detail adds the inner lines (roots, inner
    ''' wall); Jdx is the T's web offset. A form with no outline drawing gives an empty contour.
    ''' </summary>
    Public Function contour(ByRef pro As METAL.Tprof, Optional ByVal detail As Boolean = False, Optional ByVal Jdx As Single = 0) As t_contour
        Select Case pro.typ
            Case METAL.e_SectionForm.I, METAL.e_SectionForm.H : Return ContourI(pro, detail)
            Case METAL.e_SectionForm.O : Return ContourO(pro, detail)
            Case METAL.e_SectionForm.R, METAL.e_SectionForm.R_d : Return ContourR(pro)
            Case METAL.e_SectionForm.U, METAL.e_SectionForm.C, METAL.e_SectionForm.UT : Return ContourU(pro, detail)
            Case METAL.e_SectionForm.L, METAL.e_SectionForm.L_simple : Return ContourL(pro, detail)
            Case METAL.e_SectionForm.K : Return ContourK(pro, detail)
            Case METAL.e_SectionForm.T : Return ContourT(pro, Jdx)
            Case Else : Return New t_contour(0)
        End Select
    End Function

    ''' <summary>
    ''' Creates the program-wide tables, objects, arrays and structures that a plain declaration
    ''' leaves as Nothing, before anything reads them. Both programs call it first in
    ''' Main_Load.
    ''' </summary>
    Public Sub initGlobalVariables()
        Dim i, j As Short
        ' The table of open file numbers, which FileOpen and FreeFile read from the first call.
        hashOpenedFiles = New Hashtable
        ' The printer wrapper that IniPrinter points at the chosen printer.
        Printer = New ObvaLin
        ' The tooltips that CopieImg gives the toolbar images.
        initializeStandardIconsTooltips()
        ' Qdessin holds the drawing state, indices up to 93 are used.
        ReDim Qdessin(100)
        ReDim table(e_Pt_Tab.qplan, MAXTABG)
        For i = 0 To UBound(gam)
            gam(i) = New tGAM(0)
        Next
        For i = 0 To UBound(TPL_text, 1)
            For j = 0 To UBound(TPL_text, 2)
                TPL_text(i, j) = New t_TPL_text(0)
            Next
        Next
        section_tmp = New t_section(0)
        DétailContour = New t_DétailContour(0)
    End Sub

End Module
