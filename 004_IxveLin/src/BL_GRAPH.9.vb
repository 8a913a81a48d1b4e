' Manages the display options for gusset elevation drawings and checks buttons against the gusset
' outline. ElevGOU_Gcfg loads saved options into a t_OptAffGOUSSET. ElevGOU_affi copies those
' options onto a form, and ElevGOU_recu reads the form back and saves it under the same section
' and keys. ElevGOU_OPTGRA_Load instead fills the options from one line already split into the
' shared xac/xai arrays. Dimension choices are stored as -3..3 and shown as combo indexes 0..6.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports IxveLin.Math2d
Imports IxveLin.COMMUN
Partial Module BL_GRAPH
#Region "Affichage des cotes et graph axes/trous"

    ''' <summary>
    ''' Key is in xac(2) and values start at position 3, so the caller must have split the line into
    ''' xac/xai first. Underscores in stored texts become spaces.
    ''' </summary>
    Public Sub ElevGOU_OPTGRA_Load(ByRef o As BL_GRAPH.t_OptAffGOUSSET)
        Select Case xac(2)
            Case "BOUTXT" : o.txtGOU_BOU = Replace(xac(3), "_", Chr(32))
            Case "COINTXT" : o.txtGOU_COIN = Replace(xac(3), "_", Chr(32))
            Case "BORDTXT" : o.txtGOU_BORD = Replace(xac(3), "_", Chr(32))
            Case "BOU" : o.B_axe = (xai(3) <> 0) : o.B_trou = (xai(4) <> 0)
            Case "COTBOU" : o.cotBouX = xai(3) : o.cotBouY = xai(4)
            Case "COTGOU" : o.cotGouX_Maxi = xai(3) : o.cotGouY_Maxi = xai(4) : o.cotGouX_Points = xai(5) : o.cotGouY_Points = xai(6)
            Case "COTGOU2" : o.cotGouY_Av = xai(3) : o.cotGouY_Ar = xai(4)
            Case "COTTXT_DIRH" : o.cotTxtTjHoriz = xai(3) <> 0
        End Select
    End Sub
    ''' <summary>
    ''' Appends seven entries: "#-784#" messages numbered 3 down to 1, "none", then "#-785#" 1 to 3.
    ''' Index is v+3, so v=0 selects "none" (index 3) and v=-2 selects index 1. Items are not
    ''' cleared, so a second call on the same combo repeats the list.
    ''' </summary>
    Private Sub ElevGOU_affiCMBy(ByRef cmb As ComboBox, ByRef v As Short)
        Dim i As Short
        With cmb
            With .Items
                For i = 3 To 1 Step -1
                    .Add(MsgNum("#-784#" & i))
                Next
                .Add(MsgNum("#-673#")) 'None
                For i = 1 To 3
                    .Add(MsgNum("#-785#" & i))
                Next
            End With
            .SelectedIndex = v + 3
        End With
    End Sub
    ''' <summary>
    ''' Same seven-entry layout and v+3 mapping as the Y combo, using the "#-663#"/"#-664#"
    ''' messages.
    ''' </summary>
    Private Sub ElevGOU_affiCMBx(ByRef cmb As ComboBox, ByRef v As Short)
        Dim i As Short
        With cmb
            With .Items
                For i = 3 To 1 Step -1
                    .Add(MsgNum("#-663#" & i))
                Next
                .Add(MsgNum("#-673#")) 'None
                For i = 1 To 3
                    .Add(MsgNum("#-664#" & i))
                Next
            End With
            .SelectedIndex = v + 3
        End With
    End Sub

    ''' <summary>
    ''' Form controls are reached by name at run time through the late-bound f. For a Boolean
    ''' option, CInt gives -1 and Abs makes it 1, so the box is checked.
    ''' </summary>
    Public Sub ElevGOU_affi(ByRef f As Object, ByRef attTYP As e_JType, ByRef o As BL_GRAPH.t_OptAffGOUSSET)
        'bouton
        f.chkElevPBou_Axes.Checked = (System.Math.Abs(CInt(o.B_axe)) <> 0)
        f.chkElevPBou_Trous.Checked = (System.Math.Abs(CInt(o.B_trou)) <> 0)
        f.cmbTXTGOU_BOU.Text = o.txtGOU_BOU
        f.cmbTXTGOU_COIN.Text = o.txtGOU_COIN
        f.cmbTXTGOU_BORD.Text = o.txtGOU_BORD


        'cotes
        ElevGOU_affiCMBx(f.cmbELEV_PGOU_CotX_Maxi, o.cotGouX_Maxi)
        ElevGOU_affiCMBy(f.cmbELEV_PGOU_CotY_Maxi, o.cotGouY_Maxi)

        ElevGOU_affiCMBx(f.cmbELEV_PGOU_CotX_Points, o.cotGouX_Points)
        ElevGOU_affiCMBy(f.cmbELEV_PGOU_CotY_Points, o.cotGouY_Points)

        ElevGOU_affiCMBx(f.cmbELEV_PBOU_cotX, o.cotBouX)
        ElevGOU_affiCMBy(f.cmbELEV_PBOU_cotY, o.cotBouY)

        ElevGOU_affiCMBy(f.cmbELEV_PGOU_CotAv, o.cotGouY_Av)
        ElevGOU_affiCMBy(f.cmbELEV_PGOU_CotAr, o.cotGouY_Ar)
        f.chkELEV_Pcot_TextTjHoriz.Checked = (System.Math.Abs(CInt(o.cotTxtTjHoriz)) <> 0)

    End Sub
    ''' <summary>
    ''' Reverses ElevGOU_affi: index 5 gives 2 and index 0 gives -3. A combo with no selection
    ''' (index -1) yields -4.
    ''' </summary>
    Public Sub ElevGOU_recu(ByRef f As Object, ByRef attTYP As e_JType, ByRef o As BL_GRAPH.t_OptAffGOUSSET)
        Dim s As String
        Dim sec As String

        ' Section is "ML_ATT" plus the two-digit type, e.g. type 7 gives "ML_ATT07". ElevGOU_Gcfg
        ' builds the same name, so saved values are found again.
        sec = "ML_ATT" & VB6.Format(attTYP, "00") 'txt historique

        'bouton
        o.B_axe = f.chkElevPBou_Axes.Checked
        o.B_trou = f.chkElevPBou_Trous.Checked
        o.txtGOU_BOU = f.cmbTXTGOU_BOU.Text
        o.txtGOU_COIN = f.cmbTXTGOU_COIN.Text
        o.txtGOU_BORD = f.cmbTXTGOU_BORD.Text

        'cotes
        With f
            o.cotBouX = .cmbELEV_PBOU_cotX.SelectedIndex - 3
            o.cotBouY = .cmbELEV_PBOU_cotY.SelectedIndex - 3

            o.cotGouX_Maxi = .cmbELEV_PGOU_CotX_Maxi.SelectedIndex - 3
            o.cotGouY_Maxi = .cmbELEV_PGOU_CotY_Maxi.SelectedIndex - 3
            o.cotGouX_Points = .cmbELEV_PGOU_CotX_Points.SelectedIndex - 3
            o.cotGouY_Points = .cmbELEV_PGOU_CotY_Points.SelectedIndex - 3

            o.cotGouY_Av = .cmbELEV_PGOU_CotAv.SelectedIndex - 3
            o.cotGouY_Ar = .cmbELEV_PGOU_CotAr.SelectedIndex - 3
            o.cotTxtTjHoriz = .chkELEV_Pcot_TextTjHoriz.Checked

        End With


        '---------------------------------------Sauvegarde des choix utilisateurs 
        '------------Bouton

        s = "ELEV.PGOU_"

        ' Both flags go on one key separated by a space, matching the two values GCfgLstInt reads
        ' back.
        WCfgStr(sec, s & "BOU", o.B_axe & " " & o.B_trou)    'graph
        WCfgStr(sec, s & "BOUTXT", o.txtGOU_BOU)              'texte
        WCfgStr(sec, s & "COINTXT", o.txtGOU_COIN)
        WCfgStr(sec, s & "BORDTXT", o.txtGOU_BORD)

        ' ------------Cotes
        WCfgLstInt(sec, s & "COTBOU", o.cotBouX, o.cotBouY)
        WCfgLstInt(sec, s & "COTGOU", o.cotGouX_Maxi, o.cotGouY_Maxi, o.cotGouX_Points, o.cotGouY_Points)
        WCfgLstInt(sec, s & "COTGOU2", o.cotGouY_Av, o.cotGouY_Ar)
        ' CShort(True) is -1, so 0 or -1 is stored; on reading, any non-zero value counts as true.
        WCfgLstInt(sec, s & "COTTXT_DIRH", CShort(o.cotTxtTjHoriz))

    End Sub
    ''' <summary>
    ''' Default strings passed to GCfgLstInt apply when a key is absent. The dimension combos then
    ''' get their values back through ElevGOU_affi.
    ''' </summary>
    Public Sub ElevGOU_Gcfg(ByRef attTYP As e_JType, ByRef o As BL_GRAPH.t_OptAffGOUSSET)
        Dim s As String
        Dim sec As String
        'lecture stockee eventuellement 
        s = "ML_ATT" & VB6.Format(attTYP, "00") 'txt historique

        '-----Elev1
        sec = "ELEV.PGOU_"

        'texte
        o.txtGOU_BOU = GCfgStr(s, sec & "BOUTXT")
        o.txtGOU_COIN = GCfgStr(s, sec & "COINTXT")
        o.txtGOU_BORD = GCfgStr(s, sec & "BORDTXT")

        GCfgLstInt(s, sec & "BOU", "0 -1", o.B_axe, o.B_trou)

        GCfgLstInt(s, sec & "COTBOU", "", o.cotBouX, o.cotBouY)
        GCfgLstInt(s, sec & "COTGOU", "-1 -1", o.cotGouX_Maxi, o.cotGouY_Maxi, o.cotGouX_Points, o.cotGouY_Points)
        GCfgLstInt(s, sec & "COTGOU2", "", o.cotGouY_Av, o.cotGouY_Ar)
        ' DecompCfgStr leaves its parsed integers in xai, so the flag is taken from xai(1) right
        ' after the call.
        DecompCfgStr(sec & "COTTXT_DIRH", "", False, s)
        o.cotTxtTjHoriz = xai(1) <> 0

    End Sub
#End Region

#Region "Verif coliision gousset/bouton"
    ''' <summary>
    ''' Arrays are 1-based and p holds Np polygon points. Each button is classed by its centre.
    ''' Pairs are compared once each, with j below i.
    ''' </summary>
    Public Sub Verif_Bou_Gousset(ByRef Np As Int16, ByRef p() As point2D, ByRef nbou As Int16, ByRef bou() As t_BOUgou, Optional ByRef NoPince As Boolean = False,
        Optional ByRef nBou_Ext As Int16 = 0, Optional ByRef nBou_Pince As Int16 = 0, Optional ByRef nBou_Colli As Int16 = 0)
        'Vérifier que chaque bouton et dans le polygone et qu;il n'y a aucune collision entre les boutons
        'NoPince = true => pas de verif de collision entre les boutons et les pinces 
        nBou_Ext = 0 : nBou_Pince = 0 : nBou_Colli = 0
        For i As Int16 = 1 To nbou
            Dim p1 = xy2p(bou(i).xg, bou(i).yg)
            bou(i).pos = PtSurPoly2D(p1, p, Np)
            If bou(i).pos <> e_PosSurPoly2d.ext_Poly And Not NoPince Then
                ' Unless NoPince is set, a button that is not outside is tested again with margin
                ' 1.5×dtr−0.0005 (dtr 10 gives 14.9995). If it is not clearly inside with that
                ' margin, it is counted as near the edge.
                Dim m = PtSurPoly2D(p1, p, Np, 1.5 * bou(i).dtr - 0.0005)
                bou(i).pos = If(m <> e_PosSurPoly2d.int_poly, e_PosSurPoly2d.sur_poly, e_PosSurPoly2d.int_poly)
            End If

            Select Case bou(i).pos
                Case e_PosSurPoly2d.sur_poly
                    nBou_Pince += 1
                Case e_PosSurPoly2d.ext_Poly
                    nBou_Ext += 1
            End Select

            Dim p2 = xy2p(bou(i).xg, bou(i).yg)
            Dim d2 = bou(i).dia
            For j As Int16 = 1 To i - 1
                Dim p3 = xy2p(bou(j).xg, bou(j).yg)
                Dim d3 = bou(j).dia
                Dim mi2 = dist_2P(p2, p3)
                ' Collision when the centre distance is below dia(i)+dia(j), e.g. diameters 10 and
                ' 12 at distance 20 collide because 20 < 22.
                If mi2 < d2 + d3 Then
                    nBou_Colli += 1
                End If
            Next
        Next

    End Sub
#End Region
End Module
