''' <summary>
''' Checks that Form1 takes its language from lingua.dat, writing "en" when the file is missing, and
''' that the Info menu item opens exactly one dialog showing the title.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartsInTheLanguageOfItsFile()

        ' With no language folder yet, the first start writes "en" and comes up in English.
        Dim frm = NewForm()
        Assert.Equal("en", File.ReadAllText(Home & "/AppData/Local/TLP/lingua.dat").Trim())
        Assert.Equal("Select all", frm.Button6.Text)
        Assert.Equal("Start", frm.StartToolStripMenuItem.Text)
        frm.Dispose()

        frm = NewForm("it")
        Assert.Equal("Seleziona tutto", frm.Button6.Text)
        Assert.Equal("Avvia", frm.StartToolStripMenuItem.Text)
        frm.Dispose()

    End Sub

    <Fact>
    Public Sub InfoShowsTheTitle()

        Dim frm = NewForm()
        Dim shown = Answer(frm, Sub() frm.InfoToolStripMenuItem1.PerformClick())
        ' Single requires exactly one dialog, whose control texts include the title that Info sets
        ' on Label1.
        Assert.Contains("ListDirRec", Assert.Single(shown))
        frm.Dispose()

    End Sub

End Class
