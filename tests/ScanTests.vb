''' <summary>
''' Exercises the scan that the Start menu item runs, with the root typed into ComboBox1 or chosen
''' through Button5. Results appear as rows in DataGridView1, counts in Label1 and Label2, and
''' folders in RichTextBox1. Answer wraps each click, so the list it returns holds every dialog the
''' scan showed, and an empty list means none. Further tests cover the message when nothing
''' qualifies, Stop in mid-scan, Reset and the toggling of Button6.
''' </summary>
Public Class ScanTests

    <Fact>
    Public Sub StartListsTheLongPaths()

        Dim frm = NewForm()
        Dim tree = MakeTree()
        ' Temp path, random name, separator and 250 characters exceed 259, so the tree's own
        ' folder gets a third long path.
        File.WriteAllText(tree & "/" & New String("r"c, 250), "6")
        frm.ComboBox1.Text = tree
        ' A scan that finds long paths opens no dialog.
        Assert.Empty(Answer(frm, Sub() frm.StartToolStripMenuItem.PerformClick()))

        ' Six files, three rows (the first for the file in the tree's own folder) and the new row;
        ' each RichTextBox1 line is the folder of its row.
        Assert.Equal("6", frm.Label1.Text)
        Assert.Equal("3", frm.Label2.Text)
        Assert.Equal(4, frm.DataGridView1.Rows.Count)
        For x = 0 To 2
            Dim fullName As String = frm.DataGridView1(3, x).Value
            ' Column 0 holds the row index, column 1 the file name, column 2 the path length and
            ' column 3 the full path.
            Assert.Equal(x, frm.DataGridView1(0, x).Value)
            Assert.Equal(Path.GetFileName(fullName), frm.DataGridView1(1, x).Value)
            Assert.Equal(fullName.Length, frm.DataGridView1(2, x).Value)
            Assert.True(File.Exists(fullName) And fullName.Length > 259)
            ' Each line keeps the root's forward slashes and ends with one.
            Assert.Equal(Path.GetDirectoryName(fullName) & "/", frm.RichTextBox1.Lines(x))
        Next
        ' A finished scan with results enables move, delete and select-all.
        Assert.True(frm.Button2.Enabled And frm.Button3.Enabled And frm.Button6.Enabled)
        frm.Dispose()

    End Sub

    <Fact>
    Public Sub ChosenFolderScansLikeATypedOne()

        Dim frm = NewForm()
        ' "/" is offered in the combo's list from the start.
        Assert.Contains("/", frm.ComboBox1.Items.Cast(Of String))
        Dim tree = MakeTree()
        ' Answer sets the browser's SelectedPath to tree, so choosing returns it.
        Answer(frm, Sub() frm.Button5.PerformClick(), tree)
        ' The chosen folder comes back with a trailing backslash.
        Assert.Equal(tree & "\", frm.ComboBox1.Text)
        Answer(frm, Sub() frm.StartToolStripMenuItem.PerformClick())
        ' Both long paths that MakeTree builds are found.
        Assert.Equal("2", frm.Label2.Text)
        frm.Dispose()

    End Sub

    <Theory>
    <InlineData("en", "I did not find file paths longer than 260 characters")>
    <InlineData("it", "Non ho trovato percorsi file con lunghezza superiore a 260 caratteri")>
    Public Sub NoLongPathShowsTheMessageAndResets(lang As String, message As String)

        Dim frm = NewForm(lang)
        ' The language folder is the only subfolder of AppData.
        frm.ComboBox1.Text = Home & "/AppData"
        ' The not-found text is the only dialog.
        Assert.Equal({message}, Answer(frm, Sub() frm.StartToolStripMenuItem.PerformClick()))
        Assert.Equal("", frm.Label1.Text)
        Assert.Equal(1, frm.DataGridView1.Rows.Count)
        ' The combo falls back to the user's home folder.
        Assert.Equal(Home, frm.ComboBox1.Text)
        frm.Dispose()

    End Sub

    <Fact>
    Public Sub StopEndsTheScanAndTheNextStartScansInFull()

        Dim frm = NewForm()
        frm.ComboBox1.Text = MakeTree()
        ' Stop is clicked when the first long path is listed.
        Dim stopAtFirst As EventHandler = Sub() frm.StopToolStripMenuItem.PerformClick()
        ' Label2 changes as soon as a long path is counted, so Stop is clicked mid-scan.
        AddHandler frm.Label2.TextChanged, stopAtFirst
        Assert.Equal({"Search stopped"}, Answer(frm, Sub() frm.StartToolStripMenuItem.PerformClick()))
        ' The handler is removed so the next Start runs to the end.
        RemoveHandler frm.Label2.TextChanged, stopAtFirst
        ' Stopping clears the rows found so far.
        Assert.Equal(1, frm.DataGridView1.Rows.Count)
        Assert.Empty(Answer(frm, Sub() frm.StartToolStripMenuItem.PerformClick()))
        Assert.Equal("2", frm.Label2.Text)
        frm.Dispose()

    End Sub

    <Fact>
    Public Sub ResetEmptiesTheScreen()

        Dim frm = NewForm()
        Scan(frm)
        frm.ResetToolStripMenuItem.PerformClick()
        Assert.Equal("", frm.Label1.Text & frm.Label2.Text & frm.RichTextBox1.Text)
        Assert.Equal(1, frm.DataGridView1.Rows.Count)
        ' Reset shows PictureBox2 again and disables the three buttons.
        Assert.True(frm.PictureBox2.Visible)
        Assert.False(frm.Button2.Enabled Or frm.Button3.Enabled Or frm.Button6.Enabled)
        frm.Dispose()

    End Sub

    <Theory>
    <InlineData("en", "Select all", "Deselect all")>
    <InlineData("it", "Seleziona tutto", "Deseleziona tutto")>
    Public Sub SelectAllTogglesTheRows(lang As String, selectAll As String, deselectAll As String)

        Dim frm = NewForm(lang)
        Scan(frm)
        ' The first click selects both rows and relabels the button in the file's language; the
        ' second click undoes both.
        frm.Button6.PerformClick()
        Assert.Equal(2, frm.DataGridView1.SelectedRows.Count)
        Assert.Equal(deselectAll, frm.Button6.Text)
        frm.Button6.PerformClick()
        Assert.Equal(0, frm.DataGridView1.SelectedRows.Count)
        Assert.Equal(selectAll, frm.Button6.Text)
        frm.Dispose()

    End Sub

End Class
