' Finds files whose full path is 260 characters or longer and lets the user delete them or move
' them to another folder. A recursive scan from the chosen start folder adds one grid row per long
' path. For each row it also appends that file's parent folder to the rich text box, so grid row x
' and text line x describe the same file. To act on a selected row, the parent folder is moved to
' TLP\ at its drive root, the file is handled through that short path, and the folder is moved
' back. The display language comes from a one-line file under the user's local AppData, which is
' read before the form is built.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Running total of every file seen by the scan, shown in Label1 with thousands separators.
    ''' </summary>
    Dim totFile As Int32
    ''' <summary>
    ''' Row index shared by Button2 and Button3 to walk grid rows and rich text box lines in step.
    ''' </summary>
    Dim x As Integer = 100
    Dim cartellafl As String
    Dim cartellaflDest As String
    Dim nomefile As String
    Dim fbd As New FolderBrowserDialog
    Dim finf As FileInfo
    Dim SceltaRoot As String
    Dim cc As String
    Dim DirPath = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
    Dim DirPathDat As String = DirPath & "\AppData\Local\TLP\"
    ''' <summary>
    ''' Number of long paths found so far, which is also the index of the next grid row and text
    ''' line.
    ''' </summary>
    Dim nrTLP As Int32
    Dim filelungo As String
    Dim CP As Integer
    Dim CN As Integer
    Dim percDir As String
    Dim ind As Integer
    Dim perc As Int32
    ''' <summary>
    ''' Stop flag: StopToolStripMenuItem clears it, DirSearch and StartToolStripMenuItem read it,
    ''' and Reset sets it back to True.
    ''' </summary>
    Dim continua As Boolean = True

    Public Sub New()

        ' On first run the folder is created with English as the default language, so the read
        ' below finds the file.
        If Not My.Computer.FileSystem.DirectoryExists(DirPathDat) Then
            My.Computer.FileSystem.CreateDirectory(DirPathDat)
            Using writer As TextWriter = File.CreateText(DirPathDat & "lingua.dat")
                writer.WriteLine("en")
            End Using
        End If

        Using reader As TextReader = File.OpenText(DirPathDat & "Lingua.dat")
            cc = reader.ReadLine()

        End Using

        ' The culture is set before InitializeComponent so that localized form resources load in
        ' this language. cc also picks the message text, and a value other than "it" or "en" shows
        ' no message at all.
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(cc)

        InitializeComponent()

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ComboBox1.Items.Clear()

        For Each drive As String In Directory.GetLogicalDrives
            ComboBox1.Items.Add(drive)
        Next

        ' The default start folder is the user profile. The combo box lists the drives but accepts
        ' any typed path.
        ComboBox1.Text = DirPath


        Button2.Enabled = False
        Button3.Enabled = False
        Button6.Enabled = False

    End Sub


    Private Sub StartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        ' Each search starts from an empty list and zero counts.
        ResetToolStripMenuItem.PerformClick()
        ' The scan runs on the UI thread and returns only when the whole tree is done or Stop is
        ' seen.
        DirSearch(ComboBox1.Text)

        Me.Cursor = Cursors.Default
        PictureBox2.Visible = False

        If continua = False Then
            Select Case cc
                Case "it"
                    MsgBox("Ricerca interrotta")
                Case "en"
                    MsgBox("Search stopped")
            End Select
            ' Reset also sets continua back to True.
            ResetToolStripMenuItem.PerformClick()
            Return
        End If

        ' No long paths found means nothing can be deleted or moved, so the form is reset and the
        ' action buttons stay disabled.
        If nrTLP = 0 Then
            Select Case cc
                Case "it"
                    MsgBox("Non ho trovato percorsi file con lunghezza superiore a 260 caratteri")
                Case "en"
                    MsgBox("I did not find file paths longer than 260 characters")
            End Select

            ResetToolStripMenuItem.PerformClick()
            ComboBox1.Text = DirPath
            Return
        End If

        Button2.Enabled = True
        Button3.Enabled = True
        Button6.Enabled = True

        DataGridView1.CurrentCell = Nothing

    End Sub

    Public Sub DirSearch(ByVal sDir As String)


        ' Any exception, such as access denied, silently drops the rest of this folder and its
        ' subfolders. The scan then continues with the caller's next folder.
        Try

            ' The files are counted here and enumerated again below for the length check.
            For Each tf As String In Directory.GetFiles(sDir, "*.*")
                totFile += 1
            Next


            For Each finf In New System.IO.DirectoryInfo(sDir).GetFiles("*.*", SearchOption.TopDirectoryOnly)

                ' continua is checked between files. A Stop click only gets through during
                ' Application.DoEvents.
                If continua = False Then Return

                ' Paths of 260 characters or more are listed. For example, a full name of 265
                ' characters is kept, and one of 259 is skipped.
                If Len(finf.FullName) > 259 Then
                    CP = Len(finf.FullName)
                    CN = Len(finf.Name)

                    ' The label shows the count including this file, before nrTLP is incremented.
                    Label2.Text = nrTLP + 1

                    ' Cells are index, file name, path length and full path, and column 3 is read
                    ' back on the next line.
                    DataGridView1.Rows.Add({nrTLP, finf.Name, Len(finf.FullName), finf.FullName})
                    ' Cutting the name's length from the end leaves the parent folder with its
                    ' trailing backslash. For example, "C:\a\b.txt" (10 chars) minus "b.txt" (5)
                    ' gives "C:\a\".
                    RichTextBox1.AppendText(DataGridView1(3, nrTLP).Value.ToString.Substring(0, CP - CN) & vbLf)
                    nrTLP += 1
                End If

            Next

            For Each d As String In Directory.GetDirectories(sDir)

                Dim dirInf As New System.IO.DirectoryInfo(d)


                ' Junctions and symbolic links are skipped so the same folders are not scanned
                ' twice and link loops cannot recurse without end.
                If (dirInf.Attributes And IO.FileAttributes.ReparsePoint) = IO.FileAttributes.ReparsePoint Then Continue For
                ' Folders with these exact names are skipped at any depth. The comparison is
                ' case-sensitive.
                If dirInf.Name = "P-ARIA" Then Continue For
                If dirInf.Name = "Cache" Then Continue For
                If dirInf.Name = "SystemData" Then Continue For
                If dirInf.Name = "RtBackup" Then Continue For
                If dirInf.Name = "Ngc" Then Continue For

                DirSearch(d)
                ' DoEvents lets the labels repaint and lets a Stop click run its handler, which
                ' the next check then sees.
                Application.DoEvents()
                If continua = False Then Return

            Next
            Label1.Text = String.Format("{0:N0}", totFile)

        Catch ex As Exception

        End Try

    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim nMatchScelte As Integer
        Dim f As String

        x = 0

        For Each fls As DataGridViewRow In DataGridView1.Rows
            ' The new-row placeholder is the last row, so skipping it before x += 1 keeps x
            ' aligned with the earlier rows.
            If fls.IsNewRow Then Continue For


            ' The text line at the same index holds this row's parent folder.
            percDir = RichTextBox1.Lines(x)


            If DataGridView1.Rows(x).Selected = True Then
                nMatchScelte += 1

                ' The whole parent folder goes to TLP\ at the root of its own drive (c:\TLP\ for a
                ' file on C:) so the file can be reached by a short path. Directory.Move throws if
                ' that folder already exists.
                cartellaflDest = Path.Combine(Path.GetPathRoot(percDir), "TLP\")
                Directory.Move(percDir, cartellaflDest)

                Try
                    ' Of the files now in TLP\, the one with the row's file name is the file to act
                    ' on.
                    For Each f In Directory.GetFiles(cartellaflDest)
                        ' File names are compared with case-sensitive string equality.
                        If Path.GetFileName(f) = DataGridView1.Item(1, x).Value.ToString Then
                            filelungo = f
                        End If
                    Next


                    File.Delete(filelungo)
                Finally
                    ' The original folder path is read again from the text line at the same index
                    ' x.
                    cartellafl = RichTextBox1.Lines(x)

                    ' This puts the folder back at its original path, which is free again because
                    ' the folder was moved out of it. It goes back even when the delete fails.
                    Directory.Move(cartellaflDest, cartellafl)
                End Try

            End If

            x += 1

        Next fls
        If nMatchScelte = 0 Then
            Select Case cc
                Case "it"
                    MsgBox("Non hai selezionato alcun file!")
                Case "en"
                    MsgBox("You have not selected any files!")
            End Select
            Exit Sub
        End If

        Select Case cc
            Case "it"
                MsgBox("I file selezionati sono stati eliminati ")
            Case "en"
                MsgBox("The selected files have been deleted")
        End Select
        ' Reset empties the list because the deleted rows no longer match the disk.
        ResetToolStripMenuItem.PerformClick()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim nMatchScelte As Integer
        Dim f As String


        ' The destination is chosen once before the loop, and cancelling does nothing. fbd is
        ' shared with Button5, so it may open at the last chosen folder.
        If fbd.ShowDialog() <> DialogResult.OK Then Exit Sub
        x = 0

        For Each fls As DataGridViewRow In DataGridView1.Rows
            If fls.IsNewRow Then Continue For

            nomefile = DataGridView1.Item(1, x).Value.ToString
            percDir = RichTextBox1.Lines(x)


            If DataGridView1.Rows(x).Selected = True Then
                nMatchScelte += 1

                ' Same temporary move as in Button3: the parent folder becomes TLP\ at its drive
                ' root, and Directory.Move throws if that folder exists.
                cartellaflDest = Path.Combine(Path.GetPathRoot(percDir), "TLP\")
                Directory.Move(percDir, cartellaflDest)

                Try
                    For Each f In Directory.GetFiles(cartellaflDest)
                        If Path.GetFileName(f) = nomefile Then
                            filelungo = f
                        End If
                    Next


                    ' The file keeps its name in the chosen folder. File.Move throws if a file
                    ' with that name is already there, and the Finally block still moves the
                    ' folder back.
                    File.Move(filelungo, fbd.SelectedPath & "\" & nomefile)
                Finally
                    cartellafl = RichTextBox1.Lines(x)

                    Directory.Move(cartellaflDest, cartellafl)
                End Try

            End If

            x += 1

        Next fls
        If nMatchScelte = 0 Then
            Select Case cc
                Case "it"
                    MsgBox("Non hai selezionato alcun file!")
                Case "en"
                    MsgBox("You have not selected any files!")
            End Select
            Exit Sub
        End If

        Select Case cc
            Case "it"
                MsgBox("I file selezionati sono stati spostati in  " & fbd.SelectedPath)
            Case "en"
                MsgBox("Selected files have been moved to  " & fbd.SelectedPath)
        End Select
        ' The moved files are no longer at the listed paths, so the list is cleared.
        ResetToolStripMenuItem.PerformClick()


    End Sub


    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If fbd.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' A trailing backslash is added to the chosen folder before it becomes the scan start.
        ComboBox1.Text = fbd.SelectedPath & "\"
    End Sub

    Private Sub ResetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetToolStripMenuItem.Click

        Label1.Text = ""
        Label2.Text = ""
        totFile = 0
        nrTLP = 0
        RichTextBox1.Clear()
        DataGridView1.Rows.Clear()

        PictureBox2.Visible = True
        continua = True

        Button2.Enabled = False
        Button3.Enabled = False
        Button6.Enabled = False

    End Sub

    Private Sub ChiudiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChiudiToolStripMenuItem.Click
        ' End stops the whole process after the form is disposed.
        Dispose()
        End
    End Sub


    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        Select Case cc
            Case "it"
                Dim ind As Integer
                ' The toggle direction is read from the button text, so any text other than the
                ' exact select label takes the deselect branch.
                If Button6.Text = "Seleziona tutto" Then
                    ' The loop stops one short of Rows.Count, which leaves out the last row, the
                    ' one the other handlers treat as the new row.
                    For ind = 0 To DataGridView1.Rows.Count - 2
                        DataGridView1.Rows(ind).Selected = True
                    Next
                    Button6.Text = "Deseleziona tutto"
                Else
                    DataGridView1.ClearSelection()
                    DataGridView1.CurrentCell = Nothing
                    Button6.Text = "Seleziona tutto"
                End If
            Case "en"
                Dim ind As Integer
                If Button6.Text = "Select all" Then
                    For ind = 0 To DataGridView1.Rows.Count - 2
                        DataGridView1.Rows(ind).Selected = True
                    Next
                    Button6.Text = "Deselect all"
                Else
                    DataGridView1.ClearSelection()
                    DataGridView1.CurrentCell = Nothing
                    Button6.Text = "Select all"
                End If


        End Select

    End Sub

    Private Sub StopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopToolStripMenuItem.Click
        continua = False
    End Sub

    Private Sub InfoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem1.Click
        Info.ShowDialog()
    End Sub

    Private Sub ItalianoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItalianoToolStripMenuItem.Click
        cc = "it"
        ' The language is saved and the application restarts, because the culture is applied only
        ' in New before the form is built.
        Using writer As TextWriter = File.CreateText(DirPathDat & "Lingua.dat")
            writer.WriteLine("it")
        End Using
        Application.Restart()

    End Sub

    Private Sub IngleseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IngleseToolStripMenuItem.Click
        cc = "en"
        ' Same as the Italian item: the saved code is read on restart to set the UI culture.
        Using writer As TextWriter = File.CreateText(DirPathDat & "Lingua.dat")
            writer.WriteLine("en")
        End Using
        Application.Restart()
    End Sub


End Class
