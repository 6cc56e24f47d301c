Public Class MoveDeleteTests

    <Fact>
    Public Sub MoveTakesTheSelectedFilesAndPutsTheirFoldersBack()

        Dim frm = NewForm()
        Dim files = Scan(frm)
        Dim dest As String = Directory.CreateDirectory(Path.GetTempPath() & Path.GetRandomFileName()).FullName
        frm.Button6.PerformClick()
        Dim shown = Answer(frm, Sub() frm.Button2.PerformClick(), dest)
        Assert.Equal("Selected files have been moved to  " & dest, shown.Last())
        For Each f In files
            Assert.False(File.Exists(f))
            Assert.True(File.Exists(dest & "/" & Path.GetFileName(f)))
            Assert.True(Directory.Exists(Path.GetDirectoryName(f)))
        Next
        Assert.Equal(1, files.Count(Function(f) File.Exists(Path.GetDirectoryName(f) & "/short.txt")))
        Assert.Equal(1, frm.DataGridView1.Rows.Count)
        frm.Dispose()

    End Sub

    <Fact>
    Public Sub DeleteRemovesOnlyTheSelectedFile()

        Dim frm = NewForm()
        Dim files = Scan(frm)
        frm.DataGridView1.Rows(1).Selected = True
        Assert.Equal({"The selected files have been deleted"}, Answer(frm, Sub() frm.Button3.PerformClick()))
        Assert.True(File.Exists(files(0)))
        Assert.False(File.Exists(files(1)))
        Assert.True(Directory.Exists(Path.GetDirectoryName(files(1))))
        frm.Dispose()

    End Sub

    <Fact>
    Public Sub NothingSelectedShowsTheMessageAndChangesNothing()

        Dim frm = NewForm("it")
        Dim files = Scan(frm)
        Dim dest As String = Directory.CreateDirectory(Path.GetTempPath() & Path.GetRandomFileName()).FullName
        Assert.Equal("Non hai selezionato alcun file!", Answer(frm, Sub() frm.Button2.PerformClick(), dest).Last())
        Assert.Equal({"Non hai selezionato alcun file!"}, Answer(frm, Sub() frm.Button3.PerformClick()))
        Assert.True(File.Exists(files(0)) And File.Exists(files(1)))
        Assert.Empty(Directory.GetFiles(dest))
        Assert.Equal(3, frm.DataGridView1.Rows.Count)
        frm.Dispose()

    End Sub

End Class
