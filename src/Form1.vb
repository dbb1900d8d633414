' Edits directory groups kept in an INI file, each shown as a DirectoryGroup control in a flow
' panel. On load it reads numbered group keys, and each group's numbered directory keys, into
' GroupDataType records. Saving deletes the file and writes the panel's controls back in panel
' order with fresh contiguous indexes. The add, delete and setting buttons set the shared
' f_basCommon.f_blnEdit flag; a successful save clears it, and while it is set, closing asks
' whether to save.
Option Explicit On
Option Strict On

Public Class Form1
    Private m_blnSelected As Boolean = False
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If f_basCommon.f_blnEdit Then
            ' Closing goes ahead whatever the answer is and whether or not the save succeeds.
            If MsgBox("編集内容を保存しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                Call mfnc_blnSave()
            End If
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strWork As String = ""
        Dim groupdata As New GroupDataType
        Dim aryDirdata() As String = Nothing
        ' Group keys are read as "0", "1", … up to 1000. The first missing key, or a value with
        ' fewer than four comma fields, ends loading, so any later groups are not read.
        For intGroup = 0 To 1000
            strWork = f_basCommon.f_objIni.gfnc_strGetIni("GROUP", intGroup.ToString, "該当なし")
            If strWork = "該当なし" Then
                Exit For
            End If

            aryDirdata = strWork.Split(","c)
            If aryDirdata.Length < 4 Then Exit For
            With groupdata
                .strGroupName = aryDirdata(0).Trim
                ' Fields are name, max line, min line, theme color and an optional open value that
                ' defaults to 1, so "Work,10,3,Blue" loads with intOpen = 1.
                .intMaxLine = CInt(aryDirdata(1))
                .intMinLine = CInt(aryDirdata(2))
                .strThemeColor = aryDirdata(3).Trim
                If aryDirdata.Length > 4 Then
                    .intOpen = Integer.Parse(aryDirdata(4))
                Else
                    .intOpen = 1
                End If
                ' Cleared for each group because the same groupdata variable is reused for every
                ' group.
                .aryDirectoryData = Nothing
                ' --- ディレクトリ情報を取得 ---
                For intDir = 0 To 1000
                    ' A group's directory entries live in a section named after the group index,
                    ' for example section "2" for the third group.
                    strWork = f_basCommon.f_objIni.gfnc_strGetIni(intGroup.ToString, intDir.ToString, "該当なし")
                    If strWork = "該当なし" Then
                        Exit For
                    End If

                    aryDirdata = strWork.Split(New Char() {","c}, 2)
                    ' The name ends at the first comma, so a path containing a comma, such as
                    ' "Docs,C:\a,b", is kept whole. Entries without a comma are skipped. The array is
                    ' sized by the key index, so a skipped entry leaves an empty element if a later
                    ' entry is kept.
                    If aryDirdata.Length = 2 Then
                        ReDim Preserve .aryDirectoryData(intDir)
                        .aryDirectoryData(intDir).strPathName = aryDirdata(0).Trim
                        .aryDirectoryData(intDir).strPath = aryDirdata(1).Trim
                        ' Each directory copies its group's theme color.
                        .aryDirectoryData(intDir).strThemeColor = .strThemeColor
                    End If
                Next
            End With

            Dim objDirGroup As New DirectoryGroup
            objDirGroup.GroupData = groupdata
            Me.FlowLayoutPanel1.Controls.Add(objDirGroup)

        Next

        lblControlCounter.Text = Me.FlowLayoutPanel1.Controls.Count.ToString

    End Sub


#Region " コントロール "
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call mfnc_blnSave()
    End Sub

    Private Function mfnc_blnSave() As Boolean
        Dim blnResult As Boolean = False
        Try
            ' --- ファイルの削除 ---
            If f_basCommon.ffnc_blnDeleteIniFile = False Then
                Exit Function
            End If
            ' With an empty panel nothing is written: the file stays deleted, no message is shown,
            ' the edit flag is kept and False is returned.
            If Me.FlowLayoutPanel1.Controls.Count > 0 Then
                Dim blnNG As Boolean = False
                Dim objGroup As DirectoryGroup = Nothing
                Dim strWork As String = ""
                ' Keys come from panel position, so gaps left by deleted groups are closed on
                ' save.
                For intGroup As Integer = 0 To Me.FlowLayoutPanel1.Controls.Count - 1
                    objGroup = CType(Me.FlowLayoutPanel1.Controls(intGroup), DirectoryGroup)
                    strWork = objGroup.GroupData.strGroupName & "," & objGroup.GroupData.intMaxLine.ToString _
                            & "," & objGroup.GroupData.intMinLine.ToString & "," & objGroup.GroupData.strThemeColor _
                            & "," & objGroup.GroupData.intOpen.ToString

                    If f_basCommon.f_objIni.gfnc_blnPutIni("GROUP", intGroup.ToString, strWork) Then
                        If objGroup.GroupData.aryDirectoryData IsNot Nothing AndAlso objGroup.GroupData.aryDirectoryData.Length > 0 Then
                            For intDir As Integer = 0 To objGroup.GroupData.aryDirectoryData.Length - 1
                                ' An empty element left by a skipped entry on load has Nothing
                                ' fields, which concatenate as "". It is therefore written as ",",
                                ' and on the next load it comes back as a directory with an empty
                                ' name and path.
                                strWork = objGroup.GroupData.aryDirectoryData(intDir).strPathName _
                                        & "," & objGroup.GroupData.aryDirectoryData(intDir).strPath
                                If f_basCommon.f_objIni.gfnc_blnPutIni(intGroup.ToString, intDir.ToString, strWork) Then

                                Else
                                    blnNG = True
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        blnNG = True
                    End If
                    ' The first write failure stops the save; later groups are not written and no
                    ' success message appears.
                    If blnNG Then
                        Exit For
                    End If
                Next
                If blnNG = False Then
                    MsgBox("設定を保存しました。", MsgBoxStyle.Information, Me.Text)
                    f_basCommon.f_blnEdit = False
                    blnResult = True
                End If
            End If

        Catch ex As Exception

        End Try

        ' False is returned when deleting the file fails, the panel is empty, a write fails, or
        ' any exception is thrown, since the Catch swallows it.
        Return blnResult
    End Function

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        For Each ctlDirGroup As DirectoryGroup In FlowLayoutPanel1.Controls
            ' Controls 40 pixels wide or narrower are left as they are; the others follow the form
            ' width less a 40-pixel margin.
            If ctlDirGroup.Width > 40 Then
                ctlDirGroup.Width = Me.Width - 40
            End If
        Next
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            Dim objDirGroup As New DirectoryGroup
            objDirGroup.Width = Me.Width - 40
            Me.FlowLayoutPanel1.Controls.Add(objDirGroup)
            lblControlCounter.Text = FlowLayoutPanel1.Controls.Count.ToString
            f_basCommon.f_blnEdit = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            If FlowLayoutPanel1.Controls.Count > 0 Then
                Dim objDirGroup As DirectoryGroup = Nothing
                ' Walks backward so that removing a control does not shift the indexes still to be
                ' visited.
                For intIndex As Integer = Me.FlowLayoutPanel1.Controls.Count - 1 To 0 Step -1


                    objDirGroup = CType(FlowLayoutPanel1.Controls(intIndex), DirectoryGroup)
                    If objDirGroup.Selected Then
                        FlowLayoutPanel1.Controls.Remove(objDirGroup)
                        f_basCommon.f_blnEdit = True
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox("Error")
        End Try

        lblControlCounter.Text = FlowLayoutPanel1.Controls.Count.ToString

    End Sub

    Private Sub cmdSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetting.Click
        ' Only marks the settings as edited, so that closing asks whether to save.
        f_basCommon.f_blnEdit = True

    End Sub

#End Region

End Class
