' Shared module-level helpers that save and reload pen and font style entries as text lines, fill
' combo boxes with snow regions, wind regions, design codes and file names, turn code enums into
' display names, pick a pen or font category before opening its property dialog, and trim a path
' back to an existing folder. The list builders (get_*_List, EC1_ListLocalization,
' Placement_TypesList) fill a caller-supplied array and return a count through a ByRef argument,
' which the cmb_ini_* and *_Lst routines then loop over. The state they share is module-level:
' PEN_tab, FNT_tab, Selec, ClimaticCode, ConcreteCode, SteelCode, EC1_NA and GARBERO_Country.
Option Strict Off
Option Explicit On
Imports ML_MultiLanguage.ML_MultiLanguage
Imports System.Windows.Forms


Partial Module COMMUN
    '----------------------

    '




    'jeux de styles de traits pour GARBERO



    '---------------------------
    Public Sub OPTGRA_savePENTAB(ByVal nufic As Short)
        Dim iT As Short
        Dim s As String

        ' Saving starts at entry 1, while both loaders below scan from entry 0.
        For iT = 1 To nPEN
            ' Hidden pens write no line; the GoTo jumps to the label just before Next, so the loop
            ' simply moves on to the next pen.
            If Not PEN_Visible(iT) Then GoTo suiv_PEN
            With PEN_tab(iT)
                ' Fields are space-separated, so a name that contains a space would split into
                ' extra tokens. Example: a pen named K with width 2, colour 255 and style 1 is
                ' written as "PENTAB K 2 255 1".
                s = "PENTAB " + .Name + " " + CStr(.Width) + " " + CStr(.Color) + " " + CStr(.Style)
                PrintLine(nufic, s)
            End With
suiv_PEN:
        Next iT
    End Sub
    Public Sub OPTGRA_Load_FNTtab()

        Dim iT As Short
        Dim s As String
        ' The wanted name is upper-cased but the stored Name is not, so only entries whose Name is
        ' already upper case can match. The loop never exits early: every entry with that name is
        ' updated, and an unknown name changes nothing.
        s = UCase(xac(2))
        For iT = 0 To nFNT
            With FNT_tab(iT)
                If .Name = s Then
                    ' Values are read by fixed position: width at 3, colour at 4, character size
                    ' at 5 and the other size at 6, matching the field order of the saved line.
                    .Width = xai(3)
                    ' CInt rounds a fractional value to the nearest whole number, with halves
                    ' going to the even number.
                    .Color = CInt(xad(4))
                    .CSize = xad(5)
                    .RSize = xad(6)
                End If
            End With
        Next
    End Sub
    Public Sub OPTGRA_Load_PENtab()

        Dim iT As Short
        Dim s As String
        ' Same matching rules as the font loader: an exact compare against the upper-cased name,
        ' with every matching entry updated.
        s = UCase(xac(2))
        For iT = 0 To nPEN
            With PEN_tab(iT)
                If .Name = s Then
                    .Width = xai(3)
                    .Color = CInt(xad(4))
                    ' Width, colour and style come from positions 3, 4 and 5, the same order
                    ' OPTGRA_savePENTAB writes after the name.
                    .Style = xai(5)
                End If
            End With
        Next
    End Sub
    Public Sub Cmb_AddItems_CmnDrawingTitles(ByVal cmb As ComboBox)
        With cmb.Items
            ' The empty first item lets the user choose no title; the two tokens in percent signs
            ' are added as literal text.
            .Add("")
            .Add("%FICHIER_NOM_COURT%")
            .Add("%FICHIER_DOSSIER%")
        End With
    End Sub
    ''' <summary>
    ''' Walks up the parent chain until it reaches a folder that exists or the drive root. Example:
    ''' with "C:\a\b\c" where only "C:\a" exists, strPath becomes "C:\a".
    ''' </summary>
    Public Sub KeepFirstExistingFolder(ByRef strPath As String)
        Dim root As String
        Try
            root = System.IO.Directory.GetDirectoryRoot(strPath)
            ' The loop stops at the root, so GetParent is never asked for the parent of a root,
            ' which has none.
            While (Not System.IO.Directory.Exists(strPath)) And (strPath <> root)
                strPath = System.IO.Directory.GetParent(strPath).FullName
            End While
            ' The drive root itself may not exist (e.g. a missing drive), so fall back to the root of
            ' the program's drive, "/" on Linux.
            If Not System.IO.Directory.Exists(strPath) Then
                strPath = System.IO.Path.GetPathRoot(dprg)
            End If
        Catch ex As Exception
            ' Any exception, such as one thrown for an empty or malformed path, sends the result
            ' to the root of dprg's path.
            strPath = System.IO.Path.GetPathRoot(dprg)
        End Try
    End Sub
    ''' <summary>
    ''' Item order is: optional "0", then the regions, then optional "VAL". When "0" is present,
    ''' each region's item index is one more than its position in the region list.
    ''' </summary>
    Public Sub cmb_ini_SnowRegions(ByRef cmb As ComboBox, ByVal country As Short, Optional ByVal AddFirstLine_NoneRegion As Boolean = False, Optional ByVal AddImposedValue As Boolean = False)
        Dim Nregions As Short
        ' One hundred and one slots are far more than the eight regions get_SnowRegions_List
        ' writes.
        Dim regions(100) As String
        get_SnowRegions_List(country, Nregions, regions)
        With cmb
            .Items.Clear()
            If AddFirstLine_NoneRegion Then
                .Items.Add("0")
            End If
            For iR As Short = 0 To Nregions - 1
                .Items.Add(regions(iR))
            Next
            If AddImposedValue Then
                .Items.Add("VAL")
            End If
        End With
    End Sub
    ''' <summary>
    ''' country is not read, so every call returns the same eight regions A1 to E, with Nregions
    ''' ending at 8. The caller's array needs at least eight slots.
    ''' </summary>
    Public Sub get_SnowRegions_List(ByVal country As Short, ByRef Nregions As Short, ByRef regions() As String)

        Nregions = 0
        regions(Nregions) = "A1"
        Nregions = Nregions + 1
        regions(Nregions) = "A2"
        Nregions = Nregions + 1
        regions(Nregions) = "B1"
        Nregions = Nregions + 1
        regions(Nregions) = "B2"
        Nregions = Nregions + 1
        regions(Nregions) = "C1"
        Nregions = Nregions + 1
        regions(Nregions) = "C2"
        Nregions = Nregions + 1
        regions(Nregions) = "D"
        Nregions = Nregions + 1
        regions(Nregions) = "E"
        Nregions = Nregions + 1
    End Sub

    Public Sub xcmdPEN(ByVal c As String)

        ' Mat_raz runs on Selec before any check of c, so it has already been applied to Selec
        ' even when c is unknown and the routine exits.
        Mat_raz(Selec, 0)
        ' The match is case sensitive here, unlike xcmdFNT, which upper-cases c. Several aliases
        ' share one flag, and "EFF" sets three flags at once.
        Select Case c
            Case "DCURVE" : Selec(penDCURVE) = True
            Case "MZCURVE", "MOMENT" : Selec(penMOMENT) = True
            Case "TYCURVE" : Selec(penTYCURVE) = True
            Case "NXCURVE" : Selec(penNXCURVE) = True
            Case "EFF" : Selec(penEFP) = True : Selec(penEFL) = True : Selec(penEFS) = True
            Case "EFP" : Selec(penEFP) = True
            Case "EFL" : Selec(penEFL) = True
            Case "EFS" : Selec(penEFS) = True
            Case "COT" : Selec(penCOT) = True
            Case "GRD" : Selec(penGRD) = True
            Case "LTB" : Selec(penLTB) = True
            Case "CIRCLE", "CER" : Selec(penCIRCLE) = True
            Case "PAR" : Selec(penPAR) = True
            Case "SCU", "X2D", "X3D" : Selec(penWORKPLANE) = True
            Case "BAR" : Selec(penCM1) = True
            Case "POU" : Selec(penCM2) = True
            Case "AXE" : Selec(penAXE) = True
            Case "WLD" : Selec(penWLD) = True
            Case Else : Exit Sub
        End Select
        ' The dialog is modal, so this routine returns only after the dialog has been closed.
        MX_PRO_PEN.ShowDialog()

    End Sub


    Public Sub xcmdFNT(ByVal c As String)

        Mat_raz(Selec, 0)

        ' Upper-casing makes "moment" and "MOMENT" select the same flag.
        Select Case UCase(c)
            Case "RELAX" : Selec(fntRELAX) = True
            Case "TCURVE" : Selec(fntTCURVE) = True
            Case "NCURVE" : Selec(fntNCURVE) = True
            Case "MOMENT", "MCURVE" : Selec(fntMCURVE) = True
            Case "BAR" : Selec(fntBAR) = True
            Case "NOE" : Selec(fntNOE) = True
            Case "EFF" : Selec(fntEFP) = True : Selec(fntEFL) = True : Selec(fntEFS) = True
            Case "EFP" : Selec(fntEFP) = True
            Case "EFL" : Selec(fntEFL) = True
            Case "EFS" : Selec(fntEFS) = True
            Case "COT" : Selec(fntCOT) = True
            Case "GRD" : Selec(fntGRD) = True
            Case "ATT" : Selec(fntATT) = True
            Case "LSTREA", "REA", "REALST" : Selec(fntLSTrea) = True
            Case "LSTDEP" : Selec(fntLSTdep) = True
            Case "LSTEFN" : Selec(fntLSTefn) = True
            Case "REANUM" : Selec(fntREAnum) = True
            Case "PAR" : Selec(fntPAR) = True
            Case "POU" : Selec(fntPOU) = True
            Case "X3D" : Selec(fntGLOBALAXIS) = True
            Case "NOTA" : Selec(fntNOTA) = True
            Case "WLD" : Selec(fntWLD) = True
            Case "BOU" : Selec(fntBOU) = True
            Case Else : Exit Sub

        End Select

        ' Reached only when one of the cases above has set a flag.
        MX_PRO_FNT.ShowDialog()

    End Sub
    ''' <summary>
    ''' AddItem_Vb0Value is passed on as ec1, which appends the Vb0 and Qb entries. Each item
    ''' carries its region code as item data, and the optional "0" line carries 0.
    ''' </summary>
    Public Sub cmb_ini_WindRegions(ByRef cmb As ComboBox, ByVal country As Short, Optional ByVal AddFirstLine_NoneRegion As Boolean = False, Optional ByVal AddItem_Vb0Value As Boolean = False,
                                   Optional ByVal CaptionMode As Short = 0)
        Dim Nregions As Short
        Dim regions(100) As String
        Dim regCode(100) As e_WindRegion
        get_WindRegions_List(country, Nregions, regions, regCode, AddItem_Vb0Value)
        With cmb
            .Items.Clear()
            If AddFirstLine_NoneRegion Then
                CMB_AddItemData(cmb, "0", 0)
            End If
            Dim s As String = ""
            ' Mode 0 shows the name and mode 1 shows the numeric code. Mode 2 shows code:name,
            ' unless the name already equals the code text. For Region1 to Region4 the name is the
            ' code's own digits, so mode 2 shows just the code, while Guyane shows
            ' "<code>:Guyane".
            For iR As Short = 0 To Nregions - 1
                Select Case CaptionMode
                    Case 0 : s = regions(iR)           '  0="1" , "2", "3", "4", "Guyane", "Réunion", "Mayotte", "Vb0"
                    Case 1 : s = CStr(regCode(iR))     '  1: 1000, 1001, 1002, 1003, ... , ... 
                    Case 2 : s = CStr(regCode(iR))     '  1000:"1" , 1001:2, 1002:3, ...
                        If s <> regions(iR) Then
                            s = s & ":" & regions(iR)              ' "1000:1", "1001:2", "1002:3",
                        End If
                End Select
                ' CShort throws an overflow exception if a region code falls outside the Short
                ' range.
                CMB_AddItemData(cmb, s, CShort(regCode(iR)))
            Next
        End With
    End Sub
    ''' <summary>
    ''' country is not read. The result is always nine overseas and numbered regions, or eleven when
    ''' ec1 is True. Names are filled only after all codes are set, each through
    ''' get_WindRegions_Name.
    ''' </summary>
    Public Sub get_WindRegions_List(ByVal country As Short, ByRef Nregions As Short, ByRef RegionsNames() As String, ByRef RegionsCodes As e_WindRegion(), Optional ByVal ec1 As Boolean = False)
        Nregions = 0
        RegionsCodes(Nregions) = e_WindRegion.Region1
        Nregions = Nregions + 1
        RegionsCodes(Nregions) = e_WindRegion.Region2
        Nregions = Nregions + 1
        RegionsCodes(Nregions) = e_WindRegion.Region3
        Nregions = Nregions + 1
        RegionsCodes(Nregions) = e_WindRegion.Region4
        Nregions = Nregions + 1
        RegionsCodes(Nregions) = e_WindRegion.Guadeloupe
        Nregions = Nregions + 1
        RegionsCodes(Nregions) = e_WindRegion.Guyane
        Nregions = Nregions + 1
        RegionsCodes(Nregions) = e_WindRegion.Martinique
        Nregions = Nregions + 1
        RegionsCodes(Nregions) = e_WindRegion.Réunion
        Nregions = Nregions + 1
        RegionsCodes(Nregions) = e_WindRegion.Mayotte
        Nregions = Nregions + 1
        If ec1 Then
            RegionsCodes(Nregions) = e_WindRegion.Vb0
            Nregions = Nregions + 1
            RegionsCodes(Nregions) = e_WindRegion.Qb
            Nregions = Nregions + 1
        End If
        For iR As Short = 0 To Nregions - 1
            RegionsNames(iR) = get_WindRegions_Name(RegionsCodes(iR))
        Next
    End Sub
    Public Function get_WindRegions_Name(ByVal Region As e_WindRegion) As String
        Select Case Region
            ' CStr of an enum value gives its number as text, so these four regions are named by
            ' their numeric code.
            Case e_WindRegion.Region1, e_WindRegion.Region2, e_WindRegion.Region3, e_WindRegion.Region4 : Return CStr(Region)
            Case e_WindRegion.Guyane : Return "Guyane"
            Case e_WindRegion.Guadeloupe : Return "Guadeloupe"
            Case e_WindRegion.Martinique : Return "Martinique"
            Case e_WindRegion.Réunion : Return "Réunion"
            Case e_WindRegion.Mayotte : Return "Mayotte"
            Case e_WindRegion.Vb0 : Return "Vb0"
            ' Qb's display name is "Qb0", not "Qb".
            Case e_WindRegion.Qb : Return "Qb0"
            Case Else : Return "??????" ' n'arrive jamais 
        End Select
    End Function
    Public Sub init_PENFNT(ByVal imgPEN As PictureBox, ByVal imgFNT As PictureBox)
        With ICO
            ' Both images are copied from the ICO form's picture boxes.
            imgPEN.Image = .imgPROPEN.Image
            addTooltipToControl(imgPEN, "#-495#\Traits")
            imgFNT.Image = .imgPROFNT.Image
            addTooltipToControl(imgFNT, "#-495#\Polices")
            With imgFNT
                ' Puts imgFNT directly to the right of imgPEN, on the same top line.
                .Left = imgPEN.Left + imgPEN.Width
                .Top = imgPEN.Top
            End With
        End With
    End Sub
    Public Sub bln2cmb(ByRef cmb As ComboBox, ByVal b As Boolean)
        ' CShort(True) is -1 and CShort(False) is 0, so Abs maps True to index 1 and False to
        ' index 0. The combo box needs at least two items.
        cmb.SelectedIndex = Math.Abs(CShort(b))
    End Sub
    ''' <summary>
    ''' -2147484 is the default, and it means "use the current ClimaticCode". A value that is not
    ''' listed gives "inconnu" followed by its number.
    ''' </summary>
    Public Function GARBEROClimaticCode_Name(Optional ByVal Code As e_GARBEROClimaticCode = -2147484) As String
        If Code = -2147484 Then Code = ClimaticCode
        Select Case Code
            Case e_GARBEROClimaticCode.EC : Return "Eurocode1"
            Case e_GARBEROClimaticCode.FR : Return "NV65-2009"
            Case e_GARBEROClimaticCode.unknown : Return "inconnu"
            Case Else : Return "inconnu" & Code
        End Select
    End Function
    Public Function GARBEROClimaticCode_ShortName(Optional ByVal Code As e_GARBEROClimaticCode = -2147484) As String
        If Code = -2147484 Then Code = ClimaticCode
        Select Case Code
            Case e_GARBEROClimaticCode.EC : Return "EC1"
            Case e_GARBEROClimaticCode.FR : Return "NV2009"
            Case e_GARBEROClimaticCode.unknown : Return "inconnu"
            Case Else : Return "inconnu" & Code
        End Select
    End Function
    ''' <summary>
    ''' -1 is the default here and in the functions below, and it stands for the current
    ''' module-level setting. As a result, -1 itself cannot be named by passing it explicitly.
    ''' </summary>
    Public Function GARBEROConcreteCode_ShortName(Optional ByVal Code As e_GARBEROConcreteCode = -1) As String
        If Code = -1 Then Code = ConcreteCode
        Select Case Code
            Case e_GARBEROConcreteCode.EC : Return "EC2"
            Case e_GARBEROConcreteCode.FR : Return "FR"
            Case e_GARBEROConcreteCode.unknown : Return "?"
            Case Else : Return "?" & Code
        End Select
    End Function
    Public Function GARBEROConcreteCode_Name(Optional ByVal Code As e_GARBEROConcreteCode = -1) As String
        If Code = -1 Then Code = ConcreteCode
        Select Case Code
            Case e_GARBEROConcreteCode.EC : Return "Eurocode2"
            Case e_GARBEROConcreteCode.FR : Return "BAEL"
            Case e_GARBEROConcreteCode.unknown : Return "inconnu"
            Case Else : Return "inconnu" & Code
        End Select
    End Function
    Public Function GARBEROSteelCode_ShortName(Optional ByVal Code As e_GARBEROSteelCode = -1) As String
        If Code = -1 Then Code = SteelCode
        Select Case Code
            Case e_GARBEROSteelCode.EC : Return "EC3"
            Case e_GARBEROSteelCode.FR : Return "FR"
            Case e_GARBEROSteelCode.unknown : Return "?"
            Case Else : Return "?" & Code
        End Select
    End Function
    Public Function GARBEROSteelCode_Name(Optional ByVal Code As e_GARBEROSteelCode = -1) As String
        If Code = -1 Then Code = SteelCode
        Select Case Code
            Case e_GARBEROSteelCode.EC : Return "Eurocode3"
            Case e_GARBEROSteelCode.FR : Return "CM66"
            Case e_GARBEROSteelCode.unknown : Return "inconnu"
            Case Else : Return "inconnu" & Code
        End Select
    End Function
    ''' <summary>
    ''' GENERAL is shown as "XX". UK has a name here, but EC1_ListLocalization does not list it.
    ''' </summary>
    Public Function GARBEROClimaticNA_ShortName(Optional ByVal NA As e_EC1_NA = -1) As String
        If NA = -1 Then NA = EC1_NA
        Select Case NA
            Case e_EC1_NA.FRANCE : Return "FR"
            Case e_EC1_NA.GENERAL : Return "XX"
            Case e_EC1_NA.ROMANIA : Return "RO"
            Case e_EC1_NA.UK : Return "UK"
            Case Else : Return "?" & NA
        End Select
    End Function

    Public Function EC1_NA_Name(Optional ByVal NA As e_EC1_NA = -1) As String
        If NA = -1 Then NA = EC1_NA
        Select Case NA
            Case e_EC1_NA.FRANCE : Return "France"
            Case e_EC1_NA.GENERAL : Return "General"
            Case e_EC1_NA.ROMANIA : Return "Roumanie"
            Case e_EC1_NA.UK : Return "Royaume-Uni"
            Case Else : Return "?" & NA
        End Select
    End Function

    ''' <summary>
    ''' Fills three entries in the order unknown, FR, EC, and sets nCode to 3. lst needs at least
    ''' three slots.
    ''' </summary>
    Public Sub GARBEROClimaticCodes_Lst(ByRef nCode As Short, ByRef lst() As e_GARBEROClimaticCode)
        nCode = 0
        lst(nCode) = e_GARBEROClimaticCode.unknown
        nCode = nCode + 1
        lst(nCode) = e_GARBEROClimaticCode.FR
        nCode = nCode + 1
        lst(nCode) = e_GARBEROClimaticCode.EC
        nCode = nCode + 1
    End Sub
    ''' <summary>
    ''' lst is filled in parallel with NA1codes, so lst(i) is the display name of NA1codes(i).
    ''' </summary>
    Public Sub EC1_NA_LstNames(ByRef nNA1 As Short, ByRef lst() As String, ByRef NA1codes As e_EC1_NA())
        EC1_ListLocalization(nNA1, NA1codes)
        For i As Short = 0 To nNA1 - 1
            lst(i) = EC1_NA_Name(NA1codes(i))
        Next
    End Sub
    ''' <summary>
    ''' Lists GENERAL, FRANCE and ROMANIA in that order, and nNA1 ends at 3.
    ''' </summary>
    Public Sub EC1_ListLocalization(ByRef nNA1 As Short, ByRef NA1codes As e_EC1_NA())
        nNA1 = 0
        NA1codes(nNA1) = e_EC1_NA.GENERAL
        nNA1 = nNA1 + 1
        NA1codes(nNA1) = e_EC1_NA.FRANCE
        nNA1 = nNA1 + 1
        NA1codes(nNA1) = e_EC1_NA.ROMANIA
        nNA1 = nNA1 + 1
    End Sub
    Public Function GARBEROCountry_Name() As String
        ' Reads the module-level GARBERO_Country; a country not listed is shown by its number.
        Select Case GARBERO_Country
            Case e_Country.Madagascar : Return "Madagascar"
            Case e_Country.France : Return "France"
            Case Else : Return "Pays " & GARBERO_Country
        End Select
    End Function
    Public Function GARBEROCountry_ShortName() As String
        Select Case GARBERO_Country
            Case e_Country.Madagascar : Return "MA"
            Case e_Country.France : Return "FR"
            Case Else : Return "?" & GARBERO_Country
        End Select
    End Function
    Public Sub ini_cmb_PRNSCR_file(ByVal cmb As ComboBox, ByRef CurrentFileName As String)
        With cmb
            With .Items
                .Clear()
                .Add("")
            End With
        End With
        ' The pattern is built from dSTANDARD, "*.", rac and a trailing "G". The empty item added
        ' just before stays at the top, ahead of the file names.
        Dim filespec As String = dSTANDARD & "*." & rac & "G"
        Cmb_Ini_FileNames(cmb, filespec, CurrentFileName, 0, True)
    End Sub

    Public Function Placement_Name2Type(ByVal Name As String) As e_WindPlacementType
        Dim nTypes As Short
        Dim placementNames_table(100) As String
        ' The list is always built for FRANCE, whatever norm is currently active.
        Placement_NamesList(nTypes, placementNames_table, e_EC1_NA.FRANCE)
        ' InMatStr's return value is converted to e_WindPlacementType implicitly, which Option
        ' Strict Off allows.
        Placement_Name2Type = InMatStr(Name, placementNames_table, nTypes, False)
    End Function

    ''' <summary>
    ''' iNorme only chooses which types are listed; the names are always produced with FRANCE.
    ''' </summary>
    Public Sub Placement_NamesList(ByRef n As Short, ByRef Names() As String, Optional ByVal iNorme As e_EC1_NA = e_EC1_NA.FRANCE)
        Dim PlacementTypes(100) As e_WindPlacementType
        Placement_TypesList(n, PlacementTypes, iNorme)
        For iT As Short = 0 To n - 1
            Names(iT) = Placement_Type2name(PlacementTypes(iT), e_EC1_NA.FRANCE, False)
        Next
    End Sub
    Public Sub Placement_TypesList(ByRef n As Short, ByRef PlacementTypes() As e_WindPlacementType, Optional ByVal iNorme As e_EC1_NA = e_EC1_NA.FRANCE)
        n = 0
        ' FRANCE and GENERAL give the same five types. Any other norm shows a message box and
        ' leaves n at 0, so callers loop over nothing.
        Select Case iNorme
            Case e_EC1_NA.FRANCE
                PlacementTypes(n) = e_WindPlacementType.FR_0 : n = n + 1
                PlacementTypes(n) = e_WindPlacementType.FR_II : n = n + 1
                PlacementTypes(n) = e_WindPlacementType.FR_IIIa : n = n + 1
                PlacementTypes(n) = e_WindPlacementType.FR_IIIb : n = n + 1
                PlacementTypes(n) = e_WindPlacementType.FR_IV : n = n + 1
            Case e_EC1_NA.GENERAL
                PlacementTypes(n) = e_WindPlacementType.FR_0 : n = n + 1
                PlacementTypes(n) = e_WindPlacementType.FR_II : n = n + 1
                PlacementTypes(n) = e_WindPlacementType.FR_IIIa : n = n + 1
                PlacementTypes(n) = e_WindPlacementType.FR_IIIb : n = n + 1
                PlacementTypes(n) = e_WindPlacementType.FR_IV : n = n + 1
            Case Else : MsgBox("Version Eurocode non prévue pour Type de Rugosité")
        End Select
    End Sub
End Module
