' Picks, from the absolute value of a combination code, a fixed series of calls on the shared
' count and list (nbOp, LstOp) that set offsets, angles and mirror steps for the pieces of a
' section built from profiles p1 and p2. Offsets come from the dimensions of both profiles (b, h,
' tw, tf) and from the gaps Je1 and Je2. Several cases clamp an offset, or switch between two
' offsets, by comparing one profile's size with the room inside the other. OpCmbPrf_Aj_ChgRep
' receives an index, x, y, an angle and a trailing integer, while OpCmbPrf_Aj_SymX and
' OpCmbPrf_Aj_SymY receive a target index and a source index; each source is either 0 or an index
' already handled earlier in the same case. Apart from the list, the only result is the ByRef
' angle rot.
Partial Module PrfCmb_Module

    ''' <summary>
    ''' The sign of jcod is ignored because every test uses Math.Abs(jcod). Jr2 matters only in the
    ''' outer branches that copy p2.b and p2.h into b and h; there it swaps them and changes the
    ''' angle given to index 2. A code that no branch names leaves nbOp and LstOp untouched and rot
    ''' at rad90, since the inner Select has no Case Else.
    ''' </summary>
    Private Sub PrfCmb_Op_Lst(ByRef jcod As e_cmbprf, ByRef p1 As Tprof, ByRef p2 As Tprof, ByRef Je1 As Single, ByRef Je2 As Single, ByRef nbOp As Short, ByRef LstOp() As t_Ope_CmbPrf, ByRef rot As Single, ByRef Jr2 As Boolean)
        ' ang keeps the default Single value 0 until a branch sets it; the first four cases rely
        ' on that when Jr2 is False.
        Dim ang As Single
        ' Branches that never assign rot, such as U1to601_601_ or the _I_ variants of 1791 and
        ' 1792, return this rad90.
        rot = rad90
        Dim b As Single, h As Single, X As Single, Y As Single, YY As Single, YYl As Single, ecr As Single
        Select Case Math.Abs(jcod)
            Case e_cmbprf.U1to2U7802 'U2U1_SYM_D_Y_Axe 
                b = p2.b
                h = p2.h
                ' With Jr2 the width and height of p2 trade places and index 2 is turned by
                ' -rad90; otherwise index 2 is first mirrored in Y from source 0 and keeps angle
                ' 0.
                If Jr2 Then
                    Math2d.swap(b, h)
                    ang = -rad90
                Else
                    OpCmbPrf_Aj_SymY(nbOp, LstOp, 2, 0)
                End If
                ' YY is half the height difference less p1.tf, e.g. p1.h=200, h=60, p1.tf=10 gives
                ' 60.
                YY = (p1.h - h) / 2 - p1.tf
                X = (b - p1.b) / 2 - Je1
                ' Clamps the right edge X + b/2 to p1.b/2 - p1.tw. Example p1.b=100, p1.tw=6,
                ' b=40, Je1=-80: X=50 and 50+20=70 > 44, so X becomes 24 and the edge lands on 44.
                If X + b / 2 > p1.b / 2 - p1.tw Then X = (p1.b - b) / 2 - p1.tw
                ' Index 3 is mirrored from index 2 only after this call, so both copies carry the
                ' clamped X.
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, X, YY, ang, 0)
                OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 2)
                rot = Math.PI
            Case e_cmbprf.U1to2U7803 'U3U1_SYM_G_X_Axe 
                b = p2.b
                h = p2.h
                If Jr2 Then
                    Math2d.swap(b, h)
                    ang = -rad90
                Else
                    OpCmbPrf_Aj_SymY(nbOp, LstOp, 2, 0)
                End If
                ' Y here is built from b and YY from h against p1.b, because index 1 is turned by
                ' rad90 before index 2 is placed.
                Y = (p1.h - b) / 2 - p1.tf
                YY = (p1.b - h) / 2 + Je1
                YYl = YY - h / 2
                ecr = -p1.b / 2 + p1.tw
                ' Keeps the lower edge YYl at or above ecr. Example p1.b=100, p1.tw=6, h=40,
                ' Je1=-60: YY=-30 and YYl=-50 < -44, so YY becomes -24 and YYl becomes -44.
                If YYl < ecr Then YY = p1.tw + (h - p1.b) / 2
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, rad90, 0)
                ' Y goes in negated as the x offset, and the mirror is SymX rather than the SymY
                ' used by U1to7802.
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, -Y, YY, ang, 0)
                OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 2)
                rot = Math.PI
            Case e_cmbprf.U1to2U7109 ' U2U1_SYM_G_Y_AXE 
                b = p2.b
                h = p2.h
                If Jr2 Then
                    Math2d.swap(b, h)
                    ang = -rad90
                Else
                    OpCmbPrf_Aj_SymY(nbOp, LstOp, 2, 0)
                End If
                YY = (p1.h - h) / 2 - p1.tf
                X = (b - p1.b) / 2 - Je1
                ' Clamps the right edge to -p1.tw/2. Example p1.b=100, p1.tw=6, b=40, Je1=-30: X=0
                ' and 0+20 > -3, so X becomes -23 and the edge sits at -3.
                If X + b / 2 > -p1.tw / 2 Then X = -(p1.tw + b) / 2
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, X, YY, ang, 0)
                OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 2)
                rot = Math.PI
            Case e_cmbprf.U1to2U7110 'U3U1_SYM_D_X_Axe 
                b = p2.b
                h = p2.h
                If Jr2 Then
                    Math2d.swap(b, h)
                    ang = -rad90
                Else
                    OpCmbPrf_Aj_SymY(nbOp, LstOp, 2, 0)
                End If
                YY = (p1.b - h) / 2 + Je1
                X = (p1.h - b) / 2 - p1.tf
                ' Keeps the lower edge YY - h/2 at or above p1.tw/2. Example p1.b=100, h=40,
                ' p1.tw=6, Je1=-40: YY=-10 gives -30 < 3, so YY becomes 23. With Je1=0, YY=30 and
                ' no clamp applies.
                If YY - h / 2 < p1.tw / 2 Then YY = (p1.tw + h) / 2
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, rad90, 0)
                ' X is measured from p1.h and is applied negated as x, while YY becomes y.
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, -X, YY, ang, 0)
                OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 2)
                rot = Math.PI
            Case e_cmbprf.U1to1796_1796_O_ 'I2U1-E
                b = p2.b
                h = p2.h
                If Jr2 Then
                    Math2d.swap(b, h)
                    ang = rad90
                Else
                    ang = 0
                End If
                ' Compares b, taken after any swap, with p1.h less twice p1.tf. For p1.h=200 and
                ' p1.tf=10 the limit is 180: b=150 takes -p1.b/2 + p1.tw, while b=180 takes the
                ' Else branch. Index 2 then gets y = YY + h/2.
                If b < p1.h - 2 * p1.tf Then
                    YY = -p1.b / 2 + p1.tw
                Else
                    YY = p1.b / 2
                End If
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, YY + h / 2, ang, 0) ' colonne IPE de l'emboiture
                rot = Math.PI
            Case e_cmbprf.U1to1796_1793_I_ 'I2U1-I
                b = p2.b
                h = p2.h
                ' The angles are the reverse of U1to1796_1796_O_ (0 with Jr2, rad90 without), and
                ' the offset YY - h/2 goes into x after index 1 is turned by rad90.
                If Jr2 Then
                    Math2d.swap(b, h)
                    ang = 0
                Else
                    ang = rad90
                End If
                If b < p1.h - 2 * p1.tf Then
                    YY = p1.b / 2 - p1.tw
                Else
                    YY = -p1.b / 2
                End If
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, rad90, 0) ' colonne IPE de l'emboiture
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, YY - h / 2, 0, ang, 0) ' colonne IPE de l'emboiture
                rot = Math.PI
            Case e_cmbprf.U1to1796_1797_H_I 'I0U1-I
                b = p2.b
                h = p2.h
                If Jr2 Then
                    Math2d.swap(b, h)
                    ang = rad90
                Else
                    ang = 0
                End If
                ' Y takes p1.tw or p1.b and index 2 is placed at (Y + h)/2, e.g. p1.tw=6 and h=40
                ' gives 23.
                If b < p1.h - 2 * p1.tf Then
                    Y = p1.tw
                Else
                    Y = p1.b
                End If
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, rad90, 0) ' colonne IPE de l'emboiture
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (Y + h) / 2, ang, 0) ' colonne IPE de l'emboiture
                rot = Math.PI
            Case e_cmbprf.U1to1796_1798_H_H_O_, e_cmbprf.U1to1796_1798_H_H_I_ 'I1U1
                b = p2.b
                h = p2.h
                ' ang defaults to rad90 and drops to 0 with Jr2, the opposite of U1to3103 and
                ' U1to3104.
                ang = rad90
                If Jr2 Then
                    Math2d.swap(b, h)
                    ang = 0
                End If
                ' This test uses > where U1to1796_1796_O_ uses <, so when b equals p1.h - 2*p1.tf
                ' this case picks p1.tw while that one picks the p1.b side.
                If b > p1.h - 2 * p1.tf Then
                    X = p1.b
                Else
                    X = p1.tw
                End If
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, -(X + h) / 2, 0, ang, 0) ' colonne IPE t mix de l'emboiture
                ' Only the _I_ code adds the X mirror into index 3 and returns rad90; the _O_ code
                ' returns Math.PI.
                If Math.Abs(jcod) = e_cmbprf.U1to1796_1798_H_H_I_ Then
                    OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 2)
                    rot = rad90
                Else
                    rot = Math.PI
                End If
            Case e_cmbprf.U1to3103, e_cmbprf.U1to3104
                b = p2.b
                h = p2.h
                ang = 0
                If Jr2 Then
                    Math2d.swap(b, h)
                    ang = rad90
                End If
                ' y = (p1.h + h)/2, e.g. 200 and 60 give 130; only U1to3104 adds the Y mirror into
                ' index 3 and returns rad90.
                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (p1.h + h) / 2, ang, 0)
                If Math.Abs(jcod) = e_cmbprf.U1to3104 Then
                    OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 2)
                    rot = rad90
                Else
                    rot = Math.PI
                End If
            Case Else
                ' Codes not named above fall into this second Select on the same value. Its
                ' branches read the fields of p2 directly, so Jr2 has no effect here.
                Select Case Math.Abs(jcod)
                    Case e_cmbprf.U1to1792_1792_O_, e_cmbprf.U1to1792_1792_I_
                        ' Example p1.b=100, p2.b=60, Je1=5 gives x=-25; y is the mean of both
                        ' heights, and the trailing argument is 2 rather than 0.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, -(p1.b - p2.b) / 2 - Je1, (p1.h + p2.h) / 2, 0, 2)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 2)
                        Select Case Math.Abs(jcod)
                            Case e_cmbprf.U1to1792_1792_O_
                                rot = Math.PI
                            Case e_cmbprf.U1to1792_1792_I_
                                ' The _I_ variant mirrors indices 2 and 3 in Y into 4 and 5 and
                                ' leaves rot at rad90.
                                OpCmbPrf_Aj_SymY(nbOp, LstOp, 4, 2)
                                OpCmbPrf_Aj_SymY(nbOp, LstOp, 5, 3)
                        End Select

                    Case e_cmbprf.U1to1791_1791_O_, e_cmbprf.U1to1791_1791_I_
                        ' Index 2 receives two calls in this order: first a Math.PI angle alone,
                        ' then the offsets with angle 0, both with trailing argument 2.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, 0, Math.PI, 2)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, (p1.b - p2.b) / 2 + Je1, (p1.h - p2.h) / 2 - p1.tf, 0, 2)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 2)
                        Select Case Math.Abs(jcod)
                            Case e_cmbprf.U1to1791_1791_O_ : rot = Math.PI
                            Case e_cmbprf.U1to1791_1791_I_
                                OpCmbPrf_Aj_SymY(nbOp, LstOp, 4, 2)
                                OpCmbPrf_Aj_SymY(nbOp, LstOp, 5, 3)
                        End Select

                    Case e_cmbprf.U1to1798_1798_O_, e_cmbprf.U1to1798_1798_I_
                        ' Compares p1.b with p2.h less twice p2.tf. Example p1.h=200, p2.b=60,
                        ' p2.tw=6: the If branch gives Y=76 and the Else branch gives Y=130.
                        If p1.b < p2.h - 2 * p2.tf Then
                            Y = (p1.h - p2.b) / 2 + p2.tw
                        Else
                            Y = (p1.h + p2.b) / 2
                        End If
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, Y, Math.PI, 2)
                        Select Case Math.Abs(jcod)
                            Case e_cmbprf.U1to1798_1798_O_ : rot = Math.PI
                            Case e_cmbprf.U1to1798_1798_I_ : OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 2)
                        End Select

                    Case e_cmbprf.U1to1105
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (p1.h + p2.h) / 2 + Je1, 0, 0)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 2)
                        rot = rad90

                    Case e_cmbprf.U1to1789_1789_O_, e_cmbprf.U1to1789_1789_I_
                        Y = p2.b
                        ' Y starts as p2.b and drops to p2.tw when p2.h - 2*p2.tf exceeds p1.b;
                        ' Je1 is added only after that choice.
                        If p2.h - 2 * p2.tf > p1.b Then Y = p2.tw
                        ' Example p1.h=200, Y=p2.tw=8, Je1=4 gives 4 + 104 = 108.
                        Y = Je1 + (p1.h + Y) / 2
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, Y, rad90, 0)
                        Select Case Math.Abs(jcod)
                            Case e_cmbprf.U1to1789_1789_O_ : rot = Math.PI
                            Case e_cmbprf.U1to1789_1789_I_
                                OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 2)
                                rot = rad90
                        End Select

                    Case e_cmbprf.U1to8701_1793DP
                        ' Index 3 is set before index 1, and index 2 is then mirrored in X from 1.
                        ' 8701 and 8703 build on p1.h for index 3 and on -(p1.b+Je1)/2 with
                        ' Math.PI for index 1; 8702 and 8704 swap in p1.b and (p1.h+Je1)/2 with
                        ' -rad90.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 3, 0, (p1.h + p2.b) / 2, 0, 2)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, -(p1.b + Je1) / 2, 0, Math.PI, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 2, 1)
                        rot = Math.PI
                    Case e_cmbprf.U1to8702_1793DP
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 3, 0, (p1.b + p2.b) / 2, 0, 2)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (p1.h + Je1) / 2, 0, -rad90, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 2, 1)
                        rot = Math.PI
                    Case e_cmbprf.U1to8703_1793DP
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 3, 0, (p1.h - p2.b) / 2 + p2.tw, Math.PI, 2)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, -(p1.b + Je1) / 2, 0, Math.PI, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 2, 1)
                        rot = Math.PI
                    Case e_cmbprf.U1to8704_1793DP
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 3, 0, (p1.b - p2.b) / 2 + p2.tw, Math.PI, 2)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (p1.h + Je1) / 2, 0, -rad90, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 2, 1)
                        rot = Math.PI
                    Case e_cmbprf.U1to703_1793CD
                        ' Repeats the index 1 and 2 steps of U1to8701 (and, below, of U1to8702)
                        ' without any index 3 call.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, -(p1.b + Je1) / 2, 0, Math.PI, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 2, 1)
                        rot = Math.PI
                    Case e_cmbprf.U1to704_1793CD
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (p1.h + Je1) / 2, 0, -rad90, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 2, 1)
                        rot = Math.PI
                    Case e_cmbprf.U1to5502_5502 'U1U1_SYM_D_X_Sup-5
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        ' rot is left at rad90 here; y = (p1.h + p2.tw)/2.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (p1.h + p2.tw) / 2, rad90, 0)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 2)
                    Case e_cmbprf.U1to601_601_
                        ' Unlike most cases this y offset is built on p1.b rather than p1.h, and
                        ' rot stays rad90.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, (Math2d.maxi(Je1, 0) + p1.b) / 2, 0, 0)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 2, 1)
                    Case e_cmbprf.U1to6401_6401 ' U1U1_ID_I2T_Sup 
                        formI_O2T_gosub(nbOp, LstOp, p1, p2)
                    Case e_cmbprf.U1to6402_6402 ' U1U1_LTD_I2T_Sup 
                        formI_O2T_gosub(nbOp, LstOp, p1, p2)
                        ' After the same helper as U1to6401, index 4 gets a rad90 turn with
                        ' trailing argument 2 and is mirrored in X into index 5.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 4, 0, 0, rad90, 2)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 5, 4)
                    Case e_cmbprf.U1to5113 ' couples avec une U 
                        ' Index 3 is mirrored from index 1 before index 2 is set; U1to5112 repeats
                        ' these three steps, adds a Y mirror of 2 into 4 and keeps rot at rad90.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (Je1 + p1.b) / 2, 0, 0, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 1)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (p1.h + p2.tw) / 2, rad90, 0)
                        rot = Math.PI
                    Case e_cmbprf.U1to5112 'U5U1_SYM_D_X_Axe
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (Je1 + p1.b) / 2, 0, 0, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 1)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (p1.h + p2.tw) / 2, rad90, 0)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 4, 2)
                    Case e_cmbprf.U1to5110 ' U5U1_SYM_D_Y_Sup 
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        ' Example p1.h=200, p1.tf=10: p2.h=150 is below 180, so X=(p1.tw +
                        ' p2.tw)/2, e.g. (6+8)/2=7; p2.h=190 gives X=(p1.b + p2.tw)/2.
                        If p2.h < p1.h - 2 * p1.tf Then
                            X = (p1.tw + p2.tw) / 2
                        Else
                            X = (p1.b + p2.tw) / 2
                        End If
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, X, 0, 0, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 2)
                    Case e_cmbprf.U1to5111 'U5U1_SYM_G_Y_Sup 
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        If p2.h < p1.h - 2 * p1.tf Then
                            X = (p1.tw + p2.tw) / 2
                        Else
                            X = (p1.b + p2.tw) / 2
                        End If
                        ' Same X as U1to5110 but negated, with no X mirror, and Math.PI is
                        ' returned.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, -X, 0, 0, 0)
                        rot = Math.PI
                    Case e_cmbprf.U1to8107_8107 ' couple a 2 U 
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        ' 8107, 8108, 8105 and 8106 share this X. 8107 and 8105 apply -(X + Je1)
                        ' as x with -rad90 or rad90; 8108 and 8106 turn index 1 by rad90 and apply
                        ' X + Je1 as y with Math.PI or 0.
                        If p2.h < p1.h - 2 * p1.tf Then
                            X = (p1.tw + p2.b) / 2
                        Else
                            X = (p1.b + p2.b) / 2
                        End If
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, -(X + Je1), 0, -rad90, 2)
                        rot = Math.PI
                    Case e_cmbprf.U1to8108 '  couple a 2 U 
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, rad90, 0)
                        If p2.h < p1.h - 2 * p1.tf Then
                            X = (p1.tw + p2.b) / 2
                        Else
                            X = (p1.b + p2.b) / 2
                        End If
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, X + Je1, Math.PI, 2)
                        rot = Math.PI
                    Case e_cmbprf.U1to8105 '  couple a 2 U 
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        If p2.h < p1.h - 2 * p1.tf Then
                            X = (p1.tw + p2.b) / 2
                        Else
                            X = (p1.b + p2.b) / 2
                        End If
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, -(X + Je1), 0, rad90, 2)
                        rot = Math.PI
                    Case e_cmbprf.U1to8106 '  couple a 2 U 
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, rad90, 0)
                        If p2.h < p1.h - 2 * p1.tf Then
                            X = (p1.tw + p2.b) / 2
                        Else
                            X = (p1.b + p2.b) / 2
                        End If
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, X + Je1, 0, 2)
                        rot = Math.PI
                    Case e_cmbprf.U1to8104_8104 'couple a 2 U 
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        ' Three outcomes: p1.tw/2 when p2.h is below p1.h - 2*p1.tf, otherwise
                        ' p1.b/2 + p2.tw - p2.b when p1.h is below p2.h - 2*p2.tf, otherwise
                        ' p1.b/2. Example p1.b=100, p2.tw=8, p2.b=50 for the middle case gives
                        ' X=8, so x = 8 + Je1 + 25.
                        If p2.h < p1.h - 2 * p1.tf Then
                            X = p1.tw / 2
                        Else
                            If p1.h < p2.h - 2 * p2.tf Then
                                X = p1.b / 2 + p2.tw - p2.b
                            Else
                                X = p1.b / 2
                            End If
                        End If
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, X + Je1 + p2.b / 2, 0, rad90, 2)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 2)
                    Case e_cmbprf.U1to8103_8103 'couple a 2 U 
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        If p2.h < p1.h - 2 * p1.tf Then
                            X = (p1.tw + p2.b) / 2
                        Else
                            X = (p1.b + p2.b) / 2
                        End If
                        ' Same X as U1to8107, but here X + Je1 is positive and is mirrored in X
                        ' into index 3.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, X + Je1, 0, -rad90, 2)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 2)
                    Case e_cmbprf.U1to1000S 'S majuscule
                        ' After the helper shared with U1to5803, indices 5, 6 and 7 take y = p1.h
                        ' + p2.tw with trailing arguments 1, 2 and 3, and indices 9, 8 and 10 take
                        ' the negative offset with 1, 4 and 3.
                        formI_2UD2pl_gosub(nbOp, LstOp, p1, p2, Je1)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 5, 0, p1.h + p2.tw, 0, 1)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 6, 0, p1.h + p2.tw, 0, 2)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 7, 0, p1.h + p2.tw, 0, 3)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 9, 0, -(p1.h + p2.tw), 0, 1)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 8, 0, -(p1.h + p2.tw), 0, 4)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 10, 0, -(p1.h + p2.tw), 0, 3)
                    Case e_cmbprf.U1to101_U2U1_SYM_DAxeX
                        ' Je1 is added whole here, not halved as in (p1.b + Je1)/2 elsewhere.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, p1.b / 2 + Je1, 0, 0, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 2, 1)
                    Case e_cmbprf.U1to1102 'U2U1_SYM_D_Y_Sup
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        ' Example p1.h=200, p2.h=100, Je1=5 gives y=155; there is no mirror and
                        ' Math.PI is returned.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (p1.h + p2.h) / 2 + Je1, 0, 0)
                        rot = Math.PI
                    Case e_cmbprf.U1to105_U2U1_SYM_GAxeY
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, (p1.h + Je1) / 2, 0, 0)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 2, 1)
                    Case e_cmbprf.U1to5601
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, (p1.h + p2.h) / 2, 0, 0)
                        ' Index 2 gets only a -rad180 turn, while the Y mirror copies index 1, not
                        ' 2, into index 3.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, 0, -rad180, 0)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 1)
                    Case e_cmbprf.U1to8401, e_cmbprf.U1to8402
                        ' h is reused for p2.h less twice p2.tf. The Sqrt branch runs only when
                        ' p1.h exceeds that, so the first Math2d.car argument is the larger half.
                        ' Else example p1.h=100, p2.b=60, p2.tw=6 gives 26.
                        h = p2.h - 2 * p2.tf
                        If p1.h > h Then
                            YY = Math.Sqrt(Math2d.car(p1.h / 2) - Math2d.car(h / 2)) + p2.b / 2
                        Else
                            YY = (p1.h - p2.b) / 2 + p2.tw
                        End If
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, YY, -rad180, 0)
                        ' U1to8401 stops here with Math.PI; U1to8402 adds a Y mirror of index 2
                        ' into 3 and returns rad90.
                        If Math.Abs(jcod) = e_cmbprf.U1to8401 Then
                            rot = Math.PI
                        Else
                            OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 2)
                            rot = rad90
                        End If
                    Case e_cmbprf.U1to7801
                        ' Both calls use -rad90, and index 2 also uses Je2. Example p2.h=80,
                        ' Je1=10, p1.tw=6 gives x=51; p2.b=60, Je2=5 gives y=-25.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (Je1 + p1.b) / 2, 0, -rad90, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 1)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, (p2.h + Je1) / 2 + p1.tw, -p2.b / 2 + Je2, -rad90, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 4, 2)
                        rot = Math.PI
                    Case e_cmbprf.U1to5507 'U7U1_SYM_G_X_Sup-5
                        ' Je1 > 0 gives x = (Je1 + p1.tw)/2, otherwise (p2.h - p1.tw)/2 + Je1,
                        ' e.g. Je1=0, p2.h=80, p1.tw=6 gives 37. A NaN Je1 matches neither branch,
                        ' so index 1 gets no call.
                        Select Case Je1
                            Case Is > 0
                                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (Je1 + p1.tw) / 2, 0, 0, 0)
                            Case Is <= 0
                                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (p2.h - p1.tw) / 2 + Je1, 0, 0, 0)
                        End Select
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 1)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (p1.h + p2.tw) / 2, rad90, 0)
                        rot = Math.PI
                    Case e_cmbprf.U1to5508 'U8U1_SYM_D_X_Sup-5
                        ' Same as U1to5507 except for this first call: index 4 with zero offsets
                        ' and trailing argument 1.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 4, 0, 0, 0, 1)
                        Select Case Je1
                            Case Is > 0
                                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (Je1 + p1.tw) / 2, 0, 0, 0)
                            Case Is <= 0
                                OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (p2.h - p1.tw) / 2 + Je1, 0, 0, 0)
                        End Select
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 1)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (p1.h + p2.tw) / 2, rad90, 0)
                        rot = Math.PI
                    Case e_cmbprf.U1to5804 'U5U1_SYM_D_Y_Sup-4
                        ' Index 1 gets both offsets at once; 3 mirrors it in X, and 4 and 5 mirror
                        ' 1 and 3 in Y. Index 2 gets only rad90, and 6 at y = p1.h + p2.tw is
                        ' mirrored in Y into 7; rot stays rad90.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (Je1 + p1.b) / 2, (p1.h + p2.tw) / 2, -rad90, 0) ' colonne IPE de l'emboiture
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 1)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 4, 1)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 5, 3)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, 0, rad90, 0)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 6, 0, p1.h + p2.tw, 0, 2)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 7, 6)
                    Case e_cmbprf.U1to5805 'U5U1_SYM_G_X_Sup-4
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (p2.tw + p1.b) / 2, 0, -rad90, 0) ' colonne IPE de l'emboiture
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 1)
                        ' Je1 is used whole as the y offset of index 2.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, Je1, Math.PI, 0)
                        rot = Math.PI
                    Case e_cmbprf.U1to5803 'U2U1_SYM_G_X_Sup-4
                        formI_2UD2pl_gosub(nbOp, LstOp, p1, p2, Je1)
                    Case e_cmbprf.U1to5802
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (Je1 + p1.b) / 2, 0, -rad90, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 1)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, 0, (p1.h + p2.tw) / 2, rad90, 0) ' colonne IPE de l'emboiture
                        rot = Math.PI
                    Case e_cmbprf.U1to701_701_
                        ' U1to701_701_ and U1to702_702_ differ only in the sign of the index 1
                        ' offsets, and Je2 widens y as Je1 widens x. Example p1.b=100, Je1=10
                        ' gives x=55.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, (p1.b + Je1) / 2, (p1.h + Je2) / 2, 0, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 2, 1)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 1)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 4, 2)
                    Case e_cmbprf.U1to702_702_
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, -(p1.b + Je1) / 2, -(p1.h + Je2) / 2, 0, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 2, 1)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 3, 1)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 4, 2)
                    Case e_cmbprf.U1to4101_4101
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        ' x uses p2.h against p1.b and y is (p1.h - p1.tf)/2; U1to4102 repeats
                        ' this, mirrors 2 and 3 in Y into 4 and 5, and keeps rot at rad90.
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, -(p1.b + p2.h) / 2, (p1.h - p1.tf) / 2, 0, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 2)
                        rot = Math.PI
                    Case e_cmbprf.U1to4102
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 1, 0, 0, 0, 0)
                        OpCmbPrf_Aj_ChgRep(nbOp, LstOp, 2, -(p1.b + p2.h) / 2, (p1.h - p1.tf) / 2, 0, 0)
                        OpCmbPrf_Aj_SymX(nbOp, LstOp, 3, 2)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 4, 2)
                        OpCmbPrf_Aj_SymY(nbOp, LstOp, 5, 3)
                End Select
        End Select
    End Sub

End Module
