' Copies a girder's display options from a form's checkbox arrays into a t07_AffPA record and
' saves them as three space-separated config strings. It also writes a girder's skew section:
' flanges, webs and, when needed, a reconstituted flange set. The uRTF flag chooses between RTF
' tables on the passed engine and semicolon-formatted text lines on the Nued channel. The text
' path fills the module-level v array before each Pusin call, so all eight slots must be set
' first.
Option Strict Off
Option Explicit On 

Imports RTFENGINECOMLib
Imports VB = Microsoft.VisualBasic

Partial Module BL07_Module_EncPouPou
	
	' PPPPPPPPPPPPPPPPP      OOOOOOOOO       UUUUUUUU     UUUUUUUU      TTTTTTTTTTTTTTTTTTTTTTT                           
	' P::::::::::::::::P   OO:::::::::OO     U::::::U     U::::::U      T:::::::::::::::::::::T  
	' P::::::PPPPPP:::::P OO:::::::::::::OO   U::::::U     U::::::U      T:::::::::::::::::::::T 
	' PP:::::P     P:::::O:::::::OOO:::::::O  UU:::::U     U:::::UU      T:::::TT:::::::TT:::::T 
	'  P::::P     P:::::O::::::O   O::::::O   U:::::U     U:::::U       TTTTTT  T:::::T  TTTTTT 
	'  P::::P     P:::::O:::::O     O:::::O   U:::::D     D:::::U               T:::::T         
	'  P::::PPPPPP:::::PO:::::O     O:::::O   U:::::D     D:::::U               T:::::T         
	'  P:::::::::::::PP O:::::O     O:::::O   U:::::D     D:::::U               T:::::T         
	'  P::::PPPPPPPPP   O:::::O     O:::::O   U:::::D     D:::::U      555555555T:::::T         
	'  P::::P           O:::::O     O:::::O   U:::::D     D:::::U      5:::::::::T:::::T         
	'  P::::P           O:::::O     O:::::O   U:::::D     D:::::U      5:::::::::T:::::T         
	'  P::::P           O::::::O   O::::::O   U::::::U   U::::::U      555::::::T:::::T         
	'PP::::::PP         O:::::::OOO:::::::O   U:::::::UUU:::::::U         5::::T:::::T         
	'P::::::::P          OO:::::::::::::OO     UU:::::::::::::UU          5:::T:::::T         
	'P::::::::P            OO:::::::::OO         UU:::::::::UU            5:::T:::::T         
	'PPPPPPPPPP              OOOOOOOOO             UUUUUUUUU              5:::T:::::T         


    Public Sub BL07_Recu_PA(ByRef f As Object, ByRef i As Short, ByRef affPA As t07_AffPA, ByRef key As String)

        '---------------  POUTRES A AMES PLEINES  
        '--------------  reading of the visual part into a t07_AffPA utype
        '------------------------------------------------------------------

        With affPA
            ' With Option Strict Off, f is late-bound, so each control array is resolved at run
            ' time and i picks the same element in every array.
            .PlanJ = f.chk_PA_PlanJ(i).Checked
            .PlanD = f.chk_PA_PlanD(i).Checked
            .PlanG = f.chk_PA_PlanG(i).Checked
            .Used = f.chk_PA_Used(i).Checked
            ' Stored in the order PlanJ, PlanG, PlanD, Used, which differs from the assignment
            ' order above. Each Boolean is concatenated as its True/False text.
            WCfgStr(nprg, "OptAff_" & key & ".PA_Plans", affPA.PlanJ & " " & affPA.PlanG & " " & affPA.PlanD & " " & affPA.Used, False)

            .Aile = f.chk_PA_Aile(i).Checked
            .AxeAile = f.chk_PA_AxeAile(i).Checked
            .pou = f.chk_PA_Pou(i).Checked
            .AxePou = f.chk_PA_AxePou(i).Checked
            .pla = f.chk_PA_Pla(i).Checked
            .bou = f.chk_PA_Bou(i).Checked
            .Epure = f.chk_PA_Epure(i).Checked

            ' The order is the one BL07_Load_Cfg_AffPA reads: Aile, AxeAile, AxePou, pla, pou, bou,
            ' Epure.
            WCfgStr(nprg, "OptAff_" & key & ".PA_LIN", affPA.Aile & " " & affPA.AxeAile & " " & affPA.AxePou & " " & affPA.pla & " " & affPA.pou & " " & affPA.bou & " " & affPA.Epure, False)

            ' Label options are read and saved last, under the ".PA_TXT" suffix of the same key
            ' prefix.
            .nu = f.chk_PA_nu(i).Checked
            .xg = f.chk_PA_xg(i).Checked
            .yg = f.chk_PA_yg(i).Checked
            .xl = f.chk_PA_xl(i).Checked
            .nuAILE = f.chk_PA_nuAILE(i).Checked
            .dimAILE = f.chk_PA_dimAILE(i).Checked

            ' Six values are written in the order nu, xg, yg, xl, nuAILE, dimAILE, so whatever
            ' parses this string must use that order.
            WCfgStr(nprg, "OptAff_" & key & ".PA_TXT", affPA.nu & " " & affPA.xg & " " & affPA.yg & " " & affPA.xl & " " & affPA.nuAILE & " " & affPA.dimAILE, False)


        End With
    End Sub


    ''' <summary>
    ''' pou is passed ByRef but only read here. poutre supplies the girder label for every title.
    ''' </summary>
    Private Sub BL07_Ed_SecPla(ByRef pou As t07_Poutre, ByRef rtf As GrRtfDocumentEngine, ByRef poutre As String)

        'titre de la section

        rtfPtitre(rtf, poutre & " - Section biaise", "", False, False, False, False, False, False)

        ' Each branch declares its own j, m and reconsti, so reconsti starts False on every call.
        If uRTF Then
            Dim colB, colEp, colFy, colH, colXaxe, colXinf, colXsup As Short

            ' The column variables start at zero and are passed with the table title to Ini_tabRTF
            ' before being used as column positions.
            Ini_tabRTF(colEp, colH, colB, colFy, colXsup, colXaxe, colXinf, rtf, "Ailes")

            Dim j, m As Short       'indice de ligne
            Dim reconsti As Boolean

            ' Only flanges with cal set get a row, but column 1 shows the loop index j. If flange
            ' 2 of 3 is skipped, the rows read 1 and 3.
            For j = 1 To pou.NbAile Step 1

                m = j
                If pou.Aile(m).cal Then
                    ' Once one calculated flange has ren_ajouté set, reconsti stays True. That
                    ' decides both the web table's ending and whether the reconstituted table is
                    ' written.
                    If pou.Aile(m).ren_ajouté = True Then reconsti = True

                    'ligne
                    RTFtab_val(1, j, 0, False, e_ZeroMode.formated)
                    ' The RTF path passes raw member values, while the text path below scales them
                    ' before formatting.
                    RTFtab_val(colEp, pou.Aile(m).es, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colH, pou.Aile(m).e, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colB, pou.Aile(m).b, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colFy, pou.Aile(m).fy, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colXsup, pou.Aile(m).Xsup, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colXaxe, pou.Aile(m).Xaxe, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colXinf, pou.Aile(m).Xinf, 0, False, e_ZeroMode.formated)

                    RTFtab_WriteLine(rtf, False, False, False, 0, False)

                End If
            Next
            ' The flange table is closed with True; the web table's closing argument depends on
            ' reconsti.
            RTFtab_end(rtf, True)

            'grille Ames
            Ini_tabRTF(colEp, colH, colB, colFy, colXsup, colXaxe, colXinf, rtf, "Ames")

            ' Every web is written, with no cal filter. Only four columns are used, and web
            ' thickness e goes into the b column.
            For j = 1 To pou.NbAme Step 1
                m = j
                RTFtab_val(1, j, 0, False, e_ZeroMode.formated)
                RTFtab_val(colB, pou.Ame(m).e, 0, False, e_ZeroMode.formated)
                RTFtab_val(colFy, pou.Ame(m).fy, 0, False, e_ZeroMode.formated)
                RTFtab_val(colXsup, pou.Ame(m).Xsup, 0, False, e_ZeroMode.formated)
                RTFtab_val(colXinf, pou.Ame(m).Xinf, 0, False, e_ZeroMode.formated)

                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            Next j
            ' Passes False when a reconstituted table follows, and True when the web table is the
            ' last one.
            RTFtab_end(rtf, Not (reconsti))

            'section reconstituee
            If reconsti = True Then
                rtfPtitre(rtf, poutre & " - Section biaise reconstituée", "", False, False, False, False, False, False)

                'grille Ailes
                Ini_tabRTF(colEp, colH, colB, colFy, colXsup, colXaxe, colXinf, rtf, "Ailes")
                ' Reconstituted flanges come from AileCAL up to NbAileCAL, and every entry is
                ' written without a cal test.
                For j = 1 To pou.NbAileCAL Step 1
                    m = j
                    RTFtab_val(1, j, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colEp, pou.AileCAL(m).es, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colH, pou.AileCAL(m).e, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colB, pou.AileCAL(m).b, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colFy, pou.AileCAL(m).fy, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colXsup, pou.AileCAL(m).Xsup, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colXaxe, pou.AileCAL(m).Xaxe, 0, False, e_ZeroMode.formated)
                    RTFtab_val(colXinf, pou.AileCAL(m).Xinf, 0, False, e_ZeroMode.formated)

                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                Next j
                RTFtab_end(rtf, True)
            End If

        Else
            ' The header's eight fields match v(1) to v(8) and the eight sections of tabFORMAT.
            PrintLine(Nued, "num;ep ;   h;  b;   fy;xsup;xaxe;xinf")
            Dim tabFORMAT As String
            ' Each ';'-separated section formats the matching v slot. Only fy gets two decimals.
            tabFORMAT = "###;###;####;###;##.00;###0;####;###0"

            Dim j, m As Short       'indice de ligne
            Dim reconsti As Boolean

            PrintLine(Nued, "Ailes")

            For j = 1 To pou.NbAile Step 1

                m = j
                If pou.Aile(m).cal Then
                    If pou.Aile(m).ren_ajouté = True Then reconsti = True
                    'ligne
                    v(1) = j
                    ' Lengths are multiplied by 1000 and fy is divided by 1000. For example, es =
                    ' 0.012 prints as 12 under ###, and fy = 355000 prints as 355.00 under ##.00.
                    v(2) = 1000 * pou.Aile(m).es
                    v(3) = 1000 * pou.Aile(m).e
                    v(4) = 1000 * pou.Aile(m).b
                    v(5) = pou.Aile(m).fy / 1000
                    v(6) = 1000 * pou.Aile(m).Xsup
                    v(7) = 1000 * pou.Aile(m).Xaxe
                    v(8) = 1000 * pou.Aile(m).Xinf

                    ' Pusin reads the shared v array, so every slot must be refreshed for each row
                    ' or a previous row's value would leak through.
                    Pusin(tabFORMAT, True)

                End If
            Next
            PrintLine(Nued, "Ames")

            For j = 1 To pou.NbAme Step 1
                m = j
                v(1) = j
                ' Webs have no thickness-s, height or axis values, so those slots are zeroed.
                ' Thickness e is printed in the fourth field, under the b header.
                v(2) = 0
                v(3) = 0
                v(4) = 1000 * pou.Ame(m).e
                v(5) = pou.Ame(m).fy / 1000
                v(6) = 1000 * pou.Ame(m).Xsup
                v(7) = 0
                v(8) = 1000 * pou.Ame(m).Xinf

                Pusin(tabFORMAT, True)

            Next j

            'section reconstituee
            If reconsti = True Then
                rtfPtitre(rtf, poutre & " - Section biaise reconstituée", "", False, False, False, False, False, False)

                PrintLine(Nued, "Ailes")
                ' Same scaling as the flange rows above, applied to the reconstituted AileCAL set.
                For j = 1 To pou.NbAileCAL Step 1
                    m = j
                    v(1) = j
                    v(2) = 1000 * pou.AileCAL(m).es
                    v(3) = 1000 * pou.AileCAL(m).e
                    v(4) = 1000 * pou.AileCAL(m).b
                    v(5) = pou.AileCAL(m).fy / 1000
                    v(6) = 1000 * pou.AileCAL(m).Xsup
                    v(7) = 1000 * pou.AileCAL(m).Xaxe
                    v(8) = 1000 * pou.AileCAL(m).Xinf

                    Pusin(tabFORMAT, True)

                Next j
            End If
        End If
    End Sub

End Module
