' Builds two style tables for drawing, a font table (FNT_tab) and a pen table (PEN_tab), and
' writes their entries back to configuration. Each init routine resets a fixed range of slots to
' defaults, then appends named entries whose set depends on rac3, storing each new index in a
' global such as fntBAR or penAXE and the count in nFNT or nPEN. Entries visible under the current
' rac code are then overlaid with values parsed by DecompCfgStr from the FNTTAB or PENTAB section
' and read back through xai and xad. FNT_Wcfg, PEN_Wcfg and OPTGRA_saveFNTTAB write the same
' space-separated field order, and nFNT and nPEN are set only by the two init routines. VisibleIn
' holds the visibility rule that both tables share.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Runtime.InteropServices
Imports FicAutoLib.MODULE_COMMUN
Imports ML_UTI.MODULE_UTI
Imports MODULE_UTIFIC

Partial Module COMMUN

    'TAB PENS
    'table de configuration des penstyles



    'table de configuration des fontes CM (fonttyle)

    Public Sub FNT_TabInit()

        ' iFNT is reused three ways: as the counter of the reset loop, as the cursor for the entry
        ' being filled, and as the counter of the config loop.
        Dim iFNT As Short
        FNT_PrintRatio = GcfgSng("MELODY", "FNT_PRINTRATIO", 2.5)
        ' The ratio comes from key FNT_PRINTRATIO of section MELODY, with 2.5 passed as the
        ' default argument; zero or negative values become 1, so 0 or -2 gives 1 while 3 stays 3.
        If FNT_PrintRatio <= 0 Then FNT_PrintRatio = 1

        'table de configuration
        For iFNT = 0 To 50
            ' Every slot from 0 to 50 gets black, width 1, CSize 0.5, RSize 0.6 and visibility
            ' everywhere, so the entries below set only what differs, and slots past nFNT keep
            ' these values.
            With FNT_tab(iFNT)
                .Color = vbBlack
                .Width = 1
                .CSize = 0.5
                .RSize = 0.6
                .Visible.inALL = True
                .Visible.inATT = False
                .Visible.inBAT = False
                .Visible.inPLN = False
                .Visible.inPTQ = False
                .Visible.inROU = False
            End With
        Next iFNT

        ' Each block below increments nFNT and stores the new index in its fnt global, so slot 0
        ' never holds a named entry and valid entries run from 1 to nFNT. For example, with rac3 =
        ' "BAT" the entries are LSTREA 1, REACTIONS_NO 2, BARS 3, COTATIONS 4, GRID 5, EFP 6, EFL
        ' 7, EFS 8, GLOBAL_AXIS 9 and NOTA 10.
        nFNT = 0
        If rac3 = "PTQ" Or rac3 = "ATT" Then
            nFNT = nFNT + 1
            fntNOE = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "NODES"
            FNT_tab(iFNT).Title = "Noeuds"
            ' Clearing inALL means VisibleIn shows the entry only when a product flag set next
            ' matches rac, or when rac is MX.
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inPTQ = True
            FNT_tab(iFNT).Visible.inATT = True
        End If

        If rac3 = "PTQ" Or rac3 = "BAT" Then
            nFNT = nFNT + 1
            fntLSTrea = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "LSTREA"
            ' The title is built from message -533, and the same message is reused in the
            ' REACTIONS_NO title.
            FNT_tab(iFNT).Title = "Listing " & msgout(-533)
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inPTQ = True
            FNT_tab(iFNT).Visible.inBAT = True
        End If



        If rac3 = "PTQ" Then
            nFNT = nFNT + 1
            fntLSTdep = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "LSTDEP"
            FNT_tab(iFNT).Title = "Listing Déplacements"
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inPTQ = True
            nFNT = nFNT + 1
            fntLSTefn = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "LSTEFN"
            FNT_tab(iFNT).Title = "Listing Efforts Nodaux"
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inPTQ = True
        End If
        
        If rac3 = "BAT" Then
            nFNT = nFNT + 1
            fntREAnum = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "REACTIONS_NO"
            FNT_tab(iFNT).Title = msgout(-533) & "/numéros"
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inBAT = True
        End If

        If rac3 = "PTQ" Then
            nFNT = nFNT + 1
            fntPOU = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "SECONDARYBEAMS"
            FNT_tab(iFNT).Title = "Poutres Ortho"
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inPTQ = True
            nFNT = nFNT + 1
            fntPAR = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "WINDWALLS"
            FNT_tab(iFNT).Title = "Parois"
            ' WINDWALLS is the only entry in this block that overrides the default CSize, raising
            ' it from 0.5 to 1.
            FNT_tab(iFNT).CSize = 1
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inPTQ = True
        End If

        ' BARS through EFS are added whatever rac3 is. BARS stays hidden outside its PTQ and ATT
        ' flags, while COTATIONS, GRID and the three effort entries keep inALL True.
        nFNT = nFNT + 1
        fntBAR = nFNT
        iFNT = nFNT
        FNT_tab(iFNT).Width = 1
        FNT_tab(iFNT).Name = "BARS"
        FNT_tab(iFNT).Title = "barres"
        FNT_tab(iFNT).Visible.inALL = False
        FNT_tab(iFNT).Visible.inPTQ = True
        FNT_tab(iFNT).Visible.inATT = True

        nFNT = nFNT + 1
        fntCOT = nFNT
        iFNT = nFNT
        FNT_tab(iFNT).Width = 1
        FNT_tab(iFNT).Name = "COTATIONS"
        FNT_tab(iFNT).Title = "Cotations"
        ' ToOle turns the .NET colour into the same integer form as vbBlack, so Color is always
        ' one number that can be joined into a config string and parsed back.
        FNT_tab(iFNT).Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)

        nFNT = nFNT + 1
        fntGRD = nFNT
        iFNT = nFNT
        FNT_tab(iFNT).Width = 1
        FNT_tab(iFNT).Name = "GRID"
        FNT_tab(iFNT).Title = "Trame"
        FNT_tab(iFNT).Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)

        nFNT = nFNT + 1
        fntEFP = nFNT
        iFNT = nFNT
        FNT_tab(iFNT).Width = 1
        FNT_tab(iFNT).Name = "EFP"
        FNT_tab(iFNT).Title = "efforts ponctuels"
        FNT_tab(iFNT).Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)

        nFNT = nFNT + 1
        fntEFL = nFNT
        iFNT = nFNT
        FNT_tab(iFNT).Width = 1
        FNT_tab(iFNT).Name = "EFL"
        FNT_tab(iFNT).Title = "efforts linéaires"
        FNT_tab(iFNT).Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)

        nFNT = nFNT + 1
        fntEFS = nFNT
        iFNT = nFNT
        FNT_tab(iFNT).Width = 1
        FNT_tab(iFNT).Name = "EFS"
        FNT_tab(iFNT).Title = "efforts surfaciques"
        FNT_tab(iFNT).Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)
        ' The WELDINGS and BOLTS font entries exist only when rac3 is ATT or PLN, and only then
        ' are fntWLD and fntBOU set.
        If rac3 = "ATT" Or rac3 = "PLN" Then
            nFNT = nFNT + 1
            fntWLD = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "WELDINGS"
            FNT_tab(iFNT).Title = msgout(-757)
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inATT = True
            FNT_tab(iFNT).Visible.inPLN = True
            nFNT = nFNT + 1
            fntBOU = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "BOLTS"
            FNT_tab(iFNT).Title = "Boulons"
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inATT = True
            FNT_tab(iFNT).Visible.inPLN = True
        End If

        ' The overlay reads only the entries added so far, and only those visible under rac.
        ' Entries added after this loop (JOINTS, GLOBAL_AXIS, NOTA, the curves and RELAX) always
        ' keep their coded values at init.
        For iFNT = 1 To nFNT

            If FNT_Visible(iFNT) Then

                With FNT_tab(iFNT)

                    ' The name is uppercased before it serves as the config key, so the lookup
                    ' here and later writes by FNT_Wcfg use the same key.
                    .Name = UCase(.Name)

                    ' The default string is the current values in the order width, colour, CSize,
                    ' RSize; COTATIONS, for instance, passes "1", its blue colour number, "0.5"
                    ' and "0.6". The parsed fields are read back by position, so this order must
                    ' match the one FNT_Wcfg writes.
                    DecompCfgStr(.Name, .Width & " " & .Color & " " & .CSize & " " & .RSize, False, "FNTTAB")
                    .Width = xai(1)
                    .Color = xad(2)
                    .CSize = xad(3)
                    .RSize = xad(4)

                End With

            End If

        Next iFNT

        ' JOINTS is added after the overlay loop, so config values under FNTTAB do not change it
        ' here.
        If rac3 = "PTQ" Or rac3 = "ATT" Then
            nFNT = nFNT + 1
            fntATT = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "JOINTS"
            FNT_tab(iFNT).Title = msgout(-389)
            FNT_tab(iFNT).Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inATT = True
            FNT_tab(iFNT).Visible.inPTQ = True
        End If

        ' GLOBAL_AXIS and NOTA are added for every rac3 value and keep inALL True.
        nFNT = nFNT + 1
        fntGLOBALAXIS = nFNT
        iFNT = nFNT
        FNT_tab(iFNT).Width = 1
        FNT_tab(iFNT).Name = "GLOBAL_AXIS"
        FNT_tab(iFNT).Title = "Repère 3D"
        FNT_tab(iFNT).Color = vbBlack

        nFNT = nFNT + 1
        fntNOTA = nFNT
        iFNT = nFNT
        ' NOTA sets no width and keeps the width 1 given by the reset loop.
        FNT_tab(iFNT).Color = vbBlack
        FNT_tab(iFNT).Name = "NOTA"
        FNT_tab(iFNT).Title = "Nota"

        ' MOMENT and TCURVE are added only when rac3 is PLN or PTQ and are shown only under those
        ' two flags.
        If rac3 = "PLN" Or rac3 = "PTQ" Then
            nFNT = nFNT + 1
            fntMCURVE = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "MOMENT"
            FNT_tab(iFNT).Title = "Courbe Moments"
            FNT_tab(iFNT).Color = vbBlack
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inPLN = True
            FNT_tab(iFNT).Visible.inPTQ = True
            nFNT = nFNT + 1
            fntTCURVE = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "TCURVE"
            FNT_tab(iFNT).Title = "courbe eff tranchants"
            FNT_tab(iFNT).Color = vbBlack
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inPLN = True
            FNT_tab(iFNT).Visible.inPTQ = True
        End If

        ' These entries are added only under PTQ. With the blocks above, PTQ ends with 19 font
        ' entries, well within the 0 to 50 slots that were reset.
        If rac3 = "PTQ" Then
            nFNT = nFNT + 1
            fntTCURVE = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Width = 1
            FNT_tab(iFNT).Name = "NCURVE"
            FNT_tab(iFNT).Title = "courbe eff normaux"
            FNT_tab(iFNT).Color = vbBlack
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inPTQ = True
            nFNT = nFNT + 1
            'relaxation
            fntRELAX = nFNT
            iFNT = nFNT
            FNT_tab(iFNT).Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Green)
            FNT_tab(iFNT).Name = "RELAX"
            FNT_tab(iFNT).Title = "symboles de relaxation"
            FNT_tab(iFNT).Width = 2
            FNT_tab(iFNT).CSize = 0.3
            FNT_tab(iFNT).Visible.inALL = False
            FNT_tab(iFNT).Visible.inPTQ = True
        End If

    End Sub

    ''' <summary>
    ''' Writes one font entry to section FNTTAB under its name, in the same field order FNT_TabInit
    ''' parses. Indexes outside 0 to nFNT return without writing.
    ''' </summary>
    Public Sub FNT_Wcfg(ByVal iFNT As Short)

        If iFNT < 0 Or iFNT > nFNT Then Exit Sub
        With FNT_tab(iFNT)
            WCfgStr("FNTTAB", .Name, .Width & " " & .Color & " " & .CSize & " " & .RSize, False)
        End With

    End Sub

    ''' <summary>
    ''' Builds the pen table the same way as FNT_TabInit: reset the slots, append rac3-dependent
    ''' entries, then overlay config values for visible entries. Here the overlay runs only after
    ''' PEN_TabInit_Prog.
    ''' </summary>
    Public Sub PEN_TabInit()

        ' i drives the config loop, and iPEN drives the reset loop.
        Dim i As Short
        Dim iPEN As Short

        'table de configuration

        For iPEN = 0 To 100

            ' Slots 0 to 100 get black, width 1, solid style and visibility everywhere, and every
            ' entry below starts from these values.
            With PEN_tab(iPEN)
                .Color = vbBlack
                .Width = 1
                .Style = e_drawstyle.plein
                .Visible.inALL = True
                .Visible.inATT = False
                .Visible.inBAT = False
                .Visible.inPLN = False
                .Visible.inPTQ = False
                .Visible.inROU = False
            End With

        Next iPEN

        ' As with fonts, slot 0 is never a named pen. With rac3 = "ATT", for example, the entries
        ' are AXIS 1, GRID 2, COTATIONS 3, WORKPLANE 4, MAINBARS 5, SECONDARIES 6, DETAILS 7,
        ' HIDENLINES 8, WELDINGS 9 and BOLTS 10, before PEN_TabInit_Prog runs.
        nPEN = 0

        nPEN = nPEN + 1
        penAXE = nPEN
        With PEN_tab(penAXE)
            .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
            .Width = 1
            .Name = "AXIS"
            .Title = "axes"
            .Style = e_drawstyle.Tiret_Point
        End With

        nPEN = nPEN + 1
        penGRD = nPEN
        With PEN_tab(penGRD)
            .Color = vbBlack
            .Width = 1
            .Name = "GRID"
            .Title = "trame"
            .Style = e_drawstyle.Tiret_Point
        End With

        'penstyle non graphiques
        nPEN = nPEN + 1
        penCOT = nPEN
        With PEN_tab(penCOT)
            .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
            .Width = 1
            .Name = "COTATIONS"
            .Title = "cotations"
        End With

        ' GROUND, WINDWALLS and LTBSEGMENTS exist only under PTQ. WINDWALLS sets no width and
        ' keeps 1, while LTBSEGMENTS is drawn 4 wide.
        If rac3 = "PTQ" Then
            nPEN = nPEN + 1
            penGROUND = nPEN
            With PEN_tab(penGROUND)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Brown)
                .Width = 2
                .Name = "GROUND"
                .Title = "Sol"
                .Visible.inALL = False
                .Visible.inPTQ = True
            End With
            nPEN = nPEN + 1
            penPAR = nPEN
            With PEN_tab(penPAR)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
                .Name = "WINDWALLS"
                .Title = msgout(1050)
                .Visible.inALL = False
                .Visible.inPTQ = True
            End With
            nPEN = nPEN + 1
            penLTB = nPEN
            With PEN_tab(penLTB)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
                .Name = "LTBSEGMENTS"
                .Title = msgout(1046)
                .Width = 4
                .Visible.inALL = False
                .Visible.inPTQ = True
            End With
        End If

        If rac3 = "PTQ" Or rac3 = "PLN" Then
            nPEN = nPEN + 1
            penMOMENT = nPEN
            With PEN_tab(penMOMENT)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)
                .Name = "MOMENTS"
                .Title = "Courbes Moments"
                .Width = 1
                .Visible.inALL = False
                .Visible.inPTQ = True
                .Visible.inPLN = True
            End With

        End If
        ' The four curve and construction pens are PTQ-only and hidden outside that product flag.
        If rac3 = "PTQ" Then
            nPEN = nPEN + 1
            penTYCURVE = nPEN
            With PEN_tab(penTYCURVE)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
                .Name = "TYCURVE"
                .Title = "courbes Ty"
                .Width = 1
                .Visible.inALL = False
                .Visible.inPTQ = True
            End With
            nPEN = nPEN + 1
            penNXCURVE = nPEN
            With PEN_tab(penNXCURVE)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
                .Name = "NXCURVE"
                .Title = "courbes Nx"
                .Width = 1
                .Visible.inALL = False
                .Visible.inPTQ = True
            End With
            nPEN = nPEN + 1
            penDCURVE = nPEN
            With PEN_tab(penDCURVE)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
                .Name = "DCURVE"
                .Title = "Déformées"
                .Width = 1
                .Visible.inALL = False
                .Visible.inPTQ = True
            End With
            nPEN = nPEN + 1
            penCIRCLE = nPEN
            With PEN_tab(penCIRCLE)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
                .Name = "CIRCLE"
                .Title = "cercle de construction"
                .Width = 1
                .Visible.inALL = False
                .Visible.inPTQ = True
            End With
        End If

        ' PONCTUALFORCES, LINEARFORCES and PLANARFORCES share the PTQ-or-PLN condition, and their
        ' titles come from messages -514 to -516.
        If rac3 = "PTQ" Or rac3 = "PLN" Then
            nPEN = nPEN + 1
            penEFP = nPEN
            With PEN_tab(penEFP)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)
                .Name = "PONCTUALFORCES"
                .Title = msgout(-514)
                .Width = 1
                .Visible.inALL = False
                .Visible.inPTQ = True
                .Visible.inPLN = True
            End With
        End If

        If rac3 = "PTQ" Or rac3 = "PLN" Then
            nPEN = nPEN + 1
            penEFL = nPEN
            With PEN_tab(penEFL)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
                .Name = "LINEARFORCES"
                .Title = msgout(-515)
                .Width = 1
                .Visible.inALL = False
                .Visible.inPTQ = True
                .Visible.inPLN = True
            End With
            nPEN = nPEN + 1
            penEFS = nPEN
            With PEN_tab(penEFS)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Green)
                .Name = "PLANARFORCES"
                .Title = msgout(-516)
                .Width = 1
                .Visible.inALL = False
                .Visible.inPTQ = True
                .Visible.inPLN = True
            End With
        End If
        ' WORKPLANE through HIDENLINES are added for every rac3 and keep inALL True. HIDENLINES is
        ' the only one of them drawn dashed.
        nPEN = nPEN + 1
        penWORKPLANE = nPEN
        With PEN_tab(penWORKPLANE)
            .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)
            .Name = "WORKPLANE"
            .Title = msgout(-122)
        End With

        nPEN = nPEN + 1
        penCM1 = nPEN
        With PEN_tab(penCM1)
            .Color = vbBlack
            .Name = "MAINBARS"
            .Title = "barres principales"
        End With

        nPEN = nPEN + 1
        penCM2 = nPEN
        With PEN_tab(penCM2)
            .Color = vbBlack
            .Name = "SECONDARIES"
            .Title = "barres secondaires"
        End With

        nPEN = nPEN + 1
        penCM3 = nPEN
        With PEN_tab(penCM3)
            .Color = vbBlack
            .Name = "DETAILS"
            .Title = "détails pour barres"
        End With

        nPEN = nPEN + 1
        penHIDENLINES = nPEN
        With PEN_tab(penHIDENLINES)
            .Color = vbBlack
            .Name = "HIDENLINES"
            .Title = "lignes cachées"
            .Style = e_drawstyle.Tiret
        End With

        ' Unlike their font counterparts, the WELDINGS and BOLTS pens keep inALL True, so once
        ' added under ATT or PLN they are visible for any rac.
        If rac3 = "ATT" Or rac3 = "PLN" Then
            nPEN = nPEN + 1
            penWLD = nPEN
            With PEN_tab(penWLD)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
                .Name = "WELDINGS"
                .Title = "Soudures"
            End With

            nPEN = nPEN + 1
            penBOU = nPEN
            With PEN_tab(penBOU)
                .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
                .Name = "BOLTS"
                .Title = "Boulons"
            End With
        End If

        ' This call comes after the built-in entries and before the overlay, so the overlay loop
        ' runs up to nPEN as it stands when the call returns.
        PEN_TabInit_Prog()


        For i = 1 To nPEN
            If PEN_Visible(i) Then
                'récupérer les dénominations et couleurs par défaut des fichiers de config associés
                With PEN_tab(i)
                    .Name = UCase(.Name)
                    ' The default string is width, colour and style. They are read back by
                    ' position, width from xai(1), colour from xad(2) and style from xai(3),
                    ' matching the order PEN_Wcfg writes.
                    DecompCfgStr(.Name, .Width & " " & .Color & " " & .Style, False, "PENTAB")
                    .Width = xai(1)
                    .Color = xad(2)
                    .Style = xai(3)
                End With
            End If
        Next i


    End Sub

    ''' <summary>
    ''' Returns a text sample of the line pattern. Styles not listed fall back to their numeric
    ''' value as text, and plein and Int_plein give the same sample.
    ''' </summary>
    Public Function DrawStyle_2_str(ByVal style As e_drawstyle) As String

        DrawStyle_2_str = CStr(style)

        Select Case style
            Case e_drawstyle.plein : DrawStyle_2_str = "-----------------"
            Case e_drawstyle.Tiret : DrawStyle_2_str = "- - - - - - - - -"
            Case e_drawstyle.Point : DrawStyle_2_str = ". . . . . . . . ."
            Case e_drawstyle.Tiret_Point : DrawStyle_2_str = "- . - . - . - . -"
            Case e_drawstyle.Tiret_Point_Point : DrawStyle_2_str = "- .. - .. - .. -"
            Case e_drawstyle.transparent : DrawStyle_2_str = "-               -"
            Case e_drawstyle.Int_plein : DrawStyle_2_str = "-----------------"
        End Select

    End Function

    ''' <summary>
    ''' Writes one pen entry to section PENTAB under its name as width, colour and style. Indexes
    ''' outside 0 to nPEN are ignored.
    ''' </summary>
    Public Sub PEN_Wcfg(ByVal iPEN As Short)

        If iPEN < 0 Or iPEN > nPEN Then Exit Sub
        With PEN_tab(iPEN)
            WCfgStr("PENTAB", .Name, .Width & " " & .Color & " " & .Style, False)
        End With

    End Sub

    ''' <summary>
    ''' An entry is visible if inALL is set, or if rac is MX. Otherwise it is visible if one of its
    ''' product flags matches rac: inATT with BL, inBAT with MB, inPLN with JV, inPTQ with ML, inROU
    ''' with RL. For example, inALL False with inPTQ True is shown for ML or MX and hidden for BL.
    ''' </summary>
    Public Function VisibleIn(ByVal visible As t_VisibleIn) As Boolean

        VisibleIn = visible.inALL

        If rac = "MX" Then VisibleIn = True

        If (Not VisibleIn) Then

            If (visible.inATT) And (rac = "BL") Then VisibleIn = True
            If (visible.inBAT) And (rac = "MB") Then VisibleIn = True
            If (visible.inPLN) And (rac = "JV") Then VisibleIn = True
            If (visible.inPTQ) And (rac = "ML") Then VisibleIn = True
            If (visible.inROU) And (rac = "RL") Then VisibleIn = True

        End If

    End Function

    ''' <summary>
    ''' Applies VisibleIn to one font entry; the init overlay and the save routine use it to choose
    ''' entries.
    ''' </summary>
    Public Function FNT_Visible(ByVal iFNT As Short) As Boolean

        FNT_Visible = VisibleIn(FNT_tab(iFNT).Visible)

    End Function

    ''' <summary>
    ''' Applies VisibleIn to one pen entry; PEN_TabInit uses it to choose which entries get config
    ''' values.
    ''' </summary>
    Public Function PEN_Visible(ByVal ipen As Short) As Boolean

        PEN_Visible = VisibleIn(PEN_tab(ipen).Visible)

    End Function

    ''' <summary>
    ''' Writes to the already open file number nufic, one line per visible font entry from 1 to
    ''' nFNT, so hidden entries and slot 0 are skipped. Each line is the word FNTTAB, then name,
    ''' width and colour, then the text ChgComma returns for CSize and RSize. It writes to the file
    ''' directly rather than through WCfgStr.
    ''' </summary>
    Public Sub OPTGRA_saveFNTTAB(ByVal nufic As Short)

        Dim iFNT As Short

        For iFNT = 1 To nFNT

            If FNT_Visible(iFNT) Then
                PrintLine(nufic, "FNTTAB " & _
                FNT_tab(iFNT).Name & " " & _
                FNT_tab(iFNT).Width & " " & _
                FNT_tab(iFNT).Color & " " & _
                ChgComma(FNT_tab(iFNT).CSize, FNT_tab(iFNT).RSize))

            End If

        Next iFNT

    End Sub

End Module
