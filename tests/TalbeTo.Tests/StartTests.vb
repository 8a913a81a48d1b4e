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
End Class
