Partial Module BL05_module

    ' Kind of a load combination (t_NewNuCmb.Base): 0 when none is set.
    Public Enum e_TypCombi
        NONDEFINI = 0
    End Enum

    ' Spacing of the note: rtfSTL writes this many line feeds.
    Public Enum eStl
        Normal = 1
    End Enum

    ''' <summary>
    ''' Face view of the end plate beside the elevation, centred on p and laid across the member
    ''' as the top view is: the plate Plat_B by Plat_H, the member section on it, and the holes of
    ''' the bolts, bou_nb rows at bou_x on the two lines at +/- Bou_dy/2.
    ''' </summary>
    Private Sub BL5_Vue_platine(ByRef p As point2D)
        Dim c As t_contour
        Dim ang_radian As Single, ca As Single, sa As Single
        Dim ib As Short, k As Short, xl As Single, yl As Single

        ang_radian = D2R(don5.prim_angle + 90)
        ca = System.Math.Cos(ang_radian) : sa = System.Math.Sin(ang_radian)

        Call GRAPH.Gtrait(BL_GRAPH.PlaTrait)
        If BR_out Then Call GRAPH.GColRuin()
        c = formR2Contour(don5.Plat_B, don5.Plat_H, 0, 0)
        Call gsec2(c, p, ang_radian)

        Call GRAPH.Gtrait(BL_GRAPH.BarTrait)
        c = formR2Contour(don5.prim_section.pro.b, don5.prim_section.pro.h, 0, 0)
        Call gsec2(c, p, ang_radian)

        Call GRAPH.PEN_set(COMMUN.penBOU, False)
        For ib = 1 To don5.bou_nb
            For k = -1 To 1 Step 2
                xl = k * don5.Bou_dy / 2 : yl = don5.bou_x(ib)
                GRAPH.Gcercle(p.x + xl * ca - yl * sa, p.y + xl * sa + yl * ca, don5.Bou_dtr / 2)
            Next k
        Next ib
    End Sub

End Module
