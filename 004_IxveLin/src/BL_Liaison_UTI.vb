' Reads and writes UTI exchange files for the attachment points (PtqAtt) and draws the portal
' frame view with its labels. Shared arrays of bars, nodes and geometries feed
' UTI2_TracerPortique, which draws bars, node labels and attachment symbols and gets their texts
' from the UTI2_Label* functions. UTI_BL4_SEC fills section_tmp so that profile labels can be
' built. The save routines append numbered records to the open file savUTI_nufic, and the load
' routines read values back by position through xai, xad and xac, so the two sides must keep the
' same positions. savUTI_blkBOU and savUTI_blkSEC reset the line counter before the savUTIBOU and
' savUTISEC lines of each block are written.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module BL_Liaison_UTI
	
	'BIBLIOTHEQUE DES INSTRUCTIONS D'ECHANGE AVEC LE MODULE 'UTI' 
	
	Public Const UTI_nblin_AFF As Short = 23 'Nb max de lignes pour un boulon ou une section
	Public Const UTI_nbcolN_AFF As Short = 10
	Public Const UTI_nblin_GOU As Short = 4
	
	''' <summary>
	''' Node table, sized for 200 entries; the drawing loops start at index 1.
	''' </summary>
	Public Nodes(200) As t_node
    ''' <summary>
    ''' Bar table; an index here is the bar number that is also used for jzz, ngr and beta.
    ''' </summary>
    Public bar(300) As Tbar
    ''' <summary>
    ''' Geometry text per geometry number: a profile name, optionally followed by a space and a
    ''' numeric value that UTI_BL4_SEC and UTI2_LabelBAR split off.
    ''' </summary>
    Public geoprof(300) As String
    ''' <summary>
    ''' Geometry code per geometry number; UTI_BL4_SEC treats 1007, 1008 and 1009 specially and
    ''' handles every other code alike.
    ''' </summary>
    Public codGeo(300) As Short
    ''' <summary>
    ''' Section rotation read by bar number in UTI_BL4_SEC, not by geometry number.
    ''' </summary>
    Public beta(300) As Short
    Public vgeo(300, 10) As Single
    ''' <summary>
    ''' Support number per node; UTI2_LabelNOE shows it only when it is greater than zero.
    ''' </summary>
    Public nuapp(200) As Short
    Public NbGeo, nbnoe, nbbar As Short
	''' <summary>
	''' Number of nodes whose labels UTI2_TracerPortique draws.
	''' </summary>
	Public UTI2_nn As Short

	''' <summary>
	''' Drawing extents; UTI2_TracerPortique widens them by 1 on each side before calling Gshow.
	''' </summary>
	Public UTI2_Xmin, UTI2_Xmax, UTI2_Ymin, UTI2_Ymax As Single
	Public UTI_AffNumBar, UTI_AffNumGro, UTI_AffNomPrf, UTI_Disp_FictiveBeams As Boolean
	Public UTI_AffNumNoe, UTI_AffNumApp As Boolean
	''' <summary>
	''' Work ratio display mode for attachment labels: 0 never, 1 always, 2 only when the ratio is
	''' above 1.
	''' </summary>
	Public UTI_AffTxTrv As Short
	
	''' <summary>
	''' Column definitions loaded by ATP_AffTAB_Charger; ValTabAtP reads them from index 2 upward.
	''' </summary>
	Public AtPDon_Tabs(30) As t_Column_table
	Public AtPDon_NbTab As Short
	Public ATP_AffTAB As Boolean
	Public ATP_AffTAB_Nom As String
	''' <summary>
	''' Bolt diameter filter for attachment labels; 0 shows every diameter.
	''' </summary>
	Public UTI2_LabelATT_dia As Short
	'*************************************************

	Public Structure Tbar
		''' <summary>
		''' Geometry number, used to index geoprof and codGeo.
		''' </summary>
		Dim igeo As Short
		Dim irel As Short
		Dim cod As Short
		Dim numat As Byte
		Dim nurev As Byte
		''' <summary>
		''' Zero makes UTI2_TracerPortique draw the bar thin and dashed.
		''' </summary>
		Dim NB_métré As Short
		''' <summary>
		''' Profile combination code; zero means a single profile, and a negative value puts a "-"
		''' before the profile name in the bar label.
		''' </summary>
		Dim jcod As e_cmbprf
		Dim Jprf2_Num As Short
		Dim Mode_DiaBou As Short
		Dim Egousset As Short
		Dim PosSecY As Byte
		Dim DySec As Single
	End Structure

	Public Structure t_node
		Dim nom As String
	End Structure
	
	''' <summary>
	''' Copies the shape dimensions from the parsed record; the positions match the "_DIM" line
	''' written by savUTI_WSec, whose first number is the type.
	''' </summary>
	Public Sub BLUTI_LoadSEC_Dim(ByRef sec As t_section)
		'
		With sec.pro
			.typ = xai(1)
			.B = xad(2)
			.h = xad(3)
			.Tf = xad(4)
			.tw = xad(5)
			.r = xad(6)
		End With
	End Sub
	
	Public Sub BLUTI_LoadSEC_Prf(ByRef sec As t_section)
		' Position 2 holds the profile number, because savUTI_WSec writes the adjustment value
		' first and the profile number second.
		sec.nuprf = xai(2)
	End Sub
	
	Public Sub BLUTI_LoadSEC_car1(ByRef sec As t_section)
		'
		With sec.car
			' Positions 1 to 7 follow the order of the "_CAR1" line written by savUTI_WSec.
			.a = xad(1)
			.It = xad(2)
			.iy = xad(3)
			.Iz = xad(4)
			.sp = xad(5)
			.Avz = xad(6)
			.Avy = xad(7)
		End With
	End Sub
	Public Sub BLUTI_LoadSEC_car2(ByRef sec As t_section)
		'
		With sec.car
			' Positions 1 to 5 follow the order of the "_CAR2" line written by savUTI_WSec.
			.WelYi = xad(1)
			.WelYs = xad(2)
			.WelZ = xad(3)
			.Wply = xad(4)
			.Wplz = xad(5)
		End With
	End Sub
	
	''' <summary>
	''' Clears the error flag of every attachment point before checking it, so a flag from an
	''' earlier check does not stay set once its cause is gone.
	''' </summary>
	Public Sub PtqAtt_ToutVerif()
		Dim nuatt As Short
		
		For nuatt = 1 To NbPtqAtt
			PtqAtt(nuatt).err = False
			Call PtqAtt_Verif(nuatt)
		Next nuatt
	End Sub

    ''' <summary>
    ''' Sets .err only when a message is produced and never clears it; PtqAtt_ToutVerif clears it
    ''' first.
    ''' </summary>
    Public Sub PtqAtt_Verif(ByVal nuatt As Short, Optional ByRef msgerr As String = "")

        Dim typ As e_JType
        Dim nugrp As Short
        Dim i As Short
        Dim ngrp As Short
        With PtqAtt(nuatt)
            msgerr = ""
            typ = .JType
            'Si nugrp<>0 =>Groupe d'attaches
            If .nugrp > 0 Then
                nugrp = .nugrp
                ngrp = 0
                ' Counts every attachment point of the same group, this one included; a group of
                ' more than 40 members gets an error message.
                For i = 1 To NbPtqAtt
                    If PtqAtt(i).nugrp = nugrp Then ngrp = ngrp + 1
                Next i
                If ngrp > 40 Then msgerr = msgerr & vbCr & msgout(-540, "MELODY Attaches", 40, "")
            End If
            '------------
            If StrLeft(msgerr, vbCr, False) Then msgerr = Mid(msgerr, 2)
            ' The message is built with a vbCr before each entry, so the leading one is stripped
            ' first; any text left marks the attachment point as in error.
            If msgerr > "" Then .err = True
        End With
    End Sub

    Public Sub ATP_WCfgTab()
        ' Stores the table display flag and the table file name in the configuration under
        ' "AFF.ATP_TAB".
        Call WCfgTab(Prog, "AFF.ATP_TAB", ATP_AffTAB, ATP_AffTAB_Nom)
    End Sub

    Public Sub ATP_AffTAB_Charger()
        ' A missing table file clears both the file name and the display flag, so ValTabAtPDon is
        ' never reached with stale columns.
        If FichierExiste(ATP_AffTAB_Nom, False) Then
            Call tab_load(ATP_AffTAB_Nom, AtPDon_NbTab, AtPDon_Tabs)
        Else
            ATP_AffTAB_Nom = ""
            ATP_AffTAB = False
        End If
    End Sub

    ''' <summary>
    ''' Draws in a fixed order: frame setup, template, view window, bars, nodes, attachment symbols;
    ''' printing or file output is finished with gAlpha, while the screen is left open.
    ''' </summary>
    Public Sub UTI2_TracerPortique(ByRef qqtyp As e_Periph_graph, Optional ByRef fic As String = "")

        Dim Jbart, JbarP, JbarS, i As Short
        Dim flab As Single
        Dim bou(10) As point2D
        Dim msk As point2D
        Dim pt2 As point2D
        Dim lorg As Short
        Dim nbsym As Short
        Dim labA, labB As String
        Dim NoArx As String = ""
        Dim NoDta As String = ""
        Dim NoLab1 As String = ""
        Call DecompNomFic(ficlia, NoArx, NoDta, ficref, NoLab1)
        '_________________________________________________________________
        Call Ginit(qqtyp, fic)
        '_________________________________________________________________
        Select Case Aff_Tpl(nutpl)
            Case e_tpl_type.BA_Norm : Call TPL_draw(e_Periph_graph.impr)
            Case e_tpl_type.ML_Norm : Call MLcartouche(e_Periph_graph.impr)
            Case e_tpl_type.Auc : Call Aff_Titre_Graphique(e_Periph_graph.impr)
        End Select
        ' Widens the view window by one unit on each side so that bars on the edge and their
        ' labels stay inside it.
        Call Gshow(UTI2_Xmin - 1, UTI2_Xmax + 1, UTI2_Ymin - 1, UTI2_Ymax + 1)
        '_________________________________________________________________
        'TRACE DES BARRES
        
        For Jbart = 1 To Nb
            ' Columns 1 and 2 of jzz hold the start and end node of the bar; a bar with either
            ' node at zero is skipped.
            JbarP = jzz(Jbart, 1) : JbarS = jzz(Jbart, 2)
            If (JbarP > 0) And (JbarS > 0) Then
                ' The pen is set again for each bar, before the dashed style of that bar is
                ' chosen.
                Call PEN_set(penCM1, False, False)
                'GLIGNES CONTINUES (Tirets)
                If bar(Jbart).NB_métré = 0 Then Call GDrawWidth(1) : Call GDrawStyle(e_drawstyle.Tiret)
                Call GLine(xzz(JbarP), yzz(JbarP), xzz(JbarS), yzz(JbarS))
                'gLabel des NUMEROS de BARRES et de GROUPES
                If UTI_AffNumBar Or UTI_AffNumGro Or UTI_AffNomPrf Then
                    labA = UTI2_LabelBAR(Jbart)
                    If labA > "" Then
                        ' The bar label is centred on the midpoint of the two end nodes.
                        msk.x = (xzz(JbarP) + xzz(JbarS)) / 2 : msk.y = (yzz(JbarP) + yzz(JbarS)) / 2
                        Call glorg(CONSTANT.e_lorg.mil_milieu) : Call GmoveP(msk)
                        Call FNT_set(fntBAR)
                        Call glabel(labA)
                    End If
                End If
            End If
        Next Jbart
        '_________________________________________________________________
        'TRACE DES NOEUDS
        Call GDrawStyle(e_drawstyle.plein)
        If UTI_AffNumNoe Or UTI_AffNumApp Then
            Call FNT_set(fntNOE)
            ' Node labels are placed at the node coordinates, for nodes 1 to UTI2_nn.
            For Jbart = 1 To UTI2_nn
                Call gmove(xzz(Jbart), yzz(Jbart))
                labA = UTI2_LabelNOE(Jbart)
                If labA > "" Then Call glabel(labA)
            Next Jbart
        End If

        '_________________________________________________________________
        'TRACE DES ATTACHES
        If AttAff Then
            For Jbart = 1 To NbPtqAtt
                With PtqAtt(Jbart)
                    ' Masked attachment points are skipped, and so are those for which Att_Symbol
                    ' gives no symbol.
                    If Not .msk Then
                        If Att_Symbol(Jbart, nbsym, bou, msk, pt2, lorg, flab) Then
                            ' An attachment point in error is drawn in red with three times the
                            ' usual pen width of its type.
                            If PtqAtt(Jbart).err Then 'Attache en ERREUR!!! (pltaf)
                                Call Gcolor(ColorTranslator.ToOle(System.Drawing.Color.Red))
                                Call GDrawWidth(OptAffAtt(.JType).Pen.DrawWidth * 3)
                            Else
                                Call Gcolor(OptAffAtt(.JType).Pen.DrawColor)
                                Call GDrawWidth(OptAffAtt(.JType).Pen.DrawWidth)
                            End If
                            '_____________________________________________________________
                            For i = 1 To nbsym
                                Call GLine(bou(i).x, bou(i).y, bou(i + 1).x, bou(i + 1).y)
                            Next i
                            '_____________________________________________________________
                            labB = UTI2_LabelATT(Jbart)
                            If labB > "" Then
                                ' msk and lorg come from Att_Symbol and set the label position and
                                ' its anchor.
                                Call glorg(lorg) : Call GmoveP(msk)
                                Call FNT_set(fntATT)
                                Call glabel(labB)
                            End If
                        End If
                    End If
                End With
            Next Jbart
        End If
        '_________________________________________________________________
        If qqtyp <> e_Periph_graph.ecran Then gAlpha()
    End Sub
    'Textes affichés avec les noeuds !!!Pas de lbl spécifiques!!!
	Public Function UTI2_LabelNOE(ByRef i As Short) As String
		' Example: node 5 with support 2 and both options set gives "5-2", because the negated
		' support number brings its own minus sign.
		Dim NoAffNoe As String

		NoAffNoe = ""
		If UTI_AffNumNoe Then NoAffNoe = CStr(i)
		If (UTI_AffNumApp) And (nuapp(i) > 0) Then NoAffNoe = NoAffNoe & CStr(-nuapp(i))
		UTI2_LabelNOE = NoAffNoe
	End Function
	''
	
	Public Function UTI2_LabelBAR(ByRef i As Short) As String
		Dim NoAffBar As String
		Dim Num As Short
        Dim sta As Boolean
		Dim igpo As Short
		Dim jgeo As Short
		Dim rot As Single
		Dim Ajust As Single
		Dim Gpo As String
    
		' Example: bar 12 in group 3 with both numbering options set gives "12 -3"; the profile
		' name, if asked for, follows without a space.
		NoAffBar = ""
		If UTI_AffNumBar Then NoAffBar = CStr(i)
		If UTI_AffNumGro Then NoAffBar = NoAffBar & VB.Chr(32) & CStr(-ngr(i))
		
		If UTI_AffNomPrf And (bar(i).igeo <> 0) Then
            ' Called for its side effect: it fills section_tmp, which the single profile path
            ' below uses for the section label.
            Call UTI_BL4_SEC(i, rot, sta, False)
            If bar(i).jcod <> 0 Then
                Gpo = geoprof(bar(i).igeo)
                If Gpo > "" Then
                    ' The geometry text is split at its first space into the profile name and a
                    ' numeric value; with no space the text is not used and no profile name is
                    ' added.
                    igpo = InStr(Gpo, " ")
                    If igpo > 0 Then
                        Ajust = CSng(Mid(Gpo, igpo))
                        Gpo = Left(Gpo, igpo - 1)
                        ' jgeo is passed as 0 before the call to profenr.
                        jgeo = 0 'valeur quelconque 0,1 ou 2...(<=> axe y)
                        Call profenr(Gpo, Ajust, Num, jgeo)
                        If bar(i).jcod < 0 Then NoAffBar = NoAffBar & "-"
                        ' The combined profile name is built from the combination code, the
                        ' profile number returned by profenr and the second profile number of the
                        ' bar.
                        NoAffBar = NoAffBar & PrfCmb_Module.QNomPrfCmb(bar(i).jcod, Num, bar(i).Jprf2_Num, 0, 0, "", 0, "")
                    End If
                End If
            Else
                ' Single profile: the label comes from section_tmp as filled by UTI_BL4_SEC.
                NoAffBar = NoAffBar & LibelléSection(section_tmp, False, 1, 1000, False, -1)
            End If
        End If
		UTI2_LabelBAR = NoAffBar
	End Function

    '-----------------------------------------------------------------------------
    Public Sub UTI_BL4_SEC(ByRef nubar As Short, ByRef rot_sec As Single, ByRef doubl As Boolean, Optional ByRef FinBar As Boolean = False)

        Dim ngam As Short
        Dim prf As String, caf As Short, nugeo As Short
        Dim geom As Single
        Dim Caferr As Short

        prf = ""
        nugeo = bar(nubar).igeo
        ' The geometry text is split at its first space; geom keeps the number after it and prf
        ' the name before it.
        If geoprof(nugeo) > "" Then
            prf = geoprof(nugeo)
            caf = InStr(prf, " ")
            If caf > 0 Then
                geom = CSng(Mid(prf, caf))
                prf = Left(prf, caf - 1)
            End If
        End If
        If bar(nubar).jcod <> 0 Then
            Select Case bar(nubar).jcod
                ' These combination codes give a doubled section with no rotation.
                Case e_cmbprf.form2LP, e_cmbprf.form2LG, e_cmbprf.form2LG_U1, e_cmbprf.form2LP_U1, e_cmbprf.form2LG_U2, e_cmbprf.form2LP_U2, e_cmbprf.form2LP_R, e_cmbprf.form2LG_R
                    doubl = True
                    rot_sec = 0
                ' These combination codes give a doubled section turned by 180 degrees.
                Case e_cmbprf.form2LP_V, e_cmbprf.form2LG_V, e_cmbprf.form2LP_V1, e_cmbprf.form2LP_V2, e_cmbprf.form2LG_V1, e_cmbprf.form2LG_V2, e_cmbprf.form2LP_RR, e_cmbprf.form2LG_RR
                    doubl = True
                    rot_sec = 180
                Case e_cmbprf.formud
                    doubl = True
                    wStrRight(prf, "_")
                    rot_sec = 0
                Case Else
                    ' Any other combination code leaves section_tmp, rot_sec and doubl unchanged.
                    Exit Sub
            End Select
        Else
            Select Case codGeo(nugeo)
                Case 1007
                    rot_sec = beta(nubar)
                    doubl = True
                ' Code 1008 loads the properties straight from the name without the range lookup,
                ' and leaves rot_sec unchanged.
                Case 1008
                    doubl = False
                    Call profcar_metre(prf, geom, section_tmp.nuprf, section_tmp.car, section_tmp.pro, Caferr)
                    Exit Sub
                Case 1009
                    doubl = False
                ' Every other geometry code takes the rotation of the bar and loads the properties
                ' only when a profile name exists; the range lookup below is skipped.
                Case Else
                    rot_sec = beta(nubar)
                    If prf > "" Then Call profcar_metre(prf, geom, section_tmp.nuprf, section_tmp.car, section_tmp.pro, Caferr)
                    Exit Sub
            End Select
        End If

        ' Reached only for doubled combinations and codes 1007 and 1009; when the range found has
        ' n0 equal to 1, its Nom1 replaces the profile name before the properties are loaded.
        ngam = QnuGam(prf)
        If gam(ngam).n0 = 1 Then prf = Trim(gam(ngam).Nom1)
        Call profcar_metre(prf, geom, section_tmp.nuprf, section_tmp.car, section_tmp.pro, Caferr)

    End Sub
    '-----------------------------------------------------------------------------

    Public Function UTI2_LabelATT(ByRef nuATP As Short) As String

        ' Builds the attachment label from up to five optional parts, in this order: number and
        ' group, work ratio, bolts, sections, table values.
        Dim NoAffAtt, txtbou As String
        Dim NoBou As String = ""
        Dim i, Nb As Short
        Dim Lc, ngpo, NOr As Short
        Dim ok As Boolean
        Dim ngp As Short
        Dim ngp_nb As Short
        Dim NbBouAff As Short
        Dim BouLib(20) As String
        Dim BouDia(20) As Short
        Dim BouNbr(20) As Short
        Dim BouCls(20) As Single

        NOr = nuATP

        NoAffAtt = ""
        If Att_AffNum Then NoAffAtt = CStr(nuATP)
        If (Att_AffGrp) And PtqAtt(NOr).nugrp > 0 Then
            NoAffAtt = NoAffAtt & "-" ' Numéro du point en Barre??)

            ' The index counts attachment points 1 to nuATP of the same type and group, so it is
            ' the rank of this one among them. Example: the third such point in group 2, numbered
            ' 7, gives "7-3/2".
            If Att_AffGrp_Index Then
                For ngp = 1 To nuATP
                    If PtqAtt(ngp).JType = PtqAtt(NOr).JType And PtqAtt(ngp).nugrp = PtqAtt(NOr).nugrp Then
                        ngp_nb = ngp_nb + 1
                    End If
                Next ngp
                NoAffAtt = NoAffAtt & CStr(ngp_nb) & "/"
            End If
            NoAffAtt = NoAffAtt & CStr(PtqAtt(NOr).nugrp)
        End If

        '--------------------
        'Boulons'
        '--------------------
        If PtqAtt(NOr).BLK_res Then
            Select Case UTI_AffTxTrv
                Case 0 : ok = False
                Case 1 : ok = True
                Case 2 : ok = (PtqAtt(NOr).txtrv > 1)
            End Select
            ' The ratio is shown as a rounded percentage: 1.234 gives " 123%".
            If ok Then NoAffAtt = NoAffAtt & VB.Chr(32) & CStr(Math.Round(PtqAtt(NOr).txtrv * 100, 0)) & "%"
        End If

        '----------------
        'Affichage boulons'
        '----------------
        If Att_AffBou Then
            ' When lengths are shown or a diameter filter is set, each bolt line is listed on its
            ' own, and only lines of the filtered diameter are kept when the filter is nonzero.
            If Att_AffBOU_Lng Or UTI2_LabelATT_dia <> 0 Then
                For Nb = 1 To CMN_PTQ_ATT.PtqAtt(NOr).nbLstBou
                    If UTI2_LabelATT_dia = 0 Or UTI2_LabelATT_dia = PtqAtt(NOr).LstBou(Nb).dia Then
                        NoAffAtt = NoAffAtt & VB.Chr(32) & PtqAtt_LibBouLst(nuATP, Nb, False, False, Att_AffBOU_Lng)
                    End If
                Next Nb
            Else
                NbBouAff = 0
                ' Otherwise bolt lines with the same name, diameter and class are merged and their
                ' counts added. Example: lines of 4 and 2 identical bolts give one entry with
                ' count 6.
                For Nb = 1 To PtqAtt(NOr).nbLstBou
                    Lc = Nb : ok = False
                    For ngpo = 1 To NbBouAff
                        If BouLib(ngpo) = PtqAtt(NOr).LstBou(Lc).lib_Renamed And BouDia(ngpo) = PtqAtt(NOr).LstBou(Lc).dia And BouCls(ngpo) = PtqAtt(NOr).LstBou(Lc).cls Then
                            ok = True
                            BouNbr(ngpo) = BouNbr(ngpo) + PtqAtt(NOr).LstBou(Lc).Nbr
                            Exit For
                        End If
                    Next ngpo
                    If Not ok Then
                        NbBouAff = NbBouAff + 1
                        BouNbr(NbBouAff) = PtqAtt(NOr).LstBou(Lc).Nbr
                        ' If no match was found, the search loop leaves ngpo one past the old
                        ' count, which is the new NbBouAff, so the new entry fills that slot.
                        BouLib(ngpo) = PtqAtt(NOr).LstBou(Lc).lib_Renamed
                        BouDia(ngpo) = PtqAtt(NOr).LstBou(Lc).dia
                        BouCls(ngpo) = PtqAtt(NOr).LstBou(Lc).cls
                    End If
                Next Nb
                txtbou = ""
                For ngpo = 1 To NbBouAff
                    ' Each merged entry gives text in the form: space, count, bolt name, diameter,
                    ' space, class.
                    txtbou = txtbou & VB.Chr(32) & CStr(BouNbr(ngpo))
                    txtbou = txtbou & BouLib(ngpo) & CStr(BouDia(ngpo))
                    txtbou = txtbou & VB.Chr(32) & ChgComma(CStr(BouCls(ngpo)), "", "", "", "", "", "")
                Next ngpo
                NoAffAtt = NoAffAtt & txtbou
            End If
        End If


        '--------------
        'Affichage Sections
        '--------------
        Select Case Att_AffSec
            Case 1 : Call sec(nuATP, 1, NoBou)
                NoAffAtt = NoAffAtt & VB.Chr(32) & NoBou
            Case 2 : For i = 1 To PtqAtt(NOr).nbLstSec
                    Call sec(nuATP, i, NoBou)
                    NoAffAtt = NoAffAtt & VB.Chr(32) & NoBou
                Next i
        End Select
        '--------
        'TABLEAU
        '--------
        If ATP_AffTAB Then NoAffAtt = NoAffAtt & VB.Chr(32) & ValTabAtPDon(nuATP)
        ' Trim removes the leading space that appears when the number is not shown.
        UTI2_LabelATT = Trim(NoAffAtt)
    End Function


    ''' <summary>
    ''' Builds the text of section i of an attachment point: an optional count (only when above 1),
    ''' the name, an optional "x" and length, and an optional material name.
    ''' </summary>
    Public Sub sec(ByRef nuATP As Short, ByRef i As Short, ByRef nsec As String)
        With PtqAtt(nuATP)
            nsec = ""
            If .LstSec(i).Nb > 1 And Att_AffSec_Nbr Then nsec = CStr(.LstSec(i).Nb)
            nsec = nsec & .LstSec(i).nomSEC
            If Att_AffSec_Lng And .LstSec(i).lng > 0 Then nsec = nsec & "x" & valDIM(.LstSec(i).lng, False, False)
            If Att_AffSec_Mat And .LstSec(i).numat > 0 Then nsec = nsec & VB.Chr(32) & NomMateriau(.LstSec(i).numat)
        End With
    End Sub

    Public Function ValTabAtPDon(ByRef nuatt As Short) As String

        Dim tmp As String
        tmp = ValTabAtP(nuatt, AtPDon_NbTab, AtPDon_Tabs)
        ValTabAtPDon = tmp
    End Function

    ''' <summary>
    ''' Builds the text of the table columns for one attachment point: columns 2 to NbTab that have
    ''' both a length and a width above zero, each given as name, value and unit.
    ''' </summary>
    Private Function ValTabAtP(ByRef nuatt As Short, ByRef NbTab As Short, ByRef tabs() As t_Column_table) As String
        Dim txtTabList As String, txtTab As String
        Dim itab As Short

        txtTab = "" : txtTabList = ""
        For itab = 2 To NbTab
            With tabs(itab)
                If tabs(itab).length > 0 And tabs(itab).Width > 0 Then
                    ' Slot 30 of TabTab is used as the working column, so ValPropATP and the
                    ' AffValTab functions are all called with index 30.
                    TabTab(30) = tabs(itab)
                    txtTab = VB.Trim(ValPropATP(nuatt, 30, 0, "", False))
                    ' Columns whose value is empty add nothing to the text.
                    If txtTab > "" Then
                        txtTabList = txtTabList & VB.Chr(32) & AffValTab_Nom_Graph(30) & txtTab & AffValTab_Unit_Graph(30)
                    End If
                End If
            End With
        Next

        ' Turns double spaces in the joined text into single ones.
        ValTabAtP = COMMUN.Replace(txtTabList, "  ", " ", 1, -1, CompareMethod.Binary)
    End Function

    '---------------------------------------------------------------------------
    '               ECRITURE DES BLOCS STRUCTURES

    Public savUTI_nufic As Short
    Public savUTI_nulin As Short
    Public savUTI_NbColN As Short
    ''' <summary>
    ''' Writes one record: the next line number, the key s1 and the text s2, followed by the first
    ''' savUTI_NbColN of the ten numbers, separated by commas.
    ''' </summary>
    Public Sub savUTI_WLin(ByRef s1 As String, Optional ByVal s2 As String = "", Optional ByVal V1 As Single = 0, Optional ByVal V2 As Single = 0, Optional ByVal V3 As Single = 0, Optional ByVal v4 As Single = 0, Optional ByVal v5 As Single = 0, Optional ByVal v6 As Single = 0, Optional ByVal v7 As Single = 0, Optional ByVal v8 As Single = 0, Optional ByVal v9 As Single = 0, Optional ByVal v10 As Single = 0)
        Const nbc As Short = 100
        Dim V(nbc) As Single
        Dim chaine As String
        Dim i As Short

        savUTI_nulin = savUTI_nulin + 1
        ' Write does not end the line, so the numbers sent by PrintLine below follow on the same
        ' line.
        Write(savUTI_nufic, savUTI_nulin, s1, s2)

        V(1) = V1 : V(2) = V2 : V(3) = V3 : V(4) = v4 : V(5) = v5 : V(6) = v6 : V(7) = v7 : V(8) = v8 : V(9) = v9 : V(10) = v10
        chaine = ""
        ' Only savUTI_NbColN values are written; the slots above the ten arguments stay at zero.
        For i = 1 To savUTI_NbColN : chaine = chaine & "," & ChgComma(CStr(V(i)), "", "", "", "", "", "") : Next i
        ' Drops the leading comma added by the loop.
        chaine = Mid(chaine, 2)
        PrintLine(savUTI_nufic, chaine)
    End Sub

    ''' <summary>
    ''' Writes a point list as two records with the same key, one marked "X" and one marked "Y";
    ''' only the first savUTI_NbColN coordinates are written.
    ''' </summary>
    Public Sub savUTI_WLstP(ByRef s1 As String, ByRef Np As Short, ByRef p() As point2D)


        Const nbc As Short = 100
        Dim V(nbc) As Single
        Dim chaine As String
        Dim i As Short

        chaine = ""

        savUTI_nulin = savUTI_nulin + 1
        For i = 1 To Np
            V(i) = p(i).x
        Next i
        Write(savUTI_nufic, savUTI_nulin, s1, "X")
        Call Wxy(chaine, V, i)

        savUTI_nulin = savUTI_nulin + 1
        For i = 1 To Np
            V(i) = p(i).y
        Next i
        Write(savUTI_nufic, savUTI_nulin, s1, "Y")
        Call Wxy(chaine, V, i)
    End Sub

    ''' <summary>
    ''' Writes the first savUTI_NbColN values of v as one comma-separated line; i is reused as the
    ''' loop counter.
    ''' </summary>
    Public Sub Wxy(ByRef w As String, ByRef v() As Single, ByRef i As Short)
        w = ""
        For i = 1 To savUTI_NbColN : w = w & "," & ChgComma(CStr(v(i)), "", "", "", "", "", "") : Next i
        w = Mid(w, 2)
        PrintLine(savUTI_nufic, w)
    End Sub

    ''' <summary>
    ''' Writes the four records "_PRF", "_DIM", "_CAR1" and "_CAR2" read back by BLUTI_LoadSEC;
    ''' their number positions must match the loaders.
    ''' </summary>
    Public Sub savUTI_WSec(ByRef s1 As String, ByRef sec As t_section)
        Dim nusec As String
        Dim ajust As Single

        nusec = ""
        ' A nonzero profile number writes the profile name, its adjustment and the number;
        ' otherwise the "_PRF" record carries only zeros.
        If sec.nuprf Then
            PROFlab(sec.nuprf, nusec, ajust)
            Call savUTI_WLin(s1 & "_PRF", nusec, ajust, sec.nuprf)
        Else
            Call savUTI_WLin(s1 & "_PRF")
        End If
        ' The text argument is left empty so the first number sits at position 1, where
        ' BLUTI_LoadSEC_Dim reads the type.
        Call savUTI_WLin(s1 & "_DIM", , sec.pro.typ, sec.pro.b, sec.pro.h, sec.pro.Tf, sec.pro.tw, sec.pro.r)
        Call savUTI_WLin(s1 & "_CAR1", , sec.car.a, sec.car.It, sec.car.iy, sec.car.Iz, sec.car.sp, sec.car.Avz, sec.car.Avy)
        Call savUTI_WLin(s1 & "_CAR2", , sec.car.WelYi, sec.car.WelYs, sec.car.WelZ, sec.car.Wply, sec.car.Wplz)
    End Sub


    '
    Public Sub OptAffAtt_SaveUTI()
        ' The options are taken from the entry for the current ATT_typ.
        Dim typ As e_JType
        typ = ATT_typ
        Call savUTI_WLin("GEN.ZOOM", , NoZoomAuto, xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        ' The drawing title goes in the text field, which OptAffAtt_LoadUTI reads back with
        ' xac(2).
        Call savUTI_WLin("GEN.DIV", OptAffAtt(typ).TitreDessin, OptAffAtt(typ).ModeDessin, _
                         OptAffAtt(typ).Aff_NbErr, _
                         OptAffAtt(typ).Axe, OptAffAtt(typ).notas, OptAffAtt(typ).Gen_Wld)
        Call savUTI_WLin("GEN.COTA", , OptAffAtt(typ).AffCota, OptAffAtt(typ).LngCotaCourt, OptAffAtt(typ).Cota_Csize)
        Call savUTI_WLin("GEN.MARGES", , _
                         OptAffAtt(typ).MargeD_ini, OptAffAtt(typ).MargeG_ini, OptAffAtt(typ).MargeS_ini, OptAffAtt(typ).MargeI_ini)
        Call savUTI_WLin("GEN.PERS.ROT", , OptAffAtt(typ).Pers_RotV, OptAffAtt(typ).Pers_RotH)
        Call savUTI_WLin("GEN.PERS.AXE", , OptAffAtt(typ).Pers_PouAxe, OptAffAtt(typ).Pers_Epure, OptAffAtt(typ).Pers_TraitCoupe)
        Call savUTI_WLin("GEN.PERS.DIV", , CSng(OptAffAtt(typ).Pers_CSize), OptAffAtt(typ).Pers_LigneCaché, OptAffAtt(typ).Pers_WldP, OptAffAtt(typ).Pers_WldS)
        Call savUTI_WLin("GEN.ELEV.DIV", , OptAffAtt(typ).Elev_NomSec_P, OptAffAtt(typ).Elev_NomSec_S, OptAffAtt(typ).ElevP_LigneCaché, OptAffAtt(typ).Elev_WldP, OptAffAtt(typ).Elev_WldS, OptAffAtt(typ).ElevS_LigneCaché)
        Call savUTI_WLin("GEN.ELEV.AXE", , OptAffAtt(typ).Elev_Axe_P, OptAffAtt(typ).Elev_Epure, OptAffAtt(typ).Elev_TraitCoupe, OptAffAtt(typ).Elev_Axe_S)
        Call savUTI_WLin("GEN.ELEV.MSQ", , OptAffAtt(typ).Elev_mskWLD_g, OptAffAtt(typ).Elev_mskWLD_d, OptAffAtt(typ).Elev_MskTX_P, OptAffAtt(typ).Elev_MskTX_S, OptAffAtt(typ).Elev_mskBAR_P, OptAffAtt(typ).Elev_mskBAR_S, OptAffAtt(typ).Elev_mskPLA_P, OptAffAtt(typ).Elev_mskPLA_S)
        Call savUTI_WLin("GEN.PLAT", , OptAffAtt(typ).Plat_WldP, OptAffAtt(typ).Plat_WldS)
        Call savUTI_WLin("GEN.ELEV.BOU1TXT", OptAffAtt(typ).Elev_Bou1TXT)
        Call savUTI_WLin("GEN.ELEV.BOU2TXT", OptAffAtt(typ).Elev_Bou2TXT)
        Call savUTI_WLin("GEN.ELEV.WLD1TXT", OptAffAtt(typ).Elev_WLD1TXT)
        Call savUTI_WLin("GEN.ELEV.WLD2TXT", OptAffAtt(typ).Elev_WLD2TXT)
        Call savUTI_WLin("GEN.PLAT.BOU1TXT", OptAffAtt(typ).Plat_Bou1TXT)
        Call savUTI_WLin("GEN.PLAT.BOU2TXT", OptAffAtt(typ).Plat_Bou2TXT)
        Call savUTI_WLin("GEN.PLAT.WLD1TXT", OptAffAtt(typ).Plat_WLD1TXT)
        Call savUTI_WLin("GEN.PLAT.WLD2TXT", OptAffAtt(typ).Plat_WLD2TXT)
        Call savUTI_WLin("GEN.PERS.WLD1TXT", OptAffAtt(typ).Pers_WLD1TXT)
        Call savUTI_WLin("GEN.PERS.WLD2TXT", OptAffAtt(typ).Pers_WLD2TXT)

        Call savUTI_WLin("GEN.VPLA_POS", , OptAffAtt(typ).VPLA_Pos, OptAffAtt(typ).VPLA_Dis_ini, OptAffAtt(typ).VPLA_Dis)
        Call savUTI_WLin("GEN.VPLA_COT", , OptAffAtt(typ).VPLA_bou_CotH, OptAffAtt(typ).VPLA_bou_cotV, OptAffAtt(typ).VPLA_pla_CotH, OptAffAtt(typ).VPLA_pla_CotV)
    End Sub
	'

	Public Sub OptAffGou_SaveUTI(ByRef GOU As t_OptAffGOUSSET)

		' Each "GENGOU.Ln" record matches a case of OptAffGou_LoadUTI, with the text in the text
		' field and the numbers in order.
		Call savUTI_WLin("GENGOU.L1", GOU.txtGOU_COIN, GOU.cotGouX_Maxi, GOU.cotGouY_Maxi, GOU.cotGouX_Points, GOU.cotGouY_Points, GOU.cotGouY_Av, GOU.cotGouY_Ar)
		Call savUTI_WLin("GENGOU.L2", GOU.txtGOU_BORD)
		Call savUTI_WLin("GENGOU.L3", GOU.txtGOU_BOU, GOU.cotBouX, GOU.cotBouY)
		Call savUTI_WLin("GENGOU.L4", , GOU.B_axe, GOU.B_trou, GOU.cotTxtTjHoriz)
	End Sub
 
    ''' <summary>
    ''' Reads back one record written by OptAffAtt_SaveUTI; the keys are the written names without
    ''' "GEN.", and the entry is chosen by ATT_typ.
    ''' </summary>
    Public Sub OptAffAtt_LoadUTI(ByRef nutyp As e_JType, ByRef key As String)
        Dim typ As e_JType
        typ = ATT_typ
        Select Case key
            Case "ZOOM"
                ' Flags were written as numbers, so any nonzero value reads back as True.
                NoZoomAuto = (xai(1) <> 0)
                xminZoom = xad(2)
                xmaxZoom = xad(3)
                yminZoom = xad(4)
                ymaxZoom = xad(5)
            Case "DIV"
                OptAffAtt(typ).TitreDessin = xac(2)
                ' The text is read from xac(2) while the numbers start at xai(1), matching the
                ' text and number fields of savUTI_WLin.
                OptAffAtt(typ).ModeDessin = xai(1)
                OptAffAtt(typ).Aff_NbErr = xai(2)
                OptAffAtt(typ).Axe = (xai(3) <> 0)
                OptAffAtt(typ).notas = (xai(4) <> 0)
                OptAffAtt(typ).Gen_Wld = (xai(5) <> 0)

            Case "COTA"
                OptAffAtt(typ).AffCota = (xai(1) <> 0)
                OptAffAtt(typ).LngCotaCourt = xad(2)
                OptAffAtt(typ).Cota_Csize = xad(3) 'Taille de Text/xtremité des cotes
            Case "MARGES"
                OptAffAtt(typ).MargeD_ini = xad(1)
                OptAffAtt(typ).MargeG_ini = xad(2)
                OptAffAtt(typ).MargeS_ini = xad(3)
                OptAffAtt(typ).MargeI_ini = xad(4)
            Case "VPLA_POS"
                OptAffAtt(typ).VPLA_Pos = xai(1)
                OptAffAtt(typ).VPLA_Dis_ini = xad(2)
                OptAffAtt(typ).VPLA_Dis = xad(3)
            Case "VPLA_COT"
                OptAffAtt(typ).VPLA_bou_CotH = (xai(1) <> 0)
                OptAffAtt(typ).VPLA_bou_cotV = (xai(2) <> 0)
                OptAffAtt(typ).VPLA_pla_CotH = (xai(3) <> 0)
                OptAffAtt(typ).VPLA_pla_CotV = (xai(4) <> 0)
            Case "PERS.ROT"
                OptAffAtt(typ).Pers_RotV = xad(1)
                OptAffAtt(typ).Pers_RotH = xad(2)
            Case "PERS.AXE"
                OptAffAtt(typ).Pers_PouAxe = (xai(1) <> 0)
                OptAffAtt(typ).Pers_Epure = (xai(2) <> 0)
                OptAffAtt(typ).Pers_TraitCoupe = (xai(3) <> 0)
            Case "PERS.DIV" 'Taille de Text/xtremité des cotes
                OptAffAtt(typ).Pers_CSize = CSng(xad(1))
                OptAffAtt(typ).Pers_LigneCaché = (xai(2) <> 0)
                OptAffAtt(typ).Pers_WldP = (xai(3) <> 0)
                OptAffAtt(typ).Pers_WldS = (xai(4) <> 0)
            Case "ELEV.DIV"
                OptAffAtt(typ).Elev_NomSec_P = (xai(1) <> 0)
                OptAffAtt(typ).Elev_NomSec_S = (xai(2) <> 0)
                OptAffAtt(typ).ElevP_LigneCaché = (xai(3) <> 0)
                OptAffAtt(typ).Elev_WldP = (xai(4) <> 0)
                OptAffAtt(typ).Elev_WldS = (xai(5) <> 0)
                OptAffAtt(typ).ElevS_LigneCaché = (xai(6) <> 0)
            Case "ELEV.AXE"
                OptAffAtt(typ).Elev_Axe_P = (xai(1) <> 0)
                OptAffAtt(typ).Elev_Epure = (xai(2) <> 0)
                OptAffAtt(typ).Elev_TraitCoupe = (xai(3) <> 0)
                OptAffAtt(typ).Elev_Axe_S = (xai(4) <> 0)
            Case "ELEV.MSQ"
                OptAffAtt(typ).Elev_mskWLD_g = (xai(1) <> 0)
                OptAffAtt(typ).Elev_mskWLD_d = (xai(2) <> 0)
                OptAffAtt(typ).Elev_MskTX_P = (xai(3) <> 0)
                OptAffAtt(typ).Elev_MskTX_S = (xai(4) <> 0)
                OptAffAtt(typ).Elev_mskBAR_P = (xai(5) <> 0)
                OptAffAtt(typ).Elev_mskBAR_S = (xai(6) <> 0)
                OptAffAtt(typ).Elev_mskPLA_P = (xai(7) <> 0)
                OptAffAtt(typ).Elev_mskPLA_S = (xai(8) <> 0)
            Case "PLAT"
                OptAffAtt(typ).Plat_WldP = (xai(1) <> 0)
                OptAffAtt(typ).Plat_WldS = (xai(2) <> 0)
            Case "ELEV.BOU1TXT" : OptAffAtt(typ).Elev_Bou1TXT = xac(2)
            Case "ELEV.BOU2TXT" : OptAffAtt(typ).Elev_Bou2TXT = xac(2)
            Case "ELEV.WLD1TXT" : OptAffAtt(typ).Elev_WLD1TXT = xac(2)
            Case "ELEV.WLD2TXT" : OptAffAtt(typ).Elev_WLD2TXT = xac(2)
            Case "PLAT.BOU1TXT" : OptAffAtt(typ).Plat_Bou1TXT = xac(2)
            Case "PLAT.BOU2TXT" : OptAffAtt(typ).Plat_Bou2TXT = xac(2)
            Case "PLAT.WLD1TXT" : OptAffAtt(typ).Plat_WLD1TXT = xac(2)
            Case "PLAT.WLD2TXT" : OptAffAtt(typ).Plat_WLD2TXT = xac(2)
            Case "PERS.WLD1TXT" : OptAffAtt(typ).Pers_WLD1TXT = xac(2)
            Case "PERS.WLD2TXT" : OptAffAtt(typ).Pers_WLD2TXT = xac(2)
        End Select
    End Sub
	'

	Public Sub OptAffGou_LoadUTI(ByRef GOU As t_OptAffGOUSSET, ByRef key As String)
		
		Select Case key
			Case "L1"
				GOU.txtGOU_COIN = xac(2)
				GOU.cotGouX_Maxi = xai(1)
				GOU.cotGouY_Maxi = xai(2)
				GOU.cotGouX_Points = xai(3)
				GOU.cotGouY_Points = xai(4)
				GOU.cotGouY_Av = xai(5)
				GOU.cotGouY_Ar = xai(6)
			Case "L2"
				GOU.txtGOU_BORD = xac(2)
			Case "L3"
				GOU.txtGOU_BOU = xac(2)
				GOU.cotBouX = xai(1)
				GOU.cotBouY = xai(2)
			Case "L4"
				GOU.B_axe = (xai(1) <> 0)
				GOU.B_trou = (xai(2) <> 0)
				GOU.cotTxtTjHoriz = (xai(3) <> 0)
		End Select
	End Sub
	
    '---------------------------------------------------------------------------
    '               ECRITURE DES BLOCS STRUCTURES
	
	Public Sub savUTIRES(ByRef attTYP As e_JType, ByVal ATTndx As Short, ByVal txtrv As Single, ByVal ok As Boolean, Optional ByVal nberr As Short = 0)
		'------------------
		DecBlocUTI(savUTI_nufic, "RES_ATT", 1, 3, 2, ATTndx)
		'------------------
		If (ok = False) Or (txtrv > 1 And nberr = 0) Then nberr = 1
        If (nberr > 0) Or (txtrv > 1) Then ok = False
        ' CShort(ok) writes True as -1 and False as 0.
        Call WriteLine(savUTI_nufic, 1, "TX_TRV", vers & "." & Revi, txtrv, CShort(ok), nberr)
    End Sub
	Public Sub savUTI_blkBOU(ByRef nblin As Short, ByVal ATTndx As Short)
		
		' Resets the line counter so the bolt lines of this block are numbered from 1.
		savUTI_nulin = 0
        DecBlocUTI(savUTI_nufic, "BOU_ATT", nblin, 4, 1, ATTndx)
    End Sub
	Public Sub savUTIBOU(ByRef lib_Renamed As String, ByRef Nb As Short, ByVal dia As Short, ByVal Classe As Single, Optional ByVal lng As Single = 0)
		savUTI_nulin = savUTI_nulin + 1

        ' One bolt line: name, count, diameter, class and length.
        WriteLine(savUTI_nufic, savUTI_nulin, lib_Renamed, Nb, dia, Classe, lng)
	End Sub
	Public Sub savUTI_blkSEC(ByRef nblin As Short, ByVal ATTndx As Short)
		' Resets the line counter so the section lines of this block are numbered from 1.
		savUTI_nulin = 0
		DecBlocUTI(savUTI_nufic, "SEC_ATT", nblin, 4, 3, ATTndx)
		
	End Sub
	
    Public Sub savUTISEC(ByRef sec As t_section, ByVal numat As Short, ByVal nurev As Short, ByRef lng As Single, Optional ByVal Nb As Short = 1, Optional ByRef fact As Single = 0.001)

        Dim MatNam, RevNam, lib_Renamed As String
        Dim gg As Single

        MatNam = ""
        RevNam = ""
        ' fact converts lengths, so the area is scaled by its square; with the default 0.001 the
        ' area is multiplied by 1e-6.
        gg = fact * fact 'conversion d'unités
        ' A material or coating number of zero leaves its name empty.
        If numat > 0 Then MatNam = NomMateriau(numat)
        If nurev > 0 Then RevNam = rev(nurev).nom

        'Avant Cela: Appeler pour chaque ATT, DecBlocUTI(1,"SEC_ATT", i, 4)
        savUTI_nulin = savUTI_nulin + 1
        lib_Renamed = LibelléSection(sec, False, 1, 1000, False, -1)
        WriteLine(savUTI_nufic, savUTI_nulin, lib_Renamed, MatNam, RevNam, lng, Nb, _
             sec.car.a * gg, sec.car.sp * 0.001)
    End Sub


    '================================================
    '==========
    ' SECTIONS
    '==========

    '-----------------------------
    ' Creation d'une section PLAT
    '----------------------------------

    Public Function UTI_pl2sec(ByRef e As Single, ByRef b As Single) As t_section
        Dim cpt As Short
        Dim lib_Renamed As String
        Dim ajust As Single
        Dim sec As t_section

        ' Example: e = 0.012 and b = 0.2 look up "PL12" with adjustment 200.
        lib_Renamed = "PL" & CStr(System.Math.Round(e * 1000))
        ajust = System.Math.Round(b * 1000)
        Call profcar_metre(lib_Renamed, ajust, sec.nuprf, sec.car, sec.pro, cpt)
        ' A nonzero cpt from profcar_metre means the lookup failed, so the two dimensions are
        ' swapped and the lookup is tried again.
        If cpt Then
            lib_Renamed = "PL" & CStr(System.Math.Round(b * 1000))
            ajust = System.Math.Round(e * 1000)
            Call profcar_metre(lib_Renamed, ajust, sec.nuprf, sec.car, sec.pro, cpt)
            If cpt Then
                ' When both lookups fail, no profile number is kept and the rectangle properties
                ' are computed by CarGeoR with height b and thickness e.
                sec.nuprf = 0
                sec.pro.typ = METAL.e_SectionForm.R
                sec.pro.h = b
                sec.pro.tw = e
                CarGeoR(sec.car, sec.pro.h, sec.pro.tw)
            End If
        End If
        UTI_pl2sec = sec
    End Function

    ''' <summary>
    ''' Sends a section record to its loader by the key suffix written by savUTI_WSec; unknown
    ''' suffixes are ignored.
    ''' </summary>
    Public Sub BLUTI_LoadSEC(ByRef w As String, ByRef sec As t_section)
        '
        Select Case w
            Case "PRF" : Call BLUTI_LoadSEC_Prf(sec)
            Case "DIM" : Call BLUTI_LoadSEC_Dim(sec)
            Case "CAR1" : Call BLUTI_LoadSEC_car1(sec)
            Case "CAR2" : Call BLUTI_LoadSEC_car2(sec)
        End Select
    End Sub
	Public Sub BLUTI_LoadWELD(ByRef key As String, ByRef weld As t_weld)
		
		Select Case key
			' The positions of each case match the record of the same suffix written by
			' BLUTI_SaveWELD.
			Case "1"
				weld.a_ini = xad(1)
				weld.a_cal = xad(2)
				weld.matnu = xai(3)
				weld.matfy = xad(4)
				weld.matk = xad(5)
				weld.txtrv = xad(6)
				weld.lng = xad(7)
				weld.alpha = xad(8)
			Case "2"
				weld.effN = xad(2)
				weld.effT = xad(3)
				weld.effM = xad(4)
			Case "P"
				weld.p0.x = xad(1)
				weld.p0.y = xad(2)
				weld.p1.x = xad(3)
				weld.p1.y = xad(4)
		End Select
	End Sub
	Public Sub BLUTI_SaveWELD(ByRef key As String, ByRef weld As t_weld)
		Call savUTI_WLin(key & "1", , weld.a_ini, weld.a_cal, weld.matnu, weld.matfy, weld.matk, weld.txtrv, weld.lng, weld.alpha)
		' The first number is left empty so that effN sits at position 2, where BLUTI_LoadWELD
		' reads it.
		Call savUTI_WLin(key & "2", , , weld.effN, weld.effT, weld.effM)
		Call savUTI_WLin(key & "P", , weld.p0.x, weld.p0.y, weld.p1.x, weld.p1.y)
	End Sub
	
    ''' <summary>
    ''' Writes nothing unless ficlia names an existing file ending in ".UTI"; the writer is then
    ''' chosen by attachment type, and types not listed write nothing.
    ''' </summary>
    Public Sub BL_SaveUTI()
        If ficlia = "" Then Exit Sub
        If Not StrRight(ficlia, ".UTI", False) Then Exit Sub
        If Not FichierExiste(ficlia, True) Then Exit Sub 'Car sinon pas de cartouche, pas d'entrées!!!!!
        '_______________________________________
        Select Case ATT_typ
            Case e_JType.enc : BL01_SaveUTI()
            Case e_JType.Base_Isection : BL02_SaveUTI()
            Case e_JType.Clip_AngleSimple : BL03_SaveUTI()
            Case e_JType.AngleGusset : BL04_SaveUTI()
            Case e_JType.Tube : BL05_SaveUTI()
            Case e_JType.Splice1, e_JType.Splice2 : BL06_SaveUTI()
            Case e_JType.Enc_PouPou : BL07_SaveUTI()
            Case e_JType.TubeBride : BL09_SaveUTI()
            Case e_JType.TubeGusset : BL10_SaveUTI()
            Case e_JType.TubeSoudure : BL11_SaveUTI()
         End Select
    End Sub
    Public Sub GcfgUTI()
        ' Reads the bar and node display flags from the "ML_ATT.UTI" settings.
        Call GCfgLstBln("ML_ATT.UTI", "AFF.BAR", "", UTI_AffNumBar, UTI_AffNumGro, UTI_AffNomPrf, UTI_Disp_FictiveBeams, False, False, False)
        Call GCfgLstBln("ML_ATT.UTI", "AFF.NOE", "", UTI_AffNumNoe, UTI_AffNumApp, False, False, False, False, False)
        ' DecompCfgStr parses a settings string into xai by position; the second argument is the
        ' default used by the call.
        Call DecompCfgStr("AFF.ATT", "-1 0 1", False, "ML_ATT.UTI")
        Att_AffNum = (xai(1) <> 0)
        Att_AffGrp = (xai(2) <> 0)
        Att_Fill = xai(3)
        UTI_AffTxTrv = xai(4)
        Att_AffGrp_Index = (xai(5) <> 0)

        Call DecompCfgStr("AFF.ATT_BOU", "", False, "ML_ATT.UTI")
        Att_AffBou = (xai(1) <> 0)
        Att_AffBOU_Lng = (xai(2) <> 0)

        Call DecompCfgStr("AFF.ATT_SEC", "", False, "ML_ATT.UTI")
        Att_AffSec = xai(1)
        Att_AffSec_Lng = (xai(2) <> 0)
        Att_AffSec_Mat = (xai(3) <> 0)
        Att_AffSec_Nbr = (xai(4) <> 0)

        ' Position 4 of "OPT.ED1" is not read.
        Call DecompCfgStr("OPT.ED1", "-1 -1 -1 0 0", False, "ML_ATT.UTI")
        edUTI_Recap = (xai(1) <> 0)
        EdUTImtrBOU = xai(2)
        EdUTImtrPLA = xai(3)
        edUTI_LstCmbRdm = xai(5)
        edUTI_DecCAS = xai(6)
        edUTI_lieux = (xai(7) <> 0)

        Call DecompCfgStr("OPT.ED2", "0 -1 -1 -1 -1 -1", False, "ML_ATT.UTI")
        edUTI_Recap_triTYP = (xai(1) <> 0)
        edUTI_recap_colTYP = (xai(2) <> 0)
        edUTI_Recap_colGRP = (xai(3) <> 0)
        edUTI_Recap_colCAL = (xai(4) <> 0)
        edUTI_Recap_colSEC = (xai(5) <> 0)
        edUTI_Recap_colBOU = (xai(6) <> 0)

		UTI_Note_DrawPortal = GCfgInt("ML_ATT.UTI", "OPT.ED.PRNSCR", 1)

        ' A nonzero value turns each drawing sequence option on; the default -1 turns it on.
        UTI_SeqATTdraw_Portal = (GCfgInt("ML_ATT.UTI", "OPT.SEQDRAW_ATT.PORTAL_MODE", -1) <> 0)
        UTI_SeqATTdraw_Joint = (GCfgInt("ML_ATT.UTI", "OPT.SEQDRAW_ATT.JOINT_MODE", -1)) <> 0

        UTI_SeqATTnote_PortalMode = CType(GCfgInt("ML_ATT.UTI", "OPT.SEQNOTE_ATT.PORTAL_MODE", 0), PrnScrFormat)
        UTI_SeqATTnote_JointMode = CType(GCfgInt("ML_ATT.UTI", "OPT.SEQNOTE_ATT.JOINT_MODE", 1), PrnScrFormat)
        UTI_SeqATTnote_Recap = GCfgInt("ML_ATT.UTI", "OPT.SEQNOTE_ATT.RECAP", 2)

    End Sub
End Module
