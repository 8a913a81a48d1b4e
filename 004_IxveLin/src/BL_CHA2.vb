' Edits the list of load cases (up to 80 rows of name, title and nature, with up to four force or
' moment columns) together with the forces of each case at the attachment and bar currently shown.
' Load uses ATT_typ and ML_val(1) to decide which columns exist and how they are labelled, creates
' rows 2 to 80 of each control array, and fills them from ncas, tcas and nat. affcmd then fills
' the force columns from the store that matches the joint type. ValEff writes the displayed forces
' back into that same store before any change of nuatt or nubar, so the two methods must stay
' mirror images. valide checks names and natures, commits rows and forces, and closes the form;
' FormClosed resets the navigation counters.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class BL_CHA2
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Row of the control that last got focus, set by the Enter handlers; SUPPRIMER deletes this
	''' row, and AJOUT.XCAS uses it as its loop counter, which leaves it at the new case count plus
	''' one.
	''' </summary>
	Private nucas As Short
	''' <summary>
	''' Holds -1 while Load fills the rows and 0 afterwards; txtNOM_TextChanged treats any nonzero
	''' value as True and exits, so the name-based auto-fill applies only to typing done after Load.
	''' </summary>
	Dim ini As Short
	''' <summary>
	''' True when BL_Lock_ValPTQ is nonzero and assUTI is not empty; it hides the add and validate
	''' buttons and stops Load from opening a first line automatically.
	''' </summary>
	Private LockML As Boolean
	''' <summary>
	''' Item data of the nature chosen on each row, indexed 1 to 80 like the rows; valide fills it
	''' and testcouple compares neighbouring entries.
	''' </summary>
	Dim natx(80) As Short
	''' <summary>
	''' eff1 to eff4 tell whether force columns 1 to 4 exist; Load sets them from the joint type,
	''' and display, storage, focus chaining and form width all follow them.
	''' </summary>
	Dim eff3 As Boolean
	Dim eff1 As Boolean
	Dim eff2 As Boolean
	Dim eff4 As Boolean
	''' <summary>
	''' Attachment shown, kept between 1 and nbAtt by Load; FormClosed sets it to 0 and the next
	''' Load raises it back to 1.
	''' </summary>
	Public nuatt As Short
	''' <summary>
	''' Bar shown, from 1 upward; like nuatt it is reset to 0 on close.
	''' </summary>
	Public nubar As Short
	''' <summary>
	''' Bar count taken from ATT_nbbar, at least 1.
	''' </summary>
	Dim nbbar As Short
	''' <summary>
	''' Set only for the gusset and welded tube types, when allumDIAG is on and ML_val(1) &gt; 0;
	''' the force boxes then set allum_nudiag on focus and call Redess.
	''' </summary>
	Private AllumD As Boolean
	Private IsInitializing As Boolean
	''' <summary>
	''' Zero always gives "0"; otherwise a label that StrLeft matches with "MZ" is formatted by
	''' valMOM and any other label by valEFP. GetEff applies the same label test in reverse, so a
	''' column's label decides its unit in both directions.
	''' </summary>
	Public Function setEFF(ByRef v As Single, ByRef lbl As String) As String
		Dim s As String
		s = ""
		If v <> 0 Then
			If StrLeft(lbl, "MZ") Then
				s = valMOM(v)
			Else
				s = valEFP(v)
			End If
		Else
			s = "0"
		End If
		setEFF = s
	End Function
	Private Sub affcmd()
		'v3.4
		Select Case ATT_typ
			' Navigation is hidden for these three types, so nuatt and nubar keep the values Load
			' clamped them to.
			Case e_JType.AngleGusset, e_JType.TubeGusset, e_JType.TubeSoudure
				cmdATT_PREM.Visible = False
				cmdATT_PREC.Visible = False
				cmdATT_SUIV.Visible = False
				cmdATT_DERN.Visible = False

				cmdBAR_PREM.Visible = False
				cmdBAR_PREC.Visible = False
				cmdBAR_SUIV.Visible = False
				cmdBAR_DERN.Visible = False

				lblBAR.Visible = False
				lbl_nubar.Visible = False
			Case Else
				' Only the attachment buttons are enabled by position, for example nuatt 1 of 3
				' disables first and previous. The bar buttons keep their state, and the bar next
				' and previous handlers check their own limits.
				cmdATT_PREM.Enabled = (nuatt > 1)
				cmdATT_PREC.Enabled = (nuatt > 1)
				cmdATT_SUIV.Enabled = (nuatt < nbAtt)
				cmdATT_DERN.Enabled = (nuatt < nbAtt)

		End Select
		' Locals keep their value from one case to the next. p is set only in the annexed
		' TubeSoudure branch, which is also the only setup where Load turns eff4 on, so column 4
		' always shows that branch's value.
		Dim i, c, t, d, p As Single
		Dim s As Short
		Dim y As Short

		y = nuatt
		lbl_nuATT.Text = CStr(nuatt) & "/" & CStr(nbAtt)
		lbl_nubar.Text = CStr(nubar) & "/" & CStr(nbbar)

		lblNUBARGRP.Visible = False
        Select Case ATT_typ
            Case e_JType.Enc_PouPou
                If Not StrRight(ficlia, ".FTO") Then
                    'on passe en écriture des identifiants de barres complets
                    lblNUBARGRP.Visible = True
					lblNUBARGRP.Text = CStr(ATT_info(y).bar(nubar).num) & "-" & CStr(ATT_info(y).bar(nubar).GRP)
				End If

		End Select



		' Each case row s reads up to four values i, c, t, p from the store that ValEff writes for
		' the same joint type; the branches must match ValEff case by case.
		For s = 1 To CMN_CM.nbcas
			Select Case ATT_typ
				Case e_JType.AngleGusset
					If ML_val(1) = 0 Then
						i = effg(s, 1)
						c = effg(s, 2)
                        t = 0
                    Else
                        i = effd(s, 1)
                        c = effd(s, 2)
						t = effd(s, 3)
					End If

				Case e_JType.TubeGusset
					' Column k shows component 1 of bar k of the current attachment, so the three
					' bars sit side by side.
					i = ATT_info(y).eff(1, s, 1)
					c = ATT_info(y).eff(2, s, 1)
					t = ATT_info(y).eff(3, s, 1)

                Case e_JType.TubeSoudure
                    If ML_val(1) = 0 Then
                        'annexe - clé=2
                        '0
                        i = ATT_info(y).eff0(1, s, 1)
                        ' In the annexed check the two force columns are component 1 of bars 1 and
                        ' 2, and the two moment columns are component 3 of the same bars.
                        c = ATT_info(y).eff0(2, s, 1)

                        t = ATT_info(y).eff0(1, s, 3)
                        p = ATT_info(y).eff0(2, s, 3)
                    Else
                        'principal
                        i = ATT_info(y).eff(1, s, 1)
                        c = ATT_info(y).eff(2, s, 1)
                        t = ATT_info(y).eff(3, s, 1)
                    End If


				Case e_JType.enc '3.4e
					' The first attachment is kept in effg or effd, chosen by tra; attachment n >
					' 1 is kept in autreposg or autreposd at index n - 1, so nuatt 3 reads entry
					' 2.
					If nuatt = 1 Then
						If tra = "G" Then
							i = effg(s, 1) : c = effg(s, 2) : t = effg(s, 3)
						Else
							i = effd(s, 1) : c = effd(s, 2) : t = effd(s, 3)
						End If
					Else
						If tra = "G" Then
							With autreposg(nuatt - 1)
								i = .eff(s, 1) : c = .eff(s, 2) : t = .eff(s, 3)
							End With
						Else
							With autreposd(nuatt - 1)
								i = .eff(s, 1) : c = .eff(s, 2) : t = .eff(s, 3)
							End With
						End If
					End If
				Case e_JType.Tube
					' With ML_val(1) = 0 only columns 1 and 3 exist, because eff2 is off, so c is
					' not read here.
					If ML_val(1) = 0 Then
						i = effg(s, 1) : t = effg(s, 3)
					Else
						i = effd(s, 1) : c = effd(s, 2) : t = effd(s, 3)
					End If
				Case Else 'v3.4c
					' Default layout: the three components of bar nubar of attachment nuatt.
					i = ATT_info(y).eff(nubar, s, 1)
					c = ATT_info(y).eff(nubar, s, 2)
					t = ATT_info(y).eff(nubar, s, 3)
			End Select
			' Only enabled columns are written, because txtEFF2 to txtEFF4 get rows 2 to 80 only
			' when their flag was on in Load.
			If eff1 Then txtEFF1(s).Text = setEFF(i, lblEFF1.Text)
			If eff2 Then txtEFF2(s).Text = setEFF(c, lblEFF2.Text)
			If eff3 Then txtEFF3(s).Text = setEFF(t, lblEFF3.Text)
			If eff4 Then txtEFF4(s).Text = setEFF(p, lblEFF4.Text)

		Next 
	End Sub

	Private Sub cmbNATURE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNATURE.Enter
		Dim Index As Short = cmbNATURE.GetIndex(eventSender)

		' Remembers the row so that SUPPRIMER knows which line to delete.
		nucas = Index
	End Sub

	Private Sub cmdatt_prem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdATT_PREM.Click
		' ValEff writes the screen into the store for the current nuatt and nubar, so it must run
		' before the counter changes; if it ran after, the shown values would land in the new
		' position. affcmd then reloads the rows for the new position.
		ValEff() 'v3.4a
		nuatt = 1
		affcmd()
	End Sub

	Private Sub cmdatt_dern_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdATT_DERN.Click
		ValEff() 'v3.4a
		nuatt = nbAtt
        affcmd()
	End Sub

	Private Sub cmdATT_suiv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdATT_SUIV.Click
		' On the last attachment nothing is stored or changed.
		If nuatt >= nbAtt Then Exit Sub
		ValEff() 'v3.4a
		nuatt = nuatt + 1
		affcmd()
    End Sub

	Private Sub cmdATT_PREC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdATT_PREC.Click
		If nuatt <= 0 Then Exit Sub
		ValEff() 'v3.4a
		nuatt = nuatt - 1
		affcmd()
	End Sub

	Private Sub cmdBAR_prem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBAR_PREM.Click
		' Bar navigation follows the same order: store, move, redisplay.
		ValEff() 'v3.4a
		nubar = 1
		affcmd()
	End Sub

	Private Sub cmdBAR_dern_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBAR_DERN.Click
		ValEff() 'v3.4a
		nubar = nbbar
		affcmd()
	End Sub

	Private Sub cmdBAR_suiv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBAR_SUIV.Click
		If nubar >= nbbar Then Exit Sub
		ValEff() 'v3.4a
		nubar = nubar + 1
		affcmd()
	End Sub

	Private Sub cmdBAR_PREC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBAR_PREC.Click
		If nubar <= 1 Then Exit Sub
		ValEff() 'v3.4a
		nubar = nubar - 1
		affcmd()
	End Sub

	Private Sub BL_CHA2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        '
        If KeyAscii = System.Windows.Forms.Keys.Escape Then Me.Close() 'v3.4a

        ' Writing KeyAscii back lets a branch replace the key; a value of 0 marks it as handled
        ' and drops it.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

	Private Sub BL_CHA2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ''
		Dim t As String
		Dim i As Single
		Dim y, s As Short
		Dim a, n As String
		Dim eightwips As Single
        Dim SizeLbl As Single

        ' Clamps the counters so that nbAtt is at least 1 and nuatt lies between 1 and nbAtt,
        ' which covers the 0 left by FormClosed.
        If nbAtt = 0 Then nbAtt = 1
        If nuatt < 1 Then nuatt = 1
        If nuatt > nbAtt Then nuatt = nbAtt
        '
        nbbar = ATT_nbbar
        If nbbar = 0 Then nbbar = 1
        If nubar < 1 Then nubar = 1
        ''
        With ICO
            ' Builds the toolbar from ICO images: quit, validate, add, combination table and help.
            barOutilsInit(imgQUIT, .ImgQUITTER, , 1)

            barOutilsAjout(imgVALI, .imgVALIDER, True)

            barOutilsAjout(imgNOUVEAU, .imgADD_LIN, True, "#-442#: #-801#=#-484# #-802#=#-587#")

            barOutilsAjout(imgTabCmb, .imgBTN_comb, True, "#-710# #-599#''Table cmbperso")
            '
            barOutilsAjout(imgAIDE, .imgAIDE, True)

        End With

        Me.LockML = ((BL_Lock_ValPTQ <> 0) And (assUTI > "")) 'v3.1a
		imgNOUVEAU.Visible = Not LockML
		imgVALI.Visible = Not LockML
		'
		SetupFormRead(Me, "")
		' Defaults show three columns and hide the fourth; the Select below narrows them per joint
		' type.
		eff1 = True
		eff2 = True
		eff3 = True
		eff4 = False

        ini = -1
        Dim fct As String = ""

        '
        AllumD = False
        '
        Select Case ATT_typ
            Case e_JType.TubeSoudure
                AllumD = allumDIAG And ML_val(1) > 0
                '
                eff1 = True
                If ML_val(1) = 0 Then
                    'on annexe une vérification 
                    '0
                    fct = "#-477# - #-780#"
                    eff2 = True
                    eff3 = True
                    eff4 = True
                Else
                    'principal
                    fct = "#-477# - #-779#"
                    ' In the principal layout ML_val(1) gives the column count: for example 2
                    ' turns eff2 on and eff3 off, showing columns 1 and 2.
                    eff2 = (ML_val(1) > 1)
                    eff3 = (ML_val(1) > 2)
                    eff4 = False
                End If
            Case e_JType.AngleGusset, e_JType.TubeGusset 'v3.2c
                AllumD = allumDIAG And ML_val(1) > 0
                '
                eff1 = True
                If ML_val(1) = 0 Then
                    'on annexe une vérification 
                    '0
                    fct = "#-477# - #-780#"
                    eff2 = True
                    eff3 = False
                Else
                    'principal
                    fct = "#-477# - #-779#"
                    eff2 = (ML_val(1) > 1)
                    eff3 = (ML_val(1) > 2)
                End If
            Case e_JType.TubeBride 'v3.4a
                fct = "#-477# - tube"
                eff2 = False
                eff3 = False
            Case e_JType.Enc_PouPot 'v3.5m
                fct = "#-477# - poutre"
            Case e_JType.Enc_PouPou
                fct = "#-477#"
            Case e_JType.Splice1, e_JType.Splice2
                fct = "#-477# - milieu de l'éclisse"
            Case e_JType.Base_Isection, e_JType.Base_RectTube, e_JType.Pied_TubeCirc_PLA, e_JType.Pied_TubeCirc_BRD
                'sans effort axial
                fct = "Descente de Charge en pied de poteau"
            Case e_JType.Tube
                eff1 = True
                If ML_val(1) = 0 Then
                    'en principal - en annexe 
                    '3.5c
                    fct = "#-477# - #-780#"
                    eff2 = False
                    eff3 = True
                Else  'annexe()
                    Select Case don5.TypAtt
                        Case e5_typatt.e5_att_plat_poteau, e5_typatt.e5_att_plat_faitage
                            fct = CStr(-477)
                        Case Else
                            fct = "#-477# - #-779#"
                    End Select
                    eff2 = (ML_val(1) > 1)
                    eff3 = (ML_val(1) > 2)
                End If

            Case e_JType.Clip_AngleSimple
                fct = "Réactions - " & IIf(At3_don.P_typ = TypObjetML.POU, "solive", "poutre")
                eff3 = False
            Case e_JType.enc ' v3.4f, v3.5d
                If typ_enc1 = e_typ_enc1.POTPOU Then
                    fct = "#-477# - tête de poteau"
                Else
                    fct = "#-477# - poutre " & IIf(tra = "G", "gauche", "droite")
                End If
            Case Else
        End Select
        ' The caption goes through MsgNum; types under Case Else leave fct empty.
        Me.Text = MsgNum(fct)
        '
        Select Case ATT_typ

            Case e_JType.Base_Isection, e_JType.Base_RectTube, e_JType.Pied_TubeCirc_PLA, e_JType.Pied_TubeCirc_BRD
                lblEFF1.Text = "Ry" : lblEFF2.Text = "Rx" 'v3.4b
                '
            Case e_JType.TubeSoudure
                If ML_val(1) = 0 Then
                    'annexe 
                    lblEFF1.Text = "Fx01" : lblEFF2.Text = "Fx02" : lblEFF3.Text = "Mz01" : lblEFF4.Text = "Mz02"
                Else
                    'principal
                    lblEFF1.Text = "Fx1" : lblEFF2.Text = "Fx2" : lblEFF3.Text = "Fx3"
                End If
            Case e_JType.AngleGusset, e_JType.TubeGusset
                If ML_val(1) = 0 Then
                    'annexe 
                    lblEFF1.Text = "Fx01" : lblEFF2.Text = "Fx02"
                Else
                    'principal
                    lblEFF1.Text = "Fx1" : lblEFF2.Text = "Fx2" : lblEFF3.Text = "Fx3"
                End If

            Case e_JType.Tube

                '3.5c
                If ML_val(1) = 0 Then
                    'en principal - en annexe 
                    lblEFF1.Text = "Fx" : lblEFF3.Text = "Mz"
                Else  'annexe()
                    Select Case don5.TypAtt
                        Case e5_typatt.e5_att_plat_poteau, e5_typatt.e5_att_plat_faitage
                            lblEFF1.Text = "Fx0" : lblEFF2.Text = "Fx1"
                        Case Else
                            lblEFF1.Text = "Fx1" : lblEFF2.Text = "Fx2" : lblEFF3.Text = "Fx3"
                    End Select
                End If

            Case Else  'v3.5o
                lblEFF1.Text = "Fx" : lblEFF2.Text = "Fy"
        End Select
        ' A label matched with "MZ" gets moment units and any other label gets force units, the
        ' same test setEFF and GetEff use.
        If eff1 Then
            If StrLeft(lblEFF1.Text, "MZ") Then
                URTF1.Text = Unit_MOM()
            Else
                URTF1.Text = Unit_EFP()
            End If
        End If
        If eff2 Then
            If StrLeft(lblEFF2.Text, "MZ") Then
                URTF2.Text = Unit_MOM()
            Else
                URTF2.Text = Unit_EFP()
            End If
        End If
        If eff3 Then
            If StrLeft(lblEFF3.Text, "MZ") Then
                URTF3.Text = Unit_MOM()
            Else
                URTF3.Text = Unit_EFP()
            End If
        End If
        If eff4 Then
            If StrLeft(lblEFF4.Text, "MZ") Then
                URTF4.Text = Unit_MOM()
            Else
                URTF4.Text = Unit_EFP()
            End If
        End If

        '
        i = VB6.PixelsToTwipsY(txtNOM(1).Top)
		eightwips = VB6.PixelsToTwipsY(txtNOM(1).Height)
		' Row 1 of each column exists in the designer, so only its visibility is set here.
		lblEFF1.Visible = eff1 'v3.5o
		txtEFF1(1).Visible = eff1
		URTF1.Visible = eff1
		lblEFF2.Visible = eff2
		txtEFF2(1).Visible = eff2
		URTF2.Visible = eff2
		lblEFF3.Visible = eff3
		txtEFF3(1).Visible = eff3
		URTF3.Visible = eff3
		lblEFF4.Visible = eff4
		txtEFF4(1).Visible = eff4
		URTF4.Visible = eff4

        ' Name, title and nature rows are always created up to 80, but force rows only for enabled
        ' columns, which is why code touching txtEFFn rows checks effn first.
        For s = 2 To 80
            i = i + eightwips
            txtNOM.Load(s)
            txtNOM(s).Top = VB6.TwipsToPixelsY(i)
            txtNOM(s).Visible = True '
            txtTITRE.Load(s)
            txtTITRE(s).Top = VB6.TwipsToPixelsY(i)
            txtTITRE(s).Visible = True '
            cmbNATURE.Load(s)
            cmbNATURE(s).Top = VB6.TwipsToPixelsY(i)
            cmbNATURE(s).Visible = True
            If eff1 Then
                txtEFF1.Load(s)
                txtEFF1(s).Top = VB6.TwipsToPixelsY(i)
                txtEFF1(s).Visible = True '
            End If
            If eff2 Then
                txtEFF2.Load(s)
                txtEFF2(s).Top = VB6.TwipsToPixelsY(i)
                txtEFF2(s).Visible = True '
            End If
            If eff3 Then
                txtEFF3.Load(s)
                txtEFF3(s).Top = VB6.TwipsToPixelsY(i)
                txtEFF3(s).Visible = True '
            End If
            If eff4 Then
                txtEFF4.Load(s)
                txtEFF4(s).Top = VB6.TwipsToPixelsY(i)
                txtEFF4(s).Visible = True '
            End If
        Next 

		' Every row's combo lists all of cnat with the cnat index as item data; valide and affCAS
		' work through that item data.
		For s = 1 To 80
			With cmbNATURE(s).Items
				For y = LBound(cnat) To UBound(cnat)
					.Add((cnat(y))) 'v3.4c
					VB6.SetItemData(cmbNATURE(s), .Count - 1, y)
				Next 
			End With
		Next 
		'****

		For s = 1 To CMN_CM.nbcas
            affCAS(s)
        Next 

		' Add stays hidden once 80 cases exist, matching the limit in xcmd.
		imgNOUVEAU.Visible = (Not Me.LockML) And (CMN_CM.nbcas < 80)
		' Rows beyond the case count stay loaded but hidden, ready for aff_ligne to show.
		For s = CMN_CM.nbcas + 1 To 80
			txtNOM(s).Visible = False
			txtTITRE(s).Visible = False
			cmbNATURE(s).Visible = False
			If eff1 Then txtEFF1(s).Visible = False
			If eff2 Then txtEFF2(s).Visible = False
			If eff3 Then txtEFF3(s).Visible = False
            If eff4 Then txtEFF4(s).Visible = False
        Next 
		' a first holds the indent for the sign-convention note, and later the finished note text.
		a = "    "
		'
        Select Case ATT_typ
			' Sign conventions for the note, chosen per joint type; types not listed get none, and
			' Positionne_nota then hides the label.
			Case e_JType.enc
				t = "efforts axiaux:" & vbCr
				t &= a & "traction>0, compression<0" & vbCr
				t &= "moment fléchissant:" & vbCr
				t &= a & "pour la poutre de droite: sens trigo>0" & vbCr
                t &= a & "pour la poutre de gauche: sens inverse trigo>0" & vbCr
                t &= a & "un moment <0 tend la semelle supérieure et comprime la semelle inférieure"
                '
                'v3.5c
                If typ_enc1 = e_typ_enc1.POUPOT Then
                    ' For the POUPOT variant the note also reports the state of the ecretage
                    ' option.
                    t &= a & vbCr & vbCr & "nota : l'option <écretage des moments> est <" & wOptionStatus(ecretage) & ">"
                End If

            Case e_JType.Enc_PouPou
				t = "efforts axiaux:" & vbCr
				t &= a & "traction>0, compression<0" & vbCr
				t &= "moment fléchissant:" & vbCr
                t &= a & "pour la poutre de droite: sens trigo>0" & vbCr
                t &= a & "un moment <0 tend la semelle supérieure et comprime la semelle inférieure"
            Case e_JType.Base_Isection, e_JType.Base_RectTube, e_JType.Pied_TubeCirc_PLA, e_JType.Pied_TubeCirc_BRD
                t = "Efforts verticaux (Ry):" & vbCr
                t &= a & "compression>0, soulèvement<0"
            Case e_JType.Clip_AngleSimple
                t = "efforts axiaux:" & vbCr
                t &= a & "traction>0, compression<0" & vbCr
                t &= "efforts tranchants:" & vbCr
				t &= a & "vers le bas<0, vers le haut>0"
			Case Else
				t = ""
		End Select
		a = t
		' affcmd runs only once the rows exist and the column flags are final.
		affcmd()
        ' Width shrinks only for trailing hidden columns: column 2 is removed only if 3 and 4 are
        ' off too. Clip_AngleSimple, with eff3 and eff4 off, loses two column widths; Tube with
        ' ML_val(1) = 0, with eff2 off and eff3 on, loses only column 4.
        If Not eff4 Then
            Me.Width = Me.Width - txtEFF4(1).Width
            If Not eff3 Then
                Me.Width = Me.Width - txtEFF3(1).Width
                If Not eff2 Then
                    Me.Width = Me.Width - txtEFF2(1).Width
                End If
            End If
        End If

        ' From here on, typing a case name can auto-fill the title and nature.
        ini = 0

        ' An empty list opens with one new line when not locked; which kind of line depends on the
        ' button last stored in DerButtonMouse.
        If CMN_CM.nbcas = 0 And Not Me.LockML Then imgNOUVEAU_Click(imgNOUVEAU, New System.EventArgs())
		'
		lbl_SensEfforts.Text = a
		Positionne_nota()
	End Sub
	Public Sub Positionne_nota()
		With lbl_SensEfforts
			' The note is shown 1.5 row heights below the top of the last case row, so it follows
			' the list when lines are added; with no note text or no case it is hidden.
			If (.Text > "") And (CMN_CM.nbcas > 0) Then
				.Visible = True
				.Top = txtNOM(CMN_CM.nbcas).Top + (txtNOM(1).Height * 1.5)
			Else
				.Visible = False
			End If
		End With
	End Sub
	Public Sub affCAS(ByRef nucas As Short)
		' The parameter nucas hides the field of the same name, which stays unchanged. The stored
		' nature goes to Cmb_ListIndex_ItemData with the row's combo.
		txtNOM(nucas).Text = ncas(nucas)
		txtTITRE(nucas).Text = tcas(nucas)
		Call Cmb_ListIndex_ItemData(cmbNATURE(nucas), nat(nucas))
	End Sub
	Private Sub BL_CHA2_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' Calls SetupFormSave, then resets the counters so that the next opening starts at
		' attachment and bar 1, and clears allum_nudiag.
		Call SetupFormSave(Me)
		nuatt = 0
		nubar = 0
		allum_nudiag = 0
		Me.Dispose()

	End Sub

	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHM("FRA_ATT/SAIEFF")
    End Sub

	Private Sub imgNOUVEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOUVEAU.Click
		' The button comes from DerButtonMouse, which the MouseDown handler sets before Click
		' fires.
		Select Case DerButtonMouse
			Case CONSTANT.e_MouseButton.RIGHT
				xcmd("AJOUT.POND")
			Case CONSTANT.e_MouseButton.LEFT
                xcmd("AJOUT.XCAS")
        End Select

    End Sub

	Private Sub imgNOUVEAU_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOUVEAU.MouseDown
        ' MouseButtons values are multiples of &H100000, so integer division gives 1 for Left
        ' (&H100000) and 2 for Right (&H200000); the click handlers compare this result with
        ' e_MouseButton.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		Me.Close()
	End Sub
	Public Sub xcmd(ByRef c As String)
		'v3c
		Dim s As Short
		Dim ret As String
        Dim nbl As Short

        Select Case c
            Case "AJOUT.POND" 'ajout de combinaison personnalisée
                ' At 80 cases nothing is added; otherwise the line is appended at nbcas + 1 with
                ' empty name and title and the ELU nature, then shown through aff_ligne.
                If nbcas = 80 Then
                    MsgBox(msgout(-348) & "=" & CStr(80))
                    Exit Sub
                End If
                nbcas = nbcas + 1
                ncas(nbcas) = ""
                tcas(nbcas) = ""
                nat(nbcas) = e_CaseType.ELU : nucas = nbcas
                aff_ligne(nucas, eff1, eff2, eff3)
                Positionne_nota()
            Case "AJOUT.XCAS"
                ' nbl keeps the count from before the modal dialog, so rows nbl + 1 up to
                ' CMN_CM.nbcas are the ones the dialog appended.
                nbl = CMN_CM.nbcas
                My.Forms.XX_AJ_XCAS.ShowDialog()
                For nucas = nbl + 1 To CMN_CM.nbcas
                    aff_ligne(nucas, eff1, eff2, eff3)
                Next
                Positionne_nota()
                'v3.5r
            Case "SUPPRIMER"
                ' nucas is the last row focused; 0 means no row has been focused yet.
                If nucas = 0 Then Exit Sub
                Dim cmsg As String = txtNOM(nucas).Text & " " & txtTITRE(nucas).Text
                If (MsgBox("Confirmation Suppression ligne " & CStr(nucas) & cr & cmsg, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok) Then


                    ' Every following row moves up one, through row 80, and row 80 is then
                    ' blanked; for example, deleting row 3 moves row 4 into 3 and row 80 into 79.
                    ' Only the controls change here; ncas, tcas and nat follow when valide copies
                    ' the rows back.
                    For s = nucas + 1 To 80
                        txtNOM(s - 1).Text = txtNOM(s).Text
                        txtTITRE(s - 1).Text = txtTITRE(s).Text
                        cmbNATURE(s - 1).SelectedIndex = cmbNATURE(s).SelectedIndex
                        If eff1 Then txtEFF1(s - 1).Text = txtEFF1(s).Text
                        If eff2 Then txtEFF2(s - 1).Text = txtEFF2(s).Text
                        If eff3 Then txtEFF3(s - 1).Text = txtEFF3(s).Text
                        If eff4 Then txtEFF4(s - 1).Text = txtEFF4(s).Text
                    Next 
                    txtNOM(80).Text = "" : txtTITRE(80).Text = "" : cmbNATURE(80).SelectedIndex = -1
                    If eff1 Then txtEFF1(80).Text = ""
                    If eff2 Then txtEFF2(80).Text = ""
                    If eff3 Then txtEFF3(80).Text = ""
                    If eff4 Then txtEFF4(80).Text = ""
                    Positionne_nota()
		    
                End If
        End Select
    End Sub
	''' <summary>
	''' eff1 to eff3 come in as arguments while eff4 is read from the field.
	''' </summary>
	Private Sub aff_ligne(ByVal nucas As Integer, ByVal eff1 As Boolean, ByVal eff2 As Boolean, ByVal eff3 As Boolean)
		'v3.4b
		Call affCAS(nucas) '
		txtNOM(nucas).Visible = True
        txtTITRE(nucas).Visible = True
        cmbNATURE(nucas).Visible = True

        If eff1 Then
            txtEFF1(nucas).Visible = eff1
        End If
        If eff2 Then
            txtEFF2(nucas).Visible = eff2
        End If
        If eff3 Then
            txtEFF3(nucas).Visible = eff3
        End If
        If eff4 Then
            txtEFF4(nucas).Visible = eff4
        End If

    End Sub

	Private Sub imgTabCmb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTabCmb.Click
		My.Forms.ML_Tab_cmb.ShowDialog()
	End Sub

	Private Sub imgVALI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALI.Click
		valide()
	End Sub

	''' <summary>
	''' Returns -1 when row i is correctly paired and 0 otherwise. npr is the running count of this
	''' nature: an odd count means row i opens a pair, so row i + 1 must have the same nature (row
	''' 80 cannot open one); an even count means row i closes a pair, so row i - 1 must match. For
	''' example, nature 4 on rows 5 and 6 passes on both rows.
	''' </summary>
	Private Function testcouple(ByRef npr As Short, ByRef i As Short) As Short

        Dim s As Short = -1

        If npr Mod &H2S = 1 Then
            '
            If i = 80 Then
                s = 0
            Else
                If natx(i + 1) <> natx(i) Then s = 0
            End If
        Else
            If i > 1 Then
                If natx(i - 1) <> natx(i) Then s = 0
            End If
        End If
        testcouple = s 'v3.1c

    End Function

    ''' <summary>
    ''' clic bouton droit annule les efforts de la colonne
    ''' </summary>
	Private Sub lblEFF1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEFF1.DoubleClick
        ' DerButtonMouse comes from the MouseDown handler, which fires before the double click;
        ' any other button leaves the column unchanged.
        If DerButtonMouse <> e_MouseButton.RIGHT Then Exit Sub
        Dim i As Short
        ' Count covers every loaded row, including hidden rows beyond the case count.
        For i = 1 To Me.txtEFF1.Count
            txtEFF1(i).Text = ""
        Next 
    End Sub

    ''' <summary>
    ''' clic bouton droit annule les efforts de la colonne
    ''' </summary>
	Private Sub lblEFF2_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEFF2.DoubleClick
        If DerButtonMouse <> e_MouseButton.RIGHT Then Exit Sub
        Dim i As Short
        For i = 1 To Me.txtEFF2.Count
            txtEFF2(i).Text = ""
        Next 
    End Sub

    Private Sub lblEFF2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblEFF2.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    ''' <summary>
    ''' clic bouton droit annule les efforts de la colonne
    ''' </summary>
    Private Sub lblEFF3_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEFF3.DoubleClick
        If DerButtonMouse <> e_MouseButton.RIGHT Then Exit Sub
        Dim i As Short
        For i = 1 To Me.txtEFF3.Count
            txtEFF3(i).Text = ""
        Next i
    End Sub

    Private Sub lblEFF1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblEFF1.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub lblEFF3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblEFF3.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    ''' <summary>
    ''' clic bouton droit annule les efforts de la colonne
    ''' </summary>
	Private Sub lblEFF4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEFF4.Click
        ' Column 4 reacts to a single click, unlike the other three labels.
        If DerButtonMouse <> e_MouseButton.RIGHT Then Exit Sub
        Dim i As Short
        For i = 1 To Me.txtEFF4.Count
            txtEFF4(i).Text = ""
        Next 
    End Sub

    Private Sub lblEFF4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblEFF4.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

	Private Sub txtEFF1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEFF1.Enter
		Dim Index As Short = txtEFF1.GetIndex(eventSender)
  
        ' When AllumD is on, the Enter handlers put the column number 1, 2 or 3 in allum_nudiag
        ' and call Redess, and the Leave handlers set it back to 0 and call Redess again; column 4
        ' has no such handlers.
        nucas = Index
		If AllumD Then
			allum_nudiag = 1
			Redess()
		End If
    End Sub

	Private Sub txtEFF1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEFF1.Leave
		Dim Index As Short = txtEFF1.GetIndex(eventSender)
		If AllumD Then
			allum_nudiag = 0
			Redess()
		End If
    End Sub

	Private Sub txtEFF2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEFF2.Enter
		Dim Index As Short = txtEFF2.GetIndex(eventSender)
  
        nucas = Index
		If AllumD Then
			allum_nudiag = 2
			Redess()
		End If
    End Sub

	Private Sub txtEFF2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEFF2.Leave
		Dim Index As Short = txtEFF2.GetIndex(eventSender)
		If AllumD Then
			allum_nudiag = 0
			Redess()
		End If
    End Sub

	Private Sub cmbNATURE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmbNATURE.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim index As Short
		'
		index = cmbNATURE.GetIndex(eventSender)
        Select Case KeyAscii
            ' Return on a nature combo moves to the first enabled force box of the same row.
            Case System.Windows.Forms.Keys.Return : eff1_setfocus(index)
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

	Private Sub txtEFF1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEFF1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim index As Short
		'
		index = txtEFF1.GetIndex(eventSender)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return : eff2_setfocus(index)
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

	Public Sub eff1_setfocus(ByRef i As Short)
		'v3.4b
		If eff1 Then
			txtEFF1(i).Focus()
		Else
			eff2_setfocus(i)
		End If
	End Sub

	Public Sub eff2_setfocus(ByRef i As Short)
		If eff2 Then
			txtEFF2(i).Focus()
		Else
			eff3_setfocus(i)
		End If
	End Sub
	Public Sub eff3_setfocus(ByRef i As Short)
		If eff3 Then
			txtEFF3(i).Focus()
		Else
			If i < CMN_CM.nbcas Then
				txtNOM(CShort(i + 1)).Focus()
			End If
		End If
	End Sub
    Private Sub txtEFF2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEFF2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim index As Short
        '
        index = txtEFF2.GetIndex(eventSender)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return : eff3_setfocus(index)
        End Select
        eventArgs.KeyChar = Chr(KeyAscii) '
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtEFF3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEFF3.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim index As Short
        '
        index = txtEFF3.GetIndex(eventSender)
        'v3.1c
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return
                ' On the last case row Return leaves focus where it is.
                If index < CMN_CM.nbcas Then
                    txtNOM(CShort(index + 1)).Focus()
                End If
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtEFF3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEFF3.Enter
        Dim Index As Short = txtEFF3.GetIndex(eventSender)

        nucas = Index
		If AllumD Then
			allum_nudiag = 3
			Redess()
		End If
    End Sub

	Private Sub txtEFF3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEFF3.Leave
		Dim Index As Short = txtEFF3.GetIndex(eventSender)
		If AllumD Then
			allum_nudiag = 0
			Redess()
		End If
	End Sub

	Private Sub txtNOM_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNOM.TextChanged

        If Me.IsInitializing Then Exit Sub
		Dim Index As Short = txtNOM.GetIndex(eventSender)
  
        If ini Then Exit Sub

		Dim s As String = txtNOM(Index).Text
		Dim ret As e_CaseType
		Dim tit As String
		ret = 0
		tit = ""
		' Known case-name codes give a nature and a default title; ret 0 means no match.
		Select Case s
			Case "CP"
				ret = e_CaseType.PERM
				tit = "CHARGE PERMANENTE "
			Case "VGS"
				ret = e_CaseType.WIND
				tit = "VENT GAUCHE SURP."
			Case "VGD"
				ret = e_CaseType.WIND
				tit = "VENT GAUCHE DEPR."
			Case "VDS"
				ret = e_CaseType.WIND
				tit = "VENT DROITE SURP."
			Case "VDD"
				ret = e_CaseType.WIND
				tit = "VENT DROITE DEPR."
			Case "VPS"
				ret = e_CaseType.WIND
				tit = "VENT PIGNON SURP."
			Case "VPD"
				ret = e_CaseType.WIND
				tit = "VENT PIGNON DEPR."
			Case "NG"
				ret = e_CaseType.SNOW
				tit = "NEIGE NORMALE"
			Case "TMP", "TEMP"
				ret = e_CaseType.TEMP
				tit = "Température"
			' String ranges compare character by character, so "TMP1" To "TMP9" also takes
			' "TMP15", which is titled with its last character as "Température 5".
			Case "TMP1" To "TMP9", "TEMP1" To "TEMP9"
				ret = e_CaseType.TEMP
				tit = "Température " & VB.Right(s, 1)
			Case "NA", "NAC", "NACC"
				ret = e_CaseType.SNOW
				tit = "NEIGE ACCIDENT"
				ret = e_CaseType.ACC
			' This list must stay before the "EX1G" To "EX9G" range: as strings, "EX5" lies
			' between "EX1G" and "EX9G", so without this case it would get EX2 instead of EX1.
			Case "EX2", "EX3", "EX4", "EX5", "EX6", "EX7", "EX8", "EX9"
				ret = e_CaseType.EX1
			Case "EX1G" To "EX9G", "EX1D" To "EX9D"
				ret = e_CaseType.EX2
			Case "EX1" To "EX9"
				ret = e_CaseType.EX1
			Case "PR1G" To "PR9G", "PR1D" To "PR9D"
				ret = e_CaseType.PR
			Case "ELU"
				ret = e_CaseType.ELU
			Case "CM01" To "CM99", "ELU01" To "ELU99"
				ret = e_CaseType.ELU
		End Select
		' Auto-fill applies only to an untouched row, with an empty title and no nature chosen.
		' The list index ret - 1 relies on the combo listing the case types in e_CaseType order,
		' starting at 1.
		If ret > 0 Then
			If (txtTITRE(Index).Text = "") And (cmbNATURE(Index).SelectedIndex = -1) Then
				txtTITRE(Index).Text = tit
				cmbNATURE(Index).SelectedIndex = ret - 1
			End If
        End If

	End Sub

	Private Sub txtNOM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNOM.Enter
		Dim Index As Short = txtNOM.GetIndex(eventSender)

        nucas = Index
    End Sub

	Private Sub txtNOM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNOM.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim l As Short
		l = txtNOM.GetIndex(eventSender)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return
                txtTITRE(l).Focus()

            Case 97 To 122 '"a" To "z"
                ' Lower-case letters become upper case by subtracting 32, for example "c" (99)
                ' becomes "C" (67), so typed names match the upper-case codes tested in
                ' txtNOM_TextChanged.
                KeyAscii = KeyAscii - 32
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

	Private Sub txtTITRE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTITRE.Enter
		Dim Index As Short = txtTITRE.GetIndex(eventSender)
  
        nucas = Index
    End Sub

	Private Sub txtTITRE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTITRE.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim l As Short
		l = txtTITRE.GetIndex(eventSender)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return : cmbNATURE(l).Focus()
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	Public Function GetEff(ByRef txt As String, ByRef lbl As String) As Single 'v3.4a
		' Uses the same label test as setEFF, so text shown in moment units is read back by
		' Get_MOM and force text by Get_EFP.
		If StrLeft(lbl, "MZ") Then
			GetEff = Get_MOM(txt) 'v3.4a
		Else
			GetEff = Get_EFP(txt) 'v3.4a 'v3.4b
		End If
    End Function

    ''' <summary>
    ''' Fait le stockage des efforts dans la variable ATT_info, suivant la barre affichée
    ''' </summary>
    ''' <remarks></remarks>
	Private Sub ValEff() 'v3.4a
		Dim i, c, t, p As Single
        Dim s As Short

        For s = 1 To CMN_CM.nbcas
            ' Values are reset for each case so that a disabled column stores 0.
            i = 0 : c = 0 : t = 0 : p = 0

            'déterminer les valeurs des efforts pour tous les cas de charge
            'affecter les efforts de la nouvelle barre affichée
            If eff1 Then i = GetEff(txtEFF1(s).Text, lblEFF1.Text)
            If eff2 Then c = GetEff(txtEFF2(s).Text, lblEFF2.Text)
            If eff3 Then t = GetEff(txtEFF3(s).Text, lblEFF3.Text)
            If eff4 Then p = GetEff(txtEFF4(s).Text, lblEFF4.Text)
            'affecter les valeurs d'effort au formulaire attache
            With ATT_info(nuatt)
                ' Each branch mirrors the read in affcmd; a change to one layout must be made in
                ' both.
                Select Case ATT_typ
                    Case e_JType.AngleGusset 'v3.4c
                        If ML_val(1) = 0 Then
                            effg(s, 1) = i : effg(s, 2) = c
                        Else
                            effd(s, 1) = i : effd(s, 2) = c : effd(s, 3) = t
                        End If
                    Case e_JType.Clip_AngleSimple
                        ' Clip_AngleSimple has no third column, so its third component is always
                        ' stored as 0.
                        .eff(nubar, s, 1) = i : .eff(nubar, s, 2) = c : .eff(nubar, s, 3) = 0 'v3.4

                    Case e_JType.TubeGusset
                        .eff(1, s, 1) = i
                        .eff(2, s, 1) = c
                        .eff(3, s, 1) = t

                    Case e_JType.TubeSoudure
                        'v3.5c
                        If ML_val(1) = 0 Then
                            .eff0(1, s, 1) = i : .eff0(1, s, 3) = t
                            .eff0(2, s, 1) = c : .eff0(2, s, 3) = p
                        Else
                            'principal
                            .eff(1, s, 1) = i
                            .eff(2, s, 1) = c
                            .eff(3, s, 1) = t
                        End If
                    Case e_JType.Base_Isection, e_JType.Splice1, e_JType.Enc_PouPou, e_JType.TubeBride, _
                    e_JType.Base_RectTube, e_JType.Pied_TubeCirc_PLA, e_JType.Pied_TubeCirc_BRD, e_JType.Splice2
                        .eff(nubar, s, 1) = i
                        .eff(nubar, s, 2) = c
                        .eff(nubar, s, 3) = t
                    Case e_JType.Tube
                        'v3.5c
                        If ML_val(1) = 0 Then
                            effg(s, 1) = i : effg(s, 3) = t
                        Else
                            effd(s, 1) = i : effd(s, 2) = c : effd(s, 3) = t
                        End If
                        'v3.4e
                    Case e_JType.enc
                        ' Same split as in affcmd: the first attachment goes to effg or effd by
                        ' tra, and the others go to index nuatt - 1.
                        If nuatt = 1 Then
                            If tra = "G" Then
                                effg(s, 1) = i : effg(s, 2) = c : effg(s, 3) = t
                            Else
                                effd(s, 1) = i : effd(s, 2) = c : effd(s, 3) = t
                            End If
                        Else
                            If tra = "G" Then
                                With autreposg(nuatt - 1)
                                    .eff(s, 1) = i : .eff(s, 2) = c : .eff(s, 3) = t
                                End With
                            Else
                                With autreposd(nuatt - 1)
                                    .eff(s, 1) = i : .eff(s, 2) = c : .eff(s, 3) = t
                                End With
                            End If
                        End If

                    Case Else 'v3.1c
                        .eff(nubar, s, 1) = i
                        .eff(nubar, s, 2) = c
                        .eff(nubar, s, 3) = t
                End Select
            End With
        Next 
    End Sub

	Private Sub valide()
		Dim nom(80) As String
		Dim j, s, i, nbpairs, nbimpairs As Short
		Dim ok As Boolean
		Dim nbr As Short
        Dim t As String
        Dim a As Short
		s = 0
		nbimpairs = 0
		nbpairs = 0
        For i = 1 To CMN_CM.nbcas
            ' Names are compared in upper case, so "cp" and "CP" count as duplicates.
            nom(i) = UCase(txtNOM(i).Text)
            If nom(i) > "" Then
                t = VB.Left(nom(i), 1)
                ' A non-empty name must start with a letter A to Z; otherwise message -77 is shown
                ' and the name gets focus.
                If t < "A" Or "Z" < t Then 'v3.4a
                    a = -77
                    affmsg(a, "nom cas de charge")
                    txtNOM(i).Focus()
                    Exit Sub
                End If
                ' Each name is checked only against earlier rows, so the second occurrence is the
                ' one that gets focus.
                For j = 1 To i - 1
                    If nom(j) = nom(i) Then
                        a = -78
                        affmsg(a, nom(i))
                        txtNOM(i).Focus()
                        Exit Sub
                    End If
                Next 
            End If
            s = CMB_ItemData(cmbNATURE(i))
            ' A row with no nature must be fully empty: blank name and title and zero in columns 1
            ' to 3. nbr holds the Boolean as a Short, -1 for True and 0 for False, and Not turns
            ' -1 into 0.
            If cmbNATURE(i).SelectedIndex = -1 Then
                nbr = (nom(i) = "") And (txtTITRE(i).Text = "")
                If eff1 And nbr Then nbr = (valtxt(txtEFF1(i).Text) = 0)
                If eff2 And nbr Then nbr = (valtxt(txtEFF2(i).Text) = 0)
                If eff3 And nbr Then nbr = (valtxt(txtEFF3(i).Text) = 0)
                If Not nbr Then
                    a = -151
                    affmsg(a)
                    cmbNATURE(i).Focus()
                    Exit Sub
                End If
            Else
                ' Item data 0 is accepted, but it is reported once per validation through the ok
                ' flag.
                If (s = 0) Then
                    If ok = False Then
                        ok = True
                        MsgBox("Les chargements RDM ne sont utilisés que par les combinaisons perso", MsgBoxStyle.Information, Prog)
                    End If
                End If
            End If
            natx(i) = s
        Next 
		' Natures with item data 4 and 5 must come in adjacent pairs of the same nature, each
		' counted separately. For example, with three rows of 4 in a row, rows 1 and 2 pass, but
		' row 3 opens a pair whose partner row 4 differs, so message -79 is shown.
		For i = 1 To CMN_CM.nbcas
			'v3a
			Select Case natx(i)
				Case 4
					nbimpairs = nbimpairs + 1
					nbr = testcouple(nbimpairs, i) 'v3.1c
				Case 5
					nbpairs = nbpairs + 1
					nbr = testcouple(nbpairs, i) 'v3.1c
				Case Else
					nbr = -1 'OK
			End Select
			If nbr = 0 Then
				a = -79
				affmsg(a)
				cmbNATURE(i).Focus()
				Exit Sub
			End If
		Next 
		If (nbpairs Mod &H2S = 1) Or (nbimpairs Mod &H2S = 1) Then
			a = -79
			affmsg(a)
			Exit Sub
		End If
		'****
		For i = 1 To CMN_CM.nbcas
			ncas(i) = nom(i)
			tcas(i) = txtTITRE(i).Text
			nat(i) = CType(natx(i), e_CaseType)
			If nat(i) = -1 Then nat(i) = e_CaseType.ELU '3.5c intervient dans le calcul mais non sélectionnable en table
		Next 
		' ValEff stores only the attachment and bar shown; the others were stored when the user
		' navigated away from them.
		ValEff()

        Me.Close()
	End Sub
End Class
