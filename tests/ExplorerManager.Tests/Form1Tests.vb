''' <summary>
''' Checks the main window: adding and deleting groups, loading the INI into groups and rows, saving
''' it back, the question on close, and resizing. The INI holds a [GROUP] section of
''' index=name,most,fewest,theme,open lines and, for each group index, a section of index=name,path
''' rows. Each test writes its INI through Open, which replaces the file, and a save is checked by
''' opening the file it wrote.
''' </summary>
Public Class Form1Tests

    <Fact>
    Public Sub AddIconAddsGroupAndCounterShowsOne()
        Using objForm = Open()
            Click(objForm, "cmdAdd")
            Assert.Equal(1, Items(objForm).Length)
            Assert.Equal("1", TextOf(objForm, "lblControlCounter"))
        End Using
    End Sub

    <Fact>
    Public Sub LoadShowsGroupsWithNamesRowsThemeAndCounter()
        ' Group 1's Blue theme shows on its row's icon; the window's counter counts groups, while
        ' each group's counter counts its rows.
        Using objForm = Open("[GROUP]", "0=仕事,5,0,Red,1", "1=Home,5,0,Blue,0", "[0]", "0=書類,/tmp/a", "1=Mail,/tmp/b", "[1]", "0=Music,/tmp/c")
            Dim aryGroups() As Control = Items(objForm)
            Assert.Equal("2", TextOf(objForm, "lblControlCounter"))
            Assert.Equal({"仕事", "Home"}, aryGroups.Select(Function(g) TextOf(g, "lblGroupName")))
            Assert.Equal({"書類", "Mail"}, Items(aryGroups(0)).Select(Function(r) TextOf(r, "lblDirectoryName")))
            Assert.Equal({"/tmp/a", "/tmp/b"}, Items(aryGroups(0)).Select(Function(r) TextOf(r, "lblPath")))
            Assert.Equal("2", TextOf(aryGroups(0), "lblControlCounter"))
            Assert.Equal(Color.Red.ToArgb(), IconColor(aryGroups(0), "cmdAdd"))
            Assert.Equal(Color.Blue.ToArgb(), IconColor(Items(aryGroups(1))(0), "cmdSetName"))
            ' Open flag 1 shows the rows; 0 shows the header only.
            Assert.Equal(28 + 2 * 22, aryGroups(0).Height)
            Assert.Equal(28, aryGroups(1).Height)
        End Using
    End Sub

    <Fact>
    Public Sub LoadSkipsBadRowsDefaultsOpenAndStopsAtBadGroupLine()
        ' The two-field line for B ends the group list, so the well-formed C after it is not
        ' loaded either.
        Using objForm = Open("[GROUP]", "0=A,5,0,Gray", "1=B,5", "2=C,5,0,Gray,1", "[0]", "0=x", "1=y,/tmp/y")
            Dim aryGroups() As Control = Items(objForm)
            Assert.Equal({"A"}, aryGroups.Select(Function(g) TextOf(g, "lblGroupName")))
            ' The skipped row keeps its place as an empty row.
            Assert.Equal({"", "y"}, Items(aryGroups(0)).Select(Function(r) TextOf(r, "lblDirectoryName")))
            ' Without the fifth field the group opens.
            Assert.Equal(28 + 2 * 22, aryGroups(0).Height)
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesIniThatLoadsBack()
        ' The row's path holds a comma, and the assert on lblPath shows that everything after the
        ' name comes back as the path.
        Using objForm = Open("[GROUP]", "0=仕事,5,0,Red,1", "[0]", "0=書類,/tmp/a,b")
            Click(objForm, "cmdAdd")
            Click(Items(objForm)(1), "cmdAdd")
            ' Save confirms with one message captioned ExplorerManager.
            Assert.Equal({"ExplorerManager"}, Answering(Sub() Click(objForm, "cmdSave"), Press("OK")))
        End Using
        Using objForm = Open(IO.File.ReadAllLines(IniFile))
            Dim aryGroups() As Control = Items(objForm)
            Assert.Equal({"仕事", "グループ名称"}, aryGroups.Select(Function(g) TextOf(g, "lblGroupName")))
            Assert.Equal({"書類"}, Items(aryGroups(0)).Select(Function(r) TextOf(r, "lblDirectoryName")))
            Assert.Equal({"/tmp/a,b"}, Items(aryGroups(0)).Select(Function(r) TextOf(r, "lblPath")))
            Assert.Equal(Color.Red.ToArgb(), IconColor(aryGroups(0), "cmdAdd"))
            ' The group added by the icon got a default name and one row with the default path.
            Assert.Equal({"パス"}, Items(aryGroups(1)).Select(Function(r) TextOf(r, "lblPath")))
            ' The added group was never expanded, so it loads collapsed.
            Assert.Equal(28, aryGroups(1).Height)
            ' Saving with no groups deletes the INI; a later save writes it anew.
            For Each objGroup As Control In aryGroups
                Click(objGroup, "cmdSelected")
            Next
            Click(objForm, "cmdDelete")
            ' With no groups, Save shows no dialog and removes the file.
            Assert.Empty(Answering(Sub() Click(objForm, "cmdSave")))
            Assert.False(IO.File.Exists(IniFile))
            Click(objForm, "cmdAdd")
            Assert.Equal({"ExplorerManager"}, Answering(Sub() Click(objForm, "cmdSave"), Press("OK")))
        End Using
        Using objForm = Open(IO.File.ReadAllLines(IniFile))
            Assert.Equal({"グループ名称"}, Items(objForm).Select(Function(g) TextOf(g, "lblGroupName")))
        End Using
    End Sub

    <Fact>
    Public Sub CloseWithChangesAsksAndYesSaves()
        Using objForm = Open()
            Click(objForm, "cmdAdd")
            ' With unsaved edits, Close asks a question, answered Yes, and then shows Save's
            ' confirmation; both are captioned ExplorerManager.
            Assert.Equal({"ExplorerManager", "ExplorerManager"}, Answering(Sub() objForm.Close(), Press("Yes"), Press("OK")))
        End Using
        ' A new group is saved with the limits 5 and 0, the Gray theme and a closed flag.
        Assert.Contains("0=グループ名称,5,0,Gray,0", IO.File.ReadAllLines(IniFile))
        ' Saved, so closing again asks nothing.
        Using objForm = Open("[GROUP]", "0=A,5,0,Gray,1", "[0]", "0=x,/tmp/x")
            Assert.Empty(Answering(Sub() objForm.Close()))
        End Using
        ' A group rename alone, then a row delete alone, is an edit too.
        Using objForm = Open(IO.File.ReadAllLines(IniFile))
            Answering(Sub() Click(Items(objForm)(0), "cmdSetGroupName"), Press("OK", "B"))
            Assert.Equal({"ExplorerManager", "ExplorerManager"}, Answering(Sub() objForm.Close(), Press("Yes"), Press("OK")))
        End Using
        ' The rename keeps the loaded open flag 1; only the name changes.
        Assert.Contains("0=B,5,0,Gray,1", IO.File.ReadAllLines(IniFile))
        Using objForm = Open(IO.File.ReadAllLines(IniFile))
            Dim objGroup As Control = Items(objForm)(0)
            Click(Items(objGroup)(0), "cmdSelected")
            Click(objGroup, "cmdDelete")
            Assert.Equal({"ExplorerManager", "ExplorerManager"}, Answering(Sub() objForm.Close(), Press("Yes"), Press("OK")))
        End Using
        ' The deleted row no longer appears in the saved file.
        Assert.DoesNotContain("0=x,/tmp/x", IO.File.ReadAllLines(IniFile))
    End Sub

    <Fact>
    Public Sub DeleteIconRemovesOnlyFlaggedGroups()
        Using objForm = Open("[GROUP]", "0=A,5,0,Gray,1", "1=B,5,0,Gray,1", "2=C,5,0,Gray,1")
            ' Groups 0 and 2 are flagged, so delete leaves only the unflagged B.
            Click(Items(objForm)(0), "cmdSelected")
            Click(Items(objForm)(2), "cmdSelected")
            Click(objForm, "cmdDelete")
            Assert.Equal({"B"}, Items(objForm).Select(Function(g) TextOf(g, "lblGroupName")))
            Assert.Equal("1", TextOf(objForm, "lblControlCounter"))
        End Using
    End Sub

    <Fact>
    Public Sub ResizeFitsGroupsAndRowsToWidth()
        Using objForm = Open("[GROUP]", "0=A,5,0,Gray,1", "[0]", "0=x,/tmp/x")
            objForm.Width = 900
            Dim objGroup As Control = Items(objForm)(0)
            ' At a window width of 900 the group is 40 narrower, at 860, and its row is 24
            ' narrower than the group, at 836.
            Assert.Equal(860, objGroup.Width)
            Assert.Equal(836, Items(objGroup)(0).Width)
        End Using
    End Sub

End Class
