''' <summary>
''' Checks that Button2 moves and Button3 deletes the long-path files selected in the grid, and that
''' both show a message and change nothing when no row is selected. Each test builds a Form1 with
''' NewForm and fills the grid through Scan. It then selects rows with Button6 or by setting
''' Selected, and clicks through Answer, which presses OK on each dialog and hands the destination
''' to the folder browser. The file system and the grid's row count are checked afterwards.
''' </summary>
Public Class MoveDeleteTests

    <Fact>
    Public Sub MoveTakesTheSelectedFilesAndPutsTheirFoldersBack()

        Dim frm = NewForm()
        Dim files = Scan(frm)
        ' A file with a longer name beside a selected one stays where it is.
        Dim beside As String = Path.GetDirectoryName(files(1)) & "/" & New String("h"c, 95) & ".txt"
        File.WriteAllText(beside, "6")
        Dim dest As String = Directory.CreateDirectory(Path.GetTempPath() & Path.GetRandomFileName()).FullName
        ' Button6 selects both scanned rows, so the move takes both long files.
        frm.Button6.PerformClick()
        Dim shown = Answer(frm, Sub() frm.Button2.PerformClick(), dest)
        ' Last takes the final dialog text, the confirmation, whatever came before it; note the
        ' two spaces before dest.
        Assert.Equal("Selected files have been moved to  " & dest, shown.Last())
        For Each f In files
            Assert.False(File.Exists(f))
            Assert.True(File.Exists(dest & "/" & Path.GetFileName(f)))
            ' Each long file's folder still exists after its file has left it.
            Assert.True(Directory.Exists(Path.GetDirectoryName(f)))
        Next
        ' MakeTree puts short.txt in only one of the two folders, and the row order is not
        ' assumed, so a count of 1 shows it survived.
        Assert.Equal(1, files.Count(Function(f) File.Exists(Path.GetDirectoryName(f) & "/short.txt")))
        Assert.True(File.Exists(beside))
        ' Both moved rows are gone, leaving only the new row.
        Assert.Equal(1, frm.DataGridView1.Rows.Count)

        ' A move that fails, here because dest already holds the file's name, puts the folder back.
        files = Scan(frm)
        frm.DataGridView1.Rows(0).Selected = True
        ' files(0) has the same name as a file already moved into dest; the exception passes out
        ' of Answer after its Finally stops the timer.
        Assert.ThrowsAny(Of IOException)(Sub() Answer(frm, Sub() frm.Button2.PerformClick(), dest))
        Assert.True(File.Exists(files(0)))
        frm.Dispose()

    End Sub

    <Fact>
    Public Sub DeleteRemovesOnlyTheSelectedFile()

        Dim frm = NewForm()
        Dim files = Scan(frm)
        ' A file with a longer name beside the selected one stays.
        Dim beside As String = Path.GetDirectoryName(files(1)) & "/" & New String("h"c, 95) & ".txt"
        File.WriteAllText(beside, "6")
        ' Only the second row is selected, so files(0) must stay.
        frm.DataGridView1.Rows(1).Selected = True
        ' A one-element array means exactly one OK dialog came up during the delete.
        Assert.Equal({"The selected files have been deleted"}, Answer(frm, Sub() frm.Button3.PerformClick()))
        Assert.True(File.Exists(files(0)))
        Assert.False(File.Exists(files(1)))
        Assert.True(File.Exists(beside))
        ' Deleting the file leaves its folder in place.
        Assert.True(Directory.Exists(Path.GetDirectoryName(files(1))))
        frm.Dispose()

    End Sub

    <Fact>
    Public Sub NothingSelectedShowsTheMessageAndChangesNothing()

        ' The Italian language file makes the message come in Italian.
        Dim frm = NewForm("it")
        Dim files = Scan(frm)
        Dim dest As String = Directory.CreateDirectory(Path.GetTempPath() & Path.GetRandomFileName()).FullName
        Assert.Equal("Non hai selezionato alcun file!", Answer(frm, Sub() frm.Button2.PerformClick(), dest).Last())
        Assert.Equal({"Non hai selezionato alcun file!"}, Answer(frm, Sub() frm.Button3.PerformClick()))
        Assert.True(File.Exists(files(0)) And File.Exists(files(1)))
        ' dest stays empty, so nothing was moved.
        Assert.Empty(Directory.GetFiles(dest))
        ' Both scanned rows remain, plus the new row.
        Assert.Equal(3, frm.DataGridView1.Rows.Count)
        frm.Dispose()

    End Sub

End Class
