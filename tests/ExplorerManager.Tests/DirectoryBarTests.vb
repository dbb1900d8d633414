''' <summary>
''' Checks one folder row of the main window: renaming it, launching Explorer on it, the folder
''' dialog, the inline edit box and drag and drop. Each test takes its row from OpenRow, which
''' writes a one-group, one-row INI through Open, and disposes the row's form through FindForm. The
''' captions that Answering returns show which dialogs opened and in what order, so a refused input
''' shows up as an extra dialog.
''' </summary>
Public Class DirectoryBarTests

    ''' <summary>Opens the main window on one group with one row, and returns the row.</summary>
    Private Function OpenRow(Optional strPath As String = "パス") As Control
        ' The inner Items call gives the window's groups and the outer one gives that group's
        ' rows; the default path is the text an added row shows as its path, which the click test
        ' counts as no path.
        Return Items(Items(Open("[GROUP]", "0=G,5,0,Gray,1", "[0]", "0=Docs," & strPath))(0))(0)
    End Function

    <Fact>
    Public Sub RenameKeepsNameWhenCancelledOrBlankAndSavesIt()
        Dim objRow As Control = OpenRow()
        Using objForm As Form = objRow.FindForm()
            ' A plain OK renames the row at once; each refusal below opens a second dialog with
            ' the same caption, and the name stays as asserted afterwards.
            Assert.Equal({"フォルダー名称"}, Answering(Sub() Click(objRow, "cmdSetName"), Press("OK", "書類")))
            Assert.Equal({"フォルダー名称", "フォルダー名称"}, Answering(Sub() Click(objRow, "cmdSetName"), Press("Cancel"), Press("OK")))
            Assert.Equal({"フォルダー名称", "フォルダー名称"}, Answering(Sub() Click(objRow, "cmdSetName"), Press("OK", " "), Press("OK")))
            ' A comma is refused in a name, though a path may hold one, as the save test's
            ' "/tmp/a,b" shows.
            Assert.Equal({"フォルダー名称", "フォルダー名称"}, Answering(Sub() Click(objRow, "cmdSetName"), Press("OK", "a,b"), Press("OK")))
            Assert.Equal("書類", TextOf(objRow, "lblDirectoryName"))
            Answering(Sub() Click(objForm, "cmdSave"), Press("OK"))
        End Using
        ' Reopening from the file that Save wrote proves the new name reached the INI, not only
        ' the label.
        Using objLoaded = Open(IO.File.ReadAllLines(IniFile))
            Assert.Equal("書類", TextOf(Items(Items(objLoaded)(0))(0), "lblDirectoryName"))
        End Using
    End Sub

    <Fact>
    Public Sub ClickRunsExplorerWithRowPath()
        ' A fake Explorer script, put first on PATH, appends its first argument to the record
        ' file, so the launch can be checked; this needs a Unix shell and chmod.
        Dim strBin As String = IO.Path.Combine(IO.Path.GetTempPath(), "em-explorer")
        Dim strRecord As String = IO.Path.Combine(strBin, "opened")
        IO.Directory.CreateDirectory(strBin)
        ' The record is deleted first so that one left by an earlier run cannot pass the test.
        IO.File.Delete(strRecord)
        IO.File.WriteAllText(IO.Path.Combine(strBin, "Explorer"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & strRecord & """" & vbLf)
        Process.Start("chmod", "+x " & IO.Path.Combine(strBin, "Explorer")).WaitForExit()
        Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", strBin & IO.Path.PathSeparator & strPath)
        Try
            ' A row without a path opens nothing.
            For Each strRowPath As String In {"パス", "/tmp/My Docs"}
                Dim objRow As Control = OpenRow(strRowPath)
                Raise(objRow, "Click")
                objRow.FindForm().Dispose()
            Next
            ' The launch does not wait for the script, so this polls for up to five seconds (50 ×
            ' 100 ms), then waits 200 ms more so that a late record from the first row would also
            ' be caught.
            For intWait As Integer = 1 To 50
                If IO.File.Exists(strRecord) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Threading.Thread.Sleep(200)
            ' The space in the path checks that it arrives as one argument; Trim drops the newline
            ' that echo adds.
            Assert.Equal("/tmp/My Docs", IO.File.ReadAllText(strRecord).Trim())
        Finally
            Environment.SetEnvironmentVariable("PATH", strPath)
        End Try
    End Sub

    <Fact>
    Public Sub FolderDialogStartsAtRowPathAndSetsChosenPath()
        ' GetTempPath ends with a separator on Unix; trimming it gives the exact text that the
        ' dialog's start is compared with.
        Dim objRow As Control = OpenRow(IO.Path.GetTempPath().TrimEnd("/"c))
        Using objForm As Form = objRow.FindForm()
            Dim objDialog As FolderBrowserDialog = CType(objRow.GetType().GetProperty("FolderBrowserDialog1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(objRow), FolderBrowserDialog)
            Dim strStart As String = Nothing
            ' Reading SelectedPath before setting it records the folder that the row opened the
            ' dialog at.
            Answering(Sub() Click(objRow, "cmdSetPath"), Sub(d)
                                                             strStart = objDialog.SelectedPath
                                                             objDialog.SelectedPath = "/usr"
                                                             Press("OK")(d)
                                                         End Sub)
            Assert.Equal(IO.Path.GetTempPath().TrimEnd("/"c), strStart)
            Assert.Equal("/usr", TextOf(objRow, "lblPath"))
        End Using
    End Sub

    <Fact>
    Public Sub EditBoxCommitsOnEnterOrSecondClick()
        Dim objRow As Control = OpenRow()
        Using objForm As Form = objRow.FindForm()
            Dim objBox As TextBox = Find(Of TextBox)(objRow, "txtEdit")
            Click(objRow, "cmdEdit")
            Assert.True(objBox.Visible)
            Assert.Equal("パス", objBox.Text)
            objBox.Text = "/tmp/a"
            ' Escape neither commits nor hides the box; only Enter or a second click on the edit
            ' icon does.
            Raise(objBox, "KeyDown", New KeyEventArgs(Keys.Escape))
            Assert.True(objBox.Visible)
            Raise(objBox, "KeyDown", New KeyEventArgs(Keys.Enter))
            Assert.False(objBox.Visible)
            Assert.Equal("/tmp/a", TextOf(objRow, "lblPath"))
            Click(objRow, "cmdEdit")
            objBox.Text = "/tmp/b"
            Click(objRow, "cmdEdit")
            Assert.False(objBox.Visible)
            Assert.Equal("/tmp/b", TextOf(objRow, "lblPath"))
        End Using
    End Sub

    <Fact>
    Public Sub DropTakesFirstFolderAndRefusesOtherData()
        Dim objRow As Control = OpenRow()
        Using objForm As Form = objRow.FindForm()
            ' Each drag starts with the other effect, so the asserted effect can only come from
            ' DragEnter; of the two dropped folders, only the first is taken.
            Dim objText As New DragEventArgs(New DataObject(DataFormats.Text, "/tmp"), 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy)
            Raise(objRow, "DragEnter", objText)
            Assert.Equal(DragDropEffects.None, objText.Effect)
            Dim objFiles As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {"/tmp/x", "/tmp/y"}), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
            Raise(Find(Of Control)(objRow, "lblPath"), "DragEnter", objFiles)
            Assert.Equal(DragDropEffects.Copy, objFiles.Effect)
            Raise(Find(Of Control)(objRow, "lblPath"), "DragDrop", objFiles)
            Assert.Equal("/tmp/x", TextOf(objRow, "lblPath"))
        End Using
    End Sub

End Class
