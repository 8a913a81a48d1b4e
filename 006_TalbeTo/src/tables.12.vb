' Helpers for the tables module that test filter conditions, print a filter, build graph labels
' and compute per-key values for files, profile ranges, 3D point lists and inline codes.
' Comparaison tests one condition: text types are compared on upper-cased strings passed through
' NoBlanc, and number types are compared as Single. Filtre_Editer reads the shared FTR_ condition
' list and writes it to channel Nued. Each ValTab_* sub takes a key k and writes its result into t
' for text or v for numbers. -2147484 is the "no number" value, and Comparaison treats it as zero.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports TalbeTo.METAL

Partial Module tables

    ''' <summary>
    ''' Returns whether the value meets the condition "comparatif comparateur". The datatype decides
    ''' whether str_a_comparer or val_a_comparer is tested.
    ''' </summary>
    Private Function Comparaison(ByRef str_a_comparer As String, ByRef val_a_comparer As Single, ByRef datatype As e_datatype, ByRef comparatif As e_comparatif, ByRef comparateur As String) As Boolean
        Dim valeur As Single, valeur_nbr As Single
        Dim sComp As String ' val_a_comparer
        Dim sComparaison As String 'comparateur
        valeur = val_a_comparer

        ' Both sentinel values are compared as 0. For example, a missing value (-2147484) tested
        ' with egal against "0" gives True.
        If valeur = -2147484.0F Or valeur = -2147483648.0 Then
            valeur = 0
        End If
        ' The result stays True for any datatype or comparatif that no Case below handles.
        Comparaison = True


        Select Case datatype
            Case e_datatype._unknown, e_datatype._text, e_datatype._enum
                'on a une tendance à ne pas couder en C- Control+C/V
                'donc on n'hésite pas parfois à faire des choses bizarres...
Case_Texte:
                sComp = NoBlanc(UCase(str_a_comparer))
                ' Both sides are upper-cased, so text tests ignore case. Order tests are lexical:
                ' "10" > "9" is False.
                sComparaison = NoBlanc(UCase(comparateur))

                Select Case comparatif
                    Case e_comparatif.sup_strict
                        Comparaison = sComp > sComparaison
                    Case e_comparatif.sup_egal
                        Comparaison = sComp >= sComparaison
                    Case e_comparatif.inf_strict
                        Comparaison = sComp < sComparaison
                    Case e_comparatif.inf_egal
                        Comparaison = sComp <= sComparaison
                    Case e_comparatif.egal
                        Comparaison = sComp = sComparaison

                    Case e_comparatif.inegal
                        Comparaison = sComp <> sComparaison
                    Case e_comparatif.ne_commence_pas

                        Comparaison = Not StrLeft(sComp, sComparaison, False)

                    Case e_comparatif.commence
                        Comparaison = StrLeft(sComp, sComparaison, False)
                    Case e_comparatif.ne_finit_pas
                        Comparaison = Not StrRight(sComp, sComparaison, False)
                    Case e_comparatif.finit
                        Comparaison = StrRight(sComp, sComparaison, False)
                    Case e_comparatif.ne_contient_pas
                        ' InStr returns 0 when the text is not found. With an empty comparateur it
                        ' returns 1, so contient is True and ne_contient_pas is False.
                        Comparaison = InStr(sComp, sComparaison) = 0
                    Case e_comparatif.contient
                        Comparaison = InStr(sComp, sComparaison) > 0
                End Select


            ' Datatype codes above 9 are compared as numbers too. AffValTab_Unit_Graph uses the
            ' same threshold to attach a unit.
            Case e_datatype._integer, e_datatype._single, e_datatype._boolean, Is > 9

                ' Val reads only a leading number, so "12abc" gives 12 and "abc" gives 0.
                valeur_nbr = Val(comparateur) 'a supprimer pour accélérer

                Select Case comparatif
                    ' Begins, ends and contains tests make no sense on numbers, so they jump to
                    ' the text branch.
                    Case e_comparatif.ne_commence_pas, e_comparatif.commence
                        'si on sur un numérique, mais qu'on a des comparaisons texte, donc il faut passer en texte
                        sComp = valeur
                        GoTo Case_Texte
                    Case e_comparatif.ne_finit_pas, e_comparatif.finit
                        sComp = valeur
                        GoTo Case_Texte
                    Case e_comparatif.ne_contient_pas, e_comparatif.contient
                        sComp = valeur
                        GoTo Case_Texte
                    Case e_comparatif.inegal
                        Comparaison = valeur <> valeur_nbr
                    Case e_comparatif.egal
                        ' Equality on Single values is exact, with no tolerance.
                        Comparaison = valeur = valeur_nbr
                    Case e_comparatif.sup_strict
                        Comparaison = valeur > valeur_nbr
                    Case e_comparatif.sup_egal
                        Comparaison = valeur >= valeur_nbr
                    Case e_comparatif.inf_strict
                        Comparaison = valeur < valeur_nbr
                    Case e_comparatif.inf_egal
                        Comparaison = valeur <= valeur_nbr
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Prints the filter grouped by condition level (.nuniv from 1 to 10). Conditions at the same
    ''' level are joined by "et", and each new level starts with an "ou" line. For levels 1, 1, 2
    ''' the output is "A", "et B", "ou", "C". Levels outside 1..10 are never printed.
    ''' </summary>
    Public Sub Filtre_Editer(Optional ByRef EditerNomFic As Boolean = True)
        Dim Num_cond As Short, i As Short, cnd_precedente As Short
        Dim Ligne As String = ""

        If EditerNomFic Then
            PrintLine(Nued, "Filtre " & FTR_NomFic)
            stl()
        End If

        For Num_cond = 1 To 10
            For i = 1 To FTR_NbCond
                With FTR_Conditions(i)
                    If Num_cond = .nuniv Then
                        ' cnd_precedente is still 0 before the first printed condition, so no "ou"
                        ' comes before it.
                        If cnd_precedente <> Num_cond And cnd_precedente > 0 Then
                            PrintLine(Nued, "ou")
                        End If

                        Print(Nued, IIf(cnd_precedente = Num_cond, "et ", ""))

                        If .nuniv = 0 Then .nuniv = 1

                        ' The property title is used when it is not empty; otherwise the property
                        ' name is used.
                        Print(Nued, IIf(.titre_prop > "", .titre_prop, .nom_prop) & " ")

                        Select Case .datatype
                            ' Numeric conditions also show their coefficient, for example "x2".
                            Case e_datatype._single, e_datatype._integer, e_datatype._boolean, Is > 9
                                Print(Nued, "x" & .coef & " ")
                        End Select

                        ' Ligne, followed by the comparateur text, forms the rest of the printed
                        ' line.
                        LibellésComparatif(.comparatif, Ligne, "")
                        PrintLine(Nued, Ligne & " " & .comparateur & " ")

                        cnd_precedente = Num_cond
                    End If
                End With
            Next
        Next

        stl()

    End Sub

    ''' <summary>
    ''' Returns the unit text for table nutab (30 by default). It returns "" when
    ''' Graph_AffValTab_unit is off or the datatype is 9 or lower.
    ''' </summary>
    Function AffValTab_Unit_Graph(Optional ByRef nutab As Short = 30) As String
        Dim dataype As e_datatype, retour As String
        Dim i As Short

        If Graph_AffValTab_unit = False Then Return ""

        retour = ""
        With TabTab(nutab)
            dataype = .datatype
            If dataype > 9 Then
                retour = UnitType2str(dataype, .coef)
            End If
        End With

        AffValTab_Unit_Graph = retour
    End Function

    ''' <summary>
    ''' Returns the trimmed table title. When the title is blank it returns the trimmed name
    ''' followed by "=", so a Name of " L " gives "L=". It returns "" when Graph_AffValTab_Nom is
    ''' off.
    ''' </summary>
    Function AffValTab_Nom_Graph(Optional ByRef nutab As Short = 30) As String
        Dim dataype As e_datatype, retour As String
        Dim i As Short

        If Graph_AffValTab_Nom = False Then Return ""

        retour = ""
        With TabTab(nutab)
            retour = Trim(.Title)
            If retour = "" Then
                retour = Trim(.Name) & "="
            End If
        End With

        AffValTab_Nom_Graph = retour
    End Function

    Function TabName_Extrac_String(ByRef k As String) As String
        'excpetion / modif du nom de la table pour les codes de sélection interactif
        'Supprimer la partie derrière le signe '?' s'il existe un '=' après
        Dim i As Short
        ' Returns "" unless k holds a "?" and an "=". The "=" is searched from the start of k, not
        ' after the "?". So "T?X=5" gives "5", "T=5" gives "", and "A=1?B=2" gives "1?B=2".
        TabName_Extrac_String = ""
        i = InStr(k, "?")
        If i <> 0 Then
            i = InStr(k, "=")
            If i <> 0 Then TabName_Extrac_String = Mid(k, i + 1)
        End If
    End Function
    Function TabName_Extrac_Integer(ByRef k As String) As String
        'excpetion / modif du nom de la table pour les codes de sélection interactif
        'on teste que le résultat est un integer sinon renvoie ""
        Dim Result As String, V As Single

        ' Only the range is checked, not whether the number is whole. "T?N=12.5" returns "12.5",
        ' and an empty extract gives Val("") = 0, so it returns "0".
        Result = TabName_Extrac_String(k)
        V = Val(Result)

        If -32767 <= V And V <= 32767 Then
            Return V
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Appends comparatif labels to cmb in enum order, starting from egal. It stops at the first
    ''' empty label or label ending in "?", or after value 100. Items already in the list are kept.
    ''' </summary>
    Sub IniCmbCondition(ByRef cmb As System.Windows.Forms.ComboBox)
        Dim Libellé As String = "", E As e_comparatif
        Dim nbi As Short

        For E = e_comparatif.egal To 100
            Call LibellésComparatif(E, Libellé, "")
            If Libellé = "" Or StrRight(Libellé, "?", False) Then Exit For
            cmb.Items.Add(Libellé)
        Next

    End Sub

    ''' <summary>
    ''' Maps keywords, ignoring case, to comparatif values. An unknown keyword returns the enum's
    ''' zero value, because no Case assigns the result.
    ''' </summary>
    Function cv_string_to_comparatif(ByRef s As String) As e_comparatif
        Select Case UCase(s)
            Case "EGAL" : cv_string_to_comparatif = e_comparatif.egal

            Case "DIFF" : cv_string_to_comparatif = e_comparatif.inegal

            Case "SUP" : cv_string_to_comparatif = e_comparatif.sup_strict
            Case "SUP_EGAL" : cv_string_to_comparatif = e_comparatif.sup_egal

            Case "INF" : cv_string_to_comparatif = e_comparatif.inf_strict
            Case "INF_EGAL" : cv_string_to_comparatif = e_comparatif.inf_egal

            Case "DEBUT" : cv_string_to_comparatif = e_comparatif.commence
            Case "DEBUT_DIFF" : cv_string_to_comparatif = e_comparatif.ne_commence_pas

            Case "FIN" : cv_string_to_comparatif = e_comparatif.finit
            Case "FIN_DIFF" : cv_string_to_comparatif = e_comparatif.ne_finit_pas

            Case "CONTIENT" : cv_string_to_comparatif = e_comparatif.contient
            Case "CONTIENT_PAS" : cv_string_to_comparatif = e_comparatif.ne_contient_pas
        End Select
    End Function

    ''' <summary>
    ''' Rebuilds the shared Selec array from the ListView selection. Each item's text, read with
    ''' Val, is the index into Selec. Items whose text gives 0 or less are skipped.
    ''' </summary>
    Sub Table_selec_modif(ByRef lvw As ListView, ByRef NbSelec As Short)
        Dim i As Short, j As Short

        ' Selec is passed to Mat_raz with 0 before the scan. Entries are then set only for items
        ' listed in lvw.
        Call Mat_raz(Selec, 0)
        NbSelec = 0
        With lvw
            For i = 1 To .Items.Count
                ' ListView items are zero-based while i runs from 1. An item "7" that is selected
                ' sets Selec(7) and adds 1 to NbSelec.
                With .Items(i - 1)
                    j = Val(.Text)
                    If j > 0 Then
                        Selec(j) = .Selected
                        If Selec(j) Then NbSelec = NbSelec + 1
                    End If
                End With
            Next
        End With
    End Sub

    ''' <summary>
    ''' Returns help text for an input kind code, or "" for an unknown code. The CODN and CODT texts
    ''' start with two cr. Some examples are added only when rac is "ML".
    ''' </summary>
    Function Table_AideNUM_cmn(ByRef nom_v As String) As String
        Select Case nom_v
            Case "GAM" : Table_AideNUM_cmn = "Nom d'une gamme de profilés"

            Case "TXT" : Table_AideNUM_cmn = "N'importe quel texte qui sera affiché tel quel"

            Case "CODN"
                Table_AideNUM_cmn = cr & cr & "Un code qui retournera une des propriétés numériques du projet"
                Table_AideNUM_cmn = Table_AideNUM_cmn & cr & cr & "Consulter la rubrique de l'aide en ligne: Le manuel de référence/Les cartouches/Les codes... "
                If rac = "ML" Then
                    Table_AideNUM_cmn = Table_AideNUM_cmn & cr & cr & "par exemple:"
                    Table_AideNUM_cmn = Table_AideNUM_cmn & cr & " PORTIQ_NBR retourne le nombre de portiques"
                End If
            Case "CODT"
                Table_AideNUM_cmn = cr & cr & "Un code qui retournera une des propriétés alphanumériques du projet"
                Table_AideNUM_cmn = Table_AideNUM_cmn & cr & cr & "Consulter la rubrique de l'aide en ligne: Le manuel de référence/Les cartouches/Les codes... "
                Table_AideNUM_cmn = Table_AideNUM_cmn & cr & cr & "par exemple:"
                If rac = "ML" Then Table_AideNUM_cmn = Table_AideNUM_cmn & cr & " MATSTD retourne le nom du matériau par défaut"
                Table_AideNUM_cmn = Table_AideNUM_cmn & cr & " REPERE retourne le repère du portique"
            Case Else : Table_AideNUM_cmn = ""
        End Select
    End Function

    ''' <summary>
    ''' Fills t or v for a FICHIER_* key describing FileName. v keeps -2147484 and t keeps "" for
    ''' keys that do not set them, and for date and size keys when the file is not found.
    ''' </summary>
    Sub ValTab_Fic(ByRef k As String, ByRef t As String, ByRef v As Single, ByRef FileName As String, _
                   ByRef FileRelease As Single, ByRef FileTitle As String,
                   Optional ByRef testAllDir As Boolean = False)
        Dim FileExist As Boolean, nom_long As String

        nom_long = FileName
        ' A bare name (no ":" or "\") is resolved through FichierDossiers only when testAllDir is
        ' set. A path is used as it stands.
        If testAllDir And (InStr(nom_long, ":") = 0 And InStr(nom_long, "\") = 0) Then
            nom_long = FichierDossiers(nom_long, True, True, True)
        End If

        t = ""
        v = -2147484.0F
        FileExist = FichierExiste(nom_long, False)

        Select Case k
            Case "FICHIER_TITRE" : t = FileTitle
            Case "FICHIER_VERSION" : v = FileRelease

            Case "FICHIER_CHEMIN" : t = ExtractPath(nom_long)
            Case "FICHIER_NOM" : t = ExtractNameFile(nom_long)
            Case "FICHIER_TYP" : t = ExtractExtFile(nom_long, False)
            ' Unlike the other path keys, this returns FileName as passed, not the resolved
            ' nom_long.
            Case "FICHIER_NOMLONG" : t = FileName

            Case "FICHIER_DATE"
                If FileExist Then t = VB6.Format(FileDateTime(nom_long), "yy/mm/dd")

            Case "FICHIER_HEURE"
                If FileExist Then t = VB6.Format(FileDateTime(nom_long), "hh:mm")

            Case "FICHIER_DATEHEURE"
                If FileExist Then t = VB6.Format(FileDateTime(nom_long))

            Case "FICHIER_TAILLE"
                If FileExist Then v = FileLen(nom_long)

        End Select
    End Sub

    ''' <summary>
    ''' Writes text for key k about the profile range that holds profile nuprf. v is never written
    ''' here.
    ''' </summary>
    Sub ValTab_SuperGamme(ByVal k As String, ByRef t As String, ByRef v As Single, ByVal nuprf As Short)
        Dim i As Short, s As String
        Dim Largeur As Single, Hauteur As Single
        nuprf = Math.Abs(nuprf)

        ' The sign is dropped first, so -305 and 305 both give 305 \ 101 = 3.
        i = nuprf \ 101
        Select Case k
            Case "NOM" : t = gam(i).SurName
            Case "NOMGAM"
                t = gam(i).SurName
                If t = "" Then t = gam(i).nom
            Case "NOMPRF"
                t = gam(i).SurName
                If t > "" Then
                    s = ""
                    ' The value PROFlab returns in its third argument is appended to the range
                    ' SurName. This happens only when SurName is not empty.
                    Call PROFlab(nuprf, s, Largeur)
                    t = t & Largeur
                End If
            Case "NOMSEC"
                t = gam(i).SurName
                If t > "" Then
                    s = ""
                    Call PROFlab(nuprf, s, Hauteur)
                    t = t & Hauteur
                Else
                    ' A range without a SurName falls back to QNomProf for the profile name.
                    t = QNomProf(nuprf, 0)
                End If
            Case "INDEX" : t = gam(i).SurName_Indice
        End Select
    End Sub

    ''' <summary>
    ''' Computes key k over the points p(1) to p(Np). Numbers go to v and lists or coordinates go to
    ''' t.
    ''' </summary>
    Sub ValTab_P3D(ByVal k As String, ByRef t As String, ByRef v As Single, ByVal Np As Short, ByVal p() As g3d.point3d)
        Dim i As Short, X0 As Single, Y0 As Single, Z0 As Single, NumBordure As Short
        Dim constX As Boolean, constY As Boolean, constZ As Boolean
        Dim LstPtsXZ() As Math2d.point2D, LstPtsXY() As Math2d.point2D, LstPtsYZ() As Math2d.point2D
        Dim mode As g3d.e_ModeNP

        ' Brackets are removed, so "[X2]" and "X2" are handled the same. NumBordure is the point
        ' or border number taken from the end of k.
        k = Replace(k, "[", "", 1, -1, CompareMethod.Binary) : k = Replace(k, "]", "", 1, -1, CompareMethod.Binary)
        NumBordure = StrRight_Int(k)

        Select Case k 'tous les codes n'ont pas été testés/adaptés par rapport à l'original
            Case "DX"
                v = g3d.LstP3D_dX(Np, p)
            Case "DY"
                v = g3d.LstP3D_dY(Np, p)
            Case "DZ"
                v = g3d.LstP3D_dz(Np, p)

            ' Case ranges compare strings, so keys such as "LB12" or "X12" also fall in the 1–9
            ' ranges. "XMAX" and "XYZ1" do not, because "M" and "Y" sort after "9".
            Case "LB1" To "LB9"
                v = g3d.LstP3D_BorderLen(Np, p, NumBordure)

            Case "DXZ"
                v = g3d.LstP3D_dXZ(Np, p)
            Case "DXY"
                v = g3d.LstP3D_dXY(Np, p)
            Case "DYZ"
                v = g3d.LstP3D_dYZ(Np, p)

            Case "HMIN"
                v = g3d.LstP3D_Hmax(Np, p, e_typmax.min)
            Case "HMAX"
                v = g3d.LstP3D_Hmax(Np, p, e_typmax.max)

            Case "XMIN" : v = g3d.LstP3D_Xmin(Np, p)
            Case "XMAX" : v = g3d.LstP3D_Xmax(Np, p)
            Case "YMIN" : v = g3d.LstP3D_Ymin(Np, p)
            Case "YMAX" : v = g3d.LstP3D_Ymax(Np, p)
            Case "ZMIN" : v = g3d.LstP3D_Zmin(Np, p)
            Case "ZMAX" : v = g3d.LstP3D_Zmax(Np, p)


            ' Area is computed only when every point shares the same X, Y or Z. The points are
            ' projected onto the other two axes, and the absolute signed 2D area is taken. Any
            ' other point set gives -2147484.
            Case "SURF"
                i = 1
                X0 = p(i).X : Y0 = p(i).Y : Z0 = p(i).Z
                constX = True : constY = True : constZ = True

                For i = 2 To Np
                    If X0 <> p(i).X Then constX = False
                    If Y0 <> p(i).Y Then constY = False
                    If Z0 <> p(i).Z Then constZ = False
                Next

                If constX Then
                    ' The array is sized to at least 10 and filled from index 1. Swapping axes in
                    ' the projection only changes the sign, which Math.Abs removes.
                    ReDim LstPtsYZ(Math.Max(10, Np))
                    For i = 1 To Np
                        With LstPtsYZ(i)
                            .X = p(i).Z : .Y = p(i).Y
                        End With
                    Next
                    v = Math.Abs(Math2d.AireSgnPoly2D(LstPtsYZ, Np))
                ElseIf constY Then
                    ReDim LstPtsXZ(Math.Max(10, Np))
                    For i = 1 To Np
                        With LstPtsXZ(i)
                            .X = p(i).X : .Y = p(i).Z
                        End With
                    Next
                    v = Math.Abs(Math2d.AireSgnPoly2D(LstPtsXZ, Np))
                ElseIf constZ Then
                    ReDim LstPtsXY(Math.Max(10, Np))
                    For i = 1 To Np
                        With LstPtsXY(i)
                            .X = p(i).X : .Y = p(i).Y
                        End With
                    Next
                    v = Math.Abs(Math2d.AireSgnPoly2D(LstPtsXY, Np))
                Else
                    v = -2147484.0F
                End If
            Case "NP"
                v = Np
            Case "MODENP"
                mode = g3d.ModeNP_fromPoly3D(Np, p)
                t = g3d.ModeNP_name(mode)
            ' Coordinates are rounded to 3 decimals and separated by spaces, so X values 1.23456
            ' and 2 give "1.235 2". Trim removes the leading space.
            Case "LST_X"
                t = ""
                For i = 1 To Np
                    t = t & " " & Math.Round(p(i).X, 3)
                Next i
                t = Trim(t)
            Case "LST_Y"
                t = ""
                For i = 1 To Np
                    t = t & " " & Math.Round(p(i).Y, 3)
                Next i
                t = Trim(t)
            Case "LST_Z"
                t = ""
                For i = 1 To Np
                    t = t & " " & Math.Round(p(i).Z, 3)
                Next i
                t = Trim(t)

            Case "X1" To "X9"
                ' A number outside 1..Np gives "" and -2147484. In range, only the X case also
                ' copies the value into t.
                If NumBordure < 1 Or NumBordure > Np Then
                    t = "" : v = -2147484.0F
                Else
                    v = p(NumBordure).X
                    t = v
                End If
            Case "Y1" To "Y9"
                If NumBordure < 1 Or NumBordure > Np Then
                    t = "" : v = -2147484.0F
                Else
                    v = p(NumBordure).Y
                End If
            Case "Z1" To "Z9"
                If NumBordure < 1 Or NumBordure > Np Then
                    t = "" : v = -2147484.0F
                Else
                    v = p(NumBordure).Z
                End If
            ' This case writes only t, as "X Y Z" rounded to 3 decimals.
            Case "XYZ1" To "XYZ9"
                If NumBordure < 1 Or NumBordure > Np Then
                    t = "" : v = -2147484.0F
                Else
                    With p(NumBordure)
                        t = Math.Round(.X, 3) & " " & Math.Round(.Y, 3) & " " & Math.Round(.Z, 3)
                    End With
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Splits k at the first "=" into key ks and argument s. For example, "DIV_?CODN=PORTIQ_NBR"
    ''' gives ks "DIV_?CODN" and s "PORTIQ_NBR".
    ''' </summary>
    Sub ValTab_Div(ByRef k As String, ByRef t As String, ByRef v As Single)
        Dim ks As String, s As String
        Dim i As Short

        s = ""
        i = InStr(k, "=")
        If i <> 0 Then
            s = Mid(k, i + 1)
            ks = Left(k, i - 1)
        Else
            ks = k
        End If

        Select Case ks
            Case "DIV_?TXT" : t = s

            Case "DIV_?CODN"
                ' The code is wrapped in % unless it already starts with one, so "PORTIQ_NBR"
                ' becomes "%PORTIQ_NBR%" while "%X" is left as it is. The result is replaced for
                ' the screen device and read with Val.
                If Not StrLeft(s, "%", False) Then s = "%" & s & "%"
                v = Val(TPL_ReplaceCode(GRAPH.e_Periph_graph.ecran, s))

            Case "DIV_?CODT"
                If Not StrLeft(s, "%", False) Then s = "%" & s & "%"
                t = TPL_ReplaceCode(GRAPH.e_Periph_graph.ecran, s)

        End Select
    End Sub

End Module
