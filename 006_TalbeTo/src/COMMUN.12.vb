' Drives form controls by tag or name. Each activate routine scans the child controls gathered by
' getAllChildControls and picks the first control of one type whose Tag equals xac(2), ignoring
' case. It sets that control's value from xac(3) or xai(3), and reports through affmsg if no
' control matches. The FormControls helpers match control names with CompJoker to enable controls,
' count checked boxes or flip a group of boxes together. ExecCmd runs a command line as a child
' process and blocks until it exits.
Option Strict Off
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports System.Management
Imports VB6 = Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility
Partial Module COMMUN





    ''' <summary>
    ''' Selects an item in the first image combo whose tag matches; xac(3) is passed to ComboItems
    ''' as it stands, without the upper-casing applied to the tag.
    ''' </summary>
    Public Sub imgcmb_activate(ByRef f As System.Windows.Forms.Form)

        Dim wIci As Short, wCI As Short
        Dim cont() As Control
        Dim wStrg As String
        Dim wCBval As String

        wStrg = UCase(xac(2))
        wCBval = xac(3)

        ReDim cont(0)

        wIci = 0
        getAllChildControls(f, cont)

        For wCI = wIci To UBound(cont)
            If TypeOf cont(wCI) Is AxMSComctlLib.AxImageCombo Then
                With CType(cont(wCI), AxMSComctlLib.AxImageCombo)
                    If UCase(.Tag) = wStrg Then
                        .SelectedItem = .ComboItems(wCBval)
                        Exit Sub
                    End If
                End With
            End If
        Next
        ' Reached only when no image combo carried the requested tag.
        affmsg(-37, "IMGCMB " & xac(2), f.Tag)

    End Sub

    Public Sub chk2bln(ByVal chk As CheckBox, ByRef bln As Boolean, Optional ByVal RegistryKey As String = "", Optional ByVal RegistryChapter As String = "")
        ' bln is True only for CheckState 1, so an indeterminate box (2) yields False.
        bln = (chk.CheckState = 1)
        ' The value is stored only when a key is given, and the chapter defaults to Prog.
        If RegistryKey > "" Then
            If RegistryChapter = "" Then RegistryChapter = Prog
            WCfgLstBln(RegistryChapter, RegistryKey, bln)
        End If
    End Sub


    Public Sub chk_activate(ByRef f As Object)
        Dim wCI As Short, wIci As Integer
        Dim cont() As Control
        Dim wVal As Short
        Dim wStrg As String
        Dim wxi As String

        wStrg = UCase(xac(2))
        If xi = 2 Then
            wxi = "I"
        Else
            wxi = "E"
        End If

        ReDim cont(0)

        getAllChildControls(f, cont)
        For wCI = 0 To UBound(cont)
            If TypeOf cont(wCI) Is CheckBox Then
                With CType(cont(wCI), CheckBox)
                    If UCase(cont(wCI).Tag) = wStrg Then
                        wVal = .CheckState
                        Select Case wxi
                            ' Otherwise the new state is taken from xai(3).
                            Case "E" : wVal = xai(3)
                            Case "0" : wVal = 0
                            Case "1" : wVal = 1
                            ' Toggle mode turns 0 into 1 and 1 into 0, and leaves an indeterminate
                            ' box (2) unchanged.
                            Case "I" : If wVal <> 2 Then wVal = 1 - wVal
                        End Select
                        .CheckState = wVal
                        Exit Sub

                    End If
                End With

            End If
        Next

        affmsg(-37, "CHK " & xac(2), f.tag)

    End Sub

    Public Sub cmb_activate(ByRef f As System.Windows.Forms.Form)
        Dim wIci As Short, wCI As Short, wNo As Short
        Dim wI As Short

        Dim wStrg As String
        Dim wCBval As String

        wStrg = UCase(xac(2))
        wCBval = UCase(xac(3))

        Dim cont() As Control
        ReDim cont(0)
        wIci = 0
        getAllChildControls(f, cont)
        For wCI = wIci To UBound(cont)
            If TypeOf cont(wCI) Is ComboBox Then
                With CType(cont(wCI), ComboBox)

                    If UCase(.Tag) = wStrg Then
                        ' A value such as "#3" selects index 3 by position. An out-of-range index
                        ' leaves the selection unchanged and still ends the search at the Exit Sub
                        ' below.
                        If StrLeft(wCBval, "#", False) Then
                            wNo = Val(Mid(wCBval, 2))
                            If 0 <= wNo And wNo < .Items.Count Then
                                .SelectedIndex = wNo
                                Exit Sub
                            End If
                        Else
                            Dim wTmp As String
                            wNo = VB.Len(wCBval)
                            ' An empty value selects nothing.
                            If wNo = 0 Then Exit Sub
                            For wI = 0 To .Items.Count - 1

                                wTmp = .Items.Item(wI).ToString

                                ' The first pass prefers an item whose text ends in "}" followed
                                ' by the value, as tested by StrRight.
                                If StrRight(wTmp, "}" & wCBval, False) Then
                                    .SelectedIndex = wI
                                    Exit Sub
                                End If
                            Next wI
                            ' Fallback picks the first item whose upper-cased leading characters
                            ' equal the value, so "AB" selects "abc".
                            For wI = 0 To .Items.Count - 1
                                If UCase(VB.Left(.Items.Item(wI).ToString, wNo)) = wCBval Then
                                    .SelectedIndex = wI
                                    Exit Sub
                                End If
                            Next wI
                        End If
                        ' Only the first combo with the matching tag is handled, whether or not an
                        ' item was found.
                        Exit Sub

                    End If
                End With
            End If
        Next
        affmsg(-37, "CMB " & xac(2), f.Tag)
    End Sub

    Public Function ExecCmd(ByRef cmdline As String) As Integer

        Dim proc As PROCESS_INFORMATION
        Dim ret As Integer
        Dim start As STARTUPINFO

        '' Initialize the STARTUPINFO structure:
        start = New STARTUPINFO

        his(cmdline)


        ' CreateProcessA needs cb to hold the size of the structure.
        start.cb = Len(start)

        '' Start the shelled application:
        ret = CreateProcessA(0, cmdline, 0, 0, 1, NORMAL_PRIORITY_CLASS, 0, 0, start, proc)
        ' -1 means the process could not be started; otherwise the result is the child's exit
        ' code.
        If ret = 0 Then Return -1
        ' The thread handle is not needed, so it is released at once.
        CloseHandle(proc.hThread)

        '' Wait for the shelled application to finish:
        ret = WaitForSingleObject(proc.hProcess, -1)
        GetExitCodeProcess(proc.hProcess, ret)
        CloseHandle(proc.hProcess)

        Return ret
    End Function

    Public Sub FormControls_ENABLE(ByRef frm As System.Windows.Forms.Form, ByVal filtre As String, ByRef enabled As Boolean)

        Dim cont() As Control
        Dim wI As Short, wIci As Short

        filtre = UCase(filtre)
        ReDim cont(0)
        wIci = 0
        getAllChildControls(frm, cont)

        For wI = wIci To UBound(cont)
            With cont(wI)
                ' The filter is matched against the upper-cased full name of every control,
                ' whatever its type.
                If CompJoker(filtre, UCase(.Name)) Then
                    .Enabled = enabled
                End If
            End With
        Next
    End Sub

    Public Function FormControls_CHK_CountChecked(ByRef frm As Object, ByVal filtre As String) As Short
        Dim cont() As Control
        Dim wStrg As String
        Dim wI As Short, wIci As Short, wNo As Short
        Dim wcount As Short

        filtre = UCase(filtre)
        ReDim cont(0)
        wIci = 0
        getAllChildControls(frm, cont)

        wcount = 0
        For wI = wIci To UBound(cont)
            If TypeOf cont(wI) Is CheckBox Then
                With CType(cont(wI), CheckBox)
                    wStrg = UCase(.Name)
                    ' The name goes through wStrLeft with "_" before matching, so the filter is
                    ' compared with that result.
                    wStrLeft(wStrg, "_")
                    If CompJoker(filtre, wStrg) Then
                        ' Only visible boxes that are fully checked (1) are counted; indeterminate
                        ' ones are not.
                        If (.Visible) And (.CheckState = 1) Then wcount += 1
                    End If
                End With
            End If
        Next

        Return wcount
    End Function

    Public Sub FormControls_InverseCHK(ByRef frm As Object, ByVal filtre As String)
        Dim cont() As Control
        Dim wStrg As String
        Dim wI As Short, wIci As Short, wNo As Short
        Dim wCHK As Short

        filtre = UCase(filtre)
        wCHK = 1
        ReDim cont(0)
        wIci = 0
        getAllChildControls(frm, cont)

        For wI = wIci To UBound(cont)
            If TypeOf cont(wI) Is CheckBox Then
                With CType(cont(wI), CheckBox)
                    wStrg = UCase(.Name)
                    wStrLeft(wStrg, "_")
                    If CompJoker(filtre, wStrg) Then
                        ' wCHK stays 1 only when every visible matching box is checked.
                        If (.Visible) And (.CheckState <> 1) Then wCHK = 0
                    End If
                End With
            End If
        Next
        ' If all were checked, all get cleared; otherwise all get checked. For example, two of
        ' three checked gives 0 here, which flips to 1, so all three end up checked. With no
        ' matching box the value becomes 0 and nothing changes.
        wCHK = 1 - wCHK

        For wI = wIci To UBound(cont)
            If TypeOf cont(wI) Is CheckBox Then
                With CType(cont(wI), CheckBox)
                    wStrg = UCase(.Name)
                    wStrLeft(wStrg, "_")
                    If CompJoker(filtre, wStrg) Then
                        ' Hidden boxes keep their state and are left out of the test above as
                        ' well.
                        If (.Visible) Then .CheckState = wCHK
                    End If
                End With
            End If
        Next
    End Sub

End Module
