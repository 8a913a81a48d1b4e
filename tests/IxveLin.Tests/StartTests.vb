
''' <summary>
''' The start behind the licence check: the main window exists and the start loaded the bolt file
''' and the profile table the joints are designed with.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartLoadsBoltsAndProfiles()
        Dim f As Global.IxveLin.MainForm = MainWindow()
        Assert.NotNull(f.graph)
        ' the bolt files, read by init_données_prog (ORDINAIR.BLB, then those the joint defaults name)
        Assert.True(File.Exists(dprg & METAL.ficbou & ".BLB"), "no bolt file loaded")
        Assert.True(METAL.nbou > 0, "no bolt diameter read")
        ' the profile table, read by init: the IPE range and its IPE 300, the default of the joints
        Assert.True(METAL.ngam > 0, "no profile range read")
        Dim p As New METAL.Tprof
        Dim c As New METAL.Tcar
        Dim nu As Short
        METAL.profcar("IPE", 300, nu, c, p, 0)
        Assert.Equal(300.0!, p.h, 1)
    End Sub
End Class
