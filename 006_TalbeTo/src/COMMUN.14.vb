' Helpers for a Windows Forms program: they translate menu and caption text through message
' lookups, bulk-set checkboxes by a CHG name prefix, label force and length units, fill and select
' combo boxes by text, number or item data, and load and save the material table. MAT_Load reads
' the material file into NomMateriau, NomMateriauExport and Materiau, and also records its path in
' ficMATERIO. RechNomMat reopens that file, so MAT_Load must run first. The material combo fillers
' list entries from those arrays and store each material number as item data.
' Cmb_ListIndex_ItemData and CMB_ItemData then read that number back.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Partial Module COMMUN





    ''' <summary>
    ''' Walks the menu tree depth first, so every nested ToolStripMenuItem's text is translated
    ''' before its parent's own text.
    ''' </summary>
    Function setToolStripItemsText(ByRef item As ToolStripMenuItem) As Boolean
        Dim J As Integer
        setToolStripItemsText = True

        J = 0
        With item.DropDownItems
            For J = 0 To .Count - 1
                If TypeOf .Item(J) Is ToolStripMenuItem Then
                    setToolStripItemsText(CType(.Item(J), ToolStripMenuItem))
                End If
            Next J
        End With
        item.Text = wCAPTION(item.Text)
    End Function
    ''' <summary>
    ''' When wStrLeft reports a leading "&amp;", it is put back in front of the MsgNum1 result, so
    ''' the menu keeps its accelerator marker.
    ''' </summary>
    Function wCAPTION(ByVal w As String) As String

        If wStrLeft(w, "&") Then
            wCAPTION = "&" & MsgNum1(w)
        Else
            wCAPTION = MsgNum1(w)
        End If

    End Function
    Function MSG_caption(ByVal w As String) As String
        Dim No As Short

        ' A caption like "#12" gives Val("12") = 12 and is replaced by message 12. Text without
        ' the leading "#" is returned unchanged.
        If StrLeft(w, "#", False) Then
            No = Val(Mid(w, 2))
            MSG_caption = msgout(No, "", "", "")
        Else
            MSG_caption = w
        End If

    End Function


    ''' <summary>
    ''' Sets the state of every checkbox on the form, including nested ones. A "CHG_" prefix on Tag
    ''' or Name, or "_CHG_" on Name, takes any Value. A "CHG1_" name is only changed when Value is
    ''' 1, and "CHG0_" only when Value is 0. For example, Value = 1 leaves "CHG0_x" untouched.
    ''' </summary>
    Sub Check_All(ByRef frm As Object, ByRef Value As Short)

        Dim I As Short, Ichk As System.Windows.Forms.CheckBox
        Dim IN0 As Boolean, CtlArray() As Control
        ' iniLoadForm is forced to True while the states change, then restored to the saved value
        ' rather than to False, so an outer caller that already set it keeps its setting.
        IN0 = iniLoadForm
        iniLoadForm = True

        ReDim CtlArray(0)
        ' CtlArray is pre-sized to one slot and filled by getAllChildControls with the form's
        ' descendants.
        getAllChildControls(CType(frm, Control), CtlArray)

        For I = 0 To UBound(CtlArray)
            If TypeOf CtlArray(I) Is System.Windows.Forms.CheckBox Then
                Ichk = CtlArray(I)
                With Ichk
                    If StrLeft(.Tag, "CHG_", False) Or StrLeft(.Name, "CHG_", False) Or StrLeft(.Name, "_CHG_", False) Then
                        .CheckState = Value
                    ElseIf StrLeft(.Name, "CHG1_", False) And Value = 1 Then
                        .CheckState = Value
                    ElseIf StrLeft(.Name, "CHG0_", False) And Value = 0 Then
                        .CheckState = Value
                    End If
                End With
            End If
        Next I
        iniLoadForm = IN0
    End Sub
    ''' <summary>
    ''' Shows or hides the checkboxes carrying the "CHG_" prefix in Tag or Name, with the same
    ''' iniLoadForm save and restore as Check_All.
    ''' </summary>
    Sub CheckCHG_Visible(ByRef frm As System.Windows.Forms.Form, ByRef Visibles As Boolean)

        Dim I As Short, Ctl As System.Windows.Forms.Control
        Dim IN0 As Boolean, CtlArray() As Control
        IN0 = iniLoadForm
        iniLoadForm = True

        ReDim CtlArray(0)
        getAllChildControls(frm, CtlArray)

        For I = 0 To UBound(CtlArray)
            Ctl = CtlArray(I)
            If TypeOf Ctl Is System.Windows.Forms.CheckBox Then
                With Ctl
                    If StrLeft(.Tag, "CHG_", False) Or StrLeft(.Name, "CHG_", False) Then
                        .Visible = Visibles
                    End If
                End With
            End If
            Ctl = Nothing
        Next I
        iniLoadForm = IN0
    End Sub
    ''' <summary>
    ''' Returns the label of the current force unit and passes back its display format through the
    ''' ByRef argument. Matching is exact Single equality on uForce. Any other value returns the
    ''' number itself as text, with the "######0.000" format.
    ''' </summary>
    Function Eff_Unit(Optional ByRef Eff_Format As String = "") As String

        Select Case uForce
            Case 1
                Eff_Unit = "ton"
                Eff_Format = "##0.000"
            Case 0.001!
                Eff_Unit = "kg"
                Eff_Format = "######0"
            Case 0.1!, 0.10194!
                Eff_Unit = "kN"
                Eff_Format = "##0.00"
            Case 0.0010194!
                Eff_Unit = "daN"
                Eff_Format = "######0"
            Case 0.00010194!
                Eff_Unit = "N"
                Eff_Format = "######0"
            Case Else
                Eff_Unit = uForce
                Eff_Format = "######0.000"
        End Select
    End Function
    Function Lng_Unit(Optional ByVal ul As Single = 0) As String

        ' When InputUnit is set, the label comes from the RTF_cvDIS conversion, falling back to
        ' RTFdef_cvDIS while its coefficient is still 0. The ul argument is then ignored.
        If InputUnit Then
            If RTF_cvDIS.coef = 0 Then Return RTFdef_cvDIS.Label
            Return RTF_cvDIS.Label
        End If

        ' Zero means "no argument", so the global length unit is used. Unmatched values come back
        ' as the number as text.
        If ul = 0 Then ul = uLong_Renamed
        Select Case ul
            Case 1
                Lng_Unit = "m"
            Case 0.01!
                Lng_Unit = "cm"
            Case 0.001!
                Lng_Unit = "mm"
            Case Else
                Lng_Unit = ul
        End Select
    End Function
    Function ang_unit() As String
        ang_unit = "deg"
    End Function
    Function Dim_Unit() As String
        Dim_Unit = "mm"
    End Function


    Sub CMB_AddItemData(ByRef cmb As System.Windows.Forms.ComboBox, ByVal caption As String, ByVal ItemData As Short)
        With cmb
            ' A "#" anywhere in the caption sends it through MsgNum. The item data is attached to
            ' the last index, which is the item just added.
            If InStr(caption, "#") Then caption = MsgNum(caption, False)
            .Items.Add(caption)
            VB6.SetItemData(cmb, .Items.Count - 1, ItemData)
        End With
    End Sub
    Sub Cmb_AddLstItem(ByRef cmb As System.Windows.Forms.ComboBox, ByRef Item1 As String, Optional ByRef Item2 As String = "", Optional ByRef Item3 As String = "", Optional ByRef Item4 As String = "", Optional ByRef Item5 As String = "")

        ' Item1 is always added, even when empty. Items 2 to 5 are added only when non-empty.
        With cmb.Items
            .Add(MsgNum(Item1, False))
            If Item2 > "" Then .Add(MsgNum(Item2, False))
            If Item3 > "" Then .Add(MsgNum(Item3, False))
            If Item4 > "" Then .Add(MsgNum(Item4, False))
            If Item5 > "" Then .Add(MsgNum(Item5, False))
        End With
    End Sub

    Function CMB_ItemData(ByRef cmb As System.Windows.Forms.ComboBox) As Short

        With cmb
            ' With nothing selected, the function keeps its default of 0.
            If .SelectedIndex <> -1 Then CMB_ItemData = VB6.GetItemData(cmb, .SelectedIndex)
        End With
    End Function
    Function CmbMat_numat(ByRef cmb As System.Windows.Forms.ComboBox) As Short
        ' With no selection, nuMatAcier is used, which MAT_Load sets to the number of S275.
        If cmb.SelectedIndex = -1 Then
            CmbMat_numat = nuMatAcier
        Else
            CmbMat_numat = CMB_ItemData(cmb)
        End If
    End Function


    ''' <summary>
    ''' Refills the combo with optional default entries first, then the materials of type typ, where
    ''' 999 means any type. Masked materials are skipped, except numat itself, so the current
    ''' material stays selectable. Each material's number is stored as its item data.
    ''' </summary>
    Sub CmbMat_InitTyp(ByRef cmb As System.Windows.Forms.ComboBox, ByVal numat As Short, Optional ByRef typ As e_MaterialType = 999, Optional ByRef NomDefaut1 As String = "", Optional ByRef ValDefaut1 As Short = 0, Optional ByRef NomDefaut2 As String = "", Optional ByRef ValDefaut2 As Short = 0)
        Dim I As Short, OK As Boolean

        cmb.Items.Clear()

        If NomDefaut1 > "" Then cmbAddItemData(cmb, NomDefaut1, ValDefaut1, "", False, False)
        If NomDefaut2 > "" Then cmbAddItemData(cmb, NomDefaut2, ValDefaut2, "", False, False)


        For I = 1 To NBMATER
            If Materiau(I).typ = typ Or typ = 999 Then
                OK = Not Materiau(I).Mask
                If I = numat Then OK = True
                If OK Then cmbAddItemData(cmb, NomMateriau(I), I, "", True, False)
            End If

        Next I
        ' Selects numat by item data. If it is absent, the default of -2 leaves the selection as
        ' it is after the clear.
        Cmb_ListIndex_ItemData(cmb, numat, -2)
    End Sub

    Sub CmbMat_Init( _
            ByRef cmb As System.Windows.Forms.ComboBox, _
            Optional ByVal NomMatDefaut As String = "", _
            Optional ByVal AjMatDefaut As Boolean = False)

        Dim xn As Short, numatdefaut As Short, I As Short
        Dim OK As Boolean
        ' Upper-cased here but compared exactly against the stored names, so a stored name in
        ' lower case never matches.
        NomMatDefaut = UCase(NomMatDefaut)
        With cmb
            .Items.Clear()
            numatdefaut = -1
            xn = 0
            ' The optional "DEFAUT:" entry takes index 0 and is selected when the name is
            ' "DEFAUT".
            If AjMatDefaut Then
                .Items.Add("DEFAUT:" & NomMatStd())
                xn = 1
                If NomMatDefaut = "DEFAUT" Then
                    numatdefaut = 0
                End If

            End If
            For I = 1 To NBMATER
                OK = Not Materiau(I).Mask
                If NomMatDefaut = NomMateriau(I) Then OK = True
                If OK Then
                    cmbAddItemData(cmb, NomMateriau(I), I, "", True, False)
                    If NomMatDefaut = NomMateriau(I) Then numatdefaut = cmb.Items.Count - 1

                End If

            Next I
            ' Stays -1, meaning no selection, when no entry matched the requested name.
            .SelectedIndex = numatdefaut
        End With
    End Sub

    Sub MAT_Save()
        Dim nu As Short, h As Short, I As Integer

        ficMATERIO = dSTANDARD & "USER_MAT3.MLX"

        nu = FreeFile()
        FileOpen(nu, ficMATERIO, OpenMode.Output)
        ' The header gives the material count, 2 text fields and 11 numeric fields, matching
        ' MAT_Load's d1 > 9 branch. The field order below must match the vals(1..11) order there.
        WriteLine(nu, NBMATER, 2, 11)
        For h = 1 To NBMATER
            I = h
            With Materiau(I)
                WriteLine(nu, NomMateriau(h), NomMateriauExport(h), .e, .G, .dil, .d, .fy, .fu, .typ, .col, .prix, .EC3standard, .EC3code)
            End With
        Next h
        FileClose(nu)
    End Sub

    Sub MAT_Load()
        Dim I As Short, C1 As Short, d1 As Short, h1 As Short
        Dim nu As Short
        Dim vals() As Double
        Dim mval() As String
        Dim h As Short
        Dim x As Single

        ' Looks for the user file first, then falls back to MATERIO.MLX in dprg. If neither
        ' exists, a message is shown and the tables are left unchanged.
        ficMATERIO = FichierDossiers("USER_MAT3.MLX", True, True, True)
        If My.Computer.FileSystem.FileExists(ficMATERIO) = False Then
            ficMATERIO = dprg & "MATERIO.MLX"
        End If

        If My.Computer.FileSystem.FileExists(ficMATERIO) = False Then
            h = -1
            affmsg(h, ficMATERIO, "", "", "")
            Exit Sub
        End If

        nu = FreeFile()
        FileOpen(nu, ficMATERIO, OpenMode.Input)
        ' The header holds the record count, then the number of text fields (C1) and numeric
        ' fields (d1) per record. The arrays get ten spare slots because the code below reads vals
        ' up to index 11 and mval up to index 2 regardless of the header.
        Input(nu, NBMATER)
        Input(nu, C1)
        Input(nu, d1)
        ReDim vals(d1 + 10), mval(C1 + 10)

        ' Records beyond 100 are never read.
        If NBMATER > 100 Then NBMATER = 100

        For h = 1 To NBMATER

            For I = 1 To C1
                Input(nu, mval(I))
            Next I
            For I = 1 To d1
                Input(nu, vals(I))
            Next I
            NomMateriau(h) = mval(1)
            NomMateriauExport(h) = mval(2)

            h1 = h

            With Materiau(h1)
                ' The Mask flag comes from the "CatMat" configuration entry keyed by the material
                ' name, with 0 when it is absent.
                .Mask = GCfgInt("CatMat", NomMateriau(h), 0)


                .nu = h
                .e = vals(1)
                .G = vals(2)
                .dil = vals(3)
                .d = vals(4)

                .fy = vals(5)
                .fu = vals(6)
                .typ = vals(7)
                ' Older files with fewer than 8 numeric fields get a colour cycled through
                ' QBColor(h Mod 8), and a price of 0 unless there are more than 8 fields.
                If d1 < 8 Then
                    .col = QBColor(h Mod 8)
                Else
                    .col = vals(8)
                End If

                .prix = IIf(d1 > 8, vals(9), 0)
                If d1 > 9 Then
                    .EC3standard = vals(10)
                    .EC3code = vals(11)
                Else
                    ' Without stored EC3 fields, a steel grade is inferred from fy ranges checked
                    ' in order. For example, fy = 27500 gives S_275, while fy = 25000 falls in the
                    ' first range and gives S_235. Values outside every range default to S_235.
                    If .typ = e_MaterialType.steel Then
                        .EC3standard = FTEngineEC3eclaration.EC3_STEEL_STANDARD.EN_10025_2
                        x = .fy


                        If x >= 23000 AndAlso x <= 25000 Then
                            .EC3code = FTEngineEC3eclaration.EC3_MATERIAL_CODE.S_235
                        ElseIf x >= 25000 AndAlso x <= 30000 Then
                            .EC3code = FTEngineEC3eclaration.EC3_MATERIAL_CODE.S_275
                        ElseIf x >= 34000 AndAlso x <= 36000 Then
                            .EC3code = FTEngineEC3eclaration.EC3_MATERIAL_CODE.S_355
                        ElseIf x >= 41000 AndAlso x <= 48000 Then
                            .EC3code = FTEngineEC3eclaration.EC3_MATERIAL_CODE.S_450

                        Else
                            .EC3code = FTEngineEC3eclaration.EC3_MATERIAL_CODE.S_235
                        End If

                    Else
                        .EC3code = FTEngineEC3eclaration.EC3_MATERIAL_CODE.USER_CODE
                        .EC3standard = FTEngineEC3eclaration.EC3_STEEL_STANDARD.USER_STANDARD
                    End If
                End If
            End With

        Next h
        FileClose(nu)

        ' These cached material numbers come from name lookups done after the table is filled. The
        ' foundation material tries "B20" and falls back to "BETON" when the first lookup returns
        ' 0.
        S235 = Materiau(NuMaterio("S235", False, -2147484))
        nuMatAcier = NuMaterio("S275", False, -2147484)
        numat_S235 = NuMaterio("S235", False, -2147484)

        numat_S275 = NuMaterio("S275", False, -2147484)
        numat_S355 = NuMaterio("S355", False, -2147484)
        numat_ACIER = NuMaterio("ACIER", False, -2147484)

        nuMatFondation = NuMaterio("B20", True, -2147484)
        If nuMatFondation = 0 Then nuMatFondation = NuMaterio("BETON", True, -2147484)

        EC3_Load_EN10025()


    End Sub
    ''' <summary>
    ''' Shows message 17 with the text, then empties the caller's string through ByRef.
    ''' </summary>
    Sub noconsid(ByRef msgerr As String)

        affmsg(17, msgerr, "", "", "")
        msgerr = ""
    End Sub
    Sub nomMAT(ByRef nmat As String, ByRef numat As Short)
        nmat = ""
        If numat > 0 Then
            nmat = RechNomMat(numat)
        End If
    End Sub
    ''' <summary>
    ''' Rereads ficMATERIO from the start on each call and reads sequentially up to record numat, so
    ''' mval(1) ends as that record's name, returned in upper case. A numat beyond the file's count
    ''' returns "".
    ''' </summary>
    Function RechNomMat(ByVal numat As Short) As String
        Dim I As Short, nu As Short, nc As Short, nlg As Short, nm As Short
        Dim vals() As Single, mval() As String

        RechNomMat = ""
        nu = FreeFile()
        FileOpen(nu, ficMATERIO, OpenMode.Input)


        Input(nu, nm)
        Input(nu, nc)
        Input(nu, nlg)
        ReDim vals(nlg), mval(nc)

        If numat <= nm Then
            For nm = 1 To numat
                For I = 1 To nc

                    Input(nu, mval(I))
                Next I
                For I = 1 To nlg
                    Input(nu, vals(I))
                Next I
            Next nm
            RechNomMat = UCase(mval(1))
        End If

        FileClose(nu)
    End Function


    Sub LitMat_cmbMat(ByRef cmb As System.Windows.Forms.ComboBox, ByRef mat As Tmat)
        ' The parentheses pass a copy of cmb.Text, so the combo text is never written back, even
        ' if materio takes the name by reference.
        materio((cmb.Text), False, mat, False, "")
    End Sub
    ''' <summary>
    ''' Returns 0 when materio reports that the name does not exist.
    ''' </summary>
    Function MATERIO_nom2nu(ByRef nomMAT As String, Optional ByVal ObjectName As String = "") As Short
        Dim exist As Boolean, mat As Tmat
        materio(nomMAT, exist, mat, False, ObjectName)
        If exist Then
            MATERIO_nom2nu = mat.nu
        End If
    End Function
    Function MATERIO_exist(ByRef nomMAT As String, Optional ByRef NoAffMsg As Boolean = False) As Boolean
        Dim exist As Boolean, mat As Tmat
        materio(nomMAT, exist, mat, NoAffMsg, "")
        MATERIO_exist = exist
    End Function
    Function NomMatStd() As String
        ' With no standard material set, the name "S275" is returned without reading the file.
        If matstd.nu > 0 Then
            NomMatStd = RechNomMat(matstd.nu)
        Else
            NomMatStd = "S275"
        End If
    End Function

    ''' <summary>
    ''' Stretches the segment from xy1 to xy2 to the length d_nouv along x. Points at or beyond xy2
    ''' shift by the length change. Points strictly inside are scaled from xy1 and rounded to 3
    ''' decimals. Points at or before xy1 stay put. For example, with xy1 = 0, xy2 = 10 and d_nouv =
    ''' 15, f = 1.5 and decal = 5, so 12 becomes 17 and 4 becomes 6.
    ''' </summary>
    Sub EtirerElements(ByRef xy1 As Single, ByRef xy2 As Single, ByRef d_nouv As Single, ByRef xn() As Double, ByRef yn() As Double, ByRef gr_ymin As Single, ByRef gr_ymax As Single, ByRef nn As Short)

        Dim I As Short, D_ini As Single, f As Single, a As Single, decal As Single

        D_ini = xy2 - xy1
        decal = -D_ini + d_nouv
        f = d_nouv / D_ini

        For I = 1 To nn

            Select Case xn(I)
                Case Is >= xy2
                    xn(I) = xn(I) + decal
                Case Is > xy1
                    a = (xn(I) - xy1) * f

                    a = Math.Round(a, 3)

                    xn(I) = xy1 + a
            End Select
        Next I
    End Sub

    ''' <summary>
    ''' Prefix test that ignores case by default. An empty prefix has length 0, so it always
    ''' matches.
    ''' </summary>
    Function StrLeft(ByRef c As String, ByRef debut As String, Optional ByVal CompareCase As Boolean = False) As Boolean
        Dim N As Short
        N = Len(debut)
        If CompareCase Then
            StrLeft = Left(c, N) = debut
        Else
            StrLeft = Left(UCase(c), N) = UCase(debut)
        End If
    End Function
    Function StrRight(ByRef c As String, ByRef fin As String, Optional ByVal CompareCase As Boolean = False) As Boolean
        Dim N As Short
        N = Len(fin)
        If CompareCase Then
            StrRight = Right(c, N) = fin

        Else
            StrRight = Right(UCase(c), N) = UCase(fin)
        End If
    End Function

    ''' <summary>
    ''' Selects the first item equal to va ignoring case. When PremierMot is set, it also accepts an
    ''' item whose first space-separated word matches. If nothing matches, the default index is
    ''' applied only when it is within the list.
    ''' </summary>
    Sub iniIndexCmbStr(ByRef cmb As System.Windows.Forms.ComboBox, ByVal va As String, Optional ByRef DefaultListIndex As Short = -1, Optional ByRef PremierMot As Boolean = False)
        Dim I As Short
        Dim ss As String
        ss = UCase(va)
        With cmb
            For I = 0 To .Items.Count - 1
                If UCase(VB6.GetItemString(cmb, I)) = ss Then
                    .SelectedIndex = I
                    Exit Sub
                End If

                If PremierMot Then
                    If UCase(Str1ierMot(VB6.GetItemString(cmb, I), " ")) = ss Then
                        .SelectedIndex = I

                        Exit Sub
                    End If
                End If
            Next I

            If DefaultListIndex >= 0 And DefaultListIndex < .Items.Count Then .SelectedIndex = DefaultListIndex
        End With
    End Sub
    Sub iniIndexCmbVal(ByRef cmb As System.Windows.Forms.ComboBox, ByVal va As Single, Optional ByRef DefaultListIndex As Short = -1)
        Dim I As Short
        Dim ss As Single
        With cmb
            For I = 0 To .Items.Count - 1
                ' Each item's text is parsed with DBLval and compared to va by exact Single
                ' equality.
                ss = DBLval(cmb.Items(I).ToString)
                If ss = va Then
                    .SelectedIndex = I
                    Exit Sub
                End If
            Next I

            If DefaultListIndex >= 0 And DefaultListIndex < .Items.Count Then .SelectedIndex = DefaultListIndex
        End With
    End Sub
    Sub CmbLoadMsgRang(ByRef cmb As System.Windows.Forms.ComboBox, ByVal numsg As Short, Optional ByRef Clear As Boolean = True)

        Dim numRG As Short
        Dim msg As String
        Dim m As New message(0)
        Dim mr As String

        ' Positive numbers index ProgramMessages. Zero and negative numbers index CommonMessages
        ' by absolute value. An out-of-range number keeps the empty message(0), which adds no
        ' items.
        If numsg > 0 Then


            If Math.Abs(numsg) <= UBound(ProgramMessages) Then m = ProgramMessages(Math.Abs(numsg))
        Else
            If Math.Abs(numsg) <= UBound(CommonMessages) Then m = CommonMessages(Math.Abs(numsg))

        End If

        msg = Trim(m.txt)
        ' Only the text before the first Chr(254) separator supplies the entries.
        numRG = InStr(msg, Chr(254))
        If numRG > 0 Then msg = Left(msg, numRG - 1)
        msg = Trim(msg)

        With cmb.Items
            If Clear Then .Clear()
            ' Adds the entries returned by extraitrang in order, stopping at the first empty one,
            ' and never more than 100.
            For numRG = 1 To 100

                mr = extraitrang(msg, numRG)

                If mr = "" Then Exit For
                .Add(mr)

            Next numRG
        End With
    End Sub
    Sub Cmb_ListIndex_ItemData(ByRef cmb As System.Windows.Forms.ComboBox, ByVal ItemData As Integer, Optional ByVal indexdefaut As Short = -2)
        Dim I As Short, k As Integer

        With cmb
            For I = 0 To .Items.Count - 1
                k = VB6.GetItemData(cmb, I)
                If k = ItemData Then
                    .SelectedIndex = I
                    Exit Sub
                End If
            Next I

            If indexdefaut <> -2 Then
                I = indexdefaut
            End If

            If I < .Items.Count Then
                .SelectedIndex = I
            End If
        End With

    End Sub

End Module
