''' <summary>
''' Checks one group panel: adding a row, renaming, the settings dialog, collapsing, and the flag
''' and delete icons. A group line reads name, most rows shown, fewest rows shown, theme and open
''' flag. An open group is 28 pixels of header plus 22 per shown row, with the row count clamped
''' between the two limits, so "5,0" with four rows gives 28 + 4 × 22 = 116; a closed group is 28.
''' </summary>
Public Class DirectoryGroupTests

    Private Const mcst_strGroup As String = "0=G,5,0,Gray,1"

    <Fact>
    Public Sub AddIconAddsRowInGroupTheme()
        Using objForm = Open("[GROUP]", "0=G,5,0,Green,1")
            Dim objGroup As Control = Items(objForm)(0)
            Click(objGroup, "cmdAdd")
            Assert.Equal("1", TextOf(objGroup, "lblControlCounter"))
            Dim objRow As Control = Items(objGroup)(0)
            Assert.Equal("フォルダー名称", TextOf(objRow, "lblDirectoryName"))
            Assert.Equal(Color.Green.ToArgb(), IconColor(objRow, "cmdSetName"))
            ' One row lies within the limits 5 and 0, so the group is one row's height below the
            ' header.
            Assert.Equal(28 + 22, objGroup.Height)
        End Using
    End Sub

    <Fact>
    Public Sub RenameGroupShowsInSettingsAndBlankIsRefused()
        Using objForm = Open("[GROUP]", mcst_strGroup)
            Dim objGroup As Control = Items(objForm)(0)
            ' The spaces around " Work " are trimmed from the shown name.
            Assert.Equal({"グループ名称"}, Answering(Sub() Click(objGroup, "cmdSetGroupName"), Press("OK", " Work ")))
            Assert.Equal("Work", TextOf(objGroup, "lblGroupName"))
            Dim strShown As String = Nothing
            Answering(Sub() Click(objGroup, "cmdSetting"), Sub(d)
                                                               strShown = TextOf(d, "lblGroupName")
                                                               Press("キャンセル")(d)
                                                           End Sub)
            Assert.Equal("Work", strShown)
            ' A blank name, or one holding a comma, is refused with a second dialog captioned as
            ' in the row rename, and the name stays Work.
            Assert.Equal({"グループ名称", "フォルダー名称"}, Answering(Sub() Click(objGroup, "cmdSetGroupName"), Press("OK", "  "), Press("OK")))
            Assert.Equal({"グループ名称", "フォルダー名称"}, Answering(Sub() Click(objGroup, "cmdSetGroupName"), Press("OK", "A,B"), Press("OK")))
            Assert.Equal("Work", TextOf(objGroup, "lblGroupName"))
        End Using
    End Sub

    <Fact>
    Public Sub SettingsApplyLineCountsAndThemeRefuseBadCountsAndCancelKeeps()
        Using objForm = Open("[GROUP]", mcst_strGroup, "[0]", "0=a,/a", "1=b,/b", "2=c,/c", "3=d,/d")
            Dim objGroup As Control = Items(objForm)(0)
            Dim objRed As Action(Of Form) = Sub(d) Find(Of RadioButton)(d, "optRed").Checked = True
            ' A minimum not below the maximum, then a blank maximum, are refused; Cancel then keeps all.
            Assert.Equal({"グループ設定", "入力値エラー", "入力値エラー"},
                         Answering(Sub() Click(objGroup, "cmdSetting"),
                                   Sub(d)
                                       objRed(d)
                                       ' The boxes fill in tab order, fewest rows first. Each
                                       ' press of the settings button here opens an error box,
                                       ' which a later Press("OK") answers while this answer
                                       ' waits.
                                       Press("設定", "3", "3")(d)
                                       Press("設定", "1", "")(d)
                                       ' A maximum of 9 is typed and then cancelled, so the
                                       ' asserts below show that nothing was applied: still four
                                       ' rows, still gray.
                                       Find(Of TextBox)(d, "txtMaxLine").Text = "9"
                                       Press("キャンセル")(d)
                                   End Sub, Press("OK"), Press("OK")))
            Assert.Equal(28 + 4 * 22, objGroup.Height)
            Assert.Equal(Color.Gray.ToArgb(), IconColor(objGroup, "cmdAdd"))
            Assert.Equal({"グループ設定"}, Answering(Sub() Click(objGroup, "cmdSetting"), Sub(d)
                                                                                             objRed(d)
                                                                                             Press("設定", "1", "3")(d)
                                                                                         End Sub))
            ' Limits 1 and 3 clamp the four rows to three: 28 + 3 × 22 = 94.
            Assert.Equal(28 + 3 * 22, objGroup.Height)
            Assert.Equal(Color.Red.ToArgb(), IconColor(objGroup, "cmdAdd"))
            ' The theme reaches the fourth row too, though it lies past the rows shown.
            Assert.Equal(Color.Red.ToArgb(), IconColor(Items(objGroup)(3), "cmdSetName"))
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickTogglesHeightHeldBetweenLineCounts()
        Using objForm = Open("[GROUP]", "0=Few,3,2,Gray,1", "1=Many,3,2,Gray,0", "[0]", "0=a,/a", "[1]", "0=a,/a", "1=b,/b", "2=c,/c", "3=d,/d")
            Dim aryGroups() As Control = Items(objForm)
            ' Few has one row but a fewest of 2, so it shows 28 + 2 × 22 = 72; Many is closed, and
            ' opening it clamps its four rows to its most of 3.
            Assert.Equal(28 + 2 * 22, aryGroups(0).Height)
            Assert.Equal(28, aryGroups(1).Height)
            Raise(aryGroups(1), "DoubleClick")
            Assert.Equal(28 + 3 * 22, aryGroups(1).Height)
            ' Double-clicking an open group closes it to its header.
            Raise(aryGroups(0), "DoubleClick")
            Assert.Equal(28, aryGroups(0).Height)
        End Using
    End Sub

    <Fact>
    Public Sub FlaggedRowsColourGroupAndGoWithGroupDeleteIcon()
        Using objForm = Open("[GROUP]", mcst_strGroup, "[0]", "0=a,/a", "1=b,/b")
            Dim objGroup As Control = Items(objForm)(0)
            Dim objRow As Control = Items(objGroup)(0)
            ' Flagging a row, or clearing its flag, keeps the group's height.
            Click(objRow, "cmdSelected")
            Assert.Equal(28 + 2 * 22, objGroup.Height)
            Click(objRow, "cmdSelected")
            Assert.Equal(28 + 2 * 22, objGroup.Height)
            Click(objRow, "cmdSelected")
            ' The third click flags the row again, and a flagged row colours both itself and its
            ' group.
            Assert.Equal(Color.LightPink, objRow.BackColor)
            Assert.Equal(Color.LightPink, objGroup.BackColor)
            ' A flagged row opens no rename box.
            Assert.Empty(Answering(Sub() Click(objRow, "cmdSetName")))
            ' The group's flag sets it, but cannot clear it while a row is flagged.
            Click(objGroup, "cmdSelected")
            Click(objGroup, "cmdSelected")
            Click(objGroup, "cmdDelete")
            ' Delete removes only the flagged row a, and the counter follows.
            Assert.Equal({"b"}, Items(objGroup).Select(Function(r) TextOf(r, "lblDirectoryName")))
            Assert.Equal("1", TextOf(objGroup, "lblControlCounter"))
            ' The group stays pink because its own flag, set above, outlives the row's delete;
            ' with no row flagged, one click now clears it.
            Assert.Equal(Color.LightPink, objGroup.BackColor)
            Click(objGroup, "cmdSelected")
            Assert.Equal(SystemColors.ActiveBorder, objGroup.BackColor)
        End Using
    End Sub

End Class
