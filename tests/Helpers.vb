' Each test makes its own Form1, language file and tree, and Form1 moves folders through the one
' TLP\ folder at the root, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers

    ' The home folder of the tests, which test.runsettings sets apart.
    Friend ReadOnly Home As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)

    ' Makes Form1 as the program does, with no language folder yet, or with lang in its language file.
    Function NewForm(Optional lang As String = Nothing) As ListDirRec.Form1
        Dim dat As String = Home & "/AppData/Local/TLP"
        If Directory.Exists(dat) Then Directory.Delete(dat, True)
        If lang IsNot Nothing Then
            Directory.CreateDirectory(dat)
            File.WriteAllText(dat & "/lingua.dat", lang)
        End If
        Dim frm As New ListDirRec.Form1
        frm.Show()
        Return frm
    End Function

    ' A new tree whose subfolders hold two paths longer than 259 characters, in two folders, and
    ' three short files, one of them beside the first long file.
    Function MakeTree() As String
        Dim tree As String = Path.GetTempPath() & Path.GetRandomFileName()
        Dim dirA As String = tree & "/a/" & New String("d"c, 180)
        Dim dirB As String = tree & "/b/" & New String("e"c, 180)
        Directory.CreateDirectory(dirA)
        Directory.CreateDirectory(dirB)
        File.WriteAllText(dirA & "/" & New String("f"c, 90) & ".txt", "1")
        File.WriteAllText(dirA & "/short.txt", "2")
        File.WriteAllText(dirB & "/" & New String("g"c, 90) & ".txt", "3")
        File.WriteAllText(tree & "/b/one.txt", "4")
        File.WriteAllText(tree & "/b/two.txt", "5")
        Return tree
    End Function

    ' Scans a new tree and returns the full paths of its two rows.
    Function Scan(frm As ListDirRec.Form1) As String()
        frm.ComboBox1.Text = MakeTree()
        Answer(frm, Sub() frm.StartToolStripMenuItem.PerformClick())
        Return {frm.DataGridView1(3, 0).Value, frm.DataGridView1(3, 1).Value}
    End Function

    ' Runs action and answers each dialog that it opens with OK: a message box gives its text, any
    ' other dialog the texts of its controls. folder, where given, is what the folder browser returns.
    Function Answer(frm As ListDirRec.Form1, action As Action, Optional folder As String = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        If folder IsNot Nothing Then
            CType(GetType(ListDirRec.Form1).GetField("fbd", flags).GetValue(frm), FolderBrowserDialog).SelectedPath = folder
        End If
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick,
            Sub()
                For Each dlg As Form In Application.OpenForms.Cast(Of Form).ToList
                    If dlg Is frm Then Continue For
                    ' A dialog is answered once its OK button is there.
                    Dim ok = dlg.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "OK")
                    If ok Is Nothing Then Continue For
                    Dim msg = dlg.GetType.GetField("msgbox_text", flags)
                    shown.Add(If(msg IsNot Nothing, msg.GetValue(dlg), String.Join(" ", dlg.Controls.Cast(Of Control).Select(Function(c) c.Text))))
                    ok.PerformClick()
                Next
            End Sub
        tmr.Start()
        Try
            action()
        Finally
            tmr.Stop()
        End Try
        Return shown
    End Function

End Module
