' Projects 3D points onto a 2D drawing plane and draws lines, polylines and circles through
' GmoveP, GdrawP and GpointP. The view is held in module-level state: the angles G3D_rot_v and
' G3D_rot_h are set by G3D_InitCoefPers or the keyboard handlers, then G3D_InitCoefView turns them
' into the cached sine and cosine products that G3D_Point3DtoPoint2D reads. Changing the angles
' has no effect on projection until G3D_InitCoefView runs again. The LstP3D helpers fill and
' measure 1-based point3d arrays, using indices 1 to Np and leaving index 0 unused.
Option Strict Off
Option Explicit On

Imports ML_Tools2000.Outils
Imports ML_Tools2000.Math2d

Module g3d
#Region "TYPES"
    
    Public Enum G3D_vue
        PLAN_XY
        PLAN_ZY
        PLAN_XZ
        AXONO_X
        AXONO_Y
        AXONO_Z
    End Enum

    Public Structure point3d
        Public X As Single
        Public Y As Single
        Public Z As Single
        Public flags As Single
    End Structure

    ''' <summary>
    ''' PersDef_Rot_v evaluates to 225, the same value written as 180 + 45 in the key handlers
    ''' below, so those handlers restore this default view.
    ''' </summary>
    Public Const PersDef_Rot_v As Short = 255 - 30
    Public Const PersDef_Rot_h As Short = -30
    Public Const VueDessus_Rot_v As Short = -180
    Public Const VueDessus_Rot_h As Short = -90
    Public Const VueFacade1_Rot_v As Short = 0
    Public Const VueFacade1_Rot_h As Short = 0
    Public Const VueFacadeN_Rot_v As Short = +180
    Public Const VueFacadeN_Rot_h As Short = 0
    Public Const VuePignon1_Rot_v As Short = -90
    Public Const VuePignon1_Rot_h As Short = 0
    Public Const VuePignonN_Rot_v As Short = +90
    Public Const VuePignonN_Rot_h As Short = 0


    Public VuePers As Boolean
    Public G3D_rot_v As Single, G3D_rot_h As Single
    ''' <summary>
    ''' Filled only by G3D_InitCoefView: s1 and c1 come from the vertical angle, s2 and c2 from the
    ''' horizontal angle.
    ''' </summary>
    Public G3D_s1 As Single, G3D_c1 As Single
    Public G3D_s2 As Single, G3D_c2 As Single

    ''' <summary>
    ''' Precomputed products for the projection: s3 = c1*s2 and s4 = s1*s2.
    ''' </summary>
    Public G3D_s3 As Single, G3D_s4 As Single
#End Region

    Public Sub G3D_InitCoefPers()
        G3D_rot_v = PersDef_Rot_v
        G3D_rot_h = PersDef_Rot_h
    End Sub
    ''' <summary>
    ''' Angles pass through D2R before Sin and Cos. This must be called after any change to
    ''' G3D_rot_v or G3D_rot_h, or G3D_Point3DtoPoint2D keeps projecting with the previous view.
    ''' </summary>
    Public Sub G3D_InitCoefView()
        Dim angleV As Single, angleH As Single
        angleV = D2R(G3D_rot_v)
        angleH = D2R(G3D_rot_h)
        G3D_s1 = Math.Sin(angleV)
        G3D_c1 = Math.Cos(angleV)
        G3D_s2 = Math.Sin(angleH)
        G3D_c2 = Math.Cos(angleH)

        G3D_s3 = G3D_c1 * G3D_s2
        G3D_s4 = G3D_s1 * G3D_s2
    End Sub
    '-----------------------------

    Public Function G3D_XYZ_Point2D(ByRef X As Single, ByRef Y As Single, ByRef Z As Single) As point2D
        G3D_XYZ_Point2D = G3D_Point3DtoPoint2D(XYZ_Point3D(X, Y, Z))
    End Function

    ''' <summary>
    ''' The coordinates are copied into locals, so the caller's point stays unchanged even though it
    ''' is passed ByRef.
    ''' </summary>
    Public Function G3D_Point3DtoPoint2D(ByRef p As point3d) As point2D
        Dim px As Single, py As Single, pz As Single
        px = p.X
        py = p.Y
        pz = p.Z
        ' When rac is "JV", Y is negated and swapped with Z only if Not JV_IsFCD is nonzero;
        ' otherwise the axes are left as they are. For any other rac, only Z is negated.
        If rac = "JV" Then
            If (Not JV_IsFCD) <> 0 Then
                py = -py : swap(py, pz)
            End If
        Else
            pz = -pz
        End If
        ' With s1=0, c1=1, s2=0 and c2=1, screen x is pz and screen y is py. In the non-JV branch
        ' that gives x = -Z and y = Y.
        G3D_Point3DtoPoint2D.x = -px * G3D_s1 + pz * G3D_c1
        G3D_Point3DtoPoint2D.y = -px * G3D_s3 - pz * G3D_s4 + py * G3D_c2
    End Function

    Public Function XYZ_Point3D(Optional ByVal X As Single = 0, _
                                Optional ByVal Y As Single = 0, _
                                Optional ByVal Z As Single = 0) As point3d
        With XYZ_Point3D
            .X = X
            .Y = Y
            .Z = Z
        End With
    End Function


    Public Function P3D_AjVecteur3d(ByRef p0 As point3d, ByRef v As point3d) As point3d
        With P3D_AjVecteur3d
            .X = p0.X + v.X
            .Y = p0.Y + v.Y
            .Z = p0.Z + v.Z
        End With
    End Function


    ''' <summary>
    ''' Setting keycode to 0 marks the key as handled for the caller. Keys 1, 2 and 3 write the same
    ''' angle pairs as the VuePignon1, VueFacade1 and VueDessus constants and clear VuePers. Key 4
    ''' restores the PersDef angles and sets VuePers. Key A only calls cmdZoom.
    ''' </summary>
    Public Sub Form_Common3DKeyDown_AltMask(ByRef keycode As Short)
        Select Case keycode
            Case vbKeyA
                keycode = 0
                cmdZoom(0, False)

            Case vbKey1
                G3D_rot_v = -90
                G3D_rot_h = 0
                VuePers = False
                keycode = 0
                cmdZoom(0, False)
            Case vbKey2
                G3D_rot_v = 0
                G3D_rot_h = 0
                VuePers = False
                keycode = 0
                cmdZoom(0, False)
            Case vbKey3
                G3D_rot_v = -180
                G3D_rot_h = -90
                VuePers = False
                keycode = 0
                cmdZoom(0, False)
            Case vbKey4
                G3D_rot_v = 180 + 45
                G3D_rot_h = -30
                VuePers = True
                keycode = 0
                cmdZoom(0, False)

        End Select
    End Sub

    ''' <summary>
    ''' Ctrl+P cycles through fixed views when rac is "MB"; any other rac resets to the default
    ''' perspective. Arrow keys rotate by 15 steps. Ctrl+K and Ctrl+C go to TPL_Form_KeyDown_CtrlK.
    ''' Each handled key sets keycode to 0.
    ''' </summary>
    Public Sub Form_Common3DKeyDown_CtrlMask(ByRef keycode As Short)
        Select Case keycode
            Case vbKeyP
                If rac = "MB" Then
                    ' The cycle runs 225/-30 → -180/-90 → 0/0 or 180/0 → 180/0 → -90/0 or 90/0 →
                    ' 90/0 → 225/-30. ZoneAuto picks the first option at each fork, and any other
                    ' angle pair falls back to 225/-30. VuePers is not changed here.
                    If G3D_rot_v = 255 - 30 And G3D_rot_h = -30 Then
                        G3D_rot_v = -180 : G3D_rot_h = -90
                    ElseIf G3D_rot_v = -180 And G3D_rot_h = -90 Then
                        If ZoneAuto Then
                            G3D_rot_v = 0 : G3D_rot_h = 0
                        Else
                            G3D_rot_v = 180 : G3D_rot_h = 0
                        End If

                    ElseIf G3D_rot_v = 0 And G3D_rot_h = 0 Then
                        G3D_rot_v = 180 : G3D_rot_h = 0
                    ElseIf G3D_rot_v = 180 And G3D_rot_h = 0 Then
                        If ZoneAuto Then
                            G3D_rot_v = -90 : G3D_rot_h = 0
                        Else
                            G3D_rot_v = 90 : G3D_rot_h = 0
                        End If
                    ElseIf G3D_rot_v = -90 And G3D_rot_h = 0 Then
                        G3D_rot_v = 90 : G3D_rot_h = 0
                    ElseIf G3D_rot_v = 90 And G3D_rot_h = 0 Then
                        G3D_rot_v = 180 + 45 : G3D_rot_h = -30
                    Else
                        G3D_rot_v = 180 + 45 : G3D_rot_h = -30
                    End If
                    ' This runs after the angles are chosen, so ChoixZoneAuto sees the new view.
                    If ZoneAuto Then ChoixZoneAuto()
                Else
                    G3D_rot_v = 180 + 45 : G3D_rot_h = -30
                End If
                keycode = 0
                NoZoomAuto = False
                redess()
            Case vbKeyLeft
                ' When the view is not in perspective, the first arrow press only sets VuePers and
                ' does not rotate.
                If VuePers Then
                    G3D_rot_v = G3D_rot_v - 15
                    ' Wraps into range after the step. From -180 a left press gives -195, which
                    ' becomes 165. The starting default of 225 is above 180 and stays out of range
                    ' until a right press (240 becomes -120).
                    If G3D_rot_v < -180 Then G3D_rot_v = G3D_rot_v + 360
                Else
                    VuePers = True
                End If
                redess()
                keycode = 0
            Case vbKeyRight
                If VuePers Then
                    G3D_rot_v = G3D_rot_v + 15
                    If G3D_rot_v > +180 Then G3D_rot_v = G3D_rot_v - 360
                Else
                    VuePers = True
                End If
                redess()
                keycode = 0
            Case vbKeyUp
                If VuePers Then
                    G3D_rot_h = G3D_rot_h - 15
                    If G3D_rot_h < -180 Then G3D_rot_h = G3D_rot_h + 360
                Else
                    VuePers = True
                End If
                redess()
                keycode = 0
            Case vbKeyDown
                If VuePers Then
                    G3D_rot_h = G3D_rot_h + 15
                    If G3D_rot_h > +180 Then G3D_rot_h = G3D_rot_h - 360
                Else
                    VuePers = True
                End If
                redess()
                keycode = 0
            Case vbKeyK, vbKeyC
                TPL_Form_KeyDown_CtrlK()
                keycode = 0
        End Select
    End Sub

    Public Function Dist2pt3d(ByRef p1 As point3d, ByRef p2 As point3d) As Single
        ' Euclidean distance, built from car applied to each axis difference. P3D_Distance
        ' computes the same formula with explicit squares.
        Dist2pt3d = Math.Sqrt(car(p1.X - p2.X) + car(p1.Y - p2.Y) + car(p1.Z - p2.Z))

    End Function

    ''' <summary>
    ''' Bounds are inclusive, and p0 must be the lower corner on every axis. Exit Function returns
    ''' the default False for a point outside.
    ''' </summary>
    Public Function Is_Point_in_Zone3D(ByRef p As point3d, ByRef p0 As point3d, ByRef p1 As point3d) As Boolean
        With p
            If .X < p0.X Or .X > p1.X Or .Y < p0.Y Or .Y > p1.Y Or .Z < p0.Z Or .Z > p1.Z Then
                Exit Function
            Else
                Return True
            End If
        End With
    End Function

    ''' <summary>
    ''' The 2D point supplies X and Y, and Z is the depth. The point is projected through Gdraw3D.
    ''' </summary>
    Public Sub G3D_DrawPZ(ByRef p As point2D, Optional ByRef Z As Single = 0)
        Gdraw3D(p.x, p.y, Z)
    End Sub
    ''' <summary>
    ''' x0 and x1 are passed as the Z depth, while the 2D lines give X and Y. At each depth, both
    ''' lines are drawn and their start points and end points are joined. Then the four endpoints
    ''' are joined across the two depths, 12 segments in all.
    ''' </summary>
    Public Sub G07_2LINyz_X(ByRef L0 As t_line2d, ByRef l1 As t_line2d, ByRef x0 As Single, ByRef x1 As Single)
        Dim X() As Single
        ReDim X(1)
        X(0) = x0
        X(1) = x1
        Dim i As Short
        For i = 0 To 1
            G3D_LineZ(L0, X(i))
            G3D_LineZ(l1, X(i))
            G3D_MovePZ(L0.deb, X(i))
            G3D_DrawPZ(l1.deb, X(i))
            G3D_MovePZ(L0.fin, X(i))
            G3D_DrawPZ(l1.fin, X(i))
        Next
        G3D_MovePZ(L0.deb, x0)
        G3D_DrawPZ(L0.deb, x1)
        G3D_MovePZ(L0.fin, x0)
        G3D_DrawPZ(L0.fin, x1)
        G3D_MovePZ(l1.deb, x0)
        G3D_DrawPZ(l1.deb, x1)
        G3D_MovePZ(l1.fin, x0)
        G3D_DrawPZ(l1.fin, x1)
    End Sub
    Public Sub G3D_MovePZ(ByRef p As point2D, Optional ByRef Z As Single = 0)
        Gmove3D(p.x, p.y, Z)
    End Sub
    ''' <summary>
    ''' Gmove3D, Gdraw3D and Gpoint3D all project with the current cached view, so G3D_InitCoefView
    ''' must already have run.
    ''' </summary>
    Public Sub Gmove3D(ByRef X As Single, ByRef Y As Single, ByRef Z As Single)
        Dim p As point2D = G3D_XYZ_Point2D(X, Y, Z)
        GmoveP(p)
    End Sub
    Public Sub Gdraw3D(ByRef X As Single, ByRef Y As Single, ByRef Z As Single)
        Dim p As point2D = G3D_XYZ_Point2D(X, Y, Z)
        GdrawP(p)
    End Sub
    ''' <summary>
    ''' Draws the 2D line flat at depth Z, using the same axis mapping as G3D_DrawPZ.
    ''' </summary>
    Public Sub G3D_LineZ(ByRef l As t_line2d, Optional ByRef Z As Single = 0)
        Gmove3D(l.deb.x, l.deb.y, Z)
        Gdraw3D(l.fin.x, l.fin.y, Z)
    End Sub
    Public Sub Gline3D(ByRef x0 As Single, ByRef y0 As Single, ByRef z0 As Single, _
                       ByRef x1 As Single, ByRef y1 As Single, ByRef z1 As Single)
        Gmove3D(x0, y0, z0)
        Gdraw3D(x1, y1, z1)
    End Sub

    Public Sub Gpoint3D(ByRef X As Single, ByRef Y As Single, ByRef Z As Single)
        Dim p As point2D = G3D_XYZ_Point2D(X, Y, Z)
        GpointP(p)
    End Sub

    ''' <summary>
    ''' np3, np4 and np5 equal the point count. There is no member with the value 0.
    ''' </summary>
    Public Enum e_ModeNP
        np3 = 3
        np4 = 4
        np5 = 5
        Coins13_Z4 = 3413  'x04 => y04 sur la meme droite
        Coins13_Z2 = 3213  'x02 => y02 sur la meme droite
    End Enum

    ' p=(X, xy0, xy1,xy2,xy3)
    Public Sub LstP3D_2LINyz_X(ByVal X As Single, ByRef L0 As t_line2d, ByRef l1 As t_line2d, ByRef p() As point3d, Optional ByRef Np As Short = 0, Optional ByRef InverseL1 As Boolean = False)

        ' The 2D line's x becomes Y and its y becomes Z, and every point gets the same X. The
        ' array must have an upper bound of at least 4.
        Dim y0 As Single, z0 As Single
        Dim y1 As Single, z1 As Single
        Dim y2 As Single, z2 As Single
        Dim y3 As Single, z3 As Single
        y0 = L0.deb.x : z0 = L0.deb.y
        y1 = L0.fin.x : z1 = L0.fin.y
        y2 = l1.deb.x : z2 = l1.deb.y
        y3 = l1.fin.x : z3 = l1.fin.y

        ' Reversing l1 first lets a caller match l1's direction to L0 before the points are
        ' ordered.
        If InverseL1 Then
            swap(y2, y3) : swap(z2, z3)
        End If

        p(1).X = X : p(1).Y = y0 : p(1).Z = z0
        p(2).X = X : p(2).Y = y1 : p(2).Z = z1

        ' The order L0.deb, L0.fin, l1.fin, l1.deb walks around the quad. When both lines run the
        ' same way, the edges p2→p3 and p4→p1 connect the matching ends and the outline does not
        ' cross itself.
        p(3).X = X : p(3).Y = y3 : p(3).Z = z3
        p(4).X = X : p(4).Y = y2 : p(4).Z = z2

        Np = 4
    End Sub
    ''' <summary>
    ''' Fills p(1) to p(4) at height Z in the order (x0,y0), (x1,y0), (x1,y1), (x0,y1), which is a
    ''' closed walk around the rectangle.
    ''' </summary>
    Public Sub LstP3D_RECTxy_z(ByVal Z As Single, ByVal x0 As Single, ByVal y0 As Single, _
                               ByVal x1 As Single, ByVal y1 As Single, _
                               ByRef p() As point3d, Optional ByRef Np As Short = 0)

        p(1).X = x0 : p(1).Z = Z : p(1).Y = y0
        p(2).X = x1 : p(2).Z = Z : p(2).Y = y0

        p(3).X = x1 : p(3).Z = Z : p(3).Y = y1
        p(4).X = x0 : p(4).Z = Z : p(4).Y = y1
        Np = 4
    End Sub

    ''' <summary>
    ''' The scan starts from p(1), so Np=1 returns p(1).X. This function and the other Xmin, Zmin,
    ''' Xmax and Zmax scans have no Np=0 check, unlike LstP3D_Ymax.
    ''' </summary>
    Public Function LstP3D_Xmin(ByVal Np As Short, ByVal p() As point3d) As Single
        Dim i As Short
        Dim v As Single
        v = p(1).X
        For i = 2 To Np
            v = mini(v, p(i).X)
        Next
        LstP3D_Xmin = v
    End Function

    Public Function LstP3D_Ymin(ByVal Np As Short, ByVal p() As point3d) As Single
        Dim i As Short
        Dim v As Single
        v = p(1).Y
        For i = 2 To Np
            v = mini(v, p(i).Y)
        Next
        LstP3D_Ymin = v
    End Function

    Public Function LstP3D_Zmin(ByVal Np As Short, ByVal p() As point3d) As Single
        Dim i As Short
        Dim v As Single
        v = p(1).Z
        For i = 2 To Np
            v = mini(v, p(i).Z)
        Next
        LstP3D_Zmin = v
    End Function

    Public Function LstP3D_Xmax(ByVal Np As Short, ByVal p() As point3d) As Single
        Dim i As Short
        Dim v As Single
        v = p(1).X
        For i = 2 To Np
            v = maxi(v, p(i).X)
        Next
        LstP3D_Xmax = v
    End Function

    Public Function LstP3D_Ymax(ByVal Np As Short, ByVal p() As point3d) As Single
        Dim i As Short
        Dim v As Single
        ' An empty list returns 0. LstP3D_dXY and LstP3D_dYZ check Np themselves before calling
        ' this.
        If Np = 0 Then
            Return 0
        End If
        v = p(1).Y
        For i = 2 To Np
            v = maxi(v, p(i).Y)
        Next
        LstP3D_Ymax = v
    End Function
    Public Function LstP3D_Zmax(ByVal Np As Short, ByVal p() As point3d) As Single
        Dim i As Short
        Dim v As Single
        v = p(1).Z
        For i = 2 To Np
            v = maxi(v, p(i).Z)
        Next
        LstP3D_Zmax = v
    End Function
    ' trouve la dimension max en Y pour les pt alignés en x,z
    Public Function LstP3D_Hmax(ByVal Np As Short, ByVal p() As point3d, ByVal typmax As COMMUN.e_typmax) As Single  ' typemax = max , min
        If Np = 0 Then
            Return 0
        End If
        Dim lp As Short
        Dim v As Single, y As Single
        Dim i As Short, i2 As Short
        Dim started As Boolean
        For i = 1 To Np
            i2 = i
            lp = IIf(i = Np, 1, i + 1)
            If Math.Abs(p(i2).X - p(lp).X) < 0.001 And Math.Abs(p(i2).Z - p(lp).Z) < 0.001 Then
                y = Math.Abs(p(i2).Y - p(lp).Y)
                ' The first qualifying edge seeds v, so the min mode is not compared against the
                ' initial 0. If typmax is neither max nor min, v keeps that first length.
                If Not started Then
                    v = y : started = True
                Else
                    Select Case typmax
                        Case COMMUN.e_typmax.max
                            v = maxi(v, y)
                        Case COMMUN.e_typmax.min
                            v = mini(v, y)
                    End Select
                End If
            End If
        Next i
        ' Returns this sentinel both when no edge qualifies and when the chosen length is exactly
        ' 0.
        If v = 0 Then v = -2147484.0F 'bidouille
        LstP3D_Hmax = v
    End Function

    ''' <summary>
    ''' Diagonal of the bounding box seen on the X and Z axes: an X span of 3 and a Z span of 4 give
    ''' 5. LstP3D_dXY and LstP3D_dYZ do the same for their axis pairs.
    ''' </summary>
    Public Function LstP3D_dXZ(ByVal Np As Short, ByVal p() As point3d) As Single
        If Np = 0 Then
            Return 0
        End If
        Dim x As Single, y As Single
        x = LstP3D_Xmax(Np, p) - LstP3D_Xmin(Np, p)
        y = LstP3D_Zmax(Np, p) - LstP3D_Zmin(Np, p)
        LstP3D_dXZ = Math.Sqrt((Math.Pow(x, 2) + Math.Pow(y, 2)))
    End Function 'LstP3D_dXZ)---------------------------------------------

    Public Function LstP3D_dXY(ByVal Np As Short, ByVal p() As point3d) As Single
        If Np = 0 Then
            Return 0
        End If
        Dim x As Single, y As Single
        x = LstP3D_Xmax(Np, p) - LstP3D_Xmin(Np, p)
        y = LstP3D_Ymax(Np, p) - LstP3D_Ymin(Np, p)
        LstP3D_dXY = Math.Sqrt((Math.Pow(x, 2) + Math.Pow(y, 2)))
    End Function 'LstP3D_dXY)---------------------------------------------

    Public Function LstP3D_dYZ(ByVal Np As Short, ByVal p() As point3d) As Single
        If Np = 0 Then
            Return 0
        End If

        Dim x As Single, y As Single
        x = LstP3D_Ymax(Np, p) - LstP3D_Ymin(Np, p)
        y = LstP3D_Zmax(Np, p) - LstP3D_Zmin(Np, p)
        LstP3D_dYZ = Math.Sqrt((Math.Pow(x, 2) + Math.Pow(y, 2)))
    End Function 'LstP3D_dYZ)---------------------------------------------

    ''' <summary>
    ''' An empty list returns 0, but a zero X span returns the sentinel value. LstP3D_dY and
    ''' LstP3D_dz return the sentinel in both cases.
    ''' </summary>
    Public Function LstP3D_dX(ByVal Np As Short, ByVal p() As point3d) As Single
        If Np = 0 Then
            Return 0
        End If

        Dim x As Single
        x = LstP3D_Xmax(Np, p) - LstP3D_Xmin(Np, p)
        If x = 0 Then x = -2147484.0F 'bidouille
        LstP3D_dX = x
    End Function 'LstP3D_dX)---------------------------------------------
    Public Function LstP3D_dY(ByVal Np As Short, ByVal p() As point3d) As Single
        If Np = 0 Then
            Return -2147484.0F 'bidouille
        End If

        Dim y As Single
        y = LstP3D_Ymax(Np, p) - LstP3D_Ymin(Np, p)
        If y = 0 Then y = -2147484.0F 'bidouille
        LstP3D_dY = y
    End Function 'LstP3D_dY)---------------------------------------------
    Public Function LstP3D_dz(ByVal Np As Short, ByVal p() As point3d) As Single
        If Np = 0 Then
            Return -2147484.0F 'bidouille
        End If
        Dim z As Single
        z = LstP3D_Zmax(Np, p) - LstP3D_Zmin(Np, p)
        If z = 0 Then z = -2147484.0F 'bidouille
        LstP3D_dz = z
    End Function 'LstP3D_dz)---------------------------------------------
    ''' <summary>
    ''' Length of the edge from p(i) to the next point; i = Np gives the closing edge p(Np)→p(1).
    ''' The sentinel is returned for an empty list, an out-of-range i, or a zero-length edge.
    ''' </summary>
    Public Function LstP3D_BorderLen(ByVal Np As Short, ByVal p() As point3d, ByVal i As Short) As Single
        If Np = 0 Then
            Return -2147484.0F 'bidouille
        End If

        If i < 0 Or i > Np Then
            Return -2147484.0F 'bidouille
        End If

        Dim j As Short

        Dim v As Single
        j = i
        Dim k As Short
        k = IIf(i = Np, 1, i + 1)
        v = P3D_Distance(p(j), p(k))
        If v = 0 Then v = -2147484.0F 'bidouille
        LstP3D_BorderLen = v
    End Function 'LstP3D_BorderLen)---------------------------

    Public Function P3D_Distance(ByVal p0 As point3d, ByVal p1 As point3d) As Single

        Dim dX As Single, dY As Single, dZ As Single
        dX = p0.X - p1.X : dY = p0.Y - p1.Y : dZ = p0.Z - p1.Z
        P3D_Distance = Math.Sqrt(dX * dX + dY * dY + dZ * dZ)
    End Function
    ' crée un rectangle XZ
    Public Sub LstP3D_RECTxz_y(ByVal Y As Single, _
                               ByVal x0 As Single, ByVal z0 As Single, _
                               ByVal x1 As Single, ByVal z1 As Single, _
                               ByRef p() As point3d, Optional ByRef Np As Short = 0)

        p(1).X = x0 : p(1).Y = Y : p(1).Z = z0  ' sommet xz
        p(2).X = x1 : p(2).Y = Y : p(2).Z = z0  ' sommet xz

        p(3).X = x1 : p(3).Y = Y : p(3).Z = z1  ' sommet xz
        p(4).X = x0 : p(4).Y = Y : p(4).Z = z1  ' sommet xz
        Np = 4
    End Sub
    ' crée un rectangle YZ
    Public Sub LstP3D_RECTyz_X(ByVal X As Single, _
                               ByVal y0 As Single, ByVal z0 As Single, _
                               ByVal y1 As Single, ByVal z1 As Single, _
                               ByRef p() As point3d, Optional ByRef Np As Short = 0)

        p(1).X = X : p(1).Y = y0 : p(1).Z = z0
        p(2).X = X : p(2).Y = y1 : p(2).Z = z0
        p(3).X = X : p(3).Y = y1 : p(3).Z = z1
        p(4).X = X : p(4).Y = y0 : p(4).Z = z1

        Np = 4
    End Sub

    ''' <summary>
    ''' Moves all Np points onto the plane X, keeping their Y and Z. LstP3D_chg_z does the same for
    ''' Z.
    ''' </summary>
    Public Sub LstP3D_chg_X(ByVal Np As Short, ByRef p() As point3d, ByRef X As Single)
        Dim i As Short

        For i = 1 To Np
            p(i).X = X
        Next i
    End Sub
    Public Sub LstP3D_chg_z(ByVal Np As Short, ByRef p() As point3d, ByRef Z As Single)
        Dim i As Short

        For i = 1 To Np
            p(i).Z = Z
        Next i
    End Sub
    Public Sub GlineP3D(ByRef p0 As point3d, ByRef p1 As point3d)
        GmoveP(G3D_Point3DtoPoint2D(p0))
        GdrawP(G3D_Point3DtoPoint2D(p1))
    End Sub
    Public Sub GmoveP3D(ByRef p As point3d)
        GmoveP(G3D_Point3DtoPoint2D(p))
    End Sub
    Public Sub GdrawP3D(ByRef p As point3d)
        GdrawP(G3D_Point3DtoPoint2D(p))
    End Sub

    ''' <summary>
    ''' Moves to p(1), draws through every point (the first draw goes to p(1) again, so it has zero
    ''' length), then draws back to p(1) to close the outline. Np is read but not changed.
    ''' </summary>
    Public Sub GdrawLstP3D(ByRef Np As Short, ByRef p() As point3d)
        Dim i As Short
        GmoveP3D(p(1))
        For i = 1 To Np
            GdrawP3D(p(i))
        Next i
        GdrawP3D(p(1))
    End Sub

    ''' <summary>
    ''' Draws a segment parallel to Y from y0 to y1 at a fixed X and Z.
    ''' </summary>
    Public Sub GlineXZ_z01(ByRef X As Single, ByRef Z As Single, ByRef y0 As Single, ByRef y1 As Single)
        Dim p As point3d
        p = XYZ_Point3D(X, y0, Z)
        GmoveP3D(p)
        p = XYZ_Point3D(X, y1, Z)
        GdrawP3D(p)

    End Sub
    ''' <summary>
    ''' Circle in the XZ plane at height Y. The default of 24 segments gives a step of 2π/24. The
    ''' loop visits n_Ang + 1 points, so the last one lands on angle 2π and closes the circle at the
    ''' starting point.
    ''' </summary>
    Public Sub Gcercle3D_y(ByRef xc As Single, ByRef Y As Single, ByRef Zc As Single, _
                           ByRef r As Single, Optional ByRef n_Ang As Short = 360 \ 15)
        Dim p As point2D
        Dim alpha0 As Single, X As Single, Z As Single
        Dim da As Single, i As Short

        da = 6.28318530717958 / n_Ang
        alpha0 = 0
        For i = 1 To n_Ang + 1
            X = xc + r * Math.Cos(alpha0)
            Z = Zc + r * Math.Sin(alpha0)
            p = G3D_XYZ_Point2D(X, Y, Z)
            If i = 1 Then
                GmoveP(p)
            Else
                GdrawP(p)
            End If
            alpha0 = alpha0 + da
        Next i
    End Sub
    Public Sub swapP3D(ByRef p1 As point3d, ByRef p2 As point3d)
        swap(p1.X, p2.X) : swap(p1.Y, p2.Y) : swap(p1.Z, p2.Z)
    End Sub
    ''' <summary>
    ''' Computes the point where the line through p0 and p1 meets Y = 0, interpolating X and Z
    ''' separately against Y with interpol_y. The result's Y is set to exactly 0.
    ''' </summary>
    Public Function Line2P3D_PY0(ByRef p0 As point3d, ByRef p1 As point3d) As point3d
        Dim Y0 As Single
        With Line2P3D_PY0
            Y0 = 0
            .X = interpol_y(Y0, p0.Y, p0.X, p1.Y, p1.X)
            .Y = 0
            Y0 = 0
            .Z = interpol_y(Y0, p0.Y, p0.Z, p1.Y, p1.Z)
        End With
    End Function
    ''' <summary>
    ''' Compares each axis within a tolerance of 0.00001. ModeNP_fromPoly3D uses exact equality
    ''' instead.
    ''' </summary>
    Public Function SamePoints3D(ByVal A As point3d, ByVal B As point3d) As Boolean
        If Math.Abs(A.X - B.X) > 0.00001 Then Return False
        If Math.Abs(A.Y - B.Y) > 0.00001 Then Return False
        If Math.Abs(A.Z - B.Z) > 0.00001 Then Return False
        Return True
    End Function
    ''' <summary>
    ''' The locals are shifted by one, so x0..x3 hold p(1)..p(4). Point counts other than 3, 4 or 5
    ''' fall out of the Select and return 0, which ModeNP_name maps to "????".
    ''' </summary>
    Public Function ModeNP_fromPoly3D(ByVal np As Short, ByVal p() As point3d) As e_ModeNP
        Dim x0 As Single, y0 As Single, z0 As Single
        Dim x1 As Single, y1 As Single, z1 As Single
        Dim x2 As Single, y2 As Single, z2 As Single
        Dim x3 As Single, y3 As Single, z3 As Single

        Select Case np
            Case 3
                Return e_ModeNP.np3
            Case 4
                p2xyz(p(1), x0, y0, z0)
                p2xyz(p(2), x1, y1, z1)
                p2xyz(p(3), x2, y2, z2)
                p2xyz(p(4), x3, y3, z3)
                ' Coins13_Z4 applies when p(1)/p(4) and p(2)/p(3) share X and Y while p(1)/p(2)
                ' and p(4)/p(3) share Z. Coins13_Z2 applies when p(1)/p(2) and p(4)/p(3) share X
                ' and Y while p(1)/p(4) and p(2)/p(3) share Z.
                If x0 = x3 And y0 = y3 And (x1 = x2 And y1 = y2) _
                    And (z0 = z1 And z3 = z2) Then
                    Return e_ModeNP.Coins13_Z4
                End If
                If x0 = x1 And y0 = y1 And (x3 = x2 And y3 = y2) _
                    And (z0 = z3 And z1 = z2) Then
                    Return e_ModeNP.Coins13_Z2
                End If
                Return e_ModeNP.np4
            Case 5
                Return e_ModeNP.np5

        End Select
    End Function
    ''' <summary>
    ''' Returns the text label for a mode; any value that is not an e_ModeNP member, including the 0
    ''' returned for unhandled point counts, gives "????".
    ''' </summary>
    Public Function ModeNP_name(ByVal ModeNP As e_ModeNP) As String
        Select Case ModeNP
            Case e_ModeNP.np3
                Return "3"
            Case e_ModeNP.np5
                Return "5"
            Case e_ModeNP.np4
                Return "4"
            Case e_ModeNP.Coins13_Z4
                Return "4_13Z4"
            Case e_ModeNP.Coins13_Z2
                Return "4_13Z2"
            Case Else
                Return "????"
        End Select
    End Function

End Module
