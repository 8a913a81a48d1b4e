''' <summary>
''' Evaluates arithmetic text in place: CalculExpNum replaces the innermost parenthesised group by
''' its value until no ")" is left. CalculExpNum2 splits a group into slots shared by op, vv and x,
''' then collapses them in this order: functions, then ^, then * / \, then + -, then # = &lt; &gt;,
''' which give 1 or 0. depile and depile2 delete slots and lower the slot count passed by reference.
''' </summary>
Module BL_CMD
    '---------------------------------------------------------------
    ' Résoud une expression numérique dont les premières étapes
    ' sont à Ajouter:
    ' ( HYP: ). ET des parenthèse doivent encadrée l'expression
    ' ex: (X+5) (12.3*6%) ((2+2.3)*X)
    ' le conctenu d'un fct ne doit co'ntenir que de expr num:
    ' plus: (XX45 (+6.5%+X-34+X) -2*3+.5 * -28.5 8^2)
    ' les fonctions: SIN, COS, TAN, ATN, RAC, ABS, PI
    '---------------------------------------------------------------
Sub CalculExpNum(ByRef l As String)
Dim aa As String, a2 As String, i As Int16, j As Int16
Dim vb As Single
' The first ")" and the nearest "(" before it bound an innermost group, so "((2+3)*4)" becomes
' "(5*4)" and then "20".
j = InStr(l, ")") : While j > 0
  i = j : While i > 1 And Mid(l, i, 1) <> "(" : i = i - 1 : End While
  aa = UCase(Mid(l, i + 1, j - i - 1))
  If StrLeft(aa, "&", False) Then
    ' Str adds a leading space to non-negative values; as True is -1, Mid starts past that space
    ' only when vb >= 0, so a minus sign is kept.
    a2 = Mid(aa, 2) : UTIRechVal(a2, vb) : aa = Mid(Str(vb), 1 - (vb >= 0))
  Else
    CalculExpNum2(aa)
  End If
  l = Left(l, i - 1) & aa & Mid(l, j + 1)
  j = InStr(l, ")")
End While
End Sub
''' <summary>
''' Each token takes the next slot vi, with operators and function names in op and numbers or PI in
''' vv, so "2+3*4" gives slots 2, +, 3, *, 4.
''' </summary>
Sub CalculExpNum2(ByRef l As String)
Dim i As Int16, vi As Int16, j As Int16, ii As Int16, a As String, c As String
Dim opr As String, sig As String, op() As String, vv() As String, r As Single
Dim x() As Single
Dim change As Int16
ii = Len(l) : ReDim op(ii) : ReDim x(ii) : ReDim vv(ii) : vi = 1
For i = 1 To ii
  c = Mid(l, i, 1)
  Select Case c
    Case " "
    Case "*", "/", "^", "\", "=", ">", "<", "#"
      op(vi) = c : vi = vi + 1
    Case "A", "C", "R", "S", "T"
      c = Mid(l, i, 3)
      Select Case c
        Case "COS", "SIN", "TAN", "RAC", "ABS", "ATN"
          i = i + 2 : op(vi) = c : vi = vi + 1
      End Select
    Case "P"
      c = Mid(l, i, 2)
      Select Case c
        Case "PI" : i = i + 1
          vv(vi) = c : vi = vi + 1
      End Select
    Case "0" To "9", "."
      vv(vi) = c
      While i <> ii
        c = Mid(l, i + 1, 1)
        If InStr("+/\*-^<>=#", c) > 0 Then Exit While
        vv(vi) = vv(vi) & c : i = i + 1
      End While
      vi = vi + 1
    Case "-", "+"
      vv(vi) = c
      'Mais on le met en vv si armf et GS en op...
      If i < ii Then
        c = Mid(l, i + 1, 1)
        ' A sign followed by a digit is read as part of the number unless a value precedes it,
        ' so "2*-3" gives 2, * and -3 while "2-3" gives 2, - and 3.
        If InStr("0123456789.", c) = 0 Or vv(vi - 1) <> "" Then
          op(vi) = vv(vi)
          vv(vi) = ""
        Else
          While i <> ii
            c = Mid(l, i + 1, 1)
            If InStr("0123456789.", c) = 0 Then Exit While
            vv(vi) = vv(vi) & c : i = i + 1
          End While
        End If
        vi = vi + 1
      End If
  End Select
Next i
vi = vi - 1
For i = 1 To vi
  x(i) = Val(vv(i))
Next
For i = 1 To vi
  c = Left(vv(i), 2)
  Select Case c
    Case "PI"
      x(i) = System.Math.PI
  End Select
Next
' Functions work in degrees: SIN 30 gives 0.5 and ATN 1 gives 45; the result replaces the function
' slot and depile drops the argument slot.
For i = 1 To vi
  Select Case op(i)
    Case "SIN"
      x(i) = System.Math.Sin(x(i + 1) / 180 * System.Math.PI)
      depile(i, vi, op, vv, x)
    Case "COS"
      x(i) = System.Math.Cos(x(i + 1) / 180 * System.Math.PI)
      depile(i, vi, op, vv, x)
    Case "TAN"
      x(i) = System.Math.Tan(x(i + 1) / 180 * System.Math.PI)
      depile(i, vi, op, vv, x)
    Case "ATN"
      x(i) = System.Math.Atan(x(i + 1)) * 180 / System.Math.PI
      depile(i, vi, op, vv, x)
    Case "RAC"
      x(i) = System.Math.Sqrt(x(i + 1))
      depile(i, vi, op, vv, x)
    Case "ABS"
      x(i) = System.Math.Abs(x(i + 1))
      depile(i, vi, op, vv, x)
  End Select
Next
' Levels run by precedence and each level scans left to right, so "8-3-2" gives 5, then 3.
For j = 1 To 4
  change = 0
  Do
    For i = 1 To vi - 2
      ' op(i+1) sits between operands x(i) and x(i+2), so 2, +, 3, *, 4 becomes 2, +, 12 at level
      ' 2, then 14 at level 3.
      opr = op(i + 1)
      Select Case j
        Case 1 'EXP PUIS
          Select Case opr
            Case "^"
              x(i) = x(i) ^ x(i + 2)
              depile2(change, i, vi, op, vv, x)
          End Select
        Case 2
          Select Case opr
            Case "*"
              x(i) = x(i) * x(i + 2)
              depile2(change, i, vi, op, vv, x)
            Case "/"
              If x(i + 2) = 0 Then x(i) = 0 Else x(i) = x(i) / x(i + 2) 'Ass
              depile2(change, i, vi, op, vv, x)
            Case "\"
              ' Both operands are rounded to whole numbers first, so 7 \ 2.6 is 7 \ 3 = 2, and a
              ' divisor that rounds to 0 gives 0.
              If CLng(x(i + 2)) = 0 Then x(i) = 0 Else x(i) = x(i) \ x(i + 2) 'Ass
              depile2(change, i, vi, op, vv, x)
          End Select
        Case 3
          Select Case opr
            Case "+"
              x(i) = x(i) + x(i + 2)
              depile2(change, i, vi, op, vv, x)
            Case "-"
              x(i) = x(i) - x(i + 2)
              depile2(change, i, vi, op, vv, x)
          End Select
        Case 4
          Select Case opr
            Case "#"
              If x(i) <> x(i + 2) Then x(i) = 1 Else x(i) = 0
              depile2(change, i, vi, op, vv, x)
            Case "="
              If x(i) = x(i + 2) Then x(i) = 1 Else x(i) = 0
              depile2(change, i, vi, op, vv, x)
            Case "<"
              If x(i) < x(i + 2) Then x(i) = 1 Else x(i) = 0
              depile2(change, i, vi, op, vv, x)
            Case ">"
              If x(i) > x(i + 2) Then x(i) = 1 Else x(i) = 0
              depile2(change, i, vi, op, vv, x)
          End Select
      End Select
      ' Stepping i back makes Next recheck the slot that now holds the result; since change is
      ' cleared here, the Do loop ends after one scan.
      If change Then i = i - 1 : change = 0
    Next i
  Loop Until Not change
Next j
' Adding what remains gives the result: "2*3-1" leaves 5 alone.
r = 0
For i = 1 To vi
  r = r + x(i)
Next i
If Ass_Trace_ExprNum Then COMMUN.PrintLine(nuHIS, "' (" & l & ")=" & r)
' Values under 1 in size keep seven decimals, e.g. 0.123456789 gives 0.1234568; invariant culture
' keeps "." as the separator so Val can reread the text.
If Math.Abs(r) < 1 Then l = (CInt(r * 10000000.0) / 10000000).ToString(System.Globalization.CultureInfo.InvariantCulture) Else l = r.ToString(System.Globalization.CultureInfo.InvariantCulture)
End Sub
''' <summary>
''' Removing twice at i drops the operator and the right operand; through the ByRef Boolean the
''' caller's Int16 becomes -1.
''' </summary>
Private Sub depile2(ByRef change As Boolean, ByRef i As Int16, ByRef j As Int16, ByRef op() As String, ByRef vv() As String, ByRef x() As Single)
  change = True : depile(i, j, op, vv, x) : depile(i, j, op, vv, x)
End Sub
''' <summary>
''' Clears op(i) and vv(i), moves slots i+2..j down over slot i+1 and lowers j, so slot i keeps its
''' value in x(i).
''' </summary>
Private Sub depile(ByRef i As Int16, ByRef j As Int16, ByRef op() As String, ByRef vv() As String, ByRef x() As Single)
Dim i2 As Int16
vv(i) = "" : op(i) = ""
For i2 = i + 2 To j
  op(i2 - 1) = op(i2) : vv(i2 - 1) = vv(i2) : x(i2 - 1) = x(i2)
Next
j = j - 1
End Sub

End Module
