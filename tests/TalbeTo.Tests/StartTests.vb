Public Class StartTests
    ' The start reads the message files and puts their texts on the menus of the main window.
    <Fact>
    Public Sub Start_ShowsTheMainWindowWithTheMenusOfTheMessageFile()
        Dim w = MainWindow()
        Assert.True(w.Visible)
        Assert.Contains("Catalogues", w.Text)
        Assert.Equal(Global.TalbeTo.COMMUN.msgout(-549), w.mnuFicMat.Text)
        Assert.Equal("Matériaux", w.mnuFicMat.Text)
        Assert.Equal("Aide", w.mnuHLP.Text)
        Assert.Equal("Quitter", w.mnuQuitter.Text)
    End Sub

    ' The help menu's entries take their captions from the common messages: none is blank.
    <Fact>
    Public Sub Start_HelpMenu_CaptionsTheContentsAndUpdateEntries()
        Dim w = MainWindow()
        For Each command As String In {"AIDE_SOMMAIRE", "LIVEUPDATE.CHECKNOW", "LIVEUPDATE.SWITCH.CHECK", "LIVEUPDATE.SWITCH.DISPLAY"}
            Dim item As ToolStripItem = w.mnuHLP.DropDownItems.Cast(Of ToolStripItem).Single(Function(it) CStr(it.Tag) = command)
            Assert.False(String.IsNullOrWhiteSpace(item.Text), command & " has no caption")
        Next
    End Sub
End Class
